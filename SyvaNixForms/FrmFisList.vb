Public Class FrmFisList

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
