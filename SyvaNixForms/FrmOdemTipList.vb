Public Class FrmOdemTipList

    Public Enum OdemTip
        Nakit
        Pos
    End Enum

    Public Sub New(ByVal tip As OdemTip)
        InitializeComponent()
    End Sub
End Class
