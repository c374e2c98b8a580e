' Stand-in for the chart control (System.Windows.Forms.DataVisualization.Charting): Mono's is an
' empty shell. It holds only the members that Form5 uses, keeps what it is given and paints every
' point plainly as a labelled bar scaled to the largest value. Titles, grids, fonts, legends and
' the palette are kept, not drawn; radar series are drawn as bars too.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing

Public Enum SeriesChartType
    Bar
    Radar
End Enum

Public Enum ChartColorPalette
    BrightPastel
End Enum

Public Class ChartNamedElement
    Public Property Name As String = ""
End Class

''' <summary>
''' Elements reached by number or by name; a change repaints the chart.
''' </summary>
Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
    Inherits Collection(Of T)
    Private ReadOnly owner As Chart

    Friend Sub New(owner As Chart)
        Me.owner = owner
    End Sub

    Default Public Overloads ReadOnly Property Item(name As String) As T
        Get
            ' A name that matches no element makes First throw InvalidOperationException here,
            ' while the library's name indexer throws ArgumentException.
            Return Me.First(Function(element) element.Name = name)
        End Get
    End Property

    ''' <summary>
    ''' Names go unchecked here, so a repeated name is stored twice, while the library throws
    ''' ArgumentException when an element's name is already in the collection.
    ''' </summary>
    Protected Overrides Sub InsertItem(index As Integer, item As T)
        MyBase.InsertItem(index, item)
        owner.Invalidate()
    End Sub

    Protected Overrides Sub ClearItems()
        MyBase.ClearItems()
        owner.Invalidate()
    End Sub
End Class

Public Class Chart
    Inherits System.Windows.Forms.Control
    Implements ISupportInitialize

    Private Shared ReadOnly BarColors As Color() = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.IndianRed, Color.MediumPurple, Color.Goldenrod}

    Public ReadOnly Property ChartAreas As ChartNamedElementCollection(Of ChartArea)
    Public ReadOnly Property Series As ChartNamedElementCollection(Of Series)
    Public ReadOnly Property Legends As ChartNamedElementCollection(Of Legend)
    Public Property Palette As ChartColorPalette

    Public Sub New()
        ChartAreas = New ChartNamedElementCollection(Of ChartArea)(Me)
        Series = New ChartNamedElementCollection(Of Series)(Me)
        Legends = New ChartNamedElementCollection(Of Legend)(Me)
        DoubleBuffered = True
        BackColor = Color.White
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    ''' <summary>
    ''' One row a point: the series name and X value, a bar in the series' colour, and the value in
    ''' the series' LabelFormat where IsValueShownAsLabel is set.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Dim rows = Series.SelectMany(Function(s, i) s.Points.Select(Function(p) Tuple.Create(s, i, p))).ToList()
        If rows.Count = 0 Then Return
        Dim largest = Math.Max(rows.Max(Function(r) r.Item3.YValues(0)), Double.Epsilon)
        Dim rowHeight = Math.Min(30.0F, (Height - 10.0F) / rows.Count)
        Dim labelWidth = Width * 0.25F, barSpace = Width * 0.65F
        For n = 0 To rows.Count - 1
            Dim s = rows(n).Item1, value = rows(n).Item3.YValues(0), top = 5 + n * rowHeight
            e.Graphics.DrawString((s.Name & " " & rows(n).Item3.AxisLabel).Trim(), Font, Brushes.Black, 5, top)
            Dim length = CSng(Math.Max(0, value / largest * barSpace))
            Using brush As New SolidBrush(BarColors(rows(n).Item2 Mod BarColors.Length))
                e.Graphics.FillRectangle(brush, labelWidth, top + 2, length, rowHeight - 4)
            End Using
            If s.IsValueShownAsLabel Then e.Graphics.DrawString(value.ToString(s.LabelFormat), Font, Brushes.Black, labelWidth + length + 5, top)
        Next
    End Sub
End Class

Public Class ChartArea
    Inherits ChartNamedElement
    Public ReadOnly Property AxisX As New Axis
    Public ReadOnly Property AxisY As New Axis

    Public Sub New()
    End Sub

    Public Sub New(name As String)
        Me.Name = name
    End Sub
End Class

Public Class Axis
    Public Property Title As String
    Public Property TitleFont As Font
    Public Property Interval As Double
    Public ReadOnly Property MajorGrid As New Grid
    Public ReadOnly Property LabelStyle As New LabelStyle
    Public ReadOnly Property MajorTickMark As New TickMark
End Class

Public Class Grid
    Public Property LineColor As Color
End Class

Public Class LabelStyle
    Public Property Font As Font
    Public Property Enabled As Boolean = True
End Class

Public Class TickMark
    Public Property Enabled As Boolean = True
End Class

Public Class Legend
    Inherits ChartNamedElement
    Public Property Font As Font
End Class

Public Class Series
    Inherits ChartNamedElement
    Private ReadOnly customProperties As New Dictionary(Of String, String)

    Public Property ChartType As SeriesChartType
    Public Property ChartArea As String
    Public Property Legend As String
    Public Property IsValueShownAsLabel As Boolean
    Public Property LabelFormat As String
    Public Property BorderWidth As Integer = 1
    Public ReadOnly Property Points As New DataPointCollection

    Public Sub New()
    End Sub

    Public Sub New(name As String)
        Me.Name = name
    End Sub

    Default Public Property Item(name As String) As String
        Get
            Return customProperties(name)
        End Get
        Set(value As String)
            customProperties(name) = value
        End Set
    End Property
End Class

Public Class DataPoint
    Public Property AxisLabel As String = ""
    Public Property YValues As Double()
End Class

Public Class DataPointCollection
    Inherits Collection(Of DataPoint)

    ''' <summary>
    ''' Declared as a Sub here, though the library's AddXY returns the new point's index; the X
    ''' value is kept only as AxisLabel text through CStr.
    ''' </summary>
    Public Sub AddXY(xValue As Object, yValue As Object)
        Add(New DataPoint With {.AxisLabel = CStr(xValue), .YValues = {CDbl(yValue)}})
    End Sub
End Class
