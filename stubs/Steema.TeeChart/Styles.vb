' Stand-in for Steema TeeChart for .NET, series styles (Steema.TeeChart.Styles): only the types and
' members the program calls. Each series keeps its X and Y values and draws itself on its chart's axes.
Imports System.Drawing

Namespace Steema.TeeChart.Styles

    Public Enum VerticalAxis
        Left
        Right
    End Enum

    ''' <summary>A growing list of values; Value is the storage array itself, valid up to Count.</summary>
    Public Class ValueList
        Private items(15) As Double
        Private countField As Integer

        Public ReadOnly Property Value As Double()
            Get
                Return items
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Double
            Get
                If index < 0 OrElse index >= countField Then Throw New ArgumentOutOfRangeException(NameOf(index))
                Return items(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return countField
            End Get
        End Property

        Public ReadOnly Property Total As Double
            Get
                Dim sum As Double
                For i = 0 To countField - 1
                    sum += items(i)
                Next
                Return sum
            End Get
        End Property

        ''' <summary>The largest value, 0 when empty.</summary>
        Public ReadOnly Property Maximum As Double
            Get
                If countField = 0 Then Return 0
                Dim result = items(0)
                For i = 1 To countField - 1
                    result = Math.Max(result, items(i))
                Next
                Return result
            End Get
        End Property

        Friend ReadOnly Property Minimum As Double
            Get
                If countField = 0 Then Return 0
                Dim result = items(0)
                For i = 1 To countField - 1
                    result = Math.Min(result, items(i))
                Next
                Return result
            End Get
        End Property

        ''' <summary>Index of the first value equal to value, -1 when there is none.</summary>
        Public Function IndexOf(value As Double) As Integer
            Return Array.IndexOf(items, value, 0, countField)
        End Function

        Friend Sub Append(value As Double)
            If countField = items.Length Then
                Dim larger(items.Length * 2 - 1) As Double
                Array.Copy(items, larger, countField)
                items = larger
            End If
            items(countField) = value
            countField += 1
        End Sub

        Friend Sub Clear()
            countField = 0
        End Sub
    End Class

    Public Class SeriesXYPoint
        Public ReadOnly Property X As Double

        Friend Sub New(x As Double)
            Me.X = x
        End Sub
    End Class

    ''' <summary>Base of every series: X/Y values, colour, title, active state, vertical axis.</summary>
    Public MustInherit Class Series
        Friend Owner As Chart
        Private activeField As Boolean = True
        Private colorField As Color = Color.Empty

        Public ReadOnly Property XValues As New ValueList
        Public ReadOnly Property YValues As New ValueList
        Public Property Title As String = ""
        ''' <summary>Which vertical axis of the chart the series is plotted against.</summary>
        Public Property VertAxis As VerticalAxis = VerticalAxis.Left

        Public Property Active As Boolean
            Get
                Return activeField
            End Get
            Set(value As Boolean)
                activeField = value
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return Active
            End Get
            Set(value As Boolean)
                Active = value
            End Set
        End Property

        Public Property Color As Color
            Get
                Return colorField
            End Get
            Set(value As Color)
                colorField = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return XValues.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As SeriesXYPoint
            Get
                Return New SeriesXYPoint(XValues(index))
            End Get
        End Property

        ''' <summary>The chart axis the Y values are plotted against (Nothing before the series is in a chart).</summary>
        Public ReadOnly Property GetVertAxis As Axis
            Get
                If Owner Is Nothing Then Return Nothing
                Return If(VertAxis = VerticalAxis.Right, Owner.Axes.Right, Owner.Axes.Left)
            End Get
        End Property

        ''' <summary>First point inside the bottom axis range as last drawn, -1 when none.</summary>
        Public ReadOnly Property FirstVisibleIndex As Integer
            Get
                For i = 0 To Count - 1
                    If InView(i) Then Return i
                Next
                Return -1
            End Get
        End Property

        ''' <summary>Last point inside the bottom axis range as last drawn, -1 when none.</summary>
        Public ReadOnly Property LastVisibleIndex As Integer
            Get
                For i = Count - 1 To 0 Step -1
                    If InView(i) Then Return i
                Next
                Return -1
            End Get
        End Property

        Private Function InView(index As Integer) As Boolean
            If Owner Is Nothing Then Return True
            Dim x = XValues.Value(index)
            Return x >= Owner.Axes.Bottom.Low AndAlso x <= Owner.Axes.Bottom.High
        End Function

        ''' <summary>Appends one point; returns its index.</summary>
        Public Function Add(x As Double, y As Double) As Integer
            XValues.Append(x)
            YValues.Append(y)
            Changed()
            Return Count - 1
        End Function

        ''' <summary>Appends a point for each pair of elements (any numeric arrays); returns the last index.</summary>
        Public Function Add(xValues As Array, yValues As Array) As Integer
            For i = 0 To Math.Min(xValues.Length, yValues.Length) - 1
                Me.XValues.Append(Convert.ToDouble(xValues.GetValue(i)))
                Me.YValues.Append(Convert.ToDouble(yValues.GetValue(i)))
            Next
            Changed()
            Return Count - 1
        End Function

        Public Sub Clear()
            XValues.Clear()
            YValues.Clear()
            Changed()
        End Sub

        Public Function MinYValue() As Double
            Return YValues.Minimum
        End Function

        ''' <summary>Replaces this series' points with a copy of the source's.</summary>
        Public Sub AssignValues(source As Series)
            XValues.Clear()
            YValues.Clear()
            For i = 0 To source.Count - 1
                XValues.Append(source.XValues.Value(i))
                YValues.Append(source.YValues.Value(i))
            Next
            Changed()
        End Sub

        Protected Sub Changed()
            If Owner IsNot Nothing Then Owner.Changed()
        End Sub

        ''' <summary>Widens lo..hi to this series' X (horizontal) or Y values, skipping NaN.</summary>
        Friend Overridable Sub ExtendRange(horizontal As Boolean, ByRef lo As Double, ByRef hi As Double)
            Dim values = If(horizontal, XValues, YValues)
            For i = 0 To values.Count - 1
                Dim v = values.Value(i)
                If Not Double.IsNaN(v) Then
                    lo = Math.Min(lo, v)
                    hi = Math.Max(hi, v)
                End If
            Next
        End Sub

        Friend Function ScreenPoints() As PointF()
            Dim horizontal = Owner.Axes.Bottom
            Dim vertical = GetVertAxis
            Dim points(Count - 1) As PointF
            For i = 0 To points.Length - 1
                points(i) = New PointF(horizontal.Pos(XValues.Value(i)), vertical.Pos(YValues.Value(i)))
            Next
            Return points
        End Function

        ''' <summary>Index of the point drawn within 5 pixels of p, -1 when none.</summary>
        Friend Function PointAt(p As Point) As Integer
            Dim points = ScreenPoints()
            For i = points.Length - 1 To 0 Step -1
                If Math.Abs(points(i).X - p.X) <= 5 AndAlso Math.Abs(points(i).Y - p.Y) <= 5 Then Return i
            Next
            Return -1
        End Function

        Friend MustOverride Sub Draw(g As Graphics)
    End Class

    ''' <summary>Points joined by straight lines.</summary>
    Public Class Custom
        Inherits Series

        Friend Overrides Sub Draw(g As Graphics)
            Dim points = ScreenPoints()
            If points.Length < 2 Then Return
            Using pen As New Pen(Color, 2)
                g.DrawLines(pen, points)
            End Using
        End Sub
    End Class

    Public Class Line
        Inherits Custom
    End Class

    Public Class FastLine
        Inherits Custom
    End Class

    ''' <summary>The line filled down to Origin (UseOrigin) or to the bottom of its axis.</summary>
    Public Class Area
        Inherits Custom
        Public Property UseOrigin As Boolean
        Public Property Origin As Double

        Friend Overrides Sub ExtendRange(horizontal As Boolean, ByRef lo As Double, ByRef hi As Double)
            MyBase.ExtendRange(horizontal, lo, hi)
            If Not horizontal AndAlso UseOrigin AndAlso Count > 0 Then
                lo = Math.Min(lo, Origin)
                hi = Math.Max(hi, Origin)
            End If
        End Sub

        Friend Overrides Sub Draw(g As Graphics)
            Dim points = ScreenPoints()
            If points.Length < 2 Then Return
            Dim baseline = GetVertAxis.Pos(If(UseOrigin, Origin, GetVertAxis.Low))
            Dim outline As New List(Of PointF)(points)
            outline.Add(New PointF(points(points.Length - 1).X, baseline))
            outline.Add(New PointF(points(0).X, baseline))
            Using fill As New SolidBrush(Color)
                g.FillPolygon(fill, outline.ToArray())
            End Using
            g.DrawLines(Pens.Black, points)
        End Sub
    End Class

End Namespace
