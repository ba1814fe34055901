Imports System.Reflection

''' <summary>
''' Test helpers: a watcher that closes the modal message boxes (keeping their texts) and hands the
''' other open forms to the test's handlers, the login as a cashier does it, the test data, and
''' reflection for the handlers the forms keep private.
''' </summary>
Public Module Yardimci
    Public ReadOnly Mesajlar As New List(Of String)
    Private WithEvents saat As Timer
    Private ReadOnly isleyiciler As New List(Of Func(Of Form, Boolean))
    Private ReadOnly islenen As New HashSet(Of Form)

    ''' <summary>From now on closes each message box and offers the other open forms to the handlers until one takes them.</summary>
    Public Sub Izle(Optional ByVal handler As Func(Of Form, Boolean) = Nothing)
        If handler IsNot Nothing Then isleyiciler.Add(handler)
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
        If kutular.Count > 0 Then Return
        For Each f As Form In acik
            islenen.Add(f)
            If Not isleyiciler.ToList().Any(Function(h) h(f)) Then islenen.Remove(f)
        Next
    End Sub

    ''' <summary>
    ''' Runs tetik, which opens a form of type T (modal or not); once it shows, govde runs on it
    ''' outside the watcher's tick and the form is closed. A failure in govde is thrown here.
    ''' </summary>
    Public Sub Ekranda(Of T As Form)(ByVal tetik As Action, ByVal govde As Action(Of T))
        Dim bitti As Boolean = False
        Dim hata As Exception = Nothing
        Izle(Function(x)
                 If TypeOf x IsNot T OrElse bitti Then Return False
                 x.BeginInvoke(New Action(Sub()
                                              Try
                                                  govde(DirectCast(x, T))
                                              Catch ex As Exception
                                                  hata = ex
                                              End Try
                                              bitti = True
                                              x.Close()
                                          End Sub))
                 Return True
             End Function)
        tetik()
        Bekle(Function() bitti, 30)
        If hata IsNot Nothing Then Throw New Exception(hata.Message, hata)
        Assert.True(bitti, GetType(T).Name & " açılmadı")
    End Sub

    ''' <summary>Logs in on a shown login screen; menuda runs on the open main menu, which is then closed with "Tamam".</summary>
    Public Sub GirisYap(ByVal f As FrmKullaniciGiris, ByVal kod As String, ByVal sifre As String, ByVal depo As Integer, Optional ByVal menuda As Action(Of FrmAnaMenu) = Nothing)
        Izle(Function(x)
                 If x.Text <> "OBREDEX Tech Hızlı Satış" Then Return False
                 Bas(x, "&Tamam")
                 Return True
             End Function)
        f.txtkasano.Text = kod
        f.txtsifre.Text = sifre
        f.txtisyeri.SelectedIndex = depo
        Ekranda(Of FrmAnaMenu)(Sub() f.SimpleButton17.PerformClick(), If(menuda, Sub(m) Return))
    End Sub

    ''' <summary>Logs the schema's cashier in, with the ÖKC paired, and runs govde on the main menu.</summary>
    Public Sub Menude(ByVal govde As Action(Of FrmKullaniciGiris, FrmAnaMenu))
        Izle()
        Dim f As New FrmKullaniciGiris()
        f.Show()
        GirisYap(f, "1", "1234", 0, Sub(m) govde(f, m))
    End Sub

    ''' <summary>Runs SQL on a catalog of the SQL Server stand-in, as the test's own data.</summary>
    Public Function Sql(ByVal katalog As String, ByVal komut As String, ByVal ParamArray prm As Object()) As DataTable
        Dim dt As New DataTable
        Using con As New SqlClient.SqlConnection("Data Source=127.0.0.1;Initial Catalog=" & katalog & ";User ID=sa;Password=SyvaNix.2026")
            Dim cmd As New SqlClient.SqlCommand(komut, con)
            For i As Integer = 0 To prm.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(prm(i)), prm(i + 1))
            Next
            Using da As New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>Runs the program from its start; True when it ended by itself within the given seconds.</summary>
    Public Function ProgramiCalistir(ByVal seconds As Integer) As Boolean
        Dim bitti As Boolean = True
        Dim bekci As New Timer With {.Interval = seconds * 1000}
        ' Ends the open dialogs before the program: under Mono one quit message ends only the innermost loop.
        AddHandler bekci.Tick, Sub()
                                   bitti = False
                                   Dim dialoglar As List(Of Form) = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                   dialoglar.ForEach(Sub(f) f.DialogResult = DialogResult.Cancel)
                                   If dialoglar.Count = 0 Then Application.ExitThread()
                               End Sub
        bekci.Start()
        GetType(FrmKullaniciGiris).Assembly.EntryPoint.Invoke(Nothing, Nothing)
        bekci.Stop()
        Return bitti
    End Function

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

    ''' <summary>The login screen's device log.</summary>
    Public Function OkcLog(ByVal f As FrmKullaniciGiris) As String
        Return CType(GetType(FrmKullaniciGiris).GetProperty("txtLog", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), RichTextBox).Text
    End Function

    ''' <summary>Stops the watcher, disposes every form a test saw or left open (Mono's finalizer of an owned
    ''' form fails once its owner is gone) and forgets the device link and settings, as a new start would.</summary>
    Public Sub Temizle()
        If saat IsNot Nothing Then saat.Stop()
        isleyiciler.Clear()
        For Each f As Form In islenen.Concat(Application.OpenForms.Cast(Of Form)()).ToList()
            f.Dispose()
        Next
        islenen.Clear()
        Mesajlar.Clear()
        Dim conn As FieldInfo = GetType(FrmKullaniciGiris).GetField("conn", BindingFlags.NonPublic Or BindingFlags.Static)
        If conn.GetValue(Nothing) IsNot Nothing Then CType(conn.GetValue(Nothing), IConnection).Close()
        conn.SetValue(Nothing, Nothing)
        GetType(FrmKullaniciGiris).GetField("printerk", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
        GetType(FrmKullaniciGiris).GetField("isMatchedBefore", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, False)
        CPResponse.Bridge = Nothing
        SyvaNixLibrary.Program.ParamTblDepo = New DataTable()
        Dim ayarlar As New SyvaNixLibrary.Program()
    End Sub
End Module
