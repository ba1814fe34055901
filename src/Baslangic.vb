''' <summary>The program's start: the cashier login screen. An exception that a control lets through is shown as the forms show theirs, and the program goes on.</summary>
Module Baslangic
    Private ReadOnly Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)

    Public Sub Main()
        Application.EnableVisualStyles()
        AddHandler Application.ThreadException, Sub(s, e) Msg.Hata(e.Exception)
        Application.Run(New FrmKullaniciGiris())
    End Sub
End Module
