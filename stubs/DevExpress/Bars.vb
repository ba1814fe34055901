' Stand-in for DevExpress.XtraBars: a status bar showing its items' captions, the accordion menu,
' the MDI document manager, the flyout message box and the splash screen manager.
Imports DevExpress.Utils

Namespace DevExpress.XtraBars
    Public Enum BarCanDockStyle
        Bottom
    End Enum

    Public Enum BarDockStyle
        Bottom
    End Enum

    Public Class BarItem
        Friend ReadOnly Label As New ToolStripStatusLabel

        Public Property Id As Integer
        Public Property Name As String

        Public Property Caption As String
            Get
                Return Label.Text
            End Get
            Set(ByVal value As String)
                Label.Text = value
            End Set
        End Property
    End Class

    Public Class BarStaticItem
        Inherits BarItem
    End Class

    Public Class SkinBarSubItem
        Inherits BarItem
    End Class

    Public Class LinkPersistInfo
        ''' <summary>
        ''' The beginGroup argument is dropped in this stub, so no separator comes before the item,
        ''' unlike DevExpress, which starts a new group at that link.
        ''' </summary>
        Public Sub New(ByVal item As BarItem, Optional ByVal beginGroup As Boolean = False)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As BarItem
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean
        Public Property DrawDragBorder As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    ''' <summary>A bar, shown as a status strip holding its items' captions.</summary>
    Public Class Bar
        Friend ReadOnly Strip As New StatusStrip

        Public Property BarName As String
        Public Property CanDockStyle As BarCanDockStyle
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
        Public ReadOnly Property OptionsBar As New BarOptions
        Public Property Text As String

        Public Property Visible As Boolean
            Get
                Return Strip.Visible
            End Get
            Set(ByVal value As Boolean)
                Strip.Visible = value
            End Set
        End Property
    End Class

    Public Class BarDockControl
        Inherits Control

        Public Property Manager As BarManager
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public ReadOnly Property Items As New List(Of BarItem)
        Public Property Form As Control
        Public Property MaxItemId As Integer
        Public Property StatusBar As Bar

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>Puts each bar with its items' captions on the form.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' Each bar's strip is docked at the bottom of Form whatever its DockStyle, DockRow or
            ' DockCol say, and OptionsBar is not applied, unlike DevExpress, which docks bars by
            ' those settings.
            For Each b As Bar In Bars
                For Each link As LinkPersistInfo In b.LinksPersistInfo
                    b.Strip.Items.Add(link.Item.Label)
                Next
                b.Strip.Dock = DockStyle.Bottom
                Form.Controls.Add(b.Strip)
            Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraBars.Navigation
    Public Enum AccordionControlState
        Minimized
    End Enum

    Public Enum AccordionControlViewType
        HamburgerMenu
    End Enum

    Public Enum ElementStyle
        Item
    End Enum

    Public Enum ScrollBarMode
        Hidden
    End Enum

    Public Class OptionsMinimizing
        Public Property NormalWidth As Integer
        Public Property State As AccordionControlState
    End Class

    Public Class AccordionControlElement
        Public ReadOnly Property Elements As New List(Of AccordionControlElement)
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public Property Enabled As Boolean = True
        Public Property Expanded As Boolean
        Public Property Name As String
        Public Property Style As ElementStyle
        Public Property Text As String

        Public Event Click As EventHandler

        ''' <summary>Raises Click, as a click on the element does.</summary>
        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class AccordionControlSeparator
        Inherits AccordionControlElement
    End Class

    ''' <summary>The elements as a tree; a click on an element raises its Click.</summary>
    Public Class AccordionControl
        Inherits TreeView
        Implements ISupportInitialize

        Public ReadOnly Property Elements As New List(Of AccordionControlElement)
        Public ReadOnly Property OptionsMinimizing As New OptionsMinimizing
        Public Property ScrollBarMode As ScrollBarMode
        Public Property ViewType As AccordionControlViewType

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' ViewType, OptionsMinimizing, ScrollBarMode and element images are stored but never
            ' read, so the tree is not drawn as a hamburger menu or minimized, unlike the
            ' DevExpress AccordionControl.
            Ekle(Nodes, Elements)
        End Sub

        Private Sub Ekle(ByVal into As TreeNodeCollection, ByVal list As List(Of AccordionControlElement))
            For Each el As AccordionControlElement In list
                ' Separators get no node, so nothing is drawn between elements, unlike DevExpress,
                ' which draws a line.
                If TypeOf el Is AccordionControlSeparator Then Continue For
                Dim node As TreeNode = into.Add(el.Text)
                node.Tag = el
                Ekle(node.Nodes, el.Elements)
                If el.Expanded Then node.Expand()
            Next
        End Sub

        Protected Overrides Sub OnNodeMouseClick(ByVal e As TreeNodeMouseClickEventArgs)
            MyBase.OnNodeMouseClick(e)
            Dim el As AccordionControlElement = DirectCast(e.Node.Tag, AccordionControlElement)
            If el.Enabled Then el.PerformClick()
        End Sub

        ''' <summary>Collapses every group.</summary>
        Public Shadows Sub CollapseAll()
            For Each node As TreeNode In Nodes
                DirectCast(node.Tag, AccordionControlElement).Expanded = False
            Next
            MyBase.CollapseAll()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraBars.Docking2010
    ''' <summary>Makes its MdiParent an MDI container, so the screens opened in it show as its children, in front of its other controls while one is open.</summary>
    Public Class DocumentManager
        Inherits Component
        Implements ISupportInitialize

        Private parent As Form

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' View and ViewCollection are stored but unused, so documents open as plain MDI child
        ''' windows, not as the tabs a DevExpress TabbedView shows.
        ''' </summary>
        Public Property View As Views.BaseView
        Public ReadOnly Property ViewCollection As New List(Of Views.BaseView)

        Public Property MdiParent As Form
            Get
                Return parent
            End Get
            Set(ByVal value As Form)
                parent = value
                parent.IsMdiContainer = True
                Dim alan As MdiClient = parent.Controls.OfType(Of MdiClient)().First()
                AddHandler alan.ControlAdded, Sub() alan.BringToFront()
                AddHandler alan.ControlRemoved, Sub() If alan.Controls.Count = 0 Then alan.SendToBack()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraBars.Docking2010.Views
    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraBars.Docking2010.Views.Tabbed
    Public Class TabbedView
        Inherits BaseView

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraBars.Docking2010.Views.WindowsUI
    Public Enum FlyoutStyle
        MessageBox
    End Enum

    Public Class FlyoutCommand
        Public Property Text As String
        Public Property Result As DialogResult
    End Class

    Public Class FlyoutAction
        Public Property Caption As String
        Public Property Description As String
        Public Property Image As Image
        Public ReadOnly Property Commands As New List(Of FlyoutCommand)
        Public Property SelectedCommand As FlyoutCommand
    End Class

    Public Class FlyoutProperties
        Public Property ButtonSize As Size = New Size(100, 40)
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public Property Style As FlyoutStyle
    End Class
End Namespace

Namespace DevExpress.XtraBars.Docking2010.Customization
    Public Class FlyoutDialog
        ''' <summary>
        ''' A modal box with the action's caption, description and one button a command; the selected
        ''' command's button has the focus. The box stays open while canClose says no.
        ''' </summary>
        Public Shared Function Show(ByVal owner As Form, ByVal action As Views.WindowsUI.FlyoutAction, ByVal properties As Views.WindowsUI.FlyoutProperties, ByVal canClose As Predicate(Of DialogResult)) As DialogResult
            ' action.Image and properties.Style are not used, so the box shows no picture, unlike
            ' the DevExpress flyout message box.
            Using box As New Form With {.Text = action.Caption, .StartPosition = FormStartPosition.CenterParent, .FormBorderStyle = FormBorderStyle.FixedDialog, .ControlBox = False, .ClientSize = New Size(420, 170), .ShowInTaskbar = False}
                Dim caption As New Label With {.Text = action.Caption, .Bounds = New Rectangle(12, 10, 396, 28), .ForeColor = properties.AppearanceCaption.ForeColor, .Font = New Font(box.Font.FontFamily, 13)}
                Dim description As New Label With {.Text = action.Description, .Bounds = New Rectangle(12, 44, 396, 60)}
                box.Controls.AddRange({caption, description})
                Dim x As Integer = box.ClientSize.Width - 12
                For i As Integer = action.Commands.Count - 1 To 0 Step -1
                    Dim cmd As Views.WindowsUI.FlyoutCommand = action.Commands(i)
                    x -= properties.ButtonSize.Width + 6
                    Dim b As New Button With {.Text = cmd.Text, .DialogResult = cmd.Result, .Size = properties.ButtonSize, .Location = New Point(x, 116)}
                    box.Controls.Add(b)
                    If cmd Is action.SelectedCommand Then
                        box.AcceptButton = b
                        box.ActiveControl = b
                    End If
                Next
                AddHandler box.FormClosing, Sub(s, e) e.Cancel = Not canClose(box.DialogResult)
                Return box.ShowDialog(owner)
            End Using
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraSplashScreen
    ''' <summary>Shows one splash form at a time. CloseForm disposes it, as Mono keeps a form open
    ''' that is only asked to close while another form is modal.</summary>
    Public Class SplashScreenManager
        Private Shared splash As Form

        Public Shared Sub ShowForm(ByVal formType As Type)
            CloseForm()
            ' The splash form is created and shown on the calling thread, so it does not repaint
            ' while that thread is busy, unlike DevExpress, which runs it on a thread of its own.
            splash = DirectCast(Activator.CreateInstance(formType), Form)
            splash.Show()
            splash.Refresh()
        End Sub

        Public Shared Sub CloseForm()
            If splash IsNot Nothing Then splash.Dispose()
            splash = Nothing
        End Sub
    End Class
End Namespace
