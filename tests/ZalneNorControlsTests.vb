Imports ZalneNorControls

Public Class ZalneNorControlsTests

    ''' <summary>
    ''' Exposes the protected key and mouse handlers so the tests can feed input directly, with no
    ''' window or focus.
    ''' </summary>
    Private Class KeyedTrackBar
        Inherits DraroFenTrackBar
        Public Sub Press(key As Keys)
            OnKeyDown(New KeyEventArgs(key))
        End Sub
        ''' <summary>
        ''' A click is a press and a release at the same point.
        ''' </summary>
        Public Sub ClickAt(x As Integer, y As Integer)
            OnMouseDown(New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
            OnMouseUp(New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        End Sub
        Public Sub Drag(fromX As Integer, toX As Integer, y As Integer)
            OnMouseDown(New MouseEventArgs(MouseButtons.Left, 1, fromX, y, 0))
            OnMouseMove(New MouseEventArgs(MouseButtons.Left, 1, toX, y, 0))
            OnMouseUp(New MouseEventArgs(MouseButtons.Left, 1, toX, y, 0))
        End Sub
    End Class

    <Fact>
    Public Sub TrackBar_ClampsAndRaisesOncePerChange()
        Dim bar As New KeyedTrackBar With {.Maximum = 30, .Minimum = 5, .SmallChange = 1, .LargeChange = 2}
        ' Raising Minimum to 5 pulls the starting value up to 5.
        Assert.Equal(5, bar.Value)
        Dim seen As New List(Of Decimal)
        AddHandler bar.ValueChanged, Sub(s, v) seen.Add(v)
        bar.Value = 100
        Assert.Equal(30, bar.Value)
        bar.Value = 30
        bar.Press(Keys.Right)
        bar.Value = -4
        Assert.Equal(5, bar.Value)
        bar.Press(Keys.Left)
        bar.Press(Keys.Right)
        bar.Press(Keys.PageUp)
        ' Traced: 100 clamps to 30 (raised); setting 30 again and Right at the maximum raise
        ' nothing; -4 clamps to 5 (raised); Left at the minimum raises nothing; Right gives 6;
        ' PageUp adds 2 for 8.
        Assert.Equal(New Decimal() {30, 5, 6, 8}, seen.ToArray)
        bar.Press(Keys.PageDown)
        bar.Press(Keys.Up)
        bar.Press(Keys.Down)
        ' PageDown takes 8 back to 6, and Up and Down cancel out.
        Assert.Equal(6, bar.Value)
    End Sub

    <Fact>
    Public Sub TrackBar_MouseClicksTrackAndDragsTracker()
        Dim bar As New KeyedTrackBar With {.Size = New Size(212, 46), .Maximum = 100, .Minimum = 0, .LargeChange = 10, .IndentWidth = 6, .IndentHeight = 6}
        bar.Value = 50
        ' A click right of the tracker (at 106) adds LargeChange, 50 to 60; a click left of it
        ' subtracts it again.
        bar.ClickAt(190, 14)
        Assert.Equal(60, bar.Value)
        bar.ClickAt(20, 14)
        Assert.Equal(50, bar.Value)
        ' The track runs from x = 14 to x = 198: the tracker at 50 stands at 106.
        bar.Drag(106, 198, 14)
        Assert.Equal(100, bar.Value)
        ' x = 60 lies (60 - 14) / (198 - 14) = 46 / 184 = 0.25 along the track, so the value is
        ' 25.
        bar.Drag(198, 14 + 46, 14)
        Assert.Equal(25, bar.Value)
    End Sub

    <Fact>
    Public Sub Button_RaisesClick()
        Using form As New Form, button As New DraroFenButton With {.Text = "OK", .Size = New Size(80, 30)}
            form.Controls.Add(button)
            Dim clicks As Integer
            AddHandler button.Click, Sub() clicks += 1
            form.Show()
            UI.ClickOn(button)
            Assert.Equal(1, clicks)
        End Using
    End Sub
End Class
