Imports System.Drawing.Printing
Imports System.Reflection
Imports Xunit
Imports 対頂角

Public Class ProgramTests
    '決まった値を順に返す Random
    Private Class Script
        Inherits Random
        Private ReadOnly Values As Queue(Of Integer)
        Public Sub New(values() As Integer)
            Me.Values = New Queue(Of Integer)(values)
        End Sub
        ''' <summary>
        ''' Both overloads ignore their bounds and hand out the queued values in order. The values
        ''' must therefore follow the order of the Rand calls in DrawProblem, and an empty queue
        ''' makes Dequeue throw.
        ''' </summary>
        Public Overrides Function [Next](minValue As Integer, maxValue As Integer) As Integer
            Return Values.Dequeue()
        End Function
        Public Overrides Function [Next](maxValue As Integer) As Integer
            Return Values.Dequeue()
        End Function
    End Class

    ''' <summary>
    ''' Reaches the protected and private instance members that the tests invoke through reflection.
    ''' </summary>
    Private Const Hidden = BindingFlags.NonPublic Or BindingFlags.Instance

    'プログラムと同じく既定のインスタンスのランチャーを表示する
    Private Shared Function Launcher() As Form1
        ' Uses the My.Forms default instance, so the forms the launcher opens are the same ones
        ' the program itself would show.
        Dim f = 対頂角.My.MyProject.Forms.Form1
        f.Show()
        Return f
    End Function

    '最後に開いた t の窓
    Private Shared Function Opened(t As Type) As Form
        ' Last throws when no window of that type is open.
        Return Application.OpenForms.Cast(Of Form)().Last(Function(f) f.GetType() Is t)
    End Function

    'act の間に出たモーダルのダイアログを順に texts のボタンで閉じ（余分なものはそのまま閉じ），出たものを返す
    Private Shared Function Answered(act As Action, ParamArray texts() As String) As List(Of Form)
        Dim seen As New List(Of Form)
        ' A Windows Forms timer ticks on the UI thread, and a modal dialog's own message loop
        ' keeps it ticking. This lets the handler press buttons on dialogs that act has opened and
        ' is still waiting on.
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                       If Not f.Modal OrElse seen.Contains(f) Then Continue For
                                       seen.Add(f)
                                       ' A dialog beyond the given texts is closed unanswered;
                                       ' First throws if a wanted button text is absent.
                                       If seen.Count > texts.Length Then f.Close() : Continue For
                                       f.Controls.OfType(Of Button)().First(Function(b) b.Text = texts(seen.Count - 1)).PerformClick()
                                   Next
                               End Sub
            t.Start()
            act()
        End Using
        Return seen
    End Function

    <Theory>
    <InlineData("Button1", GetType(Form11), "対頂角，平行線1")>
    <InlineData("Button2", GetType(Form21), "平行線2")>
    <InlineData("Button3", GetType(Form31), "三角形，多角形")>
    <InlineData("Button4", GetType(Form41), "二等辺三角形 正三角形 平行四辺形")>
    <InlineData("Button5", GetType(Form51), "三角形，多角形")>
    Public Sub ButtonOpensExerciseThatJudgesAnswers(button As String, window As Type, title As String)
        CType(Launcher().Controls(button), Button).PerformClick()
        Dim f = CType(Opened(window), Form11)
        Assert.True(f.Visible)
        Assert.Equal(title, f.Text)
        f.TextBox1.Text = ""
        f.Button1.PerformClick()
        Assert.StartsWith("不正解　x = ", f.Label2.Text)
        f.TextBox1.Text = f.Label2.Text.Split("="c)(1).Trim(" "c, "°"c)
        f.Button1.PerformClick()
        Assert.Equal("正解", f.Label2.Text)
    End Sub

    '次の問題を決まった角で描き，規則どおりの x を正解とする
    <Theory>
    <InlineData(GetType(Form11), 65, 65, 1, 4)>
    <InlineData(GetType(Form11), 115, 65, 1, 1)>
    <InlineData(GetType(Form21), 75, 40, 35)>
    <InlineData(GetType(Form31), 70, 50, 60, 0)>
    <InlineData(GetType(Form31), 110, 50, 60, 1)>
    <InlineData(GetType(Form41), 70, 0, 20)>
    <InlineData(GetType(Form41), 60, 1)>
    <InlineData(GetType(Form41), 110, 2, 70)>
    <InlineData(GetType(Form51), 135, 2)>
    Public Sub TopicRuleGivesX(window As Type, x As Integer, ParamArray values() As Integer)
        Using f = CType(Activator.CreateInstance(window), Form11)
            f.Show()
            ' Set after Show because Load has already drawn with the real Random; Button2 then
            ' draws with the script. For Form11 with 65, 1, 4, p2 becomes 5, both numbers are odd,
            ' and so x = 65.
            f.Rand = New Script(values)
            f.Button2.PerformClick()
            f.TextBox1.Text = x.ToString()
            f.Button1.PerformClick()
            Assert.Equal("正解", f.Label2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PrintGivesForm12ASheetOfItsPictureSize()
        Launcher().Button1.PerformClick()
        CType(Opened(GetType(Form11)), Form11).Button3.PerformClick()
        Dim sheet = CType(Opened(GetType(Form12)), Form12)
        Assert.True(sheet.Visible)
        Assert.Equal(sheet.PictureBox1.Size, sheet.PictureBox1.Image.Size)
    End Sub

    <Fact>
    Public Sub HoverShowsPreviewBesideLauncherAndLeaveHidesIt()
        Dim l = Launcher()
        Dim previews = {GetType(Form14), GetType(Form24), GetType(Form34), GetType(Form44), GetType(Form54)}
        For i = 0 To 4
            Dim b = l.Controls("Button" & i + 1)
            ' Calls the protected OnMouseMove through reflection, as if the pointer had moved over
            ' the button.
            GetType(Control).GetMethod("OnMouseMove", Hidden).Invoke(b, {New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0)})
            Dim p = Opened(previews(i))
            Assert.True(p.Visible)
            ' Form14 places itself at the launcher's right edge, so the two windows must not
            ' overlap.
            Assert.False(p.Bounds.IntersectsWith(l.Bounds))
            GetType(Control).GetMethod("OnMouseLeave", Hidden).Invoke(b, {EventArgs.Empty})
            Assert.False(p.Visible)
        Next
    End Sub

    <Fact>
    Public Sub PrintedPageHasPictureFillingMarginsOnOnePage()
        Using f As New Form12(), page As New Bitmap(850, 1100), g = Graphics.FromImage(page), pic As New Bitmap(100, 100)
            Using pg = Graphics.FromImage(pic)
                pg.Clear(Color.Red)
            End Using
            g.Clear(Color.White)
            f.PictureBox1.Image = pic
            ' The margins cover x from 150 to 700 and y from 150 to 950. HasMorePages starts as
            ' True so that the assertion shows the handler cleared it.
            Dim e As New PrintPageEventArgs(g, New Rectangle(150, 150, 550, 800), New Rectangle(0, 0, 850, 1100), Nothing) With {.HasMorePages = True}
            GetType(Form12).GetMethod("pd_PrintPage", Hidden).Invoke(f, {Nothing, e})
            Assert.False(e.HasMorePages)
            ' Points 10 pixels inside the margin corners must be red, and points 5 pixels outside
            ' must stay white.
            Assert.Equal(Color.Red.ToArgb(), page.GetPixel(160, 160).ToArgb())
            Assert.Equal(Color.Red.ToArgb(), page.GetPixel(690, 940).ToArgb())
            Assert.Equal(Color.White.ToArgb(), page.GetPixel(145, 145).ToArgb())
            Assert.Equal(Color.White.ToArgb(), page.GetPixel(705, 955).ToArgb())
            '画像がないときは白紙の1ページ
            f.PictureBox1.Image = Nothing
            e.HasMorePages = True
            GetType(Form12).GetMethod("pd_PrintPage", Hidden).Invoke(f, {Nothing, e})
            Assert.False(e.HasMorePages)
        End Using
    End Sub

    'クリップボードにある形式（別のプログラム xclip に聞く）
    Private Shared Function Targets() As String
        Dim p = Process.Start(New ProcessStartInfo("xclip", "-selection clipboard -t TARGETS -o") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The output is read asynchronously, while DoEvents keeps this process handling its
        ' messages until xclip exits.
        Dim out = p.StandardOutput.ReadToEndAsync()
        Do Until p.HasExited
            Application.DoEvents()
        Loop
        Return out.Result
    End Function

    <Fact>
    Public Sub ClickCopiesPictureOnYesAndNothingOnNo()
        Using f As New Form12()
            f.PictureBox1.Image = New Bitmap(20, 20)
            f.Show()
            ' Text is set first, so a later BITMAP target can only come from the click.
            Clipboard.SetText("none")
            Dim click As Action = Sub() GetType(Control).GetMethod("OnMouseClick", Hidden).Invoke(f.PictureBox1, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
            Assert.Single(Answered(click, "No"))
            Assert.DoesNotContain("BITMAP", Targets())
            ' Yes answers the question and OK closes the following message box, so two dialogs
            ' appear and seen(1) is the message.
            Dim seen = Answered(click, "Yes", "OK")
            Assert.Equal(2, seen.Count)
            Assert.Equal("クリックボードにコピーしました。", seen(1).GetType().GetField("msgbox_text", Hidden).GetValue(seen(1)))
            Assert.Contains("BITMAP", Targets())
        End Using
    End Sub
End Class
