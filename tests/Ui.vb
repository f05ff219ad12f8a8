Imports System.Reflection
Imports System.Diagnostics

''' <summary>
''' Runs the program's own Form1 (its default instance, as the program joins it) behind the licence
''' check, and answers the modal dialogs that it opens: a timer finds them in Application.OpenForms.
''' </summary>
Friend Module Ui
    ''' <summary>The texts of the message boxes shown since the form started.</summary>
    Public Messages As New List(Of String)
    ''' <summary>What the next dialogs get: a DialogResult for a message box, or an Action(Of Form)
    ''' for any other dialog (file dialogs, FormOptionen, FormRotation, FormRegistrieren). A message
    ''' box with nothing queued gets No, any other dialog Cancel.</summary>
    Public Answers As New Queue(Of Object)
    Private WithEvents Ticker As Timer
    Private ReadOnly Handled As New HashSet(Of Form)

    Public ReadOnly Property Settings As norvoRia.My.MySettings
        Get
            Return norvoRia.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Shows Form1 on folder; Form1_Load runs for real: the licence stand-in refuses,
    ''' Application.Exit's close is cancelled and the expired prompt is answered No.</summary>
    Function StartForm(ByVal folder As String) As Form1
        Settings.LastFolder = folder
        Messages.Clear()
        Dim f As Form1 = norvoRia.My.MyProject.Forms.Form1
        AddHandler f.FormClosing, AddressOf CancelExit
        StartTicker()
        f.Show()
        Pump()
        Return f
    End Function

    Sub CancelExit(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        If e.CloseReason = CloseReason.ApplicationExitCall Then e.Cancel = True
    End Sub

    Sub StartTicker()
        If Ticker Is Nothing Then
            Ticker = New Timer With {.Interval = 50}
            Ticker.Start()
        End If
    End Sub

    Sub Finish(ByVal f As Form)
        If f IsNot Nothing AndAlso Not f.IsDisposed Then
            f.Close()
            f.Dispose()
        End If
        Answers.Clear()
    End Sub

    ''' <summary>Lets queued window messages and timers run for a while.</summary>
    Sub Pump(Optional ByVal ms As Integer = 200)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    Function LastMessage() As String
        Return If(Messages.Count = 0, "", Messages(Messages.Count - 1))
    End Function

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Handled.Contains(f) Then Continue For
            Handled.Add(f)
            ' Mono shows a file dialog's form again the next time: it is answered again then.
            RemoveHandler f.VisibleChanged, AddressOf Hidden
            AddHandler f.VisibleChanged, AddressOf Hidden
            If f.GetType.Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = If(Answers.Count > 0 AndAlso TypeOf Answers.Peek Is DialogResult, CType(Answers.Dequeue, DialogResult), DialogResult.No)
            ElseIf Answers.Count > 0 AndAlso TypeOf Answers.Peek Is Action(Of Form) Then
                f.BeginInvoke(Answers.Dequeue, f)
            Else
                f.DialogResult = DialogResult.Cancel
            End If
        Next
        Handled.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
    End Sub

    Private Sub Hidden(ByVal sender As Object, ByVal e As EventArgs)
        If Not CType(sender, Form).Visible Then Handled.Remove(CType(sender, Form))
    End Sub

    ''' <summary>An answer for a Mono file dialog: goes to the file's folder (the dialog may start
    ''' in one that is gone), then types the file name and presses Open (or Save).</summary>
    Function ChooseFile(ByVal path As String) As Action(Of Form)
        Return Sub(d As Form)
                   Dim label As Label = d.Controls.OfType(Of Label).First(Function(l) l.Text.StartsWith("File name"))
                   Dim name As ComboBox = d.Controls.OfType(Of ComboBox).OrderBy(Function(c) Math.Abs(c.Top - label.Top)).First()
                   Dim ok As Button = d.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save")
                   name.Text = IO.Path.GetDirectoryName(path)
                   ok.PerformClick()
                   name.Text = path
                   ok.PerformClick()
               End Sub
    End Function

    ''' <summary>Writes an HP-GL file of the given pages; each page is its instructions.</summary>
    Function WritePlot(ByVal path As String, ByVal ParamArray pages() As String) As String
        File.WriteAllText(path, "IN;" & String.Join("PG;", pages))
        Return path
    End Function

    Public Const A1Page As String = "PS33640,23760;SP1;PA;PU0,0;PD8400,11880;"
End Module

''' <summary>Base of the tests that run Form1: a fresh folder and fresh settings for each test,
''' the form closed afterwards.</summary>
Public MustInherit Class FormTest
    Implements IDisposable
    Protected ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "pmtest-" & Guid.NewGuid.ToString("N"))
    Protected Form As Form1

    Protected Sub New()
        Directory.CreateDirectory(Dir)
        ' Every setting back to its default, set by hand: Settings.Reset() did not always do it here.
        For Each p As Configuration.SettingsProperty In Settings.Properties
            Settings(p.Name) = ComponentModel.TypeDescriptor.GetConverter(p.PropertyType).ConvertFromInvariantString(CStr(p.DefaultValue))
        Next
        ' Mono's file dialog opens the folder it used last, kept here, or else the desktop; a
        ' folder that is not there stops it.
        File.Delete(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".mono", "mwf_config"))
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
    End Sub

    Protected Function Start() As Form1
        Form = StartForm(Dir)
        Return Form
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish(Form)
        Try
            Directory.Delete(Dir, True)
        Catch
        End Try
    End Sub
End Class

Friend Module Drive
    ''' <summary>Raises a key on a control as the keyboard would (its own KeyDown handlers run).</summary>
    Sub PressKey(ByVal c As Control, ByVal key As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(key)})
    End Sub

    Sub SelectRow(ByVal f As Form1, ByVal name As String)
        f.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).Selected = True
        Pump(50)
    End Sub

    Function Cell(ByVal f As Form1, ByVal name As String, ByVal column As Integer) As String
        Return f.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).SubItems(column).Text
    End Function

    ''' <summary>Runs a shell command and returns what it prints.</summary>
    Function Sh(ByVal command As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo("sh", "-c '" & command & "'") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim output As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return output
    End Function
End Module
