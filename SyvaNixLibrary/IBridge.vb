''' <summary>What the screens reach of the login form: its log, the device link and the paired printer.</summary>
Public Interface IBridge
    Sub Log(ByVal log As String)
    Sub Log()
    Property Connection As IConnection
    ReadOnly Property Printer As ICompactPrinter
End Interface
