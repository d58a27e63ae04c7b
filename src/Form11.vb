Imports System.Drawing.Drawing2D
Public Class Form11
    ' 問題の角を決める乱数（テストでは決まった値を返す Random に替える）
    Friend Rand As New Random()
    ''' <summary>
    ''' Answer of the problem now shown in PictureBox1. Only NewProblem sets it, so printing a sheet
    ''' with Button3 leaves the answer being checked unchanged.
    ''' </summary>
    Private x As Integer
    Protected Sc As Single '図の倍率（高さ300のとき1）
    ''' <summary>
    ''' Pn and Fnt are made anew by each Draw call for the scale of its rectangle, so the drawing
    ''' helpers must only run after Draw has set them.
    ''' </summary>
    Protected Pn As Pen
    Private Fnt As Font

    Private Sub Form11_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        NewProblem()
    End Sub

    '次の問題: 新しい問題を描き，答えと結果を消す
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        NewProblem()
    End Sub
    Private Sub NewProblem()
        ' The bitmap is sized to PictureBox1 at each call, and the new one replaces the shown
        ' image.
        Dim bmp As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Using g = Graphics.FromImage(bmp)
            x = Draw(g, New Rectangle(Point.Empty, bmp.Size))
        End Using
        PictureBox1.Image = bmp
        TextBox1.Text = ""
        Label2.Text = ""
    End Sub

    '答え合わせ: 空や数でない答えも不正解
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim v As Double
        ' TryParse fails on empty or non-numeric text, so that counts as wrong; "65.0" compares
        ' equal to an x of 65.
        If Double.TryParse(TextBox1.Text, v) AndAlso v = x Then
            Label2.Text = "正解"
        Else
            Label2.Text = "不正解　x = " & x & "°"
        End If
    End Sub

    '印刷: 新しい6問を2×3に並べた白い画像を Form12 に渡して表示する
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim s = Form12.PictureBox1.Size
        Dim bmp As New Bitmap(s.Width, s.Height)
        Using g = Graphics.FromImage(bmp)
            For i = 0 To 5
                ' Cell i sits in column i Mod 2 and row i \ 2, each cell half the width and a
                ' third of the height: i = 3 gives the corner (W/2, H/3).
                Dim r As New Rectangle((i Mod 2) * s.Width \ 2, (i \ 2) * s.Height \ 3, s.Width \ 2, s.Height \ 3)
                Draw(g, r)
                ' Drawn after Draw so the white fill does not cover it, and with the Fnt that Draw
                ' has just sized for this cell.
                g.DrawString("(" & i + 1 & ")", Fnt, Brushes.Black, r.Location)
            Next
        End Using
        Form12.PictureBox1.Image = bmp
        Form12.Show()
    End Sub

    '白く塗った r に1問を描き，x を返す
    Private Function Draw(g As Graphics, r As Rectangle) As Integer
        g.FillRectangle(Brushes.White, r)
        g.SmoothingMode = SmoothingMode.AntiAlias
        ' A 600-pixel-high area gives Sc = 2, a 4-pixel pen and a 32-pixel font.
        Sc = r.Height / 300.0F
        Pn = New Pen(Color.Black, 2 * Sc)
        Fnt = New Font(Font.FontFamily, 16 * Sc, GraphicsUnit.Pixel)
        ' DrawProblem is overridden per topic and relies on Pn, Fnt and Sc being set just above.
        Return DrawProblem(g, r)
    End Function

    '平行線 ℓ, m と1本の直線の8つの角のうち，1つ a を与え，別の1つを x とする。
    '交点ごとに右から時計回りの番号 k の角は，k が奇数なら直線と ℓ の角 t，偶数なら 180 − t なので，
    '番号の偶奇が同じ（対頂角，同位角，錯角）なら x = a，違えば x = 180 − a。
    Protected Overridable Function DrawProblem(g As Graphics, r As Rectangle) As Integer
        Dim a As Integer
        Do
            ' The upper bound of Next is exclusive, so a runs from 35 to 145. A value of 90 is
            ' drawn again because then a and 180 − a would be equal.
            a = Rand.Next(35, 146)
        Loop While a = 90
        Dim p1 = Rand.Next(8), p2 = Rand.Next(7)
        ' p2 is picked from the 7 numbers other than p1: p1 = 3 and a draw of 3 gives p2 = 4.
        If p2 >= p1 Then p2 += 1
        ' Example: a = 65 with p1 = 1 gives t = 65, while p1 = 4 would give t = 115.
        Dim t = If(p1 Mod 2 = 1, a, 180 - a)
        Dim o As New PointF(r.X + r.Width / 2.0F, r.Y + r.Height / 2.0F)
        ' d is chosen so that d·sin t = 0.2 × height, which puts ℓ and m 20% of the height above
        ' and below the centre. Height 300 with t = 45 gives d ≈ 84.9.
        Dim d = r.Height * 0.2 / Math.Sin(t * Math.PI / 180)
        ' Screen y grows downward, so c(0), in direction −t, is the upper crossing on ℓ, and c(1)
        ' is the lower one on m.
        Dim c() = {P(o, -t, d), P(o, 180 - t, d)}
        Parallel(g, New PointF(r.X + r.Width * 0.1F, c(0).Y), New PointF(r.Right - r.Width * 0.1F, c(0).Y),
                 New PointF(r.X + r.Width * 0.1F, c(1).Y), New PointF(r.Right - r.Width * 0.1F, c(1).Y))
        g.DrawLine(Pn, P(o, -t, d * 1.6), P(o, 180 - t, d * 1.6))
        For Each k In {p1, p2}
            ' k \ 4 picks the crossing and j = k Mod 4 the corner. s is the direction of the
            ' corner's first side (0, 180 − t, 180 or 360 − t), and the sweep is t for odd j and
            ' 180 − t for even j. With t = 65 and k = 5, the arc is on m, starting at 115° and
            ' sweeping 65°.
            Dim j = k Mod 4, v = c(k \ 4), s = (j \ 2) * 180 + (j Mod 2) * (180 - t)
            ' Points at distance 1 only give Mark the directions of the two sides.
            Mark(g, v, P(v, s, 1), P(v, s + If(j Mod 2 = 1, t, 180 - t), 1), If(k = p1, a & "°", "x"))
        Next
        Return If(p1 Mod 2 = p2 Mod 2, a, 180 - a)
    End Function

    '平行線 ℓ（a から b）と m（c から d）を名前をつけて引く
    Protected Sub Parallel(g As Graphics, a As PointF, b As PointF, c As PointF, d As PointF)
        g.DrawLine(Pn, a, b)
        g.DrawLine(Pn, c, d)
        Say(g, "ℓ", P(a, 180, 12 * Sc))
        Say(g, "m", P(c, 180, 12 * Sc))
    End Sub

    'o から画面上の向き deg（度，時計回り）に len 進んだ点
    Protected Function P(o As PointF, deg As Double, len As Double) As PointF
        Dim t = deg * Math.PI / 180
        ' Positive deg turns clockwise because screen y points down: P(o, 90, 10) is 10 pixels
        ' below o.
        Return New PointF(CSng(o.X + len * Math.Cos(t)), CSng(o.Y + len * Math.Sin(t)))
    End Function

    'o から a への向き（度）
    Protected Function Dir(o As PointF, a As PointF) As Double
        ' The result lies between −180 and 180; Mark brings differences into the range 0–360.
        Return Math.Atan2(a.Y - o.Y, a.X - o.X) * 180 / Math.PI
    End Function

    '頂点 v で，v→a から時計回りに v→b までの角に弧を描き，角の内側に s を書く
    Protected Sub Mark(g As Graphics, v As PointF, a As PointF, b As PointF, s As String)
        ' Example: d = 170 and Dir(v, b) = −170 give sw = (−340 + 360) Mod 360 = 20.
        Dim d = Dir(v, a), sw = (Dir(v, b) - d + 360) Mod 360
        g.DrawArc(Pens.Black, v.X - 15 * Sc, v.Y - 15 * Sc, 30 * Sc, 30 * Sc, CSng(d), CSng(sw))
        ' The label sits on the bisector and is pushed further out for narrow angles: sw = 20
        ' gives a distance of 70·Sc, and sw = 100 gives 30·Sc.
        Say(g, s, P(v, d + sw / 2, (20 + 1000 / sw) * Sc))
    End Sub

    '文字 s を c を中心に書く
    Protected Sub Say(g As Graphics, s As String, c As PointF)
        Dim z = g.MeasureString(s, Fnt)
        g.DrawString(s, Fnt, Brushes.Black, c.X - z.Width / 2, c.Y - z.Height / 2)
    End Sub

    '点 pts を形を変えずに拡大・移動して r の中央に収める
    Protected Function Fit(r As Rectangle, ParamArray pts() As PointF) As PointF()
        Dim x0 = pts.Min(Function(q) q.X), x1 = pts.Max(Function(q) q.X)
        Dim y0 = pts.Min(Function(q) q.Y), y1 = pts.Max(Function(q) q.Y)
        ' The 60% margin is kept on the tighter axis. If all points share one X, that ratio is
        ' infinite and Min takes the Y one. Points spanning 1 wide and 0.5 high in a 300×300 cell
        ' give k = 180.
        Dim k = Math.Min(r.Width * 0.6 / (x1 - x0), r.Height * 0.6 / (y1 - y0))
        Return pts.Select(Function(q) New PointF(CSng(r.X + r.Width / 2 + (q.X - (x0 + x1) / 2) * k),
                                                 CSng(r.Y + r.Height / 2 + (q.Y - (y0 + y1) / 2) * k))).ToArray()
    End Function
End Class
