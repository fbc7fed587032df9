''' <summary>
''' The functions of BKTextension.dll, which drives the CatBkt program and through it the radio,
''' and the one function of user32 that the form needs to find its own window.
''' </summary>
Module BKTdll
    Declare Function ExtInit Lib "BKTextension.dll" () As Boolean
    Declare Sub ExtSetHwnd Lib "BKTextension.dll" (ByVal hwnd As Integer)
    Declare Sub ExtExit Lib "BKTextension.dll" (ByVal value As Integer)

    Declare Function ExtGetFrequency Lib "BKTextension.dll" () As Integer
    Declare Function ExtGetMode Lib "BKTextension.dll" () As Integer
    Declare Function ExtGetFilter Lib "BKTextension.dll" () As Integer
    Declare Function ExtGetSplit Lib "BKTextension.dll" () As Integer
    Declare Function ExtGetSignal Lib "BKTextension.dll" () As Integer
    Declare Function ExtGetSQL Lib "BKTextension.dll" () As Integer

    Declare Sub ExtSetFrequency Lib "BKTextension.dll" (ByVal value As Integer)
    Declare Sub ExtSetMode Lib "BKTextension.dll" (ByVal value As Integer)
    Declare Sub ExtSetFilter Lib "BKTextension.dll" (ByVal value As Integer)
    Declare Sub ExtSetSplit Lib "BKTextension.dll" (ByVal value As Integer)

    Declare Sub ExtSelectVFOA Lib "BKTextension.dll" ()
    Declare Sub ExtSelectVFOB Lib "BKTextension.dll" ()
    Declare Sub ExtSetVFOAB Lib "BKTextension.dll" ()

    Declare Sub ExtPTT Lib "BKTextension.dll" (ByVal value As Integer)
    Declare Sub ExtRecord Lib "BKTextension.dll" (ByVal value As Integer)
    Declare Sub ExtPause Lib "BKTextension.dll" (ByVal value As Integer)
    Declare Sub ExtPlay Lib "BKTextension.dll" (ByVal value As Integer)

    Declare Function GetForegroundWindow Lib "user32.dll" () As Integer
End Module
