' Holds the form's shared state, filled by field initializers whenever a Form1 is created: version
' strings from the running assembly, the initial sort order, a settings folder under the user's
' application data, and the installed scviewer control's version. The constructor then builds the
' designer controls.
Imports System.IO
Imports AxSCVIEWERLib
Imports SCVIEWERLib
Imports System.Runtime.InteropServices
Imports System.Security.Principal
Imports System.Reflection

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Variables"

#Region "Folder configuration"
#Region "iNetPlotManager"
    Private VersionShort As String = FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).ProductMajorPart & "." & FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).ProductMinorPart
    ''' <summary>
    ''' Initializers run in declaration order, so VersionShort must stay above; product parts 2, 5
    ''' and 3 give "2.5.3".
    ''' </summary>
    Private Version As String = VersionShort & "." & FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).ProductBuildPart
#End Region
#End Region

#Region "Viewer licence key"
    Dim scViewerX As String = "YOUR-SCVIEWER-LICENSE-KEY"
#End Region

#Region "Columns order variables"
    Dim m_Sort As SortOrder = SortOrder.Descending
#End Region

    Private SaveDir As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\evdeRen\evdeRen PlotManager"

#End Region

#Region "Check scviewer version"
    Dim CheckViewer As New AxScviewer
    ''' <summary>
    ''' Runs at construction, so a missing scviewer.ocx makes GetVersionInfo throw and Form1 cannot
    ''' be created.
    ''' </summary>
    Dim ViewerVersionInfo As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Environment.SystemDirectory & "\scviewer.ocx")
    Dim ViewerVersion As String = ViewerVersionInfo.FileVersion.Replace(", ", ".")
#End Region

#Region "Started from explorer"
    Dim StartedFromExplorer As Boolean = False
#End Region

#Region "Folder list"
    Dim FolderList As New List(Of String)
#End Region

#Region "Time counter"
    Dim TimeCounter As Integer = 0
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
