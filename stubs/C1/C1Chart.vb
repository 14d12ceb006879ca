' A stand-in for the ComponentOne 2D chart control, written for this project as a plain Windows
' Forms control that paints itself with GDI+. It is not the vendor's library: it has only the
' members that this program's forms use.
'
' PropBag is a plain string of "key=value" parts separated by ";", read when it is set:
'   GroupN=XYPlot|Bar                      chart type of group N (0 or 1)
'   GroupN.Series=label,pattern,thickness,color,shape,size
'                                          adds a series: line pattern (None/Solid),
'                                          line thickness, colour (name or #RRGGBB, used for
'                                          the line, the symbols and bars), symbol shape
'                                          (SymbolShapeEnum name), symbol size
'   Header.Visible=true|false   Legend=true|false
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Windows.Forms

Namespace C1.Win.C1Chart

    ''' <summary>
    ''' This stub has only XYPlot and Bar, and the enum is Friend, so callers can set a group's type
    ''' only through PropBag. The C1Chart library's Chart2DTypeEnum is public and has many more
    ''' types, such as Pie and Area.
    ''' </summary>
    Friend Enum Chart2DTypeEnum
        XYPlot
        Bar
    End Enum

    ''' <summary>
    ''' Only None and Solid exist here, unlike the library's LinePatternEnum, which also has dashed
    ''' and dotted patterns. Any other pattern name in a PropBag series makes Enum.Parse throw an
    ''' ArgumentException here.
    ''' </summary>
    Public Enum LinePatternEnum
        None
        Solid
    End Enum

    ''' <summary>
    ''' The library's SymbolShapeEnum has further shapes, such as Circle, Square and InvertedTri. A
    ''' PropBag series naming one of those fails in Enum.Parse in this stub.
    ''' </summary>
    Public Enum SymbolShapeEnum
        None
        Dot
        Box
        Tri
        Diamond
        Star
        Cross
    End Enum

    ''' <summary>Something owned by a chart; a change repaints the chart.</summary>
    Public MustInherit Class ChartPart
        Friend Owner As C1Chart
        Protected Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    Public Class Style
        Inherits ChartPart
        Private _font As Font
        Public Property Font() As Font
            Get
                Return _font
            End Get
            Set(ByVal value As Font)
                _font = value
                Changed()
            End Set
        End Property
    End Class

    Public Class Title
        Inherits ChartPart
        Private _text As String = ""
        Private ReadOnly _style As New Style()
        ''' <summary>
        ''' In this stub Visible is a Friend field that only PropBag's Header.Visible key sets, and
        ''' changing it does not repaint. In the library, Title.Visible is a public property.
        ''' </summary>
        Friend Visible As Boolean = True

        Friend Sub New(ByVal owner As C1Chart)
            Me.Owner = owner
            _style.Owner = owner
        End Sub

        Public Property Text() As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property Style() As Style
            Get
                Return _style
            End Get
        End Property
    End Class

    Public Class Legend
        Inherits ChartPart
        Private _visible As Boolean
        Friend Sub New(ByVal owner As C1Chart)
            Me.Owner = owner
        End Sub
        Public Property Visible() As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property
    End Class

    ''' <summary>An axis. Min, Max and UnitMajor give the values in use (computed from the data
    ''' while AutoMin, AutoMax, AutoMajor are set); setting one of them turns its Auto off.</summary>
    Public Class Axis
        Inherits ChartPart
        Private _text As String = ""
        Private _min As Double = 0
        Private _max As Double = 1
        Private _unit As Double = 0.2
        Private _autoMin As Boolean = True
        Private _autoMax As Boolean = True
        Private _autoMajor As Boolean = True
        Friend EffMin As Double = 0
        Friend EffMax As Double = 1
        Friend EffUnit As Double = 0.2

        Friend Sub New(ByVal owner As C1Chart)
            Me.Owner = owner
        End Sub

        Public Property Text() As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = value
                Changed()
            End Set
        End Property

        Public Property Min() As Double
            Get
                Owner.UpdateScales()
                Return EffMin
            End Get
            Set(ByVal value As Double)
                _min = value
                _autoMin = False
                Changed()
            End Set
        End Property

        Public Property Max() As Double
            Get
                Owner.UpdateScales()
                Return EffMax
            End Get
            Set(ByVal value As Double)
                _max = value
                _autoMax = False
                Changed()
            End Set
        End Property

        Public Property UnitMajor() As Double
            Get
                Owner.UpdateScales()
                Return EffUnit
            End Get
            Set(ByVal value As Double)
                _unit = value
                _autoMajor = False
                Changed()
            End Set
        End Property

        Public Property AutoMin() As Boolean
            Get
                Return _autoMin
            End Get
            Set(ByVal value As Boolean)
                _autoMin = value
                Changed()
            End Set
        End Property

        Public Property AutoMax() As Boolean
            Get
                Return _autoMax
            End Get
            Set(ByVal value As Boolean)
                _autoMax = value
                Changed()
            End Set
        End Property

        Public Property AutoMajor() As Boolean
            Get
                Return _autoMajor
            End Get
            Set(ByVal value As Boolean)
                _autoMajor = value
                Changed()
            End Set
        End Property

        ''' <summary>Works out EffMin, EffMax and EffUnit from the data range lo..hi.</summary>
        Friend Sub Scale(ByVal lo As Double, ByVal hi As Double)
            If Double.IsNaN(lo) OrElse Double.IsNaN(hi) Then
                lo = 0 : hi = 1
            End If
            If Not _autoMin Then lo = _min
            If Not _autoMax Then hi = _max
            If hi < lo Then
                Dim t = hi : hi = lo : lo = t
            End If
            If hi = lo Then
                Dim d = If(lo = 0, 1.0, Math.Abs(lo) * 0.1)
                If _autoMin Then lo -= d
                If _autoMax OrElse hi = lo Then hi += d
            End If
            Dim u As Double
            If _autoMajor OrElse _unit <= 0 OrElse (hi - lo) / _unit > 200 Then
                u = NiceStep((hi - lo) / 6)
            Else
                u = _unit
            End If
            If _autoMin Then lo = Math.Floor(lo / u + 0.000000001) * u
            If _autoMax Then hi = Math.Ceiling(hi / u - 0.000000001) * u
            If hi <= lo Then hi = lo + u
            EffMin = lo : EffMax = hi : EffUnit = u
        End Sub

        Private Shared Function NiceStep(ByVal raw As Double) As Double
            If raw <= 0 OrElse Double.IsNaN(raw) OrElse Double.IsInfinity(raw) Then Return 1
            Dim p = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim f = raw / p
            If f <= 1 Then
                f = 1
            ElseIf f <= 2 Then
                f = 2
            ElseIf f <= 5 Then
                f = 5
            Else
                f = 10
            End If
            Return f * p
        End Function
    End Class

    Public Class Area
        Private ReadOnly _x As Axis
        Private ReadOnly _y As Axis
        Friend Sub New(ByVal owner As C1Chart)
            _x = New Axis(owner)
            _y = New Axis(owner)
        End Sub
        Public ReadOnly Property AxisX() As Axis
            Get
                Return _x
            End Get
        End Property
        Public ReadOnly Property AxisY() As Axis
            Get
                Return _y
            End Get
        End Property
    End Class

    Public Class LineStyle
        Inherits ChartPart
        Private _color As Color = Color.Blue
        Private _pattern As LinePatternEnum = LinePatternEnum.Solid
        ''' <summary>
        ''' Thickness is a Friend field here that only PropBag sets, and changing it does not
        ''' repaint. The library exposes LineStyle.Thickness as a public property.
        ''' </summary>
        Friend Thickness As Integer = 1

        Public Property Color() As Color
            Get
                Return _color
            End Get
            Set(ByVal value As Color)
                _color = value
                Changed()
            End Set
        End Property

        Public Property Pattern() As LinePatternEnum
            Get
                Return _pattern
            End Get
            Set(ByVal value As LinePatternEnum)
                _pattern = value
                Changed()
            End Set
        End Property
    End Class

    Public Class SymbolStyle
        Inherits ChartPart
        Private _shape As SymbolShapeEnum = SymbolShapeEnum.None
        Private _color As Color = Color.Blue
        ''' <summary>
        ''' Size is a Friend field here that only PropBag sets, and changing it does not repaint.
        ''' The library exposes SymbolStyle.Size as a public property.
        ''' </summary>
        Friend Size As Integer = 5

        Public Property Shape() As SymbolShapeEnum
            Get
                Return _shape
            End Get
            Set(ByVal value As SymbolShapeEnum)
                _shape = value
                Changed()
            End Set
        End Property

        Public Property Color() As Color
            Get
                Return _color
            End Get
            Set(ByVal value As Color)
                _color = value
                Changed()
            End Set
        End Property
    End Class

    ''' <summary>The X or Y values of a series.</summary>
    Public Class ChartDataArray
        Inherits ChartPart
        Private _values As Double() = New Double() {}

        ''' <summary>Takes the values of an array of numbers.</summary>
        Public Sub CopyDataIn(ByVal data As Object)
            ' This stub accepts only a Double array. Any other array, such as Integer(), fails the
            ' cast and throws InvalidCastException. The library's CopyDataIn also takes arrays of
            ' other numeric types.
            _values = CType(data, Double()).Clone()
            Changed()
        End Sub

        Public ReadOnly Property Length() As Integer
            Get
                Return _values.Length
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Double
            Get
                Return _values(index)
            End Get
        End Property
    End Class

    Public Class ChartDataSeries
        Inherits ChartPart
        Private _label As String = ""
        Private ReadOnly _x As New ChartDataArray()
        Private ReadOnly _y As New ChartDataArray()
        Private ReadOnly _line As New LineStyle()
        Private ReadOnly _symbol As New SymbolStyle()

        Friend Sub New(ByVal owner As C1Chart)
            Me.Owner = owner
            _x.Owner = owner : _y.Owner = owner : _line.Owner = owner : _symbol.Owner = owner
        End Sub

        Public Property Label() As String
            Get
                Return _label
            End Get
            Set(ByVal value As String)
                _label = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property X() As ChartDataArray
            Get
                Return _x
            End Get
        End Property

        Public ReadOnly Property Y() As ChartDataArray
            Get
                Return _y
            End Get
        End Property

        Public ReadOnly Property LineStyle() As LineStyle
            Get
                Return _line
            End Get
        End Property

        Public ReadOnly Property SymbolStyle() As SymbolStyle
            Get
                Return _symbol
            End Get
        End Property

        ''' <summary>The points with both coordinates finite, in order.</summary>
        Friend Function Points() As List(Of PointF)
            Dim pts As New List(Of PointF)
            Dim n = Math.Min(_x.Length, _y.Length)
            For i = 0 To n - 1
                Dim xv = _x(i), yv = _y(i)
                If Double.IsNaN(xv) OrElse Double.IsInfinity(xv) OrElse Double.IsNaN(yv) OrElse Double.IsInfinity(yv) Then
                    pts.Add(New PointF(Single.NaN, Single.NaN))
                Else
                    pts.Add(New PointF(CSng(xv), CSng(yv)))
                End If
            Next
            Return pts
        End Function
    End Class

    Public Class SeriesList
        Inherits ChartPart
        Private ReadOnly _list As New List(Of ChartDataSeries)

        Friend Sub New(ByVal owner As C1Chart)
            Me.Owner = owner
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ChartDataSeries
            Get
                Return _list(index)
            End Get
        End Property

        ''' <summary>Adds an empty series (solid blue line, no symbols) and returns it.</summary>
        Public Function AddNewSeries() As ChartDataSeries
            Dim s As New ChartDataSeries(Owner)
            _list.Add(s)
            Changed()
            Return s
        End Function

        Public Sub RemoveAt(ByVal index As Integer)
            _list.RemoveAt(index)
            Changed()
        End Sub

        Friend Function Items() As List(Of ChartDataSeries)
            Return _list
        End Function
    End Class

    Public Class ChartData
        Private ReadOnly _series As SeriesList
        Friend Sub New(ByVal owner As C1Chart)
            _series = New SeriesList(owner)
        End Sub
        Public ReadOnly Property SeriesList() As SeriesList
            Get
                Return _series
            End Get
        End Property
    End Class

    Public Class ChartGroup
        Private ReadOnly _data As ChartData
        ''' <summary>
        ''' ChartType is Friend here, so code outside the stub cannot read or change it. In the
        ''' library, ChartGroup.ChartType is a public property.
        ''' </summary>
        Friend ChartType As Chart2DTypeEnum = Chart2DTypeEnum.XYPlot

        Friend Sub New(ByVal owner As C1Chart)
            _data = New ChartData(owner)
        End Sub

        Public ReadOnly Property ChartData() As ChartData
            Get
                Return _data
            End Get
        End Property
    End Class

    Public Class ChartGroups
        Private ReadOnly _g0 As ChartGroup
        Private ReadOnly _g1 As ChartGroup
        Friend Sub New(ByVal owner As C1Chart)
            _g0 = New ChartGroup(owner)
            _g1 = New ChartGroup(owner)
        End Sub
        Public ReadOnly Property Group0() As ChartGroup
            Get
                Return _g0
            End Get
        End Property
        Public ReadOnly Property Group1() As ChartGroup
            Get
                Return _g1
            End Get
        End Property
    End Class

    Public Class C1Chart
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _header As Title
        Private ReadOnly _area As Area
        Private ReadOnly _legend As Legend
        Private ReadOnly _groups As ChartGroups
        Private _propBag As String = ""

        Public Sub New()
            _header = New Title(Me)
            _area = New Area(Me)
            _legend = New Legend(Me)
            _groups = New ChartGroups(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property Header() As Title
            Get
                Return _header
            End Get
        End Property

        Public ReadOnly Property ChartArea() As Area
            Get
                Return _area
            End Get
        End Property

        Public ReadOnly Property Legend() As Legend
            Get
                Return _legend
            End Get
        End Property

        Public ReadOnly Property ChartGroups() As ChartGroups
            Get
                Return _groups
            End Get
        End Property

        ''' <summary>Groups, chart types, initial series and texts, in the form described at the top
        ''' of this file.</summary>
        Public Property PropBag() As String
            Get
                Return _propBag
            End Get
            Set(ByVal value As String)
                _propBag = value
                ApplyPropBag(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>
        ''' The library's PropBag holds an XML description of the chart's layout. This stub reads
        ''' only the "key=value;" text described at the top of the file, and ignores any key it does
        ''' not list.
        ''' </summary>
        Private Sub ApplyPropBag(ByVal bag As String)
            For Each part As String In bag.Split(";"c)
                Dim eq = part.IndexOf("="c)
                Dim key = part.Substring(0, eq).Trim().ToLowerInvariant()
                Dim v = part.Substring(eq + 1).Trim()
                Select Case key
                    Case "group0", "group1"
                        Dim g = If(key = "group0", _groups.Group0, _groups.Group1)
                        g.ChartType = If(v = "Bar", Chart2DTypeEnum.Bar, Chart2DTypeEnum.XYPlot)
                    Case "group0.series", "group1.series"
                        Dim g = If(key.StartsWith("group0"), _groups.Group0, _groups.Group1)
                        Dim f = v.Split(","c)
                        Dim s = g.ChartData.SeriesList.AddNewSeries()
                        s.Label = f(0).Trim()
                        s.LineStyle.Pattern = [Enum].Parse(GetType(LinePatternEnum), f(1).Trim())
                        s.LineStyle.Thickness = CInt(f(2))
                        Dim c = ColorTranslator.FromHtml(f(3).Trim())
                        s.LineStyle.Color = c
                        s.SymbolStyle.Color = c
                        s.SymbolStyle.Shape = [Enum].Parse(GetType(SymbolShapeEnum), f(4).Trim())
                        s.SymbolStyle.Size = CInt(f(5))
                    Case "header.visible" : _header.Visible = (v.ToLowerInvariant() = "true")
                    Case "legend" : _legend.Visible = (v.ToLowerInvariant() = "true")
                End Select
            Next
        End Sub

        ''' <summary>Draws the chart at the given size and puts it on the clipboard: a Bitmap and,
        ''' under the format name "PNG", a stream of its PNG bytes (the bitmap alone does not
        ''' come back from the clipboard under Mono/X11; the named PNG stream does).</summary>
        Public Sub SaveImage(ByVal format As ImageFormat, ByVal size As Size)
            Dim bmp As New Bitmap(size.Width, size.Height)
            Using g = Graphics.FromImage(bmp)
                Render(g, New Rectangle(0, 0, bmp.Width, bmp.Height))
            End Using
            Dim png As New MemoryStream()
            bmp.Save(png, ImageFormat.Png)
            png.Position = 0
            Dim data As New DataObject()
            data.SetData(DataFormats.Bitmap, True, bmp)
            data.SetData("PNG", False, png)
            Clipboard.SetDataObject(data, True)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Render(e.Graphics, ClientRectangle)
        End Sub

#Region "Drawing"
        Private Function AllGroups() As ChartGroup()
            ' Bars first, so that lines and symbols are drawn over them.
            Dim bars As New List(Of ChartGroup), xy As New List(Of ChartGroup)
            For Each g As ChartGroup In New ChartGroup() {_groups.Group0, _groups.Group1}
                If g.ChartType = Chart2DTypeEnum.Bar Then bars.Add(g) Else xy.Add(g)
            Next
            bars.AddRange(xy)
            Return bars.ToArray()
        End Function

        ''' <summary>Width of one bar in data units: the smallest spacing of the x values.</summary>
        Private Shared Function BarWidth(ByVal pts As List(Of PointF)) As Double
            Dim xs As New List(Of Double)
            For Each p As PointF In pts
                If Not Single.IsNaN(p.X) Then xs.Add(p.X)
            Next
            xs.Sort()
            Dim w = Double.MaxValue
            For i = 1 To xs.Count - 1
                Dim d = xs(i) - xs(i - 1)
                If d > 0 AndAlso d < w Then w = d
            Next
            If w = Double.MaxValue Then w = 1
            Return w
        End Function

        ''' <summary>Computes the axes' ranges and steps from the data.</summary>
        Friend Sub UpdateScales()
            Dim xlo = Double.NaN, xhi = Double.NaN, ylo = Double.NaN, yhi = Double.NaN
            Dim take = Sub(x As Double, y As Double)
                           If Double.IsNaN(xlo) OrElse x < xlo Then xlo = x
                           If Double.IsNaN(xhi) OrElse x > xhi Then xhi = x
                           If Double.IsNaN(ylo) OrElse y < ylo Then ylo = y
                           If Double.IsNaN(yhi) OrElse y > yhi Then yhi = y
                       End Sub
            For Each g As ChartGroup In AllGroups()
                For Each s As ChartDataSeries In g.ChartData.SeriesList.Items()
                    Dim pts = s.Points()
                    Dim half = If(g.ChartType = Chart2DTypeEnum.Bar, BarWidth(pts) / 2, 0)
                    For Each p As PointF In pts
                        If Single.IsNaN(p.X) Then Continue For
                        take(p.X - half, p.Y)
                        take(p.X + half, p.Y)
                        If g.ChartType = Chart2DTypeEnum.Bar Then take(p.X, 0)
                    Next
                Next
            Next
            _area.AxisX.Scale(xlo, xhi)
            _area.AxisY.Scale(ylo, yhi)
        End Sub

        Private Shared Function Decimals(ByVal unit As Double) As Integer
            Dim d = 0
            While d < 10 AndAlso Math.Abs(unit * Math.Pow(10, d) - Math.Round(unit * Math.Pow(10, d))) > 0.000001 * Math.Max(1, unit * Math.Pow(10, d))
                d += 1
            End While
            Return d
        End Function

        Private Shared Function Ticks(ByVal a As Axis) As List(Of Double)
            Dim t As New List(Of Double)
            Dim first = Math.Ceiling(a.EffMin / a.EffUnit - 0.000000001) * a.EffUnit
            Dim v = first
            Dim i = 0
            While v <= a.EffMax + a.EffUnit * 0.000000001 AndAlso i < 500
                t.Add(If(Math.Abs(v) < a.EffUnit * 0.000000001, 0, v))
                i += 1
                v = first + i * a.EffUnit
            End While
            Return t
        End Function

        Private Sub Render(ByVal g As Graphics, ByVal bounds As Rectangle)
            UpdateScales()
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Using bg As New SolidBrush(BackColor)
                g.FillRectangle(bg, bounds)
            End Using
            Dim fnt = Font
            Dim pad = 8
            Dim top = bounds.Top + pad
            Using textBrush As New SolidBrush(ForeColor)
                ' Header
                If _header.Visible AndAlso _header.Text <> "" Then
                    Dim hf = If(_header.Style.Font, New Font(fnt.FontFamily, fnt.Size + 3, FontStyle.Bold))
                    Dim hs = g.MeasureString(_header.Text, hf, bounds.Width - 2 * pad)
                    Using sf As New StringFormat()
                        sf.Alignment = StringAlignment.Center
                        g.DrawString(_header.Text, hf, textBrush, New RectangleF(bounds.Left + pad, top, bounds.Width - 2 * pad, hs.Height), sf)
                    End Using
                    top += CInt(Math.Ceiling(hs.Height)) + pad
                End If

                ' Legend entries
                Dim entries As New List(Of KeyValuePair(Of ChartGroup, ChartDataSeries))
                If _legend.Visible Then
                    For Each grp As ChartGroup In New ChartGroup() {_groups.Group0, _groups.Group1}
                        For Each s As ChartDataSeries In grp.ChartData.SeriesList.Items()
                            If s.Label <> "" Then entries.Add(New KeyValuePair(Of ChartGroup, ChartDataSeries)(grp, s))
                        Next
                    Next
                End If
                Dim lineH = CInt(Math.Ceiling(g.MeasureString("Ag", fnt).Height))
                Dim legendW = 0
                For Each en In entries
                    legendW = Math.Max(legendW, CInt(Math.Ceiling(g.MeasureString(en.Value.Label, fnt).Width)) + 40)
                Next
                If legendW > 0 Then legendW = Math.Min(legendW, bounds.Width \ 3)

                ' Axis labels
                Dim ax = _area.AxisX, ay = _area.AxisY
                Dim xd = Decimals(ax.EffUnit), yd = Decimals(ay.EffUnit)
                Dim yTicks = Ticks(ay), xTicks = Ticks(ax)
                Dim yLabelW = 0
                For Each v In yTicks
                    yLabelW = Math.Max(yLabelW, CInt(Math.Ceiling(g.MeasureString(v.ToString("F" & yd), fnt).Width)))
                Next
                Dim yTitleW = If(ay.Text <> "", lineH + 4, 0)
                Dim xTitleH = If(ax.Text <> "", lineH + 4, 0)

                Dim plot As New Rectangle(bounds.Left + pad + yTitleW + yLabelW + 6, top + lineH \ 2,
                                          0, 0)
                plot.Width = Math.Max(10, bounds.Right - pad - If(legendW > 0, legendW + pad, lineH) - plot.Left)
                plot.Height = Math.Max(10, bounds.Bottom - pad - xTitleH - lineH - 6 - plot.Top)

                ' Axis titles
                Using sf As New StringFormat()
                    sf.Alignment = StringAlignment.Center
                    If ax.Text <> "" Then
                        g.DrawString(ax.Text, fnt, textBrush, New RectangleF(plot.Left, plot.Bottom + lineH + 8, plot.Width, lineH + 2), sf)
                    End If
                    If ay.Text <> "" Then
                        Dim state = g.Save()
                        g.TranslateTransform(bounds.Left + pad, plot.Top + plot.Height / 2.0F)
                        g.RotateTransform(-90)
                        g.DrawString(ay.Text, fnt, textBrush, New RectangleF(-plot.Height / 2.0F, 0, plot.Height, lineH + 2), sf)
                        g.Restore(state)
                    End If
                End Using

                Dim sx = Function(v As Double) CSng(plot.Left + (v - ax.EffMin) / (ax.EffMax - ax.EffMin) * plot.Width)
                Dim sy = Function(v As Double) CSng(plot.Bottom - (v - ay.EffMin) / (ay.EffMax - ay.EffMin) * plot.Height)

                ' Frame, ticks and tick labels
                Using axisPen As New Pen(Color.Black)
                    g.DrawRectangle(axisPen, plot)
                    Using sf As New StringFormat()
                        sf.Alignment = StringAlignment.Center
                        For Each v In xTicks
                            Dim px = sx(v)
                            g.DrawLine(axisPen, px, plot.Bottom, px, plot.Bottom + 4)
                            Dim s = v.ToString("F" & xd)
                            Dim w = g.MeasureString(s, fnt).Width
                            g.DrawString(s, fnt, textBrush, px - w / 2, plot.Bottom + 5)
                        Next
                        For Each v In yTicks
                            Dim py = sy(v)
                            g.DrawLine(axisPen, plot.Left - 4, py, plot.Left, py)
                            Dim s = v.ToString("F" & yd)
                            Dim w = g.MeasureString(s, fnt).Width
                            g.DrawString(s, fnt, textBrush, plot.Left - 5 - w, py - lineH / 2.0F)
                        Next
                    End Using
                End Using

                ' Data
                Dim clip = g.Clip
                g.SetClip(plot)
                For Each grp As ChartGroup In AllGroups()
                    For Each s As ChartDataSeries In grp.ChartData.SeriesList.Items()
                        Dim pts = s.Points()
                        If grp.ChartType = Chart2DTypeEnum.Bar Then
                            Dim bw = BarWidth(pts)
                            Dim baseV = Math.Max(ay.EffMin, Math.Min(ay.EffMax, 0))
                            Using br As New SolidBrush(s.LineStyle.Color), outline As New Pen(Color.FromArgb(200, Color.Black))
                                For Each p As PointF In pts
                                    If Single.IsNaN(p.X) Then Continue For
                                    Dim x1 = sx(p.X - bw / 2), x2 = sx(p.X + bw / 2)
                                    Dim y1 = sy(p.Y), y2 = sy(baseV)
                                    Dim r As New RectangleF(Math.Min(x1, x2), Math.Min(y1, y2), Math.Abs(x2 - x1), Math.Abs(y2 - y1))
                                    g.FillRectangle(br, r)
                                    g.DrawRectangle(outline, r.X, r.Y, r.Width, r.Height)
                                Next
                            End Using
                        Else
                            Dim screen As New List(Of PointF)
                            For Each p As PointF In pts
                                If Single.IsNaN(p.X) Then
                                    screen.Add(p)
                                Else
                                    screen.Add(New PointF(sx(p.X), sy(p.Y)))
                                End If
                            Next
                            DrawLine(g, s.LineStyle, screen)
                            For Each p As PointF In screen
                                If Not Single.IsNaN(p.X) Then DrawSymbol(g, s.SymbolStyle, p)
                            Next
                        End If
                    Next
                Next
                g.Clip = clip

                ' Legend
                If legendW > 0 Then
                    Dim lh = lineH + 4
                    Dim box As New Rectangle(bounds.Right - pad - legendW, plot.Top + Math.Max(0, (plot.Height - entries.Count * lh) \ 2), legendW, entries.Count * lh + 4)
                    Using framePen As New Pen(Color.Gray)
                        g.DrawRectangle(framePen, box)
                    End Using
                    Dim y = box.Top + 2
                    For Each en In entries
                        Dim s = en.Value
                        Dim cy = y + lh / 2.0F
                        If en.Key.ChartType = Chart2DTypeEnum.Bar Then
                            Using br As New SolidBrush(s.LineStyle.Color)
                                g.FillRectangle(br, box.Left + 6, cy - 5, 22, 10)
                            End Using
                        Else
                            DrawLine(g, s.LineStyle, New List(Of PointF) From {New PointF(box.Left + 4, cy), New PointF(box.Left + 30, cy)})
                            DrawSymbol(g, s.SymbolStyle, New PointF(box.Left + 17, cy))
                        End If
                        g.DrawString(s.Label, fnt, textBrush, box.Left + 34, y + 2)
                        y += lh
                    Next
                End If
            End Using
        End Sub

        Private Shared Sub DrawLine(ByVal g As Graphics, ByVal ls As LineStyle, ByVal pts As List(Of PointF))
            If ls.Pattern = LinePatternEnum.None Then Return
            Using pen As New Pen(ls.Color, ls.Thickness)
                Dim run As New List(Of PointF)
                For Each p As PointF In pts
                    If Single.IsNaN(p.X) Then
                        If run.Count > 1 Then g.DrawLines(pen, run.ToArray())
                        run.Clear()
                    Else
                        run.Add(p)
                    End If
                Next
                If run.Count > 1 Then g.DrawLines(pen, run.ToArray())
            End Using
        End Sub

        Private Shared Sub DrawSymbol(ByVal g As Graphics, ByVal ss As SymbolStyle, ByVal p As PointF)
            If ss.Shape = SymbolShapeEnum.None Then Return
            Dim h = ss.Size / 2.0F
            Dim r As New RectangleF(p.X - h, p.Y - h, ss.Size, ss.Size)
            Using br As New SolidBrush(ss.Color), pen As New Pen(ss.Color, 1.5F)
                Select Case ss.Shape
                    Case SymbolShapeEnum.Dot : g.FillEllipse(br, r)
                    Case SymbolShapeEnum.Box : g.FillRectangle(br, r)
                    Case SymbolShapeEnum.Tri : g.FillPolygon(br, {New PointF(p.X, p.Y - h), New PointF(p.X + h, p.Y + h), New PointF(p.X - h, p.Y + h)})
                    Case SymbolShapeEnum.Diamond : g.FillPolygon(br, {New PointF(p.X, p.Y - h), New PointF(p.X + h, p.Y), New PointF(p.X, p.Y + h), New PointF(p.X - h, p.Y)})
                    Case SymbolShapeEnum.Cross
                        g.DrawLine(pen, r.Left, r.Top, r.Right, r.Bottom)
                        g.DrawLine(pen, r.Left, r.Bottom, r.Right, r.Top)
                    Case SymbolShapeEnum.Star
                        g.DrawLine(pen, r.Left, r.Top, r.Right, r.Bottom)
                        g.DrawLine(pen, r.Left, r.Bottom, r.Right, r.Top)
                        g.DrawLine(pen, p.X, r.Top, p.X, r.Bottom)
                        g.DrawLine(pen, r.Left, p.Y, r.Right, p.Y)
                End Select
            End Using
        End Sub
#End Region

    End Class

End Namespace
