<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmAnaMenu
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAnaMenu))
        Dim TileItemElement1 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement2 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement3 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement4 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement5 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement6 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement7 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement8 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement9 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement10 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement11 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement12 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Me.AccordionControl1 = New DevExpress.XtraBars.Navigation.AccordionControl()
        Me.MdlUrunYonetimi = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement2 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement22 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement23 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlSeparator2 = New DevExpress.XtraBars.Navigation.AccordionControlSeparator()
        Me.btnstkkart = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement9 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.MdlMusteriYonetimi = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btncarkart = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement6 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement10 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement3 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement5 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement21 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement11 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement12 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlSeparator1 = New DevExpress.XtraBars.Navigation.AccordionControlSeparator()
        Me.AccordionControlElement14 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement13 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement24 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement25 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement26 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement7 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement17 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement19 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement8 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement20 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.DocumentManager1 = New DevExpress.XtraBars.Docking2010.DocumentManager(Me.components)
        Me.TabbedView1 = New DevExpress.XtraBars.Docking2010.Views.Tabbed.TabbedView(Me.components)
        Me.SkinBarSubItem1 = New DevExpress.XtraBars.SkinBarSubItem()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnokcconnect = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOkcBilgi = New DevExpress.XtraEditors.SimpleButton()
        Me.txtdepartman = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtKulKod = New DevExpress.XtraEditors.LabelControl()
        Me.PictureEdit3 = New DevExpress.XtraEditors.PictureEdit()
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit()
        Me.AccordionControlElement15 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement16 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement18 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TileControl1 = New DevExpress.XtraEditors.TileControl()
        Me.TileGroup2 = New DevExpress.XtraEditors.TileGroup()
        Me.TileItem5 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem2 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem3 = New DevExpress.XtraEditors.TileItem()
        Me.TileGroup3 = New DevExpress.XtraEditors.TileGroup()
        Me.TileItem4 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem6 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem1 = New DevExpress.XtraEditors.TileItem()
        Me.TileGroup4 = New DevExpress.XtraEditors.TileGroup()
        Me.TileItem7 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem9 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem10 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem11 = New DevExpress.XtraEditors.TileItem()
        Me.TileGroup1 = New DevExpress.XtraEditors.TileGroup()
        Me.TileItem8 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem12 = New DevExpress.XtraEditors.TileItem()
        CType(Me.AccordionControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocumentManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AccordionControl1
        '
        Me.AccordionControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.AccordionControl1.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.MdlUrunYonetimi, Me.MdlMusteriYonetimi, Me.AccordionControlElement10, Me.AccordionControlElement24, Me.AccordionControlElement7})
        Me.AccordionControl1.Location = New System.Drawing.Point(0, 0)
        Me.AccordionControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.AccordionControl1.Name = "AccordionControl1"
        Me.AccordionControl1.OptionsMinimizing.NormalWidth = 271
        Me.AccordionControl1.OptionsMinimizing.State = DevExpress.XtraBars.Navigation.AccordionControlState.Minimized
        Me.AccordionControl1.ScrollBarMode = DevExpress.XtraBars.Navigation.ScrollBarMode.[Hidden]
        Me.AccordionControl1.Size = New System.Drawing.Size(72, 378)
        Me.AccordionControl1.TabIndex = 1
        Me.AccordionControl1.ViewType = DevExpress.XtraBars.Navigation.AccordionControlViewType.HamburgerMenu
        Me.AccordionControl1.Visible = False
        '
        'MdlUrunYonetimi
        '
        Me.MdlUrunYonetimi.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement2, Me.AccordionControlElement22, Me.AccordionControlElement23, Me.AccordionControlSeparator2, Me.btnstkkart, Me.AccordionControlElement9})
        Me.MdlUrunYonetimi.Expanded = True
        Me.MdlUrunYonetimi.ImageOptions.Image = CType(resources.GetObject("MdlUrunYonetimi.ImageOptions.Image"), System.Drawing.Image)
        Me.MdlUrunYonetimi.Name = "MdlUrunYonetimi"
        Me.MdlUrunYonetimi.Text = "Ürün Yönetimi"
        '
        'AccordionControlElement2
        '
        Me.AccordionControlElement2.Name = "AccordionControlElement2"
        Me.AccordionControlElement2.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement2.Text = "Hızlı Satış"
        '
        'AccordionControlElement22
        '
        Me.AccordionControlElement22.Name = "AccordionControlElement22"
        Me.AccordionControlElement22.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement22.Text = "İade Alış"
        '
        'AccordionControlElement23
        '
        Me.AccordionControlElement23.Name = "AccordionControlElement23"
        Me.AccordionControlElement23.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement23.Text = "Satış Fişleri"
        '
        'AccordionControlSeparator2
        '
        Me.AccordionControlSeparator2.Name = "AccordionControlSeparator2"
        '
        'btnstkkart
        '
        Me.btnstkkart.Name = "btnstkkart"
        Me.btnstkkart.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnstkkart.Text = "Yeni Ürün"
        '
        'AccordionControlElement9
        '
        Me.AccordionControlElement9.Name = "AccordionControlElement9"
        Me.AccordionControlElement9.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement9.Text = "Ürün Listesi"
        '
        'MdlMusteriYonetimi
        '
        Me.MdlMusteriYonetimi.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.btncarkart, Me.AccordionControlElement6})
        Me.MdlMusteriYonetimi.ImageOptions.Image = CType(resources.GetObject("MdlMusteriYonetimi.ImageOptions.Image"), System.Drawing.Image)
        Me.MdlMusteriYonetimi.Name = "MdlMusteriYonetimi"
        Me.MdlMusteriYonetimi.Text = "Müşteri Yönetimi"
        '
        'btncarkart
        '
        Me.btncarkart.Name = "btncarkart"
        Me.btncarkart.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btncarkart.Text = "Yeni Müşteri"
        '
        'AccordionControlElement6
        '
        Me.AccordionControlElement6.Name = "AccordionControlElement6"
        Me.AccordionControlElement6.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement6.Text = "Müşteri Listesi"
        '
        'AccordionControlElement10
        '
        Me.AccordionControlElement10.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement3, Me.AccordionControlElement5, Me.AccordionControlElement21, Me.AccordionControlElement11, Me.AccordionControlElement12, Me.AccordionControlSeparator1, Me.AccordionControlElement14, Me.AccordionControlElement13})
        Me.AccordionControlElement10.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement10.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement10.Name = "AccordionControlElement10"
        Me.AccordionControlElement10.Text = "Nakit Yönetimi"
        '
        'AccordionControlElement3
        '
        Me.AccordionControlElement3.Name = "AccordionControlElement3"
        Me.AccordionControlElement3.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement3.Text = "Cari Tahsilat"
        '
        'AccordionControlElement5
        '
        Me.AccordionControlElement5.Name = "AccordionControlElement5"
        Me.AccordionControlElement5.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement5.Text = "Cari Ödeme"
        '
        'AccordionControlElement21
        '
        Me.AccordionControlElement21.Name = "AccordionControlElement21"
        Me.AccordionControlElement21.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement21.Text = "Kasa Transfer"
        '
        'AccordionControlElement11
        '
        Me.AccordionControlElement11.Name = "AccordionControlElement11"
        Me.AccordionControlElement11.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement11.Text = "Kasa Listesi"
        '
        'AccordionControlElement12
        '
        Me.AccordionControlElement12.Name = "AccordionControlElement12"
        Me.AccordionControlElement12.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement12.Text = "Kasa Hareketleri"
        '
        'AccordionControlSeparator1
        '
        Me.AccordionControlSeparator1.Name = "AccordionControlSeparator1"
        '
        'AccordionControlElement14
        '
        Me.AccordionControlElement14.Name = "AccordionControlElement14"
        Me.AccordionControlElement14.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement14.Text = "Pos Hesap Listesi"
        '
        'AccordionControlElement13
        '
        Me.AccordionControlElement13.Name = "AccordionControlElement13"
        Me.AccordionControlElement13.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement13.Text = "Pos Hareketleri"
        '
        'AccordionControlElement24
        '
        Me.AccordionControlElement24.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement25, Me.AccordionControlElement26})
        Me.AccordionControlElement24.Expanded = True
        Me.AccordionControlElement24.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement24.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement24.Name = "AccordionControlElement24"
        Me.AccordionControlElement24.Text = "Gün Sonu İşlemleri"
        '
        'AccordionControlElement25
        '
        Me.AccordionControlElement25.Name = "AccordionControlElement25"
        Me.AccordionControlElement25.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement25.Text = "Z Raporu Al"
        '
        'AccordionControlElement26
        '
        Me.AccordionControlElement26.Name = "AccordionControlElement26"
        Me.AccordionControlElement26.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement26.Text = "Kasa Teslim Fişi"
        '
        'AccordionControlElement7
        '
        Me.AccordionControlElement7.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement17, Me.AccordionControlElement19, Me.AccordionControlElement8, Me.AccordionControlElement20})
        Me.AccordionControlElement7.Expanded = True
        Me.AccordionControlElement7.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement7.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement7.Name = "AccordionControlElement7"
        Me.AccordionControlElement7.Text = "Tanımlar"
        '
        'AccordionControlElement17
        '
        Me.AccordionControlElement17.Name = "AccordionControlElement17"
        Me.AccordionControlElement17.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement17.Text = "Profilim"
        '
        'AccordionControlElement19
        '
        Me.AccordionControlElement19.Name = "AccordionControlElement19"
        Me.AccordionControlElement19.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement19.Text = "Hızlı Menü"
        '
        'AccordionControlElement8
        '
        Me.AccordionControlElement8.Name = "AccordionControlElement8"
        Me.AccordionControlElement8.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement8.Text = "Genel Tanımlar"
        '
        'AccordionControlElement20
        '
        Me.AccordionControlElement20.Name = "AccordionControlElement20"
        Me.AccordionControlElement20.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement20.Text = "Verileri Güncelle"
        '
        'DocumentManager1
        '
        Me.DocumentManager1.MdiParent = Me
        Me.DocumentManager1.View = Me.TabbedView1
        Me.DocumentManager1.ViewCollection.AddRange(New DevExpress.XtraBars.Docking2010.Views.BaseView() {Me.TabbedView1})
        '
        'SkinBarSubItem1
        '
        Me.SkinBarSubItem1.Caption = "SkinBarSubItem1"
        Me.SkinBarSubItem1.Id = 0
        Me.SkinBarSubItem1.Name = "SkinBarSubItem1"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.SimpleButton2)
        Me.PanelControl1.Controls.Add(Me.btnokcconnect)
        Me.PanelControl1.Controls.Add(Me.btnOkcBilgi)
        Me.PanelControl1.Controls.Add(Me.txtdepartman)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.txtKulKod)
        Me.PanelControl1.Controls.Add(Me.PictureEdit3)
        Me.PanelControl1.Controls.Add(Me.PictureEdit2)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 378)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1328, 49)
        Me.PanelControl1.TabIndex = 6
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(462, 7)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(120, 35)
        Me.SimpleButton2.TabIndex = 5
        Me.SimpleButton2.Text = "Çekmece Aç"
        Me.SimpleButton2.Visible = False
        '
        'btnokcconnect
        '
        Me.btnokcconnect.Location = New System.Drawing.Point(196, 7)
        Me.btnokcconnect.Name = "btnokcconnect"
        Me.btnokcconnect.Size = New System.Drawing.Size(134, 35)
        Me.btnokcconnect.TabIndex = 4
        Me.btnokcconnect.Text = "ÖKC Bağlan"
        Me.btnokcconnect.Visible = False
        '
        'btnOkcBilgi
        '
        Me.btnOkcBilgi.Location = New System.Drawing.Point(336, 7)
        Me.btnOkcBilgi.Name = "btnOkcBilgi"
        Me.btnOkcBilgi.Size = New System.Drawing.Size(120, 35)
        Me.btnOkcBilgi.TabIndex = 3
        Me.btnOkcBilgi.Text = "ÖKC Bilgileri"
        Me.btnOkcBilgi.Visible = False
        '
        'txtdepartman
        '
        Me.txtdepartman.Appearance.Font = New System.Drawing.Font("Century Gothic", 8.75!)
        Me.txtdepartman.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtdepartman.Appearance.Options.UseFont = True
        Me.txtdepartman.Appearance.Options.UseForeColor = True
        Me.txtdepartman.Location = New System.Drawing.Point(44, 26)
        Me.txtdepartman.Name = "txtdepartman"
        Me.txtdepartman.Size = New System.Drawing.Size(42, 17)
        Me.txtdepartman.TabIndex = 2
        Me.txtdepartman.Text = "Kasiyer"
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Location = New System.Drawing.Point(927, 24)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(240, 17)
        Me.LabelControl4.TabIndex = 2
        Me.LabelControl4.Text = "Yazar Kasa Pos Satış - .Net Framework 4.8"
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Century Gothic", 11.0!)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(927, 3)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(141, 20)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "Obredex Tech Bilişim A.Ş."
        '
        'txtKulKod
        '
        Me.txtKulKod.Appearance.Font = New System.Drawing.Font("Century Gothic", 11.0!)
        Me.txtKulKod.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtKulKod.Appearance.Options.UseFont = True
        Me.txtKulKod.Appearance.Options.UseForeColor = True
        Me.txtKulKod.Location = New System.Drawing.Point(44, 6)
        Me.txtKulKod.Name = "txtKulKod"
        Me.txtKulKod.Size = New System.Drawing.Size(83, 20)
        Me.txtKulKod.TabIndex = 2
        Me.txtKulKod.Text = "Deniz YILMAZ"
        '
        'PictureEdit3
        '
        Me.PictureEdit3.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureEdit3.EditValue = resources.GetObject("PictureEdit3.EditValue")
        Me.PictureEdit3.Location = New System.Drawing.Point(1193, 0)
        Me.PictureEdit3.Name = "PictureEdit3"
        Me.PictureEdit3.Properties.AllowFocused = False
        Me.PictureEdit3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit3.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit3.Properties.ReadOnly = True
        Me.PictureEdit3.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictureEdit3.Properties.ShowMenu = False
        Me.PictureEdit3.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit3.Size = New System.Drawing.Size(135, 49)
        Me.PictureEdit3.TabIndex = 1
        '
        'PictureEdit2
        '
        Me.PictureEdit2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureEdit2.EditValue = resources.GetObject("PictureEdit2.EditValue")
        Me.PictureEdit2.Location = New System.Drawing.Point(0, 0)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Properties.AllowFocused = False
        Me.PictureEdit2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit2.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit2.Properties.ReadOnly = True
        Me.PictureEdit2.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictureEdit2.Properties.ShowMenu = False
        Me.PictureEdit2.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit2.Size = New System.Drawing.Size(36, 49)
        Me.PictureEdit2.TabIndex = 0
        '
        'AccordionControlElement15
        '
        Me.AccordionControlElement15.Name = "AccordionControlElement15"
        Me.AccordionControlElement15.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement15.Text = "Profilim"
        '
        'AccordionControlElement16
        '
        Me.AccordionControlElement16.Name = "AccordionControlElement16"
        Me.AccordionControlElement16.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement16.Text = "Profilim"
        '
        'AccordionControlElement18
        '
        Me.AccordionControlElement18.Name = "AccordionControlElement18"
        Me.AccordionControlElement18.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement18.Text = "Hızlı Erişim Menüsü"
        '
        'Timer1
        '
        '
        'TileControl1
        '
        Me.TileControl1.AppearanceGroupText.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        Me.TileControl1.AppearanceGroupText.Options.UseForeColor = True
        Me.TileControl1.BackColor = System.Drawing.Color.White
        Me.TileControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TileControl1.Groups.Add(Me.TileGroup2)
        Me.TileControl1.Groups.Add(Me.TileGroup3)
        Me.TileControl1.Groups.Add(Me.TileGroup4)
        Me.TileControl1.Groups.Add(Me.TileGroup1)
        Me.TileControl1.IndentBetweenItems = 5
        Me.TileControl1.Location = New System.Drawing.Point(72, 0)
        Me.TileControl1.MaxId = 33
        Me.TileControl1.Name = "TileControl1"
        Me.TileControl1.ShowGroupText = True
        Me.TileControl1.Size = New System.Drawing.Size(1256, 378)
        Me.TileControl1.TabIndex = 7
        Me.TileControl1.Text = "TileControl1"
        '
        'TileGroup2
        '
        Me.TileGroup2.Items.Add(Me.TileItem5)
        Me.TileGroup2.Items.Add(Me.TileItem2)
        Me.TileGroup2.Items.Add(Me.TileItem3)
        Me.TileGroup2.Name = "TileGroup2"
        Me.TileGroup2.Text = "Satış Yönetimi"
        '
        'TileItem5
        '
        Me.TileItem5.AppearanceItem.Normal.Font = New System.Drawing.Font("Segoe UI Light", 17.0!)
        Me.TileItem5.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        TileItemElement1.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement1.Text = "Hızlı Satış"
        Me.TileItem5.Elements.Add(TileItemElement1)
        Me.TileItem5.Id = 5
        Me.TileItem5.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem5.Name = "TileItem5"
        '
        'TileItem2
        '
        Me.TileItem2.AppearanceItem.Normal.BackColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Critical
        Me.TileItem2.AppearanceItem.Normal.Font = New System.Drawing.Font("Segoe UI Light", 13.0!)
        Me.TileItem2.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem2.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItem2.BackgroundImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomCenter
        TileItemElement2.Text = "İade Alış"
        Me.TileItem2.Elements.Add(TileItemElement2)
        Me.TileItem2.Id = 1
        Me.TileItem2.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.TileItem2.Name = "TileItem2"
        '
        'TileItem3
        '
        Me.TileItem3.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.TileItem3.AppearanceItem.Normal.Font = New System.Drawing.Font("Segoe UI Light", 13.0!)
        Me.TileItem3.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem3.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement3.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        TileItemElement3.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement3.Text = "Satış Fişleri"
        Me.TileItem3.Elements.Add(TileItemElement3)
        Me.TileItem3.Id = 2
        Me.TileItem3.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.TileItem3.Name = "TileItem3"
        '
        'TileGroup3
        '
        Me.TileGroup3.Items.Add(Me.TileItem4)
        Me.TileGroup3.Items.Add(Me.TileItem6)
        Me.TileGroup3.Items.Add(Me.TileItem1)
        Me.TileGroup3.Name = "TileGroup3"
        Me.TileGroup3.Text = "ÖKC İşlemeleri"
        '
        'TileItem4
        '
        Me.TileItem4.AppearanceItem.Normal.BackColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Warning
        Me.TileItem4.AppearanceItem.Normal.Font = New System.Drawing.Font("Segoe UI Light", 17.0!)
        Me.TileItem4.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem4.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement4.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        TileItemElement4.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement4.Text = "Z Raporu Al"
        Me.TileItem4.Elements.Add(TileItemElement4)
        Me.TileItem4.Id = 16
        Me.TileItem4.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem4.Name = "TileItem4"
        '
        'TileItem6
        '
        Me.TileItem6.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.TileItem6.AppearanceItem.Normal.Font = New System.Drawing.Font("Segoe UI Light", 13.0!)
        Me.TileItem6.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem6.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement5.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        TileItemElement5.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement5.Text = "Kasa Teslim"
        Me.TileItem6.Elements.Add(TileItemElement5)
        Me.TileItem6.Id = 25
        Me.TileItem6.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.TileItem6.Name = "TileItem6"
        '
        'TileItem1
        '
        Me.TileItem1.AppearanceItem.Normal.Font = New System.Drawing.Font("Segoe UI Light", 13.0!)
        Me.TileItem1.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement6.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        TileItemElement6.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement6.Text = "Çekmece Aç"
        Me.TileItem1.Elements.Add(TileItemElement6)
        Me.TileItem1.Id = 22
        Me.TileItem1.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.TileItem1.Name = "TileItem1"
        '
        'TileGroup4
        '
        Me.TileGroup4.Items.Add(Me.TileItem7)
        Me.TileGroup4.Items.Add(Me.TileItem9)
        Me.TileGroup4.Items.Add(Me.TileItem10)
        Me.TileGroup4.Items.Add(Me.TileItem11)
        Me.TileGroup4.Name = "TileGroup4"
        Me.TileGroup4.Text = "Tanımlar"
        '
        'TileItem7
        '
        Me.TileItem7.AppearanceItem.Normal.Font = New System.Drawing.Font("Segoe UI Light", 17.0!)
        Me.TileItem7.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement7.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        TileItemElement7.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement7.Text = "Profilim"
        Me.TileItem7.Elements.Add(TileItemElement7)
        Me.TileItem7.Id = 26
        Me.TileItem7.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.TileItem7.Name = "TileItem7"
        '
        'TileItem9
        '
        Me.TileItem9.AppearanceItem.Normal.Font = New System.Drawing.Font("Segoe UI Light", 17.0!)
        Me.TileItem9.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement8.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        TileItemElement8.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement8.Text = "Genel Tanımlar"
        Me.TileItem9.Elements.Add(TileItemElement8)
        Me.TileItem9.Id = 28
        Me.TileItem9.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.TileItem9.Name = "TileItem9"
        '
        'TileItem10
        '
        Me.TileItem10.AppearanceItem.Normal.Font = New System.Drawing.Font("Segoe UI Light", 13.0!)
        Me.TileItem10.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement9.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        TileItemElement9.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement9.Text = "Verileri Güncelle"
        Me.TileItem10.Elements.Add(TileItemElement9)
        Me.TileItem10.Id = 29
        Me.TileItem10.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.TileItem10.Name = "TileItem10"
        '
        'TileItem11
        '
        Me.TileItem11.AppearanceItem.Normal.Font = New System.Drawing.Font("Segoe UI Light", 17.0!)
        Me.TileItem11.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement10.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        TileItemElement10.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement10.Text = "Transfer"
        Me.TileItem11.Elements.Add(TileItemElement10)
        Me.TileItem11.Id = 30
        Me.TileItem11.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.TileItem11.Name = "TileItem11"
        '
        'TileGroup1
        '
        Me.TileGroup1.Items.Add(Me.TileItem8)
        Me.TileGroup1.Items.Add(Me.TileItem12)
        Me.TileGroup1.Name = "TileGroup1"
        '
        'TileItem8
        '
        Me.TileItem8.AppearanceItem.Normal.Font = New System.Drawing.Font("Segoe UI Light", 17.0!)
        Me.TileItem8.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement11.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        TileItemElement11.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement11.Text = "Hızlı Menü Tanımları"
        Me.TileItem8.Elements.Add(TileItemElement11)
        Me.TileItem8.Id = 27
        Me.TileItem8.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem8.Name = "TileItem8"
        '
        'TileItem12
        '
        Me.TileItem12.AppearanceItem.Normal.BackColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Critical
        Me.TileItem12.AppearanceItem.Normal.Font = New System.Drawing.Font("Segoe UI Light", 17.0!)
        Me.TileItem12.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem12.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement12.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        TileItemElement12.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement12.Text = "Çıkış"
        Me.TileItem12.Elements.Add(TileItemElement12)
        Me.TileItem12.Id = 32
        Me.TileItem12.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItem12.Name = "TileItem12"
        '
        'FrmAnaMenu
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1328, 427)
        Me.Controls.Add(Me.TileControl1)
        Me.Controls.Add(Me.AccordionControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.IconOptions.Icon = CType(resources.GetObject("FrmAnaMenu.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FrmAnaMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Obredex Tech - Hızlı Satış "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.AccordionControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocumentManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents AccordionControl1 As DevExpress.XtraBars.Navigation.AccordionControl
    Friend WithEvents MdlUrunYonetimi As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents DocumentManager1 As DevExpress.XtraBars.Docking2010.DocumentManager
    Friend WithEvents TabbedView1 As DevExpress.XtraBars.Docking2010.Views.Tabbed.TabbedView
    Friend WithEvents AccordionControlElement2 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents SkinBarSubItem1 As DevExpress.XtraBars.SkinBarSubItem
    Friend WithEvents btnstkkart As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents MdlMusteriYonetimi As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btncarkart As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement6 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtdepartman As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtKulKod As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureEdit3 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents AccordionControlElement7 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement8 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement9 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement10 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement11 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement12 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Private WithEvents AccordionControlSeparator1 As DevExpress.XtraBars.Navigation.AccordionControlSeparator
    Friend WithEvents AccordionControlElement14 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement13 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement15 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement16 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement17 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement18 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement19 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement20 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnOkcBilgi As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnokcconnect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AccordionControlElement3 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement5 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement21 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement22 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement23 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Private WithEvents AccordionControlSeparator2 As DevExpress.XtraBars.Navigation.AccordionControlSeparator
    Friend WithEvents AccordionControlElement24 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement25 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AccordionControlElement26 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents TileControl1 As DevExpress.XtraEditors.TileControl
    Friend WithEvents TileGroup2 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileItem5 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem2 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem3 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileGroup3 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileItem4 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem6 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem1 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileGroup4 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileItem7 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem8 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem9 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem10 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem11 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileGroup1 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileItem12 As DevExpress.XtraEditors.TileItem
End Class
