' Plot-viewer menu logic for the main form, plus four ListView comparers used for sorting file
' lists. Each menu handler is wired to two menu items per command and branches on which item
' raised the click, then drives the AxScviewer2 control (open, close, export, compare, print,
' rotate, zoom, page, display options). PlotViewerPathName and PlotViewerFileName describe the
' loaded file: the export and information commands read them and the close command clears them.
' Every command that changes rotation or page calls TabSwitcher and then RotationChecker, so the
' rotation check marks are rebuilt from the control's current Rotation. UsePenTable writes one pen
' table into all three viewer controls.
Imports System.IO
Imports System.IO.File
Imports System.Xml
Imports AxSCVIEWERLib
Imports SCVIEWERLib
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Procedures/Functions"

    ''' <summary>
    ''' Reads 256 pen entries from the XML file named in PersonalPenSettingsCurrent and applies each
    ''' one to AxScviewer1, AxScviewer2 and AxScviewer3.
    ''' </summary>
    Sub UsePenTable()
        Dim PenSettingsCurrent As String = My.Settings.PersonalPenSettingsCurrent
        Dim XmlRead As XmlReader = Nothing
        Try
            XmlRead = XmlReader.Create(PenSettingsCurrent)
            Dim Pen As Integer = 0
            ' Pen only counts iterations from 0 to 255, so exactly 256 entries are read; which pen
            ' is changed comes from the Number element in the file, not from Pen.
            Do
                ' ReadToFollowing only moves forward, so each entry's elements must appear in the
                ' order Number, Width, Color, Style, State, or the reader skips past the ones it
                ' needs.
                XmlRead.ReadToFollowing("Number")
                Dim Number As Integer = XmlRead.ReadElementContentAsInt
                XmlRead.ReadToFollowing("Width")
                ' Width is read as text and converted to Double by implicit conversion, so the
                ' decimal separator in the file must match the current culture.
                Dim Width As Double = XmlRead.ReadElementContentAsString
                XmlRead.ReadToFollowing("Color")
                Dim Color As Integer = XmlRead.ReadElementContentAsInt
                XmlRead.ReadToFollowing("Style")
                Dim Style As Integer = XmlRead.ReadElementContentAsInt
                XmlRead.ReadToFollowing("State")
                Dim State As Integer = XmlRead.ReadElementContentAsInt
                ' Both the pen entry and its state go to all three viewers, so they draw with the
                ' same pen table.
                AxScviewer1.SetPenTableEntry(Number, Width, Color, Style)
                AxScviewer1.SetPenState(Number, State)
                AxScviewer2.SetPenTableEntry(Number, Width, Color, Style)
                AxScviewer2.SetPenState(Number, State)
                AxScviewer3.SetPenTableEntry(Number, Width, Color, Style)
                AxScviewer3.SetPenState(Number, State)
                Pen = Pen + 1
            Loop Until Pen > 255
            XmlRead.Close()
        Catch
            If XmlRead IsNot Nothing Then XmlRead.Close()
            MsgBox(My.Resources.strNOTAVALIDPENSETTINGSFILE & ": '" & PenSettingsCurrent & "'!", MsgBoxStyle.Exclamation, My.Resources.strPERSONALPENSETTINGS)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the options dialog modally without first writing optTC, unlike the File4 and Print4
    ''' branches.
    ''' </summary>
    Sub OpenOptions()
        Dim objOptions As New FormOptionen
        objOptions.ShowDialog()
        objOptions = Nothing
    End Sub

    ''' <summary>
    ''' Returns the text after the last backslash. For "C:\plots\a.plt", LastIndexOf gives 8, so the
    ''' substring starts at 9 with length 14 - 8 - 1 = 5, giving "a.plt". With no backslash,
    ''' LastIndexOf returns -1 and the whole string comes back. Forward slashes are not treated as
    ''' separators.
    ''' </summary>
    Function FileFromPath(ByVal strPath As String) As String
        Return strPath.Substring(strPath.LastIndexOf("\") + 1, (strPath.Length - strPath.LastIndexOf("\") - 1))
    End Function

    ''' <summary>
    ''' One handler serves six commands, each reachable from two menu items. The If blocks are
    ''' independent, but only one can match the sender, so an Exit Sub in one block cannot skip
    ''' another command.
    ''' </summary>
    Private Sub File_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File1ToolStripMenuItem.Click, File2ToolStripMenuItem.Click, File3ToolStripMenuItem.Click, File4ToolStripMenuItem.Click, File5ToolStripMenuItem.Click, File6ToolStripMenuItem.Click, File1ToolStripMenuItem1.Click, File2ToolStripMenuItem1.Click, File3ToolStripMenuItem1.Click, File4ToolStripMenuItem1.Click, File5ToolStripMenuItem1.Click, File6ToolStripMenuItem1.Click

        Dim SelectedItem As ToolStripMenuItem
        SelectedItem = sender

        '*************************************************************************************

        If SelectedItem Is File1ToolStripMenuItem Or SelectedItem Is File1ToolStripMenuItem1 Then
            ' Reset clears whatever the export or compare branches left on the shared dialog
            ' before this branch sets its own directory and filter.
            OpenFileDialog1.Reset()
            OpenFileDialog1.InitialDirectory = My.Settings.FD_PV_OpenPlotFile
            OpenFileDialog1.Filter = My.Resources.strFILTER1 & " (*.plt)|*.plt|" & My.Resources.strFILTER2 & " (*.*)|*.*"
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                ' Loading itself is left to PlotViewer_LoadFile. Unlike the compare branch, this
                ' branch stores no directory setting.
                PlotViewer_LoadFile(OpenFileDialog1.FileName)
            Else
                Exit Sub
            End If
        End If

        '*************************************************************************************

        If SelectedItem Is File2ToolStripMenuItem Or SelectedItem Is File2ToolStripMenuItem1 Then
            ' Closing a file also closes any compare overlay and hides the compare label and page
            ' navigation controls, so no stale controls remain for the next file.
            AxScviewer2.CloseCompareDocument()
            ToolStripLabel1.Visible = False
            ToolStripComboBox1.Visible = False
            ToolStripSeparator20.Visible = False
            Page1ToolStripMenuItem.Visible = False
            Page2ToolStripMenuItem.Visible = False
            AxScviewer2.CloseFile()
            ' Clearing these fields matters because the export branch and the information dialog
            ' read them.
            PlotViewerPathName = Nothing
            PlotViewerFileName = Nothing
            TabControl1.SelectedIndex = 0
        End If

        '*************************************************************************************

        If SelectedItem Is File3ToolStripMenuItem Or SelectedItem Is File3ToolStripMenuItem1 Then
            SaveFileDialog1.Reset()
            ' Suggests the loaded file's name without its extension. This expects
            ' PlotViewerFileName to be set and to contain a dot: Substring(0, -1) or a Nothing
            ' value would throw here.
            SaveFileDialog1.FileName = PlotViewerFileName.Substring(0, PlotViewerFileName.LastIndexOf("."))
            SaveFileDialog1.InitialDirectory = My.Settings.FD_PV_ExportPlotFile
            ' The order of these 14 filter entries must match the FilterIndex cases below. The two
            ' PDF entries share the *.pdf extension and are told apart only by their index (9 and
            ' 10).
            SaveFileDialog1.Filter = "*.bmp - BMP (Windows Bitmap)|*.bmp" &
                            "|*.cal - CALS (CALS Type 1 CCITT-G4 Raster Format)|*.cal" &
                            "|*.cgm - CGM (Computer Graphics Metafile)|*.cgm" &
                            "|*.dwf - DWF (Drawing Web Format)|*.dwf" &
                            "|*.emf - EMF (Windows Enhanced Metafile)|*.emf" &
                            "|*.gbr - GBR (Gerber RS274X)|*.gbr" &
                            "|*.jpg - JPEG (JFIF Compliant)|*.jpg" &
                            "|*.pcx - PCX (Paintbrush Format)|*.pcx" &
                            "|*.pdf - PDF (Acrobat PDF)|*.pdf" &
                            "|*.pdf - PDFRASTER (Acrobat PDF raster)|*.pdf" &
                            "|*.png - PNG (Portable Network Graphics)|*.png" &
                            "|*.ps - PS (Adobe Postscript)|*.ps" &
                            "|*.tif - TIFF (Tagged Image File Format)|*.tif" &
                            "|*.wmf - WMF (Windows Metafile)|*.wmf"
            ' Restores the format chosen last time. The index is saved again after a successful
            ' dialog.
            SaveFileDialog1.FilterIndex = My.Settings.PV_FilterIndex
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                ' Keeps only the directory: for "C:\out\a.png" the text before the last separator
                ' is "C:\out". Either slash counts as a separator.
                My.Settings.FD_PV_ExportPlotFile = SaveFileDialog1.FileName.Substring(0, SaveFileDialog1.FileName.LastIndexOfAny("\/".ToCharArray))
                My.Settings.PV_FilterIndex = SaveFileDialog1.FilterIndex

                ToolStripProgressBar1.Visible = True
                ToolStripProgressBar1.Value = 0
                ToolStripProgressBar1.Minimum = 0
                ' A range of 0 to 1 gives a single step, which is taken after Export returns.
                ToolStripProgressBar1.Maximum = 1

                Dim strFormatExport As String = Nothing
                ' FilterIndex is 1-based, and each case maps one filter entry to the format name
                ' passed to Export.
                Select Case SaveFileDialog1.FilterIndex
                    Case 1 : strFormatExport = "bmp"
                    Case 2 : strFormatExport = "cals"
                    Case 3 : strFormatExport = "cgm"
                    Case 4 : strFormatExport = "dwf"
                    Case 5 : strFormatExport = "emf"
                    Case 6 : strFormatExport = "gbr"
                    Case 7 : strFormatExport = "jpeg"
                    Case 8 : strFormatExport = "pcx"
                    Case 9 : strFormatExport = "pdf"
                    Case 10 : strFormatExport = "pdfraster"
                    Case 11 : strFormatExport = "png"
                    Case 12 : strFormatExport = "ps"
                    Case 13 : strFormatExport = "tiff"
                    Case 14 : strFormatExport = "wmf"
                End Select
                ' The setting holds a percentage, so 150 becomes a scale of 1.5.
                Dim Scale As Double = My.Settings.PVE_Scale / 100
                Dim iColorDepth As Integer = My.Settings.PVE_ColorDepth
                ' Stored index 0 maps to 8 bits and 1 to 24 bits. Any other stored value is passed
                ' to Export unchanged.
                Select Case iColorDepth
                    Case 0 : iColorDepth = 8
                    Case 1 : iColorDepth = 24
                End Select
                Dim iResolution As Integer = My.Settings.PVE_Resolution
                ' Indexes 0 to 3 map to 75, 150, 300 and 600. Other stored values pass through
                ' unchanged, as with colour depth.
                Select Case iResolution
                    Case 0 : iResolution = 75
                    Case 1 : iResolution = 150
                    Case 2 : iResolution = 300
                    Case 3 : iResolution = 600
                End Select
                ' Success is detected by comparing the target's last-write time before and after
                ' Export. For a file that does not exist, FileInfo reports a fixed default time,
                ' so if Export creates nothing both strings match and the warning appears.
                Dim Info1 As New FileInfo(SaveFileDialog1.FileName)
                Dim Date1 As String = Info1.LastWriteTime.ToString
                AxScviewer2.Export(SaveFileDialog1.FileName, strFormatExport, Scale, iColorDepth, iResolution)
                Dim Info2 As New FileInfo(SaveFileDialog1.FileName)
                Dim Date2 As String = Info2.LastWriteTime.ToString
                ' Times are compared as formatted strings, so a change within the same second of
                ' the formatted time is not noticed.
                If Date1 = Date2 Then
                    MsgBox(My.Resources.strPLOTVIEWER & ": " & My.Resources.strFILEACCESSDENIED & "!" & vbNewLine & vbNewLine &
                           "'" & SaveFileDialog1.FileName & "' " & My.Resources.strCOULDNOTBECREATED & "!",
                           MsgBoxStyle.Exclamation, Text)
                End If
                ToolStripProgressBar1.Value += 1
                ToolStripProgressBar1.Visible = False
                ' The completion message is shown whether or not the access warning was shown
                ' first.
                MsgBox(My.Resources.strPLOTVIEWER & ": " & My.Resources.strCOMPLETED & "!", MsgBoxStyle.Information, Text)
            Else
                Exit Sub
            End If
        End If

        '*************************************************************************************

        If SelectedItem Is File4ToolStripMenuItem Or SelectedItem Is File4ToolStripMenuItem1 Then
            ' optTC is written before FormOptionen is created. The Print4 branch writes the same
            ' value.
            My.Settings.optTC = 2
            Dim objOptions As New FormOptionen
            objOptions.ShowDialog()
            objOptions = Nothing
        End If

        '*************************************************************************************

        If SelectedItem Is File5ToolStripMenuItem Or SelectedItem Is File5ToolStripMenuItem1 Then
            ' Reset clears state left by the open or export branches before this branch's own
            ' settings.
            OpenFileDialog1.Reset()
            OpenFileDialog1.InitialDirectory = My.Settings.FD_PV_OpenCompareFile
            OpenFileDialog1.Filter = My.Resources.strFILTER1 & " (*.plt)|*.plt|" & My.Resources.strFILTER2 & " (*.*)|*.*"
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                ' The compare directory is kept separately from the open directory, so each dialog
                ' remembers its own folder.
                My.Settings.FD_PV_OpenCompareFile = OpenFileDialog1.FileName.Substring(0, OpenFileDialog1.FileName.LastIndexOfAny("\/".ToCharArray))
                ' The file is added as a compare document only if CheckIfPlotFile accepts it.
                ' Otherwise the label is left as it was.
                If CheckIfPlotFile(OpenFileDialog1.FileName) = True Then
                    AxScviewer2.AddCompareDocument(OpenFileDialog1.FileName)
                    ToolStripLabel1.Visible = True
                    ' The label shows only the part after the last slash or backslash, while the
                    ' tooltip holds the full path.
                    ToolStripLabel1.Text = My.Resources.strCOMPAREFILE & ": " & OpenFileDialog1.FileName.Substring(OpenFileDialog1.FileName.LastIndexOfAny("\/".ToCharArray) + 1)
                    ToolStripLabel1.ToolTipText = OpenFileDialog1.FileName
                Else
                    MsgBox(My.Resources.strNOPLOTFILE & "!", MsgBoxStyle.Exclamation, Text)
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End If

        '*************************************************************************************

        If SelectedItem Is File6ToolStripMenuItem Or SelectedItem Is File6ToolStripMenuItem1 Then
            ' Removes only the compare overlay. The main file and the page controls stay as they
            ' are.
            AxScviewer2.CloseCompareDocument()
            ToolStripLabel1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Four print commands, each reachable from two menu items.
    ''' </summary>
    Private Sub Print_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Print3ToolStripMenuItem1.Click, Print4ToolStripMenuItem1.Click, Print1ToolStripMenuItem.Click, Print2ToolStripMenuItem.Click, Print3ToolStripMenuItem.Click, Print4ToolStripMenuItem.Click, Print1ToolStripMenuItem1.Click, Print2ToolStripMenuItem1.Click

        ' Scale, fit and centring come from settings before any branch runs, so every print mode
        ' uses the current settings.
        AxScviewer2.PrintScale = My.Settings.PVP_Scale
        AxScviewer2.PrintFitToPaper = My.Settings.PVP_FitToPage
        AxScviewer2.PrintCenterOnPaper = My.Settings.PVP_CenterOnPage

        Dim SelectedItem As ToolStripMenuItem
        SelectedItem = sender

        '*************************************************************************************

        If SelectedItem Is Print1ToolStripMenuItem Or SelectedItem Is Print1ToolStripMenuItem1 Then
            AxScviewer2.Print()
        End If

        '*************************************************************************************

        If SelectedItem Is Print2ToolStripMenuItem Or SelectedItem Is Print2ToolStripMenuItem1 Then
            AxScviewer2.PrintDisplay()
        End If

        '*************************************************************************************

        If SelectedItem Is Print3ToolStripMenuItem Or SelectedItem Is Print3ToolStripMenuItem1 Then
            AxScviewer2.PrintPoster()
        End If

        '*************************************************************************************

        If SelectedItem Is Print4ToolStripMenuItem Or SelectedItem Is Print4ToolStripMenuItem1 Then
            ' Opens the options dialog with optTC set to 2, the same as the File4 branch.
            My.Settings.optTC = 2
            Dim objOptions As New FormOptionen
            objOptions.ShowDialog()
            objOptions = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the rotation check marks from AxScviewer2.Rotation. Exactly one pair of items (main
    ''' and duplicate) ends up checked. 0, 90, 180 and 270 each check their fixed item, and any
    ''' other angle, for example 45, checks the Edit2 items that open the rotation dialog.
    ''' </summary>
    Private Sub RotationChecker()
        Dim Rotation As Double = AxScviewer2.Rotation
        If Rotation = 0 Then
            Edit2_1ToolStripMenuItem.Checked = True
            Edit2_1ToolStripMenuItem1.Checked = True
            Edit2_2ToolStripMenuItem.Checked = False
            Edit2_2ToolStripMenuItem1.Checked = False
            Edit2_3ToolStripMenuItem.Checked = False
            Edit2_3ToolStripMenuItem1.Checked = False
            Edit2_4ToolStripMenuItem.Checked = False
            Edit2_4ToolStripMenuItem1.Checked = False
            Edit2ToolStripMenuItem.Checked = False
            Edit2ToolStripMenuItem1.Checked = False
        ElseIf Rotation = 90 Then
            Edit2_1ToolStripMenuItem.Checked = False
            Edit2_1ToolStripMenuItem1.Checked = False
            Edit2_2ToolStripMenuItem.Checked = True
            Edit2_2ToolStripMenuItem1.Checked = True
            Edit2_3ToolStripMenuItem.Checked = False
            Edit2_3ToolStripMenuItem1.Checked = False
            Edit2_4ToolStripMenuItem.Checked = False
            Edit2_4ToolStripMenuItem1.Checked = False
            Edit2ToolStripMenuItem.Checked = False
            Edit2ToolStripMenuItem1.Checked = False
        ElseIf Rotation = 180 Then
            Edit2_1ToolStripMenuItem.Checked = False
            Edit2_1ToolStripMenuItem1.Checked = False
            Edit2_2ToolStripMenuItem.Checked = False
            Edit2_2ToolStripMenuItem1.Checked = False
            Edit2_3ToolStripMenuItem.Checked = True
            Edit2_3ToolStripMenuItem1.Checked = True
            Edit2_4ToolStripMenuItem.Checked = False
            Edit2_4ToolStripMenuItem1.Checked = False
            Edit2ToolStripMenuItem.Checked = False
            Edit2ToolStripMenuItem1.Checked = False
        ElseIf Rotation = 270 Then
            Edit2_1ToolStripMenuItem.Checked = False
            Edit2_1ToolStripMenuItem1.Checked = False
            Edit2_2ToolStripMenuItem.Checked = False
            Edit2_2ToolStripMenuItem1.Checked = False
            Edit2_3ToolStripMenuItem.Checked = False
            Edit2_3ToolStripMenuItem1.Checked = False
            Edit2_4ToolStripMenuItem.Checked = True
            Edit2_4ToolStripMenuItem1.Checked = True
            Edit2ToolStripMenuItem.Checked = False
            Edit2ToolStripMenuItem1.Checked = False
        Else
            Edit2_1ToolStripMenuItem.Checked = False
            Edit2_1ToolStripMenuItem1.Checked = False
            Edit2_2ToolStripMenuItem.Checked = False
            Edit2_2ToolStripMenuItem1.Checked = False
            Edit2_3ToolStripMenuItem.Checked = False
            Edit2_3ToolStripMenuItem1.Checked = False
            Edit2_4ToolStripMenuItem.Checked = False
            Edit2_4ToolStripMenuItem1.Checked = False
            Edit2ToolStripMenuItem.Checked = True
            Edit2ToolStripMenuItem1.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Handles copy, rotation, flip, mirror, colour mode, true size, polygon fill and raster
    ''' transparency, each reachable from two menu items.
    ''' </summary>
    Private Sub Edit_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Edit1ToolStripMenuItem1.Click, Edit2ToolStripMenuItem1.Click, Edit3ToolStripMenuItem1.Click,
    Edit4ToolStripMenuItem1.Click, Edit5ToolStripMenuItem1.Click, Edit6ToolStripMenuItem1.Click,
    Edit7ToolStripMenuItem1.Click, Edit8ToolStripMenuItem1.Click, Edit9ToolStripMenuItem1.Click,
    Edit10ToolStripMenuItem1.Click, Edit1ToolStripMenuItem.Click, Edit2ToolStripMenuItem.Click, Edit3ToolStripMenuItem.Click, Edit4ToolStripMenuItem.Click, Edit5ToolStripMenuItem.Click, Edit6ToolStripMenuItem.Click, Edit7ToolStripMenuItem.Click, Edit8ToolStripMenuItem.Click, Edit9ToolStripMenuItem.Click, Edit10ToolStripMenuItem.Click,
    Edit2_1ToolStripMenuItem.Click, Edit2_2ToolStripMenuItem.Click, Edit2_3ToolStripMenuItem.Click, Edit2_4ToolStripMenuItem.Click,
    Edit2_1ToolStripMenuItem1.Click, Edit2_2ToolStripMenuItem1.Click, Edit2_3ToolStripMenuItem1.Click, Edit2_4ToolStripMenuItem1.Click

        Dim SelectedItem As ToolStripMenuItem
        SelectedItem = sender

        '*************************************************************************************

        If SelectedItem Is Edit1ToolStripMenuItem Or SelectedItem Is Edit1ToolStripMenuItem1 Then
            ' The four zero arguments are passed as they stand to CopyToClipBoard.
            AxScviewer2.CopyToClipBoard(0, 0, 0, 0)
        End If

        '*************************************************************************************

        If SelectedItem Is Edit2ToolStripMenuItem Or SelectedItem Is Edit2ToolStripMenuItem1 Then
            ' The rotation dialog runs modally, so TabSwitcher and RotationChecker run only after
            ' it closes and see whatever rotation it set.
            Dim objRotation As New FormRotation
            objRotation.ShowDialog()
            objRotation = Nothing
            TabSwitcher()
            RotationChecker()
        End If

        '*************************************************************************************

        If SelectedItem Is Edit2_1ToolStripMenuItem Or SelectedItem Is Edit2_1ToolStripMenuItem1 Then
            ' The rotation is set first so that RotationChecker, which reads it back, checks the
            ' matching item. The three branches below follow the same order.
            AxScviewer2.Rotation = 0
            TabSwitcher()
            RotationChecker()
        End If

        '*************************************************************************************

        If SelectedItem Is Edit2_2ToolStripMenuItem Or SelectedItem Is Edit2_2ToolStripMenuItem1 Then
            AxScviewer2.Rotation = 90
            TabSwitcher()
            RotationChecker()
        End If

        '*************************************************************************************

        If SelectedItem Is Edit2_3ToolStripMenuItem Or SelectedItem Is Edit2_3ToolStripMenuItem1 Then
            AxScviewer2.Rotation = 180
            TabSwitcher()
            RotationChecker()
        End If

        '*************************************************************************************

        If SelectedItem Is Edit2_4ToolStripMenuItem Or SelectedItem Is Edit2_4ToolStripMenuItem1 Then
            AxScviewer2.Rotation = 270
            TabSwitcher()
            RotationChecker()
        End If

        '*************************************************************************************

        If SelectedItem Is Edit3ToolStripMenuItem Or SelectedItem Is Edit3ToolStripMenuItem1 Then
            ' A toggle: 0 becomes 1, and any other value becomes 0. The check marks on both items
            ' follow the new value.
            If AxScviewer2.Flip = 0 Then
                AxScviewer2.Flip = 1
                Edit3ToolStripMenuItem.Checked = True
                Edit3ToolStripMenuItem1.Checked = True
            Else
                AxScviewer2.Flip = 0
                Edit3ToolStripMenuItem.Checked = False
                Edit3ToolStripMenuItem1.Checked = False
            End If
        End If

        '*************************************************************************************

        If SelectedItem Is Edit4ToolStripMenuItem Or SelectedItem Is Edit4ToolStripMenuItem1 Then
            ' Same toggle as Flip: 0 becomes 1, any other value becomes 0.
            If AxScviewer2.Mirror = 0 Then
                AxScviewer2.Mirror = 1
                Edit4ToolStripMenuItem.Checked = True
                Edit4ToolStripMenuItem1.Checked = True
            Else
                AxScviewer2.Mirror = 0
                Edit4ToolStripMenuItem.Checked = False
                Edit4ToolStripMenuItem1.Checked = False
            End If
        End If

        '*************************************************************************************

        If SelectedItem Is Edit5ToolStripMenuItem Or SelectedItem Is Edit5ToolStripMenuItem1 Then
            ' Edit5, Edit6 and Edit7 are mutually exclusive. Each branch sets both Grayscale and
            ' Monochrome and all six check marks, so only one mode and one pair of items is
            ' active. Here both properties are off.
            Edit5ToolStripMenuItem.Checked = True
            Edit5ToolStripMenuItem1.Checked = True
            AxScviewer2.Grayscale = False
            Edit6ToolStripMenuItem.Checked = False
            Edit6ToolStripMenuItem1.Checked = False
            AxScviewer2.Monochrome = False
            Edit7ToolStripMenuItem.Checked = False
            Edit7ToolStripMenuItem1.Checked = False
        End If

        '*************************************************************************************

        If SelectedItem Is Edit6ToolStripMenuItem Or SelectedItem Is Edit6ToolStripMenuItem1 Then
            ' Grayscale on, Monochrome off.
            Edit5ToolStripMenuItem.Checked = False
            Edit5ToolStripMenuItem1.Checked = False
            AxScviewer2.Grayscale = True
            Edit6ToolStripMenuItem.Checked = True
            Edit6ToolStripMenuItem1.Checked = True
            AxScviewer2.Monochrome = False
            Edit7ToolStripMenuItem.Checked = False
            Edit7ToolStripMenuItem1.Checked = False
        End If

        '*************************************************************************************

        If SelectedItem Is Edit7ToolStripMenuItem Or SelectedItem Is Edit7ToolStripMenuItem1 Then
            ' Monochrome on, Grayscale off.
            Edit5ToolStripMenuItem.Checked = False
            Edit5ToolStripMenuItem1.Checked = False
            AxScviewer2.Grayscale = False
            Edit6ToolStripMenuItem.Checked = False
            Edit6ToolStripMenuItem1.Checked = False
            AxScviewer2.Monochrome = True
            Edit7ToolStripMenuItem.Checked = True
            Edit7ToolStripMenuItem1.Checked = True
        End If

        '*************************************************************************************

        If SelectedItem Is Edit8ToolStripMenuItem Or SelectedItem Is Edit8ToolStripMenuItem1 Then
            ' Boolean toggle of TrueSize, with both items' check marks kept in step.
            If AxScviewer2.TrueSize = False Then
                AxScviewer2.TrueSize = True
                Edit8ToolStripMenuItem.Checked = True
                Edit8ToolStripMenuItem1.Checked = True
            Else
                AxScviewer2.TrueSize = False
                Edit8ToolStripMenuItem.Checked = False
                Edit8ToolStripMenuItem1.Checked = False
            End If
        End If

        '*************************************************************************************

        If SelectedItem Is Edit9ToolStripMenuItem Or SelectedItem Is Edit9ToolStripMenuItem1 Then
            ' Integer toggle: 0 becomes 1, any other value becomes 0.
            If AxScviewer2.FillPolygons = 0 Then
                AxScviewer2.FillPolygons = 1
                Edit9ToolStripMenuItem.Checked = True
                Edit9ToolStripMenuItem1.Checked = True
            Else
                AxScviewer2.FillPolygons = 0
                Edit9ToolStripMenuItem.Checked = False
                Edit9ToolStripMenuItem1.Checked = False
            End If
        End If

        '*************************************************************************************

        If SelectedItem Is Edit10ToolStripMenuItem Or SelectedItem Is Edit10ToolStripMenuItem1 Then
            ' Same integer toggle as FillPolygons, applied to TransparentRaster.
            If AxScviewer2.TransparentRaster = 0 Then
                AxScviewer2.TransparentRaster = 1
                Edit10ToolStripMenuItem.Checked = True
                Edit10ToolStripMenuItem1.Checked = True
            Else
                AxScviewer2.TransparentRaster = 0
                Edit10ToolStripMenuItem.Checked = False
                Edit10ToolStripMenuItem1.Checked = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Seven zoom commands, each reachable from two menu items.
    ''' </summary>
    Private Sub Zoom_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Zoom1ToolStripMenuItem.Click, Zoom2ToolStripMenuItem.Click, Zoom3ToolStripMenuItem.Click,
    Zoom4ToolStripMenuItem.Click, Zoom5ToolStripMenuItem.Click, Zoom6ToolStripMenuItem.Click, Zoom7ToolStripMenuItem.Click,
    Zoom1ToolStripMenuItem1.Click, Zoom2ToolStripMenuItem1.Click, Zoom3ToolStripMenuItem1.Click,
    Zoom4ToolStripMenuItem1.Click, Zoom5ToolStripMenuItem1.Click,
    Zoom6ToolStripMenuItem1.Click, Zoom7ToolStripMenuItem1.Click

        Dim SelectedItem As ToolStripMenuItem
        SelectedItem = sender

        '*************************************************************************************

        If SelectedItem Is Zoom1ToolStripMenuItem Or SelectedItem Is Zoom1ToolStripMenuItem1 Then
            ' Only this branch names an enumZoomType member. The branches below pass raw numbers
            ' to SetZoomType as they stand.
            AxScviewer2.SetZoomType(enumZoomType.ZoomType_FitToPage)
        End If

        '*************************************************************************************

        If SelectedItem Is Zoom2ToolStripMenuItem Or SelectedItem Is Zoom2ToolStripMenuItem1 Then
            AxScviewer2.SetZoomType(5)
        End If

        '*************************************************************************************

        If SelectedItem Is Zoom3ToolStripMenuItem Or SelectedItem Is Zoom3ToolStripMenuItem1 Then
            AxScviewer2.SetZoomType(3)
        End If

        '*************************************************************************************

        If SelectedItem Is Zoom4ToolStripMenuItem Or SelectedItem Is Zoom4ToolStripMenuItem1 Then
            AxScviewer2.SetZoomType(4)
        End If

        '*************************************************************************************

        If SelectedItem Is Zoom5ToolStripMenuItem Or SelectedItem Is Zoom5ToolStripMenuItem1 Then
            AxScviewer2.SetZoomType(2)
        End If

        '*************************************************************************************

        If SelectedItem Is Zoom6ToolStripMenuItem Or SelectedItem Is Zoom6ToolStripMenuItem1 Then
            AxScviewer2.SetZoomType(6)
        End If

        '*************************************************************************************

        If SelectedItem Is Zoom7ToolStripMenuItem Or SelectedItem Is Zoom7ToolStripMenuItem1 Then
            AxScviewer2.SetZoomType(7)
        End If

    End Sub

    ''' <summary>
    ''' Builds a summary of the loaded file from values queried from AxScviewer2 and shows it in a
    ''' message box.
    ''' </summary>
    Private Sub Information_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripButton1.Click, InformationToolStripMenuItem.Click

        '********************************************************************

        Dim PaperX, PaperY As Double
        ' GetPaperSize and GetRotatedFileExtent fill their arguments by reference.
        AxScviewer2.GetPaperSize(PaperX, PaperY)

        Dim DrawingX, DrawingY As Long
        AxScviewer2.GetRotatedFileExtent(DrawingX, DrawingY)

        ' Dividing by 40 and rounding with CInt gives the millimetre figures shown below. CInt
        ' rounds halves to even, so 16820 / 40 = 420.5 becomes 420.
        PaperX = CInt(PaperX / 40)
        PaperY = CInt(PaperY / 40)
        DrawingX = CInt(DrawingX / 40)
        DrawingY = CInt(DrawingY / 40)

        '********************************************************************

        Dim DrawingOrientation As String = Nothing
        ' Portrait only when the rotated height is strictly greater than the width, so a square
        ' drawing reports landscape. Because the extent is rotated, a 90 degree turn can change
        ' the result.
        If DrawingY > DrawingX Then
            DrawingOrientation = My.Resources.strPORTRAIT
        Else
            DrawingOrientation = My.Resources.strLANDSCAPE
        End If

        '********************************************************************

        Dim PaperSize As String = Nothing
        ' A zero in either dimension after rounding shows "not defined" instead of a size.
        If PaperX <> 0 And PaperY <> 0 Then
            PaperSize = PaperX & " x " & PaperY & " mm"
        Else
            PaperSize = My.Resources.strNOTDEFINED
        End If

        Dim DrawingSize As String = Nothing
        ' With no usable drawing extent, the orientation computed above is also replaced, because
        ' a comparison of zeros means nothing.
        If DrawingX <> 0 And DrawingY <> 0 Then
            DrawingSize = DrawingX & " x " & DrawingY & " mm"
        Else
            DrawingSize = My.Resources.strNOTDEFINED
            DrawingOrientation = My.Resources.strNOTDEFINED
        End If

        '********************************************************************

        MsgBox(PlotViewerPathName & "\" & PlotViewerFileName & vbNewLine &
               My.Resources.strPAPERSIZE & ": " & PaperSize & vbNewLine &
               My.Resources.strDRAWINGSIZE & ": " & DrawingSize & vbNewLine &
               My.Resources.strORIENTATION & ": " & DrawingOrientation & vbNewLine &
       My.Resources.strROTATION & ": " & AxScviewer2.Rotation.ToString & "°" & vbNewLine &
       My.Resources.strPAGE & ": " & (AxScviewer2.CurrentPage + 1).ToString & "/" & AxScviewer2.GetNumPages.ToString,
                           MsgBoxStyle.Information,
                           My.Resources.strPLOTVIEWER)

    End Sub

    ''' <summary>
    ''' Page1 moves to the next page and Page2 to the previous one, both wrapping around.
    ''' </summary>
    Private Sub Page_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Page1ToolStripMenuItem.Click, Page2ToolStripMenuItem.Click

        Dim SelectedItem As ToolStripMenuItem
        SelectedItem = sender

        If SelectedItem Is Page1ToolStripMenuItem Then
            ' With 3 pages, going forward from index 2 wraps to 0, and going back from index 0
            ' wraps to 2.
            If AxScviewer2.CurrentPage + 1 = AxScviewer2.GetNumPages Then
                AxScviewer2.CurrentPage = 0
            Else
                AxScviewer2.CurrentPage += 1
            End If
        End If

        If SelectedItem Is Page2ToolStripMenuItem Then
            If AxScviewer2.CurrentPage = 0 Then
                AxScviewer2.CurrentPage = AxScviewer2.GetNumPages - 1
            Else
                AxScviewer2.CurrentPage -= 1
            End If
        End If

        ' Keeps the page combo box in step, which assumes its item order matches the 0-based page
        ' indexes.
        ToolStripComboBox1.SelectedIndex = AxScviewer2.CurrentPage
        ' After the page changes, the view is adjusted and refit. RotationChecker runs last so the
        ' check marks match the rotation left by the calls before it.
        AutoRotation()
        AxScviewer2.SetZoomType(enumZoomType.ZoomType_FitToPage)
        TabSwitcher()
        RotationChecker()
    End Sub

    Private Sub SplitContainer1_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) _
    Handles SplitContainer1.SplitterMoved
        ' Repaints the whole form after the splitter moves.
        Refresh()
    End Sub

#End Region

End Class


''' <summary>
''' Compares two ListViewItems by their Text.
''' </summary>
Public Class SortByName

    Implements IComparer

    ''' <summary>
    ''' Any value other than Ascending, including the default None, gives descending order in
    ''' Compare.
    ''' </summary>
    Private m_Sort As SortOrder = SortOrder.None

    Public Sub New(ByVal Sort As System.Windows.Forms.SortOrder)
        m_Sort = Sort
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
    Implements IComparer.Compare

        Dim itemX As ListViewItem = DirectCast(x, ListViewItem)
        Dim itemY As ListViewItem = DirectCast(y, ListViewItem)
        Dim SortX As String = itemX.Text
        Dim SortY As String = itemY.Text

        If m_Sort = SortOrder.Ascending Then
            ' String.CompareTo compares using the current culture.
            Return SortX.CompareTo(SortY)
        Else
            ' Negating the result reverses the order for every non-ascending setting.
            Return -SortX.CompareTo(SortY)
        End If
    End Function
End Class

''' <summary>
''' Compares ListViewItems by file length. Each item's Tag must hold a FileInfo, or DirectCast
''' throws.
''' </summary>
Public Class SortBySize

    Implements IComparer

    ''' <summary>
    ''' As in SortByName, any value other than Ascending sorts descending.
    ''' </summary>
    Private m_Sort As SortOrder = SortOrder.None

    Public Sub New(ByVal Sort As System.Windows.Forms.SortOrder)
        m_Sort = Sort
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
    Implements IComparer.Compare

        Dim itemX As ListViewItem = DirectCast(x, ListViewItem)
        Dim itemY As ListViewItem = DirectCast(y, ListViewItem)
        Dim infoX As System.IO.FileInfo = DirectCast(itemX.Tag, System.IO.FileInfo)
        Dim infoY As System.IO.FileInfo = DirectCast(itemY.Tag, System.IO.FileInfo)
        ' Length is read from the FileInfo stored in Tag.
        Dim SortX As Long = infoX.Length
        Dim SortY As Long = infoY.Length

        If m_Sort = SortOrder.Ascending Then
            Return SortX.CompareTo(SortY)
        Else
            Return -SortX.CompareTo(SortY)
        End If
    End Function
End Class

''' <summary>
''' Compares ListViewItems by the last-write time of the FileInfo held in each Tag.
''' </summary>
Public Class SortByDate

    Implements IComparer

    ''' <summary>
    ''' Any value other than Ascending sorts descending.
    ''' </summary>
    Private m_Sort As SortOrder = SortOrder.None

    Public Sub New(ByVal Sort As System.Windows.Forms.SortOrder)
        m_Sort = Sort
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
    Implements IComparer.Compare

        Dim itemX As ListViewItem = DirectCast(x, ListViewItem)
        Dim itemY As ListViewItem = DirectCast(y, ListViewItem)
        Dim infoX As System.IO.FileInfo = DirectCast(itemX.Tag, System.IO.FileInfo)
        Dim infoY As System.IO.FileInfo = DirectCast(itemY.Tag, System.IO.FileInfo)
        ' LastWriteTime is read from the FileInfo stored in Tag.
        Dim SortX As Date = infoX.LastWriteTime
        Dim SortY As Date = infoY.LastWriteTime

        If m_Sort = SortOrder.Ascending Then
            Return SortX.CompareTo(SortY)
        Else
            Return -SortX.CompareTo(SortY)
        End If
    End Function
End Class

''' <summary>
''' Compares ListViewItems by the number in the fourth column (SubItems index 3). Every item must
''' have at least four subitems.
''' </summary>
Public Class SortByPlotManager

    Implements IComparer

    ''' <summary>
    ''' Any value other than Ascending sorts descending.
    ''' </summary>
    Private m_Sort As SortOrder = SortOrder.None

    Public Sub New(ByVal Sort As System.Windows.Forms.SortOrder)
        m_Sort = Sort
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
    Implements IComparer.Compare

        Dim itemX As ListViewItem = DirectCast(x, ListViewItem)
        Dim itemY As ListViewItem = DirectCast(y, ListViewItem)
        Dim SortX As Integer
        ' A "-" entry counts as -1, so in ascending order it comes before any non-negative number.
        ' For example, "-" against "12" compares -1 with 12. Any other non-numeric text makes CInt
        ' throw.
        If itemX.SubItems(3).Text <> "-" Then SortX = CInt(itemX.SubItems(3).Text) Else SortX = -1
        Dim SortY As Integer
        If itemY.SubItems(3).Text <> "-" Then SortY = CInt(itemY.SubItems(3).Text) Else SortY = -1

        ' Both sides are plain integers at this point, so entries with equal numbers, or two "-"
        ' entries, compare as equal.
        If m_Sort = SortOrder.Ascending Then
            Return SortX.CompareTo(SortY)
        Else
            Return -SortX.CompareTo(SortY)
        End If
    End Function
End Class
