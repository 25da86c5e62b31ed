' Paints a circular progress gauge on each Paint event. It draws a ring whose coloured arc grows
' clockwise from the top with Value, then a light-grey arc for the rest, then the number centred
' inside. The public fields set the arc colour, the text colour, the pen width and whether a
' percent sign follows the number.
Imports System.Drawing.Drawing2D

Public Class ctrlProgressCircle
    Public Value As Integer = 10
    Public Color As Color = Color.LightSeaGreen
    Public ColorFont As Color = Color.Black
    Public Weight As Integer = 3
    Public isShowPercent As Boolean = True

    Private Sub ctrlProgressCircle_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' Both sides of the square come from Width with a 5-pixel inset, so Height is ignored: a
        ' 100-wide control gets a 90 by 90 ring at (5,5).
        DrawProgress(e.Graphics, New Rectangle(5, 5, Width - 10, Width - 10), Value)
    End Sub

    Private Sub DrawProgress(g As Graphics, rect As Rectangle, percentage As Single)
        ' Maps 0 to 100 onto degrees; 25 gives 90, and more than 100 fills the ring.
        Dim sweepAngle As Single = 3.6 * Math.Min(percentage, 100)
        Dim endAngle As Single = 360 - sweepAngle
        Using str1 As New Pen(Color, Weight),
                str2 As New Pen(Color.LightGray, Weight)

            g.SmoothingMode = SmoothingMode.AntiAlias
            g.DrawArc(str1, rect, -90, sweepAngle)
            ' The grey arc starts where the coloured one ends, so the two close the circle; at 25
            ' it starts at 0 and sweeps 270.
            g.DrawArc(str2, rect, sweepAngle - 90, endAngle)
        End Using

        Using f As New Font(Font.FontFamily, 14, FontStyle.Bold)
            ' The label shows the value without clamping, so 150 prints 150% over a ring that is
            ' only full.
            Dim str As String = percentage.ToString() + IIf(isShowPercent, "%", "")
            Dim strSize As SizeF = g.MeasureString(str, f)
            Dim point As New Point((rect.Left + rect.Width / 2) - strSize.Width / 2,
                                (rect.Top + rect.Height / 2) - strSize.Height / 2)

            Using brush As New SolidBrush(ColorFont)
                g.DrawString(str, f, brush, point)
            End Using
        End Using
    End Sub

End Class
