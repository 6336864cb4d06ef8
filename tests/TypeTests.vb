Imports System.Reflection
Imports WindowsApplication1

''' <summary>Jobs 2, 3 and 23: logger type, firmware version and the JIVE baud correction.</summary>
Public Class TypeTests

    ''' <summary>
    ''' jlogtype is a non-public instance field, so it is read through reflection on the live form.
    ''' </summary>
    Private Shared Function JlogType(ui As Ui) As Integer
        Return CInt(GetType(JLCII).GetField("jlogtype", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ui.Form))
    End Function

    <Fact>
    Sub TypeAndVersionPicksSetJlogtype()
        Using ui As New Ui()
            ' A fresh form starts at 0; each type or version pick then replaces the value, and
            ' going back to JLog2 restores 0.
            Assert.Equal(0, JlogType(ui))
            ui.Pick(ui.Form.Tselect, "JLog1")
            Assert.Equal(1278, JlogType(ui))
            ui.Pick(ui.Form.V1select, "2.4 ... 2.6[n]")
            Assert.Equal(124, JlogType(ui))
            ui.Pick(ui.Form.V1select, "2.7[1], 2.8")
            Assert.Equal(127, JlogType(ui))
            ui.Pick(ui.Form.Tselect, "[DEV]")
            Assert.Equal(23310, JlogType(ui))
            ui.Pick(ui.Form.JLog20select, "V (V4T0)")
            Assert.Equal(23311, JlogType(ui))
            ui.Pick(ui.Form.Tselect, "[CMT]")
            Assert.Equal(999, JlogType(ui))
            ui.Pick(ui.Form.Tselect, "JLog2")
            Assert.Equal(0, JlogType(ui))
        End Using
    End Sub

    <Fact>
    Sub FirstTypeUsesTheTxLineAsAlarmLine()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ' Set through Run so that any box the change opens is answered; with the Jeti variant,
            ' field 23 stays 0 even at a limit of 30.
            ui.Run(Sub() ui.Form.CapaLimit.Value = 30)
            Assert.Equal("0", ui.F(23))
            ' After JLog1 is picked, a limit of 31 turns field 23 to 1 and a limit of 0 turns it
            ' back.
            ui.Pick(ui.Form.Tselect, "JLog1")
            ui.Run(Sub() ui.Form.CapaLimit.Value = 31)
            Assert.Equal("1", ui.F(23))
            Assert.Equal("switched alarm line, low-active", ui.Form.JLog1Tx.Text)
            ui.Run(Sub() ui.Form.CapaLimit.Value = 0)
            Assert.Equal("0", ui.F(23))
        End Using
    End Sub

    <Fact>
    Sub BaudCorrectionOnlyAtTheJiveBaud()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ui.Run(Sub() ui.Form.BaudrateCorr.Value = -2)
            Assert.Equal(161, CInt(ui.F(10)))
            ' Cleared so that Assert.Single counts only the box raised by the baud change.
            ui.Boxes.Clear()
            ' Leaving the JIVE baud zeroes and disables the correction and sets field 10 to 1.
            ui.Pick(ui.Form.Baudrate, "19200")
            Assert.Equal(0D, ui.Form.BaudrateCorr.Value)
            Assert.False(ui.Form.BaudrateCorr.Enabled)
            Assert.Equal("1", ui.F(10))
            Assert.Single(ui.Boxes)
            Assert.Contains("9600", ui.Boxes(0))
            ui.Pick(ui.Form.Baudrate, "JIVE")
            Assert.True(ui.Form.BaudrateCorr.Enabled)
        End Using
    End Sub

    <Fact>
    Sub VariantSwitchDropsTheBoardOfTheLastVariant()
        ' Reference line from a form that only ever had the JIVE variant picked.
        Dim clean As String
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, "JLog2.6 JIVE HoTTv4")
            clean = ui.Form.line.Text
        End Using
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ui.Pick(ui.Form.DB2, "HV²BEC")
            Assert.Equal("17", ui.F(26))
            ' Switching variant must reset the board to - and leave no trace of it in the line.
            ui.Pick(ui.Form.JLog2select, "JLog2.6 JIVE HoTTv4")
            Assert.Equal("-", ui.Form.DB2.Text)
            Assert.Equal(clean, ui.Form.line.Text)
        End Using
    End Sub
End Class
