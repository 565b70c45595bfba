''' <summary>The settings panel: Y axis, reference level, units, center, start, stop, keys, exit.</summary>
Public Class SettingsTests
    Inherits FormTest

    <Fact>
    Public Sub YAxisTopAndRangeSetTheAxis()
        ' The minimum is expected to be the top from Button5 less the range from Button10: 10 - 40
        ' = -30.
        form.TextBox12.Text = "10"
        form.Button5.PerformClick()
        form.TextBox15.Text = "-40"
        form.Button10.PerformClick()
        Assert.Equal(10.0, form.Chart1.ChartAreas(0).AxisY.Maximum)
        Assert.Equal(-30.0, form.Chart1.ChartAreas(0).AxisY.Minimum)
    End Sub

    <Fact>
    Public Sub YAxisRangeIsCappedAt80()
        ' A range of 100 is refused and the box is set back to 80; the minimum of -80 means the
        ' top is 0 in a new form.
        form.TextBox15.Text = "100"
        Assert.Equal("最大レンジは80dBmです。", MessageOf(AddressOf form.Button10.PerformClick))
        Assert.Equal("80", form.TextBox15.Text)
        Assert.Equal(-80.0, form.Chart1.ChartAreas(0).AxisY.Minimum)
    End Sub

    <Fact>
    Public Sub ReferenceLevelIsKeptAndNonNumericInputRefused()
        ' MessageOf returns Nothing when no message box appears, so a value of -5 is taken
        ' silently, while text that is not a number brings the message and leaves the earlier -5
        ' in the box.
        form.TextBox1.Text = "-5"
        Assert.Null(MessageOf(AddressOf form.Button1.PerformClick))
        form.TextBox1.Text = "abc"
        Assert.Equal("数値を入れてください", MessageOf(AddressOf form.Button1.PerformClick))
        Assert.Equal("-5", form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub UnitButtonsShowFrequenciesAndTheXAxisInTheirUnit()
        Dim axis = form.Chart1.ChartAreas(0).AxisX
        form.RadioButton1.Checked = True
        ' At start-up the centre is 80 MHz and the span runs from 0 to 160 MHz. The X interval is
        ' a twentieth of the span: 160000000 / 20 = 8000000.
        Assert.Equal({"80000000", "0", "160000000"}, {form.TextBox2.Text, form.TextBox3.Text, form.TextBox4.Text})
        Assert.Equal({"Hz", "160000000", "8000000"}, {axis.Title, CStr(axis.Maximum), CStr(axis.Interval)})
        form.RadioButton3.Checked = True
        Assert.Equal({"80", "0", "160"}, {form.TextBox2.Text, form.TextBox3.Text, form.TextBox4.Text})
        Assert.Equal({"MHz", "160", "8"}, {axis.Title, CStr(axis.Maximum), CStr(axis.Interval)})
    End Sub

    <Fact>
    Public Sub CenterMovesStartAndStopKeepingTheSpan()
        ' A centre of 100 with the span of 160 gives 100 ± 80, so 20 to 180. A centre of 50 would
        ' put the start at -30, so it is refused and all three boxes are left unchanged.
        form.RadioButton3.Checked = True
        form.TextBox2.Text = "100"
        form.Button2.PerformClick()
        Assert.Equal({"20", "180"}, {form.TextBox3.Text, form.TextBox4.Text})
        Assert.Equal(20.0, form.Chart1.ChartAreas(0).AxisX.Minimum)
        Assert.Equal(180.0, form.Chart1.ChartAreas(0).AxisX.Maximum)
        form.TextBox2.Text = "50"
        Assert.Equal("周波数が範囲外です。", MessageOf(AddressOf form.Button2.PerformClick))
        Assert.Equal({"100", "20", "180"}, {form.TextBox2.Text, form.TextBox3.Text, form.TextBox4.Text})
    End Sub

    <Fact>
    Public Sub StartAndStopSetTheRangeAndCenter()
        ' The centre follows as (40 + 60) / 2 = 50.
        form.RadioButton3.Checked = True
        form.TextBox3.Text = "40"
        form.Button3.PerformClick()
        form.TextBox4.Text = "60"
        form.Button4.PerformClick()
        Assert.Equal("50", form.TextBox2.Text)
        Assert.Equal(40.0, form.Chart1.ChartAreas(0).AxisX.Minimum)
        Assert.Equal(60.0, form.Chart1.ChartAreas(0).AxisX.Maximum)
    End Sub

    <Fact>
    Public Sub StartMustStayBelowStopAndStopAboveStart()
        form.RadioButton3.Checked = True
        ' A start equal to the stop (160) is refused and set back to 0, a stop equal to the start
        ' is refused and set back to 160, and a negative start gets its own message. For 3000 the
        ' test expects the same message as for text that is not a number. None of these change the
        ' X axis.
        form.TextBox3.Text = "160"
        Assert.Equal("ストップ周波数より小さくしてください", MessageOf(AddressOf form.Button3.PerformClick))
        Assert.Equal("0", form.TextBox3.Text)
        form.TextBox4.Text = "0"
        Assert.Equal("スタート周波数より大きくしてください", MessageOf(AddressOf form.Button4.PerformClick))
        Assert.Equal("160", form.TextBox4.Text)
        form.TextBox3.Text = "-10"
        Assert.Equal("0以上にしてください", MessageOf(AddressOf form.Button3.PerformClick))
        form.TextBox4.Text = "3000"
        Assert.Equal("数値を入れてください", MessageOf(AddressOf form.Button4.PerformClick))
        Assert.Equal({"0", "160"}, {form.TextBox3.Text, form.TextBox4.Text})
        Assert.Equal({0.0, 160.0}, {form.Chart1.ChartAreas(0).AxisX.Minimum, form.Chart1.ChartAreas(0).AxisX.Maximum})
    End Sub

    <Fact>
    Public Sub KeysLetOnlyDigitsMinusAndControlKeysThrough()
        ' Digits, minus and backspace (ChrW(8)) leave Handled False; '.' and 'a' are expected to
        ' set it True.
        For Each key In "5-" & ChrW(8) & ".a"
            Dim e As New KeyPressEventArgs(key)
            Raise(form.TextBox2, "OnKeyPress", e)
            Assert.Equal(".a".Contains(key), e.Handled)
        Next
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        ' Button9 is expected to close the form and, for a form shown modelessly, to dispose it.
        form.Button9.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub
End Class
