''' <summary>
''' Draws a regular polygon, with n picked from six values, and asks for one interior angle.
''' </summary>
Public Class Form51
    Inherits Form11
    Public Sub New()
        Text = "三角形，多角形"
    End Sub

    '正n角形の1つの内角 x = 180 × (n − 2) ÷ n
    Protected Overrides Function DrawProblem(g As Graphics, r As Rectangle) As Integer
        Dim n = {5, 6, 8, 9, 10, 12}(Rand.Next(6))
        Dim v = Fit(r, Enumerable.Range(0, n).Select(Function(k) P(PointF.Empty, 90 + (2 * k + 1) * 180 / n, 1)).ToArray())
        g.DrawPolygon(Pn, v)
        Mark(g, v(0), v(1), v(n - 1), "x")
        Say(g, "正" & n & "角形", New PointF(v.Average(Function(q) q.X), v.Average(Function(q) q.Y)))
        ' Every listed n divides 360, so 180 − 360/n is a whole number and the integer division
        ' loses nothing: n = 8 gives 135.
        Return 180 * (n - 2) \ n
    End Function
End Class
