''' <summary>The link to the fiscal cash register (ÖKC).</summary>
Public Interface IConnection
    Sub Open()
    Sub Close()
    ReadOnly Property IsOpen As Boolean
    Property BufferSize As Integer
    Function ToObject() As Object
End Interface
