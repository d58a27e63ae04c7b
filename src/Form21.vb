Public Class Form21
    Inherits Form11
    Public Sub New()
        Text = "平行線2"
    End Sub

    'ℓ // m の間の点 P を ℓ 上の A，m 上の B と結ぶ。∠A = a，∠B = b（ℓ, m の右側とつくる角）。x = ∠APB は2つの錯角の和 a + b。
    Protected Overrides Function DrawProblem(g As Graphics, r As Rectangle) As Integer
        Dim a = Rand.Next(25, 66), b = Rand.Next(25, 66)
        Dim off = 1 / (Math.Tan(a * Math.PI / 180) + Math.Tan(b * Math.PI / 180))
        Dim v = Fit(r, New PointF(0, 0), New PointF(0, 1), P(New PointF(0, 0), a, off / Math.Cos(a * Math.PI / 180)),
                    New PointF(CSng(-off), 0), New PointF(CSng(2 * off), 0), New PointF(CSng(-off), 1), New PointF(CSng(2 * off), 1))
        Parallel(g, v(3), v(4), v(5), v(6))
        g.DrawLines(Pn, {v(0), v(2), v(1)})
        Mark(g, v(0), v(4), v(2), a & "°")
        Mark(g, v(1), v(2), v(6), b & "°")
        Mark(g, v(2), v(1), v(0), "x")
        Return a + b
    End Function
End Class
