''' <summary>Job 2: the file list of a folder, "only show plot files", and the folder button.</summary>
Public Class FileListTests
    Inherits FormTest

    ''' <summary>
    ''' First throws when no row has that name, so a missing file fails the test at the lookup.
    ''' </summary>
    Private Function Row(ByVal name As String) As ListViewItem
        Return Form.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name)
    End Function

    <Fact>
    Sub ListsPlotAndOtherFilesAndCountsPlotFiles()
        ' Two plot files, one of them with two pages, plus a text file that is not a plot.
        WritePlot(Path.Combine(Dir, "a.plt"), A1Page, A1Page)
        WritePlot(Path.Combine(Dir, "b.hpgl"), A1Page)
        File.WriteAllText(Path.Combine(Dir, "notes.txt"), "just some notes")
        Start()
        ' All three files are listed because the plot-only filter is not yet switched on.
        Assert.Equal(3, Form.ListView1.Items.Count)
        Dim a As ListViewItem = Row("a.plt")
        ' Size and time use the default ToString formats, so both sides follow the same culture.
        Assert.Equal(New FileInfo(Path.Combine(Dir, "a.plt")).Length.ToString, a.SubItems(1).Text)
        Assert.Equal(New FileInfo(Path.Combine(Dir, "a.plt")).LastWriteTime.ToString, a.SubItems(2).Text)
        Assert.Equal({"0", Res.strNO}, {a.SubItems(3).Text, a.SubItems(4).Text})
        Assert.Equal({"0", Res.strNO}, {Row("b.hpgl").SubItems(3).Text, Row("b.hpgl").SubItems(4).Text})
        ' A file that is not a plot shows "-" in both plot columns, where the plot files show "0"
        ' and "No".
        Assert.Equal({"-", "-"}, {Row("notes.txt").SubItems(3).Text, Row("notes.txt").SubItems(4).Text})
        ' Both labels count the two plot files, not all three files.
        Assert.Equal("2", Form.Label12.Text)
        Assert.Equal("2", Form.Label20.Text)

        ' The first menu item filters the list to plot files and saves the choice in Settings; the
        ' second item brings all three rows back.
        Form.OnlyShowPlotFilesToolStripMenuItem.PerformClick()
        Assert.Equal({"a.plt", "b.hpgl"}, Form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(n) n))
        Assert.True(Settings.OnlyShowPlotFiles)
        Form.OnlyShowPlotFilesToolStripMenuItem1.PerformClick()
        Assert.Equal(3, Form.ListView1.Items.Count)
    End Sub

    ''' <summary>
    ''' Listed in the order the list shows. "D2.plt" falls between "c.plt" and "fake.plt", so the
    ''' sort ignores case; an ordinal sort would put "D2.plt" first.
    ''' </summary>
    Private ReadOnly OtherNames As String() = {"a.plt", "b.hpgl", "c.plt", "D2.plt", "fake.plt"}

    ''' <summary>A folder "other" holding the plot files OtherNames.</summary>
    Private Function OtherFolder() As String
        Dim other As String = Path.Combine(Dir, "other")
        Directory.CreateDirectory(other)
        For Each name As String In OtherNames
            WritePlot(Path.Combine(other, name), A1Page)
        Next
        Return other
    End Function

    ''' <summary>The click refills the list: rows in name order, the given row selected and previewed.</summary>
    Private Sub ClickFolderButtonAndSee(ByVal other As String, ByVal selected As String)
        ' Label3 names the previewed file, so it must match the selected row.
        Form.Button1.PerformClick()
        Assert.Equal(other, Form.Button1.Text)
        Assert.Equal(OtherNames, Form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Assert.Equal(selected, Form.ListView1.SelectedItems(0).Text)
        Assert.Equal(selected, Form.Label3.Text)
    End Sub

    <Fact>
    Sub FolderButtonTakesTheChosenFilesFolder()
        Dim other As String = OtherFolder()
        Start()
        ' Choosing c.plt in the file dialog makes that file the selected row.
        Answers.Enqueue(ChooseFile(Path.Combine(other, "c.plt")))
        ClickFolderButtonAndSee(other, "c.plt")
    End Sub

    <Fact>
    Sub FolderButtonTakesTheChosenFolderWhenSetToFolders()
        Dim other As String = OtherFolder()
        ' With GO_Folder set, the button opens the folder browser instead. No file is chosen, so
        ' the first row, a.plt, is selected.
        Settings.GO_Folder = True
        Start()
        Answers.Enqueue(New Action(Of Form)(
            Sub(d As Form)
                ' The path is set on the form's own dialog object before OK closes the shown
                ' dialog, so the form reads it back from there.
                Form.FolderBrowserDialog1.SelectedPath = other
                d.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
            End Sub))
        ClickFolderButtonAndSee(other, "a.plt")
    End Sub

    <Fact>
    Sub EmptyFolderIsReported()
        ' Dir is still empty at Start, so the form reports it and leaves Button2 disabled.
        Start()
        Assert.Contains(Res.strNOFILESFOUNDINFOLDER & "!", Messages)
        Assert.False(Form.Button2.Enabled)
    End Sub
End Class
