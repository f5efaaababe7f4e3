Public Class Dlg_Info
    ' The OK button closes the dialog through its DialogResult.
End Class
