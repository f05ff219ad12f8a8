''' <summary>Jobs 7 and 8: the command line (run only in runs of their own by run.sh, which gives the line).</summary>
Public MustInherit Class CommandLineTest
    Inherits FormTest

    ''' <summary>The plot file the command line names (its first word, backslashed), written as a
    ''' one-page A1 plot; returns its path.</summary>
    Protected Function WriteNamedPlot() As String
        Dim file As String = Command().Split(" "c)(0).Replace(Chr(34), "").Replace("\", "/")
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Return WritePlot(file, A1Page)
    End Function

    Protected Shared Function FilesUnder(ByVal folder As String) As String()
        Return Directory.GetFiles(folder, "*", SearchOption.AllDirectories).OrderBy(Function(p) p).ToArray
    End Function
End Class

''' <summary>Job 7: a.plt /e(png,bmp) /f /n writes each format into its folder, with the defaults.</summary>
Public Class CommandLineConverterTests
    Inherits CommandLineTest

    <Fact>
    Sub WritesEachFormatIntoItsFolderAt300DpiScale1()
        Dim folder As String = Path.GetDirectoryName(WriteNamedPlot())
        Start()
        Assert.True(Form.IsDisposed OrElse Not Form.Visible)
        Assert.DoesNotContain(Res.strPLOTCONVERTER & ": " & Res.strCOMPLETED & "!", Messages) ' /n
        For Each c In {Tuple.Create("png/a.png", Imaging.ImageFormat.Png), Tuple.Create("bmp/a.bmp", Imaging.ImageFormat.Bmp)}
            Using img As Image = Image.FromFile(Path.Combine(folder, c.Item1))
                Assert.Equal(c.Item2.Guid, img.RawFormat.Guid)
                ' 210 x 297 mm at 300 dpi
                Assert.Equal(New Size(2480, 3508), img.Size)
            End Using
        Next
    End Sub
End Class

''' <summary>Job 7: a command line the converter refuses (format, brackets, switch ranges) is reported and writes nothing.</summary>
Public Class CommandLineErrorTests
    Inherits CommandLineTest

    <Fact>
    Sub RefusedLineIsReportedAndWritesNothing()
        Dim folder As String = Path.GetDirectoryName(WriteNamedPlot())
        Dim before() As String = FilesUnder(folder)
        Start()
        Assert.Equal(Res.strCOMMANDLINEERROR & "!", LastMessage())
        Assert.Equal(before, FilesUnder(folder))
    End Sub
End Class

''' <summary>Job 8: a plot file on the command line opens in the Plot Viewer.</summary>
Public Class CommandLinePlotFileTests
    Inherits CommandLineTest

    <Fact>
    Sub PlotFileOpensInViewerWithoutFileList()
        WriteNamedPlot()
        Start()
        Assert.Equal(1, Form.TabControl1.SelectedIndex)
        Assert.Equal("  c.plt  ", Form.ToolStripStatusLabel1.Text)
        Assert.Equal(0, Form.ListView1.Items.Count)
    End Sub
End Class
