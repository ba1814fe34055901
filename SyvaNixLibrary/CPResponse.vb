''' <summary>
''' The answer of an ÖKC command: "errorCode|param|param|...". Once Bridge is set, each answer is
''' logged through Bridge.Log().
''' </summary>
Public Class CPResponse
    Public Shared Bridge As IBridge

    Private ReadOnly params As String()
    Private index As Integer = 1

    Public Sub New(ByVal response As String)
        params = If(response, "").Split("|"c)
        Dim code As Integer
        ErrorCode = If(Integer.TryParse(params(0), code), code, -1)
        If Bridge IsNot Nothing Then Bridge.Log()
    End Sub

    Public ReadOnly Property ErrorCode As Integer

    ''' <summary>The next parameter of the answer, Nothing when there are no more.</summary>
    Public Function GetNextParam() As String
        If index >= params.Length Then Return Nothing
        index += 1
        Return params(index - 1)
    End Function
End Class
