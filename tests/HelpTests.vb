''' <summary>Job 14: the help menu: help file, update check and info; the support mail of an unexpected error.</summary>
Public Class HelpTests
    Inherits FormTest

    <Fact>
    Sub HelpReportsTheMissingFileUpdateFailsAndInfoShowsTheVersion()
        Start()
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
        Try
            ' The UI language picks the help file name, so switching cultures changes the file
            ' named in the missing-file message.
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("de-DE")
            Form.HelpToolStripMenuItem.PerformClick()
            Assert.Equal(Res.strFILENOTFOUND & ": 'evdeRen.PlotManager.de.chm'!", LastMessage())
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en-US")
            Form.HelpToolStripMenuItem.PerformClick()
            Assert.Equal(Res.strFILENOTFOUND & ": 'evdeRen.PlotManager.en.chm'!", LastMessage())
        Finally
            ' Restored in Finally so a failed check does not leave later tests running in another
            ' culture.
            Threading.Thread.CurrentThread.CurrentUICulture = culture
        End Try

        Form.UpdateToolStripMenuItem.PerformClick()
        Assert.Equal(Res.strUPDATEFAILED & "!", LastMessage())

        Form.InfoToolStripMenuItem.PerformClick()
        Dim v As Diagnostics.FileVersionInfo = Diagnostics.FileVersionInfo.GetVersionInfo(GetType(Form1).Assembly.Location)
        ' The info text opens with the product name and the major.minor.build parts of the
        ' assembly's file version, then a line break.
        Assert.StartsWith("evdeRen PlotManager " & v.ProductMajorPart & "." & v.ProductMinorPart & "." & v.ProductBuildPart & vbNewLine, LastMessage())
    End Sub

    ''' <summary>The links handed to Process.Start while the patch below is in place.</summary>
    Private Shared ReadOnly Started As New List(Of String)

    ''' <summary>
    ''' As a Harmony prefix, returning False makes Harmony skip the original Start, so no process is
    ''' launched.
    ''' </summary>
    Private Shared Function CaptureStart(ByVal startInfo As Diagnostics.ProcessStartInfo) As Boolean
        Started.Add(startInfo.FileName)
        Return False ' Mono cannot shell-execute a mailto link here; the link is only recorded
    End Function

    <Fact>
    Sub UnexpectedErrorMailKeepsTheWholeErrorText()
        Start()
        ' Patched only after Start, so the form's own start-up calls run unpatched.
        Dim patcher As New HarmonyLib.Harmony("pmtest.mail")
        patcher.Patch(GetType(Diagnostics.Process).GetMethod("Start", {GetType(Diagnostics.ProcessStartInfo)}),
                      New HarmonyLib.HarmonyMethod(GetType(HelpTests).GetMethod("CaptureStart", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)))
        Try
            ' The text holds %, &, ? and a line break, each of which must be escaped for the link
            ' to split into exactly two fields.
            Application.OnThreadException(New InvalidOperationException("50% done & stopped?" & vbNewLine & "at line 2"))
            ' Pump runs the pending work so the error handler has built its link before the
            ' checks.
            Pump()
        Finally
            ' Unpatched in Finally so other tests get the real Process.Start.
            patcher.UnpatchAll("pmtest.mail")
        End Try
        Dim link As String = Started.Last()
        Assert.StartsWith("mailto:support@vendor.example?", link)
        ' An unescaped & in the error text would add a third field here and fail the next check.
        Dim fields() As String = link.Substring(link.IndexOf("?") + 1).Split("&"c)
        Assert.Equal({"subject", "body"}, fields.Select(Function(f) f.Split("="c)(0)))
        ' Substring(8) skips "subject=", and Substring(5) below skips "body=".
        Assert.StartsWith(Res.strSUPPORTREQUEST & " evdeRen PlotManager ", Uri.UnescapeDataString(fields(0).Substring(8)))
        Assert.StartsWith(Res.strUNEXPECTEDERROR & ": " & vbNewLine & "50% done & stopped?" & vbNewLine & "at line 2 :: ( ", Uri.UnescapeDataString(fields(1).Substring(5)))
    End Sub
End Class
