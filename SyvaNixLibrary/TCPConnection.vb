''' <summary>
''' TCP link to the ÖKC. Open does not throw when nothing answers: IsOpen then stays False.
''' </summary>
Public Class TCPConnection
    Implements IConnection

    Private ReadOnly ip As String
    Private ReadOnly port As Integer
    Private client As TcpClient
    Private buffer As Integer = 4096

    Public Sub New(ByVal ip As String, ByVal port As Integer)
        Me.ip = ip
        Me.port = port
    End Sub

    Public Sub Open() Implements IConnection.Open
        Close()
        Dim c As New TcpClient()
        Try
            If c.ConnectAsync(ip, port).Wait(3000) Then
                c.ReceiveTimeout = 10000
                client = c
                Return
            End If
        Catch ex As Exception
        End Try
        c.Close()
    End Sub

    Public Sub Close() Implements IConnection.Close
        If client IsNot Nothing Then client.Close()
        client = Nothing
    End Sub

    ''' <summary>True while the socket is connected and the device has not closed it.</summary>
    Public ReadOnly Property IsOpen As Boolean Implements IConnection.IsOpen
        Get
            If client Is Nothing OrElse Not client.Connected Then Return False
            Dim s As Socket = client.Client
            Return Not (s.Poll(0, SelectMode.SelectRead) AndAlso s.Available = 0)
        End Get
    End Property

    Public Property BufferSize As Integer Implements IConnection.BufferSize
        Get
            Return buffer
        End Get
        Set(ByVal value As Integer)
            buffer = value
            If client IsNot Nothing Then client.ReceiveBufferSize = value
        End Set
    End Property

    ''' <summary>The connected socket, handed to the printer SDK.</summary>
    Public Function ToObject() As Object Implements IConnection.ToObject
        If client Is Nothing Then Return Nothing
        Return client.Client
    End Function
End Class
