' Runs a randomized inventory simulation for a product service over a chosen number of years and
' three risk levels, scores each scenario, shows the results in DataGridView1 and can save them to
' an Excel workbook. Button2_Click checks the five weights and rebuilds myTable with seventeen
' columns. It then calls calculate_30 once per year count and risk level. Each call runs 30
' randomized passes through mat_n, reduces them to one summary row and rebinds the grid. Inputs
' come from this form's text boxes and from text boxes on Form1 and Form2, so those must hold
' numeric text before a run.
Imports Excel = Microsoft.Office.Interop.Excel
Public Class Form6
    ''' <summary>
    ''' Column names for myTable: index 0 is the scenario label, 1 to 11 are numeric results and 12
    ''' to 16 are min-max range strings; Button2_Click fills them and calculate_30 uses them as keys
    ''' when it builds a row.
    ''' </summary>
    Dim m_str(16) As String
    ''' <summary>
    ''' Monthly simulation state indexed by year (0 to 5), month (0 to 11) and slot; slots 0 to 8
    ''' are used: 0 opening quantity or carried shortage, 1 demand, 2 stock left after demand, 3
    ''' lost, 4 scrapped, 5 returned, 6 recycled from the month before, 7 ending stock, 8 shortage
    ''' against the next month's demand. Each pass overwrites it.
    ''' </summary>
    Dim mat_n(5, 11, 11) As Integer
    ''' <summary>
    ''' Result table rebuilt by each Button2_Click, with one row added per calculate_30 call.
    ''' </summary>
    Dim myTable As New DataTable

    ''' <summary>
    ''' Copies the first twelve names of m_str into the first grid row, so the grid must already
    ''' have twelve columns and a row, as 設定GR makes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For i = 0 To 11
            DataGridView1(i, 0).Value = m_str(i)
        Next
    End Sub
    ''' <summary>
    ''' Builds a fixed 12 by 12 grid with headers m_str(0) to m_str(11), each 100 wide except the
    ''' last at 70; the rows are added before RowTemplate.Height changes, so those twelve rows keep
    ''' the earlier height.
    ''' </summary>
    Private Sub 設定GR()
        '啟用欄位
        Dim v As Integer = 100
        DataGridView1.Columns.Add("Column1", m_str(0))
        DataGridView1.Columns("Column1").Width = v
        DataGridView1.Columns.Add("Column2", m_str(1))
        DataGridView1.Columns("Column2").Width = v
        DataGridView1.Columns.Add("Column3", m_str(2))
        DataGridView1.Columns("Column3").Width = v
        DataGridView1.Columns.Add("Column4", m_str(3))
        DataGridView1.Columns("Column4").Width = v
        DataGridView1.Columns.Add("Column5", m_str(4))
        DataGridView1.Columns("Column5").Width = v
        DataGridView1.Columns.Add("Column6", m_str(5))
        DataGridView1.Columns("Column6").Width = v
        DataGridView1.Columns.Add("Column7", m_str(6))
        DataGridView1.Columns("Column7").Width = v
        DataGridView1.Columns.Add("Column8", m_str(7))
        DataGridView1.Columns("Column8").Width = v
        DataGridView1.Columns.Add("Column9", m_str(8))
        DataGridView1.Columns("Column9").Width = v
        DataGridView1.Columns.Add("Column10", m_str(9))
        DataGridView1.Columns("Column10").Width = v
        DataGridView1.Columns.Add("Column11", m_str(10))
        DataGridView1.Columns("Column11").Width = v
        DataGridView1.Columns.Add("Column12", m_str(11))
        DataGridView1.Columns("Column12").Width = 70
        For i = 1 To 12
            DataGridView1.Rows.Add()
        Next
        DataGridView1.RowTemplate.Height = 100
        DataGridView1.AllowUserToAddRows = False
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim num As Single = 0
        Dim i As Integer

        ' CSng throws on empty or non-numeric text; a sum other than exactly 1 only shows a
        ' message, and the run still continues with those weights.
        num = CSng(TextBox8.Text) + CSng(TextBox9.Text) + CSng(TextBox10.Text) + CSng(TextBox11.Text) + CSng(TextBox1.Text)
        If num <> 1 Then
            MessageBox.Show("權重設定有誤")
        End If

        '==============資料庫===================
        myTable = New DataTable
        ' The grid is detached while myTable is rebuilt; calculate_30 binds it again after each
        ' new row.
        DataGridView1.DataSource = Nothing
        DataGridView1.AllowUserToAddRows = False
        ' Column 0 holds text, 1 to 11 hold Single and 12 to 16 hold text; the renaming loop below
        ' then sets the final names from m_str by position.
        myTable.Columns.Add(m_str(0), GetType(String))
        For i = 1 To 11
            myTable.Columns.Add(m_str(i), GetType(Single))
        Next
        For i = 12 To 16
            myTable.Columns.Add(m_str(i), GetType(String))
        Next
        m_str(0) = "情境(年_風險)"
        m_str(1) = "單一產品服務之平均循環次數"
        m_str(2) = "單一產品服務之碳排"
        m_str(3) = "單一產品服務之成本"
        m_str(4) = "單一產品服務之碳排/成本"
        m_str(5) = "服務期間淨效益"
        m_str(6) = "單一產品服務之平均循環次數_標準化"
        m_str(7) = "單一產品服務之碳排_標準化"
        m_str(8) = "單一產品服務之成本_標準化"
        m_str(9) = "單一產品服務之碳排/成本_標準化"
        m_str(10) = "服務期間淨效益_標準化"
        m_str(11) = "綜合評估指標"
        '範圍
        m_str(12) = "Avg_Cycles_norm_range"
        m_str(13) = "Carbon_Service_norm_range"
        m_str(14) = "Cost_Service_norm_range"
        m_str(15) = "CO2_Cost_Ratio_norm_range"
        m_str(16) = "Net_Benefit_norm_range"
        Dim column As DataColumn
        For index = 0 To myTable.Columns.Count - 1
            column = myTable.Columns(index)
            column.ColumnName = m_str(index) ' 使用您想要的欄位名稱
        Next
        '==============資料庫===================
        For y = 1 To CInt(ComboBox1.SelectedItem)
            ' Every year count from 1 to the chosen value runs with risk 0, 1 and 2, so choosing 4
            ' adds 12 rows in the order 1_低, 1_中, 1_高, 2_低 and so on.
            For risk = 0 To 2 '風險分為低、中、高三種
                '單次計算
                calculate_30(y, risk)
            Next
        Next
        '設定數字小數點
        For i = 0 To DataGridView1.ColumnCount - 1
            ' Formats are set after the last calculate_30 call has bound myTable, because the
            ' grid's columns come from that binding.
            DataGridView1.Columns(i).DefaultCellStyle.Format = "F2"
        Next
    End Sub
    ''' <summary>
    ''' Runs 30 passes (0 to total) for one scenario: each pass draws rates and random demand,
    ''' simulates every month of year years in mat_n and stores four metrics in cycles; the 30
    ''' results are then averaged, min-max normalized and weighted into one row of myTable.
    ''' </summary>
    Private Sub calculate_30(year As Integer, risk As Integer)
        ' Static keeps one Random across all calls, so passes and scenarios draw different values
        ' instead of reseeding each call.
        Static r As New Random
        ' 72 slots hold 12 demands per year for up to 6 years, matching mat_n's first dimension; a
        ' year above 6 runs past both arrays.
        Dim ran_std_number(71) As Integer
        Dim total As Integer = 29
        ' Per pass: 0 average cycles, 1 emission per unit of demand, 2 the Form2.TextBox16 value
        ' scaled by cycles1/cycles2, 3 net benefit.
        Dim cycles(total, 3) As Single '30年每年有4筆資料
        Dim str_year As String
        Dim num_integer As Integer
        For y = 0 To total
            '隨機產生風險
            Dim rate_min As Single '最小值
            Dim rate_max As Single '最大值
            Dim return_rate As Single '概率

            '計算之前先確認風險
            Dim loss_risk As Single
            Dim scrap_risk As Single
            ' Each rate is uniform between rate_min and rate_max; risk 1 with NextDouble 0.5 gives
            ' loss_risk 0.035, scrap_risk 0.02 and return_rate 0.9. Higher risk raises loss and
            ' scrap and lowers the return rate.
            Select Case risk
                Case 0
                    rate_min = 0.005
                    rate_max = 0.02
                    loss_risk = rate_min + (rate_max - rate_min) * r.NextDouble()

                    rate_min = 0.005
                    rate_max = 0.01
                    scrap_risk = rate_min + (rate_max - rate_min) * r.NextDouble()

                    rate_min = 0.95
                    rate_max = 0.99
                    return_rate = rate_min + (rate_max - rate_min) * r.NextDouble()
                    ' The label depends only on year and risk, so every pass writes the same text.
                    str_year = year & "_低"
                Case 1
                    rate_min = 0.02
                    rate_max = 0.05
                    loss_risk = rate_min + (rate_max - rate_min) * r.NextDouble()

                    rate_min = 0.01
                    rate_max = 0.03
                    scrap_risk = rate_min + (rate_max - rate_min) * r.NextDouble()

                    rate_min = 0.85
                    rate_max = 0.95
                    return_rate = rate_min + (rate_max - rate_min) * r.NextDouble()
                    str_year = year & "_中"
                Case 2
                    rate_min = 0.05
                    rate_max = 0.1
                    loss_risk = rate_min + (rate_max - rate_min) * r.NextDouble()

                    rate_min = 0.03
                    rate_max = 0.08
                    scrap_risk = rate_min + (rate_max - rate_min) * r.NextDouble()

                    rate_min = 0.8
                    rate_max = 0.85
                    return_rate = rate_min + (rate_max - rate_min) * r.NextDouble()
                    str_year = year & "_高"
            End Select

            '產生(初始值 n=11)
            For i = 0 To 12 * year - 1
                ' The upper bound of Next is exclusive, so each monthly demand is 201 to 10000.
                ran_std_number(i) = r.Next(201, 10001)
            Next
            For y1 = 0 To year - 1
                For m = 0 To 11
                    ' Demands go into slot 1 in year-major order, month m of year y1 taking
                    ' element m + 12*y1.
                    mat_n(y1, m, 1) = ran_std_number(m + y1 * 12)
                Next
            Next
            '每年12個月寫入資料
            For y2 = 0 To year - 1
                For m2 = 0 To 11
                    Dim month_count As Integer
                    month_count = y2 * 12 + m2
                    ' The first month starts from the stock typed in Form1.TextBox1. Stock 5000,
                    ' demand 3000, loss_risk 0.03, scrap_risk 0.02 and return_rate 0.9 give slot 2
                    ' = 2000, slot 3 = 90, slot 4 = 60, slot 5 = 3000 - 81 = 2919 and slot 7 =
                    ' 2000 + 2700 - 90 - 60 = 4550; a next demand of 5000 leaves a shortage of
                    ' 450.
                    If month_count = 0 Then
                        '第一年第一個月--------------------------------------
                        mat_n(0, 0, 0) = Form1.TextBox1.Text '期初存貨
                        mat_n(0, 0, 2) = CInt(Form1.TextBox1.Text) - mat_n(0, 0, 1) '損失
                        mat_n(0, 0, 3) = Math.Round(mat_n(0, 0, 1) * loss_risk) '物資流失=損失的物資*商品流失比率
                        mat_n(0, 0, 4) = Math.Round(mat_n(0, 0, 1) * scrap_risk) '物資報廢=損失的物資*物資報廢比率
                        ' num_integer is an Integer, so the Single result is already rounded on
                        ' assignment before Math.Round runs.
                        num_integer = mat_n(0, 0, 1) - mat_n(0, 0, 3) * return_rate
                        mat_n(0, 0, 5) = (Math.Round(num_integer)) '收回的商品=損失的物資*商品流失比率(商品流失後，回收的商品)
                        mat_n(0, 0, 7) = Math.Round(mat_n(0, 0, 2) + mat_n(0, 0, 1) * return_rate - mat_n(0, 0, 3) - mat_n(0, 0, 4)) '期末庫存=期初庫存 + 接收的物資 + 流失的物資
                        num_integer = mat_n(0, 1, 1) - mat_n(0, 0, 7) '(m=1)缺貨=下月需求-當月收回品資
                        If num_integer > 0 Then '因為如果都沒有不足，則將兩個值改為0
                            mat_n(0, 0, 8) = Math.Round(num_integer)  '缺貨
                        Else
                            mat_n(0, 0, 8) = 0  '缺貨
                        End If
                    ElseIf month_count Mod 12 = 0 And month_count <> 0 Then '每一年的1月，將未解雇加到期初庫存
                        '第二年以後一月--------------------------------------
                        mat_n(y2, 0, 0) = 0 '因為加回來，故歸0

                        '確認最終庫存與當月需求，以及先進先出原則
                        If mat_n(y2 - 1, 11, 7) + mat_n(y2, 0, 0) > mat_n(y2, 0, 1) Then
                            num_integer = mat_n(y2 - 1, 11, 7) - mat_n(y2, 0, 1) + mat_n(y2, 0, 0)   '損失當月最後庫存-當月需求+前月未收回數量
                        Else
                            num_integer = 0
                        End If
                        mat_n(y2, 0, 2) = (num_integer) '前期庫存有剩餘
                        mat_n(y2, 0, 3) = (Math.Round(mat_n(y2, 0, 1) * loss_risk)) '物資流失=損失的物資*商品流失比率
                        mat_n(y2, 0, 4) = (Math.Round(mat_n(y2, 0, 1) * scrap_risk)) '物資報廢=損失的物資*物資報廢比率
                        num_integer = mat_n(y2, 0, 1) - mat_n(y2, 0, 3) * return_rate
                        mat_n(y2, 0, 5) = Math.Round(num_integer) '收回的商品=損失的物資*商品流失比率(商品流失後，回收的商品)
                        '計算回收產品
                        num_integer = (mat_n(y2 - 1, 11, 1) - mat_n(y2 - 1, 11, 5)) * return_rate
                        ' Slot 6 recycles return_rate of what last December demanded but did not
                        ' return: (3000 - 2919) * 0.9 = 72.9, stored as 73.
                        mat_n(y2, 0, 6) = (Math.Round(num_integer)) '計算回收產品
                        '計算期末庫存
                        mat_n(y2, 0, 7) = Math.Round(mat_n(y2, 0, 2) + mat_n(y2, 0, 1) * return_rate - mat_n(y2, 0, 3) - mat_n(y2, 0, 4) + mat_n(y2, 0, 6)) '期末庫存=期初庫存 + 接收的物資 + 流失的物資
                        ' The shortage looks ahead to February's demand, which is already filled
                        ' because all demands are drawn before the month loop.
                        num_integer = mat_n(y2, 1, 1) - mat_n(y2, 0, 7) '(m=1)缺貨=下月需求-當月收回品資
                        If num_integer > 0 Then '因為如果都沒有不足，則將兩個值改為0
                            mat_n(y2, 0, 8) = Math.Round(num_integer)  '缺貨
                        Else
                            mat_n(y2, 0, 8) = 0  '缺貨
                        End If
                    Else '第2-12月
                        '確認最終庫存與當月需求
                        mat_n(y2, m2, 0) = mat_n(y2, m2 - 1, 8)
                        ' Months 2 to 12 take the previous month's shortage as their opening
                        ' quantity, so slot 8 must be set before the next month runs.
                        If mat_n(y2, m2 - 1, 7) > mat_n(y2, m2, 1) Then
                            num_integer = mat_n(y2, m2 - 1, 7) - mat_n(y2, m2, 1)   '前期庫存有剩餘-當月需求剩下的量
                        Else
                            num_integer = 0
                        End If
                        mat_n(y2, m2, 2) = (num_integer) '前期庫存有剩餘
                        mat_n(y2, m2, 3) = Math.Round(mat_n(y2, m2, 1) * loss_risk) '物資流失=損失的物資*商品流失比率
                        mat_n(y2, m2, 4) = Math.Round(mat_n(y2, m2, 1) * scrap_risk) '物資報廢=損失的物資*物資報廢比率
                        num_integer = mat_n(y2, m2, 1) - mat_n(y2, m2, 3) * return_rate
                        mat_n(y2, m2, 5) = Math.Round(num_integer) '收回的商品=損失的物資*商品流失比率(商品流失後，回收的商品)
                        '計算回收產品(未先進先出)
                        num_integer = (mat_n(y2, m2 - 1, 1) - mat_n(y2, m2 - 1, 5)) * return_rate
                        ' Recycling here uses the previous month of the same year; the previous
                        ' December is handled in the January branch.
                        mat_n(y2, m2, 6) = Math.Round(num_integer) '計算回收產品
                        '計算庫存的商品(先進先出的實際計算)
                        '(((1)-(10))(4)+101(2)-(4)-(5))
                        num_integer = (mat_n(y2, m2, 2) + mat_n(y2, m2, 1) * return_rate - mat_n(y2, m2, 3) - mat_n(y2, m2, 4)) + mat_n(y2, m2, 6)
                        ' Ending stock is leftover plus the returned share of demand, minus lost
                        ' and scrapped, plus recycled, the same shape as in January.
                        mat_n(y2, m2, 7) = Math.Round(num_integer) '期末庫存=期初庫存 + 接收的物資 + 流失的物資
                        ' December's shortage needs next year's January demand, so it is set in
                        ' the block below instead.
                        If m2 < 11 Then '因為第12個月只需要算歷史，故結束
                            If mat_n(y2, m2 + 1, 1) > mat_n(y2, m2, 7) Then '缺貨=下月需求-當月收回品資
                                num_integer = mat_n(y2, m2 + 1, 1) - mat_n(y2, m2, 7)
                                mat_n(y2, m2, 8) = Math.Round(num_integer)  '缺貨
                            Else
                                mat_n(y2, m2, 8) = 0  '缺貨
                            End If
                        End If
                    End If
                    ' Before the last year, December's shortage is how far January's demand
                    ' exceeds December's ending stock; the last year has no next January, so
                    ' December's shortage is 0, and that 0 is written on each month of the last
                    ' year while touching only December's slot 8.
                    If y2 <> year - 1 Then '第2~11月，為12月折價待售損失+下年度積壓庫存待售的量
                        '==========================================第一年一月以後，每年1月修正一次(初始庫存增加，將庫存減少或歸0)==============================
                        If (month_count + 1) Mod 12 = 0 Then

                            If mat_n(y2 + 1, 0, 1) > mat_n(y2, 11, 7) Then ''(i+1)0t-12期知存貨(列下年度同一批貨:睨決二陣)
                                num_integer = mat_n(y2 + 1, 0, 1) - mat_n(y2, 11, 7)
                                mat_n(y2, 11, 8) = Math.Round(num_integer)  '列下年度同一批貨:睨決二陣
                            Else
                                mat_n(y2, 11, 8) = 0  '缺貨歸0
                            End If
                        End If
                        '===================================================================================================================
                    Else
                        mat_n(y2, 11, 8) = 0
                    End If
                Next
            Next

            '1.計算該服務一段時間的平均循環平均次數
            Dim num1 As Double
            ' The initializers start each pass of the For y loop from 0, so each pass covers its own
            ' months only. The same holds for carbon_cycles and carbon_cycles_cost below.
            Dim cycles1 As Long = 0, cycles2 As Long = 0

            ' cycles1 adds slot 0 over all months (the starting stock plus each carried shortage)
            ' and cycles2 adds all demand.
            For y2 = 1 To year
                For m2 = 1 To 12 '1個月
                    '12個月的平均循環次數
                    '易循環次數：每月初庫存為每年的計算
                    cycles1 = mat_n(y2 - 1, m2 - 1, 0) + cycles1
                    cycles2 = mat_n(y2 - 1, m2 - 1, 1) + cycles2
                Next
            Next
            ' Average cycles is total demand over that supplied quantity: 5000 of stock plus 1000
            ' of shortages against 60000 of demand gives 10. The / operator on Long values yields
            ' a Double, so a cycles1 of 0 gives Infinity rather than an error.
            num1 = cycles2 / cycles1
            cycles(y, 0) = Math.Round(num1, 3)


            '2.計算該服務總服務期間內的平均碳排
            '剩下未解雇的庫存，將在下一期繼續銷售
            Dim carbon_cycles As Long = 0
            Dim carbon_cycles_cost As Long = 0

            ' carbon_cycles sums scrapped units (slot 4) and carbon_cycles_cost sums returned
            ' units (slot 5).
            For y2 = 1 To year
                For m2 = 1 To 12 '1個月
                    '12個月的平均排碳量-改為應該用碳排數，因為只有12個月需要銷貨(所以所有的其他數據，都僅在12個月有售貨)
                    '期末庫存
                    carbon_cycles = mat_n(y2 - 1, m2 - 1, 4) + carbon_cycles
                    carbon_cycles_cost = mat_n(y2 - 1, m2 - 1, 5) + carbon_cycles_cost
                Next
            Next
            '庫存的排碳量
            num1 = CInt(Form2.TextBox14.Text) * cycles1 + CInt(Form2.TextBox12.Text) * carbon_cycles_cost + CInt(Form2.TextBox13.Text) * carbon_cycles

            ' The Form2 factors in TextBox14, TextBox12 and TextBox13 weight supplied, returned
            ' and scrapped units; dividing by total demand gives the value per unit of demand.
            num1 = Math.Round(num1 / cycles2, 3)
            cycles(y, 1) = num1

            '========================================================================================================================================

            num1 = CSng(Form2.TextBox16.Text) '單一產品服務之碳排
            ' Scaling by cycles1/cycles2, the inverse of average cycles, spreads the
            ' single-product value over each use: 10 cycles turns 50 into 5.
            num1 = num1 * cycles1 / cycles2 '基於同價格計算每年關身的碳排
            cycles(y, 2) = Math.Round(num1, 3)

            '3.計算該服務總服務期間內的總成本
            '首先我們決定未解雇的(最後的庫存)與解雇的(銷貨)售貨金額
            '未解雇的售貨金額
            '已解雇的售貨金額
            '客戶已付費的，此存貨會消耗一比例的碳排費用，以解雇的量排放
            '剩下未解雇的庫存，將在下一期繼續銷售
            num1 = cycles2 * CInt(Form2.TextBox15.Text) - CInt(Form2.TextBox12.Text) * carbon_cycles_cost - CInt(Form2.TextBox13.Text) * carbon_cycles
            ' Net benefit is demand times the Form2.TextBox15 price minus the same returned and
            ' scrapped charges used above; it is later shown in millions.
            cycles(y, 3) = Math.Round(num1, 3)
        Next

        '最佳化(資料庫)
        '總計
        Dim max As Single
        Dim min As Single
        Dim range_cycles As String
        Dim range_carbon As String
        Dim range_cost As String
        Dim range_ratio As String

        ' Holds each pass's cycles(,2)/cycles(,1) so the ratio can be normalized per pass.
        Dim ratio_norm(total) As Single

        '=======================1._標準化與平均(前面未解雇的備品，可以(降低)資料庫數值)=======================
        Dim sum_cycles As Single = 0
        Dim sum_carbon As Single = 0
        Dim sum_cost As Single = 0
        Dim sum_ratio As Single = 0
        Dim sum_pure As Double = 0
        Dim sum_cycles_norm As Single
        Dim sum_carbon_norm As Single
        Dim sum_cost_norm As Single
        Dim sum_ratio_norm As Single
        Dim sum_pure_norm As Single
        ' sum_cost collects column 1 and sum_carbon column 2; they are stored under m_str(3) and
        ' m_str(2).
        For i = 0 To total
            sum_cycles = cycles(i, 0) + sum_cycles
            sum_cost = cycles(i, 1) + sum_cost
            sum_carbon = cycles(i, 2) + sum_carbon
            ' ratio_norm(i) holds pass i's own ratio. The final sum_ratio is the total of cycles(,2)
            ' over the total of cycles(,1), and it is not divided by 30 below.
            sum_ratio = sum_carbon / sum_cost
            ratio_norm(i) = cycles(i, 2) / cycles(i, 1)
            sum_pure = cycles(i, 3) / 1000000 + sum_pure
        Next
        ' Means over the 30 passes; sum_pure is in millions because each term was divided by
        ' 1000000.
        sum_cycles = sum_cycles / 30
        sum_carbon = sum_carbon / 30
        sum_cost = sum_cost / 30
        sum_pure = sum_pure / 30

        '額外提供總計
        Dim values(total) As Double
        For i = 0 To total
            values(i) = cycles(i, 0)
        Next
        max = values.Max
        min = values.Min
        ' Range strings keep full precision for cycles, carbon and cost; only the ratio and net
        ' benefit ranges are rounded.
        range_cycles = min & "~" & max
        ' Higher average cycles scores higher: (v - min)/(max - min) turns values 2, 4 and 6 into
        ' 0, 0.5 and 1, averaging 0.5. If all 30 values are equal the divisor is 0 and the mean
        ' becomes NaN.
        For i = 0 To total
            sum_cycles_norm = (values(i) - min) / (max - min) + sum_cycles_norm
        Next
        sum_cycles_norm = sum_cycles_norm / 30
        '============================================================================================
        For i = 0 To total
            values(i) = cycles(i, 2)
        Next
        max = values.Max
        min = values.Min
        range_carbon = min & "~" & max
        ' Carbon, cost and ratio are reversed as (max - v)/(max - min), so the lowest value scores
        ' 1.
        For i = 0 To total
            sum_carbon_norm = (max - values(i)) / (max - min) + sum_carbon_norm
        Next
        sum_carbon_norm = sum_carbon_norm / 30
        '============================================================================================
        For i = 0 To total
            values(i) = cycles(i, 1)
        Next
        max = values.Max
        min = values.Min
        range_cost = min & "~" & max
        For i = 0 To total
            sum_cost_norm = (max - values(i)) / (max - min) + sum_cost_norm
        Next
        sum_cost_norm = sum_cost_norm / 30
        '============================================================================================
        '將數值放到利潤最大化的範圍
        For i = 0 To total
            values(i) = ratio_norm(i)
        Next
        max = values.Max
        min = values.Min
        For i = 0 To total
            sum_ratio_norm = (max - values(i)) / (max - min) + sum_ratio_norm
        Next
        sum_ratio_norm = sum_ratio_norm / 30
        ' Rounding comes after normalization, so it affects only the displayed range.
        max = Math.Round(max, 3)
        min = Math.Round(min, 3)
        range_ratio = min & "~" & max

        '額外處理
        For i = 0 To total
            values(i) = cycles(i, 3)
        Next
        ' Net benefit is normalized on raw values; only afterwards are max and min converted to
        ' millions for the range text, which uses a hyphen instead of a tilde.
        max = values.Max
        min = values.Min
        For i = 0 To total
            sum_pure_norm = (values(i) - min) / (max - min) + sum_pure_norm
        Next
        sum_pure_norm = sum_pure_norm / 30
        max = max / 1000000
        min = min / 1000000
        max = Math.Round(max, 3)
        min = Math.Round(min, 3)
        Dim range_pure As String = min & "-" & max


        '最後計算
        Dim composite_index As Single

        ' Weights are read again by implicit conversion; with weights summing to 1 and each
        ' normalized mean in 0 to 1, the index also lies in 0 to 1, so all means at 0.5 give 0.5.
        Dim weight_cycles As Single = TextBox8.Text
        Dim weight_carbon As Single = TextBox9.Text
        Dim weight_cost As Single = TextBox10.Text
        Dim weight_ratio As Single = TextBox11.Text
        Dim weight_pure As Single = TextBox1.Text

        composite_index = sum_cycles_norm * weight_cycles + sum_carbon_norm * weight_carbon + sum_cost_norm * weight_cost + sum_ratio_norm * weight_ratio + sum_pure_norm * weight_pure
        ' The index is computed from the unrounded means; convert then rounds each stored figure
        ' to three decimals in place.
        convert(sum_cycles)
        convert(sum_carbon)
        convert(sum_cost)
        convert(sum_ratio)
        convert(sum_pure)

        convert(sum_cycles_norm)
        convert(sum_carbon_norm)
        convert(sum_cost_norm)
        convert(sum_ratio_norm)
        convert(sum_pure_norm)
        convert(composite_index)

        Dim newRow As DataRow = myTable.NewRow
        ' str_year comes from the last pass, and every pass sets the same text.
        newRow(m_str(0)) = str_year
        newRow(m_str(1)) = sum_cycles
        newRow(m_str(2)) = sum_carbon
        newRow(m_str(3)) = sum_cost
        newRow(m_str(4)) = sum_ratio
        newRow(m_str(5)) = sum_pure
        newRow(m_str(6)) = sum_cycles_norm
        newRow(m_str(7)) = sum_carbon_norm
        newRow(m_str(8)) = sum_cost_norm
        newRow(m_str(9)) = sum_ratio_norm
        newRow(m_str(10)) = sum_pure_norm
        newRow(m_str(11)) = composite_index
        '範圍
        newRow(m_str(12)) = range_cycles
        newRow(m_str(13)) = range_carbon
        newRow(m_str(14)) = range_cost
        newRow(m_str(15)) = range_ratio
        newRow(m_str(16)) = range_pure

        myTable.Rows.Add(newRow)
        ' Rebinding after each row keeps the grid showing the growing table.
        DataGridView1.DataSource = myTable
    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Rounds the variable passed ByRef to three decimals in place.
    ''' </summary>
    Private Sub convert(ByRef myp As Single)
        myp = Math.Round(myp, 3)
    End Sub
    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Exports the grid: header texts go in row 1 and each grid row follows from row 2, cell by
        ' cell; the workbook is then saved as 資料2.xlsx in the program's base folder and Excel is
        ' closed.
        Try
            ' 创建 Excel 应用程序对象
            Dim excelApp As New Excel.Application()
            Dim excelWorkbook As Excel.Workbook = excelApp.Workbooks.Add()
            ' 添加两个新的工作表
            For i As Integer = 0 To 1
                excelWorkbook.Sheets.Add()
            Next
            ' 将第一个工作表的名称设置为 "simulation"
            excelWorkbook.Sheets(1).name = "simulation"
            '模擬
            Dim excelSheet As Excel.Worksheet = DirectCast(excelWorkbook.Sheets(1), Excel.Worksheet)

            ' 将表头写入 Excel
            For i As Integer = 0 To DataGridView1.Columns.Count - 1
                excelSheet.Cells(1, i + 1) = DataGridView1.Columns(i).HeaderText
            Next

            ' 将数据写入 Excel
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                For j As Integer = 0 To DataGridView1.Columns.Count - 1

                    ' Excel cells are 1-based, so grid row i lands on sheet row i + 2, below the
                    ' header.
                    excelSheet.Cells(i + 2, j + 1) = DataGridView1.Rows(i).Cells(j).Value
                Next
            Next

            ' 保存文件
            excelWorkbook.SaveAs(AppDomain.CurrentDomain.BaseDirectory & "資料2.xlsx")

            ' 关闭 Excel 应用程序
            excelWorkbook.Close()
            excelApp.Quit()

            MessageBox.Show("資料已儲存到 Excel 檔案！")


        Catch ex As Exception
            ' A failure at any step, including the save, is shown with its message; the grid is
            ' made visible afterwards in both cases.
            MessageBox.Show("儲存 Excel 檔案時發生錯誤：" & ex.Message)
        End Try
        DataGridView1.Visible = True
    End Sub

    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Items are the strings 1 to year_max; Button2_Click turns the selection back into a year
        ' count with CInt, and counts above 6 exceed mat_n.
        For i = 1 To year_max
            ComboBox1.Items.Add(CStr(i))
        Next
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Opens Form5's default instance without closing this form.
        Form5.Show()
    End Sub
End Class
