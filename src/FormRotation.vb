Public Class FormRotation

    Private Sub FormRotation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.strROTATION
        Label1.Text = My.Resources.strROTATION & " (°)"
        Button1.Text = My.Resources.strOK
        Button2.Text = My.Resources.strCANCEL
        NumericUpDown1.Value = Form1.AxScviewer2.Rotation
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Form1 updates its toolbar and rotation marks from the viewer after the dialog closes.
        Form1.AxScviewer2.Rotation = NumericUpDown1.Value
    End Sub

End Class
