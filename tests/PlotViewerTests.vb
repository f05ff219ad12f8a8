''' <summary>Job 9: the Plot Viewer: open, pages, information, export, compare file, rotation, view modes, close; AutoRotation's rounding.</summary>
Public Class PlotViewerTests
    Inherits FormTest

    ''' <summary>Opens path through the viewer's own "open" item, answering its file dialog.</summary>
    Private Sub Open(ByVal path As String)
        ' The file choice is queued before the click so that the open dialog finds its answer
        ' waiting.
        Answers.Enqueue(ChooseFile(path))
        Answered(Form.File1ToolStripMenuItem)
    End Sub

    ''' <summary>Starts the program with the open dialog's folder set: Mono's dialog otherwise starts
    ''' in the last folder it showed, an earlier test's folder that is gone, and trips over it.</summary>
    Private Sub StartInDir()
        Settings.FD_PV_OpenPlotFile = Dir
        Start()
    End Sub

    ''' <summary>Clicks an item that opens a dialog, then lets the answering timer see the dialog
    ''' closed (Mono shows the same dialog form again on the next call).</summary>
    Private Sub Answered(ByVal item As ToolStripItem)
        item.PerformClick()
        Pump(100)
    End Sub

    ''' <summary>Starts the program on an empty folder and opens a.plt: an A1 page, then an A1 landscape page.</summary>
    Private Sub StartAndOpen()
        ' Page 2 is set by PS to 33640 x 23760 units with a line to 11880,8400, which at 40 units
        ' per millimetre is 841 x 594 paper with a 297 x 210 drawing.
        WritePlot(Path.Combine(Dir, "a.plt"), A1Page, "PS33640,23760;SP1;PA;PU0,0;PD11880,8400;")
        StartInDir()
        Open(Path.Combine(Dir, "a.plt"))
    End Sub

    ''' <summary>The rotation items of both menus that are checked.</summary>
    Private Function CheckedRotations() As String()
        ' Five items of one menu and their five twins ending in 1 in the other; only the names of
        ' the checked ones are returned, in this order.
        Return {Form.Edit2ToolStripMenuItem, Form.Edit2_1ToolStripMenuItem, Form.Edit2_2ToolStripMenuItem, Form.Edit2_3ToolStripMenuItem, Form.Edit2_4ToolStripMenuItem,
                Form.Edit2ToolStripMenuItem1, Form.Edit2_1ToolStripMenuItem1, Form.Edit2_2ToolStripMenuItem1, Form.Edit2_3ToolStripMenuItem1, Form.Edit2_4ToolStripMenuItem1} _
            .Where(Function(i) i.Checked).Select(Function(i) i.Name).ToArray
    End Function

    <Fact>
    Sub OpenShowsTheFileItsPagesAndInformationAndCloseEmptiesTheViewer()
        StartAndOpen()
        ' Opening switches TabControl1 to the viewer page, index 1; closing returns it to 0.
        Assert.Equal(1, Form.TabControl1.SelectedIndex)
        Assert.Equal(2, Form.AxScviewer2.GetNumPages)
        ' The combo box gets one item per page, numbered from 1 over the page count.
        Assert.Equal({Res.strPAGE & " 1/2", Res.strPAGE & " 2/2"}, Form.ToolStripComboBox1.Items.Cast(Of Object).Select(Function(i) i.ToString))
        Assert.Equal("  a.plt  ", Form.ToolStripStatusLabel1.Text)

        ' The portrait page 1 is turned to landscape (AutoRotation on by default).
        Form.ToolStripButton1.PerformClick()
        ' Page 1's drawing, 210 x 297 unturned, is reported as 297 x 210 landscape once
        ' AutoRotation has turned it 90 degrees; the paper is 841 x 594 mm.
        Assert.Contains(Res.strPAPERSIZE & ": 841 x 594 mm" & vbNewLine & Res.strDRAWINGSIZE & ": 297 x 210 mm" & vbNewLine &
                        Res.strORIENTATION & ": " & Res.strLANDSCAPE & vbNewLine & Res.strROTATION & ": 90°" & vbNewLine & Res.strPAGE & ": 1/2", LastMessage())
        ' The information message starts with the folder the file was opened from.
        Assert.StartsWith(Dir, LastMessage())

        ' CurrentPage is zero-based; with two pages Page1 goes from 0 to 1 and back to 0, and
        ' Page2 from 0 to 1, the combo box following each time.
        Form.Page1ToolStripMenuItem.PerformClick()
        Assert.Equal({1, 1}, {Form.AxScviewer2.CurrentPage, Form.ToolStripComboBox1.SelectedIndex})
        Form.Page1ToolStripMenuItem.PerformClick()
        Assert.Equal({0, 0}, {Form.AxScviewer2.CurrentPage, Form.ToolStripComboBox1.SelectedIndex})
        Form.Page2ToolStripMenuItem.PerformClick()
        Assert.Equal({1, 1}, {Form.AxScviewer2.CurrentPage, Form.ToolStripComboBox1.SelectedIndex})
        Form.InformationToolStripMenuItem.PerformClick()
        Assert.Contains(Res.strPAGE & ": 2/2", LastMessage())

        Form.File2ToolStripMenuItem.PerformClick()
        Assert.Equal(0, Form.TabControl1.SelectedIndex)
        ' Closing leaves no pages in the viewer and takes the file name off the status bar.
        Assert.Equal(0, Form.AxScviewer2.GetNumPages)
        Assert.NotEqual("  a.plt  ", Form.ToolStripStatusLabel1.Text)
    End Sub

    <Fact>
    Sub ExportWritesTheFormatOfTheFilterAndRemembersFilterAndFolder()
        Dim target As String = Path.Combine(Dir, "out")
        Directory.CreateDirectory(target)
        ' FilterIndex 1 picks the filter that writes BMP, recognised below by its BM signature
        ' bytes.
        Settings.PV_FilterIndex = 1
        StartAndOpen()
        Answers.Enqueue(ChooseFile(Path.Combine(target, "a.bmp")))
        Answered(Form.File3ToolStripMenuItem)
        Assert.Equal(Res.strPLOTVIEWER & ": " & Res.strCOMPLETED & "!", LastMessage())
        Assert.Equal("BM", Text.Encoding.ASCII.GetString(File.ReadAllBytes(Path.Combine(target, "a.bmp")), 0, 2))
        ' The export folder is remembered from the chosen file's path.
        Assert.Equal(target, Settings.FD_PV_ExportPlotFile)

        ' PNG picked in the dialog's list of types: written as PNG and kept for the next export.
        Dim pick As Action(Of Form) = ChooseFile(Path.Combine(target, "b.png"))
        Answers.Enqueue(New Action(Of Form)(
            Sub(d As Form)
                ' The type list is taken to be the combo box whose top is closest to that of the
                ' Save as type label.
                Dim label As Label = d.Controls.OfType(Of Label).First(Function(l) l.Text.StartsWith("Save as type"))
                ' SelectedIndex 10 is the eleventh entry; FilterIndex counts from 1, hence 11 is
                ' kept below.
                d.Controls.OfType(Of ComboBox).OrderBy(Function(c) Math.Abs(c.Top - label.Top)).First().SelectedIndex = 10
                pick(d)
            End Sub))
        Answered(Form.File3ToolStripMenuItem1)
        ' A PNG file starts with one non-text byte followed by PNG, so bytes 1 to 3 are read.
        Assert.Equal("PNG", Text.Encoding.ASCII.GetString(File.ReadAllBytes(Path.Combine(target, "b.png")), 1, 3))
        Assert.Equal(11, Settings.PV_FilterIndex)
    End Sub

    <Fact>
    Sub CompareFileIsShownByNameAndClosed()
        WritePlot(Path.Combine(Dir, "b.plt"), A1Page)
        StartAndOpen()
        Answers.Enqueue(ChooseFile(Path.Combine(Dir, "b.plt")))
        Answered(Form.File5ToolStripMenuItem)
        ' The label appears only while a compare file is loaded, and it names the file without its
        ' folder.
        Assert.True(Form.ToolStripLabel1.Visible)
        Assert.Equal(Res.strCOMPAREFILE & ": b.plt", Form.ToolStripLabel1.Text)
        Form.File6ToolStripMenuItem.PerformClick()
        Assert.False(Form.ToolStripLabel1.Visible)
    End Sub

    <Fact>
    Sub RotationItemsAndDialogCheckExactlyTheirAngleInBothMenus()
        StartAndOpen()
        ' Each fixed item sets its angle, 0, 90, 180 or 270, and checks the same item in both
        ' menus, whichever menu was clicked.
        Form.Edit2_1ToolStripMenuItem.PerformClick()
        Assert.Equal(0.0, Form.AxScviewer2.Rotation)
        Assert.Equal({"Edit2_1ToolStripMenuItem", "Edit2_1ToolStripMenuItem1"}, CheckedRotations())
        Form.Edit2_2ToolStripMenuItem1.PerformClick()
        Assert.Equal(90.0, Form.AxScviewer2.Rotation)
        Assert.Equal({"Edit2_2ToolStripMenuItem", "Edit2_2ToolStripMenuItem1"}, CheckedRotations())
        Form.Edit2_3ToolStripMenuItem.PerformClick()
        Assert.Equal(180.0, Form.AxScviewer2.Rotation)
        Assert.Equal({"Edit2_3ToolStripMenuItem", "Edit2_3ToolStripMenuItem1"}, CheckedRotations())
        Form.Edit2_4ToolStripMenuItem.PerformClick()
        Assert.Equal(270.0, Form.AxScviewer2.Rotation)
        Assert.Equal({"Edit2_4ToolStripMenuItem", "Edit2_4ToolStripMenuItem1"}, CheckedRotations())

        Answers.Enqueue(New Action(Of Form)(
            Sub(d As Form)
                DirectCast(d, FormRotation).NumericUpDown1.Value = 45
                DirectCast(d, FormRotation).Button1.PerformClick()
            End Sub))
        ' Edit2 opens FormRotation for a free angle; 45 matches none of the fixed items, so only
        ' the Edit2 pair is checked.
        Answered(Form.Edit2ToolStripMenuItem)
        Assert.Equal(45.0, Form.AxScviewer2.Rotation)
        Assert.Equal({"Edit2ToolStripMenuItem", "Edit2ToolStripMenuItem1"}, CheckedRotations())
    End Sub

    <Fact>
    Sub FlipAndMirrorToggleAndColourModesExcludeEachOther()
        StartAndOpen()
        Form.Edit3ToolStripMenuItem.PerformClick()
        Form.Edit4ToolStripMenuItem1.PerformClick()
        ' Flip and Mirror report 1 when on; either menu's item toggles the same setting and the
        ' checks of both items.
        Assert.Equal({1, 1}, {Form.AxScviewer2.Flip, Form.AxScviewer2.Mirror})
        Assert.True(Form.Edit3ToolStripMenuItem1.Checked And Form.Edit4ToolStripMenuItem.Checked)
        Form.Edit3ToolStripMenuItem1.PerformClick()
        Form.Edit4ToolStripMenuItem.PerformClick()
        Assert.Equal({0, 0}, {Form.AxScviewer2.Flip, Form.AxScviewer2.Mirror})
        Assert.False(Form.Edit3ToolStripMenuItem.Checked Or Form.Edit4ToolStripMenuItem1.Checked)

        Dim modes = Function() {Form.AxScviewer2.Grayscale, Form.AxScviewer2.Monochrome,
                                Form.Edit5ToolStripMenuItem.Checked, Form.Edit6ToolStripMenuItem.Checked, Form.Edit7ToolStripMenuItem.Checked,
                                Form.Edit5ToolStripMenuItem1.Checked, Form.Edit6ToolStripMenuItem1.Checked, Form.Edit7ToolStripMenuItem1.Checked}
        ' Edit6 turns on grayscale and Edit7 monochrome, each clearing the other; Edit5 clears
        ' both, and each choice is checked in both menus.
        Form.Edit6ToolStripMenuItem.PerformClick()
        Assert.Equal({True, False, False, True, False, False, True, False}, modes())
        Form.Edit7ToolStripMenuItem1.PerformClick()
        Assert.Equal({False, True, False, False, True, False, False, True}, modes())
        Form.Edit5ToolStripMenuItem.PerformClick()
        Assert.Equal({False, False, True, False, False, True, False, False}, modes())
    End Sub

    ''' <summary>Rule: a drawing is portrait when its height / 40, rounded, exceeds its width / 40, rounded.</summary>
    <Fact>
    Sub AutoRotationTurnsOnlyDrawingsTallerAfterRounding()
        ' 8000 / 40 = 200 and 8019 / 40 = 200.475, which rounds to 200: not taller, so no turn.
        WritePlot(Path.Combine(Dir, "near.plt"), "SP1;PA;PU0,0;PD8000,8019;")
        ' 8021 / 40 = 200.525 rounds to 201, taller than 200, so the drawing is portrait and
        ' turned.
        WritePlot(Path.Combine(Dir, "tall.plt"), "SP1;PA;PU0,0;PD8000,8021;")
        StartInDir()
        Open(Path.Combine(Dir, "near.plt"))
        Assert.Equal(0.0, Form.AxScviewer2.Rotation)
        Open(Path.Combine(Dir, "tall.plt"))
        Assert.Equal(90.0, Form.AxScviewer2.Rotation)
        Assert.True(Form.Edit2_2ToolStripMenuItem.Checked)
        ' With PVR_90 off, a portrait drawing is turned the other way, to 270; the setting is read
        ' again on each open.
        Settings.PVR_90 = False
        Open(Path.Combine(Dir, "tall.plt"))
        Assert.Equal(270.0, Form.AxScviewer2.Rotation)
        ' With AutoRotation off nothing is turned, whatever PVR_90 says.
        Settings.PVR_AutoRotation = False
        Open(Path.Combine(Dir, "tall.plt"))
        Assert.Equal(0.0, Form.AxScviewer2.Rotation)
    End Sub
End Class
