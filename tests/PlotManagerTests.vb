''' <summary>Job 5: the Plot Manager: copies, totals, and a run in each output mode.</summary>
Public Class PlotManagerTests
    Inherits FormTest

    ''' <summary>a.plt: two pages, 2 copies; b.plt: 0 copies; c.plt: one page, 1 copy.</summary>
    Private Sub StartWithCopies()
        ' The second page is set by PS to 33640 x 23760 units with a line to 11880,8400; at 40
        ' units per millimetre that is 841 x 594 paper and a 297 x 210 drawing, as the output
        ' record shows.
        WritePlot(Path.Combine(Dir, "a.plt"), A1Page, "PS33640,23760;SP1;PA;PU0,0;PD11880,8400;")
        WritePlot(Path.Combine(Dir, "b.plt"), A1Page)
        WritePlot(Path.Combine(Dir, "c.plt"), "SP1;PA;PU0,0;PD8000,4000;")
        Start()
        Form.TabControl2.SelectedIndex = 1
        Form.ComboBox1.SelectedItem = "Plotter"
        SelectRow(Form, "a.plt")
        ' Setting NumericUpDown2 while a row is selected sets that row's copies; the Right key on
        ' c.plt raises its copies from 0 to 1.
        Form.NumericUpDown2.Value = 2
        SelectRow(Form, "c.plt")
        PressKey(Form.ListView1, Keys.Right)
    End Sub

    Private Function PrinterJobs() As Integer
        ' lpstat -W all -o lists every job of the Plotter queue, finished or not, one per line, so
        ' the count taken before and after a run gives the jobs that run added.
        Return Sh("lpstat -W all -o Plotter").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length
    End Function

    <Fact>
    Sub CopiesPerFileAndForAllMakeTheTotals()
        StartWithCopies()
        Assert.Equal({"2", "0", "1"}, {Cell(Form, "a.plt", 3), Cell(Form, "b.plt", 3), Cell(Form, "c.plt", 3)})
        ' Two files have copies, and together they make 3: 2 of a.plt plus 1 of c.plt.
        Assert.Equal({"2", "3"}, {Form.Label14.Text, Form.Label16.Text})
        PressKey(Form.ListView1, Keys.Left)
        PressKey(Form.ListView1, Keys.Left)
        Assert.Equal("0", Cell(Form, "c.plt", 3))
        Form.NumericUpDown2.Value = 4
        ' Button3 gives every row the value of NumericUpDown2: 3 files x 4 copies = 12.
        Form.Button3.PerformClick()
        Assert.Equal({"4", "4", "4"}, {Cell(Form, "a.plt", 3), Cell(Form, "b.plt", 3), Cell(Form, "c.plt", 3)})
        Assert.Equal({"3", "12"}, {Form.Label14.Text, Form.Label16.Text})
    End Sub

    <Fact>
    Sub PrintModePrintsEachPageOfEachCopy()
        StartWithCopies()
        Dim before As Integer = PrinterJobs()
        Form.RadioButton1.Checked = True
        Form.Button4.PerformClick()
        Assert.Equal(Res.strPLOTMANAGER & ": " & Res.strCOMPLETED & "!", LastMessage())
        ' Print mode sends each page of each copy: 2 pages x 2 copies of a.plt plus 1 page of
        ' c.plt makes 5; b.plt, with 0 copies, sends nothing.
        Assert.Equal(5, PrinterJobs() - before)
    End Sub

    <Fact>
    Sub CopyModeSendsTheFilesRaw()
        StartWithCopies()
        Dim before As Integer = PrinterJobs()
        Form.RadioButton2.Checked = True
        Form.Button4.PerformClick()
        ' Copy mode sends one raw job per copy: 2 for a.plt and 1 for c.plt.
        Assert.Equal(3, PrinterJobs() - before)
    End Sub

    <Fact>
    Sub AlternativeCommandRunsForEachCopy()
        Dim target As String = Path.Combine(Dir, "out")
        Directory.CreateDirectory(target)
        Settings.PMO_AlternativeCommand = True
        Settings.PMO_PrefixT = "cp"
        Settings.PMO_Suffix2S = True
        Settings.PMO_Suffix2T = target
        StartWithCopies()
        Form.RadioButton2.Checked = True
        Form.Button4.PerformClick()
        Pump(1000)
        ' The command becomes cp with the file and the target, run once per copy; both copies of
        ' a.plt land on the same name, so the folder holds just two files.
        Assert.Equal({"a.plt", "c.plt"}, Directory.GetFiles(target).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n))
    End Sub

    <Fact>
    Sub OutputRecordListsEveryPageAndTotals()
        Settings.PMO_AlternativeCommand = True
        ' true runs and does nothing, so the output record is the only trace of the run.
        Settings.PMO_PrefixT = "true"
        Settings.PMO_CreateOutputRecord = True
        StartWithCopies()
        Form.RadioButton2.Checked = True
        Dim folder As String = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "evdeRen PlotManager")
        Dim started As Date = Now.AddSeconds(-1)
        ' Opening the record afterwards needs a desktop shell, which Mono cannot reach.
        Assert.ThrowsAny(Of Exception)(Sub() Form.Button4.PerformClick())
        ' The one-second margin allows for coarse file times; Single fails if more than one record
        ' was written within that window.
        Dim record As String = Directory.GetFiles(folder, "*.html").Where(Function(p) File.GetLastWriteTime(p) >= started).Single()
        Dim html As String = File.ReadAllText(record, Text.Encoding.GetEncoding(1252))
        File.Delete(record)
        Assert.Contains(">a.plt</td><td class=field_r><div align=right>1/2</div></td><td class=field_r>841 x 594</td><td class=field_r>210 x 297</td><td class=field_r>" & Res.strPORTRAIT, html)
        Assert.Contains(">a.plt</td><td class=field_r><div align=right>2/2</div></td><td class=field_r>841 x 594</td><td class=field_r>297 x 210</td><td class=field_r>" & Res.strLANDSCAPE, html)
        ' c.plt has no PS instruction, so its paper size is reported in red as not defined.
        Assert.Contains(">c.plt</td><td class=field_r><div align=right>1/1</div></td><td class=field_r><font color=""#FF0000"">" & Res.strNOTDEFINED, html)
        ' 2 x 0.06237 m² per copy of a.plt's pages, 0.02 m² for c.plt: 0.12 + 0.12 + 0.02
        Assert.Contains("<div align=right>0.26</div></td>" & vbCrLf & "<td class=head_r><div align=right>5</div>", html.Replace(vbCr, "").Replace(vbLf, vbCrLf))
    End Sub

    <Fact>
    Sub MissingPrinterAndNoCopiesAreReported()
        WritePlot(Path.Combine(Dir, "a.plt"), A1Page)
        Start()
        Form.TabControl2.SelectedIndex = 1
        Form.Button4.PerformClick()
        Assert.Equal(Res.strPLOTMANAGER & ": " & Res.strNOFILESSELECTED & "!", LastMessage())
        SelectRow(Form, "a.plt")
        Form.NumericUpDown2.Value = 1
        Form.Button4.PerformClick()
        Assert.Equal(Res.strPRINTERNOTFOUND & "!", LastMessage())
    End Sub
End Class
