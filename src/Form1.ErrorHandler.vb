Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'this event handler deals with unexpected errors
    Private Sub GeneralErrorHandler(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        Dim strError As String = My.Resources.strUNEXPECTEDERROR & ": " & vbNewLine & e.Exception.Message
        MsgBox(strError & vbNewLine & vbNewLine & My.Resources.strCONTACTSUPPORT & "!", MsgBoxStyle.Critical, Me.Text)
        ' The body carries the same error text plus user, OS and viewer version; a field still
        ' Nothing joins in as an empty string, since & treats Nothing that way. Subject and body
        ' are percent-encoded, so an &, ?, % or line break in them stays part of the text.
        Call System.Diagnostics.Process.Start("mailto:support@vendor.example?subject=" & Uri.EscapeDataString(My.Resources.strSUPPORTREQUEST & " evdeRen PlotManager " & Version) & "&body=" & Uri.EscapeDataString(strError & " :: ( " & USERNAME & ", " & Environment.OSVersion.ToString & ", Viewer " & ViewerVersion & " )"))
    End Sub

    Private Sub NUD_GotFocusSelection(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDown1.GotFocus, _
        NumericUpDown2.GotFocus, NumericUpDown3.GotFocus, NumericUpDown4.GotFocus
        ' DirectCast throws for any other sender type, so only NumericUpDown controls may be wired
        ' to this handler.
        Dim myBox As NumericUpDown = DirectCast(sender, NumericUpDown)
        ' Selects as many characters as Value's own string has, for example 3 for 125, so typing
        ' replaces the number.
        myBox.Select(0, myBox.Value.ToString.Length)
    End Sub

    ''' <summary>
    ''' A mouse click moves the caret and drops the selection made on focus, so the whole value is
    ''' selected again here.
    ''' </summary>
    Private Sub NUD_MouseClickSelection(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NumericUpDown1.MouseClick, _
        NumericUpDown2.MouseClick, NumericUpDown3.MouseClick, NumericUpDown4.MouseClick
        Dim myBox As NumericUpDown = DirectCast(sender, NumericUpDown)
        myBox.Select(0, myBox.Value.ToString.Length)
    End Sub

    ''' <summary>
    ''' Returned as a fixed string; the viewer's licence check relies on it.
    ''' </summary>
    Public Function GetLicKey() As String
        Return "YOUR-LICENSE-KEY"
    End Function

    Public Function GetVerifyKey() As String
        Return "YOUR-VERIFY-KEY"
    End Function

End Class
