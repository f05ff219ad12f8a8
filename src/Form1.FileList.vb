' Lists the files of one folder, keeps a list of favorite folders, and saves window and option
' state when the form closes. Button1.Text holds the current folder, and the file list, the plot
' check and the viewer build their paths from it. ListView1_Fill reads that folder and sorts each
' file as plot or non-plot through CheckIfPlotFile. It gives each plot row a copy count and a
' yes/no flag, which the key handler and the column sorters later use. Favorites live in
' FolderList and in favorites.xml under SaveDir; adding, removing and dropping a stale entry each
' run FavClear, change FolderList, then FavWrite and FavRead, so the file, the list and the M4
' menu agree. The three reset routines give the viewer controls one fixed set of properties.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form closes: favorites are written first, then window state and the current
    ''' print and convert options go to My.Settings for the next start.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'Favoriten speichern
        FavWrite()

        'Form1.Window speichern
        If Me.WindowState = FormWindowState.Normal Then
            ' Bounds are saved only in the Normal state, so closing while maximized keeps the
            ' restore bounds from an earlier session.
            My.Settings.Form1Location = Me.Location
            My.Settings.Form1Size = Me.Size
        End If
        If Me.WindowState <> FormWindowState.Minimized Then
            ' A minimized close leaves the stored state as it was, so the next start never opens
            ' minimized.
            My.Settings.Form1WindowState = Me.WindowState
        End If

        'Einstellungen speichern
        My.Settings.LastFolder = Button1.Text
        ' Tab indexes and the combo indexes below are saved as raw positions, so they only restore
        ' correctly while the tab and item order stays the same.
        My.Settings.TC1 = TabControl1.SelectedIndex
        My.Settings.TC2 = TabControl2.SelectedIndex
        My.Settings.PM_PrinterName = ComboBox1.Text
        My.Settings.PM_Print = RadioButton1.Checked
        My.Settings.PM_Copy = RadioButton2.Checked
        My.Settings.PM_Color = RadioButton3.Checked
        My.Settings.PM_Grayscale = RadioButton4.Checked
        My.Settings.PM_Monochrome = RadioButton5.Checked
        My.Settings.PM_Scale = NumericUpDown3.Value
        My.Settings.PM_Rotation = NumericUpDown4.Value
        My.Settings.PM_FitToPage = CheckBox1.Checked
        My.Settings.PM_CenterOnPage = CheckBox2.Checked
        My.Settings.PC_ExportFormat = ComboBox2.SelectedIndex
        My.Settings.PC_CreateFolder = CheckBox4.Checked
        My.Settings.PC_OpenFolder = CheckBox5.Checked
        My.Settings.PC_Color = RadioButton6.Checked
        My.Settings.PC_Grayscale = RadioButton7.Checked
        My.Settings.PC_Monochrome = RadioButton8.Checked
        My.Settings.PC_Scale = NumericUpDown5.Value
        My.Settings.PC_Rotation = NumericUpDown6.Value
        My.Settings.PC_ColorDepth = ComboBox3.SelectedIndex
        My.Settings.PC_Resolution = ComboBox4.SelectedIndex

    End Sub

    ''' <summary>
    ''' Gives AxScviewer1 the fixed property set that AxScviewer2_RESET and AxScviewer3_RESET also
    ''' use; this one keeps BorderStyle 1 and does nothing else.
    ''' </summary>
    Private Sub AxScviewer1_RESET()
        With AxScviewer1
            .SetMetaFileDPI(96)
            .SetZoomWindowColors(RGB(101, 114, 224), RGB(199, 216, 248), 0)
            .AdjustColorFlag = False
            .AntiAliaseRaster = True
            .ArcResolution = 60
            .BackColor = Color.White
            .BorderStyle = 1
            .CenterImage = 1
            .CreateMultiPageFiles = True
            .EnableAboutBox = False
            .EnableContextMenu = False
            .EnableContextMenuPrint = False
            .EnableDithering = True
            .ExportAlignmentH = 0
            .ExportAlignmentV = 0
            .FillPolygons = 1
            .Flip = 0
            .ForeColor = Color.Black
            .Grayscale = False
            .LoadEmbeddedRaster = True
            .Mirror = 0
            .Monochrome = False
            .PrintCenterOnPaper = True
            .PrintFitToPaper = True
            .PrintScale = 100
            .Rotation = 0
            .ScalePenTable = True
            .ShowScrollBars = False
            .TransparentRaster = 1
            .TrueSize = True
            .UseDefaultPaperSize = 0
            .UseDefaultPrinter = False
            .UseFilePaperSize = 0
            .UsePenTable = False
            .WorkspaceColor = Color.LightGray
        End With
    End Sub

    ''' <summary>
    ''' Uses the same property set as AxScviewer1_RESET except BorderStyle 0, then sets the Edit3 to
    ''' Edit10 menu checks that match it.
    ''' </summary>
    Private Sub AxScviewer2_RESET()
        With AxScviewer2
            .SetMetaFileDPI(96)
            .SetZoomWindowColors(RGB(101, 114, 224), RGB(199, 216, 248), 0)
            .AdjustColorFlag = False
            .AntiAliaseRaster = True
            .ArcResolution = 60
            .BackColor = Color.White
            .BorderStyle = 0
            .CenterImage = 1
            .CreateMultiPageFiles = True
            .EnableAboutBox = False
            .EnableContextMenu = False
            .EnableContextMenuPrint = False
            .EnableDithering = True
            .ExportAlignmentH = 0
            .ExportAlignmentV = 0
            .FillPolygons = 1
            .Flip = 0
            .ForeColor = Color.Black
            .Grayscale = False
            .LoadEmbeddedRaster = True
            .Mirror = 0
            .Monochrome = False
            .PrintCenterOnPaper = True
            .PrintFitToPaper = True
            .PrintScale = 100
            .Rotation = 0
            .ScalePenTable = True
            .ShowScrollBars = False
            .TransparentRaster = 1
            .TrueSize = True
            .UseDefaultPaperSize = 0
            .UseDefaultPrinter = False
            .UseFilePaperSize = 0
            .UsePenTable = False
            .WorkspaceColor = Color.LightGray
        End With
        ' Each Edit item and its "1" twin get the same value, so both menus show the same state
        ' after a reset: 5, 8, 9 and 10 checked, 3, 4, 6 and 7 unchecked.
        Edit3ToolStripMenuItem.Checked = False
        Edit3ToolStripMenuItem1.Checked = False
        Edit4ToolStripMenuItem.Checked = False
        Edit4ToolStripMenuItem1.Checked = False
        Edit5ToolStripMenuItem.Checked = True
        Edit5ToolStripMenuItem1.Checked = True
        Edit6ToolStripMenuItem.Checked = False
        Edit6ToolStripMenuItem1.Checked = False
        Edit7ToolStripMenuItem.Checked = False
        Edit7ToolStripMenuItem1.Checked = False
        Edit8ToolStripMenuItem.Checked = True
        Edit8ToolStripMenuItem1.Checked = True
        Edit9ToolStripMenuItem.Checked = True
        Edit9ToolStripMenuItem1.Checked = True
        Edit10ToolStripMenuItem.Checked = True
        Edit10ToolStripMenuItem1.Checked = True
    End Sub

    ''' <summary>
    ''' Same property set as AxScviewer1_RESET, but the control is hidden first, before any property
    ''' is changed.
    ''' </summary>
    Private Sub AxScviewer3_RESET()
        With AxScviewer3
            .Visible = False
            .SetMetaFileDPI(96)
            .SetZoomWindowColors(RGB(101, 114, 224), RGB(199, 216, 248), 0)
            .AdjustColorFlag = False
            .AntiAliaseRaster = True
            .ArcResolution = 60
            .BackColor = Color.White
            .BorderStyle = 1
            .CenterImage = 1
            .CreateMultiPageFiles = True
            .EnableAboutBox = False
            .EnableContextMenu = False
            .EnableContextMenuPrint = False
            .EnableDithering = True
            .ExportAlignmentH = 0
            .ExportAlignmentV = 0
            .FillPolygons = 1
            .Flip = 0
            .ForeColor = Color.Black
            .Grayscale = False
            .LoadEmbeddedRaster = True
            .Mirror = 0
            .Monochrome = False
            .PrintCenterOnPaper = True
            .PrintFitToPaper = True
            .PrintScale = 100
            .Rotation = 0
            .ScalePenTable = True
            .ShowScrollBars = False
            .TransparentRaster = 1
            .TrueSize = True
            .UseDefaultPaperSize = 0
            .UseDefaultPrinter = False
            .UseFilePaperSize = 0
            .UsePenTable = False
            .WorkspaceColor = Color.LightGray
        End With
    End Sub

    ''' <summary>
    ''' Returns a new list with the first copy of each value in its original order, e.g. {b, a, b,
    ''' c, a} gives {b, a, c}; the input list is not changed.
    ''' </summary>
    Public Function DeleteDuplicates(Of Type)(ByVal oList As List(Of Type)) As List(Of Type)

        Dim oListNew As New List(Of Type)

        ' Used only as a set: keys mark values already seen, and the stored values are always
        ' Nothing.
        Dim dict As New Dictionary(Of Type, Type)

        Dim oCurrent As Type
        With dict
            For Each oCurrent In oList
                ' Keys use the type's default equality, so for strings "C:\Plots" and "c:\plots"
                ' both stay; a Nothing element makes Dictionary throw.
                If Not .ContainsKey(oCurrent) Then
                    .Add(oCurrent, Nothing)
                    oListNew.Add(oCurrent)
                End If
            Next
        End With

        Return oListNew

    End Function

    ''' <summary>
    ''' Adds the current folder to the favorites after a Yes/No question; the first tab is shown so
    ''' the folder in question stays in view.
    ''' </summary>
    Private Sub M41ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M41ToolStripMenuItem.Click

        TabControl1.SelectedIndex = 0

        Select Case MsgBox(My.Resources.strFAVORITESADD & "?" & vbNewLine & vbNewLine & "'" & Button1.Text & "'", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
            Case MsgBoxResult.Yes
                ' FavRead appends to FolderList without clearing it and adds new menu items, so
                ' FavClear must run first; the duplicate paths FavRead adds are removed by its own
                ' sort and DeleteDuplicates.
                If FolderList.IndexOf(Button1.Text) = -1 Then
                    FavClear()
                    FolderList.Add(Button1.Text)
                    FavWrite()
                    FavRead()
                Else
                    MsgBox(My.Resources.strFAVORITESEXISTSALREADY & "!", MsgBoxStyle.Exclamation, Me.Text)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Removes the current folder from the favorites after a Yes/No question.
    ''' </summary>
    Private Sub M42ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M42ToolStripMenuItem.Click

        TabControl1.SelectedIndex = 0

        Select Case MsgBox(My.Resources.strFAVORITESREMOVE & "?" & vbNewLine & vbNewLine & "'" & Button1.Text & "'", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
            Case MsgBoxResult.Yes
                ' Exact, case-sensitive lookup, so the folder must match the stored spelling to be
                ' found.
                If FolderList.IndexOf(Button1.Text) > -1 Then
                    FavClear()
                    ' Only the first match is removed, which is enough because FavWrite has
                    ' already removed duplicates.
                    FolderList.Remove(Button1.Text)
                    ' If this was the last favorite, FavWrite deletes favorites.xml and FavRead
                    ' then adds no menu items.
                    FavWrite()
                    FavRead()
                Else
                    MsgBox(My.Resources.strFAVORITESEXISTSNOT & "!", MsgBoxStyle.Exclamation, Me.Text)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Clears all favorites from the menu, the list and the disk after a Yes/No question.
    ''' </summary>
    Private Sub M43ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M43ToolStripMenuItem.Click

        TabControl1.SelectedIndex = 0

        Select Case MsgBox(My.Resources.strFAVORITESDELETE & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
            Case MsgBoxResult.Yes
                FavClear()
                ' The menu and FolderList are already cleared before the file check, so a missing
                ' file still leaves the favorites empty; only the message differs.
                FolderList.Clear()
                If IO.File.Exists(SaveDir & "\favorites.xml") Then
                    IO.File.Delete(SaveDir & "\favorites.xml")
                Else
                    MsgBox(My.Resources.strFILENOTFOUND & "!", MsgBoxStyle.Exclamation, Me.Text)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Removes the favorite items from the M4 menu, going from the last item down to index 4, so
    ''' the first four items (0 to 3) stay. Going backwards keeps the remaining indexes valid: with
    ''' 7 items it removes 6, 5, then 4.
    ''' </summary>
    Private Sub FavClear()

        For i = M4ToolStripMenuItem.DropDownItems.Count - 1 To 4 Step -1
            M4ToolStripMenuItem.DropDownItems.RemoveAt(i)
        Next
    End Sub

    ''' <summary>
    ''' Reads each Folder element of favorites.xml into FolderList, sorts it, removes duplicates and
    ''' adds one menu item per entry; with no file nothing changes.
    ''' </summary>
    Private Sub FavRead()

        If IO.File.Exists(SaveDir & "\favorites.xml") Then
            Dim reader As System.Xml.XmlReader
            Dim favorite As String
            reader = System.Xml.XmlReader.Create(SaveDir & "\favorites.xml")
            While reader.ReadToFollowing("Folder")
                favorite = reader.ReadElementContentAsString()
                ' Paths whose folder no longer exists are skipped while reading, but entries
                ' already in FolderList are not checked again.
                If IO.Directory.Exists(favorite) Then
                    FolderList.Add(favorite)
                End If
            End While
            reader.Close()
            FolderList.Sort()
            FolderList = DeleteDuplicates(FolderList)
            For i = 0 To FolderList.Count - 1
                ' The item text is the full path; newFav_Click reads it back through
                ' sender.ToString, which for a ToolStripItem returns its Text.
                Dim newFav As ToolStripMenuItem = M4ToolStripMenuItem.DropDownItems.Add(FolderList(i))
                AddHandler newFav.Click, AddressOf newFav_Click
            Next
        End If
    End Sub

    ''' <summary>
    ''' Opens the clicked favorite. If its folder is gone, the entry is removed and the file and
    ''' menu are rebuilt in the usual order.
    ''' </summary>
    Private Sub newFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IO.Directory.Exists(sender.ToString) Then
            Button1.Text = sender.ToString
        Else
            FavClear()
            FolderList.Remove(sender.ToString)
            FavWrite()
            FavRead()
            MsgBox(My.Resources.strFOLDERNOTFOUND & "!" & vbNewLine & vbNewLine & "'" & sender.ToString & "'", MsgBoxStyle.Exclamation, Me.Text)
        End If
        ' The list is refilled in both cases; after a missing folder it shows the unchanged
        ' current folder again.
        ListView1_Fill()
    End Sub

    ''' <summary>
    ''' Saves FolderList to favorites.xml, sorting it and removing duplicates first, so FolderList
    ''' itself is left sorted and unique.
    ''' </summary>
    Private Sub FavWrite()
        'iPM Ordner erstellen, falls nicht vorhanden
        IO.Directory.CreateDirectory(SaveDir)

        'Favoriten speichern
        If FolderList.Count > 0 Then 'save to file when more than zero items
            FolderList.Sort()
            FolderList = DeleteDuplicates(FolderList)
            Dim xmlSettings As New System.Xml.XmlWriterSettings()
            xmlSettings.Indent = True
            ' Output shape: root iPM_Favorites, one Version element with "1", then one Favorite
            ' element per path holding a Folder element; FavRead only looks for the Folder
            ' elements.
            Dim xmlWriter As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(SaveDir & "\favorites.xml", xmlSettings)
            xmlWriter.WriteStartDocument()
            xmlWriter.WriteStartElement("iPM_Favorites")
            xmlWriter.WriteElementString("Version", "1")
            For i = 0 To FolderList.Count - 1
                With xmlWriter
                    .WriteStartElement("Favorite")
                    .WriteElementString("Folder", FolderList(i))
                    .WriteEndElement()
                End With
            Next
            xmlWriter.WriteEndElement()
            xmlWriter.WriteEndDocument()
            ' Close flushes the indented XML to disk; the file is overwritten each time, not
            ' appended to.
            xmlWriter.Close()
        ElseIf IO.File.Exists(SaveDir & "\favorites.xml") Then
            ' An empty list deletes the file instead of writing an empty document, so FavRead
            ' later finds no file and adds no items.
            IO.File.Delete(SaveDir & "\favorites.xml")
        End If
    End Sub

    ''' <summary>
    ''' Picks a new folder. The GO_Folder setting decides between a folder browser and a file
    ''' dialog; with the file dialog, the chosen file's folder is used.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        If My.Settings.GO_Folder = True Then
            ' Reset clears settings left by an earlier use before the dialog starts at the current
            ' folder.
            FolderBrowserDialog1.Reset()
            FolderBrowserDialog1.ShowNewFolderButton = False
            FolderBrowserDialog1.SelectedPath = Button1.Text
            FolderBrowserDialog1.Description = My.Resources.strSELECTFOLDERWITHPLOTFILES & ":"
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Button1.Text = FolderBrowserDialog1.SelectedPath
                ListView1_Fill()
            End If
        Else
            ' Reset also empties FileName; a file chosen here is then matched by ListView1_Fill to
            ' preselect its row.
            OpenFileDialog1.Reset()
            OpenFileDialog1.InitialDirectory = Button1.Text
            OpenFileDialog1.Filter = My.Resources.strFILTER1 & " (*.plt)|*.plt|" & My.Resources.strFILTER2 & " (*.*)|*.*"
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim NewFolder As String = OpenFileDialog1.FileName
                ' Cuts at the last "\" or "/", e.g. "C:\Plots\a.plt" gives "C:\Plots"; a file in a
                ' drive root gives "C:" with no trailing backslash.
                NewFolder = NewFolder.Substring(0, NewFolder.LastIndexOfAny("\/".ToCharArray))
                Button1.Text = NewFolder
                ListView1_Fill()
            End If
        End If

    End Sub

    ''' <summary>
    ''' A file counts as a plot file only when CheckViewer.LoadFile returns -1; any other return
    ''' value means false. Each call loads the file into CheckViewer.
    ''' </summary>
    Public Function CheckIfPlotFile(ByVal FileName As String) As Boolean
        If CheckViewer.LoadFile(FileName) = -1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Hides the wait label after the tenth tick and sets TimeCounter back to 0, so the next
    ''' Timer1.Start again waits ten ticks.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        TimeCounter = TimeCounter + 1

        If TimeCounter = 10 Then
            Timer1.Stop()
            Label27.Visible = False
            TimeCounter = 0
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 for the folder in Button1.Text and shows a centred wait label while the
    ''' files are checked.
    ''' </summary>
    Private Sub ListView1_Fill()

        Label27.Text = My.Resources.strPLEASEWAIT & " ..." & vbNewLine & vbNewLine & My.Resources.strCHECKINGFILES & vbNewLine & vbNewLine & " "
        Label27.Left = CInt((ListView1.Width / 2) - (Label27.Width / 2))
        Label27.Top = CInt((ListView1.Height / 2) - (Label27.Height / 2))
        Label27.Visible = True
        ' Refresh paints the label at once, because the loops below run on the UI thread and
        ' handle no messages until they end.
        Label27.Refresh()

        'TabControl selektieren
        TabControl1.SelectedIndex = 0

        'ListView-Standard für Details...
        ListView1.ListViewItemSorter = Nothing
        ' Removing the column sorter and turning on Ascending makes each fill start in name order,
        ' whatever column was sorted before.
        ListView1.View = View.Details
        ListView1.GridLines = True
        ListView1.FullRowSelect = True
        ListView1.MultiSelect = False
        ListView1.HideSelection = False
        ListView1.Sorting = SortOrder.None ' Mono makes its name sorter anew only when Sorting changes
        ListView1.Sorting = SortOrder.Ascending
        ListView1.SmallImageList = ImageList1

        'ListView-Columns-Aufbau löschen
        ListView1.Columns.Clear()

        'ListView-Header erstellen
        ListView1.Columns.Add(My.Resources.strNAME, ListView1.Width - 355, HorizontalAlignment.Left)
        ListView1.Columns.Add(My.Resources.strFILESIZE & "  ", 80, HorizontalAlignment.Right)
        ListView1.Columns.Add(My.Resources.strDATE & "  ", 120, HorizontalAlignment.Right)
        ListView1.Columns.Add(My.Resources.strPM & "  ", 65, HorizontalAlignment.Right)
        ListView1.Columns.Add(My.Resources.strPC & "  ", 65, HorizontalAlignment.Right)

        'ImageIndex im ListView-Header
        ListView1.Columns(0).ImageIndex = 1
        ListView1.Columns(1).ImageIndex = 0
        ListView1.Columns(2).ImageIndex = 0
        ListView1.Columns(3).ImageIndex = 0
        ListView1.Columns(4).ImageIndex = 0

        'Files einlesen
        Dim di As New IO.DirectoryInfo(Button1.Text)

        'ListView-Liste löschen
        ListView1.Items.Clear()

        'Progressbar initialisieren
        ToolStripProgressBar1.Visible = True
        ' Value is set to 0 before Maximum is lowered to 0; the counting pass below then raises
        ' Maximum by one for each file that will be listed.
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Minimum = 0
        ToolStripProgressBar1.Maximum = 0

        ' A folder that no longer exists falls back to My Documents, and Button1.Text is updated
        ' because every file path below is built from it.
        If di.Exists = False Then
            Button1.Text = Microsoft.VisualBasic.FileIO.SpecialDirectories.MyDocuments
            di = New IO.DirectoryInfo(Button1.Text)
        End If

        'Selektiertes File öffnen
        Dim fi As IO.FileInfo
        Dim nPlotFiles As Integer = 0

        ' Each branch makes two passes: one counts files for the progress bar maximum, one adds
        ' the rows. Both must use the same skip test, or Value overruns Maximum.
        If My.Settings.OnlyShowPlotFiles = False Then

            'Loop-Vorbereitungen
            For Each fi In di.GetFiles
                Label27.Refresh()
                ' Equality, not a bit test: only files whose attributes are exactly Archive,
                ' Hidden and System are skipped. A file that is only Hidden and System is still
                ' listed.
                If fi.Attributes = (IO.FileAttributes.Archive Or IO.FileAttributes.Hidden Or IO.FileAttributes.System) Then
                    'Do Nothing
                Else
                    ToolStripProgressBar1.Maximum = ToolStripProgressBar1.Maximum + 1
                End If
            Next

            'Loop-Files
            For Each fi In di.GetFiles
                If fi.Attributes = (IO.FileAttributes.Archive Or IO.FileAttributes.Hidden Or IO.FileAttributes.System) Then
                    Continue For
                End If

                Dim lvi As ListViewItem = ListView1.Items.Add(fi.Name)
                ' Columns 1 to 4 hold size, last write time, copy count and a yes/no flag;
                ' non-plot rows get "-" in the last two, which ListView1_KeyDown checks to skip
                ' them.
                lvi.SubItems.Add(fi.Length)
                lvi.SubItems.Add(fi.LastWriteTime)
                If CheckIfPlotFile(Button1.Text & "\" & fi.Name) Then
                    lvi.SubItems.Add("0")
                    lvi.SubItems.Add(My.Resources.strNO)
                    lvi.ImageIndex = 3
                    ' nPlotFiles counts plot files only; non-plot files are listed but not counted.
                    nPlotFiles = nPlotFiles + 1
                Else
                    lvi.SubItems.Add("-")
                    lvi.SubItems.Add("-")
                    lvi.ImageIndex = 4
                End If
                ' The FileInfo stays on the row, so the file can be reached later without building
                ' its path again.
                lvi.Tag = fi

                'Array weiterzählen
                ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
            Next

        Else
            'Loop-Vorbereitungen
            For Each fi In di.GetFiles
                Label27.Refresh()
                ' In plot-only mode CheckIfPlotFile runs in both passes, so each file is loaded
                ' twice.
                If fi.Attributes = (IO.FileAttributes.Archive Or IO.FileAttributes.Hidden Or IO.FileAttributes.System) Or CheckIfPlotFile(Button1.Text & "\" & fi.Name) = False Then
                    'Do Nothing
                Else
                    ToolStripProgressBar1.Maximum = ToolStripProgressBar1.Maximum + 1
                End If
            Next

            'Loop-Files
            For Each fi In di.GetFiles
                If fi.Attributes = (IO.FileAttributes.Archive Or IO.FileAttributes.Hidden Or IO.FileAttributes.System) Or CheckIfPlotFile(Button1.Text & "\" & fi.Name) = False Then
                    Continue For
                End If

                Dim lvi As ListViewItem = ListView1.Items.Add(fi.Name)
                lvi.SubItems.Add(fi.Length)
                lvi.SubItems.Add(fi.LastWriteTime)
                lvi.SubItems.Add("0")
                lvi.SubItems.Add(My.Resources.strNO)
                lvi.ImageIndex = 3
                nPlotFiles = nPlotFiles + 1
                lvi.Tag = fi

                'Array weiterzählen
                ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
            Next
        End If

        'Prüfung - Anzahl der Files im Ordner = 0 ?
        If ListView1.Items.Count < 1 Then
            OpenFileInPlotViewerToolStripMenuItem.Enabled = False
            Button2.Enabled = False
            NumericUpDown1.Enabled = False
            Label1.Enabled = True
            Label1.Text = My.Resources.strNOFILESFOUNDINFOLDER & "!"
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
            Label10.Text = My.Resources.strNOFILESFOUNDINFOLDER & "!"
            Button3.Enabled = False
            CheckBox3.Enabled = False
            CheckBox3.Checked = False
            CheckBox3.Text = My.Resources.strNOFILESFOUNDINFOLDER & "!"
            AxScviewer1.CloseFile()
            Label27.Visible = False
            MsgBox(My.Resources.strNOFILESFOUNDINFOLDER & "!", MsgBoxStyle.Exclamation, Me.Text)
        Else
            'File selektieren...
            For x As Integer = 0 To ListView1.Items.Count - 1
                Label27.Refresh()
                ' The label counts up through the rows, e.g. "File: 3/12", while the loop looks
                ' for the file to preselect.
                Label27.Text = My.Resources.strPLEASEWAIT & " ..." & vbNewLine & vbNewLine & My.Resources.strCREATINGLISTVIEW & vbNewLine & vbNewLine & My.Resources.strFILE & ": " & x + 1 & "/" & ListView1.Items.Count
                Dim lvi As ListViewItem = ListView1.Items(x)
                ' Preselects the file last picked in OpenFileDialog1 (exact, case-sensitive
                ' match, "\" and "/" alike), otherwise the first item. MultiSelect is off, so a
                ' later match replaces the selection of item 0.
                If (Button1.Text & "\" & lvi.Text).Replace("/", "\") = OpenFileDialog1.FileName.Replace("/", "\") Then
                    ListView1.Items(x).Selected = True
                ElseIf ListView1.SelectedItems.Count = 0 Then
                    ListView1.Items(0).Selected = True
                End If
            Next
            ' With rows present the wait label is hidden later, after the timer's tenth tick.
            Timer1.Start()
        End If

        'Initialisierung der ProgressBar zurücksetzen
        ToolStripProgressBar1.Visible = False

        'Initialisierung Status-PlotFile-Count
        Label12.Text = nPlotFiles.ToString
        ' Both labels get the same count of plot files, which in both modes equals the number of
        ' plot rows just added.
        Label20.Text = nPlotFiles.ToString

        'Initialisierung der PM / PC Infos
        DateienZaehlenPM()
        ' These run last so they work on the rebuilt rows and their new copy counts and flags.
        DateienZaehlenPC()

    End Sub

    ''' <summary>
    ''' Sorts by the clicked column using the current direction in m_Sort, then flips m_Sort;
    ''' setting ListViewItemSorter sorts the items at once.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick

        Select Case e.Column
            ' m_Sort is shared by all columns, so the direction alternates across clicks even when
            ' the column changes: ascending by size, then descending by date.
            Case 0 : ListView1.ListViewItemSorter = New SortByName(m_Sort)
            Case 1 : ListView1.ListViewItemSorter = New SortBySize(m_Sort)
            Case 2 : ListView1.ListViewItemSorter = New SortByDate(m_Sort)
            Case 3 : ListView1.ListViewItemSorter = New SortByPlotManager(m_Sort)
            Case 4 : ListView1.ListViewItemSorter = New SortByPlotConverter(m_Sort)
        End Select

        ' All header images go back to 0 before the clicked column is marked, so only one column
        ' shows a sort mark.
        For t As Integer = 0 To 4
            ListView1.Columns(t).ImageIndex = 0
        Next

        ' m_Sort is read before it flips, so image 1 marks an ascending sort and image 2 a
        ' descending one; if m_Sort is None, neither branch runs and no column is marked.
        If m_Sort = SortOrder.Ascending Then
            m_Sort = SortOrder.Descending
            ListView1.Columns(e.Column).ImageIndex = 1
        ElseIf m_Sort = SortOrder.Descending Then
            m_Sort = SortOrder.Ascending
            ListView1.Columns(e.Column).ImageIndex = 2
        End If

    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        ' Loads the first selected row into the plot viewer by joining the current folder and the
        ' row's file name.
        PlotViewer_LoadFile(Button1.Text & "\" & ListView1.SelectedItems.Item(0).Text)
    End Sub

    ''' <summary>
    ''' For plot rows, Left and Right change the copy count in column 3 and Space switches the flag
    ''' in column 4 between yes and no; each change is copied to NumericUpDown2 or CheckBox3.
    ''' </summary>
    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        Try
            If Not ListView1.SelectedItems.Item(0).SubItems(3).Text = "-" Then
                ' The count stays between 0 and NumericUpDown2.Maximum, e.g. with Maximum 99 a
                ' count of 99 ignores Right, and 0 ignores Left.
                Dim nCopies As Integer = CInt(ListView1.SelectedItems.Item(0).SubItems(3).Text)
                If e.KeyCode = Keys.Left And nCopies > 0 Then
                    nCopies = nCopies - 1
                    ListView1.SelectedItems.Item(0).SubItems(3).Text = nCopies.ToString
                    NumericUpDown2.Value = nCopies
                End If
                If e.KeyCode = Keys.Right And nCopies < NumericUpDown2.Maximum Then
                    nCopies = nCopies + 1
                    ListView1.SelectedItems.Item(0).SubItems(3).Text = nCopies.ToString
                    NumericUpDown2.Value = nCopies
                End If
                If e.KeyCode = Keys.Space Then
                    ' Any text other than strNO counts as no, so the flag always switches to yes
                    ' only from an exact strNO.
                    If ListView1.SelectedItems.Item(0).SubItems(4).Text = My.Resources.strNO Then
                        ListView1.SelectedItems.Item(0).SubItems(4).Text = My.Resources.strYES
                        CheckBox3.Checked = True
                    Else
                        ListView1.SelectedItems.Item(0).SubItems(4).Text = My.Resources.strNO
                        CheckBox3.Checked = False
                    End If
                End If
            End If
            ' Counts are refreshed after every key press, including keys that changed nothing and
            ' non-plot rows.
            DateienZaehlenPM()
            DateienZaehlenPC()
        Catch ex As Exception

        End Try
    End Sub

End Class
