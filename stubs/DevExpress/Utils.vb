' Stand-in for DevExpress.Utils and DevExpress.LookAndFeel: the appearance and option classes the
' program sets. An appearance applies its font and colours to the control that owns it.

Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum GroupStyle
        Title
    End Enum

    Public Enum HorzAlignment
        Center
    End Enum

    Public Enum ToolTipAnchor
        [Default]
    End Enum

    Public Class KeyShortcut
        ''' <summary>
        ''' The key is dropped in this stub, unlike DevExpress, whose KeyShortcut keeps it in its
        ''' Key property.
        ''' </summary>
        Public Sub New(ByVal key As Keys)
        End Sub
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Friend Owner As Object
        Private align As HorzAlignment
        Public Property HAlignment As HorzAlignment
            Get
                Return align
            End Get
            Set(ByVal value As HorzAlignment)
                align = value
                If TypeOf Owner Is Label AndAlso value = HorzAlignment.Center Then Owner.TextAlign = ContentAlignment.MiddleCenter
            End Set
        End Property
    End Class

    ''' <summary>Font and colours; each one set is applied to the owning control, where there is one.</summary>
    Public Class AppearanceObject
        Private ReadOnly owner As Control
        Private back As Color, fore As Color, fnt As Font

        Public Sub New()
        End Sub

        Public Sub New(ByVal owner As Control)
            Me.owner = owner
            TextOptions.Owner = owner
        End Sub

        ''' <summary>
        ''' The Use flags here are never read, and the setters below never set them, unlike
        ''' DevExpress, where assigning a colour or font turns the matching flag on.
        ''' </summary>
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        Public Property BackColor As Color
            Get
                Return back
            End Get
            Set(ByVal value As Color)
                back = value
                If owner IsNot Nothing Then owner.BackColor = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return fore
            End Get
            Set(ByVal value As Color)
                fore = value
                If owner IsNot Nothing Then owner.ForeColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return fnt
            End Get
            Set(ByVal value As Font)
                fnt = value
                If owner IsNot Nothing Then owner.Font = value
            End Set
        End Property
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    ''' <summary>An image and where it stands; the image is shown on the owning button or label.</summary>
    Public Class ImageOptions
        Friend Owner As Object
        Private img As Image

        Public Property Image As Image
            Get
                Return img
            End Get
            Set(ByVal value As Image)
                img = value
                If Owner IsNot Nothing Then Owner.Image = value
            End Set
        End Property

        Public Property ImageToTextAlignment As XtraEditors.ImageAlignToText
        Public Property Alignment As ContentAlignment
        Public Property ImageAlignment As XtraEditors.TileItemContentAlignment
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    Public Class DXSkinColors
        Public Class FillColors
            ''' <summary>
            ''' These colours are fixed in this stub, unlike DevExpress, where DXSkinColors values
            ''' follow the active skin.
            ''' </summary>
            Public Shared ReadOnly Danger As Color = Color.FromArgb(214, 69, 65)
        End Class

        Public Class ForeColors
            Public Shared ReadOnly Critical As Color = Color.FromArgb(214, 69, 65)
            Public Shared ReadOnly Question As Color = Color.FromArgb(28, 135, 219)
            Public Shared ReadOnly Warning As Color = Color.FromArgb(234, 156, 46)
        End Class
    End Class

    Public Class UserLookAndFeel
        Public Property TouchUIMode As Utils.DefaultBoolean = Utils.DefaultBoolean.Default
    End Class
End Namespace
