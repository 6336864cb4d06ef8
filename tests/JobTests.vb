''' <summary>One short test per job of ../shared/JOBS.md that has none elsewhere, then the rules they rest on.</summary>
Public Class JobTests

    <Fact>
    Sub MotorPolesGoIntoField3()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ' The KORA entry gives 14 poles, both in PoleDis and in ui.F(3).
            ui.Pick(ui.Form.Poles, " KORA")
            Assert.Equal("14", ui.Form.PoleDis.Text)
            Assert.Equal("14", ui.F(3))
            ui.Pick(ui.Form.Poles, "10")
            Assert.Equal("10", ui.F(3))
        End Using
    End Sub

    <Fact>
    Sub GearingByTeethAndByRatio()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ui.Click(ui.Form.RatioByGear)
            ui.Run(Sub()
                       ui.Form.Maingear.Value = 50
                       ui.Form.Pinion.Value = 12
                   End Sub)
            ' Gear mode writes 0 at ui.F(4), then the ratio 50/12 = 4.1667 as 4 and 17 hundredths,
            ' then the teeth 12 and 50, with 0 left at ui.F(9).
            Assert.Equal({"0", "4", "17", "12", "50", "0"}, ui.F(4, 6))
            ui.Run(Sub()
                       ui.Form.HZR01.Value = 3
                       ui.Form.HZR001.Value = 5
                   End Sub)
            ' Setting HZR01 to 3 and HZR001 to 5 changes ui.F(4) to 1 and puts 35 at ui.F(9), the
            ' two digits side by side.
            Assert.Equal("1", ui.F(4))
            Assert.Equal("35", ui.F(9))
            ui.Click(ui.Form.RatioNumerical)
            ui.Run(Sub()
                       ui.Form.R1.Value = 7
                       ui.Form.R01.Value = 2
                       ui.Form.R001.Value = 5
                   End Sub)
            ' Numerical mode writes 2 at ui.F(4) and the ratio 7.25 as 7 and 25.
            Assert.Equal({"2", "7", "25"}, ui.F(4, 3))
        End Using
    End Sub

    <Fact>
    Sub PinionAboveGearAndRatioAbove50AreRefused()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ui.Click(ui.Form.RatioByGear)
            ui.Run(Sub()
                       ui.Form.Pinion.Value = 20
                       ui.Form.Maingear.Value = 50
                       ' Pinion is set again once the gear is 50; the next step, a gear of 15
                       ' below the pinion, must be refused and leave 50.
                       ui.Form.Pinion.Value = 20
                       ui.Form.Maingear.Value = 15
                   End Sub)
            Assert.Equal(20D, ui.Form.Pinion.Value)
            Assert.Equal(50D, ui.Form.Maingear.Value)
            ui.Run(Sub()
                       ' A gear of 255 with a pinion of 5 would give 51, above 50, so the pinion
                       ' stays 20 and ui.F(7) and ui.F(8) keep 20 and 255.
                       ui.Form.Maingear.Value = 255
                       ui.Form.Pinion.Value = 5
                   End Sub)
            Assert.Equal(20D, ui.Form.Pinion.Value)
            Assert.Equal({"20", "255"}, ui.F(7, 2))
            ui.Click(ui.Form.RatioNumerical)
            ui.Run(Sub()
                       ' R01 set first to 5 makes 50.5 once R1 is 50, which exceeds 50, so R01
                       ' falls back to 0.
                       ui.Form.R01.Value = 5
                       ui.Form.R1.Value = 50
                   End Sub)
            Assert.Equal(0D, ui.Form.R01.Value)
            Assert.Equal("50", ui.F(5))
            Assert.Equal("0", ui.F(6))
        End Using
    End Sub

    <Fact>
    Sub LogSwitchesSetField10And11()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ' The expected values show ui.F(10) as a sum: LogStop, ticked from the start, gives 1,
            ' HPW adds 2 to make 3, and extRPMaffecting adds 4 to make 7.
            ui.Run(Sub() ui.Form.Reset.Checked = True)
            Assert.Equal("1", ui.F(11))
            ui.Run(Sub() ui.Form.HPW.Checked = True)
            Assert.Equal("3", ui.F(10))
            Assert.False(ui.Form.extRPMaffecting.Enabled)
            ui.Run(Sub() ui.Form.rpmSENSOR.Value = 1)
            Assert.True(ui.Form.extRPMaffecting.Enabled)
            ui.Run(Sub() ui.Form.extRPMaffecting.Checked = True)
            Assert.Equal("7", ui.F(10))
            ' Clearing LogStop also clears extRPMaffecting, so only HPW's 2 is left.
            ui.Run(Sub() ui.Form.LogStop.Checked = False)
            Assert.False(ui.Form.extRPMaffecting.Checked)
            Assert.Equal("2", ui.F(10))
        End Using
    End Sub

    <Fact>
    Sub AlarmsSetAndClear()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            Assert.False(ui.Form.ClearAlarms.Visible)
            ui.Run(Sub()
                       ui.Form.CapaLimit.Value = 25
                       ui.Form.VolLimit0.Value = 22
                       ui.Form.VolLimit1.Value = 5
                       ui.Form.tempPAlimit.Value = 90
                       ui.Form.UbecDip.Checked = True
                   End Sub)
            ' The five alarms land in order at ui.F(12) to ui.F(16), the tick box as 1;
            ' ClearAlarms shows only while one is set, and clicking it zeroes all five and hides
            ' itself.
            Assert.Equal({"25", "22", "5", "90", "1"}, ui.F(12, 5))
            Assert.True(ui.Form.ClearAlarms.Visible)
            ui.Click(ui.Form.ClearAlarms)
            Assert.Equal({"0", "0", "0", "0", "0"}, ui.F(12, 5))
            Assert.Equal(0D, ui.Form.CapaLimit.Value)
            Assert.False(ui.Form.UbecDip.Checked)
            Assert.False(ui.Form.ClearAlarms.Visible)
        End Using
    End Sub

    <Fact>
    Sub AlarmLinesAndTheirSignalType()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ui.Run(Sub() ui.Form.CapaLimit.Value = 25)
            ui.Run(Sub() ui.Form.AlarmLines.Value = 1)
            Assert.Equal("1", ui.F(23))
            Assert.Contains("ALARM: all (Morse)", ui.Form.K41text.Text)
            ui.Pick(ui.Form.Alinetype, "flash")
            Assert.Contains("(flash)", ui.Form.K41text.Text)
            ' Only the top three bits of ui.F(46) are checked, since its low bits hold other
            ' settings; flash reads there as 32.
            Assert.Equal(32, CInt(ui.F(46)) And &HE0)
            ui.Run(Sub() ui.Form.AlarmLines.Value = 2)
            Assert.Equal("2", ui.F(23))
            Assert.Contains("ALARM", ui.Form.K42text.Text)
            Assert.True(ui.Form.AdapterNeeded.Visible)
        End Using
    End Sub

    <Fact>
    Sub ExternalTemperatureSensors()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ui.Pick(ui.Form.ExtTempSensors, "digital")
            Assert.Equal("2", ui.F(24))
            ui.Run(Sub()
                       ui.Form.ExtTemp3.Value = 70
                       ui.Form.ExtTemp5.Value = 40
                       ui.Form.ET5lt.Checked = True
                   End Sub)
            ' ui.F(22) holds one bit per sensor: ET1lt gave 1, and ET5lt gives 16, that is 1
            ' shifted by 4; the unset ExtTemp4 leaves 0 at ui.F(20).
            Assert.Equal({"70", "0", "40", "16"}, ui.F(19, 4))
            ui.Pick(ui.Form.ExtTempSensors, "none")
            Assert.Equal("0", ui.F(24))
        End Using
    End Sub

    <Fact>
    Sub PitotSpeedRangeAndLimits()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ui.Pick(ui.Form.ExtTempSensors, "Pitot")
            Assert.True(ui.Form.PitotSpeed.Visible)
            Assert.Equal("3", ui.F(24))
            ui.Run(Sub() ui.Form.PitotRange.Checked = False)
            ' Clearing PitotRange sets 5 at ui.F(25) and PitotBridge raises it to 7, the speed
            ' text going from 207 to 373 km/h.
            Assert.Equal("0..207 km/h", ui.Form.PitotSpeed.Text)
            Assert.Equal("5", ui.F(25))
            ui.Run(Sub() ui.Form.PitotBridge.Checked = True)
            Assert.Equal("0..373 km/h", ui.Form.PitotSpeed.Text)
            Assert.Equal("7", ui.F(25))
            ui.Run(Sub()
                       ui.Form.MinSpeed.Value = 40
                       ui.Form.MaxSpeed.Value = 25
                       ui.Form.MinSpeed.Value = 40
                   End Sub)
            ' A maximum below the minimum is kept here, while a minimum of 250 is refused and
            ' stays 40.
            Assert.Equal({"40", "25"}, ui.F(48, 2))
            ui.Run(Sub() ui.Form.MinSpeed.Value = 250)
            Assert.Equal(40D, ui.Form.MinSpeed.Value)
        End Using
    End Sub

    <Fact>
    Sub RpmSensorAndBrushlessMotor()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            Assert.False(ui.Form.rpmMot.Enabled)
            ui.Run(Sub() ui.Form.rpmSENSOR.Value = 2)
            Assert.Equal("2", ui.F(28))
            ui.Run(Sub() ui.Form.rpmMot.Checked = True)
            ' rpmMot shows as bit 6 of ui.F(29), 64 under the mask &HC0.
            Assert.Equal(64, CInt(ui.F(29)) And &HC0)
            ui.Run(Sub() ui.Form.rpmBL.Checked = True)
            ui.Pick(ui.Form.rpmPoles, "10")
            Assert.Equal("1", ui.F(28))
            ' With rpmBL the value at ui.F(28) becomes 1 and ui.F(29) holds 128 for brushless plus
            ' the pole count, so 10 poles give 138 and the earlier 64 is gone.
            Assert.Equal(128 + 10, CInt(ui.F(29)))
            ui.Pick(ui.Form.ExtTempSensors, "analog")
            ' An analog temperature sensor beside the RPM sensor needs the adapter, sets 2 at
            ' ui.F(27) and labels the second line RPM sensor.
            Assert.True(ui.Form.AdapterNeeded.Visible)
            Assert.Equal("2", ui.F(27))
            Assert.Equal("RPM sensor", ui.Form.K42text.Text)
        End Using
    End Sub

    <Fact>
    Sub TelemetryChoiceSetsComUse()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, "JLog2.6 JIVE JR,MPX,Unidisplay")
            ' The JR/MPX board starts at 7 in ui.F(26); Unidisplay gives 3 and the dash 9, shown
            ' as not in use.
            Assert.Equal("7", ui.F(26))
            ui.Pick(ui.Form.telemetry_JR, "Unidisplay")
            Assert.Equal("3", ui.F(26))
            ui.Pick(ui.Form.telemetry_JR, "-")
            Assert.Equal("9", ui.F(26))
            Assert.Equal("ungenutzt / not in use", ui.Form.COMtext.Text)
        End Using
    End Sub

    <Fact>
    Sub LiveStreamBaudRate()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, "JLog2.6 JIVE JR,MPX,Unidisplay")
            ui.Pick(ui.Form.telemetry_JR, "OF livestream")
            Assert.Equal("0", ui.F(26))
            Assert.True(ui.Form.FTDIbaudrate.Visible)
            ui.Pick(ui.Form.FTDIbaudrate, "57600")
            ' The baud choice sits in the low three bits of ui.F(46): 57600 reads 3, while 19200
            ' reads 1 and also brings a warning.
            Assert.Equal(3, CInt(ui.F(46)) And 7)
            ui.Boxes.Clear()
            ui.Pick(ui.Form.FTDIbaudrate, "19200")
            Assert.Equal(1, CInt(ui.F(46)) And 7)
            Assert.Contains(ui.Boxes, Function(b) b.Contains("19200") Or b.Contains("langsame"))
            Assert.True(ui.Form.warning19k2.Visible)
        End Using
    End Sub

    <Fact>
    Sub JetiExSensorSet()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            Assert.True(ui.Form.JETIEXconf.Visible)
            Dim before As Integer = CInt(ui.F(46))
            ui.Pick(ui.Form.JETIEXconf, "2")
            ' Set 2 must add exactly 16 to ui.F(46) and fill the explanation box.
            Assert.Equal(before + 16, CInt(ui.F(46)))
            Assert.NotEqual("", ui.Form.JETIexTextBox.Text)
        End Using
    End Sub

    <Fact>
    Sub SbusRegistration()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, "JLog2.6 JIVE Futaba(S.BUS2)")
            Dim before As Integer = CInt(ui.F(46))
            ui.Click(ui.Form.SBUSregister)
            Assert.Equal(before + 16, CInt(ui.F(46)))
            ' A second click undoes the first, so SBUSregister toggles 16 in ui.F(46).
            ui.Click(ui.Form.SBUSregister)
            Assert.Equal(before, CInt(ui.F(46)))
        End Using
    End Sub
End Class
