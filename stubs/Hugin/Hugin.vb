' Stand-in for the Hugin fiscal printer SDK: the types the program calls, each command sent as a
' line "code|name|arg|..." over the link's socket to the ÖKC device (stubs/OkcCihaz), whose line
' "errorCode|fiscalStatus|statusText|param|..." becomes the answer "errorCode|param|...".
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Namespace Hugin.Common
    Public Class DeviceInfo
        Public Property IP As IPAddress
        Public Property IPProtocol As POS.CompactPrinter.FP300.Enum.IPProtocol
        Public Property Brand As String
        Public Property Model As String
        Public Property Port As Integer
        Public Property TerminalNo As String
        Public Property Version As String
        Public Property SerialNum As String
    End Class
End Namespace

Namespace Hugin.POS.CompactPrinter.FP300.Enum
    Public Enum IPProtocol
        TCP
    End Enum
End Namespace

Namespace Hugin.POS.CompactPrinter.FP300
    Public Class FCurrency
    End Class

    Public Interface ICompactPrinter
        Property FiscalRegisterNo As String
        Property LogDirectory As String
        Property LogerLevel As Integer
        ReadOnly Property PrinterBufferSize As Integer
        ReadOnly Property IsVx675 As Boolean
        Function Connect(ByVal commObject As Object, ByVal info As Hugin.Common.DeviceInfo) As Boolean
        Sub SetCommObject(ByVal commObject As Object)
        Function GetLastLog() As String
        Function SignInCashier(ByVal id As Integer, ByVal password As String) As String
        Function PrintZReport(ByVal target As Integer) As String
        Function PrintXReport(ByVal target As Integer) As String
        Function OpenDrawer() As String
        Function PrintItem(ByVal name As String, ByVal quantity As Decimal, ByVal price As Decimal) As String
        Function PrintPayment(ByVal paymentType As Integer, ByVal amount As Decimal) As String
        Function CloseReceipt() As String
    End Interface

    Public Class CompactPrinter
        Implements ICompactPrinter

        Private socket As Socket
        Private lastLog As String = ""
        Private bufferSize As Integer = 4096

        Public Property FiscalRegisterNo As String Implements ICompactPrinter.FiscalRegisterNo
        ''' <summary>
        ''' LogDirectory and LogerLevel are only stored in this stub and no log file is written,
        ''' unlike the SDK, which writes its log files there.
        ''' </summary>
        Public Property LogDirectory As String Implements ICompactPrinter.LogDirectory
        Public Property LogerLevel As Integer Implements ICompactPrinter.LogerLevel

        Public ReadOnly Property PrinterBufferSize As Integer Implements ICompactPrinter.PrinterBufferSize
            Get
                Return bufferSize
            End Get
        End Property

        ''' <summary>
        ''' Fixed at False in this stub whatever device has paired, unlike the SDK, which reports
        ''' the connected model.
        ''' </summary>
        Public ReadOnly Property IsVx675 As Boolean Implements ICompactPrinter.IsVx675
            Get
                Return False
            End Get
        End Property

        Public Sub SetCommObject(ByVal commObject As Object) Implements ICompactPrinter.SetCommObject
            socket = DirectCast(commObject, Socket)
        End Sub

        ''' <summary>Pairs with the device; its answer carries the device's buffer size.</summary>
        Public Function Connect(ByVal commObject As Object, ByVal info As Hugin.Common.DeviceInfo) As Boolean Implements ICompactPrinter.Connect
            SetCommObject(commObject)
            Dim parts As String() = Send(1, "ESLEME", info.SerialNum, info.Brand, info.Model, info.TerminalNo, FiscalRegisterNo).Split("|"c)
            If parts(0) <> "0" Then Return False
            If parts.Length > 1 Then bufferSize = Integer.Parse(parts(1))
            Return True
        End Function

        Public Function GetLastLog() As String Implements ICompactPrinter.GetLastLog
            Return lastLog
        End Function

        Public Function SignInCashier(ByVal id As Integer, ByVal password As String) As String Implements ICompactPrinter.SignInCashier
            Return Send(2, "KASİYER GİRİŞ", id, password)
        End Function

        Public Function PrintZReport(ByVal target As Integer) As String Implements ICompactPrinter.PrintZReport
            Return Send(3, "Z RAPORU", target)
        End Function

        Public Function PrintXReport(ByVal target As Integer) As String Implements ICompactPrinter.PrintXReport
            Return Send(4, "X RAPORU", target)
        End Function

        Public Function OpenDrawer() As String Implements ICompactPrinter.OpenDrawer
            Return Send(5, "ÇEKMECE AÇ")
        End Function

        Public Function PrintItem(ByVal name As String, ByVal quantity As Decimal, ByVal price As Decimal) As String Implements ICompactPrinter.PrintItem
            Return Send(6, "SATIŞ", name, quantity, price)
        End Function

        Public Function PrintPayment(ByVal paymentType As Integer, ByVal amount As Decimal) As String Implements ICompactPrinter.PrintPayment
            Return Send(7, "ÖDEME", paymentType, amount)
        End Function

        Public Function CloseReceipt() As String Implements ICompactPrinter.CloseReceipt
            Return Send(8, "FİŞ KAPAT")
        End Function

        ''' <summary>Sends one command line and turns the device's line into the SDK's answer.</summary>
        Private Function Send(ByVal code As Integer, ByVal name As String, ByVal ParamArray args As Object()) As String
            If socket Is Nothing Then Throw New InvalidOperationException("Cihaz bağlantısı yok")
            Dim fields As New List(Of String) From {code.ToString(), name}
            For Each a As Object In args
                fields.Add(Convert.ToString(a, Globalization.CultureInfo.InvariantCulture))
            Next
            socket.Send(Encoding.UTF8.GetBytes(String.Join("|", fields) & vbLf))
            Dim answer As New List(Of Byte)
            Dim one(0) As Byte
            Do
                If socket.Receive(one) = 0 Then Throw New SocketException(CInt(SocketError.ConnectionReset))
                If one(0) = 10 Then Exit Do
                answer.Add(one(0))
            Loop
            Dim parts As String() = Encoding.UTF8.GetString(answer.ToArray()).Split("|"c)
            lastLog = String.Join("|", name, code, parts(1), parts(0), parts(2))
            Return String.Join("|", {parts(0)}.Concat(parts.Skip(3)))
        End Function
    End Class
End Namespace
