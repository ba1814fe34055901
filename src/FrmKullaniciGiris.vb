Imports SyvaNixLibrary
Imports Hugin.Common
Imports Hugin.POS.CompactPrinter.FP300
Imports Hugin.POS.CompactPrinter.FP300.Enum
Imports System.ComponentModel
Imports System.Text
Imports System.Security.Cryptography
Imports ObredexCommon
Imports System.Configuration
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Login form for a point-of-sale terminal that also owns the TCP link to the fiscal cash register
''' and acts as the IBridge through which printer responses are logged. Load fills the warehouse and
''' serial-port lists and may open the device link. The login button checks the cashier against
''' TKULDETAY, stores the user in Program's shared fields and writes a per-machine remember file. It
''' then hides this form and shows the main menu modally.
''' </summary>
Public Class FrmKullaniciGiris
    Implements IBridge
    ''' <summary>
    ''' Shared, so every instance of the form sees the same device link through the Connection
    ''' property; okcconnect closes and clears it when it is already set.
    ''' </summary>
    Private Shared conn As IConnection
    ''' <summary>
    ''' Set only after a successful Connect in MatchExDevice. Later matches then just rebind
    ''' printerk to the new comm object instead of building and pairing a new printer.
    ''' </summary>
    Private Shared isMatchedBefore As Boolean = False
    ''' <summary>
    ''' Code page 1254 is the Windows Turkish ANSI encoding.
    ''' </summary>
    Public Shared DefaultEncoding As System.Text.Encoding = System.Text.Encoding.GetEncoding(1254)
    Dim isl As New Program()
    ''' <summary>
    ''' Target of the on-screen keypad, set by the Enter handlers of txtkasano and txtsifre. It
    ''' stays Nothing until one of them gets focus.
    ''' </summary>
    Dim txt As DevExpress.XtraEditors.TextEdit
    Dim Msg As New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)

    Enum FiscalCmd
        LAST_Z_INFO
        LAST_RECEIPT_INFO
        DRAWER_INFO
    End Enum
    Private lastCmd As FiscalCmd
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Writes the given user fields into Program's shared state and prefills the code and password
    ''' boxes, so the user only has to press login. CType throws when kulsevno is not numeric.
    ''' </summary>
    Public Sub New(ByVal Kulkod As String, ByVal departman As String, ByVal sifre As String, ByVal kuladi As String, ByVal kulsevno As String)
        Me.InitializeComponent()
        Program.KULKOD = Kulkod
        Program.KULADI = kuladi
        Program.KULDEPARTMAN = departman
        Program.KULSEVNO = CType(kulsevno, Integer)
        txtkasano.Text = Program.KULKOD
        txtsifre.Text = sifre
    End Sub
    ''' <summary>
    ''' Runs only when Program.OKC equals "TRUE" in any letter case, and works as a toggle. With no
    ''' connection it opens TCP, pairs the device and sets the fiscal id; with one it closes it. On
    ''' any failure the link is closed and cleared, so the next call tries to open again rather than
    ''' close.
    ''' </summary>
    Sub okcconnect()
        Dim msgPrefix As String = "BAĞLANTI HATASI: "
        Try
            ' Only the IP comes from configuration; port and terminal id are assigned here and
            ' again in Load.
            Program.ParamIp = ConfigurationManager.AppSettings("ParamIp")
            Program.ParamPort = "4444"
            Program.ParamCalId = "FT40020499"
            If Program.OKC.ToUpper = "TRUE" Then
                Bar3.Visible = True
                If Connection Is Nothing Then
                    Dim port As Integer = Convert.ToInt32(Program.ParamPort)
                    Connection = New TCPConnection(Program.ParamIp, port)
                    Log("BAĞLANTI AÇILIYOR... (BEKLEYİNİZ)")
                    Connection.Open()
                    ' Switched after Open succeeds, so the error message shows whether opening the
                    ' socket or pairing the device failed.
                    msgPrefix = "EŞLEME HATASI: "
                    MatchExDevice()
                    ' Repeats the id check and, now that pairing may have created printerk, pushes
                    ' the id to it.
                    SetFiscalId(Program.ParamCalId)
                    btnconnect.Visible = False
                    Log("BAĞLANDI")
                Else
                    Connection.Close()
                    Connection = Nothing
                    LayoutControl1.Visible = False
                    btnconnect.Visible = True
                    btnconnect.Text = "BAĞLANTIYI AÇ"
                    Log("BAĞLANTI KAPATILDI")
                End If
            Else
                Bar3.Visible = False
                btnconnect.Visible = False
            End If
        Catch ex As Exception
            If Connection IsNot Nothing Then Connection.Close()
            Connection = Nothing
            Msg.Mesaj("İŞLEM BAŞARISIZ: " & msgPrefix & ex.Message, True)
        End Try
    End Sub

    ''' <summary>
    ''' New String(7) gives 8 slots (indices 0 to 7), so the credit and food card arrays hold 8
    ''' names each and currencies hold 4.
    ''' </summary>
    Shared creditsk As String() = New String(7) {}
    Shared currenciesk As FCurrency() = New FCurrency(3) {}
    Shared foodCardsk As String() = New String(7) {}
    Shared printerk As ICompactPrinter = Nothing

    ''' <summary>
    ''' Default fiscal number, used until SetFiscalId replaces it.
    ''' </summary>
    Shared fiscalIdk As String = "FP12345678"

    Public Shared ReadOnly Property Credits() As String()
        Get
            Return creditsk
        End Get
    End Property

    Public Shared ReadOnly Property FoodCards() As String()
        Get
            Return foodCardsk
        End Get
    End Property
    ''' <summary>
    ''' The read-only property hands back the shared array itself, so this writes straight into
    ''' creditsk. An id outside 0 to 7 throws IndexOutOfRangeException.
    ''' </summary>
    Public Shared Sub SetCredit(ByVal id As Integer, ByVal creditName As String)
        Credits(id) = creditName
    End Sub

    Public Shared Sub SetFoodCard(ByVal id As Integer, ByVal foodCardName As String)
        FoodCards(id) = foodCardName
    End Sub
    Public Shared ReadOnly Property Currencies() As FCurrency()
        Get
            Return currenciesk
        End Get
    End Property

    ''' <summary>
    ''' Ids of 4 or more are ignored without error; a negative id still throws.
    ''' </summary>
    Public Shared Sub SetCurrency(ByVal id As Integer, ByVal currency As FCurrency)
        If id < Currencies.Length Then
            Currencies(id) = currency
        End If
    End Sub
    Public Shared ReadOnly Property FiscalId() As String
        Get
            Return fiscalIdk
        End Get
    End Property
    ''' <summary>
    ''' Drops the first two characters and parses the rest, e.g. "FP12345678" gives 12345678, which
    ''' is in range and accepted. Zero or values over 99999999 throw. Ids shorter than two
    ''' characters or with non-digits after the prefix fail in Substring or Parse.
    ''' </summary>
    Public Shared Sub SetFiscalId(ByVal strId As String)
        Dim id As Integer = Integer.Parse(strId.Substring(2))
        If id = 0 OrElse id > 99999999 Then
            Throw New System.Exception("Geçersiz mali numara.")
        End If
        fiscalIdk = strId

        ' Before the first successful pairing printerk is Nothing and only the stored id changes.
        If printerk IsNot Nothing Then
            printerk.FiscalRegisterNo = FiscalId
        End If
    End Sub
    Private Delegate Sub LogDelegate(ByVal log As String)

    ''' <summary>
    ''' Appends "# " plus the text on its own line and scrolls to the end. Output happens only when
    ''' called on the thread that owns txtLog; other callers write nothing.
    ''' </summary>
    Private Sub Log(ByVal log As String) Implements IBridge.Log
        If Me.txtLog.InvokeRequired Then
        Else
            Me.txtLog.AppendText("# " & log & vbCrLf)
            Me.txtLog.SelectionStart = Me.txtLog.Text.Length
            Me.txtLog.ScrollToCaret()
        End If
    End Sub

    Private Delegate Sub LogDelegate2()

    ''' <summary>
    ''' Renders the printer's last log entry. Text without "|" goes through Log(String). Otherwise
    ''' it must split into exactly five fields: command name, command code, fiscal status, return
    ''' code and status text. Any other field count leaves only the star separator line.
    ''' </summary>
    Private Sub Log() Implements IBridge.Log
        If Me.txtLog.InvokeRequired Then
        Else
            If Printer IsNot Nothing Then
                Dim last As String = Printer.GetLastLog()
                Me.txtLog.SelectionColor = Color.CornflowerBlue
                Me.txtLog.AppendText(("***************************************************" & System.Environment.NewLine))
                If Not String.IsNullOrEmpty(last) Then
                    If Not last.Contains("|") Then
                        Log(last)
                    Else
                        Dim parts As String() = last.Split("|"c)
                        If parts.Length = 5 Then
                            Dim cmd As String = parts(0)
                            Dim cmdCode As String = parts(1)
                            Dim fiscalStatus As String = parts(2)
                            Dim fpuReturnCode As String = parts(3)
                            Dim fpuFiscalinstructionsstatus As String = parts(4)
                            ' A command name of "NULL" skips the command and status lines, but the
                            ' response line below is still written.
                            If cmd <> "NULL" Then
                                Me.txtLog.SelectionColor = Color.White

                                ' Padding keeps the colons aligned. Code "7" gives 1+1+12 = 14
                                ' characters before the colon, "12" gives 2+1+11 = 14, and a
                                ' three-character code gives 3+1+10 = 14, matching the two-space
                                ' plus 12-character labels below.
                                If cmdCode.Length = 1 Then
                                    Me.txtLog.AppendText([String].Format("{0} {1}:", cmdCode, "KOMUT".PadRight(12, " "c)))
                                ElseIf cmdCode.Length = 2 Then
                                    Me.txtLog.AppendText([String].Format("{0} {1}:", cmdCode, "KOMUT".PadRight(11, " "c)))
                                Else
                                    Me.txtLog.AppendText([String].Format("{0} {1}:", cmdCode, "KOMUT".PadRight(10, " "c)))
                                End If

                                Me.txtLog.SelectionColor = Color.Red
                                Me.txtLog.AppendText(cmd & vbTab & System.Environment.NewLine)

                                Me.txtLog.SelectionColor = Color.White
                                Me.txtLog.AppendText("  " & "FPU DURUM".PadRight(12, " "c) & ":")

                                Me.txtLog.SelectionColor = Color.LightSkyBlue
                                Me.txtLog.AppendText(fiscalStatus & vbTab & System.Environment.NewLine)
                            End If

                            Me.txtLog.SelectionColor = Color.White
                            Me.txtLog.AppendText("  " & "CEVAP".PadRight(12, " "c) & ":")
                            ' Return code "0" shows green and any other code shows red. With
                            ' status "SERVICE GEREKLİ" a non-zero code other than "3" shows yellow
                            ' instead.
                            Dim c As Color = Color.LimeGreen

                            If fpuReturnCode <> "0" Then
                                c = Color.Red
                                If fiscalStatus = "SERVICE GEREKLİ" AndAlso fpuReturnCode <> "3" Then
                                    c = Color.Yellow
                                End If
                            End If
                            Me.txtLog.SelectionColor = c
                            Me.txtLog.AppendText(fpuFiscalinstructionsstatus & System.Environment.NewLine)

                            Me.txtLog.SelectionStart = Me.txtLog.Text.Length
                            Me.txtLog.ScrollToCaret()

                            ' Resets the selection colour so later appends start in white.
                            Me.txtLog.SelectionColor = Color.White
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Instance property over the shared conn field, which is how IBridge users reach the device
    ''' link.
    ''' </summary>
    Public Property Connection As IConnection Implements IBridge.Connection
        Get
            Return conn
        End Get
        Set(ByVal value As IConnection)
            conn = value
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing until MatchExDevice first creates the printer.
    ''' </summary>
    Private ReadOnly Property Printer As ICompactPrinter Implements IBridge.Printer
        Get
            Return printerk
        End Get
    End Property

    ''' <summary>
    ''' Starts at 1; only the SequenceNumber setter changes it.
    ''' </summary>
    Private Shared seqNumber As Integer = 1

    Public Shared Property SequenceNumber As Integer
        Get
            Return seqNumber
        End Get
        Set(ByVal value As Integer)
            seqNumber = value
        End Set
    End Property
    ''' <summary>
    ''' Walks every host address and keeps the last IPv4 one. With none it returns "?", which makes
    ''' IPAddress.Parse in MatchExDevice throw.
    ''' </summary>
    Private Function GetIPAddress() As String
        Dim ip As String = "?"
        Dim ipHostInfo As IPHostEntry = Dns.GetHostEntry(Dns.GetHostName())
        For Each addr As IPAddress In ipHostInfo.AddressList
            If (addr.AddressFamily <> AddressFamily.InterNetwork) Then
                Continue For
            End If
            ip = addr.ToString()

        Next
        Return ip
    End Function

    ''' <summary>
    ''' Must run after conn is opened. Builds a DeviceInfo describing this terminal, then either
    ''' rebinds the existing printer or creates and pairs a new one. If conn is not open it does
    ''' nothing and raises no error.
    ''' </summary>
    Private Sub MatchExDevice()
        SetFiscalId(Program.ParamCalId)
        Dim info As New DeviceInfo()
        info.IP = Net.IPAddress.Parse(GetIPAddress())
        info.IPProtocol = IPProtocol.TCP
        info.Brand = "HUGIN"

        ' A non-empty Brand setting in configuration overrides the default brand.
        If Not String.IsNullOrEmpty(ConfigurationManager.AppSettings("Brand")) Then
            info.Brand = ConfigurationManager.AppSettings("Brand")
        End If

        info.Model = "HUGIN COMPACT"
        info.Port = Convert.ToInt32(Program.ParamPort)
        ' PadLeft only adds leading zeros to ids shorter than 8 characters and never truncates
        ' longer ones.
        info.TerminalNo = Program.ParamCalId.PadLeft(8, "0"c)
        ' The version sent to the device is the last-write date of the running executable.
        info.Version = New System.IO.FileInfo(Reflection.Assembly.GetExecutingAssembly().Location).LastWriteTime.ToShortDateString()
        Try
            ' Serial is the first 8 hex characters of the MD5 of the motherboard serial. Any
            ' failure, such as WMI being unavailable, falls back to a fixed value.
            info.SerialNum = CreateMD5(GetMBId()).Substring(0, 8)
        Catch
            info.SerialNum = "ABCD1234"
        End Try
        txtserialnumber.Caption = info.SerialNum.Trim()
        If conn.IsOpen Then
            If isMatchedBefore Then
                printerk.SetCommObject(conn.ToObject())
            Else
                Try
                    printerk = New CompactPrinter()

                    printerk.FiscalRegisterNo = fiscalIdk


                    Try
                        ' Errors reading the log settings are swallowed. A missing or non-numeric
                        ' LogLevel makes Parse throw after LogDirectory may already be set.
                        If Not String.IsNullOrEmpty(ConfigurationManager.AppSettings("LogDirectory")) Then
                            printerk.LogDirectory = ConfigurationManager.AppSettings("LogDirectory")
                        End If
                        printerk.LogerLevel = Integer.Parse(ConfigurationManager.AppSettings("LogLevel"))
                    Catch
                    End Try
                    ' A failed pairing throws, and okcconnect's catch then closes and clears the
                    ' connection.
                    If Not printerk.Connect(conn.ToObject(), info) Then
                        Throw New OperationCanceledException("EŞLEME YAPILAMADI")
                    End If
                    ' Aligns the connection's buffer with the size the device reports before the
                    ' comm object is bound.
                    If printerk.PrinterBufferSize <> conn.BufferSize Then
                        conn.BufferSize = printerk.PrinterBufferSize
                    End If
                    printerk.SetCommObject(conn.ToObject())
                    isMatchedBefore = True

                Catch ex As Exception
                    Throw ex
                End Try
                ' Registers this form as the bridge CPResponse reports through. This happens only
                ' on the first successful pairing.
                CPResponse.Bridge = Me
            End If
        End If
    End Sub
    ''' <summary>
    ''' Queries WMI Win32_BaseBoard and keeps the SerialNumber of the last board returned. It
    ''' returns "" when the query yields no boards.
    ''' </summary>
    Public Function GetMBId() As String
        Dim moSearcher As New Management.ManagementObjectSearcher("SELECT * FROM Win32_BaseBoard")
        Dim moCollection As Management.ManagementObjectCollection = moSearcher.Get()
        Dim sBuf As String = ""
        For Each mo As Management.ManagementObject In moCollection
            sBuf = CStr(mo("SerialNumber"))
        Next
        Return sBuf
    End Function

    ''' <summary>
    ''' Hashes the ASCII bytes of the input, so non-ASCII characters become '?' first, and returns
    ''' 32 uppercase hex digits. For example, the byte 0x0A becomes "0A".
    ''' </summary>
    Public Shared Function CreateMD5(input As String) As String
        Dim md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
        Dim inputBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(input)
        Dim hash As Byte() = md5.ComputeHash(inputBytes)
        Dim sb As New System.Text.StringBuilder()
        For i As Integer = 0 To hash.Length - 1
            sb.Append(hash(i).ToString("X2"))
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Empty code or password just moves focus, with no message. A non-numeric cashier code throws
    ''' in CType and is shown by the outer Msg.Hata. Device sign-in runs only when OKC converts to
    ''' True and a printer exists; its failure is reported but the login still continues.
    ''' </summary>
    Private Sub SimpleButton17_Click(sender As Object, e As EventArgs) Handles SimpleButton17.Click
        Try

            If txtkasano.Text.Trim = "" Then
                txtkasano.Focus()
                Return
            End If
            If txtsifre.Text.Trim = "" Then
                txtsifre.Focus()
                Return
            End If
            Dim kod As Integer = CType((txtkasano.Text), Integer)
            Dim sifre As String = txtsifre.Text
            Dim baglanti As SqlClient.SqlConnection = Nothing

            Try

                ' CBool accepts "True"/"False" in any case or a number; other text throws into the
                ' catch below.
                If CBool(Program.OKC) Then
                    Try
                        If Printer IsNot Nothing Then
                            ParseResponse(New CPResponse(Printer.SignInCashier(kod, sifre)))
                        End If
                    Catch ex As Exception
                        Msg.Mesaj("İŞLEM BAŞARISIZ: " & ex.Message, True)
                    End Try
                End If

                DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(SyvaNixForms.FrmKarsilama))
                ' Throws when no warehouse is chosen, since EditValue is then Nothing; the catch
                ' below shows the message.
                Program.ParamDepkod = txtisyeri.EditValue.ToString.Trim()
                Program.ParamTeraziPort = If(txtPortList.SelectedIndex = -1, "", txtPortList.SelectedItem.ToString())
                Program.KULKOD = txtkasano.Text.Trim
                ' Placeholder name and number, replaced from the matched row on success.
                Program.KULADI = "MEHMET KAYA"
                Program.KULSEVNO = 1
                ' Stored in Program.baglan so later code can reuse the same connection string.
                Program.baglan.ConnectionString = "Data Source=" & Program.ServerName & ";Initial Catalog=" & Program.ObredexName & ";Integrated Security=False;Persist Security Info=True;User ID=" & Program.SqlUser & ";MultipleActiveResultSets=True;Password=" & Program.SqlPassword & ";TrustServerCertificate=True"
                baglanti = New SqlClient.SqlConnection(Program.baglan.ConnectionString)
                If baglanti.State = ConnectionState.Open Then baglanti.Close()
                baglanti.Open()
                Dim sorgu As New SqlClient.SqlCommand()
                sorgu.Connection = baglanti
                sorgu.Parameters.Clear()
                ' Code and password are passed as parameters; only the database name is
                ' concatenated. The password is trimmed here, while the device sign-in above used
                ' it untrimmed.
                sorgu.CommandText = "select TOP 1 * FROM " & Program.ObredexName & "..TKULDETAY WHERE KULKOD=@KULKOD AND KULSIFRE=@SIFRE"
                sorgu.Parameters.AddWithValue("@KULKOD", Program.KULKOD)
                sorgu.Parameters.AddWithValue("@SIFRE", txtsifre.Text.Trim)
                Dim dr As SqlClient.SqlDataReader = sorgu.ExecuteReader()
                If dr.Read Then
                    Program.KULADI = dr("KULADI").ToString.Trim
                    ' Assigning text to KULSEVNO relies on implicit conversion and throws when the
                    ' column is not numeric.
                    Program.KULSEVNO = dr("KULSEVNO").ToString.Trim
                    Program.KULDEPARTMAN = dr("KULDEPARTMAN").ToString.Trim
                    dr.Close()
                    If baglanti.State = ConnectionState.Open Then baglanti.Close()
                    ' Loads application parameters only after the login query succeeded and its
                    ' connection was closed.
                    isl.Parametreler()
                Else
                    dr.Close()
                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
                    If baglanti.State = ConnectionState.Open Then baglanti.Close()
                    Msg.Mesaj("Kullanıcı Adı veya Şifre Hatalı ...", True)
                    Return
                End If
                If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\temp") Then
                Else
                    My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\temp")
                End If
                If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\users") Then
                Else
                    My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\users")
                End If

                ' One remember file per machine name, deleted and rewritten. Its lines are cashier
                ' code, warehouse, scale port and True; Shown reads the first three. Write errors
                ' are ignored.
                If My.Computer.FileSystem.FileExists(Application.StartupPath & "\users\" & My.Computer.Name.Trim & ".txt") Then
                    Kill(Application.StartupPath & "\users\" & My.Computer.Name.Trim & ".txt")
                End If

                Try
                    System.IO.File.WriteAllText(Application.StartupPath & "\users\" & My.Computer.Name.Trim & ".txt", txtkasano.Text.Trim & vbCrLf & txtisyeri.Text.Trim & vbCrLf & If(txtPortList.SelectedItem Is Nothing, "", txtPortList.SelectedItem.ToString()) & vbCrLf & True, System.Text.Encoding.Default)
                Catch ex As Exception

                End Try
                ' ShowDialog blocks until the main menu closes, then this form closes. Passing Me
                ' lets the menu reach back to this form.
                Hide()

                Program.touchmode = 0
                Dim fanamenu As New FrmAnaMenu(Me)
                fanamenu.ShowDialog()
                Close()

            Catch ex As Exception
                ' The splash may not be open on every path here, so closing it is allowed to fail
                ' silently.
                If baglanti IsNot Nothing Then baglanti.Close()
                Try
                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
                Catch ex4 As Exception

                End Try

                Msg.Mesaj("İŞLEM BAŞARISIZ: " & ex.Message, True)
            End Try

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the response parameters in a fixed order: date, time, note, amount, receipt number, an
    ''' unused sixth one, then authority. Empty values are skipped but still use up their position.
    ''' A non-zero ErrorCode logs nothing.
    ''' </summary>
    Private Sub ParseResponse(ByVal response As CPResponse)
        Try
            If response.ErrorCode = 0 Then
                Dim param As String = response.GetNextParam()
                If Not String.IsNullOrEmpty(param) Then
                    Log(String.Format("TARİH".PadRight(12, " "c) & ":{0}", param))
                End If
                param = response.GetNextParam()
                If Not String.IsNullOrEmpty(param) Then
                    Log(String.Format("SAAT".PadRight(12, " "c) & ":{0}", param))
                End If
                param = response.GetNextParam()
                If Not String.IsNullOrEmpty(param) Then
                    Log(String.Format("NOTE".PadRight(12, " "c) & ":{0}", param))
                End If
                param = response.GetNextParam()
                If Not String.IsNullOrEmpty(param) Then
                    Log(String.Format("MİKTAR".PadRight(12, " "c) & ":{0}", param))
                End If
                param = response.GetNextParam()
                If Not String.IsNullOrEmpty(param) Then
                    Log("FİŞ NO".PadRight(12, " "c) & ":" & param)
                End If
                ' Read only to advance to the authority parameter.
                param = response.GetNextParam()
                If Not String.IsNullOrEmpty(param) Then
                End If
                param = response.GetNextParam()
                If Not String.IsNullOrEmpty(param) Then
                    Dim right As String = ""
                    Try
                        ' E.g. "2" logs "SATIŞ YAP & Z". Numbers outside 0 to 3 log an empty
                        ' right, and non-numeric text logs nothing.
                        Select Case Int32.Parse(param)
                            Case 0
                                right = "SATIŞ YAP"
                                Exit Select
                            Case 1
                                right = "PROGRAM"
                                Exit Select
                            Case 2
                                right = "SATIŞ YAP & Z"
                                Exit Select
                            Case 3
                                right = "HEPSİ"
                                Exit Select
                            Case Else
                                right = ""
                                Exit Select
                        End Select
                        Log("YETKİ".PadRight(12, " "c) & ":" & right)
                    Catch
                    End Try
                End If
            End If
        Catch ex As Exception
            Log("İŞLEM BAŞARISIZ: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Makes the cashier code box the keypad target.
    ''' </summary>
    Private Sub Txtkasano_Enter(sender As Object, e As EventArgs) Handles txtkasano.Enter
        Try
            txt = txtkasano
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Makes the password box the keypad target.
    ''' </summary>
    Private Sub txtsifre_Enter(sender As Object, e As EventArgs) Handles txtsifre.Enter
        Try
            txt = txtsifre
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Appends the pressed key's caption to the current target. Before either box has had focus txt
    ''' is Nothing, and the keypress is lost in the empty catch.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click, SimpleButton3.Click, SimpleButton5.Click, SimpleButton4.Click, SimpleButton7.Click, SimpleButton6.Click, SimpleButton9.Click, SimpleButton8.Click, SimpleButton11.Click, SimpleButton10.Click
        Try
            txt.Text = txt.Text & (TryCast(sender, DevExpress.XtraEditors.SimpleButton)).Text.Trim()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closes the form when the exit file contains exactly "1"; "1" followed by a newline does not
    ''' match. Read errors, such as a missing file, are ignored until the next tick.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            Dim cikis As String = System.IO.File.ReadAllText(Application.StartupPath & "\exit.obredex", System.Text.Encoding.Default)
            If cikis = "1" Then
                Me.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores the remembered cashier code, warehouse and scale port for this machine. A file with
    ''' fewer than three lines throws at Lines(2), skipping the rest, including the focus change.
    ''' </summary>
    Private Sub FrmKullaniciGiris_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\users") Then
            Else
                My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\users")
            End If
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\users\" & My.Computer.Name.Trim & ".txt") Then
                Dim deger As New DevExpress.XtraEditors.MemoEdit
                deger.Text = System.IO.File.ReadAllText(Application.StartupPath & "\users\" & My.Computer.Name.Trim & ".txt", System.Text.Encoding.Default)
                txtkasano.Text = deger.Lines(0).Trim
                txtisyeri.Text = deger.Lines(1).Trim
                txtPortList.Text = deger.Lines(2).Trim
                txtsifre.Focus()
            Else
                ' With no remembered values the form starts blank, with focus on the code box.
                txtisyeri.SelectedIndex = -1
                txtsifre.Text = ""
                txtkasano.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each click toggles the device link open or closed; errors are ignored here.
    ''' </summary>
    Private Sub Btnconnect_Click(sender As Object, e As EventArgs) Handles btnconnect.Click
        Try
            okcconnect()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SimpleButton15_Click(sender As Object, e As EventArgs) Handles SimpleButton15.Click
        Try
            ' Clears the current keypad target; nothing happens if none is set.
            txt.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SimpleButton14_Click(sender As Object, e As EventArgs) Handles SimpleButton14.Click
        Try
            ' Backspace: trims the text, then drops its last character. On empty text Substring(0,
            ' -1) throws and the empty catch ignores it.
            txt.Text = txt.Text.Trim.Substring(0, txt.Text.Trim.Length - 1)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Try
        Catch ex As Exception
            Log("İŞLEM BAŞARISIZ: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Logs a cash-in response: collection type, count and amount. The type is 1-based into
    ''' Common.CollectTypes, so 0 or a value past the list throws, and the failure is logged.
    ''' </summary>
    Private Sub SendCommand(ByVal response As CPResponse)
        Try
            Log("--- NAKİT GİRİŞ ---")
            Dim param As String = ""
            param = response.GetNextParam()
            If param <> "" Then
                Dim collectType As Integer = CInt(param)
                Log([String].Format("TAHSİLAT TİPİ".PadLeft(15, " "c) & ": {0}", Common.CollectTypes(collectType - 1)))
            End If
            param = response.GetNextParam()
            If param <> "" Then
                Log([String].Format("TAHSİLAT ADEDİ".PadLeft(15, " "c) & ": {0}", param))
            End If
            param = response.GetNextParam()
            If param <> "" Then
                Log([String].Format("TAHSİLAT TUTARI".PadLeft(15, " "c) & ": {0}", param))
            End If
        Catch ex As Exception
            Log("İŞLEM BAŞARISIZ: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the shared device link, so any other instance of the form loses it too; errors are
    ''' ignored.
    ''' </summary>
    Private Sub FrmKullaniciGiris_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Connection IsNot Nothing Then
                Connection.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts the exit-file poll first and shows the connection settings in the status bar. It then
    ''' runs okcconnect before loading warehouses into Program.ParamTblDepo and the combo, then
    ''' lists serial ports for the scale.
    ''' </summary>
    Private Sub FrmKullaniciGiris_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Timer1.Start()

            Islemler.LayoutPath = Application.StartupPath & "/users"
            Program.ParamPort = "4444"
            Program.ParamIp = ConfigurationManager.AppSettings("ParamIp")
            Program.ParamCalId = "FT40020499"
            BarStaticItem1.Caption = Program.ParamCalId
            BarStaticItem2.Caption = Program.ParamIp
            BarStaticItem3.Caption = Program.ParamPort
            okcconnect()
            Dim baglanti As New SqlClient.SqlConnection("Data Source=" & Program.ServerName & ";Initial Catalog=" & Program.ObredexName & ";Integrated Security=False;Persist Security Info=True;User ID=" & Program.SqlUser & ";MultipleActiveResultSets=True;Password=" & Program.SqlPassword & ";TrustServerCertificate=True")
            Try
                ' Creates the exit file with "0" when missing, so the timer has a file to read.
                If My.Computer.FileSystem.FileExists(Application.StartupPath & "\exit.obredex") Then
                Else
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\exit.obredex", "0", True)
                End If
                Me.Text = "Obredex Tech Yazar Kasa Pos Satış - V." & My.Application.Info.Version.ToString().Trim() & " .Net Framework 4.8"

                If baglanti.State = ConnectionState.Open Then baglanti.Close()
                baglanti.Open()
                Dim sorgu As New SqlClient.SqlCommand()
                sorgu.Connection = baglanti
                ' Each trimmed DEPKOD becomes one entry of the warehouse combo, in DEPKOD order. A
                ' database failure is shown but the serial ports below are still listed.
                sorgu.CommandText = "SELECT DISTINCT * FROM " & Program.ObredexName & "..DEPO WITH(NOLOCK) ORDER BY DEPKOD"
                Dim da As New SqlClient.SqlDataAdapter(sorgu)
                da.Fill(Program.ParamTblDepo)
                If baglanti.State = ConnectionState.Open Then baglanti.Close()
                Dim sonsatir As Integer = Program.ParamTblDepo.Rows.Count - 1
                For sayac As Integer = 0 To sonsatir
                    txtisyeri.Properties.Items.Add(Program.ParamTblDepo.Rows(sayac)("DEPKOD").ToString.Trim)
                Next
            Catch ex As Exception
                If baglanti.State = ConnectionState.Open Then baglanti.Close()
                Msg.Hata(ex)
            End Try
            Try
                ' Serial port names fill the scale port list; failures leave it empty without a
                ' message.
                For Each port As String In System.IO.Ports.SerialPort.GetPortNames()
                    txtPortList.Properties.Items.Add(port)
                Next

            Catch ex As Exception

            End Try

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

End Class
