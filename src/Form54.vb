''' <summary>
''' Sets the label of the Form14 panel to the polygon interior-angle rules.
''' </summary>
Public Class Form54
    Inherits Form14
    Public Sub New()
        Label1.Text = "n角形の内角の和は180°×(n−2)。" & vbCrLf & "正n角形の1つの内角は180°×(n−2)÷n。"
    End Sub
End Class
