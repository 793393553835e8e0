' Stand-in for Steema TeeChart for .NET (Steema.TeeChart and its Tools, Drawing and Export parts): only
' the types and members the program calls. TChart is a plain Control that draws its header, axes,
' active series and cursor lines with GDI+, zooms by dragging a rectangle (drag leftwards to undo) and
' exports itself as a PNG image.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms

Namespace Steema.TeeChart

    Public Delegate Sub PaintChartEventHandler(sender As Object, g As Global.Steema.TeeChart.Drawing.Graphics3D)
    Public Delegate Sub SeriesEventHandler(sender As Object, s As Styles.Series, valueIndex As Integer, e As MouseEventArgs)

    Public Class TChart
        Inherits Control
        Private dragStart As Point?

        Public ReadOnly Property Chart As Chart
        Public ReadOnly Property Page As Page
        Public ReadOnly Property Header As New Global.Steema.TeeChart.Drawing.TextShape
        Public ReadOnly Property Panel As New TeePanel
        Public ReadOnly Property Export As Global.Steema.TeeChart.Export.Exports
        Public ReadOnly Property Tools As ToolsCollection
        ''' <summary>False holds back the repaint that a change of the series would start.</summary>
        Public Property AutoRepaint As Boolean = True

        ''' <summary>Raised after each drawing, with the graphics it was drawn on.</summary>
        Public Event AfterDraw As PaintChartEventHandler
        ''' <summary>Raised when the mouse goes down on a point of an active series.</summary>
        Public Event ClickSeries As SeriesEventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            Chart = New Chart(Me)
            Page = New Page(Chart)
            Export = New Global.Steema.TeeChart.Export.Exports(Me)
            Tools = New ToolsCollection(Chart)
        End Sub

        Public ReadOnly Property Series As SeriesCollection
            Get
                Return Chart.Series
            End Get
        End Property

        Public ReadOnly Property Axes As Axes
            Get
                Return Chart.Axes
            End Get
        End Property

        ''' <summary>Invalidates on the control's own thread; points are also added from worker threads.</summary>
        Friend Sub RepaintLater()
            If Not AutoRepaint OrElse Not IsHandleCreated Then Return
            If InvokeRequired Then
                BeginInvoke(New MethodInvoker(AddressOf Invalidate))
            Else
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Draw(e.Graphics, ClientRectangle)
        End Sub

        ''' <summary>Draws the whole chart into bounds (the screen or an exported image).</summary>
        Friend Sub Draw(g As Graphics, bounds As Rectangle)
            Using back As New SolidBrush(BackColor)
                g.FillRectangle(back, bounds)
            End Using
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim top = bounds.Top + 4
            If Header.Text <> "" Then
                Using font = Header.Font.ToFont(), centred As New StringFormat With {.Alignment = StringAlignment.Center}
                    Dim height = g.MeasureString(Header.Text, font, bounds.Width).Height
                    g.DrawString(Header.Text, font, Brushes.Black, New RectangleF(bounds.Left, top, bounds.Width, height), centred)
                    top += CInt(height)
                End Using
            End If
            Dim active = Chart.Series.List.Where(Function(s) s.Active).ToList()
            Dim rightUsed = Axes.Right.Visible AndAlso active.Any(Function(s) s.VertAxis = Styles.VerticalAxis.Right)
            Dim plot = Rectangle.FromLTRB(bounds.Left + 60, top + 8, bounds.Right - If(rightUsed, 60, 15), bounds.Bottom - 42)
            If plot.Width < 10 OrElse plot.Height < 10 Then Return
            Chart.ChartRect = plot
            For Each axis In Axes.All
                axis.Layout(plot)
            Next
            g.FillRectangle(Brushes.White, plot)
            g.DrawRectangle(Pens.Gray, plot)
            Axes.Left.Draw(g, Font)
            Axes.Bottom.Draw(g, Font)
            If rightUsed Then Axes.Right.Draw(g, Font)
            g.SetClip(plot)
            For Each s In active
                s.Draw(g)
            Next
            For Each tool In Chart.CursorTools
                Dim x = Axes.Bottom.Pos(tool.XValue)
                g.DrawLine(Pens.Blue, x, plot.Top, x, plot.Bottom)
            Next
            g.ResetClip()
            RaiseEvent AfterDraw(Me, New Global.Steema.TeeChart.Drawing.Graphics3D(g))
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then dragStart = e.Location
            Dim shown = Chart.Series.List.Where(Function(s) s.Active).ToList()
            For i = shown.Count - 1 To 0 Step -1
                Dim index = shown(i).PointAt(e.Location)
                If index >= 0 Then
                    RaiseEvent ClickSeries(Me, shown(i), index, e)
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>Moving the mouse over the plot moves every cursor tool of the chart to that X.</summary>
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button <> MouseButtons.None OrElse Not Chart.ChartRect.Contains(e.Location) OrElse Chart.CursorTools.Count = 0 Then Return
            Dim x = Axes.Bottom.ValueAt(e.X)
            For Each tool In Chart.CursorTools.ToArray()
                tool.MoveTo(x)
            Next
            Invalidate()
        End Sub

        ''' <summary>A drag down and to the right zooms into that rectangle; a drag to the left undoes the zoom.</summary>
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If Not dragStart.HasValue Then Return
            Dim start = dragStart.Value
            dragStart = Nothing
            If e.X > start.X + 4 AndAlso e.Y > start.Y + 4 Then
                Chart.Zoom.ZoomTo(Rectangle.FromLTRB(start.X, start.Y, e.X, e.Y))
            ElseIf e.X < start.X - 4 Then
                Chart.Zoom.Undo()
            End If
        End Sub
    End Class

    ''' <summary>The chart proper: axes, series, zoom and the cursor tools that draw on it.</summary>
    Public Class Chart
        Friend ReadOnly Parent As TChart
        Friend ReadOnly CursorTools As New List(Of Tools.CursorTool)
        ''' <summary>The plot rectangle of the last drawing.</summary>
        Friend ChartRect As Rectangle

        Public ReadOnly Property Axes As Axes
        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property Zoom As Zoom

        Friend Sub New(parent As TChart)
            Me.Parent = parent
            Axes = New Axes(Me)
            Series = New SeriesCollection(Me)
            Zoom = New Zoom(Me)
        End Sub

        Friend Sub Changed()
            Parent.RepaintLater()
        End Sub
    End Class

    ''' <summary>
    ''' Only holds the chart; none of TeeChart's paging of points is imitated.
    ''' </summary>
    Public Class Page
        Public ReadOnly Property Chart As Chart

        Friend Sub New(chart As Chart)
            Me.Chart = chart
        End Sub
    End Class

    Public Class TeePanel
        ''' <summary>
        ''' Only stored: Draw never reads Panel, so this gradient and its UseMiddle setting change
        ''' nothing on screen, whereas TeeChart paints the panel's gradient when it is visible.
        ''' </summary>
        Public ReadOnly Property Gradient As New Global.Steema.TeeChart.Drawing.Gradient
    End Class

    Public Class SeriesCollection
        Private ReadOnly owner As Chart
        Friend ReadOnly List As New List(Of Styles.Series)

        Friend Sub New(owner As Chart)
            Me.owner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Styles.Series
            Get
                Return List(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ''' <summary>Puts the series into this chart; a series without a colour gets the next palette colour.</summary>
        Public Function Add(s As Styles.Series) As Styles.Series
            Static palette As Color() = {Color.Red, Color.Green, Color.Blue, Color.Orange, Color.Purple, Color.Teal, Color.Brown, Color.Magenta}
            s.Owner = owner
            If s.Color.IsEmpty Then s.Color = palette(List.Count Mod palette.Length)
            List.Add(s)
            owner.Changed()
            Return s
        End Function
    End Class

    Public Class ToolsCollection
        Private ReadOnly owner As Chart

        Friend Sub New(owner As Chart)
            Me.owner = owner
        End Sub

        Public Function Add(tool As Tools.CursorTool) As Tools.CursorTool
            tool.Chart = owner
            Return tool
        End Function
    End Class

    Public Class Zoom
        Private ReadOnly owner As Chart

        Friend Sub New(owner As Chart)
            Me.owner = owner
        End Sub

        ''' <summary>Shows only the values inside a rectangle of the plot (pixels).</summary>
        Friend Sub ZoomTo(area As Rectangle)
            With owner.Axes
                .Bottom.ZoomRange = { .Bottom.ValueAt(area.Left), .Bottom.ValueAt(area.Right)}
                .Left.ZoomRange = { .Left.ValueAt(area.Bottom), .Left.ValueAt(area.Top)}
                .Right.ZoomRange = { .Right.ValueAt(area.Bottom), .Right.ValueAt(area.Top)}
            End With
            owner.Changed()
        End Sub

        Public Sub Undo()
            For Each axis In owner.Axes.All
                axis.ZoomRange = Nothing
            Next
            owner.Changed()
        End Sub
    End Class

    Public Class Axes
        Public ReadOnly Property Left As Axis
        Public ReadOnly Property Right As Axis
        Public ReadOnly Property Top As Axis
        Public ReadOnly Property Bottom As Axis

        Friend Sub New(owner As Chart)
            Left = New Axis(owner, False, False)
            Right = New Axis(owner, False, True)
            Top = New Axis(owner, True, True)
            Bottom = New Axis(owner, True, False)
        End Sub

        Friend ReadOnly Property All As Axis()
            Get
                Return {Left, Right, Top, Bottom}
            End Get
        End Property
    End Class

    Public Class AxisLabels
        Public Property ValueFormat As String = "#,##0.###"
    End Class

    ''' <summary>An axis: its range (automatic from its series or set), position, ticks, labels and title.</summary>
    Public Class Axis
        Private ReadOnly owner As Chart
        Private ReadOnly horizontal As Boolean
        ''' <summary>True for the Right and Top axes.</summary>
        Private ReadOnly otherSide As Boolean
        Private minimumField As Double
        Private maximumField As Double
        Private startPixel As Single
        Private endPixel As Single
        Private linePosition As Single
        ''' <summary>The range shown while zoomed ({low, high}), Nothing otherwise.</summary>
        Friend ZoomRange As Double()
        ''' <summary>The range of the last drawing.</summary>
        Friend Low As Double
        Friend High As Double = 1

        Public Property Visible As Boolean = True
        Public Property AutomaticMinimum As Boolean = True
        Public Property AutomaticMaximum As Boolean = True
        ''' <summary>Where the axis starts, in percent of the plot's width or height.</summary>
        Public Property StartPosition As Double
        ''' <summary>Distance between labels; 0, or too small to fit, lets the axis choose.</summary>
        Public Property Increment As Double
        Public ReadOnly Property Title As New Global.Steema.TeeChart.Drawing.TextShape
        Public ReadOnly Property Labels As New AxisLabels

        Friend Sub New(owner As Chart, horizontal As Boolean, otherSide As Boolean)
            Me.owner = owner
            Me.horizontal = horizontal
            Me.otherSide = otherSide
        End Sub

        Public Property Automatic As Boolean
            Get
                Return AutomaticMinimum AndAlso AutomaticMaximum
            End Get
            Set(value As Boolean)
                AutomaticMinimum = value
                AutomaticMaximum = value
            End Set
        End Property

        ''' <summary>Setting it fixes the minimum (AutomaticMinimum becomes False).</summary>
        Public Property Minimum As Double
            Get
                Return minimumField
            End Get
            Set(value As Double)
                minimumField = value
                AutomaticMinimum = False
            End Set
        End Property

        ''' <summary>Setting it fixes the maximum (AutomaticMaximum becomes False).</summary>
        Public Property Maximum As Double
            Get
                Return maximumField
            End Get
            Set(value As Double)
                maximumField = value
                AutomaticMaximum = False
            End Set
        End Property

        ''' <summary>The largest Y value of the active series plotted against this axis, 0 when none.</summary>
        Public ReadOnly Property MaxYValue As Double
            Get
                Dim result = Double.MinValue
                For Each s In owner.Series.List
                    If s.Active AndAlso s.GetVertAxis Is Me AndAlso s.Count > 0 Then result = Math.Max(result, s.YValues.Maximum)
                Next
                Return If(result = Double.MinValue, 0, result)
            End Get
        End Property

        Public Function CalcXPosValue(value As Double) As Integer
            Return CInt(Pos(value))
        End Function

        Public Function CalcYPosValue(value As Double) As Integer
            Return CInt(Pos(value))
        End Function

        ''' <summary>Pixel of a value along this axis (x for horizontal axes, y for vertical ones).</summary>
        Friend Function Pos(value As Double) As Single
            Dim fraction = (value - Low) / (High - Low)
            Dim pixel = If(horizontal, startPixel + fraction * (endPixel - startPixel), endPixel - fraction * (endPixel - startPixel))
            Return CSng(Math.Max(-100000.0, Math.Min(100000.0, pixel)))
        End Function

        Friend Function ValueAt(pixel As Single) As Double
            If endPixel = startPixel Then Return Low
            Dim fraction = If(horizontal, pixel - startPixel, endPixel - pixel) / (endPixel - startPixel)
            Return Low + fraction * (High - Low)
        End Function

        ''' <summary>Fixes the range and pixel span for a drawing into the plot rectangle.</summary>
        Friend Sub Layout(plot As Rectangle)
            Dim lo = Double.MaxValue
            Dim hi = Double.MinValue
            For Each s In owner.Series.List
                If s.Active AndAlso If(horizontal, Not otherSide, s.GetVertAxis Is Me) Then s.ExtendRange(horizontal, lo, hi)
            Next
            If lo > hi Then
                lo = 0
                hi = 0
            End If
            If AutomaticMinimum Then minimumField = lo
            If AutomaticMaximum Then maximumField = hi
            Low = minimumField
            High = maximumField
            If ZoomRange IsNot Nothing Then
                Low = ZoomRange(0)
                High = ZoomRange(1)
            End If
            If High <= Low Then High = Low + 1
            Dim offset = CSng(If(horizontal, plot.Width, plot.Height) * StartPosition / 100)
            If horizontal Then
                startPixel = plot.Left + offset
                endPixel = plot.Right
                linePosition = If(otherSide, plot.Top, plot.Bottom)
            Else
                startPixel = plot.Top + offset
                endPixel = plot.Bottom
                linePosition = If(otherSide, plot.Right, plot.Left)
            End If
        End Sub

        Private Function LabelStep() As Double
            Dim room = Math.Max(1, Math.Abs(endPixel - startPixel) / If(horizontal, 70, 25))
            Dim least = (High - Low) / room
            If Increment > 0 Then Return Increment * Math.Max(1, Math.Ceiling(least / Increment))
            Dim magnitude = Math.Pow(10, Math.Floor(Math.Log10(least)))
            For Each factor In {1, 2, 5}
                If factor * magnitude >= least Then Return factor * magnitude
            Next
            Return 10 * magnitude
        End Function

        ''' <summary>
        ''' Draws only the axis line, ticks, labels and title, with no grid lines, unlike TeeChart,
        ''' whose axes draw grid lines by default.
        ''' </summary>
        Friend Sub Draw(g As Graphics, font As Font)
            If Not Visible Then Return
            ' Ticks and labels go outwards: down for Bottom, left for Left, right for Right.
            Dim outward = If(horizontal Xor otherSide, 1, -1)
            If horizontal Then
                g.DrawLine(Pens.Black, startPixel, linePosition, endPixel, linePosition)
            Else
                g.DrawLine(Pens.Black, linePosition, startPixel, linePosition, endPixel)
            End If
            Dim stepValue = LabelStep()
            Dim first = Math.Ceiling(Low / stepValue)
            For k = 0 To CInt(Math.Min(1000, Math.Floor(High / stepValue) - first))
                Dim v = Math.Round((first + k) * stepValue, 10)
                Dim p = Pos(v)
                Dim text = v.ToString(Labels.ValueFormat)
                Dim size = g.MeasureString(text, font)
                If horizontal Then
                    g.DrawLine(Pens.Black, p, linePosition, p, linePosition + 4 * outward)
                    g.DrawString(text, font, Brushes.Black, p - size.Width / 2, If(outward > 0, linePosition + 5, linePosition - 5 - size.Height))
                Else
                    g.DrawLine(Pens.Black, linePosition, p, linePosition + 4 * outward, p)
                    g.DrawString(text, font, Brushes.Black, If(outward > 0, linePosition + 5, linePosition - 5 - size.Width), p - size.Height / 2)
                End If
            Next
            If Title.Text = "" Then Return
            Using titleFont = Title.Font.ToFont()
                Dim size = g.MeasureString(Title.Text, titleFont)
                Dim middle = (startPixel + endPixel) / 2
                If horizontal Then
                    g.DrawString(Title.Text, titleFont, Brushes.Black, middle - size.Width / 2, If(outward > 0, linePosition + 22, linePosition - 22 - size.Height))
                Else
                    Using vertical As New StringFormat(StringFormatFlags.DirectionVertical)
                        g.DrawString(Title.Text, titleFont, Brushes.Black, If(outward > 0, linePosition + 42, linePosition - 42 - size.Height), middle - size.Width / 2, vertical)
                    End Using
                End If
            End Using
        End Sub
    End Class

End Namespace

Namespace Steema.TeeChart.Tools

    Public Delegate Sub CursorChangeEventHandler(sender As Object, e As CursorChangeEventArgs)

    Public Class CursorChangeEventArgs
        Inherits EventArgs
        Public ReadOnly Property XValue As Double

        Friend Sub New(xValue As Double)
            Me.XValue = xValue
        End Sub
    End Class

    ''' <summary>A vertical cursor line on a chart; it follows the mouse over the plot and reports each move.</summary>
    Public Class CursorTool
        Private chartField As Chart
        Friend XValue As Double

        Public Event Change As CursorChangeEventHandler

        Public Sub New()
        End Sub

        Public Sub New(chart As Chart)
            Me.Chart = chart
        End Sub

        Public Property Chart As Chart
            Get
                Return chartField
            End Get
            Set(value As Chart)
                If chartField IsNot Nothing Then chartField.CursorTools.Remove(Me)
                chartField = value
                If value IsNot Nothing Then value.CursorTools.Add(Me)
            End Set
        End Property

        Friend Sub MoveTo(x As Double)
            XValue = x
            RaiseEvent Change(Me, New CursorChangeEventArgs(x))
        End Sub
    End Class

End Namespace

Namespace Steema.TeeChart.Drawing

    Public Class ChartFont
        Public Property Size As Integer = 8
        Public Property Bold As Boolean

        Friend Function ToFont() As Font
            Return New Font(FontFamily.GenericSansSerif, Size, If(Bold, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.Point)
        End Function
    End Class

    Public Class TextShape
        Public Property Text As String = ""
        Public ReadOnly Property Font As New ChartFont
    End Class

    Public Class Gradient
        Public Property UseMiddle As Boolean = True
    End Class

    Public Class ChartBrush
        Public Property Visible As Boolean = True
        Public Property Solid As Boolean = True
        Public Property Color As Color = Color.White
    End Class

    ''' <summary>The surface an AfterDraw handler draws on.</summary>
    Public Class Graphics3D
        Private ReadOnly surface As Graphics
        Public ReadOnly Property Brush As New ChartBrush

        Friend Sub New(surface As Graphics)
            Me.surface = surface
        End Sub

        ''' <summary>Fills the ellipse with Brush (solid, or hatched when not Solid) and outlines it in black.</summary>
        Public Sub Ellipse(r As Rectangle)
            If Brush.Visible Then
                Using fill As System.Drawing.Brush = If(Brush.Solid, CType(New SolidBrush(Brush.Color), System.Drawing.Brush), New HatchBrush(HatchStyle.BackwardDiagonal, Brush.Color, Color.Transparent))
                    surface.FillEllipse(fill, r)
                End Using
            End If
            surface.DrawEllipse(Pens.Black, r)
        End Sub
    End Class

End Namespace

Namespace Steema.TeeChart.Export

    Public Class Exports
        Public ReadOnly Property Image As ImageExport

        Friend Sub New(chart As TChart)
            Image = New ImageExport(chart)
        End Sub
    End Class

    Public Class ImageExport
        Public ReadOnly Property PNG As PNGFormat

        Friend Sub New(chart As TChart)
            PNG = New PNGFormat(chart)
        End Sub
    End Class

    ''' <summary>Draws the chart into a bitmap of Width by Height (the chart's size when 0) and saves it.</summary>
    Public MustInherit Class ImageExportFormat
        Private ReadOnly owner As TChart
        Public Property Width As Integer
        Public Property Height As Integer

        Friend Sub New(chart As TChart)
            owner = chart
        End Sub

        Public Sub Save(fileName As String)
            Using picture As New Bitmap(If(Width > 0, Width, Math.Max(1, owner.Width)), If(Height > 0, Height, Math.Max(1, owner.Height)))
                Using g = Graphics.FromImage(picture)
                    owner.Draw(g, New Rectangle(Point.Empty, picture.Size))
                End Using
                Write(picture, fileName)
            End Using
            owner.RepaintLater()
        End Sub

        Protected MustOverride Sub Write(picture As Bitmap, fileName As String)
    End Class

    Public Class PNGFormat
        Inherits ImageExportFormat
        Public Property GrayScale As Boolean

        Friend Sub New(chart As TChart)
            MyBase.New(chart)
        End Sub

        Protected Overrides Sub Write(picture As Bitmap, fileName As String)
            If GrayScale Then
                For y = 0 To picture.Height - 1
                    For x = 0 To picture.Width - 1
                        Dim c = picture.GetPixel(x, y)
                        Dim level = CInt(0.3 * c.R + 0.59 * c.G + 0.11 * c.B)
                        picture.SetPixel(x, y, Color.FromArgb(c.A, level, level, level))
                    Next
                Next
            End If
            ' Through a managed stream, so the name takes the same path mapping as the program's other files.
            Using file As New System.IO.FileStream(fileName, System.IO.FileMode.Create)
                picture.Save(file, ImageFormat.Png)
            End Using
        End Sub
    End Class

End Namespace
