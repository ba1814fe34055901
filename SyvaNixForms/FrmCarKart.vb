Public Class FrmCarKart

    Public Sub YeniCari()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
