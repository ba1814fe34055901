Public Class FrmIadeFatura

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
