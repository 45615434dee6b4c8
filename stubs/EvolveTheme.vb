' Stand-in for the Evolve theme controls that the designer files use: the original theme library
' is outside code that no registry serves. It draws the dark skin of the borderless windows, moves
' them by their title band, and gives them a working control box and button. The properties that
' only the designer sets are kept and have no effect.

Public Class Bloom
End Class

Public Class EvolveThemeControl
    Inherits ContainerControl

    Private Const BandHeight As Integer = 32
    Private DragStart As Point

    Public Property BorderStyle As FormBorderStyle
    Public Property Colors As Bloom()
    Public Property Customization As String
    Public Property Image As Image
    Public Property Movable As Boolean
    Public Property NoRounding As Boolean
    Public Property Sizable As Boolean
    Public Property SmartBounds As Boolean
    Public Property StartPosition As FormStartPosition
    Public Property TransparencyKey As Color
    Public Property Transparent As Boolean

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        BackColor = Color.FromArgb(47, 47, 47)
        ForeColor = Color.White
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Using Band As New SolidBrush(Color.FromArgb(34, 34, 34)), Testo As New SolidBrush(ForeColor)
            e.Graphics.FillRectangle(Band, 0, 0, Width, BandHeight)
            e.Graphics.DrawString(If(FindForm()?.Text, Text), Font, Testo, 8, 8)
        End Using
        e.Graphics.DrawRectangle(Pens.DimGray, 0, 0, Width - 1, Height - 1)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        DragStart = e.Location
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If Movable AndAlso e.Button = MouseButtons.Left AndAlso DragStart.Y < BandHeight AndAlso FindForm() IsNot Nothing Then
            FindForm().Location += New Size(e.X - DragStart.X, e.Y - DragStart.Y)
        End If
    End Sub
End Class

Public Class EvolveControlBox
    Inherits Control

    Private Const ButtonWidth As Integer = 22

    Public Property Colors As Bloom()
    Public Property Customization As String
    Public Property Image As Image
    Public Property MaxButton As Boolean
    Public Property MinButton As Boolean
    Public Property NoRounding As Boolean
    Public Property Transparent As Boolean

    Public Sub New()
        BackColor = Color.FromArgb(34, 34, 34)
        ForeColor = Color.White
        Cursor = Cursors.Hand
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Using Testo As New SolidBrush(ForeColor)
            e.Graphics.DrawString("x", Font, Testo, Width - ButtonWidth + 6, 1)
            If MinButton Then e.Graphics.DrawString("_", Font, Testo, Width - 2 * ButtonWidth + 6, -2)
        End Using
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        If e.X >= Width - ButtonWidth Then
            FindForm().Close()
        ElseIf MinButton AndAlso e.X >= Width - 2 * ButtonWidth Then
            FindForm().WindowState = FormWindowState.Minimized
        End If
    End Sub
End Class

Public Class EvolveButton
    Inherits Button

    Public Property Colors As Bloom()
    Public Property Customization As String
    Public Property NoRounding As Boolean
    Public Property Transparent As Boolean

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        e.Graphics.Clear(Color.FromArgb(60, 60, 60))
        e.Graphics.DrawRectangle(Pens.DimGray, 0, 0, Width - 1, Height - 1)
        TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, Color.White, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub
End Class
