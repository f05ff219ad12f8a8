' Runs the plot viewer and the plot manager on the main form: AxScviewer2 shows one plot file at a
' time with page selection and automatic landscape rotation, and AxScviewer3 is loaded file by
' file to print and measure plots. The list view is the shared state, with column 3 holding the
' copy count and column 4 a yes/no flag. A "-" in either column makes the bulk buttons skip that
' row. Printing walks the rows with a nonzero count and sends each copy raw, through a shell
' command or through the viewer control. It then optionally writes an HTML output record to the
' documents folder and opens it. Loading a file stores its folder in three settings, so later
' open, compare and export paths start there.
Imports System
Imports System.IO
Imports System.IO.Directory
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports SCVIEWERLib


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '-----------------------------
    ' evdeRen Plot Manager Konfig
    '-----------------------------
    Private Sub AutoRotation()
        'Pruefe auf optimale Plan-Ausrichtung
        Dim mWidth As Long
        Dim mHeight As Long

        With AxScviewer2
            ' Checks the extent after any current rotation, so a plan already turned to landscape
            ' is not turned again.
            .GetRotatedFileExtent(mWidth, mHeight)
            ' Both extents are divided by 40 and rounded by CInt, which rounds halves to even:
            ' 16820 / 40 = 420.5 becomes 420. Extents that match after rounding count as landscape
            ' and are not rotated.
            mWidth = CInt(mWidth / 40)
            mHeight = CInt(mHeight / 40)

            'Plan muss horizontal ausgerichtet sein
            If mHeight > mWidth Then
                ' Only a portrait extent with the setting on changes Rotation; a landscape plan
                ' keeps whatever rotation it already has.
                If My.Settings.PVR_AutoRotation = True Then
                    'Plan 90 / 270 drehen
                    If My.Settings.PVR_90 = True Then
                        .Rotation = 90
                    Else
                        .Rotation = 270
                    End If
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Shows a plot file in AxScviewer2 and configures pens and page navigation for it. For any
    ''' other file type it opens the file with its associated program and reports failures.
    ''' TabSwitcher and RotationChecker run at the end on both paths.
    ''' </summary>
    Private Sub PlotViewer_LoadFile(ByVal PlotFile As String)
        Dim mPen As Integer
        Dim mPage As Integer

        'Pruefen ob PLT Datei
        If CheckIfPlotFile(PlotFile) = True Then

            'Save speichern
            My.Settings.FD_PV_OpenPlotFile = PlotFile.Substring(0, PlotFile.LastIndexOfAny("\/".ToCharArray))
            ' The compare and export folders follow the folder of the file just opened.
            My.Settings.FD_PV_OpenCompareFile = My.Settings.FD_PV_OpenPlotFile                  'Alternative Pfade anpassen
            My.Settings.FD_PV_ExportPlotFile = My.Settings.FD_PV_OpenPlotFile                   'Alternative Pfade anpassen

            'Soeben geladenes File anzeigen
            TabControl1.SelectedIndex = 1

            'ProgressBar konfigurieren
            ToolStripProgressBar1.Visible = True
            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Minimum = 0
            ToolStripProgressBar1.Maximum = 100


            'File anzeigen
            AxScviewer2.LoadFile(PlotFile)
            ' Load, reset, then AutoRotation, so the reset cannot undo the rotation chosen
            ' afterwards. The fit-to-page zoom comes last, so it fits the rotated plan.
            AxScviewer2_RESET()
            AutoRotation()

            'Zoom
            AxScviewer2.SetZoomType(enumZoomType.ZoomType_FitToPage)

            ' PlotFile must contain a "\" or "/": LastIndexOfAny returns -1 otherwise and Substring
            ' throws, here and in the settings lines above.
            PlotViewerPathName = PlotFile.Substring(0, PlotFile.LastIndexOfAny("\/".ToCharArray))               ' Pfad ohne Datei für ToolStripComboBox
            PlotViewerFileName = PlotFile.Substring(PlotFile.LastIndexOfAny("\/".ToCharArray) + 1)              ' Datei

            'PenSet laden
            AxScviewer2.UsePenTable = My.Settings.PersonalPenSettings
            ' Reads back the property just set from the setting to choose between the personal pen
            ' table and the default pens.
            If AxScviewer2.UsePenTable = True Then
                'evdeRen PlotManager Configuration.xml lesen
                If CheckPenSetFile() Then
                    'Penset laden
                    Call UsePenTable()
                End If
            Else
                'Original Penset laden
                For mPen = 0 To 255
                    ' Sets each of the 256 pen indices 0–255 to state 1, undoing any pen table
                    ' left from an earlier file.
                    AxScviewer2.SetPenState(mPen, 1)
                Next
            End If

            'DropDown für Plot-Seite
            ToolStripComboBox1.Items.Clear()
            ' The page drop-down and page menu items appear only for files with more than one
            ' page, with entries such as "Page 2/3".
            If AxScviewer2.GetNumPages > 1 Then
                'Drop-Down einblenden
                ToolStripComboBox1.Visible = True
                For mPage = 1 To AxScviewer2.GetNumPages
                    ToolStripComboBox1.Items.Add(My.Resources.strPAGE & " " & mPage & "/" & AxScviewer2.GetNumPages)
                Next
                ' Selecting index 0 after Clear raises SelectedIndexChanged, so the handler below
                ' shows the first page with rotation and zoom applied.
                ToolStripComboBox1.SelectedIndex = 0

                'Sperator einblenden
                ToolStripSeparator20.Visible = True

                'Menu aufklappen
                Page1ToolStripMenuItem.Visible = True
                Page2ToolStripMenuItem.Visible = True
            Else
                'Drop-Down ausblenden
                ToolStripComboBox1.Visible = False

                'Sperator ausblenden
                ToolStripSeparator20.Visible = False

                'Menu einklappen
                Page1ToolStripMenuItem.Visible = False
                Page2ToolStripMenuItem.Visible = False
            End If

            'ProgressBar ausblenden
            ToolStripProgressBar1.Visible = False

        Else
            ' EndsWith is case-sensitive, so "A.PLT" is still passed to the shell, while a
            ' lowercase ".plt" file that failed the plot check gets no message at all.
            Try
                If Not PlotFile.EndsWith(".plt") Then
                    Process.Start(PlotFile)
                End If
            Catch
                ' Reached when Process.Start throws. An existing file then means no usable
                ' association, and a missing one means the list is stale, so only the missing case
                ' refreshes the list.
                Dim mFileInfo As New IO.FileInfo(PlotFile)

                'Datei existiert
                If mFileInfo.Exists Then
                    MsgBox(My.Resources.strUNKNOWNFILETYPE & "!", MsgBoxStyle.Exclamation, Text)
                Else
                    MsgBox(My.Resources.strFILENOTFOUND & ":  '" & PlotFile & "'!", MsgBoxStyle.Exclamation, Text)

                    'List nachladen
                    ListView1_Fill()
                End If
            End Try
        End If

        Call TabSwitcher()
        Call RotationChecker()

    End Sub

    ''' <summary>
    ''' The combo index is 0-based and goes straight into CurrentPage; the print loop below uses the
    ''' same 0-based numbering.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        AxScviewer2.CurrentPage = ToolStripComboBox1.SelectedIndex
        AutoRotation()

        AxScviewer2.SetZoomType(enumZoomType.ZoomType_FitToPage)

        Call TabSwitcher()
        Call RotationChecker()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Reloads the file currently held in AxScviewerCurrentFile, re-running rotation, pen and
        ' page setup.
        Call PlotViewer_LoadFile(AxScviewerCurrentFile)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim mSelect As Integer
        '-----------------------
        ' evdeRen Plot Manager
        '-----------------------
        For mSelect = 0 To Me.ListView1.Items.Count - 1
            ' Rows marked "-" in the copies column are left alone; every other row gets the
            ' spinner value, and the count is then recomputed.
            If Me.ListView1.Items(mSelect).SubItems(3).Text <> "-" Then
                ListView1.Items(mSelect).SubItems(3).Text = NumericUpDown2.Value.ToString
            End If
        Next
        Call DateienZaehlenPM()
    End Sub

    ''' <summary>
    ''' Prints every list row with a copy count other than "0" or "-" on the printer named in
    ''' ComboBox1, then optionally writes and opens an HTML output record.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' CInt throws if Label16 does not hold a number.
        If CInt(Label16.Text) < 1 Then
            MsgBox(My.Resources.strPLOTMANAGER & ": " & My.Resources.strNOFILESSELECTED & "!", MsgBoxStyle.Exclamation, Text)
        Else
            Dim PrinterExists As Boolean = False
            Dim strPrinter As String

            ' The printer name in the combo must match an installed printer exactly before
            ' anything is sent.
            For Each strPrinter In PrinterSettings.InstalledPrinters
                If strPrinter = ComboBox1.Text Then
                    PrinterExists = True
                End If
            Next

            If PrinterExists = False Then
                MsgBox(My.Resources.strPRINTERNOTFOUND & "!", MsgBoxStyle.Exclamation, Text)
            Else
                '------------------------
                ' evdeRen Plot Manager
                '-----------------------
                'Selection
                Dim mSelect As Integer
                'File Exist
                Dim mFileInfo As IO.FileInfo
                'Copies
                Dim mCopies As Integer
                Dim mSelect2 As Integer

                ToolStripProgressBar1.Visible = True
                ToolStripProgressBar1.Value = 0
                ToolStripProgressBar1.Minimum = 0
                ToolStripProgressBar1.Maximum = Label16.Text

                '-----------------------
                ' Config
                '-----------------------
                Dim mAlternativeCommand As Boolean
                Dim mPrefix As String
                Dim mSuffix As String

                mAlternativeCommand = My.Settings.PMO_AlternativeCommand
                mPrefix = My.Settings.PMO_PrefixT
                mSuffix = Nothing

                ' The three suffix flags are checked in order and the last true one wins: with
                ' flags 1 and 3 set, Suffix3T is used. With none set, mSuffix stays Nothing and
                ' concatenates as an empty string.
                If My.Settings.PMO_Suffix1S = True Then
                    mSuffix = My.Settings.PMO_Suffix1T
                End If

                If My.Settings.PMO_Suffix2S = True Then
                    mSuffix = My.Settings.PMO_Suffix2T
                End If

                If My.Settings.PMO_Suffix3S = True Then
                    mSuffix = My.Settings.PMO_Suffix3T
                End If

                Dim mFile As String = Nothing
                Dim mPrinterConf As String = Nothing

                For mSelect = 0 To Me.ListView1.Items.Count - 1
                    If Me.ListView1.Items(mSelect).SubItems(3).Text <> "0" And Me.ListView1.Items(mSelect).SubItems(3).Text <> "-" Then
                        ' Rows hold only the file name; the folder comes from Button1's text.
                        mFile = Button1.Text & "\" & Me.ListView1.Items(mSelect).Text
                        mFileInfo = New IO.FileInfo(mFile)
                        ' A missing file stops the whole run, but copies already sent stay sent
                        ' and no output record is written.
                        If Not mFileInfo.Exists Then
                            Call MsgBox(My.Resources.strFILENOTFOUND & ":  '" & mFile & "'!", MsgBoxStyle.Exclamation, Text)
                            ToolStripProgressBar1.Visible = False
                            Call ListView1_Fill()
                            Exit Sub
                        End If
                        ' The copy count text converts implicitly to a number: "3" runs the loop
                        ' three times, once per copy.
                        For mCopies = 1 To Me.ListView1.Items(mSelect).SubItems(3).Text
                            ToolStripProgressBar1.Value += 1
                            '-----------------------
                            ' evdeRen Config Start
                            '-----------------------
                            If RadioButton2.Checked = True And mAlternativeCommand = False Then
                                'RawPrinterHelper DGRAM
                                'Print DWG, DXF, PLT
                                Call RawPrinterHelper.SendFileToPrinter(ComboBox1.Text, mFile)
                                ' mPrinterConf ends up holding the value from the last copy
                                ' printed and is shown as the plotter line of the output record.
                                mPrinterConf = ComboBox1.Text
                            End If
                            '-----------------------
                            ' evdeRen Config Ende
                            '-----------------------
                            If RadioButton2.Checked = True And mAlternativeCommand = True Then
                                'CMD Datei senden
                                'Print DWG, DXF, PLT
                                Shell("cmd /c " & mPrefix & " " & Chr(34) & mFile & Chr(34) & " " & mSuffix, AppWinStyle.Hide)
                                ' In command mode the record shows the suffix in place of a
                                ' printer name.
                                mPrinterConf = mSuffix
                            End If
                            If RadioButton1.Checked = True Then
                                ' The file is loaded again for each copy, so pens, colour mode,
                                ' scale and rotation are applied anew every time.
                                AxScviewer3.LoadFile(mFile)
                                'PenSet laden
                                AxScviewer3.UsePenTable = My.Settings.PersonalPenSettings
                                If AxScviewer3.UsePenTable = True Then
                                    ' A failed pen-set check ends the whole run at this point,
                                    ' after closing the file and hiding the bar.
                                    If Not CheckPenSetFile() Then
                                        AxScviewer3.CloseFile()
                                        ToolStripProgressBar1.Visible = False
                                        Exit Sub
                                    Else
                                        'Penset laden
                                        Call UsePenTable()
                                    End If
                                Else
                                    'Original Penset laden
                                    For mSelect2 = 0 To 255
                                        AxScviewer3.SetPenState(mSelect2, 1)
                                    Next
                                End If

                                ' The form's output options are copied onto the control before
                                ' printing: grayscale, monochrome, fit, centring, scale and
                                ' rotation.
                                AxScviewer3.Grayscale = RadioButton4.Checked
                                AxScviewer3.Monochrome = RadioButton5.Checked
                                AxScviewer3.PrintFitToPaper = CheckBox1.Checked
                                AxScviewer3.PrintCenterOnPaper = CheckBox2.Checked
                                AxScviewer3.PrintScale = NumericUpDown3.Value
                                AxScviewer3.Rotation = NumericUpDown4.Value
                                ' Turns off the default printer so that the printer selected on
                                ' the next line is used.
                                AxScviewer3.UseDefaultPrinter = False

                                AxScviewer3.SelectPrinter("", ComboBox1.Text, "")
                                ' Each page from 0 to GetNumPages−1 is printed for this copy, so a
                                ' 3-page file with 2 copies prints 6 sheets.
                                For mSelect2 = 0 To AxScviewer3.GetNumPages - 1
                                    AxScviewer3.CurrentPage = mSelect2
                                    AxScviewer3.Print()
                                Next

                                ' The file is closed after each copy before the next load.
                                AxScviewer3.CloseFile()

                                'Ebene 2 den Druckerin der Console setzen
                                mPrinterConf = ComboBox1.Text

                            End If
                            '-----------------------
                            ' evdeRen Config Ende
                            '-----------------------
                        Next
                    End If
                Next

                '--------------------------------------------------
                If My.Settings.PMO_CreateOutputRecord = True Then

                    'Information sammeln
                    Directory.CreateDirectory(FileIO.SpecialDirectories.MyDocuments + "\evdeRen PlotManager")
                    ' Date and time in the name give each run its own record file.
                    Dim mHTMLFile As String = "evdeRen PlotManager " & Format(Now(), "yyy-MM-dd") & " " & Format(Now(), "HH-mm-ss") & ".html"
                    Dim mArea As Double = 0
                    Dim mTotalCopies As Integer = 0

                    ' False overwrites any existing file of the same name; text is written in the
                    ' Windows-1252 code page.
                    Dim mSw As New System.IO.StreamWriter(FileIO.SpecialDirectories.MyDocuments + "\evdeRen PlotManager\" & mHTMLFile, False, System.Text.Encoding.GetEncoding(1252))
                    mSw.WriteLine("<html>")
                    mSw.WriteLine("<head>")
                    mSw.WriteLine("<title>evdeRen PlotManager " & My.Resources.strOUTPUTRECORD & "</title>")
                    mSw.WriteLine("<style type=text/css>")
                    mSw.WriteLine("<!--")
                    mSw.WriteLine("body { scrollbar-face-color: #ffffff; scrollbar-highlight-color: #cccccc; scrollbar-3dlight-color: #cccccc; scrollbar-shadow-color: #cccccc; scrollbar-darkshadow-color: #cccccc; scrollbar-track-color: #ffffff; scrollbar-arrow-color: #cccccc; }")
                    mSw.WriteLine("body, p, td { font-family: VERDANA,ARIAL,HELVETICA; font-size: 12px; font-weight: bold; color: #000000; }")
                    mSw.WriteLine("td.head_l { background-color: #eeeeee; border: solid 1px #000000; white-space: nowrap; }")
                    mSw.WriteLine("td.head_r { background-color: #eeeeee; border-top: solid 1px #000000; border-right: solid 1px #000000; border-bottom: solid 1px #000000; white-space: nowrap; }")
                    mSw.WriteLine("td.field_l { border-left: solid 1px #000000; border-right: solid 1px #000000; border-bottom: solid 1px #000000; white-space: nowrap; }")
                    mSw.WriteLine("td.field_r { border-right: solid 1px #000000; border-bottom: solid 1px #000000; white-space: nowrap; }")
                    mSw.WriteLine("-->")
                    mSw.WriteLine("</style>")
                    mSw.WriteLine("</head>")
                    mSw.WriteLine("<body>")
                    mSw.WriteLine("<table width=100% cellpadding=4 cellspacing=2>")

                    'Kopfdaten
                    mSw.WriteLine("<tr><td class=head_l colspan=5>evdeRen PlotManager " & My.Resources.strOUTPUTRECORD & "</td>")
                    mSw.WriteLine("<td class=head_r colspan=2><div align=right>" & Now() & "</div></td></tr>")
                    mSw.WriteLine("<tr><td colspan=7 class=field_l>" & My.Resources.strFOLDER & ": " & Button1.Text & "</td></tr>")
                    mSw.WriteLine("<tr><td colspan=7 class=field_l>" & My.Resources.strPLOTTER & ": " & mPrinterConf & "</td></tr>")
                    mSw.WriteLine("<tr><td colspan=7 height=10>&nbsp;</td></tr>")

                    'Massdaten
                    mSw.WriteLine("<tr><td class=head_l width=100%>" & _
                        My.Resources.strFILENAME & ":</td><td class=head_r><div align=right>" & _
                        My.Resources.strPAGE & ":</div></td><td class=head_r>" & _
                        My.Resources.strPAPERSIZE & " (mm):</td><td class=head_r>" & _
                        My.Resources.strDRAWINGSIZE & " (mm):</td><td class=head_r>" & _
                        My.Resources.strORIENTATION & ":</td><td class=head_r><div align=right>" & _
                        My.Resources.strSQUAREMETER & " (m²):</div></td><td class=head_r><div align=right>" & _
                        My.Resources.strCOPIES & ":</div></td></tr>")

                    ' Second pass over the same rows: each selected file is reopened in
                    ' AxScviewer3 only to read its page count and sizes.
                    For mSelect = 0 To Me.ListView1.Items.Count - 1
                        If Me.ListView1.Items(mSelect).SubItems(3).Text <> "0" And Me.ListView1.Items(mSelect).SubItems(3).Text <> "-" Then
                            mFile = Button1.Text & "\" & Me.ListView1.Items(mSelect).Text
                            AxScviewer3.LoadFile(mFile)
                            ' Adds pages times copies: 3 pages with 2 copies add 6 to the total.
                            mTotalCopies = mTotalCopies + (AxScviewer3.GetNumPages * CInt(Me.ListView1.Items(mSelect).SubItems(3).Text))
                            For mSelect2 = 0 To AxScviewer3.GetNumPages - 1
                                Dim mPaperHeight As Double
                                Dim mPaperWidth As Double
                                Dim mDrawingHeight As Long
                                Dim mDrawingWidth As Long
                                Dim mFormatPlot As String
                                Dim mLandscapePortrait As String
                                Dim mPaperFormat As String
                                Dim mPlotArea As Double
                                Dim mFormatAreaPlot As String



                                AxScviewer3.CurrentPage = mSelect2
                                AxScviewer3.GetPaperSize(mPaperHeight, mPaperWidth)

                                'Handle Paper Orientation Portrait, Landscape, Square
                                AxScviewer3.GetRotatedFileExtent(mDrawingWidth, mDrawingHeight)

                                ' Scaled by 40 and rounded to whole numbers, the same as in
                                ' AutoRotation, before the values are shown as millimetres.
                                mPaperHeight = CInt(mPaperHeight / 40)
                                mPaperWidth = CInt(mPaperWidth / 40)
                                mDrawingWidth = CInt(mDrawingWidth / 40)
                                mDrawingHeight = CInt(mDrawingHeight / 40)

                                'Calculating the area
                                mPlotArea = mDrawingWidth * mDrawingHeight * Me.ListView1.Items(mSelect).SubItems(3).Text * 0.000001
                                ' The page area is formatted to two decimals and converted back,
                                ' so each page is rounded before summing: 0.999108 adds 1.00.
                                mArea = mArea + Format(mPlotArea, "#,##0.00")

                                '----------------
                                ' Standardformat
                                '----------------
                                mLandscapePortrait = Nothing
                                ' A square drawing is reported as landscape.
                                If mDrawingHeight > mDrawingWidth Then
                                    mLandscapePortrait = My.Resources.strPORTRAIT
                                Else
                                    mLandscapePortrait = My.Resources.strLANDSCAPE
                                End If

                                mPaperFormat = Nothing
                                mFormatPlot = Nothing
                                mFormatAreaPlot = Nothing

                                ' A zero in either paper dimension is shown as a red "not defined"
                                ' instead of the size.
                                If mPaperHeight <> 0 And mPaperWidth <> 0 Then
                                    mPaperFormat = mPaperHeight & " x " & mPaperWidth
                                Else
                                    mPaperFormat = "<font color=""#FF0000"">" & My.Resources.strNOTDEFINED & "</font>"
                                End If

                                ' A zero drawing dimension marks size and orientation in red, and
                                ' the area (then 0.00) is shown in red too.
                                If mDrawingWidth <> 0 And mDrawingHeight <> 0 Then
                                    mFormatPlot = mDrawingWidth & " x " & mDrawingHeight
                                    mFormatAreaPlot = Format(mPlotArea, "#,##0.00")
                                Else
                                    mFormatPlot = "<font color=""#FF0000"">" & My.Resources.strNOTDEFINED & "</font>"
                                    mLandscapePortrait = "<font color=""#FF0000"">" & My.Resources.strNOTDEFINED & "</font>"
                                    mFormatAreaPlot = "<font color=""#FF0000"">" & Format(mPlotArea, "#,##0.00") & "</font>"
                                End If

                                ' One table row per page: name, page i/n, paper, drawing,
                                ' orientation, area and the copy count text.
                                mSw.WriteLine("<tr><td class=field_l>" & Me.ListView1.Items(mSelect).Text & _
                                "</td><td class=field_r><div align=right>" & mSelect2 + 1 & "/" & AxScviewer3.GetNumPages & _
                                "</div></td><td class=field_r>" & mPaperFormat & _
                                "</td><td class=field_r>" & mFormatPlot & _
                                "</td><td class=field_r>" & mLandscapePortrait & _
                                "</td><td class=field_r><div align=right>" & mFormatAreaPlot & _
                                "</div></td><td class=field_r><div align=right>" & Me.ListView1.Items(mSelect).SubItems(3).Text & "</div></td></tr>")

                            Next
                            ' Closed after all its pages are measured, before the next row is
                            ' loaded.
                            AxScviewer3.CloseFile()
                        End If
                    Next
                    mSw.WriteLine("<tr><td colspan=7 height=10>&nbsp;</td></tr>")
                    mSw.WriteLine("<tr><td class=head_l colspan=5><div align=right>" & My.Resources.strTOTAL & ":</div></td>")
                    mSw.WriteLine("<td class=head_r><div align=right>" & Format(mArea, "#,##0.00") & "</div></td>")
                    mSw.WriteLine("<td class=head_r><div align=right>" & mTotalCopies & "</div></td></tr>")
                    mSw.WriteLine("<tr><td colspan=7 height=10>" & My.Resources.strCREATED & " " & "evdeRen PlotManager " & Version & "</td></tr>")
                    mSw.WriteLine("</table>")
                    mSw.WriteLine("</body>")
                    mSw.WriteLine("</html>")
                    ' The writer is closed before the file is opened, so the associated program
                    ' reads complete content.
                    mSw.Close()
                    Process.Start(FileIO.SpecialDirectories.MyDocuments + "\evdeRen PlotManager\" & mHTMLFile)

                End If
                '---------------------------------------------------

                ToolStripProgressBar1.Visible = False
                ' The list is refilled before the completion message.
                Call ListView1_Fill()

                MsgBox(My.Resources.strPLOTMANAGER & ": " & My.Resources.strCOMPLETED & "!", MsgBoxStyle.Information, Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the flag column to yes on every row not marked "-". CheckBox3 is then synced to the
    ''' selected row. Without a selection, SelectedItems(0) throws, the empty Catch swallows it and
    ''' CheckBox3 keeps its state. The count is recomputed either way.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim mSelect As Integer
        Try
            For mSelect = 0 To Me.ListView1.Items.Count - 1
                If Me.ListView1.Items(mSelect).SubItems(4).Text <> "-" Then
                    ListView1.Items(mSelect).SubItems(4).Text = My.Resources.strYES
                End If
            Next
            If ListView1.SelectedItems(0).SubItems(4).Text = My.Resources.strYES Then
                CheckBox3.Checked = True
            Else
                CheckBox3.Checked = False
            End If

        Catch
        End Try
        Call DateienZaehlenPC()
    End Sub

    ''' <summary>
    ''' The counterpart of Button5: sets every flag not marked "-" to no. CheckBox3 is then synced
    ''' to the selected row the same way, and the empty Catch likewise hides a missing selection.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim mSelect As Integer
        Try
            For mSelect = 0 To Me.ListView1.Items.Count - 1
                If Me.ListView1.Items(mSelect).SubItems(4).Text <> "-" Then
                    ListView1.Items(mSelect).SubItems(4).Text = My.Resources.strNO
                End If
            Next
            If ListView1.SelectedItems(0).SubItems(4).Text = My.Resources.strYES Then
                CheckBox3.Checked = True
            Else
                CheckBox3.Checked = False
            End If

        Catch
        End Try
        ' Runs outside the Try, so the count is recomputed even when no row is selected.
        Call DateienZaehlenPC()

    End Sub

End Class
