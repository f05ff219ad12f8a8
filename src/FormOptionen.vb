''' <summary>
''' Options dialog that fills every control from My.Settings on Load and copies them back only in
''' Button1's handler, so leaving by any other route keeps the earlier settings. There are
''' exceptions: optTC is stored whenever the form closes, and Button3 and Button4 change the current
''' pen file immediately. Button1, Button3 and Button4 then call Form1's CommandSwitcher or
''' PenSwitcher so the main form shows the new state. Button4 also creates a default pen table file.
''' </summary>
Public Class FormOptionen

    Private Sub FormOptionen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.strOPTIONS
        TabPage1.Text = My.Resources.strGENERALOPTIONS
        TabPage2.Text = My.Resources.strPLOTMANAGER
        TabPage3.Text = My.Resources.strPLOTVIEWER
        TabPage4.Text = My.Resources.strPERSONALPENSETTINGS
        GroupBox1.Text = My.Resources.strFOLDERSELECTION
        RadioButton1.Text = My.Resources.strFOLDER
        RadioButton2.Text = My.Resources.strFILE
        CheckBox1.Text = My.Resources.strUSEALTERNATIVECOMMAND
        Label1.Text = My.Resources.strPREFIX
        ' The three suffix checkboxes share one resource string and differ only by the number
        ' appended, which matches PMO_Suffix1, PMO_Suffix2 and PMO_Suffix3.
        CheckBox2.Text = My.Resources.strSUFFIX & " 1"
        CheckBox3.Text = My.Resources.strSUFFIX & " 2"
        CheckBox4.Text = My.Resources.strSUFFIX & " 3"
        CheckBox5.Text = My.Resources.strCREATEOUTPUTRECORD
        CheckBox6.Text = My.Resources.strAUTOROTATION
        GroupBox2.Text = My.Resources.strEXPORTOPTIONS
        Label2.Text = My.Resources.strSCALE & " (%)"
        GroupBox3.Text = My.Resources.strPRINTOPTIONS
        Label3.Text = My.Resources.strSCALE & " (%)"
        CheckBox7.Text = My.Resources.strFITTOPAGE
        CheckBox8.Text = My.Resources.strCENTERONPAGE
        CheckBox9.Text = My.Resources.strUSEPERSONALPENSETTINGS
        Label4.Text = My.Resources.strCURRENTPENSETTINGSFILE & ":"
        Button3.Text = My.Resources.strLOADPERSONALPENSETTINGS & " ..."
        Button4.Text = My.Resources.strCREATEPERSONALPENSETTINGS & " ..."
        Button1.Text = My.Resources.strOK
        Button2.Text = My.Resources.strCANCEL

        ' Same lists and order as Form1's ComboBox3 and ComboBox4: PVE_ColorDepth and
        ' PVE_Resolution store the position, which File3 maps to 8/24 bit and 75/150/300/600 dpi.
        ComboBox1.Items.Add(My.Resources.strCOLORDEPTH & ": 8 " & My.Resources.strBIT)
        ComboBox1.Items.Add(My.Resources.strCOLORDEPTH & ": 24 " & My.Resources.strBIT)
        ComboBox2.Items.Add(My.Resources.strRESOLUTION & ": 75 " & My.Resources.strDPI)
        ComboBox2.Items.Add(My.Resources.strRESOLUTION & ": 150 " & My.Resources.strDPI)
        ComboBox2.Items.Add(My.Resources.strRESOLUTION & ": 300 " & My.Resources.strDPI)
        ComboBox2.Items.Add(My.Resources.strRESOLUTION & ": 600 " & My.Resources.strDPI)

        ' GO_Folder: Form1's Button1 opens a folder dialog (True) or a file dialog (False).
        RadioButton1.Checked = My.Settings.GO_Folder
        ' The second button of each pair is set to the inverse, so exactly one is checked. Button1
        ' reads back only RadioButton1 (and RadioButton3 below).
        RadioButton2.Checked = Not My.Settings.GO_Folder
        CheckBox1.Checked = My.Settings.PMO_AlternativeCommand
        TextBox1.Text = My.Settings.PMO_PrefixT
        CheckBox2.Checked = My.Settings.PMO_Suffix1S
        TextBox2.Text = My.Settings.PMO_Suffix1T
        CheckBox3.Checked = My.Settings.PMO_Suffix2S
        TextBox3.Text = My.Settings.PMO_Suffix2T
        CheckBox4.Checked = My.Settings.PMO_Suffix3S
        TextBox4.Text = My.Settings.PMO_Suffix3T
        CheckBox5.Checked = My.Settings.PMO_CreateOutputRecord
        CheckBox6.Checked = My.Settings.PVR_AutoRotation
        RadioButton3.Checked = My.Settings.PVR_90
        ' RadioButton4 checked stands for PVR_90 being False.
        RadioButton4.Checked = Not My.Settings.PVR_90
        ' NumericUpDown.Value throws ArgumentOutOfRangeException when the stored scale lies
        ' outside the control's Minimum to Maximum range, so PVE_Scale and PVP_Scale must stay
        ' within that range.
        NumericUpDown1.Value = My.Settings.PVE_Scale
        ' SelectedIndex accepts only -1 up to Items.Count - 1, so the items must be added before
        ' this line. With the two items above, a stored PVE_ColorDepth of 2 or more throws.
        ComboBox1.SelectedIndex = My.Settings.PVE_ColorDepth
        ' Here the valid stored values are 0 to 3. For example, 2 selects the 300 dpi entry.
        ComboBox2.SelectedIndex = My.Settings.PVE_Resolution
        NumericUpDown2.Value = My.Settings.PVP_Scale
        CheckBox7.Checked = My.Settings.PVP_FitToPage
        CheckBox8.Checked = My.Settings.PVP_CenterOnPage
        CheckBox9.Checked = My.Settings.PersonalPenSettings
        TextBox5.Text = My.Settings.PersonalPenSettingsCurrent

        ' Form1 sets optTC to 2 before opening the export and print options.
        TabControl1.SelectedIndex = My.Settings.optTC
    End Sub

    ''' <summary>
    ''' FormClosed fires however the dialog closes, so the tab position is saved even when the
    ''' option changes themselves are not.
    ''' </summary>
    Private Sub FormOptionen_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The page shown last is where the Options menu opens next time.
        My.Settings.optTC = TabControl1.SelectedIndex
    End Sub

    ''' <summary>
    ''' TextBox5 is not read back because the pen file path is written only by Button3 and Button4.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.GO_Folder = RadioButton1.Checked
        My.Settings.PMO_AlternativeCommand = CheckBox1.Checked
        My.Settings.PMO_PrefixT = TextBox1.Text
        My.Settings.PMO_Suffix1S = CheckBox2.Checked
        My.Settings.PMO_Suffix1T = TextBox2.Text
        My.Settings.PMO_Suffix2S = CheckBox3.Checked
        My.Settings.PMO_Suffix2T = TextBox3.Text
        My.Settings.PMO_Suffix3S = CheckBox4.Checked
        My.Settings.PMO_Suffix3T = TextBox4.Text
        My.Settings.PMO_CreateOutputRecord = CheckBox5.Checked
        My.Settings.PVR_AutoRotation = CheckBox6.Checked
        My.Settings.PVR_90 = RadioButton3.Checked
        My.Settings.PVE_Scale = NumericUpDown1.Value
        My.Settings.PVE_ColorDepth = ComboBox1.SelectedIndex
        My.Settings.PVE_Resolution = ComboBox2.SelectedIndex
        My.Settings.PVP_Scale = NumericUpDown2.Value
        My.Settings.PVP_FitToPage = CheckBox7.Checked
        My.Settings.PVP_CenterOnPage = CheckBox8.Checked
        My.Settings.PersonalPenSettings = CheckBox9.Checked

        ' The status bar shows the alternative command and the pen settings.
        Form1.CommandSwitcher()
        Form1.PenSwitcher()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' LoadPenSetFile sets PersonalPenSettingsCurrent itself when a file is chosen.
        Form1.LoadPenSetFile()
        ' When no file is chosen the setting is unchanged, and the textbox simply shows the
        ' previous path again.
        TextBox5.Text = My.Settings.PersonalPenSettingsCurrent
        Form1.PenSwitcher()
    End Sub

    ''' <summary>
    ''' Writes a pen table in the form CheckPenSetFile and UsePenTable read: the root
    ''' iPM_PersonalPenSettings with Version, then pens 0 to 255, each with Number, Width, Color,
    ''' Style and State. Every pen is black, solid and on; the file is then the current pen file.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Reset clears the filter, file name and directory left by an earlier use of the dialog,
        ' so it opens in the folder of the last pen file.
        SaveFileDialog1.Reset()
        SaveFileDialog1.InitialDirectory = My.Settings.FD_PenSetFile
        SaveFileDialog1.Filter = My.Resources.strPERSONALPENSETTINGS & " (*.xml)|*.xml"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim xmlSettings As New System.Xml.XmlWriterSettings()
            xmlSettings.Indent = True
            ' XmlWriter.Create replaces any existing file at the chosen path.
            Dim xmlWriter As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(SaveFileDialog1.FileName, xmlSettings)
            xmlWriter.WriteStartDocument()
            xmlWriter.WriteStartElement("iPM_PersonalPenSettings")
            xmlWriter.WriteElementString("Version", Form1.PersonalPenSettingsVersion)
            For i As Integer = 0 To 255
                With xmlWriter
                    .WriteStartElement("Pen")
                    ' WriteElementString takes strings, so i, the RGB result, 0 and 1 are
                    ' converted to their decimal text. For example, pen 17 becomes
                    ' <Number>17</Number>.
                    .WriteElementString("Number", i)
                    ' UsePenTable converts Width with the current culture, so it is written with it.
                    .WriteElementString("Width", CStr(0.25))
                    ' RGB puts red in the low byte, so black is 0. A red pen would be RGB(255, 0,
                    ' 0) = 255.
                    .WriteElementString("Color", RGB(0, 0, 0))
                    .WriteElementString("Style", 0)
                    .WriteElementString("State", 1)
                    .WriteEndElement()
                End With
            Next
            xmlWriter.WriteEndElement()
            xmlWriter.WriteEndDocument()
            ' Close flushes the buffered output, so the file is complete before it becomes the
            ' current pen file below.
            xmlWriter.Close()
            ' Only the folder is kept for the next dialog. LastIndexOfAny finds the last "\" or
            ' "/", so C:\Pens\my.xml gives C:\Pens.
            My.Settings.FD_PenSetFile = SaveFileDialog1.FileName.Substring(0, SaveFileDialog1.FileName.LastIndexOfAny("\/".ToCharArray))
            My.Settings.PersonalPenSettingsCurrent = SaveFileDialog1.FileName
            TextBox5.Text = My.Settings.PersonalPenSettingsCurrent
            Form1.PenSwitcher()
        End If
    End Sub

End Class
