Public Class FrmTanimHizliMenu

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
