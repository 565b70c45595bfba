''' <summary>Markers 1 and 2, placed by clicks on the trace.</summary>
Public Class MarkerTests
    Inherits FormTest

    ''' <summary>Clicks the chart where it plots point index of Series(0), as the mouse would.</summary>
    Private Sub ClickOn(index As Integer)
        ' Scans the chart pixel by pixel, column by column, and clicks the first pixel whose
        ' HitTest gives index; HitTest ignores which series was hit. It throws where no pixel
        ' hits, for example when the point lies outside both axis ranges.
        For x = 0 To form.Chart1.Width - 1
            For y = 0 To form.Chart1.Height - 1
                If form.Chart1.HitTest(x, y).PointIndex = index Then
                    Click(x, y)
                    Return
                End If
            Next
        Next
        Throw New InvalidOperationException("point " & index & " is not plotted")
    End Sub

    Private Sub Click(x As Integer, y As Integer)
        ' Calls OnMouseClick through reflection so that Form1's MouseClick handler runs as for one
        ' left click, with no real mouse.
        Raise(form.Chart1, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    <Fact>
    Public Sub ClicksOnTheTracePlaceTheMarkersAndShowTheirDifferences()
        form.RadioButton3.Checked = True
        Dim points = form.Chart1.Series(0).Points
        points.Clear()
        points.AddXY(40, -30)
        points.AddXY(80, -50)
        points.AddXY(120, -20)

        ' The first marker goes on point 0 and the second on point 1, so the differences are 80 -
        ' 40 = 40 and -30 - (-50) = 20.
        ClickOn(0)
        form.RadioButton8.Checked = True
        ClickOn(1)
        Assert.Equal({"40.00", "-30.00", "80.00", "-50.00"}, {form.TextBox6.Text, form.TextBox7.Text, form.TextBox8.Text, form.TextBox9.Text})
        Assert.Equal({"40", "20"}, {form.TextBox10.Text, form.TextBox11.Text})
        Assert.Equal({MarkerStyle.Circle, MarkerStyle.Cross}, {points(0).MarkerStyle, points(1).MarkerStyle})

        ' Point 2 moves the first marker off point 0, so the differences become 120 - 80 = 40 and
        ' -20 - (-50) = 30.
        form.RadioButton7.Checked = True
        ClickOn(2)
        Assert.Equal({"120.00", "-20.00", "40", "30"}, {form.TextBox6.Text, form.TextBox7.Text, form.TextBox10.Text, form.TextBox11.Text})
        Assert.Equal({MarkerStyle.None, MarkerStyle.Circle}, {points(0).MarkerStyle, points(2).MarkerStyle})

        ' (1, 1) lies outside the plot rectangle, so HitTest gives -1 there and the markers must
        ' stay where they are.
        Click(1, 1)
        Assert.Equal("120.00", form.TextBox6.Text)
        Assert.Equal(MarkerStyle.Circle, points(2).MarkerStyle)

        ' A new trace with fewer points than the old marker's index still takes a marker.
        points.Clear()
        ' The first marker was last on index 2, and this trace has only index 0.
        points.AddXY(40, -30)
        ClickOn(0)
        Assert.Equal("40.00", form.TextBox6.Text)
    End Sub
End Class
