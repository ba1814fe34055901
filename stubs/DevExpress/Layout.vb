' Stand-in for DevExpress.XtraLayout: a layout control that places each item's control in the
' item's cell.
Imports DevExpress.Utils

Namespace DevExpress.XtraLayout
    Public Enum SizeConstraintsType
        Custom
    End Enum

    Public Class BaseLayoutItem
        Implements ISupportInitialize

        Public Property Name As String
        Public Property Text As String
        Public Property Location As Point
        Public Property Size As Size
        Public Property TextSize As Size
        Public Property TextVisible As Boolean = True
        Public Property Padding As Utils.Padding

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LayoutControlItem
        Inherits BaseLayoutItem

        Public Property Control As Control
        Public Property MaxSize As Size
        Public Property MinSize As Size
        Public Property SizeConstraintsType As SizeConstraintsType
    End Class

    Public Class LayoutControlGroup
        Inherits BaseLayoutItem

        Public ReadOnly Property Items As New List(Of BaseLayoutItem)
        Public Property EnableIndentsWithoutBorders As DefaultBoolean
        Public Property GroupBordersVisible As Boolean = True
        Public Property GroupStyle As GroupStyle
    End Class

    Public Class LayoutAppearance
        Public ReadOnly Property Control As New AppearanceObject
        Public ReadOnly Property ControlDisabled As New AppearanceObject
    End Class

    Public Class CustomizationFormOptions
        Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle
    End Class

    Public Class LayoutControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public ReadOnly Property Appearance As New LayoutAppearance
        Public ReadOnly Property OptionsCustomizationForm As New CustomizationFormOptions
        Public Property Root As LayoutControlGroup

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>Places the controls once the designer has set up the items.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' Item Text is never drawn, whatever TextVisible says, and each control fills its
            ' whole cell less 2 pixels a side, unlike DevExpress, which puts the caption beside
            ' the control.
            If Root IsNot Nothing Then Yerlestir(Root, Point.Empty)
        End Sub

        Private Sub Yerlestir(ByVal group As LayoutControlGroup, ByVal origin As Point)
            For Each item As BaseLayoutItem In group.Items
                Dim at As New Point(origin.X + item.Location.X, origin.Y + item.Location.Y)
                If TypeOf item Is LayoutControlGroup Then
                    Yerlestir(DirectCast(item, LayoutControlGroup), at)
                ElseIf DirectCast(item, LayoutControlItem).Control IsNot Nothing Then
                    DirectCast(item, LayoutControlItem).Control.Bounds = Rectangle.Inflate(New Rectangle(at, item.Size), -2, -2)
                End If
            Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraLayout.Utils
    Public Class Padding
        ''' <summary>
        ''' The arguments are dropped in this stub, so this Padding holds no values.
        ''' </summary>
        Public Sub New(ByVal left As Integer, ByVal right As Integer, ByVal top As Integer, ByVal bottom As Integer)
        End Sub
    End Class
End Namespace
