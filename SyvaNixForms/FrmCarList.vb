Public Class FrmCarList

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
