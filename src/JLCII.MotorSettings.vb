' Event handlers for the motor and gearing settings copy each control's value into a form field,
' check it against the other gearing values, and call showline() to refresh the display. Every
' handler first returns early when selb4() is true. Gearing is entered either as pinion and main
' gear tooth counts or as a direct ratio, and the two radio-style buttons switch which control set
' is enabled. When a value is rejected, the handler restores the previous value and beeps unless
' the matching justreading_ flag equals 1. Handle_ClearAlarms shows the ClearAlarms button when
' any limit or sensor alarm is active, and shows the one telemetry panel chosen by CT.
Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    Private Sub Poles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Poles.SelectedIndexChanged

        If selb4() Then
            Exit Sub
        End If

        ' The first change event after load only sets started, so the value set at startup is not
        ' applied. Every later change derives the pole count from the entry's text.
        If started Then
            ' 99 marks "no named entry matched". Names in the list carry a leading space, so "
            ' A40" gives 8 while a plain number such as "12" falls through to the numeric
            ' conversion below.
            npoles = 99

            Select Case Poles.Text
                Case " KIRA"
                    npoles = 2
                Case " FUN"
                    npoles = 2
                Case " KBM"
                    npoles = 4
                Case " Align250SP"
                    npoles = 6
                Case " Align400x"
                    npoles = 6
                Case " Align450x"
                    npoles = 6
                Case " Align500x"
                    npoles = 6
                Case " Align600x"
                    npoles = 6
                Case " Align650x"
                    npoles = 6
                Case " HK2221"
                    npoles = 6
                Case " HK3026-1600"
                    npoles = 6
                Case " HK3026-1900"
                    npoles = 6
                Case " TANGO"
                    npoles = 6
                Case " A40"
                    npoles = 8
                Case " A50 ET"
                    npoles = 8
                Case " HK3026-1000"
                    npoles = 8
                Case " HK3026-1210"
                    npoles = 8
                Case " HK4015"
                    npoles = 8
                Case " HK4020"
                    npoles = 8
                Case " HK4025"
                    npoles = 8
                Case " HK4035-xxx"
                    npoles = 8
                Case " HK4225"
                    npoles = 8
                Case " Align700M"
                    npoles = 10
                Case " Align700MX"
                    npoles = 10
                Case " PYRO"
                    npoles = 10
                Case " HK3026-880"
                    npoles = 10
                Case " HK3026-1400"
                    npoles = 10
                Case " HKIII 4025" ' // extension
                    npoles = 10
                Case " HK4035-560"
                    npoles = 10
                Case " ORBIT 25-08"
                    npoles = 10
                Case " ORBIT 30-12"
                    npoles = 10
                Case " PYRO xxx"
                    npoles = 10
                Case " PYRO 600-11"
                    npoles = 10
                Case " PYRO 600-12"
                    npoles = 10
                Case " PYRO 650"
                    npoles = 10
                Case " PYRO 700"
                    npoles = 10
                Case " KORA"
                    npoles = 14
                Case " KORATOP"
                    npoles = 14
                Case " PYRO 600-8"
                    npoles = 14
                Case " PYRO 600-9"
                    npoles = 14
                Case " DANCER"
                    npoles = 16
            End Select

            ' A text that matches no name is taken as a literal pole count.
            If npoles = 99 Then
                npoles = CInt(Poles.Text)
            End If

            PoleDis.Text = npoles.ToString

            showline()
        Else
            started = True
        End If
    End Sub

    Private Sub Pinion_ValueChanged(sender As Object, e As EventArgs) Handles Pinion.ValueChanged

        Dim temp As Integer

        If selb4() Then
            Exit Sub
        End If

        temp = tpinion
        tpinion = Convert.ToInt32(Pinion.Value)

        ' The pinion must not exceed the main gear, and the reduction must not exceed 50. For
        ' example, tgear 200 with tpinion 3 gives 66.7, so 3 is rejected. VB's "/" yields a
        ' Double, so a zero pinion with a positive gear gives infinity and is rejected too.
        If (tpinion > tgear) Or ((tgear / tpinion) > 50) Then
            If justreading_tpinion <> 1 Then
                Beep()
            End If
            tpinion = temp
            ' Writing the old value back raises this event again. The restored value passes the
            ' check, so the re-entry ends in showline().
            Pinion.Value = tpinion
        End If

        showline()
    End Sub

    Private Sub Maingear_ValueChanged(sender As Object, e As EventArgs) Handles Maingear.ValueChanged

        Dim temp As Integer

        If selb4() Then
            Exit Sub
        End If

        temp = tgear
        tgear = Convert.ToInt32(Maingear.Value)

        ' The tpinion > 0 guard keeps the ratio test from dividing by an unset pinion.
        If (tpinion > 0) And ((tpinion > tgear) Or ((tgear / tpinion) > 50)) Then
            If justreading_tgear <> 1 Then
                Beep()
            End If
            tgear = temp
            Maingear.Value = tgear
        End If

        ' Any gear change clears both fractional ratio fields, which runs their handlers.
        HZR01.Value = 0
        HZR001.Value = 0

        showline()
    End Sub

    Private Sub HZR01_ValueChanged(sender As Object, e As EventArgs) Handles HZR01.ValueChanged

        If selb4() Then
            Exit Sub
        End If

        ' This test uses >= while the tooth-count handlers allow exactly 50. For example, 500/10
        ' is accepted as a gear pair, but its fractional parts are forced to 0.
        If (tgear / tpinion) >= 50 Then
            If justreading_hzr01val <> 1 Then
                Beep()
            End If
            hzr01val = 0
            HZR01.Value = 0
        Else
            hzr01val = Convert.ToInt32(HZR01.Value)
        End If

        showline()
    End Sub

    Private Sub HZR001_ValueChanged(sender As Object, e As EventArgs) Handles HZR001.ValueChanged
        If selb4() Then
            Exit Sub
        End If

        If (tgear / tpinion) >= 50 Then
            If justreading_hzr001val <> 1 Then
                Beep()
            End If
            hzr001val = 0
            HZR001.Value = 0
        Else
            hzr001val = Convert.ToInt32(HZR001.Value)
        End If

        showline()
    End Sub

    Private Sub R1_ValueChanged(sender As Object, e As EventArgs) Handles R1.ValueChanged
        If selb4() Then
            Exit Sub
        End If

        r1v = Convert.ToInt32(R1.Value)

        ' At a whole ratio of 50 or more, the tenths and hundredths are cleared rather than
        ' rejected, with no beep.
        If r1v >= 50 Then
            r01v = 0
            r001v = 0
            R01.Value = 0
            R001.Value = 0
        End If

        showline()
    End Sub

    Private Sub R01_ValueChanged(sender As Object, e As EventArgs) Handles R01.ValueChanged
        If selb4() Then
            Exit Sub
        End If

        r01v = Convert.ToInt32(R01.Value)

        If r1v >= 50 Then
            If justreading_r01v <> 1 Then
                Beep()
            End If
            r01v = 0
            r001v = 0
            R01.Value = 0
            R001.Value = 0
        End If

        showline()
    End Sub

    Private Sub R001_ValueChanged(sender As Object, e As EventArgs) Handles R001.ValueChanged
        If selb4() Then
            Exit Sub
        End If

        r001v = Convert.ToInt32(R001.Value)

        ' showline() runs before the limit check here, so any clearing below is redisplayed only
        ' when the reset value raises R001's change event again.
        showline()

        If r1v >= 50 Then
            If justreading_r001v <> 1 Then
                Beep()
            End If
            r01v = 0
            r001v = 0
            R01.Value = 0
            R001.Value = 0
        End If
    End Sub

    Private Sub gearbutton_CheckedChanged(sender As Object, e As EventArgs) Handles gearbutton.CheckedChanged
        If selb4() Then
            Exit Sub
        End If

        ' A CheckState of Unchecked converts to False, and any other state converts to True.
        If gearbutton.CheckState Then
            usegear = True
            Pinion.Enabled = True
            Maingear.Enabled = True
            HZR01.Enabled = True
            HZR001.Enabled = True

            R1.Enabled = False
            R01.Enabled = False
            R001.Enabled = False
            ' Unchecking the partner raises its handler. That handler's else branch sets this
            ' button back to its current state, which raises no further event, so the pair settles
            ' with exactly one checked.
            ratiobutton.Checked = False

        Else
            usegear = False
            Pinion.Enabled = False
            Maingear.Enabled = False
            HZR01.Enabled = False
            HZR001.Enabled = False

            R1.Enabled = True
            R01.Enabled = True
            R001.Enabled = True
            ratiobutton.Checked = True
        End If

        showline()

    End Sub

    Private Sub ratiobutton_CheckedChanged(sender As Object, e As EventArgs) Handles ratiobutton.CheckedChanged
        If selb4() Then
            Exit Sub
        End If

        If ratiobutton.CheckState Then
            usegear = False
            Pinion.Enabled = False
            Maingear.Enabled = False
            HZR01.Enabled = False
            HZR001.Enabled = False

            R1.Enabled = True
            R01.Enabled = True
            R001.Enabled = True
            gearbutton.Checked = False
        Else
            usegear = True
            Pinion.Enabled = True
            Maingear.Enabled = True
            HZR01.Enabled = True
            HZR001.Enabled = True

            R1.Enabled = False
            R01.Enabled = False
            R001.Enabled = False
            gearbutton.Checked = True
        End If

        showline()
    End Sub


    Private Sub LogStop_CheckedChanged(sender As Object, e As EventArgs) Handles LogStop.CheckedChanged
        If selb4() Then
            Exit Sub
        End If

        ' The raw CheckState value is stored, not a Boolean.
        setlogstop = LogStop.CheckState

        ' extRPMaffecting is usable only while LogStop is on and PPR is positive. Turning LogStop
        ' off also clears LSextrpm.
        If LogStop.Checked = False Then
            extRPMaffecting.Checked = False ' so far not jet used as a function
            extRPMaffecting.Enabled = False
            LSextrpm = 0
        Else
            If PPR > 0 Then
                extRPMaffecting.Enabled = True
            End If
        End If

        showline()
    End Sub

    Private Sub Reset_CheckedChanged(sender As Object, e As EventArgs) Handles Reset.CheckedChanged
        If selb4() Then
            Exit Sub
        End If

        logreset = Reset.CheckState
        showline()
    End Sub

    Private Sub HPW_CheckedChanged(sender As Object, e As EventArgs) Handles HPW.CheckedChanged
        If selb4() Then
            Exit Sub
        End If

        hpwflag = HPW.CheckState
        showline()
    End Sub

    Private Sub Handle_ClearAlarms()

        ' VB's And and Or evaluate every operand, so all the controls here are read on each call.
        ' The CVSena term is met above a threshold. For example, Voltage0 = 2 with Voltage00 = 30
        ' enables the button, while 2 with 25 does not.
        If (capalim > 0) Or (voltagelimit0 > 0) Or (TPAlimit > 0) Or (ubecdipflag > 0) Or _
        (((ExtTempSensors.Text = "analog") And (extt3 <> 0))) Or _
        (CVSena = True And (((Voltage0.Value = 2) And (Voltage00.Value > 25)) Or (Voltage0.Value > 2))) Or _
        ((((ExtTempSensors.Text = "digital") Or (ExtTempSensors_reduced.Text <> "none")) And (((extt3 <> 0) Or (extt4 <> 0) Or (extt5 <> 0)))) Or _
        (HVBECena And extt2 <> 0)) Then
            ClearAlarms.Enabled = True
            ClearAlarms.Visible = True
            ClearAlarms.BackColor = Color.Red
        Else
            ClearAlarms.Enabled = False
            ClearAlarms.Visible = False
            ClearAlarms.BackColor = Color.LightGray
        End If

        ' All panels are hidden first, so at most one is visible afterwards. A CT value not listed
        ' below leaves them all hidden.
        Telemetry_Jbase.Visible = False
        Telemetry.Visible = False
        Telemetry_CC.Visible = False
        Telemetry_reduced.Visible = False
        Telemetry_reduced_CC.Visible = False
        telemetry_JTX.Visible = False
        telemetry_JTX_CC.Visible = False
        telemetry_JR.Visible = False
        telemetry_JR_CC.Visible = False
        telemetry_FR.Visible = False
        telemetry_FR_CC.Visible = False
        telemetryHoTT.Visible = False
        Telemetry_reduced2.Visible = False
        Telemetry_reduced3.Visible = False

        ' Codes in the 40s, 50s and 110s share a panel per type. Most 120s codes select a separate
        ' CC variant, except 124, which shares the HoTT panel, and 125, which has its own panel.
        Select Case CT

            Case 50, 110
                Telemetry_Jbase.Visible = True

            Case 41, 51, 111
                Telemetry.Visible = True
            Case 121
                Telemetry_CC.Visible = True
            Case 42, 52, 112
                Telemetry_reduced.Visible = True
            Case 122
                Telemetry_reduced_CC.Visible = True
            Case 43, 53, 113
                telemetry_JTX.Visible = True
            Case 123
                telemetry_JTX_CC.Visible = True
            Case 46, 56, 116 'junsi, founder style
                telemetry_JR.Visible = True
            Case 48, 58, 118 'funtek
                telemetry_FR.Visible = True

            Case 126
                telemetry_JR_CC.Visible = True
            Case 128 'funtek CC
                telemetry_FR_CC.Visible = True

            Case 44, 54, 114, 124
                telemetryHoTT.Visible = True
            Case 125
                Telemetry_reduced2.Visible = True
            Case 45, 55, 115
                Telemetry_reduced3.Visible = True
        End Select
    End Sub

End Class
