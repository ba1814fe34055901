' Stand-in for the maker's licence client. There is no licence server here: every request for the
' licence is refused.

Public Class LisanBilgileri
    Public Property Moduller As New List(Of LisansModulleri)
End Class

Public Class LisansModulleri
    Public Property LISANSHARMODUL As String
    Public Property LISANSHARMODULBITTAR As Date
End Class

Namespace Araclar
    Public Class Islemler
        ''' <summary>Always refuses: no licence can be had.</summary>
        Public Shared Function GetObredexLisansConfig() As LisanBilgileri
            Throw New UnauthorizedAccessException("Lisans sunucusu lisansı onaylamadı.")
        End Function
    End Class
End Namespace
