''' <summary>Jobs 19, 20, 23 and 26 to 29, and the load's error paths.</summary>
Public Class BoardHelpAndLoadErrorTests

    ''' <summary>
    ''' Picking an add-on board must set 17 at ui.F(26) and keep ui.F(3) as it was, while a CVS
    ''' variant adds 128 to ui.F(3); with np at 14, for instance, the second pick expects 142.
    ''' </summary>
    <Fact>
    Sub AddOnBoardOnTheDataBus()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            Dim np As Integer = CInt(ui.F(3))
            ui.Pick(ui.Form.DB2, "HV²BEC")
            Assert.Equal(17, CInt(ui.F(26)))
            Assert.Equal(np, CInt(ui.F(3)))
            Assert.True(ui.Form.ExtTemp2.Visible)
            ' The CVS pick opens another form; clicking its first button closes it so the pick can
            ' finish.
            ui.OnForm = Sub(f) f.Controls.OfType(Of Button)().First().PerformClick()
            ui.Pick(ui.Form.DB2, "CVS+HV²BEC")
            Assert.Equal(np + 128, CInt(ui.F(3)))
            Assert.Equal(17, CInt(ui.F(26)))
            Assert.True(ui.Form.Voltage0.Visible)
            Assert.True(ui.Form.CVSproperties.Visible)
        End Using
    End Sub

    <Fact>
    Sub Cvs16PropertiesGoIntoFields50To53()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            Dim opened As Integer = 0
            ui.OnForm = Sub(f)
                            opened += 1
                            ' Boxes are sorted by Top, so index 0 is the highest one, and the
                            ' assert below maps them in that order onto ui.F(50) to ui.F(53).
                            Dim boxes = f.Controls.OfType(Of ComboBox)().OrderBy(Function(b) b.Top).ToList()
                            boxes(0).Text = "3.5"
                            boxes(1).Text = "4.2"
                            boxes(2).Text = "1.0"
                            boxes(3).Text = "25"
                            f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Done").PerformClick()
                        End Sub
            ui.Pick(ui.Form.DB2, "CVS16")
            Assert.Equal(1, opened)
            ' The first three entries lose their decimal point, so 3.5 becomes 35 and 1.0 becomes
            ' 10, while the fourth, 25, is kept as typed.
            Assert.Equal({"35", "42", "10", "25"}, ui.F(50, 4))
            ui.OnForm = Sub(f)
                            opened += 1
                            f.Controls.OfType(Of ComboBox)().OrderBy(Function(b) b.Top).Last().Text = ""
                            f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Done").PerformClick()
                        End Sub
            ' DB2Button reopens the same dialog; emptying its lowest box must store 0 rather than
            ' keep 25 or a blank.
            ui.Click(ui.Form.DB2Button)
            Assert.Equal(2, opened)
            Assert.Equal("0", ui.F(53))
        End Using
    End Sub

    <Fact>
    Sub ExpertViewOfTheBaudCorrection()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            Assert.True(ui.Form.Expert2.Visible)
            ui.Click(ui.Form.Expert2)
            Assert.True(ui.Form.Standard2.Visible)
            Assert.False(ui.Form.Expert2.Visible)
            ui.Click(ui.Form.Standard2)
            Assert.True(ui.Form.Expert2.Visible)
        End Using
    End Sub

    <Theory>
    <InlineData(1, "GWbutton", "Basisvariante GW")>
    <InlineData(2, "LObutton", "LO-Version")>
    <InlineData(3, "FULLbutton", "aufgerüstet auf Vollversion")>
    Sub FirmwareEditionAfterALoad(status As Integer, button As String, info As String)
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ' The line is split, its entry 54 replaced by the edition status and loaded back, so
            ' only that entry differs from what the pick produced.
            Dim fields() As String = ui.Form.line.Text.Split(","c)
            fields(54) = status.ToString()
            ui.Load(String.Join(",", fields))
            Dim shown As Button = CType(ui.Form.Controls(button), Button)
            Assert.True(shown.Visible)
            ' For statuses 1 to 3 the load shows the matching edition button and keeps iFULLbutton
            ' hidden; the click then gives a message whose text is checked.
            Assert.False(ui.Form.iFULLbutton.Visible)
            Assert.Equal(status.ToString(), ui.F(54))
            ui.Click(shown)
            Assert.Contains(info, ui.Boxes(ui.Boxes.Count - 1))
        End Using
    End Sub

    <Fact>
    Sub HelpLanguageAndHoverHelp()
        Using ui As New Ui()
            ' Help starts in German; clicking EN switches it, the next MouseUp on Poles must show
            ' English, and DEbutton switches back.
            ui.Mouse(ui.Form.Poles, "MouseHover")
            Assert.StartsWith("Anzahl der Pole", ui.Form.helpbox.Text)
            ui.Mouse(ui.Form.EN, "Click")
            Assert.True(ui.Form.ENbutton.Checked)
            ui.Mouse(ui.Form.Poles, "MouseUp")
            Assert.StartsWith("Number of poles", ui.Form.helpbox.Text)
            ui.Mouse(ui.Form.CapaLimit, "MouseHover")
            Assert.StartsWith("Consumed capacity", ui.Form.helpbox.Text)
            ui.Run(Sub() ui.Form.DEbutton.PerformClick())
            ui.Mouse(ui.Form.CapaLimit, "MouseUp")
            Assert.StartsWith("Verbrauchte Kapazität", ui.Form.helpbox.Text)
            ui.Mouse(ui.Form.Label11, "Click")
            Assert.Contains("CONFIG.txt", ui.Form.helpbox.Text)
        End Using
    End Sub

    <Fact>
    Sub WiringDiagramGrowsTheFormAndBackRestoresIt()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, "  JLog2.6 KOSMIK/JIVE Pro HiTec")
            Dim size As System.Drawing.Size = ui.Form.Size
            ' Clicking Label99 widens the form to the primary screen and shows WebBrowser3;
            ' Label97 must restore the exact Size saved before, height included.
            ui.Mouse(ui.Form.Label99, "Click")
            Assert.Equal(Screen.PrimaryScreen.Bounds.Width, ui.Form.Width)
            Assert.True(ui.Form.WebBrowser3.Visible)
            Assert.Equal("JLog2.6", ui.Form.Label104.Text)
            ui.Mouse(ui.Form.Label97, "Click")
            Assert.Equal(size, ui.Form.Size)
            Assert.False(ui.Form.WebBrowser3.Visible)
        End Using
    End Sub

    <Fact>
    Sub EmptyFileAndCancelledLoad()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            ' An empty file must reset the selection to none selected and leave 99 at ui.F(47).
            ui.Load("")
            Assert.Equal("none selected", ui.Form.JLog2select.Text)
            Assert.Equal("99", ui.F(47))
            ui.Pick(ui.Form.JLog2select, Jeti)
            Dim line As String = ui.Form.line.Text
            ' With FileName set to Nothing the read acts as a cancelled choice: the line keeps its
            ' text and the selection box stays in view.
            ui.FileName = Nothing
            ui.Click(ui.Form.ReadFile)
            Assert.Equal(line, ui.Form.line.Text)
            Assert.True(ui.Form.JLog2select.Visible)
            Assert.False(ui.Form.Tselect.Visible)
            ' When the file cannot be read, a message naming it appears and the line must still be
            ' unchanged.
            ui.ClickLocked(ui.Form.ReadFile)
            Assert.Contains("Cannot read from " & ui.FileName, ui.Boxes)
            Assert.Equal(line, ui.Form.line.Text)
        End Using
    End Sub

    <Fact>
    Sub ShortLineAndEmptyField()
        Using ui As New Ui()
            ' The short line fills only up to entry 3, with two empty entries before it; the load
            ' must not fail and must still take 10 poles from entry 3.
            ui.Load("9600,,,10")
            Assert.Equal("none selected", ui.Form.JLog2select.Text)
            Assert.Equal("10", ui.Form.PoleDis.Text)
            Assert.Equal("10", ui.F(3))
            ui.Pick(ui.Form.JLog2select, "JLog2.6 JIVE Futaba(S.BUS2)")
            ui.Run(Sub() ui.Form.CapaLimit.Value = 25)
            Dim fields() As String = ui.Form.line.Text.Split(","c)
            ' Blanking entry 12 after CapaLimit was 25 shows that an empty entry loads as 0, not
            ' as the value left in the control.
            fields(12) = ""
            ui.Load(String.Join(",", fields))
            Assert.Equal("JLog2.6 JIVE Futaba(S.BUS2)", ui.Form.JLog2select.Text)
            Assert.Equal(0D, ui.Form.CapaLimit.Value)
            Assert.Equal("0", ui.F(12))
        End Using
    End Sub
End Class
