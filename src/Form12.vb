' Prints PictureBox1's image on a single page and lets the user copy that image to the clipboard
' by clicking it. Button1_Click builds a PrintDocument, wires pd_PrintPage to it and hands it to
' both the print and page setup dialogs. Printing starts only when both dialogs return OK, and
' Print then raises PrintPage.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.Cursors
Imports System.Security.Permissions
Imports System.Drawing.Printing
Public Class Form12
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim pd As New PrintDocument() 'プリンタの作成
        AddHandler pd.PrintPage, AddressOf pd_PrintPage  'PrintPageイベントハンドラの追加
        Dim PrintDialog As New PrintDialog() '印刷を指示するダイアログボックスの作成
        PrintDialog.Document = pd '印刷指示するプリンタを指定
        Dim PageSetupDialog As New PageSetupDialog() '余白を指定するダイアログボックスの作成
        PageSetupDialog.Document = pd '余白を指定するプリンタを指定
        ' Margins are in hundredths of an inch, so 150 gives 1.5 inch margins on each side. They
        ' are set before the page setup dialog opens, so it shows them as its starting values.
        PageSetupDialog.PageSettings.Margins.Top = 150 '上
        PageSetupDialog.PageSettings.Margins.Bottom = 150 '下
        PageSetupDialog.PageSettings.Margins.Right = 150 '右
        PageSetupDialog.PageSettings.Margins.Left = 150 '左
        If PrintDialog.ShowDialog() = DialogResult.OK Then
            '印刷を指示するダイアログボックスを表示する
            'OKがクリックされたとき
            If PageSetupDialog.ShowDialog() = DialogResult.OK Then
                '余白を指定するダイアログボックスを表示する
                'OKがクリックされたとき
                pd.Print() ' PrintPageイベントハンドラが呼びだされる
            End If
        End If
    End Sub
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        '印刷に登録する図形の発行
        'ここではPictureBox1の画像を印刷する
        Dim rectDest As Rectangle = e.MarginBounds
        ' The rectangle overload stretches the image to fill the area inside the margins, without
        ' keeping its aspect ratio.
        If Not PictureBox1.Image Is Nothing Then e.Graphics.DrawImage(PictureBox1.Image, rectDest)
        ' With no further pages, PrintPage runs only once.
        e.HasMorePages = False 'ページは１枚
    End Sub

    Private Sub PictureBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseClick
        Dim result As DialogResult
        result = MessageBox.Show("クリックボードにコピーしますか？",
            "",
            MessageBoxButtons.YesNo,
            MessageBoxIcon.Asterisk)

        '何が選択されたか調べる
        If result = DialogResult.Yes Then

            With PictureBox1
                ' With no image, nothing is copied and no confirmation appears.
                If Not .Image Is Nothing Then
                    'クリップボードにコピー
                    Clipboard.SetDataObject(.Image, True)
                    MessageBox.Show("クリックボードにコピーしました。")
                End If
            End With
        End If
    End Sub
End Class
