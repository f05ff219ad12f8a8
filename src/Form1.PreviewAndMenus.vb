' Drives the preview side of the main form. Selecting a file in the list loads it into the first
' viewer control and fills the detail labels and the page and copy spinners. The copy spinner
' writes its value back into the list row and recounts the totals. Switching tabs enables or
' disables toolbar and menu entries depending on whether a file is open in the second viewer, and
' builds a status-bar tooltip from that viewer's paper and drawing sizes. One shared click handler
' dispatches the menu commands, including an online version check that stores the downloaded
' version string in a shared field for the update dialog, while viewer events refit the preview,
' show cursor coordinates and feed the shared progress bar.
Imports System.IO
Imports System.Reflection
Imports System.Globalization
Imports SCVIEWERLib

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Eigenschaften"
#Region "Dateiliste"
    '#####################################################################################
    '### Dateiliste
    '#####################################################################################
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim lvItems As ListView.SelectedListViewItemCollection = CType(sender, ListView).SelectedItems
        ' An empty selection occurs when the selection is cleared, including the deselect step
        ' WinForms raises before a new item is selected; nothing is done then.
        If lvItems.Count > 0 Then
            ' The full path is the folder shown in Button1 joined with the row text; the same
            ' concatenation is repeated below, so a change to the folder source must be made in
            ' each place.
            Dim fiFile As New FileInfo(Button1.Text & "\" & lvItems(0).Text)
            ' A file deleted since the list was filled triggers a refill so the stale row
            ' disappears, and the handler stops before touching the viewer.
            If Not fiFile.Exists Then
                MsgBox(My.Resources.strFILENOTFOUND & ":  '" & Button1.Text & "\" & lvItems(0).Text & "'!", MsgBoxStyle.Exclamation, Me.Text)
                ListView1_Fill()
                Exit Sub
            End If
            ' The bar spans 0 to 100 so the viewers' Progress events can assign their percentage
            ' straight to Value while the file loads.
            ToolStripProgressBar1.Visible = True
            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Minimum = 0
            ToolStripProgressBar1.Maximum = 100
            If CheckIfPlotFile(Button1.Text & "\" & lvItems(0).Text) Then
                AxScviewer1.LoadFile(Button1.Text & "\" & lvItems(0).Text)
                ' Recorded so the menu command that opens the file in the full viewer knows which
                ' file the preview shows.
                AxScviewerCurrentFile = Button1.Text & "\" & lvItems(0).Text
                AxScviewer1.UsePenTable = My.Settings.PersonalPenSettings
                ' With the personal pen setting on, the pen table is applied only when
                ' CheckPenSetFile succeeds; with it off, every pen from 0 to 255 gets state 1.
                If AxScviewer1.UsePenTable Then
                    If CheckPenSetFile() Then
                        UsePenTable()
                    End If
                Else
                    Dim nPen As Integer
                    For nPen = 0 To 255
                        AxScviewer1.SetPenState(nPen, 1)
                    Next
                End If
                OpenFileInPlotViewerToolStripMenuItem.Enabled = True
                Button2.Enabled = True
                ' Minimum 0 and Maximum page count plus one act as sentinels that
                ' NumericUpDown1_ValueChanged turns into a wrap to the other end, so both bounds
                ' must stay one step outside the real page range. With fewer than two pages the
                ' spinner is disabled and the label is fixed at 1/1, also for a file reporting
                ' zero pages.
                If AxScviewer1.GetNumPages < 2 Then
                    NumericUpDown1.Enabled = False
                    Label1.Enabled = False
                    NumericUpDown1.Minimum = 0
                    NumericUpDown1.Maximum = AxScviewer1.GetNumPages + 1
                    Label1.Text = My.Resources.strPAGE & " 1/1"
                Else
                    NumericUpDown1.Enabled = True
                    Label1.Enabled = True
                    NumericUpDown1.Minimum = 0
                    NumericUpDown1.Maximum = AxScviewer1.GetNumPages + 1
                    ' Setting the value raises NumericUpDown1_ValueChanged when it differs from
                    ' the previous value, which moves the viewer to the first page and refreshes
                    ' the info labels.
                    NumericUpDown1.Value = 1
                    Label1.Text = My.Resources.strPAGE & " " & (AxScviewer1.CurrentPage + 1).ToString & "/" & AxScviewer1.GetNumPages.ToString
                End If
                Label2.Enabled = True
                Label3.Enabled = True
                Label4.Enabled = True
                Label5.Enabled = True
                Label6.Enabled = True
                Label7.Enabled = True
                Label8.Enabled = True
                Label9.Enabled = True
                NumericUpDown2.Enabled = True
                ' Column 3 of the row holds the copy count; assigning it raises
                ' NumericUpDown2_ValueChanged, which writes the value back to the same column and
                ' recounts the totals.
                NumericUpDown2.Value = CInt(lvItems(0).SubItems(3).Text)
                Label10.Text = My.Resources.strNUMBEROFCOPIES
                Button3.Enabled = True
                CheckBox3.Enabled = True
                ' Column 4 holds a localized yes/no text; only an exact match with strYES checks
                ' the box.
                If lvItems(0).SubItems(4).Text = My.Resources.strYES Then
                    CheckBox3.Checked = True
                Else
                    CheckBox3.Checked = False
                End If
                CheckBox3.Text = My.Resources.strYESNO
                Preview_Info()
            Else
                ' Files that fail the plot check clear the panel and close any file in the preview
                ' viewer.
                NoFileSelected()
            End If
            ToolStripProgressBar1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Puts the detail panel into its empty state: value labels are blanked, controls disabled and
    ''' placeholder texts shown, then the preview viewer closes its file. Setting NumericUpDown2 to
    ''' 0 can raise its ValueChanged handler, which writes that 0 into the selected row when one
    ''' exists.
    ''' </summary>
    Private Sub NoFileSelected()
        OpenFileInPlotViewerToolStripMenuItem.Enabled = False
        Button2.Enabled = False
        NumericUpDown1.Enabled = False
        NumericUpDown1.Value = 1
        Label1.Enabled = True
        Label1.Text = My.Resources.strNOPLOTFILE & "!"
        Label2.Enabled = False
        Label3.Enabled = False
        Label3.Text = Nothing
        Label4.Enabled = False
        Label5.Enabled = False
        Label5.Text = Nothing
        Label6.Enabled = False
        Label7.Enabled = False
        Label7.Text = Nothing
        Label8.Enabled = False
        Label9.Enabled = False
        Label9.Text = Nothing
        NumericUpDown2.Enabled = False
        NumericUpDown2.Value = 0
        Label10.Text = My.Resources.strNOPLOTFILE & "!"
        Button3.Enabled = False
        CheckBox3.Enabled = False
        CheckBox3.Checked = False
        CheckBox3.Text = My.Resources.strNOPLOTFILE & "!"
        AxScviewer1.CloseFile()
    End Sub
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' While StartedFromExplorer is set, the file list fill waits for the first tab change; the
        ' flag is cleared first so this fill runs once.
        If StartedFromExplorer Then
            StartedFromExplorer = False
            ListView1_Fill()
        End If
        TabSwitcher()
    End Sub
#End Region
#Region "Menüs + Button"
    '#####################################################################################
    '### Symbolleiste
    '#####################################################################################
    Private Sub TabSwitcher()
        'Symbolleisten- und Menüeinträge erst nach öffnen einer PlotViewer-Datei aktivieren
        If TabControl1.SelectedIndex = 0 Or PlotViewerFileName = Nothing Then 'Dateiliste
            ' The list tab, or no file open in the second viewer, disables the entries; in VB
            ' comparing a String with Nothing is also true for an empty string, so an empty
            ' PlotViewerFileName counts as no file.
            ToolStripDropDownButton2.Enabled = False 'Plotten
            ToolStripDropDownButton3.Enabled = False 'Pläne suchen
            ToolStripDropDownButton4.Enabled = False 'Plotdateien aussortieren
            ToolStripButton1.Enabled = False 'Symbolleiste Preview-Control ausblenden
            ToolStripComboBox1.Enabled = False 'Skalierung
            ' These three loops start at index 1, so the first entry of the zoom dropdown, the
            ' context menu and the file menu stays enabled in both states, while the print and
            ' edit loops cover every entry.
            For i = 1 To ToolStripDropDownButton1.DropDownItems.Count - 1
                ToolStripDropDownButton1.DropDownItems(i).Enabled = False 'Zoom
            Next
            For i = 1 To ContextMenuStrip1.Items.Count - 1
                ContextMenuStrip1.Items(i).Enabled = False 'Zoom
            Next
            For i = 1 To FileToolStripMenuItem.DropDownItems.Count - 1
                FileToolStripMenuItem.DropDownItems(i).Enabled = False 'Datei
            Next
            For i = 0 To PrintToolStripMenuItem.DropDownItems.Count - 1
                PrintToolStripMenuItem.DropDownItems(i).Enabled = False 'Drucken
            Next
            For i = 0 To EditToolStripMenuItem.DropDownItems.Count - 1
                EditToolStripMenuItem.DropDownItems(i).Enabled = False 'PlotConfig
            Next
            ToolStripStatusLabel4.BorderSides = ToolStripStatusLabelBorderSides.None ' Koordinaten
            ToolStripStatusLabel4.Text = Nothing 'Koordinaten
            ' Without an open file the status label shows the registered user name instead of file
            ' details.
            ToolStripStatusLabel1.Text = "  " & USERNAME & "  " 'Dateiinfo
            ToolStripStatusLabel1.ToolTipText = My.Resources.strREGISTEREDTO & ":" & vbNewLine & USERNAME
        Else
            ToolStripDropDownButton2.Enabled = True 'Plotten
            ToolStripDropDownButton3.Enabled = True 'Pläne suchen
            ToolStripDropDownButton4.Enabled = True 'Plotdateien führen
            ToolStripButton1.Enabled = True 'Symbolleiste Preview-Control anzeigen
            ToolStripComboBox1.Enabled = True 'Skalierung
            For i = 1 To ToolStripDropDownButton1.DropDownItems.Count - 1
                ToolStripDropDownButton1.DropDownItems(i).Enabled = True 'Zoom
            Next
            For i = 1 To ContextMenuStrip1.Items.Count - 1
                ContextMenuStrip1.Items(i).Enabled = True 'Zoom
            Next
            For i = 1 To FileToolStripMenuItem.DropDownItems.Count - 1
                FileToolStripMenuItem.DropDownItems(i).Enabled = True 'Datei
            Next
            For i = 0 To PrintToolStripMenuItem.DropDownItems.Count - 1
                PrintToolStripMenuItem.DropDownItems(i).Enabled = True 'Drucken
            Next
            For i = 0 To EditToolStripMenuItem.DropDownItems.Count - 1
                EditToolStripMenuItem.DropDownItems(i).Enabled = True 'PlotConfig
            Next
            Dim sPPWidth, sPPHeight As Double 'Papierformat
            Dim sDRWidth, sDRHeight As Long 'Zeichnungsgröße
            ' Both calls fill the variables by reference.
            AxScviewer2.GetPaperSize(sPPWidth, sPPHeight)
            AxScviewer2.GetRotatedFileExtent(sDRWidth, sDRHeight)
            ' Viewer units are divided by 40 and rounded with CInt, which rounds halves to even,
            ' giving the whole numbers shown with the mm suffix; for example 8400 becomes 210, and
            ' 8420 also becomes 210 because 210.5 rounds to even.
            sPPWidth = CInt(sPPWidth / 40)
            sPPHeight = CInt(sPPHeight / 40)
            sDRWidth = CInt(sDRWidth / 40)
            sDRHeight = CInt(sDRHeight / 40)

            Dim sDRORIENTATION As String = Nothing
            ' Equal height and width count as landscape.
            If sDRHeight > sDRWidth Then
                sDRORIENTATION = My.Resources.strPORTRAIT
            Else
                sDRORIENTATION = My.Resources.strLANDSCAPE
            End If
            Dim sPPSIZE As String = Nothing
            ' A zero in either paper dimension shows the size as not defined.
            If sPPWidth <> 0 And sPPHeight <> 0 Then
                sPPSIZE = sPPWidth & " x " & sPPHeight & " mm"
            Else
                sPPSIZE = My.Resources.strNOTDEFINED
            End If
            Dim sDRSIZE As String = Nothing
            ' A zero drawing dimension also sets the orientation to not defined, overriding the
            ' choice above.
            If sDRWidth <> 0 And sDRHeight <> 0 Then
                sDRSIZE = sDRWidth & " x " & sDRHeight & " mm"
            Else
                sDRSIZE = My.Resources.strNOTDEFINED
                sDRORIENTATION = My.Resources.strNOTDEFINED
            End If

            ToolStripStatusLabel1.Text = "  " & PlotViewerFileName & "  "
            ' CurrentPage is zero-based, hence the +1 for the page shown in the tooltip.
            ToolStripStatusLabel1.ToolTipText = PlotViewerPathName & "\" & PlotViewerFileName _
            & vbNewLine & My.Resources.strPAPERSIZE & ": " & sPPSIZE _
            & vbNewLine & My.Resources.strDRAWINGSIZE & ": " & sDRSIZE _
            & vbNewLine & My.Resources.strORIENTATION & ": " & sDRORIENTATION _
            & vbNewLine & My.Resources.strROTATION & ": " & AxScviewer2.Rotation.ToString & "°" _
            & vbNewLine & My.Resources.strPAGE & ": " & (AxScviewer2.CurrentPage + 1).ToString & "/" & AxScviewer2.GetNumPages.ToString
        End If
    End Sub
#End Region
#Region "Preview"
    '#####################################################################################
    '### Preview
    '#####################################################################################
    Private Sub Preview_Info()
        ' Same size and orientation rules as in TabSwitcher, but read from the preview viewer and
        ' written to the detail labels. Any exception, such as SelectedItems(0) with no row
        ' selected, resets the panel via NoFileSelected.
        Try
            Dim sPPWidth, sPPHeight As Double
            Dim sDRWidth, sDRHeight As Long
            AxScviewer1.GetPaperSize(sPPWidth, sPPHeight)
            AxScviewer1.GetRotatedFileExtent(sDRWidth, sDRHeight)
            sPPWidth = CInt(sPPWidth / 40)
            sPPHeight = CInt(sPPHeight / 40)
            sDRWidth = CInt(sDRWidth / 40)
            sDRHeight = CInt(sDRHeight / 40)

            ToolTip1.SetToolTip(Label3, ListView1.SelectedItems(0).Text)
            Label3.Text = Me.ListView1.SelectedItems(0).Text
            If sDRHeight > sDRWidth Then
                Label9.Text = My.Resources.strPORTRAIT
            Else
                Label9.Text = My.Resources.strLANDSCAPE
            End If
            If sPPWidth <> 0 And sPPHeight <> 0 Then
                Label5.Text = sPPWidth & " x " & sPPHeight & " mm"
            Else
                Label5.Text = My.Resources.strNOTDEFINED
            End If
            If sDRWidth <> 0 And sDRHeight <> 0 Then
                Label7.Text = sDRWidth & " x " & sDRHeight & " mm"
            Else
                Label7.Text = My.Resources.strNOTDEFINED
                Label9.Text = My.Resources.strNOTDEFINED
            End If
        Catch
            NoFileSelected()
        End Try
    End Sub
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Wrap-around using the sentinel bounds set on selection: with 3 pages Maximum is 4, so
        ' stepping up from 3 to 4 sets 1 and stepping down from 1 to 0 sets 3. The reassignment
        ' re-raises this handler, which completes with the real page, and the outer call then runs
        ' the rest again.
        If NumericUpDown1.Value = NumericUpDown1.Minimum Then
            NumericUpDown1.Value = NumericUpDown1.Maximum - 1
        ElseIf NumericUpDown1.Value = NumericUpDown1.Maximum Then
            NumericUpDown1.Value = NumericUpDown1.Minimum + 1
        End If
        Try
            ' The viewer page is zero-based; a failure here, for example with no file loaded, is
            ' ignored and the label below shows whatever page the viewer reports.
            AxScviewer1.CurrentPage = CInt(Me.NumericUpDown1.Value - 1)
        Catch
        End Try
        ' Each page change refits the whole page in the preview.
        AxScviewer1.SetZoomType(enumZoomType.ZoomType_FitToPage)
        Label1.Text = My.Resources.strPAGE & " " & (AxScviewer1.CurrentPage + 1).ToString & "/" & AxScviewer1.GetNumPages.ToString
        Preview_Info()
    End Sub
    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Try
            ' A row whose copy column holds "-" is left unchanged, but the totals are recounted
            ' either way. With no row selected, SelectedItems(0) throws and the panel is reset.
            If ListView1.SelectedItems(0).SubItems(3).Text <> "-" Then
                ListView1.SelectedItems(0).SubItems(3).Text = NumericUpDown2.Value.ToString
            End If
            DateienZaehlenPM()
        Catch
            NoFileSelected()
        End Try
    End Sub
#End Region
#Region "Ansicht"
    '#####################################################################################
    '### Dateiansicht
    'Menü: Ansicht
    '#####################################################################################
    'Univ.
    Private Sub DateienZaehlenPM()
        ' ummelden und zählen
        Dim nPlots As Integer = 0
        ' Counts rows whose copy column is neither "0" nor "-", adding each such value to the copy
        ' total through an implicit string-to-Integer conversion, so a non-numeric entry throws.
        ' Example: columns 2, 0, -, 3 give 2 plots and 5 copies.
        Dim nCopies As Integer = 0
        For i = 0 To Me.ListView1.Items.Count - 1
            If Me.ListView1.Items(i).SubItems(3).Text = "0" Or Me.ListView1.Items(i).SubItems(3).Text = "-" Then
            Else
                nPlots += 1
                nCopies += Me.ListView1.Items(i).SubItems(3).Text
            End If
        Next
        Label14.Text = nPlots.ToString
        Label16.Text = nCopies.ToString
    End Sub
    Private Sub DateienZaehlenPC()
        ' zählen
        Dim nCopies As Integer = 0
        ' Counts rows whose column 4 is neither strNO nor "-", and writes the same count to both
        ' Label22 and Label24.
        For i = 0 To Me.ListView1.Items.Count - 1
            If Me.ListView1.Items(i).SubItems(4).Text = My.Resources.strNO Or Me.ListView1.Items(i).SubItems(4).Text = "-" Then
            Else
                nCopies += 1
            End If
        Next
        Label22.Text = nCopies.ToString
        Label24.Text = nCopies.ToString
    End Sub
#End Region
#Region "Menu Datei Drucken Bearbeiten Optionen Hilfe"
    '#####################################################################################
    '### Menüs Datei Drucken Bearbeiten Ansicht Optionen Hilfe
    '#####################################################################################
    Private Sub MenuStrip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        OpenFileInPlotViewerToolStripMenuItem.Click, OnlyShowPlotFilesToolStripMenuItem1.Click, OnlyShowPlotFilesToolStripMenuItem.Click, OpenExplorerToolStripMenuItem1.Click, OpenExplorerToolStripMenuItem.Click, RefreshFileListToolStripMenuItem1.Click, RefreshFileListToolStripMenuItem.Click, ExitToolStripMenuItem.Click, OptionsToolStripMenuItem.Click, HelpToolStripMenuItem.Click, HomepageToolStripMenuItem.Click, SupportToolStripMenuItem.Click, UpdateToolStripMenuItem.Click, InfoToolStripMenuItem.Click
        ' One handler serves all listed items, and the clicked item is identified by reference;
        ' the cast expects each sender to be a ToolStripMenuItem.
        Dim mnuitem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        'Datei
        If mnuitem Is OpenFileInPlotViewerToolStripMenuItem Then 'Datei in PlotViewer öffnen
            ' Opens the file last loaded into the preview, as recorded in AxScviewerCurrentFile.
            PlotViewer_LoadFile(AxScviewerCurrentFile)
        End If
        'Ansicht Preview-Mode
        If (mnuitem Is OnlyShowPlotFilesToolStripMenuItem) Or (mnuitem Is OnlyShowPlotFilesToolStripMenuItem1) Then 'nur Plotdateien anzeigen
            ' The two entries are kept in step: the clicked one's current check state decides the
            ' opposite state for both, which is saved to settings before the list is refilled with
            ' the new filter.
            If mnuitem.Checked Then 'vorher aktiv, also ausschalten
                OnlyShowPlotFilesToolStripMenuItem.Checked = False
                OnlyShowPlotFilesToolStripMenuItem1.Checked = False
                My.Settings.OnlyShowPlotFiles = False
            Else 'einschalten
                OnlyShowPlotFilesToolStripMenuItem.Checked = True
                OnlyShowPlotFilesToolStripMenuItem1.Checked = True
                My.Settings.OnlyShowPlotFiles = True
            End If
            ListView1_Fill()
        End If
        If (mnuitem Is RefreshFileListToolStripMenuItem) Or (mnuitem Is RefreshFileListToolStripMenuItem1) Then 'Aktuallisierung
            ListView1_Fill()
        End If
        If (mnuitem Is OpenExplorerToolStripMenuItem) Or (mnuitem Is OpenExplorerToolStripMenuItem1) Then 'Windows Explorer öffnen
            ' Process.Start with a folder path lets the shell open it in a file window; the form
            ' then switches to the list tab, which runs TabSwitcher through the tab change handler
            ' when the index actually changes.
            Process.Start(Me.Button1.Text)
            TabControl1.SelectedIndex = 0
        End If
        If mnuitem Is ExitToolStripMenuItem Then ' beenden
            Application.Exit()
        End If
        'Optionen
        If mnuitem Is OptionsToolStripMenuItem Then ' Einstellungen
            Dim OptionsForm As New FormOptionen
            ' ShowDialog blocks until the options dialog closes.
            OptionsForm.ShowDialog()
            OptionsForm = Nothing
        End If
        'Hilfe
        If mnuitem Is HelpToolStripMenuItem Then ' Hilfe
            '*** Sprache
            Dim sFn As String
            ' Only culture names starting with "de-" pick the German help file; a neutral "de"
            ' culture and other languages get the English one. The file is looked up beside the
            ' executable, and a failed start shows a not-found message.
            If CultureInfo.CurrentUICulture.Name.StartsWith("de-") Then
                sFn = "evdeRen.PlotManager.de.chm"
            Else
                sFn = "evdeRen.PlotManager.en.chm"
            End If
            Try
                Process.Start(My.Application.Info.DirectoryPath & "\" & sFn)
            Catch
                MsgBox(My.Resources.strFILENOTFOUND & ": '" & sFn & "'!", MsgBoxStyle.Exclamation, Me.Text)
            End Try
        End If
        If mnuitem Is HomepageToolStripMenuItem Then ' Homepage
            ' The homepage address is built from the lowercased ProgName.
            Process.Start("http://www." & LCase(ProgName) & ".vendor.example")
        End If
        If mnuitem Is SupportToolStripMenuItem Then ' Support
            ' The mail body carries the user name, OS version and viewer version; subject and body
            ' are percent-encoded, as in GeneralErrorHandler.
            Process.Start("mailto:info@vendor.example?subject=" & Uri.EscapeDataString(My.Resources.strSUPPORTREQUEST & " evdeRen PlotManager " & Version) _
            & "&body=" & Uri.EscapeDataString("( " & USERNAME & ", " & Environment.OSVersion.ToString & ", Viewer " & ViewerVersion & " )"))
        End If
        If mnuitem Is UpdateToolStripMenuItem Then '   Update
            Dim nIsCurrentVersionCheck As Integer
            ' Returns 1 for up to date, 2 for a failed check and 0 for a newer version; in the
            ' last case sVersion has also been set for the dialog text.
            nIsCurrentVersionCheck = isCurrentVersion()
            If nIsCurrentVersionCheck = 1 Then  'diese Version ist die aktuelle
                MsgBox(My.Resources.strUPDATEOK & "!", MsgBoxStyle.Information, Me.Text)
            ElseIf nIsCurrentVersionCheck = 2 Then  'Update gescheitert
                MsgBox(My.Resources.strUPDATEFAILED & "!", MsgBoxStyle.Exclamation, Me.Text)
            Else                                    'neue Version verfügbar
                Dim DIALOG_RETURN As Object = MsgBox("evdeRen PlotManager " & Version & vbNewLine & vbNewLine _
                    & (My.Resources.strNEWVERSION) & "!" & vbNewLine & vbNewLine _
                    & "Version: " & sVersion & vbNewLine & vbNewLine _
                    & (My.Resources.strOPENHOMEPAGE) & "?", MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, Me.Text)
                ' Only OK opens the homepage; Cancel does nothing.
                If DIALOG_RETURN = MsgBoxResult.Ok Then 'soll zur HP Online-Update gewechselt werden?
                    Process.Start("http://www." & LCase(ProgName) & ".vendor.example")
                ElseIf DIALOG_RETURN = MsgBoxResult.Cancel Then
                End If
            End If
        End If
        If mnuitem Is InfoToolStripMenuItem Then '   Info
            MsgBox("evdeRen PlotManager " & Version & vbNewLine & vbNewLine _
            & (System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location).LegalCopyright) _
            & vbNewLine & "evdeRen :: innovatives Netzwerk Bauwesen" & vbNewLine & "Softwareentwicklung Max Mustermann" & vbNewLine & vbNewLine _
            & My.Resources.strREGISTEREDTO & ":" & vbNewLine & USERNAME, MsgBoxStyle.Information, Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' Downloads a one-line version file into SaveDir, stores the line in the shared sVersion field
    ''' and compares it with Version. Both strings are split at dots, each single-digit part after
    ''' the first gets a leading zero, and the first three parts are concatenated and converted to
    ''' Integer. Example: 2.3.15 gives 20315 and 2.10.1 gives 21001, so a web version 2.3.15 against
    ''' a local 2.10.1 yields 1.
    ''' </summary>
    Public Function isCurrentVersion() As Integer
        Try
            'Temporäre Versionsdatei
            Dim objStream As StreamReader
            Dim saVerOnWebN, saVerHereN As Object
            Dim sVerOnWebN, sVerHereN, i As Integer
            Dim tVerOnWebN As String = SaveDir & "\update.ver"

            My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/" & LCase(ProgName) & "/vendor_" & LCase(ProgName) & ".version", tVerOnWebN)
            objStream = New StreamReader(tVerOnWebN)
            sVersion = objStream.ReadLine()
            objStream.Close()
            ' The temporary file is deleted right after its first line is read.
            File.Delete(tVerOnWebN)
            saVerOnWebN = Split(sVersion, ".")
            ' Padding only lengthens one-digit parts, so 1.2.3 becomes 10203; the first part is
            ' never padded.
            For i = 1 To UBound(saVerOnWebN)
                If saVerOnWebN(i).ToString.Length = 1 Then saVerOnWebN(i) = "0" & saVerOnWebN(i)
            Next i
            ' Fewer than three parts make this index throw, which the Catch turns into 2; parts
            ' beyond the third are ignored.
            sVerOnWebN = saVerOnWebN(0) & saVerOnWebN(1) & saVerOnWebN(2)

            saVerHereN = Split(Version, ".")
            For i = 1 To UBound(saVerHereN)
                If saVerHereN(i).ToString.Length = 1 Then saVerHereN(i) = "0" & saVerHereN(i)
            Next i
            sVerHereN = saVerHereN(0) & saVerHereN(1) & saVerHereN(2)
            ' Equal numbers count as current.
            If sVerOnWebN <= sVerHereN Then
                isCurrentVersion = 1
            Else
                isCurrentVersion = 0
            End If
            ' A version line longer than 10 characters or empty overrides the comparison result
            ' with 2.
            If Len(sVersion) > 10 Or Len(sVersion) = 0 Then
                isCurrentVersion = 2
            End If

        Catch
            ' Any failure, from the download through parsing, reports the check as failed.
            isCurrentVersion = 2
        End Try
    End Function
#End Region
#Region "AxScviewer Stuff"
    '#####################################################################################
    '### AxScviewer Stuff
    '#####################################################################################
    Private Sub AxScviewer1_MouseDownEvent(ByVal sender As Object, ByVal e As AxSCVIEWERLib._DScviewerEvents_MouseDownEvent) Handles AxScviewer1.MouseDownEvent
        ' Button value 2 resets the preview zoom to fit the page.
        If e.button = 2 Then
            AxScviewer1.SetZoomType(enumZoomType.ZoomType_FitToPage)
        End If
    End Sub
    Private Sub AxScviewer2_MouseMoveEvent(ByVal sender As Object, ByVal e As AxSCVIEWERLib._DScviewerEvents_MouseMoveEvent) Handles AxScviewer2.MouseMoveEvent
        Dim sX, sY As Long
        ' ScreenToWorld fills sX and sY by reference; they are scaled by the same factor of 40 as
        ' the sizes and rounded with CLng. The left border set here is removed again by
        ' TabSwitcher when no file is open.
        AxScviewer2.ScreenToWorld(e.x, e.y, sX, sY)
        sX = CLng(sX / 40)
        sY = CLng(sY / 40)
        ToolStripStatusLabel4.BorderSides = ToolStripStatusLabelBorderSides.Left
        ToolStripStatusLabel4.Text = "  X= " & sX.ToString & ", Y= " & sY.ToString
    End Sub
    Private Sub AxScviewer_Progress(ByVal sender As System.Object, ByVal e As AxSCVIEWERLib._DScviewerEvents_ProgressEvent) Handles AxScviewer2.Progress, AxScviewer1.Progress
        ' Both viewers report into the one status bar, whose 0 to 100 range is set when a preview
        ' file is selected.
        ToolStripProgressBar1.Value = e.nPercentage
    End Sub
#End Region
#End Region

End Class
