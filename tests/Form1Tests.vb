''' <summary>
''' One test a job of Form1, run against the stand-ins for BKTextension.dll and user32 with a rig
''' file of its own. The tests share the one helper of the stand-in, so they stay in one class and
''' run one after another.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own rig path under the temp folder, so tests never read a file another
    ''' test left behind.
    ''' </summary>
    Private ReadOnly rigPath As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".rig")
    Private form As Form1

    ''' <summary>
    ''' CATBKT_RIG is set before Form1 is created and shown. When otherRig is given, it replaces
    ''' this test's own path.
    ''' </summary>
    Private Function Show(Optional otherRig As String = Nothing) As Form1
        Environment.SetEnvironmentVariable("CATBKT_RIG", If(otherRig, rigPath))
        form = New Form1()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Only the form's top-level Controls are searched by name. A name that is not found gives
    ''' Nothing.
    ''' </summary>
    Private Function Box(name As String) As Control
        Return form.Controls(name)
    End Function

    Private Sub Click(name As String)
        DirectCast(Box(name), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' The file is read fresh on every call, and the second space-separated word of the first line
    ''' starting with name and a space is returned. For example, "mode 2" gives "2". If no line
    ''' matches, First throws.
    ''' </summary>
    Private Function Rig(name As String) As String
        Return File.ReadAllLines(rigPath).First(Function(line) line.StartsWith(name & " ")).Split(" "c)(1)
    End Function

    ''' <summary>
    ''' DoEvents lets window messages and timers run on this thread between 20 ms sleeps. Checking
    ''' the condition once more at the end counts a result that arrives right at the deadline.
    ''' </summary>
    Private Shared Function PumpUntil(condition As Func(Of Boolean), seconds As Double) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        While Not condition() AndAlso DateTime.Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return condition()
    End Function

    ''' <summary>
    ''' Runs after every test. File.Delete does nothing when a test has already deleted the rig
    ''' file.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing AndAlso Not form.IsDisposed Then form.Dispose()
        BKTdll.ExtExit(0)
        File.Delete(rigPath)
    End Sub

    <Fact>
    Public Sub StartRunsTheHelperOnTheRigFile()
        Assert.True(Show().Visible)
        Assert.True(File.Exists(rigPath))
    End Sub

    <Fact>
    Public Sub StartFailsWithAMessageAndClosesTheForm()
        Dim dialogs As Integer = 0
        ' The timer's Tick runs on this thread while Show is still inside the failing start. Each
        ' time, it closes and counts every open form that is not a Form1.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If Not TypeOf open Is Form1 Then dialogs += 1 : open.Close()
                                    Next
                                End Sub
        closer.Start()
        ' The rig path is used as if it were a folder, so this path does not exist.
        Show(Path.Combine(rigPath, "missing", "CatBkt.rig"))
        closer.Dispose()
        Assert.Equal(1, dialogs)
        ' A disposed form or a hidden one both count as closed.
        Assert.True(form.IsDisposed OrElse Not form.Visible)
    End Sub

    <Fact>
    Public Sub AssociatedFormTakesTheHelpersMessagesAndClosesWhenCatBktIsGone()
        Show()
        Click("buttonAssociate")
        File.AppendAllText(rigPath, "signal 5" & Environment.NewLine & "sql 3" & Environment.NewLine)
        ' The form's boxes fill only as messages are pumped, so the test polls for up to five
        ' seconds.
        Assert.True(PumpUntil(Function() Box("textBoxSignal").Text = "5" AndAlso Box("textBoxSQL").Text = "3", 5))
        ' Deleting the rig file is how this test makes CatBkt gone.
        File.Delete(rigPath)
        Assert.True(PumpUntil(Function() form.IsDisposed, 5))
    End Sub

    <Fact>
    Public Sub ReadFromRTXFillsTheSixBoxes()
        File.WriteAllText(rigPath, "frequencyA 7050000" & vbLf & "mode 2" & vbLf & "filter 1" & vbLf & "split 1" & vbLf & "signal 9" & vbLf & "sql 4" & vbLf)
        Show()
        Click("buttonRead")
        Dim boxes As String() = {"Freq", "Modo", "textBoxFilter", "textBoxSplit", "textBoxSignal", "textBoxSQL"}
        Assert.Equal({"7050000", "2", "1", "1", "9", "4"}, boxes.Select(Function(name) Box(name).Text).ToArray())
    End Sub

    <Fact>
    Public Sub WriteRTXSendsTheFourBoxesAndThrowsOnAnEmptyOne()
        Show()
        Box("Freq").Text = "7050000"
        Box("Modo").Text = "2"
        Box("textBoxFilter").Text = "1"
        Box("textBoxSplit").Text = "1"
        Click("buttonWrite")
        Assert.Equal({"7050000", "2", "1", "1"}, {Rig("frequencyA"), Rig("mode"), Rig("filter"), Rig("split")})
        Box("Freq").Text = ""
        ' An empty frequency box must make the click throw FormatException out of PerformClick.
        Assert.Throws(Of FormatException)(Sub() Click("buttonWrite"))
    End Sub

    <Fact>
    Public Sub VFOButtonsSelectAndCopy()
        File.WriteAllText(rigPath, "frequencyA 7050000" & vbLf & "frequencyB 14200000" & vbLf)
        Show()
        ' After VFO B is selected, Read shows frequencyB. VFOA/VFOB then copies that value into
        ' frequencyA.
        Click("buttonVFOB")
        Click("buttonRead")
        Assert.Equal("14200000", Box("Freq").Text)
        Click("buttonVFOAVFOB")
        Assert.Equal("14200000", Rig("frequencyA"))
        Click("buttonVFOA")
        Assert.Equal("0", Rig("vfo"))
    End Sub

    <Fact>
    Public Sub PTTOnAndOff()
        Show()
        Click("buttonPTTON")
        Assert.Equal("1", Rig("ptt"))
        Click("buttonPTTOFF")
        Assert.Equal("0", Rig("ptt"))
    End Sub

    <Fact>
    Public Sub RecordPauseAndPlayFollowTheirToggles()
        Show()
        For Each name As String In {"record", "pause", "play"}
            ' This builds checkBoxRecord, checkBoxPause and checkBoxPlay. Each change of Checked
            ' is checked in the rig file straight after.
            Dim toggle As CheckBox = Box("checkBox" & Char.ToUpper(name(0)) & name.Substring(1))
            toggle.Checked = True
            Assert.Equal("1", Rig(name))
            toggle.Checked = False
            Assert.Equal("0", Rig(name))
        Next
    End Sub

    <Fact>
    Public Sub ExitStopsTheHelperAndClosesTheForm()
        Show()
        Click("buttonAssociate")
        Dim closings As Integer = 0
        ' Cancelling keeps the form open, so any later close attempt would still be counted.
        AddHandler form.FormClosing, Sub(sender, e)
                                         closings += 1
                                         e.Cancel = True
                                     End Sub
        Click("buttonExit")
        Assert.Equal(1, closings)
        ' With the helper stopped, CatBkt's going away no longer reaches the form.
        File.Delete(rigPath)
        ' The result of PumpUntil is ignored. The test only needs the form's messages pumped for
        ' 1.5 seconds before it counts again.
        PumpUntil(Function() closings > 1, 1.5)
        Assert.Equal(1, closings)
    End Sub
End Class
