''' <summary>Job 6: the Plot Converter: marking files, converting, the overwrite and keep-selection questions.</summary>
Public Class PlotConverterTests
    Inherits FormTest

    ''' <summary>
    ''' Names ending in .plt get a one-page A1 plot, any other name a text file that is not a plot;
    ''' index 2 of TabControl2 is the converter page.
    ''' </summary>
    Private Sub StartOnConverter(ByVal ParamArray names() As String)
        For Each name As String In names
            If name.EndsWith(".plt") Then WritePlot(Path.Combine(Dir, name), A1Page) Else File.WriteAllText(Path.Combine(Dir, name), "no plot")
        Next
        Start()
        Form.TabControl2.SelectedIndex = 2
    End Sub

    Private Function Counts() As String()
        Return {Form.Label22.Text, Form.Label24.Text}
    End Function

    Private Shared Function FormatOf(ByVal file As String) As Guid
        ' RawFormat reports the encoding actually written, whatever the extension; disposing the
        ' image releases the file, which the overwrite test rewrites afterwards.
        Using img As Image = Image.FromFile(file)
            Return img.RawFormat.Guid
        End Using
    End Function

    <Fact>
    Sub MarkingBySpaceCheckBoxAndAllButtons()
        StartOnConverter("a.plt", "b.plt")
        SelectRow(Form, "a.plt")
        ' Space toggles the mark in column 4 of the selected row, and CheckBox3 follows that row's
        ' mark.
        PressKey(Form.ListView1, Keys.Space)
        Assert.Equal(Res.strYES, Cell(Form, "a.plt", 4))
        Assert.True(Form.CheckBox3.Checked)
        Assert.Equal({"1", "1"}, Counts())
        PressKey(Form.ListView1, Keys.Space)
        Assert.Equal(Res.strNO, Cell(Form, "a.plt", 4))
        Assert.Equal({"0", "0"}, Counts())
        SelectRow(Form, "b.plt")
        Form.CheckBox3.Checked = True
        Assert.Equal({Res.strNO, Res.strYES}, {Cell(Form, "a.plt", 4), Cell(Form, "b.plt", 4)})
        Assert.Equal({"1", "1"}, Counts())
        Form.Button5.PerformClick()
        Assert.Equal({Res.strYES, Res.strYES}, {Cell(Form, "a.plt", 4), Cell(Form, "b.plt", 4)})
        Assert.Equal({"2", "2"}, Counts())
        ' Button6 unmarks every row and also clears CheckBox3, which had been checked for b.plt.
        Form.Button6.PerformClick()
        Assert.Equal({Res.strNO, Res.strNO}, {Cell(Form, "a.plt", 4), Cell(Form, "b.plt", 4)})
        Assert.Equal({"0", "0"}, Counts())
        Assert.False(Form.CheckBox3.Checked)
    End Sub

    <Fact>
    Sub NonPlotRowsAreNeverMarkedNorCounted()
        StartOnConverter("a.plt", "notes.txt")
        Assert.Equal({"0", "0"}, Counts())
        SelectRow(Form, "notes.txt")
        PressKey(Form.ListView1, Keys.Space)
        Form.CheckBox3.Checked = True
        Form.Button5.PerformClick()
        ' The text file's column 4 shows a dash; neither Space, CheckBox3 nor Button5 marked it,
        ' so only a.plt is counted.
        Assert.Equal({Res.strYES, "-"}, {Cell(Form, "a.plt", 4), Cell(Form, "notes.txt", 4)})
        Assert.Equal({"1", "1"}, Counts())
    End Sub

    <Fact>
    Sub ConvertsIntoSubfolderAndKeepsFileWhenOverwriteIsRefused()
        StartOnConverter("a.plt")
        SelectRow(Form, "a.plt")
        PressKey(Form.ListView1, Keys.Space)
        Form.ComboBox2.SelectedItem = "*.bmp - BMP (Windows Bitmap)"
        ' CheckBox4 sends the output into a subfolder named after the format, here a bmp folder
        ' inside Dir.
        Form.CheckBox4.Checked = True
        Answers.Enqueue(DialogResult.Yes) ' keep the selection
        Form.Button7.PerformClick()
        Dim output As String = Path.Combine(Dir, "bmp", "a.bmp")
        Assert.Equal(Imaging.ImageFormat.Bmp.Guid, FormatOf(output))
        Assert.Equal({Res.strKEEPCURRENTFILESELECTION & "?", Res.strPLOTCONVERTER & ": " & Res.strCOMPLETED & "!"}, Messages.Skip(Messages.Count - 2))
        Assert.Equal(Res.strYES, Cell(Form, "a.plt", 4))

        ' Replacing the bitmap with text makes the second run find an existing file; had it been
        ' overwritten, the content would no longer read old.
        File.WriteAllText(output, "old")
        Messages.Clear()
        ' The two answers match the overwrite question first, then the keep-selection question
        ' asked at the end.
        Answers.Enqueue(DialogResult.No) ' overwrite
        Answers.Enqueue(DialogResult.No) ' keep the selection
        Form.Button7.PerformClick()
        Assert.Equal("old", File.ReadAllText(output))
        Assert.Equal({Res.strFILEALREADYEXISTS & ": '" & Dir & "\bmp\a.bmp'. " & Res.strOVERWRITE & "?", Res.strKEEPCURRENTFILESELECTION & "?", Res.strPLOTCONVERTER & ": " & Res.strCOMPLETED & "!"}, Messages)
        ' Answering No to keeping the selection unmarks a.plt, so both counts drop to 0.
        Assert.Equal(Res.strNO, Cell(Form, "a.plt", 4))
        Assert.Equal({"0", "0"}, Counts())
    End Sub

    <Fact>
    Sub ListEntryGivesFormatExtensionAndFolder()
        StartOnConverter("a.plt")
        SelectRow(Form, "a.plt")
        PressKey(Form.ListView1, Keys.Space)
        Form.CheckBox4.Checked = True
        ' The subfolder takes the format name, tiff or jpeg, while the file keeps the short
        ' extension tif or jpg.
        For Each c In {Tuple.Create("*.tif - TIFF (Tagged Image File Format)", "tiff", "a.tif", Imaging.ImageFormat.Tiff),
                       Tuple.Create("*.jpg - JPEG (JFIF Compliant)", "jpeg", "a.jpg", Imaging.ImageFormat.Jpeg)}
            Form.ComboBox2.SelectedItem = c.Item1
            ' Yes keeps a.plt marked, which the next pass of the loop and the PostScript run rely
            ' on.
            Answers.Enqueue(DialogResult.Yes)
            Form.Button7.PerformClick()
            Assert.Equal(c.Item4.Guid, FormatOf(Path.Combine(Dir, c.Item2, c.Item3)))
        Next
        ' With CheckBox4 off the output lands beside the plot and no ps subfolder is made.
        Form.CheckBox4.Checked = False
        Form.ComboBox2.SelectedItem = "*.ps - PS (Adobe Postscript)"
        Answers.Enqueue(DialogResult.Yes)
        Form.Button7.PerformClick()
        Assert.True(File.Exists(Path.Combine(Dir, "a.ps")))
        Assert.False(Directory.Exists(Path.Combine(Dir, "ps")))
    End Sub
End Class
