' Converts plot files to other formats through the AxScviewer3 control, either as a batch from the
' form's file list or for one file named on a command line. Both paths follow the same order: load
' the file, set up pens (a checked pen table, or all 256 pens set to state 1), apply grayscale,
' monochrome and rotation, export, and then compare the target's write time before and after to
' detect a failed write. CheckPenSetFile and LoadPenSetFile call each other, so an invalid pen
' file reopens the file dialog until the user cancels or picks a valid one. The remaining handlers
' keep control enabled states and status bar labels in step with the checkboxes and settings.
Imports System.Xml

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converts every list item whose fifth column equals strYES, reading from and writing to the
    ''' folder held in Button1's text. A missing source file refills the list and ends the batch,
    ''' and a failed pen check closes the loaded file and ends it too. Files already exported before
    ''' either stop are left in place.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Label24 holds the count of marked files as text. A count of zero stops before any work
        ' is done.
        If CInt(Label24.Text) < 1 Then
            MsgBox(My.Resources.strPLOTCONVERTER & ": " & My.Resources.strNOFILESSELECTED & "!", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        Else
            ToolStripProgressBar1.Visible = True
            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Minimum = 0
            ' The bar advances by one per converted file, so it fills once every marked file has
            ' been handled.
            ToolStripProgressBar1.Maximum = Label24.Text
        End If

        ' ComboBox2 entries are read by position. Example "*.tif - TIFF (Tagged Image File Format)":
        ' " - " is at 0-based index 5, so Mid starts at 1-based 9 with length 12 - 5 - 3 = 4,
        ' giving "TIFF", which becomes "tiff". Without " - " or " (" the length goes negative and
        ' Mid throws.
        Dim strFormat As String = Mid(ComboBox2.Text, ComboBox2.Text.IndexOf(" - ") + 4, ComboBox2.Text.IndexOf(" (") - ComboBox2.Text.IndexOf(" - ") - 3)
        ' The lowercased name is passed to Export as the format and also names the subfolder when
        ' CheckBox4 is checked.
        strFormat = LCase(strFormat)
        ' Characters 3 to 5 of the entry, trimmed, become the output extension ("tif" in the
        ' example above).
        Dim strFileFormat As String = Mid(ComboBox2.Text, 3, 3)
        ' For an entry such as "*.ps - PS (...)", characters 3 to 5 are "ps ", which trims to
        ' "ps".
        strFileFormat = Trim(strFileFormat)

        Dim dblScale As Double
        ' The control gives a percentage, so 100 becomes 1.0 and 50 becomes 0.5.
        dblScale = NumericUpDown5.Value / 100

        Dim intColorDepth As Integer
        Dim intResolution As Integer

        intColorDepth = ComboBox3.SelectedIndex
        ' An index outside 0 to 1 passes through unchanged, for example -1 when nothing is
        ' selected.
        Select Case intColorDepth
            Case 0
                intColorDepth = 8
            Case 1
                intColorDepth = 24
        End Select

        intResolution = ComboBox4.SelectedIndex
        ' Indexes 0 to 3 map to 75, 150, 300 and 600. Any other index is passed to Export as it
        ' stands.
        Select Case intResolution
            Case 0
                intResolution = 75
            Case 1
                intResolution = 150
            Case 2
                intResolution = 300
            Case 3
                intResolution = 600
        End Select

        For x As Integer = 0 To ListView1.Items.Count - 1
            Dim strLoadFile As String = Nothing
            Dim strSaveFile As String = Nothing
            Dim strFileNameWOExt As String

            ' Items showing "-" in this column, as well as those marked strNO, are skipped.
            If ListView1.Items(x).SubItems(4).Text = My.Resources.strYES Then
                strLoadFile = Button1.Text & "\" & ListView1.Items(x).Text
                Dim FI_LoadFile As System.IO.FileInfo = New System.IO.FileInfo(strLoadFile)

                If Not FI_LoadFile.Exists() Then
                    MsgBox(My.Resources.strFILENOTFOUND & ":  '" & strLoadFile & "'!", MsgBoxStyle.Exclamation, Text)
                    ListView1_Fill()
                    Exit Sub
                End If

                Dim strName() As String
                ' The name is split at every "." and rejoined without the last part. "a.b.plt"
                ' gives "a", "b" and "plt", and the loop runs once for n = 1, which yields "a.b".
                ' A name with no dot stays whole because the loop never runs.
                strName = Split(ListView1.Items(x).Text, ".")
                strFileNameWOExt = strName(0)
                For n As Integer = 1 To UBound(strName) - 1
                    strFileNameWOExt += "." + strName(n)
                Next

                If CheckBox4.Checked = True Then
                    Try
                        ' Errors are swallowed here. A folder that could not be created shows up
                        ' later through the write-time check, if nothing gets written.
                        System.IO.Directory.CreateDirectory(Button1.Text & "\" & strFormat)
                    Catch
                    End Try
                    strSaveFile = Button1.Text & "\" & strFormat & "\" & strFileNameWOExt & "." & strFileFormat
                Else
                    strSaveFile = Button1.Text & "\" & strFileNameWOExt & "." & strFileFormat
                End If

                ' The counter advances before the export, so a declined overwrite or a failed
                ' write still counts as progress.
                ToolStripProgressBar1.Value += 1

                AxScviewer3.LoadFile(strLoadFile)

                ' The pen table choice is read from settings again for each file. Even if the user
                ' picks a new pen file in the dialog, the batch stops, and the new path only takes
                ' effect on the next run.
                AxScviewer3.UsePenTable = My.Settings.PersonalPenSettings
                If AxScviewer3.UsePenTable = True Then
                    If CheckPenSetFile() = False Then
                        AxScviewer3.CloseFile()
                        ToolStripProgressBar1.Visible = False
                        Exit Sub
                    Else
                        UsePenTable()
                    End If
                Else
                    ' With no pen table, each of the 256 pens is set to state 1.
                    For intSet As Integer = 0 To 255
                        AxScviewer3.SetPenState(intSet, 1)
                    Next
                End If

                AxScviewer3.Grayscale = RadioButton7.Checked
                AxScviewer3.Monochrome = RadioButton8.Checked
                AxScviewer3.Rotation = NumericUpDown6.Value

                Dim FI_SaveFileFirst As System.IO.FileInfo = New System.IO.FileInfo(strSaveFile)
                ' For a target that does not exist yet, FileInfo reports a fixed placeholder time,
                ' so a successful first write still changes this string.
                Dim strTimeOld As String = FI_SaveFileFirst.LastWriteTime.ToString
                Dim FileHasChanged As Boolean = True


                If Not FI_SaveFileFirst.Exists() Then
                    AxScviewer3.Export(strSaveFile, strFormat, dblScale, intColorDepth, intResolution)
                Else
                    ' The overwrite question is asked separately for each existing target.
                    Select Case MsgBox(My.Resources.strFILEALREADYEXISTS & ": '" + strSaveFile + "'. " + My.Resources.strOVERWRITE + "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Text)
                        Case MsgBoxResult.Yes
                            AxScviewer3.Export(strSaveFile, strFormat, dblScale, intColorDepth, intResolution)
                        Case Else
                            FileHasChanged = False
                    End Select
                End If

                ' A fresh FileInfo is needed because FileInfo caches its data on first access, so
                ' FI_SaveFileFirst would still report the old time. An unchanged write time is the
                ' only sign that Export wrote nothing. FileHasChanged is False when the user declined
                ' the overwrite, which suppresses the message.
                Dim FI_SaveFileSecond As System.IO.FileInfo = New System.IO.FileInfo(strSaveFile)
                Dim strTimeNew As String = FI_SaveFileSecond.LastWriteTime.ToString
                If (FileHasChanged = True) And (strTimeOld = strTimeNew) Then
                    MsgBox(My.Resources.strPLOTCONVERTER & ": " & My.Resources.strFILEACCESSDENIED & "!" + vbCrLf + vbCrLf + "'" & strSaveFile & "' " & My.Resources.strCOULDNOTBECREATED & "!", MsgBoxStyle.Exclamation, Text)
                End If

                ' Each source is closed before the next item is loaded, which keeps one file open
                ' in the control at a time.
                AxScviewer3.CloseFile()
            End If
        Next
        ToolStripProgressBar1.Visible = False

        ' Answering No reloads the list through ListView1_Fill.
        Select Case MsgBox(My.Resources.strKEEPCURRENTFILESELECTION & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Text)
            Case MsgBoxResult.No
                ListView1_Fill()
        End Select
        ' The folder that received the output is opened: the format subfolder when CheckBox4 is
        ' checked, otherwise the source folder.
        If CheckBox5.Checked = True And CheckBox4.Checked = True Then
            Process.Start(Button1.Text & "\" & strFormat)
        End If
        If CheckBox5.Checked = True And CheckBox4.Checked = False Then
            Process.Start(Button1.Text)
        End If
        MsgBox(My.Resources.strPLOTCONVERTER & ": " & My.Resources.strCOMPLETED & "!", MsgBoxStyle.Information, Text)
    End Sub

    ''' <summary>
    ''' Parses a command line of the form "file" /e(formats) with optional /s, /r, /b, /d and /p
    ''' values and /g, /m, /f and /n flags. It validates every value before loading, then exports
    ''' the file once per format. Every path through the routine ends by closing the form.
    ''' </summary>
    Private Sub CMDLine_Converter(ByVal strCMDLine As String)
        ' Lowercasing makes the switches case-insensitive and lets the format names match the
        ' lowercase list below.
        strCMDLine = LCase(strCMDLine)

        ' Any runtime error from here on ends at ErrorMessage, including failed Double.Parse or
        ' CInt, a bad Mid or Substring, or CreateDirectory. The form then closes.
        On Error GoTo ErrorMessage

        Dim strFileLoad As String
        Dim strFileNameOnly As String
        Dim strFolder As String
        Dim dblRotation As Double
        Dim dblScale As Double
        Dim intColorDepth As Integer
        Dim intResolution As Integer
        Dim intIndex As Integer
        Dim strPenSettingsCurrent As String
        Dim strValue As String
        Dim strFormats() As String
        Dim FileExtension As String
        Dim strFileName As String
        Dim FileHasChanged As Boolean
        Dim strTimeOld As String
        Dim FI_SaveFileNameFirst As System.IO.FileInfo
        Dim FI_SaveFileNameSecond As System.IO.FileInfo
        Dim strTimeNew As String

        Dim strSetPenFile As String = Nothing

        'Load file
        strFileLoad = Mid(strCMDLine, 1, strCMDLine.IndexOf("/") - 1)
        'remove quotes
        strFileLoad = Replace(strFileLoad, Chr(34), "")
        ' strFileLoad is everything before the first "/", minus the character just before it.
        ' Example: "c:\a.plt /e(pdf)" has "/" at index 9, so Mid takes 8 characters, "c:\a.plt".
        ' With no "/" the length is -2, Mid throws and control goes to ErrorMessage.
        strFileLoad = Trim(strFileLoad)

        ' Both a plot file and a /e switch are required. Either one missing ends at ErrorMessage.
        If CheckIfPlotFile(strFileLoad) = True Then
            If strCMDLine.IndexOf("/e") <= -1 Then GoTo ErrorMessage
        Else
            GoTo ErrorMessage
        End If

        ' IndexOf gives the 0-based position i of "/", so "(" sits at 1-based i + 3 and the value
        ' starts at i + 4. "/e(pdf, png)" gives "pdf, png)", and cutting at ")" leaves "pdf, png".
        ' Without ")" the Mid length is -1 and the code jumps to ErrorMessage. Every switch below
        ' is read the same way and expects "(" right after the letter.
        strValue = Mid(strCMDLine, strCMDLine.IndexOf("/e") + 4)
        strValue = Mid(strValue, 1, strValue.IndexOf(")"))
        strValue = Trim(strValue)

        'split format
        strFormats = Split(strValue, ",")
        ' Each of the fourteen names is accepted. One unknown format rejects the whole command
        ' before anything is exported.
        For intIndex = 0 To UBound(strFormats)
            'remove spaces before and after format type, then check for supported format
            strFormats(intIndex) = Trim(strFormats(intIndex))
            If strFormats(intIndex) <> "bmp" And _
            strFormats(intIndex) <> "cals" And _
            strFormats(intIndex) <> "cgm" And _
            strFormats(intIndex) <> "dwf" And _
            strFormats(intIndex) <> "emf" And _
            strFormats(intIndex) <> "gbr" And _
            strFormats(intIndex) <> "jpeg" And _
            strFormats(intIndex) <> "pcx" And _
            strFormats(intIndex) <> "pdf" And _
            strFormats(intIndex) <> "pdfraster" And _
            strFormats(intIndex) <> "png" And _
            strFormats(intIndex) <> "ps" And _
            strFormats(intIndex) <> "tiff" And _
            strFormats(intIndex) <> "wmf" Then GoTo ErrorMessage
        Next

        'Get scale, check if valid
        If strCMDLine.IndexOf("/s") > -1 Then
            strValue = Mid(strCMDLine, strCMDLine.IndexOf("/s") + 4)
            strValue = Mid(strValue, 1, strValue.IndexOf(")"))
            strValue = Trim(strValue)
            ' The scale is given in percent. Example: /s(5) becomes 0.05, and without /s the
            ' scale is 1. Zero or negative values are rejected.
            dblScale = Double.Parse(Replace(strValue, ",", "."), Globalization.CultureInfo.InvariantCulture) / 100
            If dblScale <= 0 Then GoTo ErrorMessage
        Else
            dblScale = 1
        End If

        'Get rotation, check if valid
        If strCMDLine.IndexOf("/r") > -1 Then
            strValue = Mid(strCMDLine, strCMDLine.IndexOf("/r") + 4)
            strValue = Mid(strValue, 1, strValue.IndexOf(")"))
            strValue = Trim(strValue)
            ' As with the scale, a decimal comma is accepted, so "90,0" parses as 90. Any value
            ' from 0 to 270 passes, not only multiples of 90.
            dblRotation = Double.Parse(Replace(strValue, ",", "."), Globalization.CultureInfo.InvariantCulture)
            If dblRotation < 0 Or dblRotation > 270 Then GoTo ErrorMessage
        Else
            dblRotation = 0
        End If

        'Get color depth, check if valid
        If strCMDLine.IndexOf("/b") > -1 Then
            strValue = Mid(strCMDLine, strCMDLine.IndexOf("/b") + 4)
            strValue = Mid(strValue, 1, strValue.IndexOf(")"))
            strValue = Trim(strValue)
            ' Text that is not a number throws and jumps to ErrorMessage.
            intColorDepth = CInt(strValue)
            If intColorDepth <> 8 And intColorDepth <> 24 Then GoTo ErrorMessage
        Else
            ' The defaults are 24-bit colour, 300 dpi, scale 1 and rotation 0.
            intColorDepth = 24
        End If

        'Get resolution, check if valid
        If strCMDLine.IndexOf("/d") > -1 Then
            strValue = Mid(strCMDLine, strCMDLine.IndexOf("/d") + 4)
            strValue = Mid(strValue, 1, strValue.IndexOf(")"))
            strValue = Trim(strValue)
            intResolution = CInt(strValue)
            If intResolution <> 75 And intResolution <> 150 And intResolution <> 300 And intResolution <> 600 Then GoTo ErrorMessage
        Else
            intResolution = 300
        End If

        ' The current pen settings path is saved so that a /p override lasts only for this run. It
        ' is written back at RestorePenSettings, and at ErrorMessage once /p has been read.
        strPenSettingsCurrent = My.Settings.PersonalPenSettingsCurrent

        'Get Setpen file
        If strCMDLine.IndexOf("/p") > -1 Then
            strValue = Mid(strCMDLine, strCMDLine.IndexOf("/p") + 4)
            strValue = Mid(strValue, 1, strValue.IndexOf(")"))
            strValue = Replace(strValue, Chr(34), "")
            strValue = Trim(strValue)

            strSetPenFile = strValue
            Dim FI_PenSetFile As System.IO.FileInfo = New System.IO.FileInfo(strSetPenFile)

            If FI_PenSetFile.Exists = True Then
                ' Without /p, UsePenTable keeps whatever value the control already has. The
                ' PersonalPenSettings flag is not read on this path.
                AxScviewer3.UsePenTable = True
                ' The absolute path is stored because CheckPenSetFile reads this setting, not
                ' strSetPenFile.
                My.Settings.PersonalPenSettingsCurrent = FI_PenSetFile.FullName
            Else
                AxScviewer3.UsePenTable = False
                GoTo ErrorMessage
            End If
        End If

        'Load file
        ' Example: "c:\plots\a.b.plt" gives folder "c:\plots" and name "a.b". A path without "\"
        ' makes Substring throw.
        strFolder = strFileLoad.Substring(0, strFileLoad.LastIndexOf("\"))
        ' If the last "." comes before the last "\", the length is negative and Substring throws.
        strFileNameOnly = strFileLoad.Substring(strFileLoad.LastIndexOf("\") + 1, strFileLoad.LastIndexOf(".") - strFileLoad.LastIndexOf("\") - 1)

        AxScviewer3.LoadFile(strFileLoad)

        AxScviewer3.Rotation = dblRotation

        If AxScviewer3.UsePenTable = True Then
            ' A failed check may already have shown the pen dialog, but the command still ends at
            ' ErrorMessage.
            If CheckPenSetFile() = False Then
                AxScviewer3.CloseFile()
                GoTo ErrorMessage
            Else
                UsePenTable()
            End If
        Else
            For intIndex = 0 To 255
                AxScviewer3.SetPenState(intIndex, 1)
            Next
        End If


        ' /g and /m take no value, so only their presence is tested.
        If strCMDLine.IndexOf("/g") > -1 Then
            AxScviewer3.Grayscale = True
        Else
            AxScviewer3.Grayscale = False
        End If

        If strCMDLine.IndexOf("/m") > -1 Then
            AxScviewer3.Monochrome = True
        Else
            AxScviewer3.Monochrome = False
        End If

        ' "pdf" and "pdfraster" both get the ".pdf" extension. Listing both writes twice to one
        ' path, and the second write asks about overwriting, unless /f sends them to separate
        ' "pdf" and "pdfraster" subfolders.
        For intIndex = 0 To UBound(strFormats)
            strFileName = strFileNameOnly
            FileExtension = Nothing
            Select Case strFormats(intIndex)
                Case "bmp"
                    FileExtension = "bmp"
                Case "cals"
                    FileExtension = "cal"
                Case "cgm"
                    FileExtension = "cgm"
                Case "dwf"
                    FileExtension = "dwf"
                Case "emf"
                    FileExtension = "emf"
                Case "gbr"
                    FileExtension = "gbr"
                Case "jpeg"
                    FileExtension = "jpg"
                Case "pcx"
                    FileExtension = "pcx"
                Case "pdf"
                    FileExtension = "pdf"
                Case "pdfraster"
                    FileExtension = "pdf"
                Case "png"
                    FileExtension = "png"
                Case "ps"
                    FileExtension = "ps"
                Case "tiff"
                    FileExtension = "tif"
                Case "wmf"
                    FileExtension = "wmf"
            End Select

            If strCMDLine.IndexOf("/f") > -1 Then
                ' The subfolder is named after the format, not the extension, for example "jpeg"
                ' holding ".jpg" files. Unlike the batch path, a failure here jumps to
                ' ErrorMessage.
                System.IO.Directory.CreateDirectory(strFolder & "\" & strFormats(intIndex))
                strFileName = strFolder & "\" & strFormats(intIndex) & "\" & strFileName & "." & FileExtension
            Else
                strFileName = strFolder & "\" & strFileName & "." & FileExtension
            End If

            FI_SaveFileNameFirst = New System.IO.FileInfo(strFileName)
            strTimeOld = FI_SaveFileNameFirst.LastWriteTime.ToString
            FileHasChanged = True

            ' The same write-time check as in the batch path is used to detect an export that
            ' wrote nothing.
            If Not FI_SaveFileNameFirst.Exists() Then
                AxScviewer3.Export(strFileName, strFormats(intIndex), dblScale, intColorDepth, intResolution)
            Else
                Select Case MsgBox(My.Resources.strFILEALREADYEXISTS & ": '" + strFileName + "'. " + My.Resources.strOVERWRITE + "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Text)
                    Case MsgBoxResult.Yes
                        AxScviewer3.Export(strFileName, strFormats(intIndex), dblScale, intColorDepth, intResolution)
                    Case Else
                        FileHasChanged = False
                End Select
            End If

            FI_SaveFileNameSecond = New System.IO.FileInfo(strFileName)
            strTimeNew = FI_SaveFileNameSecond.LastWriteTime.ToString
            If (FileHasChanged = True) And (strTimeOld = strTimeNew) Then
                MsgBox(My.Resources.strPLOTCONVERTER & ": " & My.Resources.strFILEACCESSDENIED & "!" & vbCrLf & vbCrLf & "'" & strFileName & "' " & My.Resources.strCOULDNOTBECREATED & "!", MsgBoxStyle.Exclamation, Text)
            End If



        Next

        ' A single CloseFile follows all the exports, since one loaded file serves every format.
        AxScviewer3.CloseFile()

        ' /n suppresses only the completion message. Both routes restore the pen setting and close
        ' the form.
        If strCMDLine.IndexOf("/n") > -1 Then
            GoTo RestorePenSettings
        End If
        MsgBox(My.Resources.strPLOTCONVERTER & ": " & My.Resources.strCOMPLETED & "!", MsgBoxStyle.Information, Text)

RestorePenSettings:
        ' The saved value is written back even without /p, where it is unchanged.
        My.Settings.PersonalPenSettingsCurrent = strPenSettingsCurrent
        Close()
        Exit Sub

ErrorMessage:   ' Called when errors occur.
        ' An error raised before strPenSettingsCurrent was assigned leaves strSetPenFile as
        ' Nothing, so an unassigned value is never written into the setting.
        If strSetPenFile IsNot Nothing Then My.Settings.PersonalPenSettingsCurrent = strPenSettingsCurrent
        MsgBox(My.Resources.strCOMMANDLINEERROR & "!", MsgBoxStyle.Critical, Text)
        Close()

    End Sub

    ''' <summary>
    ''' Handles both output mode buttons. CheckedChanged fires for the button being checked and for
    ''' the one being cleared, and Button4 takes the text of the sender.
    ''' </summary>
    Private Sub RadioButton_OutputMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged, RadioButton1.CheckedChanged
        Dim rbSender As RadioButton = sender
        Button4.Text = rbSender.Text
        If RadioButton1.Checked = True Then
            RadioButton3.Enabled = True
            RadioButton4.Enabled = True
            RadioButton5.Enabled = True
            NumericUpDown4.Enabled = True
            Label18.Enabled = True
            CheckBox1.Enabled = True
            CheckBox2.Enabled = True
            ' NumericUpDown3 and Label17 follow the same rule as in CheckBox1_CheckedChanged:
            ' enabled only while CheckBox1 is unchecked.
            If CheckBox1.Checked = False Then
                NumericUpDown3.Enabled = True
                Label17.Enabled = True
            Else
                NumericUpDown3.Enabled = False
                Label17.Enabled = False
            End If
        Else
            RadioButton3.Enabled = False
            RadioButton4.Enabled = False
            RadioButton5.Enabled = False
            NumericUpDown3.Enabled = False
            NumericUpDown4.Enabled = False
            Label17.Enabled = False
            Label18.Enabled = False
            CheckBox1.Enabled = False
            CheckBox2.Enabled = False
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Keeps NumericUpDown3 and Label17 disabled while CheckBox1 is checked. The output mode
        ' handler applies the same rule when the mode changes.
        If CheckBox1.Checked = False Then
            NumericUpDown3.Enabled = True
            Label17.Enabled = True
        Else
            NumericUpDown3.Enabled = False
            Label17.Enabled = False
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Try
            ' Only the first selected item is changed, and items showing "-" cannot be marked.
            ' With no selection, SelectedItems(0) throws and NoFileSelected runs instead.
            If (ListView1.SelectedItems(0).SubItems(4).Text = "-") = False Then
                If CheckBox3.Checked = True Then
                    ListView1.SelectedItems(0).SubItems(4).Text = My.Resources.strYES
                Else
                    ListView1.SelectedItems(0).SubItems(4).Text = My.Resources.strNO
                End If
            End If
            DateienZaehlenPC()
        Catch
            NoFileSelected()
        End Try
    End Sub

    Sub CommandSwitcher()
        ' Builds a sample command from the prefix, a quoted "test.plt" and each enabled suffix, in
        ' order 1 to 3. The sample appears only in the tooltip, and only while the alternative
        ' command is on.
        Dim strTT As String = My.Settings.PMO_PrefixT & " ""test.plt"" "
        If My.Settings.PMO_Suffix1S = True Then strTT = strTT & My.Settings.PMO_Suffix1T
        If My.Settings.PMO_Suffix2S = True Then strTT = strTT & My.Settings.PMO_Suffix2T
        If My.Settings.PMO_Suffix3S = True Then strTT = strTT & My.Settings.PMO_Suffix3T

        If My.Settings.PMO_AlternativeCommand = False Then
            ToolStripStatusLabel2.Text = "  " & My.Resources.strAC & ": " & My.Resources.strOFF
            ToolStripStatusLabel2.ToolTipText = My.Resources.strALTERNATIVECOMMAND & ": " & My.Resources.strOFF
        Else
            ToolStripStatusLabel2.Text = "  " & My.Resources.strAC & ": " & My.Resources.strON
            ToolStripStatusLabel2.ToolTipText = My.Resources.strALTERNATIVECOMMAND & ": " & My.Resources.strON & vbCrLf & "[ " & strTT & " ]"
        End If
    End Sub

    Sub PenSwitcher()
        If My.Settings.PersonalPenSettings = False Then
            ToolStripStatusLabel3.Text = "  " & My.Resources.strPPS & ": " & My.Resources.strOFF
            ToolStripStatusLabel3.ToolTipText = My.Resources.strPERSONALPENSETTINGS & ": " & My.Resources.strOFF
        Else
            ToolStripStatusLabel3.Text = "  " & My.Resources.strPPS & ": " & My.Resources.strON
            ' The tooltip shows the current pen file path only when personal pen settings are on.
            ToolStripStatusLabel3.ToolTipText = My.Resources.strPERSONALPENSETTINGS & ": " & My.Resources.strON & vbCrLf & "[ " & My.Settings.PersonalPenSettingsCurrent & " ]"
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the file has an iPM_PersonalPenSettings element followed by a Version
    ''' element whose value equals PersonalPenSettingsVersion. Any exception, such as a missing
    ''' file, malformed XML or a non-numeric version, lands in Catch and reports the file as not
    ''' found. Every failure opens LoadPenSetFile before returning False, and False is returned even
    ''' if a valid file is then chosen.
    ''' </summary>
    Public Function CheckPenSetFile() As Boolean
        Dim strPenFile As String = My.Settings.PersonalPenSettingsCurrent
        Dim intVersion As Integer

        Dim Reader As XmlReader = Nothing
        Try
            Reader = Xml.XmlReader.Create(strPenFile)
            If Reader.ReadToFollowing("iPM_PersonalPenSettings") Then
                ' A missing Version element leaves the reader at end of file, so the next read
                ' throws and lands in Catch.
                Reader.ReadToFollowing("Version")
                ' The string is converted implicitly to Integer. Text that is not a number throws
                ' into Catch.
                intVersion = Reader.ReadElementContentAsString
                If intVersion <> PersonalPenSettingsVersion Then
                    Reader.Close()
                    MsgBox(My.Resources.strNOTAVALIDPENSETTINGSFILE & " (" & My.Resources.strWRONGVERSION & "): '" & strPenFile & "'!", MsgBoxStyle.Exclamation, My.Resources.strPERSONALPENSETTINGS)
                    LoadPenSetFile()
                    Return False
                End If
            Else
                Reader.Close()
                MsgBox(My.Resources.strNOTAVALIDPENSETTINGSFILE & ": '" & strPenFile & "'!", MsgBoxStyle.Exclamation, My.Resources.strPERSONALPENSETTINGS)
                LoadPenSetFile()
                Return False
            End If
            Reader.Close()
            Return True
        Catch
            If Reader IsNot Nothing Then Reader.Close()
            MsgBox(My.Resources.strFILENOTFOUND & ": '" & strPenFile & "'!", MsgBoxStyle.Exclamation, My.Resources.strPERSONALPENSETTINGS)
            LoadPenSetFile()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows the pen file dialog. Choosing a file stores its folder and path and checks it, and the
    ''' check's result is discarded. An invalid choice reopens the dialog through CheckPenSetFile,
    ''' so this repeats until a valid file is picked or the dialog is cancelled.
    ''' </summary>
    Sub LoadPenSetFile()
        ' Reset clears the file name and other state left by earlier uses of the shared dialog.
        OpenFileDialog1.Reset()
        OpenFileDialog1.InitialDirectory = My.Settings.FD_PenSetFile
        OpenFileDialog1.Filter = My.Resources.strPERSONALPENSETTINGS & " (*.xml)|*.xml"

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Remembers the folder for next time. A file chosen in the dialog always has a full
            ' path containing "\" or "/".
            My.Settings.FD_PenSetFile = OpenFileDialog1.FileName.Substring(0, OpenFileDialog1.FileName.LastIndexOfAny("\/".ToCharArray))
            My.Settings.PersonalPenSettingsCurrent = OpenFileDialog1.FileName
            CheckPenSetFile()
        End If
    End Sub

End Class
