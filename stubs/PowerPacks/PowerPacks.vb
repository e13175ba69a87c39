' Stand-in for the Visual Basic PowerPacks shapes, which cannot be had here: only the members that
' the program's designer sets, and the Click event that its form handles. The container paints its
' rectangles.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' Holds shapes on a docked control that fills opaque ones, outlines all, and raises Click on
    ''' every shape under a click.
    ''' </summary>
    Public Enum BackStyle
        Transparent = 0
        Opaque = 1
    End Enum

    Public MustInherit Class Shape
        Public Property Name As String
        Public Property BackColor As Color
        Public Property BackStyle As BackStyle
        Public Property BorderColor As Color = Color.Black
        Public Property Location As Point
        Public Property Size As Size
        Public Event Click As EventHandler

        Friend Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend Function Bounds() As Rectangle
            Return New Rectangle(Location, Size)
        End Function
    End Class

    Public Class RectangleShape
        Inherits Shape
    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)

        Private ReadOnly owner As ShapeContainer

        Friend Sub New(ByVal owner As ShapeContainer)
            Me.owner = owner
        End Sub

        ''' <summary>
        ''' Only this repaints here; Add or later property changes wait for another repaint, unlike
        ''' PowerPacks shapes, which redraw on change.
        ''' </summary>
        Public Overloads Sub AddRange(ByVal shapes As Shape())
            MyBase.AddRange(shapes)
            owner.Invalidate()
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits UserControl

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            Dock = DockStyle.Fill
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                If s.BackStyle = BackStyle.Opaque Then
                    Using b As New SolidBrush(s.BackColor)
                        e.Graphics.FillRectangle(b, s.Bounds())
                    End Using
                End If
                Using p As New Pen(s.BorderColor)
                    e.Graphics.DrawRectangle(p, s.Bounds())
                End Using
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each s As Shape In Shapes
                If s.Bounds().Contains(e.Location) Then s.RaiseClick()
            Next
        End Sub
    End Class

End Namespace
