''' <summary>A new customer card.</summary>
Public Class FrmCarKart
    ''' <summary>
    ''' One Messages instance serves both the blank-code warning and the error box that Msg.Hata
    ''' shows for any exception from the save.
    ''' </summary>
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>Clears the card for a new customer.</summary>
    Public Sub YeniCari()
        ' All four fields are reset after every successful insert, so the form is ready for the
        ' next customer.
        For Each t As DevExpress.XtraEditors.TextEdit In {txtKod, txtAdi, txtTel, txtAdres}
            t.Text = ""
        Next
    End Sub

    Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click
        Try
            ' Only the code is required, and it is checked after trimming. The other fields may be
            ' blank and are stored as empty strings.
            If txtKod.Text.Trim() = "" Then
                Msg.Mesaj("Müşteri Kodu Boş Olamaz ...", True)
                Return
            End If
            Using con As SqlConnection = Baglanti()
                Calistir(con, "INSERT INTO CARI (CARKOD, CARADI, CARTEL, CARADRES) VALUES (@kod, @adi, @tel, @adres)",
                         "@kod", txtKod.Text.Trim(), "@adi", txtAdi.Text.Trim(), "@tel", txtTel.Text.Trim(), "@adres", txtAdres.Text.Trim())
            End Using
            ' This runs only when the insert did not throw. If it fails, the typed values stay on
            ' screen and Msg.Hata reports the error.
            YeniCari()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
