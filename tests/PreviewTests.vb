Imports System.Reflection

''' <summary>Job 3: sorting the file list by a column click, and the copies column's order of non-plot rows.</summary>
Public Class SortingTests
    Inherits FormTest

    ''' <summary>
    ''' Calls the ListView's protected OnColumnClick through reflection, so the ColumnClick event
    ''' fires as it would for a header click and the form's own sort handler runs. The 50 ms pump
    ''' lets the resort finish before Names reads the order.
    ''' </summary>
    Private Sub ClickColumn(ByVal column As Integer)
        GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form.ListView1, {New ColumnClickEventArgs(column)})
        Pump(50)
    End Sub

    Private Function Names() As String()
        ' Returns the item texts in their current display order, which the asserts compare
        ' against.
        Return Form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
    End Function

    <Fact>
    Sub ColumnClickSortsAndTheNextClickReverses()
        ' File a has three pages, c has two and b has one, so a is the largest file and b the
        ' smallest.
        WritePlot(Path.Combine(Dir, "a.plt"), A1Page, A1Page, A1Page)
        WritePlot(Path.Combine(Dir, "b.plt"), A1Page)
        WritePlot(Path.Combine(Dir, "c.plt"), A1Page, A1Page)
        Start()
        ' Before any click, the rows are in name order.
        Assert.Equal({"a.plt", "b.plt", "c.plt"}, Names())
        ClickColumn(1) ' size
        ' The first click on size puts the largest file first, and the second click reverses that.
        Assert.Equal({"a.plt", "c.plt", "b.plt"}, Names())
        ClickColumn(1)
        Assert.Equal({"b.plt", "c.plt", "a.plt"}, Names())
    End Sub

    <Fact>
    Sub CopiesColumnPutsNonPlotFilesBelowZero()
        WritePlot(Path.Combine(Dir, "a.plt"), A1Page)
        WritePlot(Path.Combine(Dir, "b.plt"), A1Page)
        File.WriteAllText(Path.Combine(Dir, "c.txt"), "no plot")
        Start()
        ' Giving b two copies leaves a at 0, while c.txt shows "-" and sorts below 0, so it stays
        ' at the end until the order is reversed.
        SelectRow(Form, "b.plt")
        Form.NumericUpDown2.Value = 2
        ClickColumn(3) ' copies: 2, 0, "-"
        Assert.Equal({"b.plt", "a.plt", "c.txt"}, Names())
        ClickColumn(3)
        Assert.Equal({"c.txt", "a.plt", "b.plt"}, Names())
    End Sub
End Class

''' <summary>Job 4: the preview of the selected file: page, sizes, orientation, paging, and a non-plot file.</summary>
Public Class PreviewTests
    Inherits FormTest

    <Fact>
    Sub SelectedFileShowsItsPagesSizesAndPagingWraps()
        ' The second page keeps A1Page's PS but draws to 11880,8400 instead of 8400,11880. The
        ' test expects that swap alone to flip the page size and orientation.
        WritePlot(Path.Combine(Dir, "a.plt"), A1Page, "PS33640,23760;SP1;PA;PU0,0;PD11880,8400;")
        File.WriteAllText(Path.Combine(Dir, "notes.txt"), "just some notes")
        Start()
        SelectRow(Form, "a.plt")
        Assert.Equal({Res.strPAGE & " 1/2", "841 x 594 mm", "210 x 297 mm", Res.strPORTRAIT}, {Form.Label1.Text, Form.Label5.Text, Form.Label7.Text, Form.Label9.Text})
        Assert.Equal("a.plt", Form.Label3.Text)
        Form.NumericUpDown1.Value = 2
        Assert.Equal({Res.strPAGE & " 2/2", "297 x 210 mm", Res.strLANDSCAPE}, {Form.Label1.Text, Form.Label7.Text, Form.Label9.Text})
        ' Paging wraps at both ends, and the up-down control is set back to the page shown.
        Form.NumericUpDown1.Value = 3 ' past the last page
        Assert.Equal({Res.strPAGE & " 1/2", "210 x 297 mm"}, {Form.Label1.Text, Form.Label7.Text})
        Assert.Equal(1D, Form.NumericUpDown1.Value)
        Form.NumericUpDown1.Value = 0 ' before the first page
        Assert.Equal({Res.strPAGE & " 2/2", "297 x 210 mm"}, {Form.Label1.Text, Form.Label7.Text})
        Assert.Equal(2D, Form.NumericUpDown1.Value)

        ' For a non-plot file, the labels clear, paging and Button2 are disabled, and its copies
        ' cell stays "-".
        SelectRow(Form, "notes.txt")
        Assert.Equal(Res.strNOPLOTFILE & "!", Form.Label1.Text)
        Assert.Equal({"", "", "", ""}, {Form.Label3.Text, Form.Label5.Text, Form.Label7.Text, Form.Label9.Text})
        Assert.False(Form.Button2.Enabled Or Form.NumericUpDown1.Enabled Or Form.CheckBox3.Enabled)
        Assert.Equal("-", Cell(Form, "notes.txt", 3))
    End Sub
End Class
