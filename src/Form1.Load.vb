' Prepares the main window when it loads: it hooks a handler for unhandled UI-thread exceptions,
' sets every menu, toolbar, tab, group box, button and label caption from localized resources, and
' restores window placement, the last folder and the print and convert options from saved
' settings. It then runs the licensing sequence through the sevLock_ functions, which can end the
' application on a failed check, an expired evaluation or any exception. After that, the three
' viewer controls and the hidden CheckViewer are licensed, and the first three are reset. Finally
' a command-line argument is either passed to CMDLine_Converter, which ends the method early, or
' opened as a single plot file, before the form is shown and the file list, tabs and favorites are
' refreshed.
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' ####################################################################################
    ' Formular - Load
    ' ####################################################################################

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Once attached, unhandled exceptions raised on the UI thread go to GeneralErrorHandler
        ' instead of the default Windows Forms exception dialog.
        AddHandler Application.ThreadException, AddressOf GeneralErrorHandler

        ' CheckViewer is added to the form at run time but kept hidden. The form itself stays
        ' invisible until after licensing and command-line handling, and it is not shown at all if
        ' the converter branch below returns early.
        Me.Controls.Add(CheckViewer)
        CheckViewer.Visible = False
        Me.Visible = False

        Me.Text = "evdeRen PlotManager " & VersionShort

        ' Status and toolbar labels start empty so that no designer text appears before real
        ' values are written.
        ToolStripStatusLabel1.Text = Nothing
        ToolStripStatusLabel2.Text = Nothing
        ToolStripStatusLabel3.Text = Nothing
        ToolStripStatusLabel4.Text = Nothing
        ToolStripLabel1.Text = Nothing

        ' The leading "&" makes the first letter of each caption an Alt-key mnemonic for that menu
        ' item.
        ProgramToolStripMenuItem.Text = "&" & My.Resources.strPROGRAM
        OnlyShowPlotFilesToolStripMenuItem.Text = "&" & My.Resources.strONLYSHOWPLOTFILES
        RefreshFileListToolStripMenuItem.Text = "&" & My.Resources.strREFRESHFILELIST
        OpenExplorerToolStripMenuItem.Text = "&" & My.Resources.strOPENEXPLORER
        ExitToolStripMenuItem.Text = "&" & My.Resources.strEXIT
        OptionsToolStripMenuItem.Text = "&" & My.Resources.strOPTIONS
        QuestionMarkToolStripMenuItem.Text = "&" & My.Resources.strQUESTIONMARK
        HelpToolStripMenuItem.Text = "&" & My.Resources.strHELP
        HomepageToolStripMenuItem.Text = "&" & My.Resources.strHOMEPAGE
        SupportToolStripMenuItem.Text = "&" & My.Resources.strSUPPORT
        UpdateToolStripMenuItem.Text = "&" & My.Resources.strUPDATE & " ..."
        InfoToolStripMenuItem.Text = "&" & My.Resources.strINFO
        M4ToolStripMenuItem.Text = "&" & My.Resources.strFAVORITES
        M41ToolStripMenuItem.Text = "&" & My.Resources.strFAVORITESADD
        M42ToolStripMenuItem.Text = "&" & My.Resources.strFAVORITESREMOVE
        M43ToolStripMenuItem.Text = "&" & My.Resources.strFAVORITESDELETE

        ' These items ending in 1 are second copies of commands that already appear above. Every
        ' caption change must be made in both places, or the two menus will read differently.
        OnlyShowPlotFilesToolStripMenuItem1.Text = "&" & My.Resources.strONLYSHOWPLOTFILES
        RefreshFileListToolStripMenuItem1.Text = "&" & My.Resources.strREFRESHFILELIST
        OpenExplorerToolStripMenuItem1.Text = "&" & My.Resources.strOPENEXPLORER
        OpenFileInPlotViewerToolStripMenuItem.Text = "&" & My.Resources.strOPENFILEINPLOTVIEWER

        ' The " ..." suffix marks toolbar buttons and items that open a further menu or dialog
        ' rather than acting at once.
        ToolStripDropDownButton1.ToolTipText = My.Resources.strFILE & " ..."
        ToolStripDropDownButton2.ToolTipText = My.Resources.strPRINT & " ..."
        ToolStripDropDownButton3.ToolTipText = My.Resources.strEDIT & " ..."
        ToolStripDropDownButton4.ToolTipText = My.Resources.strZOOM & " ..."
        ToolStripButton1.ToolTipText = My.Resources.strINFORMATION

        File1ToolStripMenuItem.Text = My.Resources.strOPENPLOTFILE & " ..."
        File2ToolStripMenuItem.Text = My.Resources.strCLOSEPLOTFILE
        File3ToolStripMenuItem.Text = My.Resources.strEXPORTPLOTFLE & " ..."
        File4ToolStripMenuItem.Text = My.Resources.strEXPORTOPTIONS & " ..."
        File5ToolStripMenuItem.Text = My.Resources.strOPENCOMPAREFILE & " ..."
        File6ToolStripMenuItem.Text = My.Resources.strCLOSECOMPAREFILE

        Print1ToolStripMenuItem.Text = My.Resources.strPRINT
        Print2ToolStripMenuItem.Text = My.Resources.strPRINT & " " & My.Resources.strDISPLAY
        Print3ToolStripMenuItem.Text = My.Resources.strPRINT & " " & My.Resources.strPOSTER
        Print4ToolStripMenuItem.Text = My.Resources.strPRINTOPTIONS & " ..."

        Edit1ToolStripMenuItem.Text = My.Resources.strCOPYTOCLIPBOARD
        Edit2ToolStripMenuItem.Text = My.Resources.strROTATION & " ..."
        Edit2_1ToolStripMenuItem.Text = My.Resources.strROTATION & " 0°"
        Edit2_2ToolStripMenuItem.Text = My.Resources.strROTATION & " 90°"
        Edit2_3ToolStripMenuItem.Text = My.Resources.strROTATION & " 180°"
        Edit2_4ToolStripMenuItem.Text = My.Resources.strROTATION & " 270°"
        Edit3ToolStripMenuItem.Text = My.Resources.strFLIP
        Edit4ToolStripMenuItem.Text = My.Resources.strMIRROR
        Edit5ToolStripMenuItem.Text = My.Resources.strCOLOR
        Edit6ToolStripMenuItem.Text = My.Resources.strGRAYSCALE
        Edit7ToolStripMenuItem.Text = My.Resources.strMONOCHROME
        Edit8ToolStripMenuItem.Text = My.Resources.strSHOWPENWEIGHT
        Edit9ToolStripMenuItem.Text = My.Resources.strSHOWPOLYGONSFILLED
        Edit10ToolStripMenuItem.Text = My.Resources.strSHOWRASTERTRANSPARENT

        Zoom1ToolStripMenuItem.Text = My.Resources.strZOOM & " " & My.Resources.strALL
        Zoom2ToolStripMenuItem.Text = My.Resources.strZOOM & " " & My.Resources.strWINDOW
        Zoom3ToolStripMenuItem.Text = My.Resources.strZOOM & " " & My.Resources.strIN
        Zoom4ToolStripMenuItem.Text = My.Resources.strZOOM & " " & My.Resources.strOUT
        Zoom5ToolStripMenuItem.Text = My.Resources.strZOOM & " " & My.Resources.strTOWIDTH
        Zoom6ToolStripMenuItem.Text = My.Resources.strZOOM & " " & My.Resources.strCENTER
        Zoom7ToolStripMenuItem.Text = My.Resources.strPAN

        FileToolStripMenuItem.Text = My.Resources.strFILE & " ..."
        PrintToolStripMenuItem.Text = My.Resources.strPRINT & " ..."
        EditToolStripMenuItem.Text = My.Resources.strEDIT & " ..."

        ' Same captions as the File, Print, Edit and Zoom items above, applied to their duplicate
        ' items ending in 1.
        File1ToolStripMenuItem1.Text = My.Resources.strOPENPLOTFILE & " ..."
        File2ToolStripMenuItem1.Text = My.Resources.strCLOSEPLOTFILE
        File3ToolStripMenuItem1.Text = My.Resources.strEXPORTPLOTFLE & " ..."
        File4ToolStripMenuItem1.Text = My.Resources.strEXPORTOPTIONS & " ..."
        File5ToolStripMenuItem1.Text = My.Resources.strOPENCOMPAREFILE & " ..."
        File6ToolStripMenuItem1.Text = My.Resources.strCLOSECOMPAREFILE

        Print1ToolStripMenuItem1.Text = My.Resources.strPRINT
        Print2ToolStripMenuItem1.Text = My.Resources.strPRINT & " " & My.Resources.strDISPLAY
        Print3ToolStripMenuItem1.Text = My.Resources.strPRINT & " " & My.Resources.strPOSTER
        Print4ToolStripMenuItem1.Text = My.Resources.strPRINTOPTIONS & " ..."

        Edit1ToolStripMenuItem1.Text = My.Resources.strCOPYTOCLIPBOARD
        Edit2ToolStripMenuItem1.Text = My.Resources.strROTATION & " ..."
        Edit2_1ToolStripMenuItem1.Text = My.Resources.strROTATION & " 0°"
        Edit2_2ToolStripMenuItem1.Text = My.Resources.strROTATION & " 90°"
        Edit2_3ToolStripMenuItem1.Text = My.Resources.strROTATION & " 180°"
        Edit2_4ToolStripMenuItem1.Text = My.Resources.strROTATION & " 270°"
        Edit3ToolStripMenuItem1.Text = My.Resources.strFLIP
        Edit4ToolStripMenuItem1.Text = My.Resources.strMIRROR
        Edit5ToolStripMenuItem1.Text = My.Resources.strCOLOR
        Edit6ToolStripMenuItem1.Text = My.Resources.strGRAYSCALE
        Edit7ToolStripMenuItem1.Text = My.Resources.strMONOCHROME
        Edit8ToolStripMenuItem1.Text = My.Resources.strSHOWPENWEIGHT
        Edit9ToolStripMenuItem1.Text = My.Resources.strSHOWPOLYGONSFILLED
        Edit10ToolStripMenuItem1.Text = My.Resources.strSHOWRASTERTRANSPARENT

        Zoom1ToolStripMenuItem1.Text = My.Resources.strZOOM & " " & My.Resources.strALL
        Zoom2ToolStripMenuItem1.Text = My.Resources.strZOOM & " " & My.Resources.strWINDOW
        Zoom3ToolStripMenuItem1.Text = My.Resources.strZOOM & " " & My.Resources.strIN
        Zoom4ToolStripMenuItem1.Text = My.Resources.strZOOM & " " & My.Resources.strOUT
        Zoom5ToolStripMenuItem1.Text = My.Resources.strZOOM & " " & My.Resources.strTOWIDTH
        Zoom6ToolStripMenuItem1.Text = My.Resources.strZOOM & " " & My.Resources.strCENTER
        Zoom7ToolStripMenuItem1.Text = My.Resources.strPAN

        InformationToolStripMenuItem.Text = My.Resources.strINFORMATION
        Page1ToolStripMenuItem.Text = My.Resources.strNEXTPAGE
        Page2ToolStripMenuItem.Text = My.Resources.strPREVIOUSPAGE

        ' Tab pages are addressed by index, so reordering tabs in the designer would put these
        ' captions on the wrong pages.
        TabControl1.TabPages(0).Text = My.Resources.strPLOTMANAGER & " & " & My.Resources.strPLOTCONVERTER
        TabControl1.TabPages(1).Text = My.Resources.strPLOTVIEWER

        TabControl2.TabPages(0).Text = My.Resources.strPREVIEW
        ' TabControl2 tab 1 holds the plot manager and tab 2 the converter. The tab that was last
        ' selected is restored from the TC2 setting further down.
        TabControl2.TabPages(1).Text = My.Resources.strPLOTMANAGER & " ... [" & My.Resources.strPM & "]"
        TabControl2.TabPages(2).Text = My.Resources.strPLOTCONVERTER & " ... [" & My.Resources.strPC & "]"

        GroupBox1.Text = My.Resources.strCURRENTFILESELECTION & ":"
        GroupBox2.Text = My.Resources.strFILESELECTIONINFO & ":"
        GroupBox3.Text = My.Resources.strOUTPUTDEVICE & ":"
        GroupBox4.Text = My.Resources.strOUTPUTMODE & ":"
        GroupBox5.Text = My.Resources.strPRINTOPTIONS & ":"
        GroupBox6.Text = My.Resources.strCURRENTFILEINFO & ":"

        GroupBox7.Text = My.Resources.strCURRENTFILESELECTION & ":"
        GroupBox8.Text = My.Resources.strFILESELECTIONINFO & ":"
        GroupBox9.Text = My.Resources.strEXPORTFORMAT & ":"
        GroupBox10.Text = My.Resources.strEXPORTFOLDEROPTIONS & ":"
        GroupBox11.Text = My.Resources.strCONVERSIONOPTIONS & ":"

        Button2.Text = My.Resources.strOPENFILEINPLOTVIEWER
        Button3.Text = My.Resources.strSETTHISNUMBEROFCOPIES
        Button5.Text = My.Resources.strSELECTALL
        Button6.Text = My.Resources.strDESELECTALL
        Button7.Text = My.Resources.strCONVERT

        ' RadioButton1 and 2 are the print or copy choice, 3 to 5 the manager's color modes, and 6
        ' to 8 the converter's color modes. This matches the settings loaded into them below.
        RadioButton1.Text = My.Resources.strPRINT
        RadioButton2.Text = My.Resources.strCOPY
        RadioButton3.Text = My.Resources.strCOLOR
        RadioButton4.Text = My.Resources.strGRAYSCALE
        RadioButton5.Text = My.Resources.strMONOCHROME
        RadioButton6.Text = My.Resources.strCOLOR
        RadioButton7.Text = My.Resources.strGRAYSCALE
        RadioButton8.Text = My.Resources.strMONOCHROME

        CheckBox1.Text = My.Resources.strFITTOPAGE
        CheckBox2.Text = My.Resources.strCENTERONPAGE
        CheckBox3.Text = My.Resources.strYESNO
        CheckBox4.Text = My.Resources.strCREATEFOLDER
        CheckBox5.Text = My.Resources.strOPENFOLDER

        ' Labels set to Nothing are value fields that sit next to the caption label before them,
        ' for example Label2 "Name:" and Label3. They start empty until a file or selection fills
        ' them.
        Label2.Text = My.Resources.strNAME & ":"
        Label3.Text = Nothing
        Label4.Text = My.Resources.strPAPERSIZE & ":"
        Label5.Text = Nothing
        Label6.Text = My.Resources.strDRAWINGSIZE & ":"
        Label7.Text = Nothing
        Label8.Text = My.Resources.strORIENTATION & ":"
        Label9.Text = Nothing
        Label10.Text = My.Resources.strNUMBEROFCOPIES
        Label11.Text = My.Resources.strFILESINFOLDER & ":"
        Label12.Text = Nothing
        Label13.Text = My.Resources.strSELECTEDPLOTFILES & ":"
        Label14.Text = Nothing
        Label15.Text = My.Resources.strTOTALOUTPUT & ":"
        Label16.Text = Nothing
        Label17.Text = My.Resources.strSCALE & " (%)"
        Label18.Text = My.Resources.strROTATION & " (°)"
        Label19.Text = My.Resources.strFILESINFOLDER & ":"
        Label20.Text = Nothing
        Label21.Text = My.Resources.strSELECTEDPLOTFILES & ":"
        Label22.Text = Nothing
        Label23.Text = My.Resources.strTOTALCONVERSION & ":"
        Label24.Text = Nothing
        Label25.Text = My.Resources.strSCALE & " (%)"
        Label26.Text = My.Resources.strROTATION & " (°)"

        ' Window position, size and state come from the previous session.
        Me.Location = My.Settings.Form1Location
        Me.Size = My.Settings.Form1Size
        Me.WindowState = My.Settings.Form1WindowState
        ' If no last folder is stored, the user's Documents folder is used. Button1's text holds
        ' the current folder path, and the command-line branch overwrites it.
        If My.Settings.LastFolder = Nothing Then
            Button1.Text = SpecialDirectories.MyDocuments
        Else
            Button1.Text = My.Settings.LastFolder
        End If
        ' The first main tab is always selected at startup, whatever was open last time.
        TabControl1.SelectedIndex = 0
        TabControl2.SelectedIndex = My.Settings.TC2

        ' The progress bar, page navigation items and related toolbar parts start hidden.
        ToolStripProgressBar1.Visible = False
        Label27.Visible = False
        ToolStripComboBox1.Visible = False
        ToolStripLabel1.Visible = False
        ToolStripSeparator20.Visible = False

        Page1ToolStripMenuItem.Visible = False
        Page2ToolStripMenuItem.Visible = False

        ' One setting drives both copies of the "only show plot files" item, so they start in
        ' agreement.
        OnlyShowPlotFilesToolStripMenuItem.Checked = My.Settings.OnlyShowPlotFiles
        OnlyShowPlotFilesToolStripMenuItem1.Checked = My.Settings.OnlyShowPlotFiles

        ' DropDownList stops free text from being typed, so any selection must be one of the
        ' listed printers.
        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList

        ' No printer is selected unless a name in the list matches the saved printer exactly.
        ComboBox1.SelectedIndex = -1
        Dim intPrinter As Integer = 0
        Dim strPrinter As String
        ' intPrinter counts the items already added, so at each match it equals the index of the
        ' item just added. For example, with printers A, B and C and B saved, B is added at index
        ' 1 while intPrinter is 1, and index 1 is selected.
        For Each strPrinter In PrinterSettings.InstalledPrinters
            ComboBox1.Items.Add(strPrinter)
            If strPrinter = My.Settings.PM_PrinterName Then
                ComboBox1.SelectedIndex = intPrinter
            End If
            intPrinter = intPrinter + 1
        Next

        RadioButton1.Checked = My.Settings.PM_Print
        RadioButton2.Checked = My.Settings.PM_Copy
        ' If neither stored flag is set, Print is checked, so one output mode is always selected.
        If RadioButton1.Checked = False And RadioButton2.Checked = False Then
            RadioButton1.Checked = True
        End If

        RadioButton3.Checked = My.Settings.PM_Color
        RadioButton4.Checked = My.Settings.PM_Grayscale
        RadioButton5.Checked = My.Settings.PM_Monochrome
        ' The same fallback applies to color modes, with Color as the default.
        If RadioButton3.Checked = False And RadioButton4.Checked = False And RadioButton5.Checked = False Then
            RadioButton3.Checked = True
        End If

        ' NumericUpDown.Value throws ArgumentOutOfRangeException for a value outside the control's
        ' Minimum and Maximum. These assignments have no Try around them.
        NumericUpDown3.Value = My.Settings.PM_Scale
        NumericUpDown4.Value = My.Settings.PM_Rotation

        CheckBox1.Checked = My.Settings.PM_FitToPage
        CheckBox2.Checked = My.Settings.PM_CenterOnPage

        ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList

        ' The saved PC_ExportFormat is a position in this list, not a format name. Inserting or
        ' reordering entries changes which format a stored setting selects. The two PDF entries
        ' are told apart only by their position and text.
        ComboBox2.Items.Add("*.bmp - BMP (Windows Bitmap)")
        ComboBox2.Items.Add("*.cal - CALS (CALS Type 1 CCITT-G4 Raster Format)")
        ComboBox2.Items.Add("*.cgm - CGM (Computer Graphics Metafile)")
        ComboBox2.Items.Add("*.dwf - DWF (Drawing Web Format)")
        ComboBox2.Items.Add("*.emf - EMF (Windows Enhanced Metafile)")
        ComboBox2.Items.Add("*.gbr - GBR (Gerber RS274X)")
        ComboBox2.Items.Add("*.jpg - JPEG (JFIF Compliant)")
        ComboBox2.Items.Add("*.pcx - PCX (Paintbrush Format)")
        ComboBox2.Items.Add("*.pdf - PDF (Acrobat PDF)")
        ComboBox2.Items.Add("*.pdf - PDFRASTER (Acrobat PDF raster)")
        ComboBox2.Items.Add("*.png - PNG (Portable Network Graphics)")
        ComboBox2.Items.Add("*.ps - PS (Adobe Postscript)")
        ComboBox2.Items.Add("*.tif - TIFF (Tagged Image File Format)")
        ComboBox2.Items.Add("*.wmf - WMF (Windows Metafile)")
        ' SelectedIndex throws for an index outside the list. The Catch leaves no format selected
        ' instead of aborting the load.
        Try
            ComboBox2.SelectedIndex = My.Settings.PC_ExportFormat
        Catch
            ComboBox2.SelectedIndex = -1
        End Try

        CheckBox4.Checked = My.Settings.PC_CreateFolder
        CheckBox5.Checked = My.Settings.PC_OpenFolder
        RadioButton6.Checked = My.Settings.PC_Color
        RadioButton7.Checked = My.Settings.PC_Grayscale
        RadioButton8.Checked = My.Settings.PC_Monochrome
        If RadioButton6.Checked = False And RadioButton7.Checked = False And RadioButton8.Checked = False Then
            RadioButton6.Checked = True
        End If

        NumericUpDown5.Value = My.Settings.PC_Scale
        NumericUpDown6.Value = My.Settings.PC_Rotation

        ComboBox3.DropDownStyle = ComboBoxStyle.DropDownList
        ' Index 0 is 8 bit and index 1 is 24 bit. PC_ColorDepth stores that index, and an invalid
        ' one falls back to no selection.
        ComboBox3.Items.Add(My.Resources.strCOLORDEPTH & ": 8 " & My.Resources.strBIT)
        ComboBox3.Items.Add(My.Resources.strCOLORDEPTH & ": 24 " & My.Resources.strBIT)
        Try
            ComboBox3.SelectedIndex = My.Settings.PC_ColorDepth
        Catch
            ComboBox3.SelectedIndex = -1
        End Try

        ComboBox4.DropDownStyle = ComboBoxStyle.DropDownList
        ' PC_Resolution stores the list position. For example, a stored 2 selects 300 dpi and a
        ' stored 3 selects 600 dpi.
        ComboBox4.Items.Add(My.Resources.strRESOLUTION & ": 75 " & My.Resources.strDPI)
        ComboBox4.Items.Add(My.Resources.strRESOLUTION & ": 150 " & My.Resources.strDPI)
        ComboBox4.Items.Add(My.Resources.strRESOLUTION & ": 300 " & My.Resources.strDPI)
        ComboBox4.Items.Add(My.Resources.strRESOLUTION & ": 600 " & My.Resources.strDPI)
        Try
            ComboBox4.SelectedIndex = My.Settings.PC_Resolution
        Catch
            ComboBox4.SelectedIndex = -1
        End Try

        ' Any exception anywhere in this licensing block is caught below, which shows a startup
        ' error and exits.
        Try
            Dim strLicUser As String = "Max Mustermann"
            Dim strLicCompany As String = "Softwareentwicklung"
            ' sevLock_Init receives the user, company and key from GetLicKey before any other
            ' sevLock_ call is made.
            Dim strLicKey As String = GetLicKey()
            sevLock_Init(strLicUser, strLicCompany, strLicKey)
            ' If the value returned by sevLock_VerifyDLL differs from GetVerifyKey, the
            ' application exits. Application.Exit does not leave this method on its own, so
            ' execution continues with the statements after the If block.
            If sevLock_VerifyDLL() <> GetVerifyKey() Then
                Application.Exit()
            Else
                ' strLicKey is reused here for the key passed to sevLock_StartUp.
                strLicKey = "YOUR-SEVLOCK-APP-KEY"
                If Not sevLock_StartUp(strLicKey) Then
                    ' Only error code 7 is handled. The existing note reads it as a system clock
                    ' set back, which marks the evaluation expired and warns the user. Any other
                    ' startup error code is ignored here.
                    Select Case sevLock_LastErrorCode()
                        Case 7    ' Systemzeit zurückgestellt
                            sevLock_SetExpired(1)
                            MsgBox(My.Resources.strSYSTEMCLOCKBACK & "!", MsgBoxStyle.Exclamation, Me.Text)
                    End Select
                End If
            End If
            ' CDate parses the install date with the current culture, and DateDiff counts whole
            ' calendar days from then until now.
            Dim dtInstalldate As Date = CDate(sevLock_InstallDate())
            Dim intEvaluationdays As Integer = DateDiff(DateInterval.Day, dtInstalldate, Now)
            ' A key file beside the executable is read before the registration check, so its
            ' presence can turn the program into a registered copy during this run.
            Dim fLic As New FileInfo(Application.StartupPath & "\evdeRen PlotManager.key")
            If fLic.Exists Then
                strLicKey = fLic.FullName
                sevLock_ReadKeyFile(strLicKey, 0)
            End If
            ' For an unregistered copy, three checks run in order: a reminder while under 30 days,
            ' marking as expired at 30 days or more, and the expired prompt. For example, on day
            ' 30 the first check is skipped, the second sets expired, and the third shows the
            ' expired dialog.
            If sevLock_IsRegistered = 0 Then
                ' This is the number of days left. For example, installing 12 days ago gives 30 -
                ' 12 = 18.
                Dim intTest As Integer = 30 - intEvaluationdays
                If sevLock_HasExpired() = 0 And intEvaluationdays < 30 Then
                    ' USERNAME carries the evaluation text with the days left. It is overwritten
                    ' below only if the copy becomes registered.
                    USERNAME = My.Resources.strEVALUATION & " - " & My.Resources.strDAYSLEFT & ": " & CStr(intTest)
                    Select Case MsgBox(My.Resources.strEVALUATION & vbCrLf & vbCrLf & My.Resources.strDAYSLEFT & _
                        ": " & CStr(intTest) & vbCrLf & vbCrLf & My.Resources.strUNLOCKPROGRAM & "?", _
                        MsgBoxStyle.Information + MsgBoxStyle.YesNo, Me.Text)
                        Case MsgBoxResult.Yes
                            ' The registration dialog is modal, so the checks that follow see any
                            ' registration it completed.
                            Dim objFormRegistrieren As New FormRegistrieren
                            objFormRegistrieren.ShowDialog()
                            objFormRegistrieren = Nothing
                    End Select
                End If
                ' Reaching 30 days sets the expired flag, so the next check treats this copy as
                ' expired.
                If sevLock_HasExpired() = 0 And intEvaluationdays >= 30 Then
                    sevLock_SetExpired(1)
                End If
                If sevLock_HasExpired() <> 0 Then
                    ' Declining the prompt exits. Accepting also exits unless the dialog actually
                    ' registered the copy.
                    Select Case MsgBox(My.Resources.strEXPIRED & "!" & vbCrLf & vbCrLf & My.Resources.strUNLOCKPROGRAM & "?", _
                        MsgBoxStyle.Information + MsgBoxStyle.YesNo, Me.Text)
                        Case MsgBoxResult.Yes
                            Dim objFormRegistrieren As New FormRegistrieren
                            objFormRegistrieren.ShowDialog()
                            objFormRegistrieren = Nothing
                            If sevLock_IsRegistered() = 0 Then
                                Application.Exit()
                            End If
                        Case Else
                            Application.Exit()
                    End Select
                End If
            End If
            ' A registered copy shows the stored user name in place of the evaluation text.
            If sevLock_IsRegistered() <> 0 Then
                USERNAME = sevLock_GetUserData(eUserData.UserName)
            End If
        Catch
            MsgBox(My.Resources.strERRORPROGRAMSTART & "!", MsgBoxStyle.Critical, Me.Text)
            Application.Exit()
        End Try

        ' Each viewer control gets the same serial number and license owner before its reset
        ' routine below is called.
        With AxScviewer1
            .SetSerialNumber(scViewerX)
            .SetLicenseOwner("evdeRen")
        End With
        With AxScviewer2
            .SetSerialNumber(scViewerX)
            .SetLicenseOwner("evdeRen")
        End With
        With AxScviewer3
            .SetSerialNumber(scViewerX)
            .SetLicenseOwner("evdeRen")
        End With
        AxScviewer1_RESET()
        AxScviewer2_RESET()
        AxScviewer3_RESET()
        ' CheckViewer is licensed like the others but is not reset here.
        With CheckViewer
            .SetSerialNumber(scViewerX)
            .SetLicenseOwner("evdeRen")
        End With

        ' ####################################################################################
        ' SetCommand
        ' ####################################################################################

        If Command() <> "" Then
            ' Command() returns the whole raw argument string. Any "/" sends it to
            ' CMDLine_Converter and ends the method, leaving the form hidden and skipping the file
            ' list, switchers and favorites. A path that contains "/" also takes this branch.
            If Command().IndexOf("/") > -1 Then
                CMDLine_Converter(Command())
                Exit Sub
            Else
                ' Quotes are removed and spaces trimmed, so an argument of "C:\Plots\a.plt" in
                ' quotes becomes C:\Plots\a.plt. The whole argument string is treated as one path.
                Dim strPath As String = Command()
                strPath = Replace(strPath, Chr(34), "")
                strPath = Trim(strPath)
                Dim fSelectedFile As New System.IO.FileInfo(strPath)
                If fSelectedFile.Exists Then
                    ' Sets the folder part of the file's full path, without the trailing
                    ' separator ("\" or "/"). For example, C:\Plots\a.plt gives C:\Plots.
                    Button1.Text = fSelectedFile.FullName.Substring(0, fSelectedFile.FullName.LastIndexOfAny("\/".ToCharArray))
                    ' A recognized plot file is opened in the viewer, and StartedFromExplorer
                    ' skips the folder listing below. A file that is not a plot file still changes
                    ' the current folder.
                    If CheckIfPlotFile(fSelectedFile.FullName) = True Then
                        PlotViewer_LoadFile(fSelectedFile.FullName)
                        StartedFromExplorer = True
                    Else
                        MsgBox(My.Resources.strNOPLOTFILE & "!", MsgBoxStyle.Exclamation, Me.Text)
                    End If
                Else
                    ' The message shows the cleaned path, so any quotes the user passed are not
                    ' included.
                    MsgBox(My.Resources.strFILENOTFOUND & ":  '" & strPath & "'!", MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If
        End If

        ' The form is shown only once licensing and command-line handling have finished without
        ' the early return.
        Me.Visible = True

        ' ####################################################################################
        ' Get Filelist OR Preview from Commandline / Explorer
        ' ####################################################################################

        If StartedFromExplorer = False Then
            ' The folder's file list is filled only when no plot file was opened from the command
            ' line.
            ListView1_Fill()
        End If
        ' These switcher routines and the favorites read run in both cases, after the form has
        ' become visible.
        TabSwitcher()
        CommandSwitcher()
        PenSwitcher()
        FavRead()

        ' ####################################################################################
        ' Schluss ;-)
        ' ####################################################################################

    End Sub

End Class
