Imports SyvaNixForms

''' <summary>The customer, cash and product screens of the menu's accordion.</summary>
Public Class CariKasaTests
    ''' <summary>
    ''' Opens the cash-movement screen through the named menu handler, fills in one movement and
    ''' saves it. kasa is the source box; karsi is a customer code for a receipt or payment and the
    ''' target box for a transfer. A save is taken as successful when the amount box is emptied and
    ''' the date is reset to today.
    ''' </summary>
    Private Shared Sub Hareket(ByVal m As FrmAnaMenu, ByVal handler As String, ByVal kasa As String, ByVal karsi As String, ByVal tutar As String)
        Ekranda(Of FrmKasaHar)(Sub() Cagir(m, handler, Nothing, EventArgs.Empty),
            Sub(h)
                h.cmbKasa.EditValue = kasa
                h.cmbKarsi.EditValue = karsi
                h.txtTutar.Text = tutar
                h.btnKaydet.PerformClick()
                Assert.Equal("", h.txtTutar.Text)
                Assert.Equal(Today, h.dtTarih.Value)
            End Sub)
    End Sub

    ''' <summary>Opens a screen the menu shows as its MDI child: it stands in front of the tiles, and they in front again once it closes.</summary>
    Private Shared Sub Pencerede(Of T As Form)(ByVal m As FrmAnaMenu, ByVal handler As String, ByVal govde As Action(Of T))
        ' True while the MdiClient has a lower child index than TileControl1; in WinForms a lower
        ' index in Controls is higher in z-order, so the child screen is drawn over the tiles.
        Dim onde = Function() m.Controls.GetChildIndex(m.Controls.OfType(Of MdiClient)().Single()) < m.Controls.GetChildIndex(m.TileControl1)
        Ekranda(Of T)(Sub() Cagir(m, handler, Nothing, EventArgs.Empty),
            Sub(x)
                Assert.Same(m, x.MdiParent)
                Assert.True(onde())
                govde(x)
            End Sub)
        ' Checked only after Ekranda has finished with the screen, so it holds once the screen is
        ' gone.
        Assert.False(onde())
    End Sub

    <Fact>
    Public Sub YeniMusteriKaydedilirVeListedeGorunur()
        Menude(Sub(f, m)
                   ' The first save has a name but no code, so it must be refused with the
                   ' empty-code message. The check after the menu closes confirms that no row was
                   ' written for 'Kodsuz'.
                   Pencerede(Of FrmCarKart)(m, "Btncarkart_Click",
                       Sub(c)
                           c.txtAdi.Text = "Kodsuz"
                           c.btnKaydet.PerformClick()
                           Assert.Equal("Müşteri Kodu Boş Olamaz ...", Mesajlar.Single())
                           c.txtKod.Text = "YC1"
                           c.txtAdi.Text = "Yeni Müşteri"
                           c.txtTel.Text = "0212"
                           c.btnKaydet.PerformClick()
                           ' An emptied code box is the sign that the second save went through;
                           ' the list screen opened next must then hold the row.
                           Assert.Equal("", c.txtKod.Text)
                       End Sub)
                   Pencerede(Of FrmCarList)(m, "AccordionControlElement6_Click",
                       Sub(l)
                           ' Each grid row is turned into code/name/phone, so the match needs the
                           ' three values in the first three cells in that order.
                           Assert.Contains("YC1/Yeni Müşteri/0212", l.grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value & "/" & r.Cells(1).Value & "/" & r.Cells(2).Value)))
                       End Sub)
               End Sub)
        Assert.Empty(Sql("OBREDEX", "SELECT * FROM CARI WHERE CARADI = 'Kodsuz'").Rows)
    End Sub

    <Fact>
    Public Sub YeniMusteriAyarKapaliykenKapali()
        ' Mono's ConfigurationManager builds AppSettings anew from the Configuration it loaded once.
        Dim sistem As Object = GetType(Configuration.ConfigurationManager).GetProperty("ConfigurationSystem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        ' This edits the setting inside the Configuration object that was already loaded, so the
        ' menu built afterwards reads ParamYeniCarKart as False without any config file being
        ' touched.
        Dim ayar As Configuration.KeyValueConfigurationElement = DirectCast(sistem.GetType().GetProperty("Configuration", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(sistem), Configuration.Configuration).AppSettings.Settings("ParamYeniCarKart")
        ' Starts as True, so the assert fails if the menu callback never runs.
        Dim acik As Boolean = True
        ayar.Value = "False"
        Try
            Menude(Sub(f, m) acik = m.btncarkart.Enabled)
        Finally
            ' Restored in Finally so that later tests see the setting on, even when building the
            ' menu throws.
            ayar.Value = "True"
        End Try
        Assert.False(acik)
    End Sub

    <Fact>
    Public Sub TahsilatOdemeVeTransferKasaBakiyeleriniVerir()
        ' Worked balances: KA gets 100 in, 30 out and 20 moved to KB, so 100 - 30 - 20 = 50. KB
        ' already has a receipt of 1 dated five years back, so it ends at 1 + 20 = 21.
        Sql("OBREDEX", "INSERT INTO KASA (KASKOD, KASADI) VALUES ('KA', 'Ana Kasa')")
        Sql("OBREDEX", "INSERT INTO KASA (KASKOD, KASADI) VALUES ('KB', 'Yedek Kasa')")
        Sql("OBREDEX", "INSERT INTO CARI (CARKOD, CARADI) VALUES ('KC1', 'Kasa Müşterisi')")
        Sql("OBREDEX", "INSERT INTO KASAHAR (KHRTARIH, KHRTIP, KHRKASKOD, KHRTUTAR) VALUES (@tarih, 'KTAHSIL', 'KB', 1)", "@tarih", Today.AddYears(-5))
        Menude(Sub(f, m)
                   Ekranda(Of FrmKasaHar)(Sub() Cagir(m, "AccordionControlElement3_Click", Nothing, EventArgs.Empty),
                       Sub(h)
                           h.cmbKasa.EditValue = "KA"
                           h.btnKaydet.PerformClick()
                           ' Saving with a cash box but no amount must give only the amount
                           ' message and no movement.
                           Assert.Equal("Lütfen Tutar Giriniz ...", Mesajlar.Single())
                       End Sub)
                   Hareket(m, "AccordionControlElement3_Click", "KA", "KC1", "100")
                   Hareket(m, "AccordionControlElement5_Click", "KA", "KC1", "30")
                   Hareket(m, "AccordionControlElement21_Click", "KA", "KB", "20")
                   Pencerede(Of FrmKasaList)(m, "AccordionControlElement11_Click",
                       Sub(l) Assert.Equal({"KA=50", "KB=21"}, l.grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Cells(0).Value.ToString().StartsWith("K")).Select(Function(r) CStr(r.Cells(0).Value & "=" & CDec(r.Cells(2).Value)))))
                   Pencerede(Of FrmKasaHarList)(m, "AccordionControlElement12_Click",
                       Sub(l) Assert.Equal(Today.AddYears(-5), CDate(l.grid.Rows(l.grid.Rows.Count - 1).Cells("KHRTARIH").Value)))
               End Sub)
        ' Ordering by amount, descending, lists 100, 30, 20: receipt, payment, transfer. In the
        ' joined text a DBNull turns into an empty part, so receipts and payments show no target
        ' box and the transfer shows no customer.
        Dim har As DataTable = Sql("OBREDEX", "SELECT KHRTIP, KHRKASKOD, KHRHEDEFKASKOD, KHRCARKOD FROM KASAHAR WHERE KHRKASKOD = 'KA' ORDER BY KHRTUTAR DESC")
        Assert.Equal({"KTAHSIL/KA//KC1", "KODEME/KA//KC1", "TRANSFER/KA/KB/"}, har.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("/", r.ItemArray)))
    End Sub

    <Fact>
    Public Sub PosHesaplariVeUrunListesi()
        Sql("OBREDEX", "INSERT INTO STOK (STKKOD, STKADI, STKBARKOD, STKFIYAT) VALUES ('UL1', 'Liste Ürünü', '8690200', 3.25)")
        Menude(Sub(f, m)
                   Ekranda(Of FrmOdemTipList)(Sub() Cagir(m, "AccordionControlElement14_Click", Nothing, EventArgs.Empty),
                       Sub(l) Assert.Equal({"POS"}, l.grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value.ToString())))
                   Pencerede(Of FrmStkList)(m, "AccordionControlElement9_Click",
                       Sub(l)
                           ' The price is read back through CDec and printed with the invariant
                           ' culture, so the text is 3.25 under any current culture.
                           Assert.Contains("UL1/Liste Ürünü/8690200/3.25", l.grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value & "/" & r.Cells(1).Value & "/" & r.Cells(2).Value & "/" & CDec(r.Cells(3).Value).ToString(Globalization.CultureInfo.InvariantCulture))))
                       End Sub)
               End Sub)
    End Sub
End Class
