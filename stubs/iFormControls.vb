' Stand-in for the iFormControls panel library, which no registry serves: only the members that
' shezhi.Designer.vb sets. Its real work is the painting the settings dialog's look rests on.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Namespace iFormControls

    <Flags()> Public Enum Corner
        TopLeft = 1
        TopRight = 2
        BottomLeft = 4
        BottomRight = 8
    End Enum

    Public Enum ImagePosition
        BottomRight
    End Enum

    Public Class iFormAlphaColor
        Public Property Alpha As Integer = 255
        Public Property Color As Color
        Public Property Parent As iFormPanel
    End Class

    Public Class iFormPanel
        Inherits Panel

        Public ReadOnly Property Colors As New List(Of iFormAlphaColor)
        Public Property Border As Boolean
        Public Property BorderColor As Color
        Public Property ContentPadding As Padding
        Public Property CornerRadius As Integer
        Public Property Corners As Corner
        Public Property Gradient As Boolean
        Public Property GradientMode As LinearGradientMode
        Public Property GradientOffset As Single
        Public Property GradientSize As Size
        Public Property GradientWrapMode As WrapMode
        Public Property Grayscale As Boolean
        Public Property Image As Image
        Public Property ImageAlpha As Integer = 255
        Public Property ImagePadding As Padding
        Public Property ImagePosition As ImagePosition
        Public Property ImageSize As Size
        Public Property Rounded As Boolean

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics, bounds As New Rectangle(0, 0, Width - 1, Height - 1)
            g.SmoothingMode = SmoothingMode.AntiAlias
            Using outline = OutlineOf(bounds)
                If Gradient AndAlso Colors.Count > 1 AndAlso bounds.Width > 0 AndAlso bounds.Height > 0 Then
                    Using brush As New LinearGradientBrush(bounds, Color.Empty, Color.Empty, GradientMode)
                        brush.InterpolationColors = New ColorBlend() With {
                            .Colors = Colors.Select(Function(c) Color.FromArgb(c.Alpha, c.Color)).ToArray(),
                            .Positions = Enumerable.Range(0, Colors.Count).Select(Function(i) CSng(i / (Colors.Count - 1))).ToArray()}
                        g.FillPath(brush, outline)
                    End Using
                End If
                If Border Then
                    Using pen As New Pen(BorderColor)
                        g.DrawPath(pen, outline)
                    End Using
                End If
            End Using
            If Image IsNot Nothing Then
                Dim place As New Rectangle(Width - ImagePadding.Right - ImageSize.Width, Height - ImagePadding.Bottom - ImageSize.Height, ImageSize.Width, ImageSize.Height)
                Using faded As New ImageAttributes()
                    faded.SetColorMatrix(New ColorMatrix() With {.Matrix33 = CSng(ImageAlpha / 255)})
                    g.DrawImage(Image, place, 0, 0, Image.Width, Image.Height, GraphicsUnit.Pixel, faded)
                End Using
            End If
        End Sub

        Private Function OutlineOf(ByVal r As Rectangle) As GraphicsPath
            Dim outline As New GraphicsPath(), d = Math.Max(1, CornerRadius * 2)
            Dim isRound = Function(c As Corner) Rounded AndAlso CornerRadius > 0 AndAlso (Corners And c) = c
            If isRound(Corner.TopLeft) Then outline.AddArc(r.X, r.Y, d, d, 180, 90) Else outline.AddLine(r.X, r.Y, r.X, r.Y)
            If isRound(Corner.TopRight) Then outline.AddArc(r.Right - d, r.Y, d, d, 270, 90) Else outline.AddLine(r.Right, r.Y, r.Right, r.Y)
            If isRound(Corner.BottomRight) Then outline.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90) Else outline.AddLine(r.Right, r.Bottom, r.Right, r.Bottom)
            If isRound(Corner.BottomLeft) Then outline.AddArc(r.X, r.Bottom - d, d, d, 90, 90) Else outline.AddLine(r.X, r.Bottom, r.X, r.Bottom)
            outline.CloseFigure()
            Return outline
        End Function
    End Class

End Namespace
