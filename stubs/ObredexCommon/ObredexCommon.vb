' Stand-in for the maker's common library ObredexCommon: the message boxes and the settings the
' program reads. This program is the fast-sale module: MdlHizliSatis is on and nothing turns it off.

''' <summary>Application-wide settings.</summary>
Public Class Islemler
    Public Shared ApplicationName As String = "SyvaNix"
    Public Shared LayoutPath As String = ""
    Public Shared ReadOnly Config As New List(Of ModulConfig) From {New ModulConfig()}
End Class

''' <summary>Which modules this program is.</summary>
Public Class ModulConfig
    Public ReadOnly Property MdlHizliSatis As Boolean = True
End Class

Namespace Obredex.Editors
    ''' <summary>Message boxes titled with the application's name.</summary>
    Public Class Messages
        Private ReadOnly title As String

        Public Sub New(ByVal applicationName As String)
            title = applicationName
        End Sub

        Public Sub Mesaj(ByVal text As String, ByVal hata As Boolean)
            MessageBox.Show(text, title, MessageBoxButtons.OK, If(hata, MessageBoxIcon.Error, MessageBoxIcon.Information))
        End Sub

        Public Sub Hata(ByVal ex As Exception)
            Mesaj(ex.Message, True)
        End Sub
    End Class
End Namespace
