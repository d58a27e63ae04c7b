''' <summary>
''' Sets the label of the Form14 panel to the isosceles, equilateral and parallelogram rules.
''' </summary>
Public Class Form44
    Inherits Form14
    Public Sub New()
        Label1.Text = "二等辺三角形の底角は等しい。" & vbCrLf & "正三角形の角は60°。" & vbCrLf & "平行四辺形のとなり合う角の和は180°。"
    End Sub
End Class
