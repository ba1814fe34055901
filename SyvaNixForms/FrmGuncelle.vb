''' <summary>Brings the main server's products and customers into the local database, replacing the local rows.</summary>
Public Class FrmGuncelle
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    ''' <summary>
    ''' The main server's connection, read from with database-qualified names.
    ''' </summary>
    Private ReadOnly ana As SqlConnection
    ''' <summary>
    ''' The local connection, whose tables are replaced.
    ''' </summary>
    Private ReadOnly yerel As SqlConnection
    Private ReadOnly anaObredex As String

    Public Sub New(ByVal con As SqlConnection, ByVal con2 As SqlConnection, ByVal master As String, ByVal anaObredexName As String)
        InitializeComponent()
        ana = con
        yerel = con2
        anaObredex = anaObredexName
    End Sub

    Private Sub btnGuncelle_Click(sender As Object, e As EventArgs) Handles btnGuncelle.Click
        Try
            lblSonuc.Text = ""
            For Each ad As String In {"STOK", "CARI"}
                ' This reads the main catalog named by anaObredex as "name..TABLE", using the
                ' default schema.
                Dim dt As DataTable = Tablo(ana, "SELECT * FROM " & anaObredex & ".." & ad)
                ' Each table is replaced in its own transaction. If CARI fails, STOK has already
                ' been replaced.
                Kaydet(yerel, ad, dt)
                lblSonuc.Text &= ad & ": " & dt.Rows.Count & " satır" & vbCrLf
            Next
        Catch ex As Exception
            Msg.Hata(ex)
        Finally
            ' Both passed-in connections are closed even after an error. Tablo's Fill and Calistir
            ' reopen them on the next click.
            ana.Close()
            yerel.Close()
        End Try
    End Sub
End Class
