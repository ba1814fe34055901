Public Class FrmTanimlar

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
