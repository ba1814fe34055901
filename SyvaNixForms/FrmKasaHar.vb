Public Class FrmKasaHar

    Public Enum KasaIslTip
        KTAHSIL
        KODEME
        TRANSFER
    End Enum

    Public Sub yenikasahareket()
    End Sub

    Public Sub New(ByVal tip As KasaIslTip)
        InitializeComponent()
    End Sub
End Class
