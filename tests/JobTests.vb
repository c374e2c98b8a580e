Imports System.Reflection
Imports System.Threading
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Spreadsheet
Imports System.Windows.Forms.DataVisualization.Charting
Imports Xunit

''' <summary>
''' Each job as a user runs it, from Form1. Each test runs on a thread of its own, which gets its
''' own default instances of the forms.
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' Goes through My.MyProject.Forms, so a test reaches the same default instances that the
    ''' forms' own code opens with calls such as Form2.Show() and Form6.Show().
    ''' </summary>
    Private Shared ReadOnly Property Forms As My.MyProject.MyForms
        Get
            Return My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Runs body to the end on a new thread and blocks until it finishes. An exception on that
    ''' thread would not reach xUnit, so it is caught there and raised again here.
    ''' </summary>
    Private Shared Sub OnOwnThread(body As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                 End Sub)
        ' Windows Forms controls and dialogs need a single-threaded apartment, and the apartment
        ' can only be set before Start.
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        ' The first failure is kept as InnerException with its own stack trace, and the test fails
        ' on its own thread.
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' Enters the opening stock in Form1 and the figures in Form2, opens Form6 and chooses the
    ''' years.
    ''' </summary>
    Private Shared Sub EnterFigures(years As String, Optional carbon As String = "300")
        ' Form1 is shown first because its Load sets year_max to 6, which Form6 needs to list the
        ' years.
        Forms.Form1.Show()
        Forms.Form1.TextBox1.Text = "10000"
        Forms.Form1.Button1.PerformClick()
        Forms.Form2.TextBox12.Text = "5"
        Forms.Form2.TextBox13.Text = "20"
        Forms.Form2.TextBox14.Text = "2"
        Forms.Form2.TextBox15.Text = "50"
        Forms.Form2.TextBox16.Text = carbon
        Forms.Form1.Button2.PerformClick()
        Forms.Form6.ComboBox1.SelectedItem = years
    End Sub

    ''' <summary>
    ''' Enters the figures and clicks 計算.
    ''' </summary>
    Private Shared Sub Simulate(years As String, Optional carbon As String = "300")
        EnterFigures(years, carbon)
        Forms.Form6.Button2.PerformClick()
    End Sub

    ''' <summary>
    ''' Clicks the button and returns the text of the message box that it opens, after closing it.
    ''' </summary>
    Private Shared Function MessageOf(button As Button) As String
        ' A message box runs a modal loop inside PerformClick that still pumps messages. This
        ' UI-thread timer therefore ticks while the box is open, reads the box's private
        ' msgbox_text field and closes it, which lets PerformClick return. text stays Nothing
        ' unless a tick finds a modal form. If there are several, the last one read wins.
        Dim text As String = Nothing
        Dim timer As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                       text = CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog))
                                       dialog.Close()
                                   Next
                               End Sub
        timer.Start()
        button.PerformClick()
        timer.Dispose()
        Return text
    End Function

    ''' <summary>
    ''' Both indexes are 0-based: row 0 is the first scenario, and column 0 holds the 情境(年_風險) name.
    ''' </summary>
    Private Shared Function Cell(row As Integer, column As Integer) As Object
        Return Forms.Form6.DataGridView1.Rows(row).Cells(column).Value
    End Function

    <Fact>
    Public Sub Start_Form1ListsSixYearsInForm6()
        OnOwnThread(Sub()
                        ' year_max is reset to 0 first, so six years can only come from Form1's
                        ' Load setting it again.
                        year_max = 0
                        Forms.Form1.Show()
                        Forms.Form1.Button2.PerformClick()
                        Assert.Equal({"1", "2", "3", "4", "5", "6"}, Forms.Form6.ComboBox1.Items.Cast(Of String)())
                    End Sub)
    End Sub

    <Fact>
    Public Sub Simulation_TwoYearsGiveSixScoredRows()
        OnOwnThread(Sub()
                        ' Two years with three risk levels each give six rows, ordered by year and
                        ' then 低, 中, 高.
                        Simulate("2")
                        Dim grid = Forms.Form6.DataGridView1
                        Assert.Equal(17, grid.ColumnCount)
                        Assert.Equal({"情境(年_風險)", "綜合評估指標", "Avg_Cycles_norm_range", "Net_Benefit_norm_range"},
                                     {grid.Columns(0).HeaderText, grid.Columns(11).HeaderText, grid.Columns(12).HeaderText, grid.Columns(16).HeaderText})
                        Assert.Equal({"1_低", "1_中", "1_高", "2_低", "2_中", "2_高"}, Enumerable.Range(0, grid.RowCount).Select(Function(r) CStr(Cell(r, 0))))
                        ' Columns 6 to 11, ending in 綜合評估指標, must lie between 0 and 1. row \ 3 + 1
                        ' is a row's year, so column 5 may reach 6 in rows 0 to 2 and 12 in rows 3
                        ' to 5.
                        For row = 0 To 5
                            For column = 6 To 11
                                Assert.InRange(CSng(Cell(row, column)), 0.0F, 1.0F)
                            Next
                            ' A pass of its own sells at most 10000 a month at 50, so 6 million a year.
                            Assert.InRange(CSng(Cell(row, 5)), 0.0F, 6.0F * (row \ 3 + 1))
                        Next
                        ' The second January closes like the months after it, with what December returned.
                        Dim n = CType(GetType(Form6).GetField("mat_n", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Forms.Form6), Integer(,,))
                        ' mat_n is read from Form6's private field by reflection. closing(m,
                        ' returned) rebuilds slot 7 of month m at index 1 from slots 2, 3, 4 and
                        ' 6, and adds returned times slot 1.
                        Dim closing = Function(m As Integer, returned As Double) n(1, m, 2) + n(1, m, 1) * returned - n(1, m, 3) - n(1, m, 4) + n(1, m, 6)
                        ' The rate is solved from the month among 1 to 11 with the largest slot 1,
                        ' because dividing by the largest integer keeps rounding error small.
                        ' OrderBy is stable, so on a tie Last takes the later month.
                        Dim top = Enumerable.Range(1, 11).OrderBy(Function(m) n(1, m, 1)).Last()
                        Dim rate = (n(1, top, 7) - closing(top, 0)) / n(1, top, 1)
                        ' Month 0 must then match the same formula with that rate, within 2 either
                        ' way, since mat_n stores integers.
                        Assert.InRange(n(1, 0, 7) - closing(0, rate), -2.0, 2.0)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Figures_Form2CarbonReachesCarbonColumn()
        OnOwnThread(Sub()
                        ' One year gives three rows, and a carbon of 0 in Form2 must give 0 in
                        ' column 2 of each row.
                        Simulate("1", carbon:="0")
                        Assert.Equal(3, Forms.Form6.DataGridView1.RowCount)
                        Assert.All(Enumerable.Range(0, 3), Sub(r) Assert.Equal(0.0F, CSng(Cell(r, 2))))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Weights_NotSummingToOneWarnAndStillRun()
        OnOwnThread(Sub()
                        EnterFigures("1")
                        ' The test relies on 0.5 in TextBox8 moving the weights off a sum of one.
                        ' The warning must appear and the grid must still be filled.
                        Forms.Form6.TextBox8.Text = "0.5"
                        Assert.Equal("權重設定有誤", MessageOf(Forms.Form6.Button2))
                        Assert.Equal(3, Forms.Form6.DataGridView1.RowCount)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Export_WritesGridIntoSimulationSheet()
        OnOwnThread(Sub()
                        Simulate("1")
                        Dim file = AppDomain.CurrentDomain.BaseDirectory & "資料2.xlsx"
                        ' The old file is removed first, so the checks can only read what this
                        ' click writes. File.Delete does nothing when the file is absent.
                        IO.File.Delete(file)
                        Assert.Equal("資料已儲存到 Excel 檔案！", MessageOf(Forms.Form6.Button1))
                        Using document = SpreadsheetDocument.Open(file, False)
                            Dim book = document.WorkbookPart
                            Dim first = book.Workbook.Sheets.Elements(Of Sheet)().First()
                            Assert.Equal("simulation", first.Name.Value)
                            Dim rows = CType(book.GetPartById(first.Id), WorksheetPart).Worksheet.Descendants(Of Row)().ToList()
                            ' One header row plus the three grid rows.
                            Assert.Equal(4, rows.Count)
                            Dim grid = Forms.Form6.DataGridView1
                            For column = 0 To 16
                                Dim header = rows(0).Elements(Of Cell)().ElementAt(column)
                                Assert.Equal(grid.Columns(column).HeaderText, header.InnerText)
                                For row = 0 To 2
                                    Dim value = rows(row + 1).Elements(Of Cell)().ElementAt(column)
                                    ' Column 0 and columns 12 to 16 are compared as text. Columns
                                    ' 1 to 11 must be numeric cells that equal the grid to 4
                                    ' decimal places.
                                    If column = 0 OrElse column > 11 Then
                                        Assert.Equal(CStr(Cell(row, column)), value.InnerText)
                                    Else
                                        Assert.Equal(CellValues.Number, value.DataType.Value)
                                        Assert.Equal(CDbl(Cell(row, column)), Double.Parse(value.InnerText, Globalization.CultureInfo.InvariantCulture), 4)
                                    End If
                                Next
                            Next
                        End Using
                    End Sub)
    End Sub

    <Fact>
    Public Sub Charts_Form5DrawsEachView()
        OnOwnThread(Sub()
                        Forms.Form1.Show()
                        Forms.Form1.Button2.PerformClick()
                        Forms.Form6.Button3.PerformClick()
                        ' Before any simulation, Form5 shows a single series named Series1.
                        Assert.Equal("Series1", Forms.Form5.Chart1.Series.Single().Name)
                        Forms.Form5.Close()
                        ' After Close, the default Form5 is disposed, and My.Forms gives a new
                        ' instance on next use, so this run starts from a fresh chart.
                        Simulate("1")
                        Forms.Form6.Button3.PerformClick()
                        Dim chart = Forms.Form5.Chart1
                        ' Each row becomes one bar series named by its scenario, and its single
                        ' point holds the column 11 index to 3 decimal places.
                        Assert.Equal({"1_低", "1_中", "1_高"}, chart.Series.Select(Function(s) s.Name))
                        For row = 0 To 2
                            Assert.Equal(SeriesChartType.Bar, chart.Series(row).ChartType)
                            Assert.Equal(CDbl(Cell(row, 11)), chart.Series(row).Points.Single().YValues(0), 3)
                        Next
                        ' The Form5 buttons redraw the same Chart1. Button1 gives one series of
                        ' three points, Button3 gives one legend, and Button2 gives a radar series
                        ' for each of columns 6 to 10, with one point per row.
                        Forms.Form5.Button1.PerformClick()
                        Assert.Equal(3, chart.Series.Single().Points.Count)
                        Forms.Form5.Button3.PerformClick()
                        Assert.Single(chart.Legends)
                        Forms.Form5.Button2.PerformClick()
                        Assert.Equal(Enumerable.Range(6, 5).Select(Function(c) Forms.Form6.DataGridView1.Columns(c).HeaderText), chart.Series.Select(Function(s) s.Name))
                        Assert.All(chart.Series, Sub(s)
                                                     Assert.Equal(SeriesChartType.Radar, s.ChartType)
                                                     Assert.Equal(3, s.Points.Count)
                                                 End Sub)
                    End Sub)
    End Sub
End Class
