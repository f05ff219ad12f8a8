''' <summary>
''' Unlock dialog that requires both a name and a key, then passes them to sevLock_Register. On True
''' it shows a success message and closes; otherwise it warns and stays open for another attempt.
''' </summary>
Public Class FormRegistrieren

    Private Sub FormRegistrieren_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.strUNLOCKPROGRAM
        Label1.Text = My.Resources.strLICENSEOWNERNAME & ":"
        Label2.Text = My.Resources.strLICENSEOWNERKEY & ":"
        Button1.Text = My.Resources.strUNLOCK
        Button2.Text = My.Resources.strCANCEL
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Either field left blank stops here, before sevLock_Register is called.
        If TextBox1.Text = "" Or TextBox2.Text = "" Then
            MsgBox(My.Resources.strENTERNAMEKEY & "!", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If sevLock_Register(TextBox1.Text, TextBox2.Text) Then
            MsgBox(My.Resources.strKEYVALID & "!", MsgBoxStyle.Information, Me.Text)
            Close()
        Else
            MsgBox(My.Resources.strKEYINVALID & "!", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

End Class
