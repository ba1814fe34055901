''' <summary>The customers.</summary>
Public Class FrmCarList
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmCarList_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Tablo opens and closes its own connection. The grid gets a detached table sorted by
            ' code, loaded once on Load, so cards saved later appear only after reopening.
            grid.DataSource = Tablo("SELECT CARKOD, CARADI, CARTEL, CARADRES FROM CARI ORDER BY CARKOD")
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
