' Main menu of the quick-sale client. The constructor loads parameters, shows the user and
' department, checks the licence expiry of the quick-sale module and starts Timer1. Accordion
' elements and tile items each open a child form, either as an MDI child or as a modal dialog.
' Several of them pass the shared bridge, so they reach the same fiscal device connection and
' printer. Timer1 polls the bridge to show or hide the ÖKC connect and info buttons, and the
' connect button rebuilds the TCP link and restarts the timer. Closing the form asks for
' confirmation in a flyout dialog, then closes the device connection.
Imports ObredexCommon
Imports DevExpress.XtraSplashScreen

Public Class FrmAnaMenu

    ''' <summary>
    ''' Used only to call Parametreler in the constructor, before the shared user name and
    ''' department values are copied into the text boxes.
    ''' </summary>
    Dim isl As New SyvaNixLibrary.Program
    Dim Msg As New ObredexCommon.Obredex.Editors.Messages(ObredexCommon.Islemler.ApplicationName)
    ''' <summary>
    ''' Set once from the constructor argument and handed to the sale, device-info and day-end
    ''' forms, so they all share its Connection and Printer.
    ''' </summary>
    Dim bridge As SyvaNixLibrary.IBridge
    Dim zAlindi As Boolean = False
    ''' <summary>
    ''' Once set it stays True for the life of the form, because nothing here resets it.
    ''' </summary>
    Dim vx675Bildirildi As Boolean = False

    ''' <summary>
    ''' Every exception in this body is swallowed, so a failure at any step skips the rest,
    ''' including Timer1.Start. The buttons then keep their designer visibility and are never
    ''' polled.
    ''' </summary>
    Public Sub New(ByVal fbridge As SyvaNixLibrary.IBridge)
        Me.InitializeComponent()
        Try
            Me.LookAndFeel.TouchUIMode = SyvaNixLibrary.Program.touchmode
            isl.Parametreler()
            Me.txtKulKod.Text = SyvaNixLibrary.Program.KULADI
            Me.txtdepartman.Text = SyvaNixLibrary.Program.KULDEPARTMAN
            bridge = fbridge
            Dim cfg As ObredexLisans.LisanBilgileri = ObredexLisans.Araclar.Islemler.GetObredexLisansConfig()
            ' If no module entry has the name MdlHizliSatis, lcfg is Nothing. Reading its end date
            ' below then throws, and control lands in the empty Catch.
            Dim lcfg As ObredexLisans.LisansModulleri = cfg.Moduller.FirstOrDefault(Function(x) x.LISANSHARMODUL = "MdlHizliSatis")
            ' The expiry check runs only when the module is switched on in the first config row.
            ' Otherwise the tile and panel keep their designer visibility.
            If Islemler.Config(0).MdlHizliSatis = True Then
                ' The licence counts as expired when its end date is earlier than the current
                ' time. For example, an end date of yesterday hides both controls, closes the
                ' splash and shows the modal message.
                If lcfg.LISANSHARMODULBITTAR < Now Then
                    TileControl1.Visible = False
                    PanelControl1.Visible = False
                    SplashScreenManager.CloseForm()
                    Msg.Mesaj("Lisans Süreniz Dolmuştur.Lütfen 444 0 123 İletişime Geçiniz ...", True)
                    Me.Close()
                Else
                    ' In this branch the flag is True, so both controls become visible.
                    TileControl1.Visible = Islemler.Config(0).MdlHizliSatis
                    PanelControl1.Visible = Islemler.Config(0).MdlHizliSatis
                End If
            Else
            End If
            ' Reached on every path that does not throw, the expired one included.
            Timer1.Start()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the quick-sale form outside the MDI frame, maximized. A new receipt is started with
    ''' yenifis before it is shown. Focus is set after Show because a control can only take focus
    ''' once it is visible.
    ''' </summary>
    Private Sub AccordionControlElement2_Click(sender As Object, e As EventArgs) Handles AccordionControlElement2.Click
        Try
            Dim fsatis As New SyvaNixForms.FrmHizliSatis(bridge)
            fsatis.yenifis()
            fsatis.WindowState = FormWindowState.Maximized
            fsatis.Show()
            fsatis.txtbarkod.Focus()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' The new account card is prepared with YeniCari before Show, so it opens empty as an MDI
    ''' child of this form.
    ''' </summary>
    Private Sub Btncarkart_Click(sender As Object, e As EventArgs) Handles btncarkart.Click
        Try
            Dim frm As New SyvaNixForms.FrmCarKart
            frm.MdiParent = Me
            frm.YeniCari()
            frm.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The list forms here and in the similar handlers below are MDI children, so they stay inside
    ''' this window.
    ''' </summary>
    Private Sub AccordionControlElement6_Click(sender As Object, e As EventArgs) Handles AccordionControlElement6.Click
        Try
            Dim frm As New SyvaNixForms.FrmCarList
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub AccordionControlElement8_Click(sender As Object, e As EventArgs) Handles AccordionControlElement8.Click
        Try
            Dim ftanimlar As New SyvaNixForms.FrmTanimlar
            ftanimlar.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub AccordionControlElement11_Click(sender As Object, e As EventArgs) Handles AccordionControlElement11.Click
        Try
            Dim frm As New SyvaNixForms.FrmKasaList
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Opens the payment type list limited to the Pos type, as a modal dialog.
    ''' </summary>
    Private Sub AccordionControlElement14_Click(sender As Object, e As EventArgs) Handles AccordionControlElement14.Click
        Try
            Dim frm As New SyvaNixForms.FrmOdemTipList(SyvaNixForms.FrmOdemTipList.OdemTip.Pos)
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub AccordionControlElement19_Click(sender As Object, e As EventArgs) Handles AccordionControlElement19.Click
        Try
            Dim frm As New SyvaNixForms.FrmTanimHizliMenu
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The splash is closed here on a normal start, because the constructor closes it only on the
    ''' expired-licence path.
    ''' </summary>
    Private Sub FrmAnaMenu_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            SplashScreenManager.CloseForm()
        Catch ex As Exception
        End Try
        ' Whether the new stock card and new account card buttons are enabled comes from the
        ' shared Program flags.
        btnstkkart.Enabled = SyvaNixLibrary.Program.ParamYeniStkKart
        btncarkart.Enabled = SyvaNixLibrary.Program.ParamYeniCarKart
    End Sub

    ''' <summary>
    ''' Every close request, including the one from TileItem12, passes through this confirmation. If
    ''' building or showing the flyout throws, e.Cancel keeps its default of False and the form
    ''' closes.
    ''' </summary>
    Private Sub FrmAnaMenu_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim flyoutAction1 As New DevExpress.XtraBars.Docking2010.Views.WindowsUI.FlyoutAction With {
            .Caption = "OBREDEX Tech Hızlı Satış",
            .Description = "Programdan Çıkmak İstediğinizden Emin Misiniz ?",
            .Image = My.Resources.Resources.cikis32
        }
            Dim predicate As New Predicate(Of DialogResult)(AddressOf canCloseFunc)
            flyoutAction1.Commands.Add(New DevExpress.XtraBars.Docking2010.Views.WindowsUI.FlyoutCommand() With {.Text = "&Tamam", .Result = DialogResult.Yes})
            flyoutAction1.Commands.Add(New DevExpress.XtraBars.Docking2010.Views.WindowsUI.FlyoutCommand() With {.Text = "&İptal", .Result = DialogResult.No})
            ' Commands(1) is İptal, so the preselected choice keeps the program open.
            flyoutAction1.SelectedCommand = flyoutAction1.Commands(1)
            Dim properties As New DevExpress.XtraBars.Docking2010.Views.WindowsUI.FlyoutProperties()
            properties.ButtonSize = New Size(100, 40)
            properties.AppearanceCaption.ForeColor = Color.MidnightBlue
            properties.Style = DevExpress.XtraBars.Docking2010.Views.WindowsUI.FlyoutStyle.MessageBox
            ' Only the Tamam command returns Yes.
            If DevExpress.XtraBars.Docking2010.Customization.FlyoutDialog.Show(Me, flyoutAction1, properties, predicate) = DialogResult.Yes Then
                Try
                    ' Errors while closing the device link are ignored, so they cannot stop the
                    ' exit.
                    If Not bridge.Connection Is Nothing Then bridge.Connection.Close()
                Catch ex As Exception
                End Try
                e.Cancel = False
                MyBase.Dispose()
            Else
                ' Any other result, such as İptal, cancels the close and the menu stays open.
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Close predicate for the flyout. It returns False only for DialogResult.None, so both Yes and
    ''' No are accepted as final results.
    ''' </summary>
    Private Shared Function canCloseFunc(ByVal parameter As DialogResult) As Boolean
        Return parameter <> DialogResult.None
    End Function

    Private Sub AccordionControlElement17_Click(sender As Object, e As EventArgs) Handles AccordionControlElement17.Click
        Try
            Dim frm As New SyvaNixForms.FrmKullaniciInfo
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Btnstkkart_Click(sender As Object, e As EventArgs) Handles btnstkkart.Click
        Try
        Catch ex As Exception

        End Try
    End Sub

    Private Sub AccordionControlElement9_Click(sender As Object, e As EventArgs) Handles AccordionControlElement9.Click
        Try
            Dim frm As New SyvaNixForms.FrmStkList
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds two new, unopened connections for the update form. The first copies the current
    ''' connection string but replaces the user, password, server and catalog with the main-server
    ''' values. The second is the current connection string unchanged.
    ''' </summary>
    Private Sub AccordionControlElement20_Click(sender As Object, e As EventArgs) Handles AccordionControlElement20.Click
        Try
            Dim yeni As New Data.SqlClient.SqlConnectionStringBuilder(SyvaNixLibrary.Program.baglan.ConnectionString)
            yeni.Password = SyvaNixLibrary.Program.AnaSqlPassword
            yeni.UserID = SyvaNixLibrary.Program.AnaSqlUser
            yeni.DataSource = SyvaNixLibrary.Program.AnaServerName
            yeni.InitialCatalog = SyvaNixLibrary.Program.SirketName
            Dim fguncelle As New SyvaNixForms.FrmGuncelle(New Data.SqlClient.SqlConnection(yeni.ConnectionString), New Data.SqlClient.SqlConnection(SyvaNixLibrary.Program.baglan.ConnectionString), SyvaNixLibrary.Program.Master, SyvaNixLibrary.Program.AnaObredexName)
            fguncelle.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnOkcBilgi_Click(sender As Object, e As EventArgs) Handles btnOkcBilgi.Click
        Try
            Dim fokcbilgileri As New SyvaNixForms.FrmOkcBilgileri(bridge)
            fokcbilgileri.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs on every timer interval while the timer is started.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            Try
                ' The printer check has its own Try, so a printer error does not skip the
                ' connection checks below.
                If bridge.Printer IsNot Nothing Then
                    If bridge.Printer.IsVx675 = True AndAlso vx675Bildirildi = False Then
                        ' Shown once, not on every tick.
                        vx675Bildirildi = True
                        Msg.Mesaj("Aktif", False)
                    End If
                End If
            Catch ex As Exception
            End Try
            ' With no connection object, both buttons are shown only when the OKC parameter equals
            ' "TRUE" ignoring case. For example, "true" shows them and "False" hides them.
            If bridge.Connection Is Nothing Then

                If SyvaNixLibrary.Program.OKC.ToUpper() = "TRUE" Then
                    btnokcconnect.Visible = True
                    btnOkcBilgi.Visible = True
                Else
                    btnokcconnect.Visible = False
                    btnOkcBilgi.Visible = False
                End If
            Else
                ' The link object exists but is closed.
                If bridge.Connection.IsOpen = False Then
                    ' The timer is stopped before the modal message so the message is not raised
                    ' again on later ticks. Only a successful connect in Btnokcconnect_Click
                    ' restarts it.
                    Timer1.Stop()
                    Me.Msg.Mesaj("Ödeme Kaydedici Cihaz İle Bağlantı Kesildi." & vbNewLine & "Lütfen Bağlantınızı Kontrol Ediniz ...", True)

                    btnokcconnect.Visible = True
                    btnOkcBilgi.Visible = True
                Else
                    ' With an open link, both buttons are hidden.
                    btnokcconnect.Visible = False
                    btnOkcBilgi.Visible = False
                End If
            End If


            If zAlindi = True Then
            Else
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Connects to the ÖKC device.
    ''' </summary>
    Private Sub Btnokcconnect_Click(sender As Object, e As EventArgs) Handles btnokcconnect.Click
        Try
            ' With no connection object (pairing failed or the link was closed at login), a new
            ' link to the ÖKC address is made.
            If bridge.Connection Is Nothing Then bridge.Connection = New SyvaNixLibrary.TCPConnection(SyvaNixLibrary.Program.ParamIp, CInt(SyvaNixLibrary.Program.ParamPort))
            ' Open is called on either the new object or the existing one. Success is judged by
            ' IsOpen afterwards, not by an exception.
            bridge.Connection.Open()
            If bridge.Connection.IsOpen = False Then
                ' After a failure the timer stays stopped until a later click succeeds.
                Timer1.Stop()
                Msg.Mesaj("Ödeme Kaydedici Cihaz İle Bağlantı Sağlanılamadı." & vbNewLine & "Lütfen Bağlantınızı Kontrol Ediniz ...", True)
            Else
                ' btnOkcBilgi stays visible until the next tick, which hides both buttons once the
                ' link is open. The paired printer is handed the new socket.
                If bridge.Printer IsNot Nothing Then bridge.Printer.SetCommObject(bridge.Connection.ToObject())
                ' Restarting the timer lets the next tick hide btnOkcBilgi and catch a later drop
                ' of the link.
                Timer1.Start()
                btnokcconnect.Visible = False
            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub AccordionControlElement12_Click(sender As Object, e As EventArgs) Handles AccordionControlElement12.Click
        Try
            Dim frm As New SyvaNixForms.FrmKasaHarList
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub AccordionControlElement3_Click(sender As Object, e As EventArgs) Handles AccordionControlElement3.Click
        Try
            ' Collection movement. yenikasahareket prepares a new record before the modal dialog
            ' opens. The payment (KODEME) and TRANSFER handlers below follow the same order.
            Dim frm As New SyvaNixForms.FrmKasaHar(SyvaNixForms.FrmKasaHar.KasaIslTip.KTAHSIL)
            frm.yenikasahareket()
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub AccordionControlElement5_Click(sender As Object, e As EventArgs) Handles AccordionControlElement5.Click
        Try
            Dim frm As New SyvaNixForms.FrmKasaHar(SyvaNixForms.FrmKasaHar.KasaIslTip.KODEME)
            frm.yenikasahareket()
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub AccordionControlElement21_Click(sender As Object, e As EventArgs) Handles AccordionControlElement21.Click
        Try
            Dim frm As New SyvaNixForms.FrmKasaHar(SyvaNixForms.FrmKasaHar.KasaIslTip.TRANSFER)
            frm.yenikasahareket()
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the return invoice form as a modal dialog.
    ''' </summary>
    Private Sub AccordionControlElement22_Click(sender As Object, e As EventArgs) Handles AccordionControlElement22.Click
        Try
            Dim frm As New SyvaNixForms.FrmIadeFatura
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prints the Z report on the target from GetPrintTarget.
    ''' </summary>
    Private Sub AccordionControlElement25_Click(sender As Object, e As EventArgs) Handles AccordionControlElement25.Click
        Dim cevap As SyvaNixLibrary.CPResponse = Nothing
        Try
            cevap = New SyvaNixLibrary.CPResponse(bridge.Printer.PrintZReport(GetPrintTarget()))
        Catch ex As Exception
            ' Unlike most handlers here, this one reports failures with the exception text. That
            ' includes the case where bridge.Printer is Nothing.
            Msg.Mesaj("İŞLEM BAŞARISIZ: " & ex.Message, True)
        End Try

    End Sub

    ''' <summary>
    ''' Always returns 1. target starts at 0, so the If always replaces it with 1.
    ''' </summary>
    Private Function GetPrintTarget() As Integer
        Dim target As Integer = 0
        If target = 0 Then target = 1
        Return target
    End Function

    ''' <summary>
    ''' Opens the cash drawer through the bridge printer. Errors, including a missing printer, are
    ''' swallowed without a message.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Try
            Dim cevap As New SyvaNixLibrary.CPResponse(bridge.Printer.OpenDrawer())
        Catch ex As Exception

        End Try
    End Sub

    Private Sub AccordionControlElement26_Click(sender As Object, e As EventArgs) Handles AccordionControlElement26.Click
        Try
            Dim frm As New SyvaNixForms.FrmGunSonu(bridge)
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every accordion group starts collapsed when the form loads.
    ''' </summary>
    Private Sub FrmAnaMenu_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            AccordionControl1.CollapseAll()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as AccordionControlElement2_Click: a new receipt, maximized, with focus on the
    ''' barcode box.
    ''' </summary>
    Private Sub TileItem5_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem5.ItemClick
        Try
            Dim fsatis As New SyvaNixForms.FrmHizliSatis(bridge)
            fsatis.yenifis()
            fsatis.WindowState = FormWindowState.Maximized
            fsatis.Show()
            fsatis.txtbarkod.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TileItem2_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem2.ItemClick
        Try
            Dim frm As New SyvaNixForms.FrmIadeFatura
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens FrmGunSonuGiris, while TileItem6 and AccordionControlElement26 open FrmGunSonu. Both
    ''' forms get the bridge.
    ''' </summary>
    Private Sub TileItem4_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem4.ItemClick
        Try
            Dim frm As New SyvaNixForms.FrmGunSonuGiris(bridge)
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TileItem1_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem1.ItemClick
        Try
            ' Reuses the drawer handler, so its silent error handling applies here too.
            SimpleButton2_Click(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TileItem7_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem7.ItemClick
        Try
            Dim frm As New SyvaNixForms.FrmKullaniciInfo
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TileItem8_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem8.ItemClick
        Try
            Dim frm As New SyvaNixForms.FrmTanimHizliMenu
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TileItem9_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem9.ItemClick
        Try
            Dim ftanimlar As New SyvaNixForms.FrmTanimlar
            ftanimlar.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TileItem10_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem10.ItemClick
        Try
            ' On the machine with this name the tile does nothing. Elsewhere it opens the update
            ' form with the same two connections as AccordionControlElement20_Click.
            If My.Computer.Name = "CVZPOS01" Then
                Exit Sub
            Else
                Dim yeni As New Data.SqlClient.SqlConnectionStringBuilder(SyvaNixLibrary.Program.baglan.ConnectionString)
                yeni.Password = SyvaNixLibrary.Program.AnaSqlPassword
                yeni.UserID = SyvaNixLibrary.Program.AnaSqlUser
                yeni.DataSource = SyvaNixLibrary.Program.AnaServerName
                yeni.InitialCatalog = SyvaNixLibrary.Program.SirketName
                Dim con As Data.SqlClient.SqlConnection = New Data.SqlClient.SqlConnection(yeni.ConnectionString)
                Dim con2 As Data.SqlClient.SqlConnection = New Data.SqlClient.SqlConnection(SyvaNixLibrary.Program.baglan.ConnectionString)
                Dim fguncelle As New SyvaNixForms.FrmGuncelle(con, con2, SyvaNixLibrary.Program.Master, SyvaNixLibrary.Program.AnaObredexName)
                fguncelle.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub TileItem6_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem6.ItemClick
        Try
            Dim fgunsonu As New SyvaNixForms.FrmGunSonu(bridge)
            fgunsonu.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TileItem12_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem12.ItemClick
        Try
            ' Close raises FormClosing, so the exit confirmation still appears.
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TileItem11_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem11.ItemClick
        Try
            ' Opens the transfer form as a modal dialog.
            Dim ftransfer As New SyvaNixForms.FrmTransfer
            ftransfer.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TileItem3_ItemClick(sender As Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem3.ItemClick
        Try
            ' Opens the receipt list as a modal dialog, not as an MDI child like the other list
            ' forms.
            Dim frm As New SyvaNixForms.FrmFisList
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub
End Class
