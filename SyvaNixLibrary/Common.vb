''' <summary>Names shared by the ÖKC screens.</summary>
Public Class Common
    ''' <summary>Collection types of a cash entry, numbered from 1 by the device.</summary>
    Public Shared ReadOnly CollectTypes As String() = {"NAKİT", "KREDİ KARTI", "FATURA TAHSİLATI", "CARİ TAHSİLAT"}
End Class
