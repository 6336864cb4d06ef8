''' <summary>Job 25: a saved line loads back into the controls, and saving again gives the same line.</summary>
Public Class LoadTests

    <Theory>
    <InlineData(Jeti)>
    <InlineData("  JLog2.6 KOSMIK/JIVE Pro HoTTv4")>
    <InlineData("   JLog2.6 Graupner/SJ BLC+T Futaba(S.BUS2)")>
    <InlineData(" JLog2.6 Castle Creations ICE/EDGE HiTec")>
    <InlineData("JLog2.6 JIVE SPEKTRUM,JETIv1,Unidisplay")>
    <InlineData("  JLog2.6 KOSMIK/JIVE Pro JR,MPX,Unidisplay")>
    <InlineData(" JLog2.6 Castle Creations ICE/EDGE FrSky S.Port")>
    <InlineData("    JLog2.6 MEZON JETI-EX /pw")>
    Sub SaveLoadSaveGivesTheSameLine(item As String)
        Dim first As String
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, item)
            ui.Run(Sub()
                       ui.Form.ImotCal.Value = -7
                       ui.Form.Poles.Text = "10"
                       ui.Form.CapaLimit.Value = 30
                       ui.Form.Reset.Checked = True
                       If ui.Form.rpmSENSOR.Visible Then ui.Form.rpmSENSOR.Value = 2
                   End Sub)
            first = ui.Save()
        End Using
        ' A second Ui starts from defaults, so nothing the first one held can mask a bad load.
        Using ui As New Ui()
            ui.Load(first)
            ' Each board name keeps its leading spaces, and the load must bring them back exactly.
            Assert.Equal(item, ui.Form.JLog2select.Text)
            Assert.Equal(-7D, ui.Form.ImotCal.Value)
            ' ImotCal of -7 reads as 142: twice the size, 14, plus 128 for the sign, whereas +10
            ' below reads as 20.
            Assert.Equal("142", ui.F(1))
            Assert.Equal(first, ui.Save())
        End Using
    End Sub

    <Fact>
    Sub CalibrationAndPreWarningComeBack()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, "   JLog2.6 Graupner/SJ BLC+T JETI-EX /pw")
            ui.Run(Sub() ui.Form.ImotCal.Value = 10)
            Assert.Equal("20", ui.F(1))
            ui.Click(ui.Form.mAhPreWarnButton)
            ' The prewarning button sets bit &H20 of ui.F(2); undoing it and ImotCal before the
            ' load shows both come back from the line, with Label26 reading NominalCap.
            Assert.Equal(&H20, CInt(ui.F(2)) And &H20)
            Dim line As String = ui.Save()
            ui.Run(Sub() ui.Form.ImotCal.Value = 0)
            ui.Click(ui.Form.mAhPreWarnButton)
            ui.Load(line)
            Assert.Equal(10D, ui.Form.ImotCal.Value)
            Assert.Equal("NominalCap", ui.Form.Label26.Text)
            Assert.Equal(line, ui.Save())
        End Using
    End Sub

    <Fact>
    Sub LogStopFollowsBitZero()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ui.Run(Sub()
                       ui.Form.rpmSENSOR.Value = 2
                       ui.Form.extRPMaffecting.Checked = True
                   End Sub)
            ' 5 is LogStop's 1 plus extRPMaffecting's 4; clearing LogStop drops both to 0, and the
            ' load must tick both again.
            Assert.Equal("5", ui.F(10))
            Dim line As String = ui.Save()
            ui.Run(Sub() ui.Form.LogStop.Checked = False)
            Assert.Equal("0", ui.F(10))
            ui.Load(line)
            Assert.True(ui.Form.LogStop.Checked)
            Assert.True(ui.Form.extRPMaffecting.Checked)
            Assert.Equal("5", ui.F(10))
        End Using
    End Sub

    <Fact>
    Sub BrushlessFlagsDoNotLeakIntoTheNextLoad()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ui.Run(Sub() ui.Form.rpmSENSOR.Value = 2)
            Dim plain As String = ui.Save()
            ui.Run(Sub()
                       ui.Form.rpmMot.Checked = True
                       ui.Form.rpmBL.Checked = True
                   End Sub)
            Dim bl As String = ui.Save()
            ' The brushless line has 1 at entry 28; loading the plain line afterwards must untick
            ' rpmMot and restore 2 and the old entry 29, so no flag survives from the earlier
            ' load.
            Assert.Equal("1", bl.Split(","c)(28))
            ui.Load(bl)
            Assert.True(ui.Form.rpmBL.Checked)
            Assert.Equal(bl, ui.Save())
            ui.Load(plain)
            Assert.False(ui.Form.rpmMot.Checked)
            Assert.Equal("2", ui.F(28))
            Assert.Equal(plain.Split(","c)(29), ui.F(29))
        End Using
    End Sub

    <Fact>
    Sub CastleFilterComesBack()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, " JLog2.6 Castle Creations ICE/EDGE JETI-EX /pw")
            ui.Pick(ui.Form.CCfilterComboBox, "CCLL Filter 3")
            Dim line As String = ui.Save()
            ' Filter 3 sets entry 50 to 128 or more; the load must select it again after Filter 2
            ' was chosen.
            Assert.True(CInt(line.Split(","c)(50)) >= 128)
            ui.Pick(ui.Form.CCfilterComboBox, "CCLL Filter 2")
            ui.Load(line)
            Assert.Equal("CCLL Filter 3", ui.Form.CCfilterComboBox.Text)
            Assert.Equal(line, ui.Save())
        End Using
    End Sub

    <Fact>
    Sub TickBoxesSetByCodeReachTheLine()
        Using ui As New Ui()
            ' Before any pick LogStop is ticked and ui.F(10) already holds 1, so ticks set in code
            ' must reach the line as clicks do.
            Assert.True(ui.Form.LogStop.Checked)
            Assert.Equal("1", ui.F(10))
            ui.Pick(ui.Form.JLog2select, "JLog2.6 JIVE HoTTv4")
            ui.Click(ui.Form.RatioNumerical)
            Assert.True(ui.Form.R1.Enabled)
            Assert.False(ui.Form.Pinion.Enabled)
            ' Numerical mode enables R1, disables Pinion and writes 2 at ui.F(4); going back swaps
            ' the enabled boxes again.
            Assert.Equal("2", ui.F(4))
            ui.Click(ui.Form.RatioByGear)
            Assert.True(ui.Form.Pinion.Enabled)
            Assert.False(ui.Form.R1.Enabled)
        End Using
    End Sub
End Class
