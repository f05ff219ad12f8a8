' Stand-in for the ActiveX plot viewer scviewer.ocx (its interop namespaces AxSCVIEWERLib and
' SCVIEWERLib), which is a Windows renderer and cannot be had here. It holds only the members
' PlotManager calls: it reads HP-GL files (IN, PU, PD, PA, PR, SP, PS, PG; other instructions are
' skipped), reports pages, paper size and extent in plotter units (40 units = 1 mm) and draws the
' lines of the current page for the screen, bitmap export, the clipboard and printing. It writes
' no vector formats: every export format that is not BMP, JPEG, TIFF or GIF is written as PNG.
' Settings that only steer the original renderer are kept and not acted on.
Imports System.Text.RegularExpressions

Namespace AxSCVIEWERLib

    Public Class AxScviewer
        Inherits Control

        Public Event MouseDownEvent(ByVal sender As Object, ByVal e As _DScviewerEvents_MouseDownEvent)
        Public Event MouseMoveEvent(ByVal sender As Object, ByVal e As _DScviewerEvents_MouseMoveEvent)
        Public Event Progress(ByVal sender As Object, ByVal e As _DScviewerEvents_ProgressEvent)

        ' Settings the program makes; apart from UsePenTable they are kept, not acted on.
        Public AdjustColorFlag, AntiAliaseRaster, CreateMultiPageFiles, EnableAboutBox, EnableContextMenu, EnableContextMenuPrint,
            EnableDithering, Grayscale, LoadEmbeddedRaster, Monochrome, PrintCenterOnPaper, PrintFitToPaper, ScalePenTable,
            ShowScrollBars, TrueSize, UseDefaultPrinter, UsePenTable As Boolean
        Public ArcResolution, BorderStyle, CenterImage, ExportAlignmentH, ExportAlignmentV, FillPolygons, Flip, Mirror,
            TransparentRaster, UseDefaultPaperSize, UseFilePaperSize As Integer
        Public PrintScale As Double
        Public WorkspaceColor As Color
        Private SerialNumber, LicenseOwner As String
        Private MetaFileDPI As Integer = 96
        Private ZoomWindowColors() As Integer

        ' One page of a plot file: its paper size (PS) and its pen-down lines, two points per line
        ' in Points and the line's pen in Pens.
        Private Class Page
            Public Paper() As Double = {0, 0}
            Public Pens As New List(Of Integer)
            Public Points As New List(Of PointF)
        End Class

        Private Pages As New List(Of Page)
        Private Compare As List(Of Page)
        Private PageNo As Integer
        Private Turn As Double
        Private Zoom As Single = 1
        Private Printer As String = ""
        Private PenWidth(255) As Double
        Private PenColor(255), PenStyle(255) As Integer
        Private PenOff(255) As Boolean

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

#Region "File"
        ''' <summary>Returns -1 for an HP-GL file (first instruction IN), else 0 with nothing loaded.</summary>
        Public Function LoadFile(ByVal FileName As String) As Integer
            Pages = If(Read(FileName), New List(Of Page))
            PageNo = 0
            Invalidate()
            Return If(Pages.Count > 0, -1, 0)
        End Function

        Public Sub CloseFile()
            Pages = New List(Of Page)
            PageNo = 0
            Invalidate()
        End Sub

        Public Sub AddCompareDocument(ByVal FileName As String)
            Compare = Read(FileName)
            Invalidate()
        End Sub

        Public Sub CloseCompareDocument()
            Compare = Nothing
            Invalidate()
        End Sub

        ' Reads the pages of an HP-GL file, or Nothing when the file can't be read or does not
        ' begin with IN. Instructions are two capital letters with their numbers up to ";" or the
        ' next instruction; a label's text (LB, up to the ETX character) is passed over.
        Private Function Read(ByVal FileName As String) As List(Of Page)
            Dim t As String
            Try
                Using r As New IO.StreamReader(FileName, System.Text.Encoding.GetEncoding(28591))
                    Dim head(4095) As Char
                    t = New String(head, 0, r.ReadBlock(head, 0, head.Length))
                    If Not Regex.IsMatch(t, "^\s*IN") Then Return Nothing
                    t &= r.ReadToEnd()
                End Using
            Catch
                Return Nothing
            End Try

            Dim lst As New List(Of Page) From {New Page}
            Dim pg As Page = lst(0)
            Dim x, y As Double
            Dim down, rel As Boolean
            Dim pen As Integer = 1
            Dim done As Integer = -1
            For Each m As Match In Regex.Matches(t, "LB[^\x03]*|([A-Z]{2})([^A-Z;]*)")
                Dim v As New List(Of Double)
                For Each n As Match In Regex.Matches(m.Groups(2).Value, "[-+]?(\d+\.?\d*|\.\d+)")
                    v.Add(Double.Parse(n.Value, Globalization.CultureInfo.InvariantCulture))
                Next
                Select Case m.Groups(1).Value
                    Case "PU", "PD", "PA", "PR"
                        Select Case m.Groups(1).Value
                            Case "PU" : down = False
                            Case "PD" : down = True
                            Case "PA" : rel = False
                            Case "PR" : rel = True
                        End Select
                        For i As Integer = 0 To v.Count - 2 Step 2
                            Dim nx As Double = If(rel, x + v(i), v(i))
                            Dim ny As Double = If(rel, y + v(i + 1), v(i + 1))
                            If down Then
                                pg.Pens.Add(pen)
                                pg.Points.Add(New PointF(CSng(x), CSng(y)))
                                pg.Points.Add(New PointF(CSng(nx), CSng(ny)))
                            End If
                            x = nx
                            y = ny
                        Next
                    Case "SP"
                        pen = If(v.Count > 0, CInt(v(0)) And 255, 0)
                    Case "PS"
                        If v.Count > 1 Then pg.Paper = {v(0), v(1)}
                    Case "PG"
                        ' The new page keeps the paper size until a PS of its own.
                        pg = New Page With {.Paper = pg.Paper}
                        lst.Add(pg)
                End Select
                Dim pct As Integer = CInt(m.Index * 100L \ t.Length)
                If pct <> done Then
                    done = pct
                    RaiseEvent Progress(Me, New _DScviewerEvents_ProgressEvent(pct))
                End If
            Next
            ' A PG with nothing after it adds no page.
            If lst.Count > 1 AndAlso pg.Pens.Count = 0 Then lst.Remove(pg)
            RaiseEvent Progress(Me, New _DScviewerEvents_ProgressEvent(100))
            Return lst
        End Function

        Public Function GetNumPages() As Integer
            Return Pages.Count
        End Function

        ''' <summary>0-based; an index outside the pages throws.</summary>
        Public Property CurrentPage() As Integer
            Get
                Return PageNo
            End Get
            Set(ByVal value As Integer)
                If value < 0 Or value >= Pages.Count Then Throw New ArgumentOutOfRangeException("CurrentPage")
                PageNo = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The current page's PS values in their order, 0 and 0 without PS.</summary>
        Public Sub GetPaperSize(ByRef Width As Double, ByRef Height As Double)
            Width = 0
            Height = 0
            If Pages.Count = 0 Then Exit Sub
            Width = Pages(PageNo).Paper(0)
            Height = Pages(PageNo).Paper(1)
        End Sub

        ''' <summary>Width and height of the box around the current page's lines turned by Rotation.</summary>
        Public Sub GetRotatedFileExtent(ByRef Width As Long, ByRef Height As Long)
            Dim b As RectangleF = Box()
            Width = CLng(b.Width)
            Height = CLng(b.Height)
        End Sub
#End Region

#Region "View"
        ''' <summary>Degrees, clockwise on the screen.</summary>
        Public Property Rotation() As Double
            Get
                Return Turn
            End Get
            Set(ByVal value As Double)
                Turn = value
                Invalidate()
            End Set
        End Property

        ''' <summary>3 zooms in and 4 zooms out by 2 around the centre; every other type fits the page.</summary>
        Public Sub SetZoomType(ByVal ZoomType As Integer)
            Select Case ZoomType
                Case 3 : Zoom *= 2
                Case 4 : Zoom /= 2
                Case Else : Zoom = 1
            End Select
            Invalidate()
        End Sub

        ''' <summary>Turns a point of the control into plotter units.</summary>
        Public Sub ScreenToWorld(ByVal x As Integer, ByVal y As Integer, ByRef WorldX As Double, ByRef WorldY As Double)
            Dim m As Drawing2D.Matrix = Place(ClientRectangle, Zoom)
            Dim p() As PointF = {New PointF(x, y)}
            m.Invert()
            m.TransformPoints(p)
            WorldX = p(0).X
            WorldY = p(0).Y
        End Sub

        Public Sub SetPenTableEntry(ByVal Pen As Integer, ByVal Width As Double, ByVal Color As Integer, ByVal Style As Integer)
            PenWidth(Pen) = Width
            PenColor(Pen) = Color
            PenStyle(Pen) = Style
            Invalidate()
        End Sub

        Public Sub SetPenState(ByVal Pen As Integer, ByVal State As Integer)
            PenOff(Pen) = (State = 0)
            Invalidate()
        End Sub

        Public Sub SetSerialNumber(ByVal Serial As String)
            SerialNumber = Serial
        End Sub

        Public Sub SetLicenseOwner(ByVal Owner As String)
            LicenseOwner = Owner
        End Sub

        Public Sub SetMetaFileDPI(ByVal DPI As Integer)
            MetaFileDPI = DPI
        End Sub

        Public Sub SetZoomWindowColors(ByVal Frame As Integer, ByVal Fill As Integer, ByVal Style As Integer)
            ZoomWindowColors = {Frame, Fill, Style}
        End Sub

        ' Turns plotter points by Rotation, clockwise on the screen, with the plot's y upwards.
        Private Function Turned() As Drawing2D.Matrix
            Dim a As Double = Turn * Math.PI / 180
            Return New Drawing2D.Matrix(CSng(Math.Cos(a)), CSng(Math.Sin(a)), CSng(Math.Sin(a)), CSng(-Math.Cos(a)), 0, 0)
        End Function

        ' The box around the current page's lines, turned by Rotation.
        Private Function Box() As RectangleF
            If Pages.Count = 0 OrElse Pages(PageNo).Points.Count = 0 Then Return RectangleF.Empty
            Dim p() As PointF = Pages(PageNo).Points.ToArray
            Turned().TransformPoints(p)
            Dim x1 As Single = p(0).X, y1 As Single = p(0).Y, x2 As Single = x1, y2 As Single = y1
            For Each q As PointF In p
                x1 = Math.Min(x1, q.X) : x2 = Math.Max(x2, q.X)
                y1 = Math.Min(y1, q.Y) : y2 = Math.Max(y2, q.Y)
            Next
            Return RectangleF.FromLTRB(x1, y1, x2, y2)
        End Function

        ' The transform from plotter units into r: turned by Rotation, the current page's lines
        ' fitted and centred, times the zoom factor z. Scale gives the units of r per plotter unit.
        Private Function Place(ByVal r As RectangleF, ByVal z As Single, Optional ByRef Scale As Single = 0) As Drawing2D.Matrix
            Dim b As RectangleF = Box()
            Dim m As Drawing2D.Matrix = Turned()
            Scale = CSng(Math.Min((r.Width - 1) / Math.Max(b.Width, 1), (r.Height - 1) / Math.Max(b.Height, 1)) * z)
            m.Translate(-b.X - b.Width / 2, -b.Y - b.Height / 2, Drawing2D.MatrixOrder.Append)
            m.Scale(Scale, Scale, Drawing2D.MatrixOrder.Append)
            m.Translate(r.X + (r.Width - 1) / 2, r.Y + (r.Height - 1) / 2, Drawing2D.MatrixOrder.Append)
            Return m
        End Function

        ' Draws the current page fitted into r: its lines black (pen colours and widths with
        ' UsePenTable), pens switched off left out, and the compare document over it in red.
        Private Sub Render(ByVal g As Graphics, ByVal r As RectangleF, ByVal z As Single)
            If Pages.Count = 0 Then Exit Sub
            Dim s As Single
            Dim m As Drawing2D.Matrix = Place(r, z, s)
            Dim pn(256) As Pen
            pn(256) = New Pen(Color.Red, 1)
            Dim docs As New List(Of Page) From {Pages(PageNo)}
            If Compare IsNot Nothing Then docs.Add(Compare(Math.Min(PageNo, Compare.Count - 1)))
            For Each pg As Page In docs
                Dim p() As PointF = pg.Points.ToArray
                If p.Length > 0 Then m.TransformPoints(p)
                For i As Integer = 0 To pg.Pens.Count - 1
                    Dim n As Integer = If(pg Is Pages(PageNo), pg.Pens(i), 256)
                    If n = 256 OrElse Not PenOff(n) Then
                        If pn(n) Is Nothing Then
                            pn(n) = If(UsePenTable, New Pen(ColorTranslator.FromOle(PenColor(n)), CSng(Math.Max(1, PenWidth(n) * 40 * s))), New Pen(Color.Black, 1))
                        End If
                        g.DrawLine(pn(n), p(2 * i), p(2 * i + 1))
                    End If
                Next
            Next
            For Each p As Pen In pn
                If p IsNot Nothing Then p.Dispose()
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            Render(e.Graphics, ClientRectangle, Zoom)
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            RaiseEvent MouseDownEvent(Me, New _DScviewerEvents_MouseDownEvent(MouseButton(e), CShort(CInt(ModifierKeys) >> 16), e.X, e.Y))
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            RaiseEvent MouseMoveEvent(Me, New _DScviewerEvents_MouseMoveEvent(MouseButton(e), CShort(CInt(ModifierKeys) >> 16), e.X, e.Y))
        End Sub

        ' 1 left, 2 right, 4 middle.
        Private Shared Function MouseButton(ByVal e As MouseEventArgs) As Short
            Return CShort(If((e.Button And MouseButtons.Left) <> 0, 1, 0) Or If((e.Button And MouseButtons.Right) <> 0, 2, 0) Or If((e.Button And MouseButtons.Middle) <> 0, 4, 0))
        End Function
#End Region

#Region "Output"
        ' The current page as a bitmap of PixelsPerUnit pixels per plotter unit, at least 1 and at
        ' most 4000 pixels on the long side.
        Private Function Picture(ByVal PixelsPerUnit As Double) As Bitmap
            Dim w, h As Long
            GetRotatedFileExtent(w, h)
            Dim k As Double = Math.Min(PixelsPerUnit, 4000 / Math.Max(Math.Max(w, h), 1))
            Dim bmp As New Bitmap(CInt(Math.Max(1, Math.Round(w * k))), CInt(Math.Max(1, Math.Round(h * k))))
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(BackColor)
                Render(g, New RectangleF(0, 0, bmp.Width, bmp.Height), 1)
            End Using
            Return bmp
        End Function

        ''' <summary>
        ''' Writes the current page as a bitmap of extent(mm) / 25.4 x DPI x Scale pixels (Scale 1 is
        ''' 1:1). A file that can't be written is left as it was; the program sees that from its time.
        ''' </summary>
        Public Sub Export(ByVal FileName As String, ByVal Format As String, ByVal Scale As Double, ByVal ColorDepth As Integer, ByVal DPI As Integer)
            Dim f As Imaging.ImageFormat = Imaging.ImageFormat.Png
            Select Case LCase(Format)
                Case "bmp" : f = Imaging.ImageFormat.Bmp
                Case "jpeg" : f = Imaging.ImageFormat.Jpeg
                Case "tiff" : f = Imaging.ImageFormat.Tiff
                Case "gif" : f = Imaging.ImageFormat.Gif
            End Select
            Using bmp As Bitmap = Picture(DPI * Scale / 1016)
                bmp.SetResolution(DPI, DPI)
                Try
                    Using s As IO.Stream = IO.File.Create(FileName)
                        bmp.Save(s, f)
                    End Using
                Catch ex As IO.IOException
                Catch ex As UnauthorizedAccessException
                End Try
            End Using
        End Sub

        Public Sub CopyToClipBoard(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
            Clipboard.SetImage(Picture(MetaFileDPI / 1016))
        End Sub

        ''' <summary>Chooses the printer by its device name; True when it exists.</summary>
        Public Function SelectPrinter(ByVal Driver As String, ByVal Device As String, ByVal Port As String) As Boolean
            Dim ps As New Printing.PrinterSettings
            ps.PrinterName = Device
            Printer = Device
            Return ps.IsValid
        End Function

        ''' <summary>Prints the current page fitted to the paper, as one job, on the chosen or the default printer.</summary>
        Public Function Print() As Integer
            Using d As New Printing.PrintDocument
                If Printer <> "" Then d.PrinterSettings.PrinterName = Printer
                AddHandler d.PrintPage, Sub(sender As Object, e As Printing.PrintPageEventArgs) Render(e.Graphics, e.MarginBounds, 1)
                d.Print()
            End Using
            Return 0
        End Function

        Public Function PrintDisplay() As Integer
            Return Print()
        End Function

        Public Function PrintPoster() As Integer
            Return Print()
        End Function
#End Region

    End Class

    Public Class _DScviewerEvents_MouseDownEvent
        Public button, shift As Short
        Public x, y As Integer
        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Integer, ByVal y As Integer)
            Me.button = button : Me.shift = shift : Me.x = x : Me.y = y
        End Sub
    End Class

    Public Class _DScviewerEvents_MouseMoveEvent
        Inherits _DScviewerEvents_MouseDownEvent
        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Integer, ByVal y As Integer)
            MyBase.New(button, shift, x, y)
        End Sub
    End Class

    Public Class _DScviewerEvents_ProgressEvent
        Public nPercentage As Integer
        Public Sub New(ByVal nPercentage As Integer)
            Me.nPercentage = nPercentage
        End Sub
    End Class

End Namespace

Namespace SCVIEWERLib
    Public Enum enumZoomType
        ZoomType_FitToPage = 1
    End Enum
End Namespace
