''' <summary>Jobs 11, 16 and 26: ExtTemp1's direction, the MPX addresses, the Info hint.</summary>
Public Class ControlTests

    <Fact>
    Sub ExtTemp1LessThanReachesTheLine()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ui.Pick(ui.Form.ExtTempSensors, "analog")
            ' ExtTemp1 at 60 must reach ui.F(17) with 0 at ui.F(22); ET1lt and ET1gt exclude each
            ' other and set or clear the value 1 there.
            ui.Run(Sub() ui.Form.ExtTemp1.Value = 60)
            Assert.Equal("60", ui.F(17))
            Assert.Equal("0", ui.F(22))
            ui.Run(Sub() ui.Form.ET1lt.Checked = True)
            Assert.False(ui.Form.ET1gt.Checked)
            Assert.Equal("1", ui.F(22))
            ui.Run(Sub() ui.Form.ET1gt.Checked = True)
            Assert.False(ui.Form.ET1lt.Checked)
            Assert.Equal("0", ui.F(22))
        End Using
    End Sub

    <Fact>
    Sub MpxAddressIsTakenOnceAndAClashRollsBack()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, "JLog2.6 JIVE JR,MPX,Unidisplay")
            ' Choosing MPX sets 2 at ui.F(26) and leaves the address boxes at the dash.
            ui.Pick(ui.Form.telemetry_JR, "MPX")
            Assert.Equal("2", ui.F(26))
            Assert.Equal("-", ui.Form.MPXTHR.Text)
            Assert.Equal("-", ui.Form.MPXrpmM.Text)
            ui.Pick(ui.Form.MPXubat, "2")
            Assert.Equal("2", ui.F(30))
            ui.Boxes.Clear()
            ' Address 2 is already held by MPXubat, so the pick is refused: the box goes back to
            ' the dash, ui.F(45) keeps 16 and a message with eindeutig appears.
            ui.Pick(ui.Form.MPXrpmM, "2")
            Assert.Equal("-", ui.Form.MPXrpmM.Text)
            Assert.Equal("16", ui.F(45))
            Assert.Contains(ui.Boxes, Function(b) b.Contains("eindeutig"))
            ui.Pick(ui.Form.MPXrpmM, "3")
            Assert.Equal("3", ui.F(45))
        End Using
    End Sub

    <Fact>
    Sub InfoEditionHintBlinks()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, "JLog2.6 JIVE HoTTv4")
            ui.Load(ui.Save())
            Assert.True(ui.Form.iFULLbutton.Visible)
            Dim shown As Boolean = ui.Form.Label113.Visible
            ' Label113 changes with time, so the loop pumps messages with DoEvents until it flips
            ' or five seconds pass, and the assert fails on timeout.
            Dim clock As Stopwatch = Stopwatch.StartNew()
            While ui.Form.Label113.Visible = shown And clock.ElapsedMilliseconds < 5000
                Application.DoEvents()
            End While
            Assert.NotEqual(shown, ui.Form.Label113.Visible)
            ui.Click(ui.Form.iFULLbutton)
            Assert.Contains("initiale Vollversion", ui.Boxes(ui.Boxes.Count - 1))
        End Using
    End Sub
End Class
