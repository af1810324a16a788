'The host's part: opens the registration dialog.
Module Program
    Sub Main()
        System.Windows.Forms.Application.Run(New Register.frmRegister())
    End Sub
End Module
