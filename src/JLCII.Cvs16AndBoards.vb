' Builds the modal CVS16 properties dialog at run time and edits four integer fields with it: TMV,
' CMV and OOB are held in tenths and OOIRD in whole percent. The dialog opens only when the
' data-bus selector DB2 shows a CVS16 variant. When the dialog opens, each field becomes "X.Y"
' combo text; when it closes, the text is read back through Val and showline is called. The filter
' selector updates AH3ena the same way. The rest of the file shows bilingual message boxes for
' four version buttons, blinks controls on two timers, and writes German or English help text into
' helpbox on mouse hover and release.
Imports System.IO
Imports System.IO.Ports
Imports System.Threading

Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

#Region "CVS16 Eigenschaften"
    ''' <summary>
    ''' Creates a new form and all its controls on every call, shows it modally, writes the four
    ''' chosen values back into the fields, then disposes the form, so no dialog state survives
    ''' between openings.
    ''' </summary>
    Sub CreateMyFormCVS()
        ' CellVoltageMax and CellVoltageMin hold only the whole-volt part of CMV and TMV; the
        ' tenths digit is computed separately as the remainder.
        Dim CVSprofile As New Form, CVSok As New Button, CellVoltageMax, CellVoltageMin As Integer

        ' Labels
        Dim CVSFormabove As New Label          ' oben
        CVSFormabove.Text = "Parameters used by CVS16 to monitor cell packs. JLog transfers them to CVS16."

        CVSFormabove.Font = New Font("Microsoft Sans Serif", 6.5, FontStyle.Italic)
        CVSFormabove.ForeColor = Color.DarkSeaGreen
        CVSFormabove.Width = 200
        CVSFormabove.Height = 40
        CVSFormabove.Location = New Point(10, 10)


        Dim label1 As New Label
        label1.Text = "Takeoff Min (Cell) Voltage (TMV)"        ' Mindestspannung JLog
        label1.Width = 200
        ' Each row is placed relative to the control above it, so moving or resizing one control
        ' shifts everything below it.
        label1.Location = New Point(CVSFormabove.Left, CVSFormabove.Height + CVSFormabove.Top)

        Dim ComboBox2 As New ComboBox
        ' The combo starts 5 pixels above the bottom of its 200-pixel-wide caption label, so the
        ' two overlap; the BringToFront calls further down keep the combo drawn on top.
        ComboBox2.Location = New Point(label1.Left + 60, label1.Height + label1.Top - 5)
        ComboBox2.Width = 40
        ComboBox2.Items.AddRange(New Object() {"0.0", "0.1", "0.2", "0.3", "0.4", "0.5", "0.6", "0.7", "0.8", "0.9",
                                               "1.0", "1.1", "1.2", "1.3", "1.4", "1.5", "1.6", "1.7", "1.8", "1.9",
                                               "2.0", "2.1", "2.2", "2.3", "2.4", "2.5", "2.6", "2.7", "2.8", "2.9",
                                               "3.0", "3.1", "3.2", "3.3", "3.4", "3.5", "3.6", "3.7", "3.8", "3.9"})
        ' Clamping writes back into the TMV field itself, so simply opening the dialog already
        ' caps a stored value above 39 to 39, the last list entry (3.9).
        If TMV > 39 Then TMV = 39
        ' TMV / 10 is a Double division and CInt rounds to nearest, with ties going to even. For
        ' TMV = 37: 3.7 rounds to 4, 4 * 10 = 40 > 37, so the next line drops it to 3, and the
        ' remainder gives "3.7".
        CellVoltageMin = CInt(TMV / 10)
        If CellVoltageMin * 10 > TMV Then CellVoltageMin -= 1
        ' For TMV from 0 to 39 the remainder is the tenths digit, 0 to 9. Only the top of TMV is
        ' clamped, so this split matches the list's "X.Y" format only for non-negative values.
        Dim CellVoltageMinRest As Integer = TMV - CellVoltageMin * 10
        ComboBox2.Text = CellVoltageMin.ToString & "." & CellVoltageMinRest.ToString

        Dim label2 As New Label
        label2.Text = "V"
        label2.Location = New Point(ComboBox2.Right + 2, label1.Height + label1.Top - 5)
        label2.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)

        Dim label7 As New Label
        label7.Location = New Point(label1.Left, label1.Height + label1.Top + ComboBox2.Height + 3 - 5)
        label7.Font = New Font("Microsoft Sans Serif", 7, FontStyle.Regular)
        label7.ForeColor = Color.Blue
        label7.Width = 200
        label7.Height = 50
        ' The two checks are independent; for a language value other than "DE" or "EN", the hint
        ' label stays empty.
        If language = "DE" Then label7.Text = "Bevor JLog CVS16 zum ersten Mal Stromfluß signalisiert: Geforderte Minimalspannung jeder Zelle."
        If language = "EN" Then label7.Text = "Before JLog for the first time indicates current flow to CVS16: Required minimum voltage of each cell."

        ' A black 1-pixel-high Panel serves as the horizontal separator between two parameter
        ' blocks.
        Dim label5 As New Panel    ' Trennlinie
        ' The separator's top is the combo's bottom plus the hint label's height, pulled up by 18
        ' pixels so that it sits inside the hint label's unused lower part.
        label5.Location = New Point(label1.Left, label1.Height + ComboBox2.Height + ComboBox2.Top + label7.Height + 3 - 18)
        label5.Width = 182
        label5.Height = 1
        label5.BackColor = Color.Black

        Dim label3 As New Label
        label3.Text = "Cell Maximum Voltage (CMV)"
        label3.Width = 200
        ' Each new block starts 10 pixels below the separator above it.
        label3.Location = New Point(10, label5.Top + label5.Height + 10)

        Dim ComboBox1 As New ComboBox
        ComboBox1.Location = New Point(label3.Left + 60, label3.Height + label3.Top - 5)
        ComboBox1.Width = 40
        ComboBox1.Items.AddRange(New Object() {"0.0", "0.1", "0.2", "0.3", "0.4", "0.5", "0.6", "0.7", "0.8", "0.9",
                                               "1.0", "1.1", "1.2", "1.3", "1.4", "1.5", "1.6", "1.7", "1.8", "1.9",
                                               "2.0", "2.1", "2.2", "2.3", "2.4", "2.5", "2.6", "2.7", "2.8", "2.9",
                                               "3.0", "3.1", "3.2", "3.3", "3.4", "3.5", "3.6", "3.7", "3.8", "3.9",
                                               "4.0", "4.1", "4.2", "4.3", "4.4"})
        ' The CMV list runs from 0.0 to 4.4, so CMV is capped at 44; as with TMV, the cap is
        ' stored back into the field before the user confirms anything.
        If CMV > 44 Then CMV = 44
        CellVoltageMax = CInt(CMV / 10)
        ' Example: a stored CMV of 45 is first capped to 44; then 4.4 rounds to 4, 40 is not
        ' greater than 44, the remainder is 4, and the text becomes "4.4".
        If CellVoltageMax * 10 > CMV Then CellVoltageMax -= 1
        Dim CellVoltageMaxRest As Integer = CMV - CellVoltageMax * 10
        ComboBox1.Text = CellVoltageMax.ToString & "." & CellVoltageMaxRest.ToString

        Dim label4 As New Label
        label4.Text = "V"
        label4.Location = New Point(ComboBox1.Right + 2, label3.Height + label3.Top - 5)
        label4.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)

        Dim label8 As New Label
        label8.Location = New Point(label3.Left, label3.Height + label3.Top + ComboBox1.Height + 3 - 5)
        label8.Font = New Font("Microsoft Sans Serif", 7, FontStyle.Regular)
        label8.ForeColor = Color.Blue
        label8.Width = 210
        label8.Height = 50
        If language = "DE" Then label8.Text = "Maximal mögliche Spannung (V), die eine Zelle haben kann, von CVS16 verwendet, um ein Zellenpack zu erkennen."
        If language = "EN" Then label8.Text = "Maximum voltage (V) that a cell can have. Used by CVS16 to detect a cell pack."

        Dim label6 As New Panel    ' Trennlinie
        label6.Location = New Point(label3.Left, label3.Height + ComboBox1.Height + ComboBox1.Top + label8.Height + 3 - 18)
        label6.Width = 182
        label6.Height = 1
        label6.BackColor = Color.Black

        Dim label9 As New Label
        label9.Text = "Out Of Balance threshold (OOB)"        ' Toleranz der Zellenspannung
        label9.Width = 200
        label9.Location = New Point(10, label6.Top + label6.Height + 10)

        Dim ComboBox3 As New ComboBox
        ComboBox3.Location = New Point(label9.Left + 60, label9.Height + label9.Top - 5)
        ComboBox3.Width = 40
        ' The OOB list starts at 0.3 and ends at 3.0, and the clamp below holds OOB between 3 and
        ' 30 tenths so that the initial text is always one of the list entries.
        ComboBox3.Items.AddRange(New Object() {"0.3", "0.4", "0.5", "0.6", "0.7", "0.8", "0.9",
                                               "1.0", "1.1", "1.2", "1.3", "1.4", "1.5", "1.6", "1.7", "1.8", "1.9",
                                               "2.0", "2.1", "2.2", "2.3", "2.4", "2.5", "2.6", "2.7", "2.8", "2.9", "3.0"})
        ' Both ends are clamped here, unlike TMV and CMV: an OOB of 0 becomes 3 and shows as
        ' "0.3"; 45 becomes 30 and shows as "3.0".
        If OOB > 30 Then OOB = 30
        If OOB < 3 Then OOB = 3
        Dim Prozent, ProzentRest As Integer
        Prozent = CInt(OOB / 10)
        ' The downward correction is what turns rounding into truncation. For OOB = 25, CInt(2.5)
        ' gives 2 (ties go to even) and needs no correction. For OOB = 15, CInt(1.5) gives 2, 20 >
        ' 15, so it becomes 1 and the text is "1.5".
        If Prozent * 10 > OOB Then Prozent -= 1
        ProzentRest = OOB - Prozent * 10
        ComboBox3.Text = Prozent.ToString & "." & ProzentRest.ToString

        Dim label10 As New Label
        label10.Text = "%"
        label10.Location = New Point(ComboBox3.Right + 2, label9.Height + label9.Top - 5)
        label10.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)

        Dim label13 As New Label
        label13.Location = New Point(label9.Left, label9.Height + label9.Top + ComboBox3.Height + 3 - 5)
        label13.Font = New Font("Microsoft Sans Serif", 7, FontStyle.Regular)
        label13.ForeColor = Color.Blue
        label13.Width = 210
        label13.Height = 50
        If language = "DE" Then label13.Text = "Abweichung (%) einer Zelle von der mittleren Zellenspannung, ab der sie als außer Balance betrachtet wird."
        If language = "EN" Then label13.Text = "Deviation (%) of a cell from the average cell voltage, from which it is considered as off-balance."

        Dim label11 As New Panel    ' Trennlinie
        label11.Location = New Point(label9.Left, label9.Height + ComboBox3.Height + ComboBox3.Top + label13.Height + 3 - 18)
        label11.Width = 182
        label11.Height = 1
        label11.BackColor = Color.Black

        Dim label14 As New Label    ' label14
        label14.Text = "Outside Of the average Inner Resistance Dynamics (OOIRD)"
        label14.Width = 200
        ' Height 37 gives the long caption two lines, and because the combo is placed from the
        ' label's height, this block sits lower than the three above it.
        label14.Height = 37
        label14.Location = New Point(10, label11.Top + label11.Height + 10)

        Dim ComboBox4 As New ComboBox    ' ComboBox4
        ComboBox4.Location = New Point(label14.Left + 60, label14.Height + label14.Top - 5)
        ComboBox4.Width = 40
        ' OOIRD is a plain whole percentage, so its list holds integers and needs no tenths split.
        ComboBox4.Items.AddRange(New Object() {"5", "6", "7", "8", "9",
                                               "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20",
                                               "21", "22", "23", "24", "25", "26", "27", "28", "29", "30",
                                               "31", "32", "33", "34", "35", "36", "37", "38", "39", "40"})
        ' Clamped to 5 through 40, matching the first and last list entries; the value is shown
        ' with ToString directly.
        If OOIRD > 40 Then OOIRD = 40
        If OOIRD < 5 Then OOIRD = 5
        ComboBox4.Text = OOIRD.ToString

        Dim label15 As New Label    ' label15
        label15.Text = "%"
        label15.Location = New Point(ComboBox4.Right + 2, label14.Height + label14.Top - 5)
        label15.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)

        Dim label16 As New Label    ' label16
        label16.Location = New Point(label14.Left, label14.Height + label14.Top + ComboBox4.Height + 3 - 5)
        label16.Font = New Font("Microsoft Sans Serif", 7, FontStyle.Regular)
        label16.ForeColor = Color.Blue
        label16.Width = 210
        label16.Height = 50
        If language = "DE" Then label16.Text = "Abweichung (%) der Spannungsdynamik einer Zelle von der anderer Zellen, ab der sie als ""weich"" betrachtet wird."
        If language = "EN" Then label16.Text = "Deviation (%) of the voltage dynamics of a cell from the other cells, from which it is considered as a ""soft""."

        '  Buttons
        CVSok.Location = New Point(145, 495)
        ' Done is placed at a fixed point near the bottom of the 550-pixel form, not relative to
        ' the rows above it, so adding rows means moving it by hand.
        CVSok.Text = "Done"
        ' Done has no click handler; assigning it as the form's CancelButton gives it the Cancel
        ' dialog result, so clicking it or pressing Esc closes the modal dialog.
        CVSprofile.CancelButton = CVSok

        ' Controls added earlier sit above later ones in the z-order, so each combo would end up
        ' under the wide caption label added just before it without the BringToFront calls below.
        CVSprofile.Controls.Add(CVSok)
        CVSprofile.Controls.Add(CVSFormabove)
        CVSprofile.Controls.Add(label1)
        CVSprofile.Controls.Add(ComboBox2)
        CVSprofile.Controls.Add(label7)
        CVSprofile.Controls.Add(label2)
        CVSprofile.Controls.Add(label5)
        CVSprofile.Controls.Add(label3)
        CVSprofile.Controls.Add(ComboBox1)
        CVSprofile.Controls.Add(label8)
        CVSprofile.Controls.Add(label4)
        CVSprofile.Controls.Add(label6)
        CVSprofile.Controls.Add(label9)
        CVSprofile.Controls.Add(ComboBox3)
        CVSprofile.Controls.Add(label13)
        CVSprofile.Controls.Add(label10)
        CVSprofile.Controls.Add(label11)
        CVSprofile.Controls.Add(label14)
        CVSprofile.Controls.Add(ComboBox4)
        CVSprofile.Controls.Add(label15)
        CVSprofile.Controls.Add(label16)

        ' Raises every combo, hint label, unit label and separator above the overlapping caption
        ' labels, so none of them is hidden or made unclickable.
        ComboBox2.BringToFront()
        label7.BringToFront()
        label5.BringToFront()
        ComboBox1.BringToFront()
        label8.BringToFront()
        label6.BringToFront()
        ComboBox3.BringToFront()
        label10.BringToFront()
        label13.BringToFront()
        label11.BringToFront()
        ComboBox4.BringToFront()
        label15.BringToFront()
        label16.BringToFront()

        CVSprofile.Text = "CVS16 Properties"
        ' A fixed, non-resizable dialog keeps the absolute pixel layout intact.
        CVSprofile.FormBorderStyle = FormBorderStyle.FixedDialog
        CVSprofile.MaximizeBox = False
        CVSprofile.MinimizeBox = False
        CVSprofile.StartPosition = FormStartPosition.CenterScreen
        CVSprofile.Width = 230
        CVSprofile.Height = 550
        ' ShowDialog blocks until the dialog closes; the form is closed but not yet disposed, so
        ' its combo texts can still be read below.
        CVSprofile.ShowDialog()
        ' The dialog has no cancel path, so these four values are always read back once ShowDialog
        ' returns. Val reads "3.7" with a dot even under a German locale. Multiplying by ten can
        ' give 37.000000000000004, and CInt rounds that back to 37.
        TMV = CInt(Val(ComboBox2.Text) * 10)
        ' Same conversion as TMV: "4.2" reads as 4.2 and is stored as 42 tenths.
        CMV = CInt(Val(ComboBox1.Text) * 10)
        OOB = CInt(Val(ComboBox3.Text) * 10)
        ' ComboBox text can be typed freely. A value outside the list is stored as typed and only
        ' clamped the next time the dialog opens. Empty text or text that is not a number reads
        ' as 0.
        OOIRD = CInt(Val(ComboBox4.Text))
        ' Disposing must come after all four reads, because the combos are disposed along with the
        ' form.
        CVSprofile.Dispose()
        ' Called only after all four fields have been updated, so it sees the new values.
        showline()
    End Sub
    ''' <summary>
    ''' The dialog opens only for the two DB2 texts that include CVS16; for any other selection the
    ''' click does nothing.
    ''' </summary>
    Private Sub DB2Button_Click(sender As Object, e As EventArgs) Handles DB2Button.Click
        If DB2.Text = "CVS16" Or DB2.Text = "CVS+HV²BEC" Then CreateMyFormCVS()
    End Sub
    ''' <summary>
    ''' A second entry point with the same guard, so both controls open the same dialog under the
    ''' same condition.
    ''' </summary>
    Private Sub CVSproperties_Click(sender As Object, e As EventArgs) Handles CVSproperties.Click
        If DB2.Text = "CVS16" Or DB2.Text = "CVS+HV²BEC" Then CreateMyFormCVS()
    End Sub
#End Region
#Region "CCLL Filter 3"
    Private Sub CCfilterComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CCfilterComboBox.SelectedIndexChanged
        ' AH3ena is true only for the exact text "CCLL Filter 3"; selecting any other entry clears
        ' it before showline runs.
        If CCfilterComboBox.Text = "CCLL Filter 3" Then AH3ena = True Else AH3ena = False
        showline()
    End Sub
#End Region

    Private Sub iFULLbutton_Click(sender As System.Object, e As System.EventArgs) Handles iFULLbutton.Click
        ' Each version message follows the same layout: German sentence, dashed divider, English
        ' sentence, with the lines joined by Chr(10) & Chr(13).
        MsgBox("JLog2.6 als initiale Vollversion, keine software-enabled Funktion." & Chr(10) & Chr(13) &
               "                 ----------------------------------------------" & Chr(10) & Chr(13) &
               "JLog2.6 as initial full version, no software-enabled feature.")
    End Sub

    Private Sub FULLbutton_Click(sender As System.Object, e As System.EventArgs) Handles FULLbutton.Click
        MsgBox("JLog2.6, software-enabled Version, aufgerüstet auf Vollversion." & Chr(10) & Chr(13) &
               "                 ----------------------------------------------" & Chr(10) & Chr(13) &
               "JLog2.6 as software-enabled version, upgraded to full version.")
    End Sub

    ''' <summary>
    ''' The LO text states which features that version keeps (logging, alarms) and which it lacks
    ''' (telemetry, boxes, live stream).
    ''' </summary>
    Private Sub LObutton_Click(sender As System.Object, e As System.EventArgs) Handles LObutton.Click
        MsgBox("JLog2.6, software-enabled Version, aufgerüstet auf LO-Version: Logging, Alarme via Alarmleitungen und im Log. Keine Telemetrie, Boxen oder Livestream." & Chr(10) & Chr(13) &
               "                 ----------------------------------------------------------" & Chr(10) & Chr(13) &
               "JLog2.6 as software-enabled version, upgraded to LO version: Logging, alarms via alarm lines and in log. No telemetry, boxes nor live stream.")
    End Sub

    Private Sub GWbutton_Click(sender As System.Object, e As System.EventArgs) Handles GWbutton.Click
        MsgBox("JLog2.6, software-enabled Version, Basisvariante GW: Kein Logging." & Chr(10) & Chr(13) &
               "                 -----------------------------------------------------" & Chr(10) & Chr(13) &
               "JLog2.6 as software-enabled version, base variant GW: No logging.")
    End Sub

    ''' <summary>
    ''' Each tick flips DB2Button between yellow and lawn green and shows CVSproperties only in the
    ''' yellow phase, so both blink together. When DB2 shows "-", the flipping stops and both keep
    ''' whatever state they last had.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If DB2.Text <> "-" Then
            ' Any colour other than yellow, including the button's initial one, counts as the
            ' green phase, so the next tick turns the button yellow.
            If DB2Button.BackColor = Color.Yellow Then      ' CVS16
                DB2Button.BackColor = Color.LawnGreen
                CVSproperties.Visible = False
            Else
                DB2Button.BackColor = Color.Yellow
                CVSproperties.Visible = True
            End If
        End If
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Blinking runs only while a real JLog2 entry is chosen; the two placeholder texts freeze
        ' Label100 and Label113 in their current state.
        If JLog2select.Text <> "none selected" And JLog2select.Text <> "--------------------" Then
            ' Toggles Label100 on every qualifying tick.
            If Not Label100.Visible Then Label100.Visible = True Else Label100.Visible = False
            ' Label113 toggles only while at least one of the four version buttons is visible, so
            ' its phase can drift apart from Label100's.
            If iFULLbutton.Visible Or GWbutton.Visible Or LObutton.Visible Or FULLbutton.Visible Then
                If Not Label113.Visible Then Label113.Visible = True Else Label113.Visible = False
            End If
        End If
    End Sub

#Region "Mouse"
    ''' <summary>
    ''' Each Mousehover/Mouseup pair writes the same help text, so the text is set again when a
    ''' mouse button is released over the control, not only when the pointer first rests on it.
    ''' </summary>
    Private Sub DB2_Mousehover(sender As Object, e As EventArgs) Handles DB2.MouseHover
        If language = "DE" Then helpbox.Text = "Datenbus2 (Datenbus1 formt der Option Port für SPEKTRUM oder HiTec Telemetrie)" & Chr(10) & Chr(13) _
                                             & "Hier werden komplexe Sensoren der ""JLog-Welt"" angeschlossen, CVS16, HV²BEC, MS-1"
        If language = "EN" Then helpbox.Text = "Databus2 (Databus1 builds the Option Port for SPEKTRUM or HiTec telemetry)" & Chr(10) & Chr(13) _
                                             & "Here complex sensors of the ""JLog world"" are connected, CVS16, HV²BEC, MS-1"
    End Sub
    Private Sub DB2_Mouseup(sender As Object, e As EventArgs) Handles DB2.MouseUp
        If language = "DE" Then helpbox.Text = "Datenbus2 (Datenbus1 formt der Option Port für SPEKTRUM oder HiTec Telemetrie)" & Chr(10) & Chr(13) _
                                             & "Hier werden komplexe Sensoren der ""JLog-Welt"" angeschlossen, CVS16, HV²BEC, MS-1"
        If language = "EN" Then helpbox.Text = "Databus2 (Databus1 builds the Option Port for SPEKTRUM or HiTec telemetry)" & Chr(10) & Chr(13) _
                                             & "Here complex sensors of the ""JLog world"" are connected, CVS16, HV²BEC, MS-1"
    End Sub
    ''' <summary>
    ''' SubDevices and subdevused show identical help text, so the two controls describe the same
    ''' Databus1 usage.
    ''' </summary>
    Private Sub Subdevices_Mousehover(sender As Object, e As EventArgs) Handles SubDevices.MouseHover
        If language = "DE" Then helpbox.Text = "Nutzungsanzeige: Datenbus1 am Option Port (für SPEKTRUM oder HiTec Telemetrie)"
        If language = "EN" Then helpbox.Text = "Use display: Databus1 on Option Port (for SPEKTRUM or HiTec telemetry)"
    End Sub
    Private Sub SubDevices_Mouseup(sender As Object, e As EventArgs) Handles SubDevices.MouseUp
        If language = "DE" Then helpbox.Text = "Nutzungsanzeige: Datenbus1 am Option Port (für SPEKTRUM oder HiTec Telemetrie)"
        If language = "EN" Then helpbox.Text = "Use display: Databus1 on Option Port (for SPEKTRUM or HiTec telemetry)"
    End Sub
    Private Sub subdevused_Mousehover(sender As Object, e As EventArgs) Handles subdevused.MouseHover
        If language = "DE" Then helpbox.Text = "Nutzungsanzeige: Datenbus1 am Option Port (für SPEKTRUM oder HiTec Telemetrie)"
        If language = "EN" Then helpbox.Text = "Use display: Databus1 on Option Port (for SPEKTRUM or HiTec telemetry)"
    End Sub
    Private Sub subdevused_Mouseup(sender As Object, e As EventArgs) Handles subdevused.MouseUp
        If language = "DE" Then helpbox.Text = "Nutzungsanzeige: Datenbus1 am Option Port (für SPEKTRUM oder HiTec Telemetrie)"
        If language = "EN" Then helpbox.Text = "Use display: Databus1 on Option Port (for SPEKTRUM or HiTec telemetry)"
    End Sub
    ''' <summary>
    ''' Kport and Kbutton likewise share one help text.
    ''' </summary>
    Private Sub Kport_Mousehover(sender As Object, e As EventArgs) Handles Kport.MouseHover
        If language = "DE" Then helpbox.Text = "Nutzungsanzeige: ""KOSMIK Port"""
        If language = "EN" Then helpbox.Text = "Use display: ""KOSMIK Port"""
    End Sub
    Private Sub Kport_Mouseup(sender As Object, e As EventArgs) Handles Kport.MouseUp
        If language = "DE" Then helpbox.Text = "Nutzungsanzeige: ""KOSMIK Port"""
        If language = "EN" Then helpbox.Text = "Use display: ""KOSMIK Port"""
    End Sub
    Private Sub Kbutton_Mousehover(sender As Object, e As EventArgs) Handles Kbutton.MouseHover
        If language = "DE" Then helpbox.Text = "Nutzungsanzeige: ""KOSMIK Port"""
        If language = "EN" Then helpbox.Text = "Use display: ""KOSMIK Port"""
    End Sub
    Private Sub Kbutton_Mouseup(sender As Object, e As EventArgs) Handles Kbutton.MouseUp
        If language = "DE" Then helpbox.Text = "Nutzungsanzeige: ""KOSMIK Port"""
        If language = "EN" Then helpbox.Text = "Use display: ""KOSMIK Port"""
    End Sub
    ''' <summary>
    ''' The Pitot help text is built with Chr(10) alone between its three lines.
    ''' </summary>
    Private Sub PitotLabel3_Mousehover(sender As Object, e As EventArgs) Handles Pitotlabel3.MouseHover
        If language = "DE" Then helpbox.Text = "Zwei Elemente, um den Geschwindigkeitsmessbereich zu konfigurieren:" & Chr(10) _
                                               & "  Lötbrücke am SM#2560" & Chr(10) _
                                               & "  Spannungsmessbereich des A/D-Wandlers in JLog"
        If language = "EN" Then helpbox.Text = "Two elements to configure the speed measuring range:" & Chr(10) _
                                               & "  Solder bridge on SM#2560" & Chr(10) _
                                               & "  Voltage range of the ADC in JLog"
    End Sub
    Private Sub PitotLabel3_Mouseup(sender As Object, e As EventArgs) Handles Pitotlabel3.MouseUp
        If language = "DE" Then helpbox.Text = "Zwei Elemente, um den Geschwindigkeitsmessbereich zu konfigurieren:" & Chr(10) _
                                               & "  Lötbrücke am SM#2560" & Chr(10) _
                                               & "  Spannungsmessbereich des A/D-Wandlers in JLog"
        If language = "EN" Then helpbox.Text = "Two elements to configure the speed measuring range:" & Chr(10) _
                                               & "  Solder bridge on SM#2560" & Chr(10) _
                                               & "  Voltage range of the ADC in JLog"
    End Sub
#End Region

End Class
