''' <summary>
''' Sets the label of the Form14 panel to the triangle angle-sum and exterior-angle rules.
''' </summary>
Public Class Form34
    Inherits Form14
    Public Sub New()
        Label1.Text = "三角形の内角の和は180°。" & vbCrLf & "外角は，となりにない2つの内角の和に等しい。"
    End Sub
End Class
