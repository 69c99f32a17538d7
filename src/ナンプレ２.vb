' Records the application folder, runs the password dialog, then starts the main game form only on
' success.
Imports VB = Microsoft.VisualBasic
Module ナンプレ２
    Public Sub main()
        MyPath = My.Application.Info.DirectoryPath & "\"
        PwdIn = False
        frmPwd.ShowDialog() : frmPwd.Close()
        If PwdIn = False Then End
        Call Application.Run(New frmNumPla1())
    End Sub
End Module
