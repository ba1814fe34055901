' Stand-in for ns1.BunifuElipse: rounds the corners of its target control.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Public Class BunifuElipse
    Inherits Component

    Private target As Control

    Public Sub New(ByVal container As IContainer)
        container.Add(Me)
    End Sub

    Public Property ElipseRadius As Integer = 5

    Public Property TargetControl As Control
        Get
            Return target
        End Get
        Set(ByVal value As Control)
            target = value
            AddHandler target.Resize, Sub() Yuvarla()
            Yuvarla()
        End Set
    End Property

    ''' <summary>Clips the target to a rectangle with rounded corners of ElipseRadius.</summary>
    Private Sub Yuvarla()
        Dim d As Integer = ElipseRadius * 2
        Dim w As Integer = target.Width, h As Integer = target.Height
        If d <= 0 OrElse w <= d OrElse h <= d Then Return
        Dim p As New GraphicsPath()
        p.AddArc(0, 0, d, d, 180, 90)
        p.AddArc(w - d, 0, d, d, 270, 90)
        p.AddArc(w - d, h - d, d, d, 0, 90)
        p.AddArc(0, h - d, d, d, 90, 90)
        p.CloseFigure()
        target.Region = New Region(p)
    End Sub
End Class
