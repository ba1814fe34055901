Public Class FrmTransfer

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
