''' <summary>Job 11: the options dialog: a value set in its tabs reaches Form1 and is kept; Cancel keeps nothing; File4 / Print4 open it on tab 2.</summary>
Public Class OptionsTests
    Inherits FormTest

    ''' <summary>Opens the options through the menu; answer gets the dialog.</summary>
    Private Sub Options(ByVal answer As Action(Of FormOptionen))
        Answers.Enqueue(New Action(Of Form)(Sub(d As Form) answer(DirectCast(d, FormOptionen))))
        Form.OptionsToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>Opens file through the viewer's "open" item (its dialog starting in the file's folder).</summary>
    Private Sub OpenInViewer(ByVal file As String)
        Settings.FD_PV_OpenPlotFile = Path.GetDirectoryName(file)
        Answers.Enqueue(ChooseFile(file))
        Form.File1ToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Sub ValuesOfEachTabReachForm1AndAreKept()
        Dim plot As String = WritePlot(Path.Combine(Dir, "a.plt"), A1Page)
        Start()
        Options(Sub(o)
                    o.RadioButton1.Checked = True
                    o.CheckBox1.Checked = True
                    o.TextBox1.Text = "cp"
                    o.CheckBox2.Checked = True
                    o.TextBox2.Text = "/tmp/out"
                    o.RadioButton4.Checked = True
                    o.Button1.PerformClick()
                End Sub)
        Assert.Equal({True, True, True, False}, {Settings.GO_Folder, Settings.PMO_AlternativeCommand, Settings.PMO_Suffix1S, Settings.PVR_90})
        Assert.Equal({"cp", "/tmp/out"}, {Settings.PMO_PrefixT, Settings.PMO_Suffix1T})

        ' General: the folder button now asks for a folder, not a file.
        Dim dialogs As New List(Of String)
        Answers.Enqueue(New Action(Of Form)(Sub(d As Form)
                                                 dialogs.Add(d.Text)
                                                 d.DialogResult = DialogResult.Cancel
                                             End Sub))
        Form.Button1.PerformClick()
        Assert.Equal({"Browse For Folder"}, dialogs)
        ' Plot Manager: the status bar shows the alternative command.
        Assert.Equal("  " & Res.strAC & ": " & Res.strON, Form.ToolStripStatusLabel2.Text)
        Assert.EndsWith("[ cp ""test.plt"" /tmp/out ]", Form.ToolStripStatusLabel2.ToolTipText)
        ' Plot Viewer: a portrait plot is turned to 270°.
        OpenInViewer(plot)
        Assert.Equal(270.0, Form.AxScviewer2.Rotation)

        ' Opened again, the dialog shows what was kept; auto rotation switched off leaves the plot unturned.
        Dim shown As New List(Of Object)
        Options(Sub(o)
                    shown.AddRange({o.RadioButton1.Checked, o.CheckBox1.Checked, o.TextBox1.Text, o.TextBox2.Text, o.RadioButton4.Checked})
                    o.CheckBox6.Checked = False
                    o.Button1.PerformClick()
                End Sub)
        Assert.Equal({True, True, "cp", "/tmp/out", True}, shown)
        OpenInViewer(plot)
        Assert.Equal(0.0, Form.AxScviewer2.Rotation)
    End Sub

    <Fact>
    Sub CancelChangesNothing()
        Start()
        Dim snapshot = Function() Settings.Properties.Cast(Of Configuration.SettingsProperty).Where(Function(p) p.Name <> "optTC") _
                                      .Select(Function(p) p.Name & "=" & Settings(p.Name).ToString).OrderBy(Function(s) s).ToArray
        Dim before() As String = snapshot()
        Dim labels() As String = {Form.ToolStripStatusLabel2.Text, Form.ToolStripStatusLabel3.Text}
        Options(Sub(o)
                    o.RadioButton1.Checked = True
                    o.CheckBox1.Checked = True
                    o.TextBox1.Text = "cp"
                    o.CheckBox6.Checked = False
                    o.NumericUpDown1.Value = 50
                    o.CheckBox9.Checked = True
                    o.Button2.PerformClick()
                End Sub)
        Assert.Equal(before, snapshot())
        Assert.Equal(labels, {Form.ToolStripStatusLabel2.Text, Form.ToolStripStatusLabel3.Text})
    End Sub

    ''' <summary>Rule: the options open on the page shown last, the export and print options on page 2.</summary>
    <Fact>
    Sub ExportAndPrintOptionsOpenOnTheirPage()
        Start()
        OpenInViewer(WritePlot(Path.Combine(Dir, "a.plt"), A1Page)) ' their menus need a plot in the viewer
        Dim pages As New List(Of Integer)
        Dim answer = Function(pageToLeave As Integer) New Action(Of Form)(
            Sub(d As Form)
                Dim o As FormOptionen = DirectCast(d, FormOptionen)
                pages.Add(o.TabControl1.SelectedIndex)
                o.TabControl1.SelectedIndex = pageToLeave
                o.Button2.PerformClick()
            End Sub)
        Answers.Enqueue(answer(3))
        Form.OptionsToolStripMenuItem.PerformClick()
        Answers.Enqueue(answer(0))
        Form.File4ToolStripMenuItem.PerformClick()
        Answers.Enqueue(answer(1))
        Form.Print4ToolStripMenuItem1.PerformClick()
        Answers.Enqueue(answer(0))
        Form.OptionsToolStripMenuItem.PerformClick()
        Assert.Equal({0, 2, 2, 1}, pages)
    End Sub
End Class
