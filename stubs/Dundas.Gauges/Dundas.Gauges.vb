' Stand-in for Dundas Gauge for WinForms (Dundas.Gauges.WinControl): only the types and members the
' program calls. A GaugeContainer is a plain Control that draws its items with GDI+, one cell each.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace Dundas.Gauges.WinControl

    Public Enum ShowSign
        None
        NegativeOnly
        Both
    End Enum

    ''' <summary>Base of every named item. A change of any value repaints the container that holds it.</summary>
    Public MustInherit Class NamedElement
        Friend Key As String
        ''' <summary>The GaugeContainer, or the gauge whose collection holds this item.</summary>
        Friend Parent As Object

        Friend Function Container() As GaugeContainer
            Dim element = TryCast(Parent, NamedElement)
            If element IsNot Nothing Then Return element.Container()
            Return TryCast(Parent, GaugeContainer)
        End Function

        Friend Sub Changed()
            Dim owner = Container()
            If owner IsNot Nothing Then owner.RepaintLater()
        End Sub

        ''' <summary>Draws the item into its cell; items that are parts of a gauge draw nothing themselves.</summary>
        Friend Overridable Sub Draw(g As Graphics, cell As RectangleF, font As Font)
        End Sub
    End Class

    ''' <summary>Items keyed by name. An unknown name throws KeyNotFoundException, a repeated one ArgumentException.</summary>
    Public Class NamedCollection(Of T As {NamedElement, New})
        Inherits KeyedCollection(Of String, T)
        Private ReadOnly owner As Object

        Friend Sub New(owner As Object)
            Me.owner = owner
        End Sub

        Public Overloads Function Add(name As String) As T
            Dim item As New T With {.Key = name, .Parent = owner}
            MyBase.Add(item)
            item.Changed()
            Return item
        End Function

        Protected Overrides Function GetKeyForItem(item As T) As String
            Return item.Key
        End Function
    End Class

    ''' <summary>Pointers and indicators: one numeric value.</summary>
    Public MustInherit Class ValueElement
        Inherits NamedElement
        Private valueField As Double

        Public Property Value As Double
            Get
                Return valueField
            End Get
            Set(value As Double)
                valueField = value
                Changed()
            End Set
        End Property
    End Class

    Public Class CircularPointer
        Inherits ValueElement
    End Class

    Public Class LinearPointer
        Inherits ValueElement
    End Class

    Public MustInherit Class ScaleElement
        Inherits NamedElement
        Private minimumField As Double = 0
        Private maximumField As Double = 100

        Public Property Minimum As Double
            Get
                Return minimumField
            End Get
            Set(value As Double)
                minimumField = value
                Changed()
            End Set
        End Property

        Public Property Maximum As Double
            Get
                Return maximumField
            End Get
            Set(value As Double)
                maximumField = value
                Changed()
            End Set
        End Property

        ''' <summary>Where a value lies along the scale, from 0 (minimum) to 1 (maximum), clamped.</summary>
        Friend Function Fraction(value As Double) As Single
            If Double.IsNaN(value) OrElse Maximum <= Minimum Then Return 0
            Return CSng(Math.Max(0, Math.Min(1, (value - Minimum) / (Maximum - Minimum))))
        End Function
    End Class

    Public Class CircularScale
        Inherits ScaleElement
        Private intervalField As Double

        ''' <summary>Distance between major ticks; 0 or less lets the gauge draw ten.</summary>
        Public Property Interval As Double
            Get
                Return intervalField
            End Get
            Set(value As Double)
                intervalField = value
                Changed()
            End Set
        End Property
    End Class

    Public Class LinearScale
        Inherits ScaleElement
    End Class

    Public Class LinearRange
        Inherits NamedElement
        Private startField As Double
        Private endField As Double

        Public Property StartValue As Double
            Get
                Return startField
            End Get
            Set(value As Double)
                startField = value
                Changed()
            End Set
        End Property

        Public Property EndValue As Double
            Get
                Return endField
            End Get
            Set(value As Double)
                endField = value
                Changed()
            End Set
        End Property
    End Class

    ''' <summary>A dial: the first scale's arc with a needle for each pointer.</summary>
    Public Class CircularGauge
        Inherits NamedElement
        Public ReadOnly Property Pointers As NamedCollection(Of CircularPointer)
        Public ReadOnly Property Scales As NamedCollection(Of CircularScale)

        Public Sub New()
            Pointers = New NamedCollection(Of CircularPointer)(Me)
            Scales = New NamedCollection(Of CircularScale)(Me)
        End Sub

        Friend Overrides Sub Draw(g As Graphics, cell As RectangleF, font As Font)
            Dim size = Math.Min(cell.Width, cell.Height)
            Dim dial As New RectangleF(cell.X + (cell.Width - size) / 2, cell.Y + (cell.Height - size) / 2, size, size)
            g.FillEllipse(Brushes.WhiteSmoke, dial)
            g.DrawEllipse(Pens.Gray, dial)
            Dim centre As New PointF(dial.X + size / 2, dial.Y + size / 2)
            Dim radius = size * 0.4F
            Dim scale As CircularScale = If(Scales.Count > 0, Scales(0), New CircularScale())
            Using arcPen As New Pen(Color.DimGray, 2)
                g.DrawArc(arcPen, centre.X - radius, centre.Y - radius, 2 * radius, 2 * radius, 135, 270)
            End Using
            ' Major ticks every Interval (ten when no usable interval is set), labelled when few.
            Dim span = scale.Maximum - scale.Minimum
            Dim tickStep = If(scale.Interval > 0 AndAlso span / scale.Interval <= 50, scale.Interval, span / 10)
            Dim ticks = If(tickStep > 0, CInt(Math.Floor(span / tickStep + 0.000001)), 0)
            For i = 0 To ticks
                Dim tickValue = scale.Minimum + i * tickStep
                Dim angle = (135 + 270 * scale.Fraction(tickValue)) * Math.PI / 180
                Dim inner = New PointF(centre.X + CSng(Math.Cos(angle)) * radius * 0.85F, centre.Y + CSng(Math.Sin(angle)) * radius * 0.85F)
                g.DrawLine(Pens.DimGray, inner, New PointF(centre.X + CSng(Math.Cos(angle)) * radius, centre.Y + CSng(Math.Sin(angle)) * radius))
                If ticks <= 12 Then
                    Dim text = Math.Round(tickValue, 6).ToString()
                    Dim textSize = g.MeasureString(text, font)
                    g.DrawString(text, font, Brushes.Black, centre.X + CSng(Math.Cos(angle)) * radius * 0.65F - textSize.Width / 2, centre.Y + CSng(Math.Sin(angle)) * radius * 0.65F - textSize.Height / 2)
                End If
            Next
            Using needle As New Pen(Color.Red, 3)
                For Each pointer In Pointers
                    Dim angle = (135 + 270 * scale.Fraction(pointer.Value)) * Math.PI / 180
                    g.DrawLine(needle, centre, New PointF(centre.X + CSng(Math.Cos(angle)) * radius * 0.95F, centre.Y + CSng(Math.Sin(angle)) * radius * 0.95F))
                Next
            End Using
            g.FillEllipse(Brushes.DimGray, centre.X - 4, centre.Y - 4, 8, 8)
        End Sub
    End Class

    ''' <summary>A horizontal bar: the first scale, its ranges as bands, each pointer as a bar from zero (or the minimum).</summary>
    Public Class LinearGauge
        Inherits NamedElement
        Public ReadOnly Property Pointers As NamedCollection(Of LinearPointer)
        Public ReadOnly Property Scales As NamedCollection(Of LinearScale)
        Public ReadOnly Property Ranges As NamedCollection(Of LinearRange)

        Public Sub New()
            Pointers = New NamedCollection(Of LinearPointer)(Me)
            Scales = New NamedCollection(Of LinearScale)(Me)
            Ranges = New NamedCollection(Of LinearRange)(Me)
        End Sub

        Friend Overrides Sub Draw(g As Graphics, cell As RectangleF, font As Font)
            Dim scale As LinearScale = If(Scales.Count > 0, Scales(0), New LinearScale())
            Dim height = Math.Min(cell.Height * 0.4F, 30)
            Dim bar As New RectangleF(cell.X + 4, cell.Y + (cell.Height - height) / 2, cell.Width - 8, height)
            g.FillRectangle(Brushes.WhiteSmoke, bar)
            For Each range In Ranges
                Dim x1 = bar.X + bar.Width * scale.Fraction(Math.Min(range.StartValue, range.EndValue))
                Dim x2 = bar.X + bar.Width * scale.Fraction(Math.Max(range.StartValue, range.EndValue))
                g.FillRectangle(Brushes.Orange, x1, bar.Bottom - height / 4, x2 - x1, height / 4)
            Next
            Dim origin = bar.X + bar.Width * scale.Fraction(Math.Max(scale.Minimum, Math.Min(0, scale.Maximum)))
            For Each pointer In Pointers
                Dim x = bar.X + bar.Width * scale.Fraction(pointer.Value)
                g.FillRectangle(Brushes.SteelBlue, Math.Min(origin, x), bar.Y + height / 4, Math.Abs(x - origin), height / 2)
            Next
            g.DrawRectangle(Pens.Gray, bar.X, bar.Y, bar.Width, bar.Height)
            g.DrawString(scale.Minimum.ToString(), font, Brushes.Black, bar.X, bar.Bottom + 2)
            Dim maxText = scale.Maximum.ToString()
            g.DrawString(maxText, font, Brushes.Black, bar.Right - g.MeasureString(maxText, font).Width, bar.Bottom + 2)
        End Sub
    End Class

    ''' <summary>A digital read-out of Value with Decimals places; OutOfRangeString when it does not fit six digits.</summary>
    Public Class NumericIndicator
        Inherits ValueElement
        Private decimalsField As Integer
        Private showSignField As ShowSign = ShowSign.NegativeOnly
        Private outOfRangeField As String = "Error"

        Public Property Decimals As Integer
            Get
                Return decimalsField
            End Get
            Set(value As Integer)
                decimalsField = value
                Changed()
            End Set
        End Property

        Public Property ShowSign As ShowSign
            Get
                Return showSignField
            End Get
            Set(value As ShowSign)
                showSignField = value
                Changed()
            End Set
        End Property

        Public Property OutOfRangeString As String
            Get
                Return outOfRangeField
            End Get
            Set(value As String)
                outOfRangeField = value
                Changed()
            End Set
        End Property

        Friend Function Text() As String
            If Double.IsNaN(Value) OrElse Math.Abs(Value) >= 1000000.0 Then Return OutOfRangeString
            Dim shown = If(ShowSign = ShowSign.None, Math.Abs(Value), Value).ToString("F" & Math.Max(0, Decimals))
            If ShowSign = ShowSign.Both AndAlso Value > 0 Then shown = "+" & shown
            Return shown
        End Function

        Friend Overrides Sub Draw(g As Graphics, cell As RectangleF, font As Font)
            g.FillRectangle(Brushes.Black, cell)
            Dim text = Me.Text()
            Dim pixels = Math.Max(6, Math.Min(cell.Height * 0.6F, cell.Width * 1.4F / Math.Max(4, text.Length + 1)))
            Using digits As New Font(FontFamily.GenericMonospace, pixels, FontStyle.Bold, GraphicsUnit.Pixel),
                  format As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
                g.DrawString(text, digits, Brushes.LimeGreen, cell, format)
            End Using
        End Sub
    End Class

    ''' <summary>A lamp: green for a positive Value, red for a negative one, grey for zero.</summary>
    Public Class StateIndicator
        Inherits ValueElement

        ''' <summary>
        ''' The colour here is fixed by the sign of Value alone. The library's state indicator takes
        ''' its look from the states defined for ranges of values, and this stub has no such
        ''' collection.
        ''' </summary>
        Friend Overrides Sub Draw(g As Graphics, cell As RectangleF, font As Font)
            Dim size = Math.Min(cell.Width, cell.Height) * 0.8F
            Dim lamp As New RectangleF(cell.X + (cell.Width - size) / 2, cell.Y + (cell.Height - size) / 2, size, size)
            g.FillEllipse(If(Value > 0, Brushes.LimeGreen, If(Value < 0, Brushes.Red, Brushes.Gray)), lamp)
            g.DrawEllipse(Pens.DimGray, lamp)
        End Sub
    End Class

    ''' <summary>The gauge control: its gauges and indicators, drawn in a grid of equal cells in this order.</summary>
    Public Class GaugeContainer
        Inherits Control
        Public ReadOnly Property CircularGauges As NamedCollection(Of CircularGauge)
        Public ReadOnly Property LinearGauges As NamedCollection(Of LinearGauge)
        Public ReadOnly Property NumericIndicators As NamedCollection(Of NumericIndicator)
        Public ReadOnly Property StateIndicators As NamedCollection(Of StateIndicator)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            CircularGauges = New NamedCollection(Of CircularGauge)(Me)
            LinearGauges = New NamedCollection(Of LinearGauge)(Me)
            NumericIndicators = New NamedCollection(Of NumericIndicator)(Me)
            StateIndicators = New NamedCollection(Of StateIndicator)(Me)
        End Sub

        ''' <summary>Invalidates on the control's own thread; values are also set from worker threads.</summary>
        Friend Sub RepaintLater()
            If Not IsHandleCreated Then Return
            If InvokeRequired Then
                BeginInvoke(New MethodInvoker(AddressOf Invalidate))
            Else
                Invalidate()
            End If
        End Sub

        ''' <summary>
        ''' Items are placed in an equal grid by count, filled in the order of the four collections;
        ''' for example, five items give three columns and two rows. The library's container instead
        ''' places each gauge by its own Location and Size, which this stub does not have.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim items As New List(Of NamedElement)
            items.AddRange(CircularGauges)
            items.AddRange(LinearGauges)
            items.AddRange(NumericIndicators)
            items.AddRange(StateIndicators)
            If items.Count = 0 Then Return
            Dim columns = CInt(Math.Ceiling(Math.Sqrt(items.Count)))
            Dim rows = CInt(Math.Ceiling(items.Count / columns))
            Dim width = ClientSize.Width / CSng(columns)
            Dim height = ClientSize.Height / CSng(rows)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            For i = 0 To items.Count - 1
                Dim cell As New RectangleF((i Mod columns) * width, (i \ columns) * height, width, height)
                cell.Inflate(-3, -3)
                If cell.Width > 4 AndAlso cell.Height > 4 Then items(i).Draw(e.Graphics, cell, Font)
            Next
        End Sub
    End Class

End Namespace
