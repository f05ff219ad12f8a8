''' <summary>Job 1: the licence check refuses; the program's own start goes through it.</summary>
Public Class LicenceTests
    Inherits FormTest

    <Fact>
    Sub StartIsRefusedWithTheExpiredPrompt()
        Dim exits As Integer = 0
        ' Counts only closes requested through Application.Exit, so a close for any other reason
        ' leaves the count unchanged.
        AddHandler norvoRia.My.MyProject.Forms.Form1.FormClosing,
            Sub(s As Object, e As FormClosingEventArgs) If e.CloseReason = CloseReason.ApplicationExitCall Then exits += 1
        Start()
        Assert.Contains(Messages, Function(m) m.StartsWith(Res.strEXPIRED))
        Assert.Equal(2, exits) ' the DLL check, then the prompt answered No
    End Sub

    <Fact>
    Sub RegistrationRefusesAnEmptyAndAMadeUpKey()
        Dim seen As New List(Of String)
        ' Answers are taken in queue order by the dialogs the start shows: first the expired
        ' prompt, then the registration form.
        Answers.Enqueue(DialogResult.Yes) ' the expired prompt: unlock
        Answers.Enqueue(New Action(Of Form)(
            Sub(d As Form)
                Dim r As FormRegistrieren = DirectCast(d, FormRegistrieren)
                ' A name with no key gives the first refusal; the made-up key below gives the
                ' second, and Button2 then leaves the form.
                r.TextBox1.Text = "Somebody"
                r.Button1.PerformClick()
                seen.Add(LastMessage())
                r.TextBox2.Text = "ABCD-1234-EFGH"
                r.Button1.PerformClick()
                seen.Add(LastMessage())
                r.Button2.PerformClick()
            End Sub))
        Start()
        Assert.Equal({Res.strENTERNAMEKEY & "!", Res.strKEYINVALID & "!"}, seen)
    End Sub
End Class
