' Gives a form that reads and sets numeric fields through the BKTdll library, and also takes
' values the library pushes as window messages. Form1_Load calls ExtInit first and closes the form
' if it fails. The Associate button passes this window's handle to ExtSetHwnd so pushed messages
' reach WndProc. Pushed values and the Read button fill the same text boxes. The Write button
' sends four of those boxes back.
Imports System
Imports System.Runtime.InteropServices
Partial Class Form1    

    Const WM_USER As Integer = &H784 'WM_USER is &H400 and adding &H384 gives 1924
    ''' <summary>
    ''' These are WParam codes, not message numbers. Each one picks the text box that the LParam
    ''' value goes into.
    ''' </summary>
    Const WM_GETFREQUENCY As Integer = 0
    Const WM_GETMODE As Integer = 2
    Const WM_GETFILTER As Integer = 4
    Const WM_GETSPLIT As Integer = 6
    Const WM_EXIT As Integer = 11
    Const WM_GETSIGNAL As Integer = 19
    Const WM_GETSQL As Integer = 20

    <System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Only message &H784 is decoded. A WParam code that is not listed is ignored.
        Select Case m.Msg
            Case WM_USER ' Receives WM_USER+
                Select Case m.WParam.ToInt32
                    Case WM_GETFREQUENCY

                        ' The value comes from LParam as an Int32 and is shown in decimal. For
                        ' example, LParam 7100 shows as "7100".
                        Me.Freq.Text = Convert.ToString(m.LParam.ToInt32)

                    Case WM_GETMODE

                        Me.Modo.Text = Convert.ToString(m.LParam.ToInt32)

                    Case WM_EXIT

                        ' Close runs before MyBase.WndProc below, which still processes this
                        ' message.
                        Me.Close()
                    Case WM_GETFILTER
                        Me.textBoxFilter.Text = Convert.ToString(m.LParam.ToInt32)

                    Case WM_GETSPLIT
                        Me.textBoxSplit.Text = Convert.ToString(m.LParam.ToInt32)

                    Case WM_GETSQL
                        Me.textBoxSQL.Text = Convert.ToString(m.LParam.ToInt32)
                    Case WM_GETSIGNAL

                        Me.textBoxSignal.Text = Convert.ToString(m.LParam.ToInt32)

                End Select

        End Select
        ' The base call runs for every message, including the decoded ones, so normal window
        ' handling goes on.
        MyBase.WndProc(m)
    End Sub

    Private Sub buttonAssociate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonAssociate.Click
        ' Important, if the form is not top, it doesn't receive the WM_ messages
        me.Activate ()
        ' This relies on Activate having made this form the foreground window. If another window
        ' is in front, its handle is the one that gets registered.
        Dim hwnd As Integer = BKTdll.GetForegroundWindow()
        BKTdll.ExtSetHwnd(hwnd)

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The other BKTdll calls are made only after this start-up check.
        Dim ret As Boolean = BKTdll.ExtInit()
        If ret = False Then
            MessageBox.Show("The program CatBkt cannot start.")
            ' Calling Close inside Load ends the form before the user can press any button.
            Me.Close()
        End If

    End Sub

    Private Sub buttonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonRead.Click

        Me.Freq.Text = Convert.ToString(BKTdll.ExtGetFrequency())

        Me.Modo.Text = Convert.ToString(BKTdll.ExtGetMode())

        Me.textBoxFilter.Text = Convert.ToString(BKTdll.ExtGetFilter())

        Me.textBoxSplit.Text = Convert.ToString(BKTdll.ExtGetSplit())

        Me.textBoxSignal.Text = Convert.ToString(BKTdll.ExtGetSignal())

        Me.textBoxSQL.Text = Convert.ToString(BKTdll.ExtGetSQL())


    End Sub

    Private Sub buttonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonWrite.Click
        ' Convert.ToInt32 throws a FormatException on empty or non-integer text such as "7.1".
        ' That stops this handler, so the later Set calls are not made. Signal and SQL are never
        ' written back.
        BKTdll.ExtSetFrequency(Convert.ToInt32(Me.Freq.Text))

        BKTdll.ExtSetMode(Convert.ToInt32(Me.Modo.Text))

        BKTdll.ExtSetFilter(Convert.ToInt32(Me.textBoxFilter.Text))

        BKTdll.ExtSetSplit(Convert.ToInt32(Me.textBoxSplit.Text))

    End Sub

    Private Sub buttonVFOA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonVFOA.Click
        BKTdll.ExtSelectVFOA()
    End Sub

    Private Sub buttonVFOB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonVFOB.Click
        BKTdll.ExtSelectVFOB()
    End Sub

    Private Sub buttonVFOAVFOB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonVFOAVFOB.Click
        BKTdll.ExtSetVFOAB()
    End Sub

    Private Sub buttonPTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonPTTON.Click
        ' PTT takes 1 for on and 0 for off, and so do Record, Pause and Play below.
        BKTdll.ExtPTT(1)
    End Sub

    Private Sub buttonPTTOFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonPTTOFF.Click
        BKTdll.ExtPTT(0)
    End Sub

    Private Sub checkBoxRecord_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBoxRecord.CheckedChanged
        ' The flag follows the box's state. Checking it sends 1 and unchecking it sends 0.
        If checkBoxRecord.Checked Then
            BKTdll.ExtRecord(1)
        Else
            BKTdll.ExtRecord(0)
        End If

    End Sub

    Private Sub checkBoxPause_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBoxPause.CheckedChanged
        If checkBoxPause.Checked Then
            BKTdll.ExtPause(1)
        Else
            BKTdll.ExtPause(0)
        End If
    End Sub

    Private Sub checkBoxPlay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBoxPlay.CheckedChanged
        If checkBoxPlay.Checked Then
            BKTdll.ExtPlay(1)
        Else
            BKTdll.ExtPlay(0)
        End If
    End Sub

    Private Sub buttonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExit.Click
        ' The library is told to exit before this form closes.
        BKTdll.ExtExit(1)
        Me.Close()
    End Sub
End Class
