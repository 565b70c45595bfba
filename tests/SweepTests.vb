''' <summary>Start, Stop, repeat and CSV save against the sweep device stand-in (stubs/serve.sh).</summary>
Public Class SweepTests
    Inherits FormTest

    ''' <summary>Sets start and stop in kHz, the step in kHz and the output level.</summary>
    Private Sub SetSweep(start As String, [stop] As String, stepKHz As Integer, level As Integer)
        form.TextBox3.Text = start
        form.Button3.PerformClick()
        form.TextBox4.Text = [stop]
        form.Button4.PerformClick()
        form.NumericUpDown1.Value = stepKHz
        form.NumericUpDown2.Value = level
    End Sub

    <Fact>
    Public Sub StartPlotsEveryPointOfTheDeviceSweep()
        SetSweep("40000", "60000", 1000, 40)
        form.Button6.PerformClick()
        Dim points = form.Chart1.Series(0).Points
        Assert.Equal(21, points.Count)
        Assert.Equal({40000.0, 50000.0, 60000.0}, {points(0).XValue, points(10).XValue, points(20).XValue})
        ' The stand-in reads 203 (&H00CB: a low byte above 127) at 40 MHz and 520 at 50 MHz for level 40.
        Assert.Equal(-64.212, points(0).YValues(0), 3)
        Assert.Equal(-33.31, points(10).YValues(0), 3)
        Assert.True(form.Button6.Enabled And form.Button8.Enabled)
        Assert.False(form.SerialPort1.IsOpen)
    End Sub

    <Fact>
    Public Sub StopEndsTheSweepEarly()
        ' 0 to 160 MHz at 5 kHz is 32001 points, 17 s at 38400 baud; Stop is taken at the first DoEvents.
        form.BeginInvoke(New Action(AddressOf form.Button7.PerformClick))
        form.Button6.PerformClick()
        Assert.InRange(form.Chart1.Series(0).Points.Count, 1, 2000)
        Assert.True(form.Button6.Enabled And form.Button8.Enabled)
        Assert.False(form.SerialPort1.IsOpen)
    End Sub

    <Fact>
    Public Sub RepeatSweepsAgainUntilStop()
        SetSweep("49000", "51000", 1000, 40)
        form.CheckBox2.Checked = True
        ' The timer ticks only where Form1 lets events run: between sweeps of fewer than 2000 points.
        Dim counts As New List(Of Integer)
        WhileModal(AddressOf form.Button6.PerformClick, Function()
                                                           counts.Add(form.Chart1.Series(0).Points.Count)
                                                           If counts.Count < 3 Then Return False
                                                           form.Button7.PerformClick()
                                                           Return True
                                                       End Function)
        Assert.Equal({3, 3, 3}, counts)
        Assert.True(form.Button6.Enabled And form.Button8.Enabled)
        Assert.False(form.SerialPort1.IsOpen)
    End Sub

    <Fact>
    Public Sub APortThatCannotBeOpenedGivesItsMessage()
        form.ComboBox1.Items.Add("/dev/ttyNone")
        form.ComboBox1.SelectedItem = "/dev/ttyNone"
        Assert.Equal("COMポートがオープンできません。", MessageOf(AddressOf form.Button6.PerformClick))
    End Sub

    <Fact>
    Public Sub CsvSaveWritesOneLinePerPoint()
        Dim points = form.Chart1.Series(0).Points
        points.Clear()
        points.AddXY(1.5, -20.25)
        points.AddXY(2, -30)
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv")
        WhileModal(AddressOf form.Button8.PerformClick, Function() SaveAs(form.SaveFileDialog1, path))
        Assert.Equal({"1.5,-20.25", "2,-30"}, IO.File.ReadAllLines(path))
        IO.File.Delete(path)
    End Sub
End Class
