''' <summary>Job 14: the help menu: help file, update check and info.</summary>
Public Class HelpTests
    Inherits FormTest

    <Fact>
    Sub HelpReportsTheMissingFileUpdateFailsAndInfoShowsTheVersion()
        Start()
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
        Try
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("de-DE")
            Form.HelpToolStripMenuItem.PerformClick()
            Assert.Equal(Res.strFILENOTFOUND & ": 'evdeRen.PlotManager.de.chm'!", LastMessage())
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en-US")
            Form.HelpToolStripMenuItem.PerformClick()
            Assert.Equal(Res.strFILENOTFOUND & ": 'evdeRen.PlotManager.en.chm'!", LastMessage())
        Finally
            Threading.Thread.CurrentThread.CurrentUICulture = culture
        End Try

        Form.UpdateToolStripMenuItem.PerformClick()
        Assert.Equal(Res.strUPDATEFAILED & "!", LastMessage())

        Form.InfoToolStripMenuItem.PerformClick()
        Dim v As Diagnostics.FileVersionInfo = Diagnostics.FileVersionInfo.GetVersionInfo(GetType(Form1).Assembly.Location)
        Assert.StartsWith("evdeRen PlotManager " & v.ProductMajorPart & "." & v.ProductMinorPart & "." & v.ProductBuildPart & vbNewLine, LastMessage())
    End Sub
End Class
