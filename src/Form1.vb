' A Windows Forms spectrum display drives a sweep device over SerialPort1 and plots the result.
' The user sets center, start or stop frequency, display unit, top level and range in text boxes.
' On Start, the form sends level, start, stop and step commands, then reads two bytes per
' frequency point and adds a dBm point to Chart1. Frequencies are held in Hz in shared fields
' (start_f, stop_f, center_f) and divided by unit_f only for the text boxes and the X axis, so
' each handler that changes them then calls f_disp and x_axi_set. Stop works through the stop_on
' flag, which the sweep loop polls; chart clicks place two markers, and Button8 writes the trace
' to CSV.
Imports System.Threading

Public Class Form1

    'グローバル領域
    Dim disp_hi_level As Double = 0
    Dim disp_renji As Double = 80
    Dim ref_level As Double = 0
    ''' <summary>
    ''' center_f, start_f and stop_f are all in Hz, whatever unit is chosen for display; center_f is
    ''' kept halfway between start_f and stop_f.
    ''' </summary>
    Dim center_f As Integer = 80000000
    Dim start_f As Integer = 0
    Dim stop_f As Integer = 160000000
    ''' <summary>
    ''' Divisor from Hz to the display unit: 1, 1000 or 1000000, set by RadioButton1 to 3.
    ''' </summary>
    Dim unit_f As Integer = 1000000
    Dim sweep_time As Integer = 8
    ''' <summary>
    ''' Sweep step in display units, taken from NumericUpDown1; data_recv multiplies it by unit_f to
    ''' get the step in Hz.
    ''' </summary>
    Dim sweep_step As Integer = 1
    Dim sweep_step_max As Integer = 10
    Dim sweep_step_f As Integer
    Dim sweep_step_cnt As Integer = 0
    Dim dds_out_f As Integer = 0
    Dim recv_cnt As Integer = 0
    ''' <summary>
    ''' Hit-test results for marker 1 (Rs) and marker 2 (Re); the _save copies keep the previously
    ''' marked point so its marker can be cleared on the next click.
    ''' </summary>
    Dim Rs As New DataVisualization.Charting.HitTestResult
    Dim Re As New DataVisualization.Charting.HitTestResult
    Dim Rs_save As New DataVisualization.Charting.HitTestResult
    Dim Re_save As New DataVisualization.Charting.HitTestResult
    Dim cal_on As Integer = 0
    Dim cal_dta() As Double
    Dim cal_dtb() As Double
    Dim cal_cnt As Integer = 0
    Dim nor_on As Integer = 0
    Dim nor_cnt As Integer = 0
    Dim zero_on As Integer = 0
    Dim zero_time_max As Integer = 0
    Dim zero_time_step As Double = 0
    Dim zero_time As Integer = 9

    ''' <summary>
    ''' Set to 1 by Button7 or by a receive timeout to end the sweep; Button6 resets it to 0 before
    ''' each start.
    ''' </summary>
    Dim stop_on As Integer = 0

    ''' <summary>
    ''' Example: center_f = 80000000 with unit_f = 1000000 shows 80.
    ''' </summary>
    Sub f_disp()
        '周波数表示
        TextBox2.Text = CStr(center_f / unit_f)
        TextBox3.Text = CStr(start_f / unit_f)
        TextBox4.Text = CStr(stop_f / unit_f)
    End Sub

    ''' <summary>
    ''' Runs both on the button click and when TextBox12 loses focus. On non-numeric input the box
    ''' reverts, but the Y axis is still reapplied with the kept value.
    ''' </summary>
    Private Sub Button5_Click_1(sender As Object, e As EventArgs) Handles Button5.Click, TextBox12.Leave
        'レファレンス設定
        Try
            disp_hi_level = CDbl(Me.TextBox12.Text)
        Catch ex As Exception
            MsgBox("数値を入れてください")
            TextBox12.Text = CStr(disp_hi_level)
        End Try
        'VBAではAxisY.Maximumはデータ値のレンジ上限  VBAはSetting.SpecトレースのMlvl
        Chart1.ChartAreas(0).AxisY.Minimum = disp_hi_level - disp_renji
        Chart1.ChartAreas(0).AxisY.Maximum = disp_hi_level
    End Sub

    ''' <summary>
    ''' Like Button5, this runs on click and when TextBox15 loses focus, and reapplies the Y axis
    ''' even after invalid input.
    ''' </summary>
    Private Sub Button10_Click_1(sender As Object, e As EventArgs) Handles Button10.Click, TextBox15.Leave
        'レンジ設定
        Try
            disp_renji = CDbl(Me.TextBox15.Text)
            ' The range is kept positive and at most 80, so the Y minimum is always below the
            ' maximum. A range of 0 is refused and set back to 80.
            disp_renji = Math.Abs(disp_renji)
            If disp_renji = 0 Then
                MsgBox("レンジは0より大きくしてください")
                disp_renji = 80
                TextBox15.Text = CStr(80)
            End If
            If disp_renji > 80 Then
                MsgBox("最大レンジは80dBmです。")
                disp_renji = 80
                TextBox15.Text = CStr(80)
            End If
        Catch ex As Exception
            MsgBox("数値を入れてください")
            TextBox15.Text = CStr(disp_renji)
        End Try
        'VBAではAxisY.Maximumはデータ値のレンジ上限  VBAはSetting.SpecトレースのMlvl
        Chart1.ChartAreas(0).AxisY.Minimum = disp_hi_level - disp_renji
        Chart1.ChartAreas(0).AxisY.Maximum = disp_hi_level
    End Sub
    ''' <summary>
    ''' Only stores ref_level; it does not change the chart axes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, TextBox1.Leave
        'レファレンスレベル設定　校正値としてメモリ　管理上意味があるのか？
        Try
            ref_level = CDbl(Me.TextBox1.Text)
        Catch ex As Exception
            MsgBox("数値を入れてください")
            TextBox1.Text = CStr(ref_level)
        End Try
    End Sub
    ''' <summary>
    ''' Moves the span to a new center and keeps its width. Example: start 0 and stop 160 MHz give a
    ''' half-width of 80 MHz, so a new center of 100 MHz gives start 20 and stop 180 MHz.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click, TextBox2.Leave
        'センター周波数設定
        Dim chart_width As Double

        Try
            ' center_f is Integer, so the Double product is converted on assignment; a value
            ' beyond Integer range fails into the Catch like non-numeric text. Unlike Button3 and
            ' Button4, the Catch does not exit, so the span is recomputed from the old center.
            center_f = CDbl(Me.TextBox2.Text) * unit_f
        Catch ex As Exception
            MsgBox("数値を入れてください")
            TextBox2.Text = CStr(center_f / unit_f)
        End Try
        ' Half of the current span in Hz.
        chart_width = (stop_f - start_f) / 2      'チャートの横幅
        ' A center that would put start below 0 Hz or stop beyond Integer range is refused, and the
        ' previous center is kept.
        If center_f < chart_width Or center_f + chart_width > Integer.MaxValue Then
            MsgBox("周波数が範囲外です。")
            ' start_f plus the half-width equals the old center, so the previous span is restored.
            center_f = start_f + chart_width
        End If
        start_f = center_f - chart_width
        stop_f = center_f + chart_width
        f_disp()
        x_axi_set()             'チャートX軸のミニマム、マキシマムを設定
        cal_cnt = 0
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click, TextBox3.Leave
        'スタート周波数設定
        Dim tmp_start_f As Double

        Try
            ' The value is narrowed to Integer here, so a value beyond Integer range is handled like
            ' non-numeric input. It is held in tmp_start_f until it has been checked against stop_f.
            tmp_start_f = CInt(CDbl(Me.TextBox3.Text) * unit_f)
        Catch ex As Exception
            MsgBox("数値を入れてください")
            TextBox3.Text = CStr(start_f / unit_f)
            Exit Sub
        End Try
        ' start_f must stay strictly below stop_f. An equal value is also refused, and so is a value
        ' below 0 Hz.
        If tmp_start_f >= stop_f Then
            MsgBox("ストップ周波数より小さくしてください")
            TextBox3.Text = CStr(start_f / unit_f)
            Exit Sub
        ElseIf tmp_start_f < 0 Then
            MsgBox("0以上にしてください")
            TextBox3.Text = CStr(start_f / unit_f)
            Exit Sub
        Else
            start_f = tmp_start_f
        End If
        Chart1.ChartAreas(0).AxisX.Minimum = start_f
        ' Example: start 20 MHz and stop 160 MHz give a center of 90 MHz.
        center_f = start_f + (stop_f - start_f) / 2
        f_disp()
        x_axi_set()                 'チャートX軸のミニマム、マキシマムを設定
    End Sub

    ''' <summary>
    ''' Mirrors Button3 for the upper edge. Because start_f is never negative, requiring the new
    ''' stop to be above start_f also keeps it positive.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click, TextBox4.Leave
        'ストップ周波数設定
        Dim tmp_stop_f As Double

        Try
            tmp_stop_f = CInt(CDbl(Me.TextBox4.Text) * unit_f)
        Catch ex As Exception
            MsgBox("数値を入れてください")
            TextBox4.Text = CStr(stop_f / unit_f)
            Exit Sub
        End Try
        ' An equal value is refused so that the span never becomes zero.
        If tmp_stop_f <= start_f Then
            MsgBox("スタート周波数より大きくしてください")
            TextBox4.Text = CStr(stop_f / unit_f)
            Exit Sub
        Else
            stop_f = tmp_stop_f
        End If
        Chart1.ChartAreas(0).AxisX.Maximum = stop_f
        center_f = start_f + (stop_f - start_f) / 2
        f_disp()
        x_axi_set()                 'チャートX軸のミニマム、マキシマムを設定
    End Sub

    ''' <summary>
    ''' Digits, '-' and control characters such as Backspace (codes below space) are let through.
    ''' Any other key, including a decimal point, is cancelled by setting Handled, so only whole
    ''' numbers can be typed.
    ''' </summary>
    Sub key_chk(ByRef e As System.Windows.Forms.KeyPressEventArgs)
        '有効な文字の判定: 数字と制御文字以外は入力しない
        If e.KeyChar < "0" Or "9" < e.KeyChar Then
            '数字以外の時は、イベントをキャンセルする
            e.Handled = True
        End If
        If e.KeyChar = "-" Or e.KeyChar < " " Then
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' Each of the six numeric text boxes sends its KeyPress to key_chk.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Call key_chk(e)
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        Call key_chk(e)
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        Call key_chk(e)
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        Call key_chk(e)
    End Sub

    Private Sub TextBox12_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox12.KeyPress
        Call key_chk(e)
    End Sub
    Private Sub TextBox15_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox15.KeyPress
        Call key_chk(e)
    End Sub
    ''' <summary>
    ''' The axis is set in display units with 20 grid divisions. Example: 0 to 160 MHz with unit_f =
    ''' 1000000 gives min 0, max 160 and interval 8.
    ''' </summary>
    Sub x_axi_set()
        'X軸のレンジ設定
        Chart1.ChartAreas(0).AxisX.Minimum = start_f / unit_f
        Chart1.ChartAreas(0).AxisX.Maximum = stop_f / unit_f
        Chart1.ChartAreas(0).AxisX.Interval = (stop_f - start_f) / unit_f / 20
        If unit_f = 1 Then
            Chart1.ChartAreas(0).AxisX.Title = "Hz"
        End If
        If unit_f = 1000 Then
            Chart1.ChartAreas(0).AxisX.Title = "KHz"
        End If
        If unit_f = 1000000 Then
            Chart1.ChartAreas(0).AxisX.Title = "MHz"
        End If
    End Sub
    ''' <summary>
    ''' Changing the unit rescales only the text boxes and the X axis; the Hz values in start_f,
    ''' stop_f and center_f stay the same.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        unit_f = 1
        f_disp()
        x_axi_set()             'チャートX軸のミニマム、マキシマムを設定
    End Sub
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        unit_f = 1000
        f_disp()
        x_axi_set()             'チャートX軸のミニマム、マキシマムを設定
    End Sub
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        unit_f = 1000000
        f_disp()
        x_axi_set()             'チャートX軸のミニマム、マキシマムを設定
    End Sub
    ''' <summary>
    ''' Fills the level and frequency boxes from the field defaults and sets both axes, then lists
    ''' the serial ports.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim port_names() As String
        Dim port_name As String
        'レファレンス表示初期値
        TextBox1.Text = CStr(ref_level)
        TextBox12.Text = disp_hi_level
        TextBox15.Text = disp_renji
        f_disp()
        'VBAではAxisY.Maximumはデータ値のレンジ上限  VBAはSetting.SpecトレースのMlvl
        Chart1.ChartAreas(0).AxisY.Minimum = disp_hi_level - disp_renji
        Chart1.ChartAreas(0).AxisY.Maximum = disp_hi_level
        'チャートのX軸設定が変わっているようだ
        x_axi_set()             'チャートX軸のミニマム、マキシマムを設定
        'COMポートのリスト取得
        port_names = IO.Ports.SerialPort.GetPortNames()
        ComboBox1.Items.Clear()
        For Each port_name In port_names
            ComboBox1.Items.Add(port_name)
        Next
        If ComboBox1.Items.Count > 0 Then
            '先頭のポート番号をシステム初期値に設定
            ComboBox1.SelectedIndex = 0
        Else
            MsgBox("利用可能なCOMポートが見つからないため、終了します。")
            Me.Close()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Runs one sweep. It sends four commands, each a letter plus zero-padded digits with a 100 ms
    ''' pause after it. Then, for each frequency from start_f to stop_f, it reads two bytes and
    ''' plots one point. Button6 opens the port before calling it.
    ''' </summary>
    Sub data_recv()
        Dim hi_byte As Integer = 0
        Dim lo_byte As Integer = 0
        Dim dta As Double
        Dim data_cmd As String
        Dim dds_step_f As Integer, cnt As Integer
        'Serial1.openで受信がセットされているので、データをセットしてもすぐにSerial_DataReceivedが起動する
        '　受信指示が無ければならず 受信排他制御フラグも必要だ
        'データ受信ルーチンはdds出力指令を送ってから実行

        If SerialPort1.IsOpen = False Then
            ' Without an open port nothing is sent, and Start is enabled again.
            Button6.Enabled = True                  '測定連続スタートなら再度スタートボタンを押せるようにする
            Exit Sub
        End If
        '受信レベル設定
        data_cmd = "L"
        ' Example: NumericUpDown2 = 5 sends "L005".
        data_cmd = data_cmd + NumericUpDown2.Value.ToString("000")
        SerialPort1.Write(data_cmd)
        System.Threading.Thread.Sleep(100)

        'データのスタートが最初にあれば良いから編集     データ送信中にスレッドスリープが必要
        '0はじめ
        data_cmd = "S"
        ' Frequencies are sent in Hz padded to nine digits. Example: start 0 sends "S000000000"
        ' and stop 160 MHz sends "E160000000".
        data_cmd = data_cmd + start_f.ToString("000000000")
        SerialPort1.Write(data_cmd)
        System.Threading.Thread.Sleep(100)
        '2終わり10桁 10MHz
        data_cmd = "E"
        data_cmd = data_cmd + stop_f.ToString("000000000")
        SerialPort1.Write(data_cmd)
        System.Threading.Thread.Sleep(100)
        'Ｗの係数 10000000のとき10MHzステップ 送信中にスリープが必要          ≠0の時DDS出力が動く
        '3ステップ幅(周波数間隔 10桁 10MHz
        dds_step_f = sweep_step * unit_f
        data_cmd = "W"
        data_cmd = data_cmd + dds_step_f.ToString("000000000")
        SerialPort1.Write(data_cmd)
        System.Threading.Thread.Sleep(100)

        cnt = 0
        'チャートのX軸単位をMHz単位としてポイントを配置
        For dds_out_f = start_f To stop_f Step dds_step_f
            cnt = cnt + 1
            ' The sweep runs on the UI thread, so within a sweep DoEvents every 2000 points is the
            ' only time a Stop click (Button7) can run and set stop_on. Start stays disabled meanwhile, so
            ' this sweep cannot be re-entered.
            If cnt >= 2000 Then
                System.Windows.Forms.Application.DoEvents()
                cnt = 0
            End If
            Try
                ' ReadByte waits for data. If no byte arrives within the port's read timeout, the
                ' Catch sends "Z" and sets stop_on so that a repeating sweep in Button6 also ends.
                hi_byte = SerialPort1.ReadByte
                lo_byte = SerialPort1.ReadByte
            Catch ex As Exception
                MsgBox("受信タイムアウトです。")
                SerialPort1.Write("Z")
                stop_on = 1                           'タイムアウトは連続計測の時には中止しないと意味が無い
                Exit For
            End Try
            ' The flag is checked after each byte pair has been read. On Stop, "Z" is sent and the
            ' sweep returns with the points plotted so far.
            If stop_on = 1 Then                     'ボタン7が押されたかどうかの判定もロジック中に必要
                SerialPort1.Write("Z")
                Exit Sub
            End If
            ' The two received bytes form a 16-bit raw value, high byte first, which is then
            ' scaled to dBm. Example: hi_byte = 1, lo_byte = 0 gives 256, then 256 * 0.002437 - 0.25 =
            ' 0.3739, then 0.3739 / 0.025 - 74 = about -59.0 dBm.
            dta = ((hi_byte * 256) + lo_byte) * 0.002437 - 0.25
            dta = dta / 0.025 - 74
            ' Points at 0 or 1 Hz are forced to -80 dBm instead of using the received value.
            If dds_out_f <= 1 Then      '設定が0周波数の時最低値にする なんか変な値で上がる
                dta = -80
            End If

            'チャートのX軸がスタートからストップ     チャートのX軸がMHz単位で描かれる
            Chart1.Series(0).Points.AddXY(dds_out_f / unit_f, dta)
            ToolStripStatusLabel1.Text = dds_out_f.ToString("000,000,000Hz") & " " & _
                                          hi_byte.ToString() & " " & lo_byte.ToString()
        Next
    End Sub

    ''' <summary>
    ''' Opens the port fresh for each start using the name chosen in ComboBox1. It clears the chart
    ''' and runs sweeps until done. Then it closes the port and enables the controls again.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        'スタート
        'COMポートオープン
        If SerialPort1.IsOpen Then
            SerialPort1.Close()
        End If
        Try
            '1      COMポートをアクティブにする処理                    基本となるCOMポートの選択は出来る
            SerialPort1.PortName = ComboBox1.SelectedItem.ToString  'comboboxにCOMポートをリスト化しておく
            SerialPort1.Open()
        Catch ex As Exception
            MsgBox("COMポートがオープンできません。")
            Exit Sub
        End Try
        '１．１     ＣＯＭポートはアクティブになっているはず

        x_axi_set()             'チャートX軸のミニマム、マキシマムを設定
        ' Only Series(0) is filled by data_recv; all three series are cleared so that no old trace
        ' stays on screen.
        Chart1.Series(0).Points.Clear()
        Chart1.Series(1).Points.Clear()
        Chart1.Series(2).Points.Clear()
        ' Start, CSV save and the unit buttons stay disabled until the sweeps end.
        Button6.Enabled = False                  '測定連続スタートではスタートボタンを無効とする
        Button8.Enabled = False                  '測定中CSV保存ボタンを無効にする
        ' GroupBox1 is disabled during measurement so that settings cannot change mid-sweep.
        GroupBox1.Enabled = False
        stop_on = 0                             '中止スイッチOFF

        Do
            data_recv()                           'データ出力送信、データ受信
            ' Without the repeat box ticked, one sweep is run.
            If Not CheckBox2.Checked Then Exit Do
            ' Repeat (CheckBox2): Stop can be clicked between sweeps, and each new sweep replaces the trace.
            System.Windows.Forms.Application.DoEvents()
            If stop_on = 1 Then Exit Do
            Chart1.Series(0).Points.Clear()
        Loop

        Try
            ' A failure to close the port is ignored so that the buttons below are still enabled
            ' again.
            SerialPort1.Close()
        Catch ex As Exception
            'serial close 失敗
        End Try
        Button6.Enabled = True                  '測定連続スタートなら再度スタートボタンを押せるようにする
        Button8.Enabled = True                  '測定後CSV保存ボタンを有効にする
        GroupBox1.Enabled = True
        ToolStripStatusLabel1.Text = "000,000,000Hz"            'ステータスバーに表示している表示をクリア
    End Sub

    ''' <summary>
    ''' Only sets the flag; it takes effect when data_recv or the repeat loop in Button6 next checks
    ''' stop_on after a DoEvents call.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        stop_on = 1
    End Sub

    ''' <summary>
    ''' The new step is used from the next call to data_recv, where it is multiplied by unit_f.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        'ステップ変更
        sweep_step = Convert.ToInt32(Me.NumericUpDown1.Value)
    End Sub

    ''' <summary>
    ''' RadioButton7 chooses whether the click places marker 1 (circle) or marker 2 (cross). A click
    ''' that does not land on a data point throws inside the Try, and the empty Catch leaves markers
    ''' and boxes unchanged.
    ''' </summary>
    Private Sub Chart1_MouseClick(sender As Object, e As MouseEventArgs) Handles Chart1.MouseClick
        Dim marker_dbm As Double
        Dim marker_f As Double
        'dBmリニアー値
        Dim marker_linear As Double

        Try

            If RadioButton7.Checked Then                            'マーカー1クリック

                Rs = Chart1.HitTest(e.X, e.Y)
                'チャートエリアのプラスマイナスからdbmを演算
                marker_f = Rs.Series.Points(Rs.PointIndex).XValue
                marker_dbm = Rs.Series.Points(Rs.PointIndex).YValues(0)
                marker_linear = Math.Pow(10, marker_dbm / 20)

                '倍律変換
                marker_linear = (1 + marker_linear) / (1 - marker_linear)
                '最新クリック点を保存
                '以前マーカーがあれば無しにしてから
                If Rs_save.PointIndex > -1 AndAlso Rs_save.PointIndex < Rs_save.Series.Points.Count Then Rs_save.Series.Points(Rs_save.PointIndex).MarkerStyle = DataVisualization.Charting.MarkerStyle.None
                Rs_save = Rs
                Rs.Series.Points(Rs.PointIndex).MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
                TextBox6.Text = marker_f.ToString("F")
                TextBox7.Text = marker_dbm.ToString("F")
            Else                                    'マーカー2クリック
                Re = Chart1.HitTest(e.X, e.Y)
                marker_f = Re.Series.Points(Re.PointIndex).XValue
                marker_dbm = Re.Series.Points(Re.PointIndex).YValues(0)
                marker_linear = Math.Pow(10, marker_dbm / 20)

                '倍律変換
                marker_linear = (1 + marker_linear) / (1 - marker_linear)
                '最新クリック点を保存
                '以前マーカーがあれば無しにしてから
                If Re_save.PointIndex > -1 AndAlso Re_save.PointIndex < Re_save.Series.Points.Count Then Re_save.Series.Points(Re_save.PointIndex).MarkerStyle = DataVisualization.Charting.MarkerStyle.None
                Re_save = Re
                Re.Series.Points(Re.PointIndex).MarkerStyle = DataVisualization.Charting.MarkerStyle.Cross

                TextBox8.Text = marker_f.ToString("F")
                TextBox9.Text = marker_dbm.ToString("F")
            End If

            'Relative Pointは単位がＭＨz  X軸の単位＝Ｍｈｚ
            TextBox10.Text = Math.Abs(CDbl(TextBox6.Text) - CDbl(TextBox8.Text))
            'Relative PointはｗｂValueは
            TextBox11.Text = Math.Abs(CDbl(TextBox7.Text) - CDbl(TextBox9.Text))  'dBm
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        '画面を閉じる
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes one "x,y" line per point of Series(0). x is in the display unit of the sweep and y is
    ''' in dBm.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim outfileName As String

        SaveFileDialog1.Title = "データ保存ファイルを指定"

        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            outfileName = SaveFileDialog1.FileName
            'もしファイルが既に存在していたら、自動的に上書きされます
            Try
                Dim sw As New System.IO.StreamWriter(outfileName)
                Dim line As String

                Dim x As Double
                Dim y As Double
                Dim i As Integer

                '周波数一覧
                For i = 0 To Chart1.Series(0).Points.Count - 1
                    x = Chart1.Series(0).Points(i).XValue
                    y = Chart1.Series(0).Points(i).YValues(0)
                    ' The numbers use the default ToString of the current culture.
                    line = x.ToString + "," + y.ToString

                    sw.Write(line)
                    sw.WriteLine()
                Next
                ' The writer is closed only after every point is written; a write error goes to
                ' the Catch and the failure message.
                sw.Close()
            Catch ex As Exception
                MsgBox("保存に失敗しました")
            End Try
        End If
    End Sub
End Class
