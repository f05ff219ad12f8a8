''' <summary>Job 12: personal pen settings: a table created in the options and switched on is used; CheckPenSetFile's refusals.</summary>
Public Class PenSettingsTests
    Inherits FormTest

    <Fact>
    Sub TableCreatedInTheOptionsIsUsedForTheSelectedPlot()
        WritePlot(Path.Combine(Dir, "a.plt"), A1Page)
        WritePlot(Path.Combine(Dir, "b.plt"), A1Page)
        ' Only the folder is created here; pens.xml itself is written by the options dialog's
        ' Button4 through the file dialog answered below.
        Dim pens As String = Path.Combine(Directory.CreateDirectory(Path.Combine(Dir, "pens")).FullName, "pens.xml")
        ' Mono's file dialogs open in the folder given, else in one remembered in this process, maybe gone.
        Settings.FD_PenSetFile = Dir
        Start()
        ' The two answers are queued in the order their dialogs appear: the options form first,
        ' then the save dialog that Button4 opens from inside it, so swapping the two Enqueue
        ' calls would hand each dialog the wrong answer.
        Answers.Enqueue(New Action(Of Form)(
            Sub(d As Form)
                Dim o As FormOptionen = DirectCast(d, FormOptionen)
                ' Button4, on page 3, writes the table; CheckBox9 switches it on, and Button1
                ' keeps both.
                o.TabControl1.SelectedIndex = 3
                o.Button4.PerformClick()
                o.CheckBox9.Checked = True
                o.Button1.PerformClick()
            End Sub))
        Answers.Enqueue(ChooseFile(pens))
        Form.OptionsToolStripMenuItem.PerformClick()

        Dim xml As XDocument = XDocument.Load(pens)
        Assert.Equal("iPM_PersonalPenSettings", xml.Root.Name.LocalName)
        Assert.Equal("1", xml.Root.Element("Version").Value)
        ' A new table holds one Pen element per number from 0 to 255, in order, which is what lets
        ' ElementAt(1) below reach pen 1.
        Assert.Equal(Enumerable.Range(0, 256).Select(Function(i) i.ToString), xml.Root.Elements("Pen").Select(Function(p) p.Element("Number").Value))
        ' Choosing the file also moves the remembered pen folder from Dir to the file's own
        ' folder.
        Assert.Equal({pens, Path.Combine(Dir, "pens")}, {Settings.PersonalPenSettingsCurrent, Settings.FD_PenSetFile})
        Assert.Equal("  " & Res.strPPS & ": " & Res.strON, Form.ToolStripStatusLabel3.Text)
        Assert.EndsWith("[ " & pens & " ]", Form.ToolStripStatusLabel3.ToolTipText)

        ' Pen 1 (the plot's pen) made red in the table: the preview draws the line red.
        xml.Root.Elements("Pen").ElementAt(1).Element("Color").Value = "255"
        xml.Save(pens)
        ' Cleared so that the empty check proves selecting the row with the edited table raised no
        ' message.
        Messages.Clear()
        SelectRow(Form, "b.plt")
        Assert.Empty(Messages)
        Using bmp As New Bitmap(Form.AxScviewer1.Width, Form.AxScviewer1.Height)
            Form.AxScviewer1.DrawToBitmap(bmp, New Rectangle(Point.Empty, bmp.Size))
            ' Every pixel of the rendered preview is searched for an exact red; a single such
            ' pixel is enough.
            Assert.Contains(Color.Red.ToArgb, From x In Enumerable.Range(0, bmp.Width) From y In Enumerable.Range(0, bmp.Height) Select bmp.GetPixel(x, y).ToArgb)
        End Using
    End Sub

    ''' <summary>A pen file of the given version; root is its root element.</summary>
    Private Function WritePens(ByVal name As String, ByVal version As Integer, Optional ByVal root As String = "iPM_PersonalPenSettings") As String
        Dim file As String = Path.Combine(Directory.CreateDirectory(Path.Combine(Dir, "pens")).FullName, name)
        ' All 256 pens share the same width, colour, style and state, so only the version and the
        ' root name vary between the files written here.
        Dim pens As String = String.Concat(Enumerable.Range(0, 256).Select(Function(i) "<Pen><Number>" & i & "</Number><Width>0.25</Width><Color>0</Color><Style>0</Style><State>1</State></Pen>"))
        IO.File.WriteAllText(file, "<?xml version=""1.0""?><" & root & "><Version>" & version & "</Version>" & pens & "</" & root & ">")
        Return file
    End Function

    ''' <summary>Rule: CheckPenSetFile takes a valid file; a wrong version, a file without the root and a
    ''' missing file are each reported and open LoadPenSetFile's dialog, whose valid choice is taken.</summary>
    <Fact>
    Sub CheckPenSetFileReportsEachRefusalAndOffersAnotherFile()
        Dim valid As String = WritePens("valid.xml", 1)
        Dim wrong As String = WritePens("wrong.xml", 2)
        Dim noRoot As String = WritePens("other.xml", 1, "Pens")
        Dim missing As String = Path.Combine(Dir, "missing.xml")
        Settings.FD_PenSetFile = Dir
        Start()
        Messages.Clear()
        Dim dialogs As New List(Of String)
        Dim cancel As New Action(Of Form)(Sub(d As Form)
                                              dialogs.Add(d.Text)
                                              d.DialogResult = DialogResult.Cancel
                                          End Sub)

        Settings.PersonalPenSettingsCurrent = valid
        Assert.True(Form.CheckPenSetFile())
        Assert.Empty(Messages)

        ' Version 2 is refused with the wrong-version note; cancelling the offered dialog leaves
        ' CheckPenSetFile returning False.
        Settings.PersonalPenSettingsCurrent = wrong
        Answers.Enqueue(cancel)
        Assert.False(Form.CheckPenSetFile())
        Assert.Equal(Res.strNOTAVALIDPENSETTINGSFILE & " (" & Res.strWRONGVERSION & "): '" & wrong & "'!", LastMessage())

        Settings.PersonalPenSettingsCurrent = missing
        Answers.Enqueue(cancel)
        Assert.False(Form.CheckPenSetFile())
        Assert.Equal(Res.strFILENOTFOUND & ": '" & missing & "'!", LastMessage())
        Assert.Equal({"Open", "Open"}, dialogs)
        ' Cancelling the dialog leaves the missing path in place rather than clearing it.
        Assert.Equal(missing, Settings.PersonalPenSettingsCurrent)

        ' A file whose root is Pens gets the plain refusal without the version note; choosing
        ' valid in the dialog takes it and its folder, yet this call still returns False.
        Settings.PersonalPenSettingsCurrent = noRoot
        Answers.Enqueue(ChooseFile(valid))
        Assert.False(Form.CheckPenSetFile())
        Assert.Equal(Res.strNOTAVALIDPENSETTINGSFILE & ": '" & noRoot & "'!", LastMessage())
        Assert.Equal({valid, Path.Combine(Dir, "pens")}, {Settings.PersonalPenSettingsCurrent, Settings.FD_PenSetFile})
        ' One message per refusal, and none for the valid file or for the accepted choice.
        Assert.Equal(3, Messages.Count)
    End Sub
End Class
