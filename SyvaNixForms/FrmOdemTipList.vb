''' <summary>The payment types of one kind (Nakit or Pos).</summary>
Public Class FrmOdemTipList
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    ''' <summary>
    ''' Fixed per form instance to filter the list.
    ''' </summary>
    Private ReadOnly tip As OdemTip

    Public Enum OdemTip
        Nakit
        Pos
    End Enum

    Public Sub New(ByVal tip As OdemTip)
        InitializeComponent()
        Me.tip = tip
    End Sub

    Private Sub FrmOdemTipList_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The enum name ("Nakit" or "Pos") is the ODMTIP value searched for, so stored values
            ' must match those names.
            grid.DataSource = Tablo("SELECT ODMKOD, ODMADI, ODMOKCTIP FROM ODEMTIP WHERE ODMTIP = @tip ORDER BY ODMKOD", "@tip", tip.ToString())
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
