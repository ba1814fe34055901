''' <summary>
''' A cash movement: a collection from a customer into a box (KTAHSIL), a payment out of a box to a
''' customer (KODEME), or a transfer from one box to another (TRANSFER).
''' </summary>
Public Class FrmKasaHar
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    ''' <summary>
    ''' Set once per form instance. It picks the title, the counter-party list and which column
    ''' receives the counter-party.
    ''' </summary>
    Private ReadOnly tip As KasaIslTip

    ''' <summary>
    ''' The order must match the title array in the constructor, which is indexed by these values 0,
    ''' 1 and 2.
    ''' </summary>
    Public Enum KasaIslTip
        KTAHSIL
        KODEME
        TRANSFER
    End Enum

    Public Sub New(ByVal tip As KasaIslTip)
        InitializeComponent()
        Me.tip = tip
        ' The enum value indexes the array, so TRANSFER (2) gives "Kasa Transfer".
        Text = {"Cari Tahsilat", "Cari Ödeme", "Kasa Transfer"}(tip)
        lblKarsi.Text = If(tip = KasaIslTip.TRANSFER, "Hedef Kasa", "Cari")
    End Sub

    ''' <summary>Readies a new movement: today's date, no amount.</summary>
    Public Sub yenikasahareket()
        ' Only the date, amount and note are reset. The box and counter-party choices stay as
        ' selected.
        dtTarih.Value = Today
        txtTutar.Text = ""
        txtAciklama.Text = ""
    End Sub

    Private Sub FrmKasaHar_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            For Each r As DataRow In Tablo("SELECT KASKOD FROM KASA ORDER BY KASKOD").Rows
                cmbKasa.Properties.Items.Add(r(0).ToString())
            Next
            ' A transfer's counter-party is another box. Collections and payments take a customer
            ' code.
            Dim karsi As String = If(tip = KasaIslTip.TRANSFER, "SELECT KASKOD FROM KASA ORDER BY KASKOD", "SELECT CARKOD FROM CARI ORDER BY CARKOD")
            For Each r As DataRow In Tablo(karsi).Rows
                cmbKarsi.Properties.Items.Add(r(0).ToString())
            Next
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click
        Try
            Dim tutar As Decimal
            ' TryParse follows the current culture's number format. Text that is not a number, 0
            ' or a negative value stops the save.
            If Not Decimal.TryParse(txtTutar.Text, tutar) OrElse tutar <= 0 Then
                Msg.Mesaj("Lütfen Tutar Giriniz ...", True)
                Return
            End If
            Dim transfer As Boolean = tip = KasaIslTip.TRANSFER
            Using con As SqlConnection = Baglanti()
                ' The counter-party goes to KHRHEDEFKASKOD for a transfer and to KHRCARKOD
                ' otherwise, and the unused column gets NULL. tip is stored by name, as
                ' FrmKasaList matches it. An unselected combo stores NULL.
                Calistir(con, "INSERT INTO KASAHAR (KHRTARIH, KHRTIP, KHRKASKOD, KHRHEDEFKASKOD, KHRCARKOD, KHRTUTAR, KHRACIKLAMA) VALUES (@tarih, @tip, @kasa, @hedef, @cari, @tutar, @aciklama)",
                         "@tarih", dtTarih.Value, "@tip", tip.ToString(), "@kasa", cmbKasa.EditValue, "@hedef", If(transfer, cmbKarsi.EditValue, Nothing),
                         "@cari", If(transfer, Nothing, cmbKarsi.EditValue), "@tutar", tutar, "@aciklama", txtAciklama.Text.Trim())
            End Using
            ' This runs only after a successful insert.
            yenikasahareket()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
