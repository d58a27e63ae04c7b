''' <summary>
''' Picks one of three figures at random by kind: an isosceles triangle (0), an equilateral triangle
''' (1) or a parallelogram (2). Each is fitted into the cell by Fit, and the function returns the
''' marked angle x.
''' </summary>
Public Class Form41
    Inherits Form11
    Public Sub New()
        Text = "二等辺三角形 正三角形 平行四辺形"
    End Sub

    '二等辺三角形（頂角 a，x は底角 = (180 − a) ÷ 2），正三角形（x = 60），
    '平行四辺形 ABCD（∠A = a，x はとなりの ∠B = 180 − a）のどれか。
    Protected Overrides Function DrawProblem(g As Graphics, r As Rectangle) As Integer
        Dim kind = Rand.Next(3)
        Dim o As New PointF(0, 0)
        If kind = 2 Then
            Dim a = Rand.Next(40, 141), b As New PointF(1.4, 0)
            ' The sides are 1.4 long along AB and 1 long along AD, with AD leaning at −a.
            Dim v = Fit(r, o, b, P(b, -a, 1), P(o, -a, 1))
            g.DrawPolygon(Pn, v)
            Mark(g, v(0), v(3), v(1), a & "°")
            Mark(g, v(1), v(0), v(2), "x")
            Return 180 - a
        End If
        ' t is even, from 30 to 120, so (180 − t) \ 2 is exact: t = 40 gives 70.
        Dim t = If(kind = 1, 60, Rand.Next(15, 61) * 2)
        Dim w = Fit(r, P(o, 90 + t / 2, 1), P(o, 90 - t / 2, 1), o) '底辺の左，右，頂点
        g.DrawPolygon(Pn, w)
        Tick(g, w(2), w(0))
        Tick(g, w(2), w(1))
        If kind = 1 Then Tick(g, w(0), w(1)) Else Mark(g, w(2), w(1), w(0), t & "°")
        Mark(g, w(1), w(0), w(2), "x")
        Return (180 - t) \ 2
    End Function

    '辺 ab の中点に等しい辺の印をつける
    Private Sub Tick(g As Graphics, a As PointF, b As PointF)
        Dim m As New PointF((a.X + b.X) / 2, (a.Y + b.Y) / 2)
        g.DrawLine(Pn, P(m, Dir(a, b) + 90, 7 * Sc), P(m, Dir(a, b) - 90, 7 * Sc))
    End Sub
End Class
