' Draws charts in Chart1 from the scenario rows of Form6.DataGridView1, reading the name from
' column 0 and numbers from columns 6 to 11. Three button handlers each rebuild Chart1 from
' scratch by clearing its series and areas. Button1 shows one bar per row for column 11, Button3
' shows the same values with one coloured series per scenario, and Button2 draws a radar of
' columns 6 to 10. Load draws Button3's view first.
Imports System.Windows.Forms.DataVisualization.Charting
Public Class Form5
    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With no rows, Load leaves Chart1 in its designer state; if the grid shows a new row for
        ' user input, RowCount counts it.
        If Form6.DataGridView1.RowCount < 1 Then
            Exit Sub
        End If

        ' Button3_Click ignores its sender, so passing Button1 has no effect on what is drawn.
        Button3_Click(Button1, EventArgs.Empty)
    End Sub


    ''' <summary>
    ''' Builds one bar series with one point per grid row, in row order; because the X values are
    ''' strings, the chart uses them as category labels on the axis.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Chart1.Series.Clear()
        Chart1.ChartAreas.Clear()
        Chart1.Legends.Clear() ' 加入這行清空之前的 Legend

        '   1. 建立並設定 ChartArea
        Dim area1 As New ChartArea("BarArea")

        area1.AxisX.Title = "情境"
        area1.AxisX.TitleFont = New Font("微軟正黑體", 12, FontStyle.Bold)
        area1.AxisY.Title = "綜合評估指標"
        area1.AxisY.TitleFont = New Font("微軟正黑體", 14, FontStyle.Bold)
        area1.AxisX.MajorGrid.LineColor = Color.LightGray
        area1.AxisY.MajorGrid.LineColor = Color.LightGray
        area1.AxisX.Interval = 0.5 ' 設定 X 軸主要刻度間隔為 0.5

        Chart1.ChartAreas.Add(area1)
        Chart1.Palette = ChartColorPalette.BrightPastel

        ' --- 長條圖 ---
        Dim series As New Series("")
        ' This series has an empty name and the legends were cleared above, so scenarios are
        ' identified only by axis labels.
        series.ChartType = DataVisualization.Charting.SeriesChartType.Bar
        series.ChartArea = "BarArea"
        series.IsValueShownAsLabel = True
        series.LabelFormat = "0.000" ' 設定標示的格式為 0.000


        ' 3. 將 DataGridView 的資料逐行加入資料點集合
        For row As Integer = 0 To Form6.DataGridView1.RowCount - 1

            Dim scenarioName As String = CStr(Form6.DataGridView1.Rows(row).Cells(0).Value) ' 取得情境名稱
            ' Unlike Button3, rows are not filtered here: a cell that CStr or CSng cannot convert
            ' throws, so every counted row must hold a name and a number.
            Dim value As Single = CSng(Form6.DataGridView1.Rows(row).Cells(11).Value) ' 取得評估指標值
            ' Math.Round works in Double and the result narrows back to Single, so 0.12345 becomes
            ' 0.123; LabelFormat then shows it as "0.123" and 0.1 as "0.100".
            value = Math.Round(value, 3) ' 將值四捨五入到小數點下三位
            series.Points.AddXY(scenarioName, value)

        Next
        Chart1.Series.Add(series)

    End Sub

    ''' <summary>
    ''' Draws five radar series, one per column from 6 to 10; each has one point per scenario, so
    ''' scenarios become the spokes and each column is a line around them.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' 4. 清除舊的圖表資料與設定
        Chart1.Series.Clear()
        Chart1.ChartAreas.Clear()
        Chart1.Legends.Clear() ' 加入這行清空之前的 Legend

        ' --- 雷達圖 ---
        '   1. 建立並設定 ChartArea
        Dim area As New ChartArea()
        ' The collection was just cleared, so ChartAreas(0) below is always this new area.
        Chart1.ChartAreas.Add(area)
        Chart1.ChartAreas(0).AxisX.LabelStyle.Font = New Font("微軟正黑體", 12, FontStyle.Bold) ' 設定 X 軸標籤字體
        Chart1.ChartAreas(0).AxisY.LabelStyle.Font = New Font("微軟正黑體", 12, FontStyle.Bold) ' 設定 Y 軸標籤字體

        Chart1.Palette = ChartColorPalette.BrightPastel

        '   3. （可選）設定 Legend
        Dim legend As New Legend()
        legend.Font = New Font("微軟正黑體", 12, FontStyle.Bold) ' 設定 Legend 字體
        ' The legend is the only place the five column titles appear, since they are the series
        ' names.
        Chart1.Legends.Add(legend)

        ' 2. 準備雷達圖的 Series
        '   1. 單一產品服務之平均循環次數_標準化
        Dim series As New Series("單一產品服務之平均循環次數_標準化")
        series.ChartType = DataVisualization.Charting.SeriesChartType.Radar

        Dim scenarioName As String
        For Row As Integer = 0 To Form6.DataGridView1.RowCount - 1

            ' Cell values are assigned from Object by implicit conversion, so a blank or
            ' non-numeric cell throws; the five loops differ only in column index and series name.
            scenarioName = Form6.DataGridView1.Rows(Row).Cells(0).Value
            Dim value2 As Single = Form6.DataGridView1.Rows(Row).Cells(6).Value
            value2 = Math.Round(value2, 3) ' 將值四捨五入到小數點下三位
            series.Points.AddXY(scenarioName, value2)

        Next
        ' "Line" draws the series as an outline rather than a filled shape, so overlapping series
        ' stay visible.
        series("RadarDrawingStyle") = "Line"
        series.BorderWidth = 2
        Chart1.Series.Add(series)


        '  2  單一產品服務之碳排_標準化
        Dim series2 As New Series("單一產品服務之碳排_標準化")
        series2.ChartType = DataVisualization.Charting.SeriesChartType.Radar

        For Row As Integer = 0 To Form6.DataGridView1.RowCount - 1

            scenarioName = Form6.DataGridView1.Rows(Row).Cells(0).Value
            Dim value2 As Single = Form6.DataGridView1.Rows(Row).Cells(7).Value
            value2 = Math.Round(value2, 3) ' 將值四捨五入到小數點下三位
            series2.Points.AddXY(scenarioName, value2)

        Next
        series2("RadarDrawingStyle") = "Line"
        series2.BorderWidth = 2
        Chart1.Series.Add(series2)

        ' 3  單一產品服務之成本_標準化
        Dim series3 As New Series("單一產品服務之成本_標準化")
        series3.ChartType = DataVisualization.Charting.SeriesChartType.Radar

        For Row As Integer = 0 To Form6.DataGridView1.RowCount - 1

            scenarioName = Form6.DataGridView1.Rows(Row).Cells(0).Value
            Dim value2 As Single = Form6.DataGridView1.Rows(Row).Cells(8).Value
            value2 = Math.Round(value2, 3) ' 將值四捨五入到小數點下三位
            series3.Points.AddXY(scenarioName, value2)

        Next
        series3("RadarDrawingStyle") = "Line"
        series3.BorderWidth = 2
        Chart1.Series.Add(series3)

        ' 4  單一產品服務之碳排/成本_標準化
        Dim series4 As New Series("單一產品服務之碳排/成本_標準化")
        series4.ChartType = DataVisualization.Charting.SeriesChartType.Radar

        For Row As Integer = 0 To Form6.DataGridView1.RowCount - 1

            scenarioName = Form6.DataGridView1.Rows(Row).Cells(0).Value
            Dim value2 As Single = Form6.DataGridView1.Rows(Row).Cells(9).Value
            value2 = Math.Round(value2, 3) ' 將值四捨五入到小數點下三位
            series4.Points.AddXY(scenarioName, value2)

        Next
        series4("RadarDrawingStyle") = "Line"
        series4.BorderWidth = 2
        Chart1.Series.Add(series4)

        '5.服務期間淨效益_標準化
        Dim series5 As New Series("服務期間淨效益_標準化")
        series5.ChartType = DataVisualization.Charting.SeriesChartType.Radar

        For Row As Integer = 0 To Form6.DataGridView1.RowCount - 1

            scenarioName = Form6.DataGridView1.Rows(Row).Cells(0).Value
            Dim value2 As Single = Form6.DataGridView1.Rows(Row).Cells(10).Value
            value2 = Math.Round(value2, 3) ' 將值四捨五入到小數點下三位
            series5.Points.AddXY(scenarioName, value2)

        Next
        series5("RadarDrawingStyle") = "Line"
        series5.BorderWidth = 2
        Chart1.Series.Add(series5)

    End Sub

    ''' <summary>
    ''' Adds one bar series per valid row, each with a single point, so the palette gives every
    ''' scenario its own colour and the legend pairs colour with name.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Chart1.Series.Clear()
        Chart1.ChartAreas.Clear()
        ' Button1 clears the legends, and only a legend shows the series names here.
        If Chart1.Legends.Count = 0 Then Chart1.Legends.Add(New Legend())
        Chart1.Palette = ChartColorPalette.BrightPastel

        ' 1. 建立並設定 ChartArea
        Dim area1 As New ChartArea("BarArea")

        area1.AxisX.Title = "情境"
        area1.AxisX.TitleFont = New Font("微軟正黑體", 12, FontStyle.Bold)
        area1.AxisY.Title = "綜合評估指標"
        area1.AxisY.TitleFont = New Font("微軟正黑體", 14, FontStyle.Bold)
        area1.AxisX.MajorGrid.LineColor = Color.LightGray
        area1.AxisY.MajorGrid.LineColor = Color.LightGray
        area1.AxisX.Interval = 0.5 ' 設定 X 軸主要刻度間隔為 0.5

        Chart1.ChartAreas.Add(area1)

        ' 2. 準備堆疊長條圖的軸資料 (彩色長條)
        For row As Integer = 0 To Form6.DataGridView1.RowCount - 1

            ' 確保不是新增列（通常是最後一行是空白的）
            If Not Form6.DataGridView1.Rows(row).IsNewRow Then
                ' Both cells are checked for Nothing and DBNull before use, so blank rows are
                ' skipped instead of throwing.
                Dim cellCategory = Form6.DataGridView1.Rows(row).Cells(0).Value
                Dim cellValue = Form6.DataGridView1.Rows(row).Cells(11).Value

                ' 再加上空值檢查（可選）
                If cellCategory IsNot Nothing AndAlso cellValue IsNot Nothing AndAlso
               Not IsDBNull(cellCategory) AndAlso Not IsDBNull(cellValue) Then

                    ' 驗證並轉換 DataType
                    Dim scenarioName As String = cellCategory.ToString()
                    Dim value As Single
                    ' TryParse reads the cell text with the current culture; a row whose value
                    ' fails to parse is skipped silently and gets no series.
                    If Single.TryParse(cellValue.ToString(), value) Then

                        value = Math.Round(value, 3) ' 將值四捨五入到小數點下三位
                        ' --- 彩色長條圖 ---

                        Dim series As New Series(scenarioName)
                        series.ChartType = DataVisualization.Charting.SeriesChartType.Bar
                        series.ChartArea = "BarArea"
                        series.IsValueShownAsLabel = True
                        series.LabelFormat = "0.000" ' 設定標示的格式為 0.000

                        ' 3. 將 DataGridView 的資料逐行加入資料點集合
                        series.Points.AddXY("", value)
                        ' 4. 將 Series 加入 Chart
                        Chart1.Series.Add(series) ' 加入長條圖的 Series
                    End If
                End If
            End If
        Next
        ' Every point has an empty X value, so axis labels and ticks would carry no information.
        ' Scenario names appear only as series names, in the legend.
        Chart1.ChartAreas("BarArea").AxisX.LabelStyle.Enabled = False
        Chart1.ChartAreas("BarArea").AxisX.MajorTickMark.Enabled = False

    End Sub

End Class
