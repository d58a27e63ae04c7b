''' <summary>
''' Sets the label of the Form14 panel to the rule for a zig-zag between parallels.
''' </summary>
Public Class Form24
    Inherits Form14
    Public Sub New()
        Label1.Text = "平行線の間の折れ線の角は，" & vbCrLf & "平行線とつくる2つの錯角の和に等しい。"
    End Sub
End Class
