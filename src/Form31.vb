''' <summary>
''' Draws a triangle with base AB from (0,0) to (1,0) and apex C, then asks for either the interior
''' angle at C or, chosen at random, its exterior angle.
''' </summary>
Public Class Form31
    Inherits Form11
    Public Sub New()
        Text = "三角形，多角形"
    End Sub

    '三角形 ABC で ∠A = a，∠B = b。x は内角 ∠C = 180 − a − b か，AC を延ばしてできる C の外角 = a + b。
    Protected Overrides Function DrawProblem(g As Graphics, r As Rectangle) As Integer
        ' b stays below 131 − a, so a + b is at most 130: a = 70 allows b up to 60.
        Dim a = Rand.Next(30, 76), b = Rand.Next(30, Math.Min(76, 131 - a)), ext = Rand.Next(2) = 1
        Dim ta = Math.Tan(a * Math.PI / 180), tb = Math.Tan(b * Math.PI / 180), h = ta * tb / (ta + tb)
        Dim c As New PointF(CSng(h / ta), CSng(-h))
        Dim v = Fit(r, New PointF(0, 0), New PointF(1, 0), c, P(c, -a, 0.4))
        g.DrawPolygon(Pn, {v(0), v(1), v(2)})
        Mark(g, v(0), v(2), v(1), a & "°")
        Mark(g, v(1), v(0), v(2), b & "°")
        If ext Then
            g.DrawLine(Pn, v(2), v(3))
            Mark(g, v(2), v(3), v(1), "x")
            Return a + b
        End If
        Mark(g, v(2), v(1), v(0), "x")
        Return 180 - a - b
    End Function
End Class
