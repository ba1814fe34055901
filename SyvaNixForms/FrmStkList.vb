Public Class FrmStkList

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
