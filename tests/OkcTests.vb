''' <summary>The ÖKC jobs of the login screen and the main menu, against the device stand-in.</summary>
Public Class OkcTests
    ''' <summary>
    ''' Shows a new login form; the tests rely on the device being paired while it is shown.
    ''' </summary>
    Private Function Baglan() As FrmKullaniciGiris
        Izle()
        Dim f As New FrmKullaniciGiris()
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Builds the main menu directly on a connected login form, without going through the login.
    ''' </summary>
    Private Function Menu(ByVal f As FrmKullaniciGiris) As FrmAnaMenu
        Dim m As New FrmAnaMenu(f)
        m.Show()
        Return m
    End Function

    <Fact>
    Public Sub AcilistaCihazlaEslesirVeBaglantiButonuKapatipAcar()
        Dim f As FrmKullaniciGiris = Baglan()
        Assert.True(f.Connection.IsOpen)
        Assert.True(f.Bar3.Visible)
        Assert.NotEmpty(f.txtserialnumber.Caption)
        Assert.Contains("# BAĞLANDI", OkcLog(f))
        Assert.Equal("FT40020499", FrmKullaniciGiris.FiscalId)
        Assert.False(f.btnconnect.Visible)
        ' btnconnect is hidden while connected, so its handler is called directly. It must close
        ' the connection and set Connection to Nothing; the button press after it must open a new
        ' one.
        Cagir(f, "Btnconnect_Click", f.btnconnect, EventArgs.Empty)
        Assert.Null(f.Connection)
        Assert.Contains("# BAĞLANTI KAPATILDI", OkcLog(f))
        f.btnconnect.PerformClick()
        Assert.True(f.Connection.IsOpen)
        Assert.Empty(Mesajlar)
    End Sub

    <Fact>
    Public Sub OkcKapaliykenCubukVeButonlarGizli()
        Izle()
        Dim f As New FrmKullaniciGiris()
        ' OKC is set after the form is built but before Show, so the device bar and connect button
        ' are hidden and no connection is made. It is set once more right before the menu's timer
        ' tick.
        SyvaNixLibrary.Program.OKC = "False"
        f.Show()
        Assert.False(f.Bar3.Visible)
        Assert.False(f.btnconnect.Visible)
        Assert.Null(f.Connection)
        Dim m As FrmAnaMenu = Menu(f)
        SyvaNixLibrary.Program.OKC = "False"
        Cagir(m, "Timer1_Tick", m.Timer1, EventArgs.Empty)
        Assert.False(m.btnokcconnect.Visible)
        Assert.False(m.btnOkcBilgi.Visible)
    End Sub

    <Fact>
    Public Sub CihazYokkenTakilmazVeMenuHataMesajlariniVerir()
        Dim basla As Date = Now
        Dim f As FrmKullaniciGiris = Baglan()
        ' With no device answering, Show must return within 10 seconds and leave a Connection that
        ' exists but is not open.
        Assert.True((Now - basla).TotalSeconds < 10)
        Assert.False(f.Connection.IsOpen)
        Dim m As FrmAnaMenu = Menu(f)
        ' Three steps, each expected to add one message in order: the Z report fails, the timer
        ' reports the lost connection, and the reconnect button reports that no connection could
        ' be made.
        Cagir(m, "AccordionControlElement25_Click", Nothing, EventArgs.Empty)
        Cagir(m, "Timer1_Tick", m.Timer1, EventArgs.Empty)
        m.btnokcconnect.PerformClick()
        Assert.True(Bekle(Function() Mesajlar.Count = 3))
        Assert.StartsWith("İŞLEM BAŞARISIZ: ", Mesajlar(0))
        Assert.Equal("Ödeme Kaydedici Cihaz İle Bağlantı Kesildi." & vbNewLine & "Lütfen Bağlantınızı Kontrol Ediniz ...", Mesajlar(1))
        Assert.Equal("Ödeme Kaydedici Cihaz İle Bağlantı Sağlanılamadı." & vbNewLine & "Lütfen Bağlantınızı Kontrol Ediniz ...", Mesajlar(2))
    End Sub

    <Fact>
    Public Sub GiristeKasiyerCihazdaOturumAcar()
        Dim f As FrmKullaniciGiris = Baglan()
        Dim log As String = Nothing
        GirisYap(f, "1", "1234", 0, Sub(m) log = OkcLog(f))
        Assert.Contains("KASİYER GİRİŞİ YAPILDI", log)
        Assert.Contains("TARİH       :" & Now.ToString("dd.MM.yyyy"), log)
        Assert.Contains("YETKİ       :HEPSİ", log)
    End Sub

    <Fact>
    Public Sub ZRaporuVeCekmeceCihazaUlasir()
        Dim f As FrmKullaniciGiris = Baglan()
        Dim m As FrmAnaMenu = Menu(f)
        Cagir(m, "AccordionControlElement25_Click", Nothing, EventArgs.Empty)
        Assert.Contains("Z RAPORU ALINDI", OkcLog(f))
        Cagir(m, "SimpleButton2_Click", m.SimpleButton2, EventArgs.Empty)
        m.TileItem1.PerformItemClick()
        ' Splitting on the marker gives one part more than its count, so 3 means the drawer opened
        ' twice: once by SimpleButton2 and once by the first tile.
        Assert.Equal(3, OkcLog(f).Split({"ÇEKMECE AÇILDI"}, StringSplitOptions.None).Length)
        Assert.Empty(Mesajlar)
    End Sub

    <Fact>
    Public Sub BaglantiKopunca1KezUyarirVeButonlaYenidenAcilir()
        Dim f As FrmKullaniciGiris = Baglan()
        Dim m As FrmAnaMenu = Menu(f)
        ' With OKC off the tick hides the reconnect button. The connection is then closed under
        ' the running timer, which must warn and stop itself. The wait of 1 that follows confirms
        ' that no second warning comes.
        SyvaNixLibrary.Program.OKC = "False"
        Cagir(m, "Timer1_Tick", m.Timer1, EventArgs.Empty)
        Assert.False(m.btnokcconnect.Visible)
        f.Connection.Close()
        m.Timer1.Start()
        Assert.True(Bekle(Function() Mesajlar.Count > 0 AndAlso Not m.Timer1.Enabled))
        Bekle(Function() False, 1)
        Assert.Equal(1, Mesajlar.Count)
        Assert.StartsWith("Ödeme Kaydedici Cihaz İle Bağlantı Kesildi.", Mesajlar(0))
        Assert.True(m.btnokcconnect.Visible)
        ' The button must reopen the connection, restart the timer and, once the timer runs, hide
        ' btnOkcBilgi.
        m.btnokcconnect.PerformClick()
        Assert.True(f.Connection.IsOpen)
        Assert.True(m.Timer1.Enabled)
        Assert.True(Bekle(Function() Not m.btnOkcBilgi.Visible))
        Cagir(m, "AccordionControlElement25_Click", Nothing, EventArgs.Empty)
        Assert.Contains("Z RAPORU ALINDI", OkcLog(f))
        ' With OKC on, the connection is dropped through the login form's button. The tick and the
        ' menu's reconnect button must then open a new one. A split into 3 parts means two Z
        ' report lines in the log, with still only the one warning from before.
        SyvaNixLibrary.Program.OKC = "True"
        Cagir(f, "Btnconnect_Click", f.btnconnect, EventArgs.Empty)
        Assert.Null(f.Connection)
        Cagir(m, "Timer1_Tick", m.Timer1, EventArgs.Empty)
        m.btnokcconnect.PerformClick()
        Assert.True(f.Connection.IsOpen)
        Cagir(m, "AccordionControlElement25_Click", Nothing, EventArgs.Empty)
        Assert.Equal(3, OkcLog(f).Split({"Z RAPORU ALINDI"}, StringSplitOptions.None).Length)
        Assert.Equal(1, Mesajlar.Count)
    End Sub

    <Fact>
    Public Sub OkcBilgileriCihaziVeSonKomutuGosterir()
        Dim f As FrmKullaniciGiris = Baglan()
        Dim m As FrmAnaMenu = Menu(f)
        Dim bilgiler As String() = Nothing
        Izle(Function(x)
                 If TypeOf x IsNot SyvaNixForms.FrmOkcBilgileri Then Return False
                 bilgiler = x.Controls.Cast(Of Control)().Select(Function(c) c.Text).ToArray()
                 x.Close()
                 Return True
             End Function)
        Cagir(m, "BtnOkcBilgi_Click", m.btnOkcBilgi, EventArgs.Empty)
        ' The info window's controls are read in their order; the last command is the device's
        ' reply to the pairing.
        Assert.Equal({"Mali No: FT40020499", "Adres: 127.0.0.1:4444", "Bağlantı: Açık", "Son Komut: ESLEME|1|HAZIR|0|EŞLEME YAPILDI"}, bilgiler)
    End Sub

    <Fact>
    Public Sub CikisBaglantiyiKapatir()
        Dim f As FrmKullaniciGiris = Baglan()
        Dim baglanti As IConnection = f.Connection
        Dim m As FrmAnaMenu = Menu(f)
        Izle(Function(x)
                 If x.Text <> "OBREDEX Tech Hızlı Satış" Then Return False
                 Bas(x, "&Tamam")
                 Return True
             End Function)
        ' The exit tile's question is answered with Tamam by the handler above, and the exit must
        ' close the device connection. After reopening it, closing the login form must close it
        ' again.
        m.TileItem12.PerformItemClick()
        Assert.False(baglanti.IsOpen)
        baglanti.Open()
        f.Close()
        Assert.False(baglanti.IsOpen)
    End Sub
End Class
