''' <summary>Job 13: the main window's settings are saved when it closes and restored by Form1_Load.</summary>
Public Class SettingsTests
    Inherits FormTest

    <Fact>
    Sub ValuesSetInTheWindowComeBackAfterCloseSaveAndRestart()
        WritePlot(Path.Combine(Dir, "a.plt"), A1Page)
        ' The notes.txt file lets the restored plot-files-only filter show itself by hiding it.
        File.WriteAllText(Path.Combine(Dir, "notes.txt"), "no plot")
        Try
            Start()
            Form.ComboBox1.SelectedItem = "Plotter"
            Form.RadioButton2.Checked = True
            Form.RadioButton4.Checked = True
            Form.CheckBox1.Checked = False
            Form.NumericUpDown3.Value = 150
            Form.ComboBox2.SelectedIndex = 3
            Form.RadioButton8.Checked = True
            Form.NumericUpDown6.Value = 90
            Form.ComboBox4.SelectedIndex = 0
            Form.OnlyShowPlotFilesToolStripMenuItem.PerformClick()
            Form.TabControl2.SelectedIndex = 2
            ' This close has a reason other than ApplicationExitCall, so StartForm's CancelExit
            ' handler lets it close.
            Form.Close()
            ' As the program's SaveMySettingsOnExit does on exit; Reload then reads the disk.
            Settings.Save()
            ' Reload makes the second start read the saved values from disk rather than the ones
            ' still held in memory.
            Settings.Reload()

            Start()
            Assert.Equal(2, Form.TabControl2.SelectedIndex)
            Assert.Equal("Plotter", Form.ComboBox1.Text)
            Assert.Equal({True, False, True, False, True}, {Form.RadioButton2.Checked, Form.RadioButton1.Checked, Form.RadioButton4.Checked, Form.CheckBox1.Checked, Form.RadioButton8.Checked})
            Assert.Equal({150D, 90D}, {Form.NumericUpDown3.Value, Form.NumericUpDown6.Value})
            Assert.Equal({3, 0}, {Form.ComboBox2.SelectedIndex, Form.ComboBox4.SelectedIndex})
            Assert.True(Form.OnlyShowPlotFilesToolStripMenuItem.Checked)
            ' Only a.plt is listed, so the filter that was turned on came back and hides
            ' notes.txt.
            Assert.Equal({"a.plt"}, Form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Finally
            ' Reset runs in Finally, so a failed assert does not leave the changed values saved
            ' for later runs.
            Settings.Reset() ' leaves the defaults on disk
        End Try
    End Sub
End Class
