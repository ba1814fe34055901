Public Class FrmOkcBilgileri

    Public Sub New(ByVal fbridge As IBridge)
        InitializeComponent()
    End Sub
End Class
