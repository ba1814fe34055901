Imports System.Reflection

''' <summary>
''' Test helpers: a watcher that closes the modal message boxes (keeping their texts) and hands the
''' other open forms to the test, and reflection for the handlers the forms keep private.
''' </summary>
Public Module Yardimci
    Public ReadOnly Mesajlar As New List(Of String)
    Private WithEvents saat As Timer
    Private isleyici As Func(Of Form, Boolean)
    Private ReadOnly islenen As New HashSet(Of Form)

    ''' <summary>From now on closes each message box and offers the other open forms to handler until it takes them.</summary>
    Public Sub Izle(Optional ByVal handler As Func(Of Form, Boolean) = Nothing)
        isleyici = handler
        If saat Is Nothing Then saat = New Timer With {.Interval = 100}
        saat.Start()
    End Sub

    ''' <summary>Closes the open message boxes; when there are none, offers the other forms.</summary>
    Private Sub Saat_Tick(sender As Object, e As EventArgs) Handles saat.Tick
        Dim acik As List(Of Form) = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso Not islenen.Contains(f)).ToList()
        Dim kutular As List(Of Form) = acik.Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
        For Each f As Form In kutular
            islenen.Add(f)
            Mesajlar.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
            f.Close()
        Next
        If kutular.Count > 0 OrElse isleyici Is Nothing Then Return
        For Each f As Form In acik
            islenen.Add(f)
            If Not isleyici(f) Then islenen.Remove(f)
        Next
    End Sub

    ''' <summary>Runs the program from its start; True when it ended by itself within the given seconds.</summary>
    Public Function ProgramiCalistir(ByVal seconds As Integer) As Boolean
        Dim bitti As Boolean = True
        Dim bekci As New Timer With {.Interval = seconds * 1000}
        AddHandler bekci.Tick, Sub()
                                   bekci.Stop()
                                   bitti = False
                                   Application.ExitThread()
                               End Sub
        bekci.Start()
        GetType(FrmKullaniciGiris).Assembly.EntryPoint.Invoke(Nothing, Nothing)
        bekci.Stop()
        Return bitti
    End Function

    ''' <summary>Logs in on a shown login screen; menuda runs while the main menu is open, which is then closed (after the watcher's tick) with "Tamam".</summary>
    Public Sub GirisYap(ByVal f As FrmKullaniciGiris, ByVal kod As String, ByVal sifre As String, ByVal depo As Integer, Optional ByVal menuda As Action(Of FrmAnaMenu) = Nothing)
        Izle(Function(x)
                 If TypeOf x Is FrmAnaMenu Then
                     If menuda IsNot Nothing Then menuda(DirectCast(x, FrmAnaMenu))
                     x.BeginInvoke(New Action(AddressOf x.Close))
                     Return True
                 End If
                 If x.Text <> "OBREDEX Tech Hızlı Satış" Then Return False
                 Bas(x, "&Tamam")
                 Return True
             End Function)
        f.txtkasano.Text = kod
        f.txtsifre.Text = sifre
        f.txtisyeri.SelectedIndex = depo
        f.SimpleButton17.PerformClick()
    End Sub

    ''' <summary>Presses the button with this text on a form (a flyout box, say).</summary>
    Public Sub Bas(ByVal f As Form, ByVal text As String)
        f.Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Sub

    ''' <summary>Runs the messages until cond holds, at most the given seconds.</summary>
    Public Function Bekle(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until cond() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return cond()
    End Function

    ''' <summary>Calls a private handler of a form as its event would.</summary>
    Public Function Cagir(ByVal target As Object, ByVal method As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>Stops the watcher, closes every form a test left open and forgets the device link, as a new start would.</summary>
    Public Sub Temizle()
        If saat IsNot Nothing Then saat.Stop()
        isleyici = Nothing
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        islenen.Clear()
        Mesajlar.Clear()
        If FrmKullaniciGirisBaglanti() IsNot Nothing Then FrmKullaniciGirisBaglanti().Close()
        For Each field As String In {"conn", "printerk"}
            GetType(FrmKullaniciGiris).GetField(field, BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
        Next
        GetType(FrmKullaniciGiris).GetField("isMatchedBefore", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, False)
        CPResponse.Bridge = Nothing
        SyvaNixLibrary.Program.ParamTblDepo = New DataTable()
        Dim ayarlar As New SyvaNixLibrary.Program()
    End Sub

    Private Function FrmKullaniciGirisBaglanti() As IConnection
        Return CType(GetType(FrmKullaniciGiris).GetField("conn", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), IConnection)
    End Function

    ''' <summary>The login screen's device log.</summary>
    Public Function OkcLog(ByVal f As FrmKullaniciGiris) As String
        Return CType(GetType(FrmKullaniciGiris).GetProperty("txtLog", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), RichTextBox).Text
    End Function
End Module
