Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.TestDLL_IC7000BKT_VB.Form1
        End Sub
    End Class
End Namespace
