''' <summary>
''' The program's shared state: the signed-in cashier, the chosen depot and the settings of App.config.
''' </summary>
Public Class Program
    ''' <summary>
    ''' Empty until set. KULKOD is written into each receipt's FISKULKOD and filters the X report
    ''' screen.
    ''' </summary>
    Public Shared KULKOD As String = ""
    Public Shared KULADI As String = ""
    Public Shared KULDEPARTMAN As String = ""
    Public Shared KULSEVNO As Integer
    ''' <summary>
    ''' Prefixes every receipt number in FisKaydet: the depot code, "-", then the time as
    ''' yyyyMMddHHmmssfff.
    ''' </summary>
    Public Shared ParamDepkod As String = ""
    Public Shared ParamTeraziPort As String = ""
    Public Shared ParamIp As String = ""
    Public Shared ParamPort As String = ""
    Public Shared ParamCalId As String = ""
    Public Shared ParamTblDepo As New DataTable()
    Public Shared ParamYeniStkKart As Boolean = True
    Public Shared ParamYeniCarKart As Boolean = True
    Public Shared touchmode As Integer
    ''' <summary>
    ''' Its ConnectionString is the template for every local connection from Baglanti and for
    ''' FrmTransfer's main-server connection.
    ''' </summary>
    Public Shared baglan As New SqlClient.SqlConnection()

    Public Shared ServerName As String = ""
    Public Shared ObredexName As String = ""
    Public Shared SqlUser As String = ""
    Public Shared SqlPassword As String = ""
    Public Shared AnaServerName As String = ""
    Public Shared AnaSqlUser As String = ""
    Public Shared AnaSqlPassword As String = ""
    Public Shared SirketName As String = ""
    Public Shared AnaObredexName As String = ""
    Public Shared Master As String = ""
    ''' <summary>
    ''' Kept as text, defaulting to "False" when App.config has no OKC key.
    ''' </summary>
    Public Shared OKC As String = "False"

    Public Sub New()
        ' Every new Program rereads App.config into the shared fields.
        Parametreler()
    End Sub

    ''' <summary>Reads the appSettings of App.config into the shared fields.</summary>
    Public Sub Parametreler()
        ' A missing key reads as Nothing and is replaced by the default after it.
        Dim s As Specialized.NameValueCollection = ConfigurationManager.AppSettings
        ServerName = If(s("ServerName"), "")
        ObredexName = If(s("ObredexName"), "")
        SqlUser = If(s("SqlUser"), "")
        SqlPassword = If(s("SqlPassword"), "")
        AnaServerName = If(s("AnaServerName"), "")
        AnaSqlUser = If(s("AnaSqlUser"), "")
        AnaSqlPassword = If(s("AnaSqlPassword"), "")
        SirketName = If(s("SirketName"), "")
        AnaObredexName = If(s("AnaObredexName"), "")
        Master = If(s("Master"), "")
        OKC = If(s("OKC"), "False")
        ' CBool accepts "True" or "False" in any case. Other text throws InvalidCastException.
        ParamYeniStkKart = CBool(If(s("ParamYeniStkKart"), "True"))
        ParamYeniCarKart = CBool(If(s("ParamYeniCarKart"), "True"))
    End Sub
End Class
