/* Stand-in for BKTextension.dll together with the CatBkt program and the IC-7000 radio that it
 * drives; on Windows the real DLL is used and this file is not. The radio's state is a text file
 * of "name value" lines: the one that CATBKT_RIG names, else CatBkt.rig in the working folder.
 * While the helper runs, a thread watches the file and posts what changed to the associated
 * window, the way Mono's Windows Forms on X11 takes a posted message.
 * Build: gcc -shared -fPIC -o libBKTextension.so BKTextension.c -lX11 -lpthread */
#include <X11/Xlib.h>
#include <pthread.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

enum { VFO, FREQUENCYA, FREQUENCYB, MODE, FILTER, SPLIT, SIGNAL, SQL, PTT, RECORD, PAUSE, PLAY, COUNT };
static const char *names[COUNT] = { "vfo", "frequencyA", "frequencyB", "mode", "filter", "split",
                                    "signal", "sql", "ptt", "record", "pause", "play" };

#define WM_USER_MESSAGE 0x784
#define SUBCODE_EXIT 11
/* What the watcher reports, with Form1's sub-codes; FREQUENCYA stands for the selected VFO's. */
static const int watched[] = { FREQUENCYA, MODE, FILTER, SPLIT, SIGNAL, SQL };
static const long subcodes[] = { 0, 2, 4, 6, 19, 20 };
#define WATCHED (sizeof watched / sizeof watched[0])

static char path[4096];
static volatile Window target;
static volatile int running, started;
static pthread_t helper;
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;

/* Reads the rig file into state; a missing name reads 0. Returns 0 when the file is gone. */
static int load(long state[COUNT])
{
    char line[256], name[64];
    long value;
    int i;
    FILE *file = fopen(path, "r");
    memset(state, 0, COUNT * sizeof state[0]);
    if (!file)
        return 0;
    while (fgets(line, sizeof line, file))
        if (sscanf(line, "%63s %ld", name, &value) == 2)
            for (i = 0; i < COUNT; i++)
                if (strcmp(name, names[i]) == 0)
                    state[i] = value;
    fclose(file);
    return 1;
}

static void save(const long state[COUNT])
{
    int i;
    FILE *file = fopen(path, "w");
    if (!file)
        return;
    for (i = 0; i < COUNT; i++)
        fprintf(file, "%s %ld\n", names[i], state[i]);
    fclose(file);
}

static int selected(const long state[COUNT], int index)
{
    return index == FREQUENCYA && state[VFO] ? FREQUENCYB : index;
}

static int get(int index)
{
    long state[COUNT];
    pthread_mutex_lock(&lock);
    load(state);
    pthread_mutex_unlock(&lock);
    return (int)state[selected(state, index)];
}

static void set(int index, int value)
{
    long state[COUNT];
    pthread_mutex_lock(&lock);
    load(state);
    state[selected(state, index)] = value;
    save(state);
    pthread_mutex_unlock(&lock);
}

static void post(Display *display, long subcode, long value)
{
    XEvent event;
    Window window = target;
    if (!display || !window)
        return;
    memset(&event, 0, sizeof event);
    event.xclient.type = ClientMessage;
    event.xclient.window = window;
    event.xclient.message_type = XInternAtom(display, "_SWF_PostMessageAtom", False);
    event.xclient.format = 32;
    event.xclient.data.l[0] = (long)window;
    event.xclient.data.l[1] = WM_USER_MESSAGE;
    event.xclient.data.l[2] = subcode;
    event.xclient.data.l[3] = value;
    XSendEvent(display, window, False, NoEventMask, &event);
    XFlush(display);
}

static void *watch(void *unused)
{
    Display *display = XOpenDisplay(NULL);
    long state[COUNT], last[WATCHED], now;
    int first = 1, present;
    size_t i;
    (void)unused;
    while (running) {
        pthread_mutex_lock(&lock);
        present = load(state);
        pthread_mutex_unlock(&lock);
        if (!present) {
            post(display, SUBCODE_EXIT, 0);
            break;
        }
        for (i = 0; i < WATCHED; i++) {
            now = state[selected(state, watched[i])];
            if (!first && now != last[i])
                post(display, subcodes[i], now);
            last[i] = now;
        }
        first = 0;
        usleep(200000);
    }
    if (display)
        XCloseDisplay(display);
    return NULL;
}

/* Stops the helper; the rig file stays. The stand-in has no CatBkt of its own to close. */
void ExtExit(int closeCatBkt)
{
    (void)closeCatBkt;
    running = 0;
    if (started)
        pthread_join(helper, NULL);
    started = 0;
    target = 0;
}

/* Starts the helper on the rig file, creating it when missing; 0 when it can't be opened. */
int ExtInit(void)
{
    const char *rig = getenv("CATBKT_RIG");
    FILE *file;
    ExtExit(0);
    snprintf(path, sizeof path, "%s", rig && *rig ? rig : "CatBkt.rig");
    file = fopen(path, "a");
    if (!file)
        return 0;
    fclose(file);
    running = 1;
    started = pthread_create(&helper, NULL, watch, NULL) == 0;
    return started;
}

void ExtSetHwnd(int hwnd) { target = (Window)(unsigned int)hwnd; }

int ExtGetFrequency(void) { return get(FREQUENCYA); }
int ExtGetMode(void) { return get(MODE); }
int ExtGetFilter(void) { return get(FILTER); }
int ExtGetSplit(void) { return get(SPLIT); }
int ExtGetSignal(void) { return get(SIGNAL); }
int ExtGetSQL(void) { return get(SQL); }

void ExtSetFrequency(int value) { set(FREQUENCYA, value); }
void ExtSetMode(int value) { set(MODE, value); }
void ExtSetFilter(int value) { set(FILTER, value); }
void ExtSetSplit(int value) { set(SPLIT, value); }

void ExtSelectVFOA(void) { set(VFO, 0); }
void ExtSelectVFOB(void) { set(VFO, 1); }

/* Copies the selected VFO's frequency into the other one. */
void ExtSetVFOAB(void)
{
    long state[COUNT];
    pthread_mutex_lock(&lock);
    load(state);
    state[state[VFO] ? FREQUENCYA : FREQUENCYB] = state[selected(state, FREQUENCYA)];
    save(state);
    pthread_mutex_unlock(&lock);
}

void ExtPTT(int value) { set(PTT, value); }
void ExtRecord(int value) { set(RECORD, value); }
void ExtPause(int value) { set(PAUSE, value); }
void ExtPlay(int value) { set(PLAY, value); }
