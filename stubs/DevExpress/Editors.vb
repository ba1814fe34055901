' Stand-in for DevExpress.XtraEditors: forms, buttons, editors, labels, pictures and panels built on
' the Windows Forms controls, with the members the program sets.
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors
    Public Enum ImageAlignToText
        TopCenter
    End Enum

    Public Enum LabelAutoSizeMode
        None
    End Enum

    Public Class FormIconOptions
        Friend Owner As Form
        Public Property Icon As Icon
            Get
                Return Owner.Icon
            End Get
            Set(ByVal value As Icon)
                Owner.Icon = value
            End Set
        End Property
    End Class

    Public Class XtraForm
        Inherits Form

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            IconOptions.Owner = Me
        End Sub

        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        Public ReadOnly Property IconOptions As New FormIconOptions
        Public ReadOnly Property Appearance As AppearanceObject

        ''' <summary>
        ''' A form shown (not as a dialog) while a modal form is open is owned by it: an X window manager
        ''' otherwise keeps the modal form, whose own owner is hidden, in front of it. Windows shows it in front.
        ''' </summary>
        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            If Not Modal AndAlso MdiParent Is Nothing Then Owner = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
            If Owner IsNot Nothing AndAlso Baglam IsNot Nothing Then AddHandler Application.Idle, AddressOf BaglamVer
            MyBase.OnLoad(e)
        End Sub

        ''' <summary>
        ''' Mono's Application.RunLoop, ending a nested modal loop (a message box, a dialog), sets the internal
        ''' context of the last form it enables again to Nothing, and its X11 driver hands the activation of any
        ''' form whose context equals that of the open modal form to the modal form. A form shown with Show has
        ''' none, so once the modal form's is cleared it could take no keys: it keeps one of its own while open.
        ''' </summary>
        Private Shared ReadOnly Baglam As Reflection.FieldInfo = GetType(Form).GetField("context", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

        Private Sub BaglamVer(ByVal sender As Object, ByVal e As EventArgs)
            If IsDisposed Then
                RemoveHandler Application.Idle, AddressOf BaglamVer
            ElseIf Baglam.GetValue(Me) Is Nothing Then
                Baglam.SetValue(Me, New ApplicationContext())
            End If
        End Sub

        ''' <summary>
        ''' Mono's Form drops WM_CLOSE for a form that a dialog has disabled or while a modal form is active,
        ''' and its quit message ends only the innermost message loop. Closing the form that Application.Run
        ''' shows (the first one open) then does what .NET does: its own FormClosing and FormClosed run, the
        ''' dialogs' loops end without raising their FormClosing, and its next close ends the program.
        ''' </summary>
        Private bitiyor As Boolean

        Protected Overrides Sub WndProc(ByRef m As Message)
            If m.Msg = &H10 AndAlso Not bitiyor AndAlso Application.OpenForms.Cast(Of Form)().FirstOrDefault() Is Me AndAlso Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Modal) Then
                Dim kapanis As New FormClosingEventArgs(CloseReason.UserClosing, False)
                OnFormClosing(kapanis)
                If kapanis.Cancel Then Return
                OnFormClosed(New FormClosedEventArgs(CloseReason.UserClosing))
                bitiyor = True
                For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                    If TypeOf f Is XtraForm Then DirectCast(f, XtraForm).bitiyor = True
                    f.DialogResult = DialogResult.Cancel
                Next
                Return
            End If
            MyBase.WndProc(m)
        End Sub

        Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
            If Not bitiyor Then MyBase.OnFormClosing(e)
        End Sub

        ''' <summary>
        ''' Skipped when the finalizer calls it: Mono's Form then detaches from an owner that may be
        ''' disposed already, and the layout that follows fails on the finalizer thread.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            ImageOptions.Owner = Me
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public Property StyleController As Object
    End Class

    ''' <summary>Settings of an editor; those with a meaning for the owning control are applied to it.</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize

        Private ReadOnly owner As Object
        Private style As Controls.TextEditStyles
        Private sizing As Controls.PictureSizeMode

        Public Sub New(ByVal owner As Control)
            Me.owner = owner
            Appearance = New AppearanceObject(owner)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property Buttons As New List(Of Controls.EditorButton)
        Public Property NullValuePrompt As String
        Public Property AllowFocused As Boolean = True
        Public Property AllowZoom As DefaultBoolean
        Public Property BorderStyle As Controls.BorderStyles
        Public Property Padding As Padding
        Public Property ShowCameraMenuItem As Controls.CameraMenuItemVisibility
        Public Property ShowMenu As Boolean
        Public Property ShowZoomSubMenu As DefaultBoolean
        Public Property [ReadOnly] As Boolean

        ''' <summary>The items of the owning combo box.</summary>
        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return owner.Items
            End Get
        End Property

        Public Property PasswordChar As Char
            Get
                Return owner.PasswordChar
            End Get
            Set(ByVal value As Char)
                owner.PasswordChar = value
            End Set
        End Property

        Public Property TextEditStyle As Controls.TextEditStyles
            Get
                Return style
            End Get
            Set(ByVal value As Controls.TextEditStyles)
                style = value
                If TypeOf owner Is ComboBox AndAlso value = Controls.TextEditStyles.DisableTextEditor Then owner.DropDownStyle = ComboBoxStyle.DropDownList
            End Set
        End Property

        Public Property SizeMode As Controls.PictureSizeMode
            Get
                Return sizing
            End Get
            Set(ByVal value As Controls.PictureSizeMode)
                sizing = value
                owner.SizeMode = If(value = Controls.PictureSizeMode.Clip, PictureBoxSizeMode.Normal, PictureBoxSizeMode.Zoom)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TextEdit
        Inherits TextBox

        Public Sub New()
            Properties = New RepositoryItem(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItem
        Public Property EnterMoveNextControl As Boolean

        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = Convert.ToString(value)
            End Set
        End Property

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If EnterMoveNextControl AndAlso e.KeyCode = Keys.Enter Then Parent.SelectNextControl(Me, True, True, True, True)
        End Sub
    End Class

    Public Class ButtonEdit
        Inherits TextEdit
    End Class

    Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            Multiline = True
        End Sub
    End Class

    Public Class ComboBoxEdit
        Inherits ComboBox

        Public Sub New()
            Properties = New RepositoryItem(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItem

        ''' <summary>The selected item, else the typed text; Nothing when the box is empty.</summary>
        Public Property EditValue As Object
            Get
                If SelectedItem IsNot Nothing Then Return SelectedItem
                Return If(Text = "", Nothing, Text)
            End Get
            Set(ByVal value As Object)
                Text = Convert.ToString(value)
            End Set
        End Property
    End Class

    Public Class LabelControl
        Inherits Label

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            ImageOptions.Owner = Me
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public Shadows Property AutoSizeMode As LabelAutoSizeMode
    End Class

    Public Class PictureEdit
        Inherits PictureBox

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Properties = New RepositoryItem(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItem
        Public Property MenuManager As Object

        ''' <summary>The picture shown.</summary>
        Public Property EditValue As Object
            Get
                Return Image
            End Get
            Set(ByVal value As Object)
                Image = TryCast(value, Image)
            End Set
        End Property
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public Shadows Property BorderStyle As Controls.BorderStyles

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        NoBorder
    End Enum

    Public Enum ButtonPredefines
        Combo
        Delete
    End Enum

    Public Enum CameraMenuItemVisibility
        Auto
    End Enum

    Public Enum PictureSizeMode
        Clip
        Zoom
        Squeeze
    End Enum

    Public Enum TextEditStyles
        DisableTextEditor
    End Enum

    Public Class EditorButtonImageOptions
        Inherits ImageOptions
    End Class

    ''' <summary>A button of an editor; the stand-in does not draw it.</summary>
    Public Class EditorButton
        Public Sub New(ByVal kind As ButtonPredefines, ByVal caption As String, ByVal width As Integer, ByVal enabled As Boolean, ByVal visible As Boolean, ByVal isLeft As Boolean, ByVal imageOptions As EditorButtonImageOptions, ByVal shortcut As KeyShortcut, ByVal appearance As AppearanceObject, ByVal appearanceHovered As AppearanceObject, ByVal appearancePressed As AppearanceObject, ByVal appearanceDisabled As AppearanceObject, ByVal toolTip As String, ByVal tag As Object, ByVal superTip As Object, ByVal toolTipAnchor As ToolTipAnchor)
        End Sub
    End Class
End Namespace
