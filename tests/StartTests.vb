''' <summary>Job 1 (start), job 2 (variant) and job 24 (save).</summary>
Public Class StartTests

    <Fact>
    Sub StartShowsNoticeThenStartLine()
        ' Constructing Ui shows the form, and its timer collects the one start box, which must
        ' mention the help functions; field 47 holds 99 before any variant is picked.
        Using ui As New Ui()
            Assert.Single(ui.Boxes)
            Assert.Contains("Hilfe-Funktionen", ui.Boxes(0))
            Assert.True(ui.Form.Visible)
            Assert.Equal("99", ui.F(47))
            Dim help As String = ui.Form.helpbox.Text
            ' A click on Label11 must leave the help text as it was.
            ui.Mouse(ui.Form.Label11, "Click")
            Assert.Equal(ui.Form.helpbox.Text, help)
        End Using
    End Sub

    <Fact>
    Sub VariantPutsItsCodeIntoField47()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, "JLog2.6 JIVE HoTTv4")
            Assert.Equal("112", ui.F(47))
            Assert.StartsWith("R112", ui.Form.Sdescriptor.Text)
            ui.Pick(ui.Form.JLog2select, "    JLog2.6 MEZON HoTTv4")
            Assert.Equal("32", ui.F(47))
        End Using
    End Sub

    <Fact>
    Sub SaveWritesTheLine()
        Using ui As New Ui()
            ui.Pick(ui.Form.JLog2select, Jeti)
            Dim text As String = ui.Save()
            Assert.Equal(ui.Form.line.Text & Environment.NewLine, text)
            ' The dialog is given a file opened with FileShare.None, so the write fails and the
            ' form's error box is collected.
            ui.ClickLocked(ui.Form.Generate)
            Assert.Contains("Cannot write to " & ui.FileName, ui.Boxes)
        End Using
    End Sub
End Class
