' Stand-in for the commercial chart control (namespace C1.Win.C1Chart): a Control that draws its own series, axes, zones and labels.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace C1.Win.C1Chart

    ''' <summary>
    ''' Imitates the chart control with a WinForms Control that paints everything itself. Series
    ''' data, value labels and alarm zones sit in lists that invalidate the control on each change,
    ''' and OnPaint reads them all again on every repaint. Axis bounds come from GetBounds. It takes
    ''' the data range unless Min or Max was set, and rounds the automatic ends out to a NiceStep
    ''' tick. Assigning PropBag parses it into axis titles, the Y direction and a fresh series list.
    ''' Several settings are only stored and have no effect on drawing.
    ''' </summary>
    Public Enum SymbolShapeEnum
        None
        Tri
    End Enum

    ''' <summary>
    ''' Only these five patterns exist here; the real control's pattern enum has more.
    ''' </summary>
    Public Enum LinePatternEnum
        Solid
        Dash
        LongDash
        Dot
        None
    End Enum

    Public Enum CompassEnum
        North
    End Enum

    Public Enum AnnotationMethodEnum
        Mixed
    End Enum

    Public Enum ValueLabelAppearanceEnum
        ArrowMarker
    End Enum

    Public Class C1Chart
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _group As ChartGroup
        Private _propBag As String = ""

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            _group = New ChartGroup(Me)
            ChartArea = New ChartArea(Me)
            Legend = New ChartLegend(Me)
        End Sub

        ''' <summary>
        ''' Only group 0 exists here, and index 1 throws. The real control has two chart groups,
        ''' reachable as indices 0 and 1.
        ''' </summary>
        Public ReadOnly Property ChartGroups(ByVal index As Integer) As ChartGroup
            Get
                If index <> 0 Then Throw New ArgumentOutOfRangeException("index")
                Return _group
            End Get
        End Property

        Public ReadOnly Property ChartArea As ChartArea
        Public ReadOnly Property Legend As ChartLegend
        Public ReadOnly Property Interaction As New ChartInteraction
        Public ReadOnly Property ToolTip As New ChartToolTip

        ' PropBag: items split by "|", each "Key=Value"; keys XTitle, YTitle, YReversed (True: Y grows downwards, for depth) and
        ' Series (repeatable, in order) as "Label,ColorName", e.g. "XTitle=Settlement (mm)|YTitle=Depth (m)|YReversed=True|Series=Base,Red".
        Public Property PropBag As String
            Get
                Return _propBag
            End Get
            Set(ByVal value As String)
                ' Each assignment clears every series and resets titles and direction before
                ' parsing, so the bag replaces the layout rather than adding to it. An unknown key
                ' is skipped. A YReversed value that is not True or False makes Boolean.Parse
                ' throw partway through, leaving the earlier items applied.
                _propBag = If(value, "")
                _group.ChartData.SeriesList.Clear()
                ChartArea.AxisX.Title = ""
                ChartArea.AxisY.Title = ""
                ChartArea.AxisY.Reversed = False
                For Each item As String In _propBag.Split("|"c)
                    Dim eq As Integer = item.IndexOf("="c)
                    If eq < 0 Then Continue For
                    Dim text As String = item.Substring(eq + 1)
                    Select Case item.Substring(0, eq).Trim()
                        Case "XTitle"
                            ChartArea.AxisX.Title = text
                        Case "YTitle"
                            ChartArea.AxisY.Title = text
                        Case "YReversed"
                            ChartArea.AxisY.Reversed = Boolean.Parse(text.Trim())
                        Case "Series"
                            Dim parts() As String = text.Split(","c)
                            Dim ser As ChartDataSeries = _group.ChartData.SeriesList.AddNewSeries()
                            ser.Label = parts(0)
                            If parts.Length > 1 Then ser.LineStyle.Color = Color.FromName(parts(1).Trim())
                    End Select
                Next
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ' Smallest and largest X (or Y) over the points of all series, holes and non-finite values left out.
        Friend Function DataRange(ByVal isX As Boolean, ByRef lo As Double, ByRef hi As Double) As Boolean
            Dim found As Boolean = False
            Dim hole As Double = _group.ChartData.Hole
            For Each s As ChartDataSeries In _group.ChartData.SeriesList.Items
                For i As Integer = 0 To Math.Min(s.X.Count, s.Y.Count) - 1
                    If Not (IsValue(s.X(i), hole) AndAlso IsValue(s.Y(i), hole)) Then Continue For
                    Dim v As Double = If(isX, s.X(i), s.Y(i))
                    If Not found OrElse v < lo Then lo = v
                    If Not found OrElse v > hi Then hi = v
                    found = True
                Next
            Next
            Return found
        End Function

        Private Shared Function IsValue(ByVal v As Double, ByVal hole As Double) As Boolean
            Return v <> hole AndAlso Not Double.IsNaN(v) AndAlso Not Double.IsInfinity(v)
        End Function

        ' A round tick step (1, 2 or 5 times a power of ten) giving about five intervals.
        Friend Shared Function NiceStep(ByVal range As Double) As Double
            If Not range > 0 Then Return 1
            Dim rough As Double = range / 5
            Dim mag As Double = Math.Pow(10, Math.Floor(Math.Log10(rough)))
            Dim n As Double = rough / mag
            Return If(n < 1.5, 1, If(n < 3, 2, If(n < 7, 5, 10))) * mag
        End Function

        Private Shared Function Ticks(ByVal lo As Double, ByVal hi As Double, ByVal st As Double) As List(Of Double)
            Dim list As New List(Of Double)
            Dim first As Double = Math.Ceiling(lo / st - 0.000001)
            Dim k As Integer = 0
            While (first + k) * st <= hi + st * 0.000001
                list.Add((first + k) * st)
                k += 1
            End While
            Return list
        End Function

        Private Shared Function Num(ByVal v As Double, ByVal st As Double) As String
            Dim decimals As Integer = CInt(Math.Max(0, -Math.Floor(Math.Log10(st))))
            Return Math.Round(v, decimals).ToString("F" & decimals)
        End Function

        Private Shared Function MakePen(ByVal style As ChartLineStyle) As Pen
            If style.Pattern = LinePatternEnum.None Then Return Nothing
            Dim p As New Pen(style.Color, Math.Max(1, style.Thickness))
            Select Case style.Pattern
                Case LinePatternEnum.Dash
                    p.DashStyle = DashStyle.Dash
                Case LinePatternEnum.LongDash
                    p.DashPattern = New Single() {7, 3}
                Case LinePatternEnum.Dot
                    p.DashStyle = DashStyle.Dot
            End Select
            Return p
        End Function

        Private Shared Sub DrawSymbol(ByVal g As Graphics, ByVal s As ChartDataSeries, ByVal b As Brush, ByVal x As Single, ByVal y As Single)
            If s.SymbolStyle.Shape <> SymbolShapeEnum.Tri Then Exit Sub
            Dim h As Single = s.SymbolStyle.Size / 2.0F
            g.FillPolygon(b, New PointF() {New PointF(x, y - h), New PointF(x - h, y + h), New PointF(x + h, y + h)})
        End Sub

        ' Lays out the legend entries (line sample and label) in rows; draws them when asked. Returns the height used.
        Private Function DrawLegend(ByVal g As Graphics, ByVal rect As RectangleF, ByVal draw As Boolean) As Single
            Dim rowH As Single = Font.GetHeight(g) + 2
            Dim x As Single = rect.Left + 4, y As Single = rect.Top + 2
            If draw Then
                g.SetClip(rect)
                Using p As New Pen(ForeColor)
                    g.DrawRectangle(p, rect.X, rect.Y, rect.Width - 1, rect.Height - 1)
                End Using
            End If
            For Each s As ChartDataSeries In _group.ChartData.SeriesList.Items
                Dim w As Single = 24 + g.MeasureString(s.Label, Font).Width
                If x > rect.Left + 4 AndAlso x + w > rect.Right Then
                    x = rect.Left + 4
                    y += rowH
                End If
                If draw Then
                    Dim my As Single = y + rowH / 2
                    Using p As Pen = MakePen(s.LineStyle), b As New SolidBrush(s.LineStyle.Color), fore As New SolidBrush(ForeColor)
                        If p IsNot Nothing Then g.DrawLine(p, x, my, x + 18, my)
                        DrawSymbol(g, s, b, x + 9, my)
                        g.DrawString(s.Label, Font, fore, x + 22, y)
                    End Using
                End If
                x += w + 8
            Next
            If draw Then g.ResetClip()
            Return y + rowH + 2 - rect.Top
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim fh As Single = Font.GetHeight(g)
            Dim r As RectangleF = ClientRectangle
            r.Inflate(-4, -4)
            ' The legend is always centred across the top, whatever Compass holds; the real
            ' control places it by Compass.
            If Legend.Visible Then
                Dim lw As Single = If(Legend.Size.Width > 0, Math.Min(Legend.Size.Width, r.Width), r.Width)
                Dim lh As Single = If(Legend.Size.Height > 0, Legend.Size.Height, DrawLegend(g, New RectangleF(0, 0, lw, 0), False))
                DrawLegend(g, New RectangleF(r.Left + (r.Width - lw) / 2, r.Top, lw, lh), True)
                r = RectangleF.FromLTRB(r.Left, r.Top + lh + 4, r.Right, r.Bottom)
            End If

            Dim ax As ChartAxis = ChartArea.AxisX, ay As ChartAxis = ChartArea.AxisY
            Dim xlo, xhi, xs, ylo, yhi, ys As Double
            ax.GetBounds(xlo, xhi, xs)
            ay.GetBounds(ylo, yhi, ys)
            If Not xhi > xlo Then xhi = xlo + 1
            If Not yhi > ylo Then yhi = ylo + 1
            Dim xt As List(Of Double) = Ticks(xlo, xhi, xs), yt As List(Of Double) = Ticks(ylo, yhi, ys)
            Dim labelW As Single = 0
            For Each v As Double In yt
                labelW = Math.Max(labelW, g.MeasureString(Num(v, ys), Font).Width)
            Next
            Dim plot As RectangleF = RectangleF.FromLTRB(r.Left + labelW + 4 + If(ay.Title <> "", fh + 2, 0), r.Top + fh / 2,
                                                         r.Right - g.MeasureString(Num(xhi, xs), Font).Width / 2,
                                                         r.Bottom - fh - 4 - If(ax.Title <> "", fh + 2, 0))
            If plot.Width < 2 OrElse plot.Height < 2 Then Exit Sub

            ' Value to pixel; fractions are bounded so far-off values stay drawable (they are clipped anyway).
            Dim px = Function(v As Double) CSng(plot.Left + Math.Max(-20, Math.Min(20, (v - xlo) / (xhi - xlo))) * plot.Width)
            Dim py = Function(v As Double)
                         Dim f As Double = Math.Max(-20, Math.Min(20, (v - ylo) / (yhi - ylo)))
                         Return CSng(If(ay.Reversed, plot.Top + f * plot.Height, plot.Bottom - f * plot.Height))
                     End Function

            Using fore As New SolidBrush(ForeColor), grid As New Pen(Color.Gainsboro)
                g.FillRectangle(Brushes.White, plot)
                g.SetClip(plot)
                For Each z As AlarmZone In ChartArea.PlotArea.AlarmZones.Items
                    If Not z.Visible Then Continue For
                    Dim x1 As Single = px(Math.Min(z.NearExtent, z.FarExtent)), x2 As Single = px(Math.Max(z.NearExtent, z.FarExtent))
                    Using b As New SolidBrush(z.BackColor)
                        g.FillRectangle(b, x1, plot.Top, x2 - x1, plot.Height)
                    End Using
                Next
                For Each v As Double In xt
                    g.DrawLine(grid, px(v), plot.Top, px(v), plot.Bottom)
                Next
                For Each v As Double In yt
                    g.DrawLine(grid, plot.Left, py(v), plot.Right, py(v))
                Next

                ' Each series is a polyline broken at holes, then its symbols.
                Dim hole As Double = _group.ChartData.Hole
                For Each s As ChartDataSeries In _group.ChartData.SeriesList.Items
                    Dim pts As New List(Of PointF), run As New List(Of PointF)
                    Dim n As Integer = Math.Min(s.X.Count, s.Y.Count)
                    Using p As Pen = MakePen(s.LineStyle), b As New SolidBrush(s.LineStyle.Color)
                        For i As Integer = 0 To n
                            If i < n AndAlso IsValue(s.X(i), hole) AndAlso IsValue(s.Y(i), hole) Then
                                run.Add(New PointF(px(s.X(i)), py(s.Y(i))))
                                Continue For
                            End If
                            If p IsNot Nothing AndAlso run.Count > 1 Then g.DrawLines(p, run.ToArray())
                            pts.AddRange(run)
                            run.Clear()
                        Next
                        For Each pt As PointF In pts
                            DrawSymbol(g, s, b, pt.X, pt.Y)
                        Next
                    End Using
                Next

                For Each lab As ValueLabel In ay.ValueLabels.Items
                    Dim y As Single = py(lab.NumericValue), m As Single = lab.MarkerSize
                    Using p As New Pen(lab.Color), b As New SolidBrush(lab.Color)
                        If lab.GridLine Then g.DrawLine(p, plot.Left, y, plot.Right, y)
                        If lab.Appearance = ValueLabelAppearanceEnum.ArrowMarker Then
                            g.FillPolygon(b, New PointF() {New PointF(plot.Left, y - m / 2), New PointF(plot.Left + m, y), New PointF(plot.Left, y + m / 2)})
                        End If
                        Dim sz As SizeF = g.MeasureString(lab.Text, Font)
                        Dim tr As New RectangleF(plot.Left + m + 2, y - sz.Height, sz.Width, sz.Height)
                        If lab.BackColor.A > 0 Then
                            Using bb As New SolidBrush(lab.BackColor)
                                g.FillRectangle(bb, tr)
                            End Using
                        End If
                        g.DrawString(lab.Text, Font, b, tr.Location)
                    End Using
                Next
                g.ResetClip()

                Using frame As New Pen(ForeColor)
                    g.DrawRectangle(frame, plot.X, plot.Y, plot.Width, plot.Height)
                End Using
                For Each v As Double In xt
                    Dim t As String = Num(v, xs)
                    g.DrawString(t, Font, fore, px(v) - g.MeasureString(t, Font).Width / 2, plot.Bottom + 2)
                Next
                For Each v As Double In yt
                    Dim t As String = Num(v, ys)
                    Dim sz As SizeF = g.MeasureString(t, Font)
                    g.DrawString(t, Font, fore, plot.Left - sz.Width - 2, py(v) - sz.Height / 2)
                Next
                If ax.Title <> "" Then
                    g.DrawString(ax.Title, Font, fore, plot.Left + (plot.Width - g.MeasureString(ax.Title, Font).Width) / 2, plot.Bottom + fh + 6)
                End If
                If ay.Title <> "" Then
                    Dim state As GraphicsState = g.Save()
                    g.TranslateTransform(r.Left, plot.Top + plot.Height / 2)
                    g.RotateTransform(-90)
                    g.DrawString(ay.Title, Font, fore, -g.MeasureString(ay.Title, Font).Width / 2, 0)
                    g.Restore(state)
                End If
            End Using
        End Sub
    End Class

    Public Class ChartGroup
        Friend Sub New(ByVal chart As C1Chart)
            ChartData = New ChartData(chart)
        End Sub

        Public ReadOnly Property ChartData As ChartData
    End Class

    Public Class ChartData
        Private ReadOnly _chart As C1Chart
        Private _hole As Double = Double.NaN

        Friend Sub New(ByVal chart As C1Chart)
            _chart = chart
            SeriesList = New ChartDataSeriesCollection(chart)
        End Sub

        ' Points whose X or Y equals Hole are left out, and the line breaks there.
        Public Property Hole As Double
            Get
                Return _hole
            End Get
            Set(ByVal value As Double)
                _hole = value
                _chart.Invalidate()
            End Set
        End Property

        Public ReadOnly Property SeriesList As ChartDataSeriesCollection

        Default Public ReadOnly Property Item(ByVal index As Integer) As ChartDataSeries
            Get
                Return SeriesList(index)
            End Get
        End Property
    End Class

    ' A list of chart parts (or values); every change repaints the chart.
    Public Class ChartList(Of T)
        Friend ReadOnly Owner As C1Chart
        Friend ReadOnly Items As New List(Of T)

        Friend Sub New(ByVal chart As C1Chart)
            Owner = chart
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As T
            Get
                Return Items(index)
            End Get
        End Property

        Public Sub Clear()
            Items.Clear()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        Protected Function Append(ByVal part As T) As T
            Items.Add(part)
            If Owner IsNot Nothing Then Owner.Invalidate()
            Return part
        End Function
    End Class

    Public Class ChartDataSeriesCollection
        Inherits ChartList(Of ChartDataSeries)
        Friend Sub New(ByVal chart As C1Chart)
            MyBase.New(chart)
        End Sub
        Public Function AddNewSeries() As ChartDataSeries
            Return Append(New ChartDataSeries(Owner))
        End Function
    End Class

    Public Class ChartDataSeries
        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(ByVal chart As C1Chart)
            X = New ChartDataArray(chart)
            Y = New ChartDataArray(chart)
        End Sub

        Public Property Label As String = ""

        Public ReadOnly Property X As ChartDataArray
        Public ReadOnly Property Y As ChartDataArray
        Public ReadOnly Property LineStyle As New ChartLineStyle
        Public ReadOnly Property SymbolStyle As New ChartSymbolStyle
    End Class

    ' The X or Y values of a series; the n-th X pairs with the n-th Y.
    Public Class ChartDataArray
        Inherits ChartList(Of Double)
        Friend Sub New(ByVal chart As C1Chart)
            MyBase.New(chart)
        End Sub
        Public Sub Add(ByVal value As Double)
            Append(value)
        End Sub
    End Class

    Public Class ChartLineStyle
        Public Property Color As Color = Color.Black
        Public Property Thickness As Integer = 1
        Public Property Pattern As LinePatternEnum = LinePatternEnum.Solid
    End Class

    Public Class ChartSymbolStyle
        Public Property Shape As SymbolShapeEnum = SymbolShapeEnum.None
        Public Property Size As Integer = 5
    End Class

    Public Class ChartArea
        Friend Sub New(ByVal chart As C1Chart)
            AxisX = New ChartAxis(chart, True)
            AxisY = New ChartAxis(chart, False)
            PlotArea = New ChartPlotArea(chart)
        End Sub

        Public ReadOnly Property AxisX As ChartAxis
        Public ReadOnly Property AxisY As ChartAxis
        Public ReadOnly Property PlotArea As ChartPlotArea
    End Class

    ' Min and Max are automatic (NaN) until set: then they follow the data, rounded outwards to the tick step, 0 with no data.
    Public Class ChartAxis
        Private ReadOnly _chart As C1Chart
        Private ReadOnly _isX As Boolean
        Private _min As Double = Double.NaN, _max As Double = Double.NaN
        Friend Title As String = ""
        Friend Reversed As Boolean

        Friend Sub New(ByVal chart As C1Chart, ByVal isX As Boolean)
            _chart = chart
            _isX = isX
            ValueLabels = New ValueLabelsCollection(chart)
        End Sub

        ''' <summary>
        ''' Stored only: value labels are drawn whatever AnnoMethod holds, whereas in the real
        ''' control they appear only when the axis annotation method includes them.
        ''' </summary>
        Public Property AnnoMethod As AnnotationMethodEnum

        Public ReadOnly Property ValueLabels As ValueLabelsCollection

        Public Property Min As Double
            Get
                Dim lo, hi, st As Double
                GetBounds(lo, hi, st)
                Return lo
            End Get
            Set(ByVal value As Double)
                _min = value
                _chart.Invalidate()
            End Set
        End Property

        Public Property Max As Double
            Get
                Dim lo, hi, st As Double
                GetBounds(lo, hi, st)
                Return hi
            End Get
            Set(ByVal value As Double)
                _max = value
                _chart.Invalidate()
            End Set
        End Property

        ' The bounds, and the tick step that they were rounded to.
        Friend Sub GetBounds(ByRef lo As Double, ByRef hi As Double, ByRef st As Double)
            lo = 0
            hi = 0
            _chart.DataRange(_isX, lo, hi)
            If Not Double.IsNaN(_min) Then lo = _min
            If Not Double.IsNaN(_max) Then hi = _max
            st = C1Chart.NiceStep(hi - lo)
            If Double.IsNaN(_min) Then lo = Math.Floor(lo / st) * st
            If Double.IsNaN(_max) Then hi = Math.Ceiling(hi / st) * st
        End Sub
    End Class

    Public Class ValueLabelsCollection
        Inherits ChartList(Of ValueLabel)
        Friend Sub New(ByVal chart As C1Chart)
            MyBase.New(chart)
        End Sub
        Public Function AddNewLabel() As ValueLabel
            Return Append(New ValueLabel)
        End Function
    End Class

    ' A marked value on the axis: a line across the plot at NumericValue with its Text.
    Public Class ValueLabel
        Public Property Appearance As ValueLabelAppearanceEnum
        Public Property BackColor As Color = Color.Transparent
        Public Property Text As String = ""
        Public Property Color As Color = Color.Black
        Public Property GridLine As Boolean
        ''' <summary>
        ''' Ignored here, so labels cannot be dragged with the mouse as they can in the real control
        ''' when Moveable is set.
        ''' </summary>
        Public Property Moveable As Boolean
        Public Property NumericValue As Double
        Public Property MarkerSize As Integer = 5
    End Class

    Public Class ChartPlotArea
        Friend Sub New(ByVal chart As C1Chart)
            AlarmZones = New AlarmZonesCollection(chart)
        End Sub

        Public ReadOnly Property AlarmZones As AlarmZonesCollection
    End Class

    Public Class AlarmZonesCollection
        Inherits ChartList(Of AlarmZone)
        Friend Sub New(ByVal chart As C1Chart)
            MyBase.New(chart)
        End Sub
        Public Sub Add(ByVal zone As AlarmZone)
            Append(zone)
        End Sub
    End Class

    ' A band painted in BackColor from NearExtent to FarExtent on X, over the plot's height (Lower/UpperExtent are kept only).
    Public Class AlarmZone
        Public Property BackColor As Color = Color.FromArgb(100, Color.Red)
        Public Property LowerExtent As Double
        Public Property UpperExtent As Double
        Public Property NearExtent As Double
        Public Property FarExtent As Double
        Public Property Visible As Boolean = True
    End Class

    ' The legend lists the series labels; North puts it at the top, Size (when set) gives its box.
    Public Class ChartLegend
        Private ReadOnly _chart As C1Chart
        Private _visible As Boolean
        Private _size As Size

        Friend Sub New(ByVal chart As C1Chart)
            _chart = chart
        End Sub

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                _chart.Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Kept only; drawing never reads it.
        ''' </summary>
        Public Property Compass As CompassEnum = CompassEnum.North

        Public Property Size As Size
            Get
                Return _size
            End Get
            Set(ByVal value As Size)
                _size = value
                _chart.Invalidate()
            End Set
        End Property
    End Class

    ' The designer's mouse-interaction settings, kept as given.
    Public Class ChartInteraction
        ''' <summary>
        ''' Nothing reads these settings here, so the mouse never zooms, scrolls or rotates the
        ''' chart as the real control can when Enabled is set.
        ''' </summary>
        Public Property Enabled As Boolean
        Public Property RotateData As RotateData
        Public Property ScaleData As ScaleData
        Public Property TranslationData As TranslationData
        Public Property ZoomData As ZoomData
    End Class

    Public Class ChartToolTip
        ''' <summary>
        ''' None of these are read, and no tooltips are ever shown.
        ''' </summary>
        Public Property AutomaticDelay As Integer
        Public Property AutoPopDelay As Integer
        Public Property Enabled As Boolean
        Public Property InitialDelay As Integer
        Public Property ReshowDelay As Integer
    End Class

    ' An interaction setting as its text, e.g. "0, 0, 15, 0"; made from a String in code or, via the converter, from the resx.
    Public MustInherit Class InteractionData
        Private ReadOnly _text As String

        Protected Sub New(ByVal text As String)
            _text = text
        End Sub

        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

    Public Class InteractionDataConverter(Of T As InteractionData)
        Inherits TypeConverter

        Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
            Return sourceType Is GetType(String) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function

        Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As Globalization.CultureInfo, ByVal value As Object) As Object
            If TypeOf value Is String Then Return Activator.CreateInstance(GetType(T), value)
            Return MyBase.ConvertFrom(context, culture, value)
        End Function
    End Class

    <TypeConverter(GetType(InteractionDataConverter(Of RotateData)))>
    Public Class RotateData
        Inherits InteractionData
        Public Sub New(ByVal text As String)
            MyBase.New(text)
        End Sub
        Public Shared Widening Operator CType(ByVal text As String) As RotateData
            Return New RotateData(text)
        End Operator
    End Class

    <TypeConverter(GetType(InteractionDataConverter(Of ScaleData)))>
    Public Class ScaleData
        Inherits InteractionData
        Public Sub New(ByVal text As String)
            MyBase.New(text)
        End Sub
        Public Shared Widening Operator CType(ByVal text As String) As ScaleData
            Return New ScaleData(text)
        End Operator
    End Class

    <TypeConverter(GetType(InteractionDataConverter(Of TranslationData)))>
    Public Class TranslationData
        Inherits InteractionData
        Public Sub New(ByVal text As String)
            MyBase.New(text)
        End Sub
        Public Shared Widening Operator CType(ByVal text As String) As TranslationData
            Return New TranslationData(text)
        End Operator
    End Class

    <TypeConverter(GetType(InteractionDataConverter(Of ZoomData)))>
    Public Class ZoomData
        Inherits InteractionData
        Public Sub New(ByVal text As String)
            MyBase.New(text)
        End Sub
        Public Shared Widening Operator CType(ByVal text As String) As ZoomData
            Return New ZoomData(text)
        End Operator
    End Class

End Namespace
