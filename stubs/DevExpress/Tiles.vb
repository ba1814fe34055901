' Stand-in for the DevExpress tile control: each group's tiles are buttons that raise ItemClick.
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors
    Public Enum TileItemContentAlignment
        MiddleCenter
        BottomCenter
    End Enum

    Public Enum TileItemSize
        Medium
        Wide
    End Enum

    Public Class TileItemEventArgs
        Inherits EventArgs
    End Class

    Public Class TileItemElement
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public Property Text As String
    End Class

    Public Class TileItemAppearances
        Public ReadOnly Property Normal As New AppearanceObject
    End Class

    Public Class TileItem
        Public ReadOnly Property AppearanceItem As New TileItemAppearances
        Public ReadOnly Property Elements As New List(Of TileItemElement)
        Public Property BackgroundImageAlignment As TileItemContentAlignment
        Public Property Id As Integer
        Public Property ItemSize As TileItemSize
        Public Property Name As String

        Public Event ItemClick(ByVal sender As Object, ByVal e As TileItemEventArgs)

        ''' <summary>Raises ItemClick, as a click on the tile does.</summary>
        Public Sub PerformItemClick()
            RaiseEvent ItemClick(Me, New TileItemEventArgs())
        End Sub
    End Class

    Public Class TileGroup
        Public ReadOnly Property Items As New List(Of TileItem)
        Public Property Name As String
        Public Property Text As String
    End Class

    Public Class TileControl
        Inherits FlowLayoutPanel

        Public Sub New()
            AppearanceGroupText = New AppearanceObject()
            AutoScroll = True
        End Sub

        Public ReadOnly Property AppearanceGroupText As AppearanceObject
        Public ReadOnly Property Groups As New List(Of TileGroup)
        Public Property IndentBetweenItems As Integer
        Public Property MaxId As Integer
        Public Property ShowGroupText As Boolean

        ''' <summary>Lays out each group's caption and its tiles when the control is first shown.</summary>
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            For Each g As TileGroup In Groups
                If ShowGroupText Then
                    Dim caption As New Label With {.Text = g.Text, .AutoSize = True, .ForeColor = AppearanceGroupText.ForeColor}
                    Controls.Add(caption)
                    SetFlowBreak(caption, True)
                End If
                For Each t As TileItem In g.Items
                    Dim tile As New Button With {.Tag = t, .Size = New Size(If(t.ItemSize = TileItemSize.Wide, 310, 150), 150), .Margin = New Padding(IndentBetweenItems), .FlatStyle = FlatStyle.Flat, .ForeColor = Color.White}
                    tile.BackColor = If(t.AppearanceItem.Normal.BackColor.IsEmpty, Color.FromArgb(28, 135, 219), t.AppearanceItem.Normal.BackColor)
                    If t.AppearanceItem.Normal.Font IsNot Nothing Then tile.Font = t.AppearanceItem.Normal.Font
                    ' Only the first element's text is shown, and element images and the other
                    ' elements are dropped, unlike DevExpress, which draws every element.
                    If t.Elements.Count > 0 Then tile.Text = t.Elements(0).Text
                    AddHandler tile.Click, Sub() t.PerformItemClick()
                    Controls.Add(tile)
                Next
                If Controls.Count > 0 Then SetFlowBreak(Controls(Controls.Count - 1), True)
            Next
        End Sub
    End Class
End Namespace
