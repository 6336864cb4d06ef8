' Event handlers of the configuration form that turn control choices into the numeric settings
' shown on the command line, and that show help texts in German or English. The sensor-address,
' baud-rate and alarm-line-type handlers first call selb4, which blocks the edit until a logger
' type is chosen. Each settings handler updates shared fields such as mpxsensors, ftdispeedclean,
' altypeoffset, ftdispeed, smodeline, extt1 and baud, then calls showline so the displayed line
' reflects the change. The baud code and the alarm-line offset are summed into ftdispeed by both
' of their handlers, so a change to either one recomputes the same sum. Click, MouseUp and
' MouseHover handlers fill helpbox with text chosen by language, and for some controls also by the
' device code CT or by HSS.
Partial Public Class JLCII
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Stores the chosen RPM sensor address in slot 15 of mpxsensors and keeps addresses unique
    ''' across slots 0 to 14. If another slot already holds the same address, mpxrpmmval and the box
    ''' text go back to the previous choice. For example, choosing 5 while slot 3 holds 5 restores
    ''' the earlier address.
    ''' </summary>
    Private Sub MPXrpmM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MPXrpmM.SelectedIndexChanged
        If selb4() = True Then ' wenn Logger/MPX nicht gewählt, nichts tun,
            Exit Sub
        End If
        Dim prevval As Integer = mpxrpmmval ' aktuellen Wert merken
        ' "-" is stored as 16. The loop below skips 16, so switching the sensor off never counts
        ' as a conflict.
        If MPXrpmM.Text = "-" Then mpxrpmmval = 16 Else mpxrpmmval = CInt(MPXrpmM.Text) 'ausgewählte Adresse
        mpxsensors(15) = mpxrpmmval ' und aufzeichnen
        ' This is only a warning for addresses 0 and 1 in MPX mode. The address is still kept.
        If COMuse = "MPX" And (mpxsensors(15) = 0 Or mpxsensors(15) = 1) Then
            MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & _
                   "Addresses 0 and 1 often used by the receiver!")
        End If
        Dim zahler As Integer = 0
        For zahler = 0 To 15 ' ist Adresse bereits belegt? Deshalb = 16, also aus!
            If Not mpxsensors(zahler) = 16 And Not zahler = 15 Then ' checke alle belegten Adressen außer sich selbst (#15)
                If mpxsensors(zahler) = mpxrpmmval Then
                    ' Only mpxrpmmval and the box text are reset here. The message appears only in
                    ' MPX mode, so in other modes the reset happens silently.
                    mpxrpmmval = prevval  ' setze zurück aufs Prevval
                    If prevval = 16 Then MPXrpmM.Text = "-" Else MPXrpmM.Text = prevval.ToString
                    If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf _
                   & "Sensor addresses have to be unique. Choose another address!")
                End If
            End If
        Next
        showline() ' Zeige Kommandozeile
    End Sub


    ''' <summary>
    ''' Converts the chosen baud rate into a code from 1 to 4 (19200, 38400, 57600, 115200) and adds
    ''' the alarm-line offset to get ftdispeed. For example, 57600 with offset 32 gives 3 + 32 = 35.
    ''' </summary>
    Private Sub FTDIbaudrate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTDIbaudrate.SelectedIndexChanged
        If selb4() = True Then ' wenn Logger/MPX nicht gewählt, nichts tun,
            Exit Sub
        End If
        ftdispeedclean = CInt(FTDIbaudrate.Text)
        COMtext.Text = "OpenFormat live stream at " & FTDIbaudrate.Text & " baud"
        Dim value As Integer = ftdispeedclean
        ' A rate outside these four cases leaves ftdispeedclean at the raw baud number taken from
        ' the text.
        Select Case value
            Case 19200
                ftdispeedclean = 1
            Case 38400
                ftdispeedclean = 2
            Case 57600
                ftdispeedclean = 3
            Case 115200
                ftdispeedclean = 4
        End Select
        ' The yellow warning label is shown only for code 1 in "OF livestream" mode. Any other
        ' rate hides the label again and turns it grey.
        If ftdispeedclean = 1 And COMuse = "OF livestream" Then
            MsgBox("Verwenden Sie keine langsame SD-Karte mit dieser Baudrate für den Livestream!" & vbLf & _
                   "Don't use a slow SD card with this baudrate for the live stream!")
            warning19k2.BackColor = Color.Yellow
            warning19k2.Visible = True
        Else
            warning19k2.BackColor = Color.LightGray
            warning19k2.Visible = False
        End If
        ' This is the same sum as in Alinetype_SelectedIndexChanged, so whichever of the two
        ' handlers runs last sets the current value.
        ftdispeed = ftdispeedclean + altypeoffset
        showline() ' Zeige Kommandozeile
    End Sub


    ''' <summary>
    ''' Below CT 90, a click opens the voltage panel, but only when the panel is hidden and
    ''' tempsensor is "Voltage" or "Volt+digiTmp". At CT 90 and above, the click goes to
    ''' JLog25_Adaptor under the stated condition.
    ''' </summary>
    Private Sub AdapterNeeded_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdapterNeeded.Click
        If CT < 90 Then
            If VoltageBox.Visible = False And (tempsensor = "Voltage" Or tempsensor = "Volt+digiTmp") Then
                VoltageBox.Visible = True
                VoltageBox.BringToFront()
            End If
        Else
            If Not (tempsensor = "Voltage" And (alarmlin = 0) And rpmSENSOR.Value = 0) _
                    Or (tempsensor = "Voltage" Or tempsensor = "Volt+digiTmp") Then
                JLog25_Adaptor()
            End If
        End If


    End Sub


    ''' <summary>
    ''' Carries the same logic as AdapterNeeded_Click, so both controls act alike. A change to one
    ''' should be made in the other too.
    ''' </summary>
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If CT < 90 Then

            If VoltageBox.Visible = False And (tempsensor = "Voltage" Or tempsensor = "Volt+digiTmp") Then
                VoltageBox.Visible = True
                VoltageBox.BringToFront()
            End If
        Else
            If Not (tempsensor = "Voltage" And (alarmlin = 0) And rpmSENSOR.Value = 0) _
                    Or (tempsensor = "Voltage" Or tempsensor = "Volt+digiTmp") Then
                JLog25_Adaptor()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Each of these image handlers hides the picture that was clicked.
    ''' </summary>
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click 'Baudratenschema schließen
        PictureBox5.Visible = False
    End Sub


    Private Sub PictureBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        PictureBox12.Visible = False
    End Sub


    Private Sub PictureBox13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        PictureBox13.Visible = False
    End Sub


    Private Sub PictureBox14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox14.Click
        PictureBox14.Visible = False
    End Sub


    Private Sub PictureBox20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox20.Click 'Baudratenschema schließen
        PictureBox20.Visible = False
    End Sub


    ''' <summary>
    ''' MouseUp and MouseHover set the same adapter help text. A language value other than "DE" or
    ''' "EN" leaves helpbox unchanged.
    ''' </summary>
    Private Sub PictureBox4_MouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseUp
        If language = "DE" Then
            helpbox.Text = "Klicken Sie auf das Thumbnail, um die Adapterschaltung zu sehen."
        End If
        If language = "EN" Then
            helpbox.Text = "Click on the thumbnail to see the adaptor's schematic."
        End If
    End Sub

    Private Sub PictureBox4_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseHover
        If language = "DE" Then
            helpbox.Text = "Klicken Sie auf das Thumbnail, um die Adapterschaltung zu sehen."
        End If
        If language = "EN" Then
            helpbox.Text = "Click on the thumbnail to see the adaptor's schematic."
        End If
    End Sub

    ''' <summary>
    ''' Opens the enlarged schematic in PictureBox7. PictureBox7_Click closes it again.
    ''' </summary>
    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click

        PictureBox7.Visible = True

    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        If PictureBox7.Visible = False Then
            PictureBox7.Visible = True

        Else
            PictureBox7.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Help for the connection thumbnail. It uses the same language rule as the other help
    ''' handlers.
    ''' </summary>
    Private Sub PictureBox6_MouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.MouseUp
        If language = "DE" Then
            helpbox.Text = "Klicken Sie auf das Thumbnail, um die Anschlußschaltung zu sehen."
        End If
        If language = "EN" Then
            helpbox.Text = "Click on the thumbnail to see the connection schematic."
        End If
    End Sub

    Private Sub PictureBox6_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.MouseHover
        If language = "DE" Then
            helpbox.Text = "Klicken Sie auf das Thumbnail, um die Anschlußchaltung zu sehen."
        End If
        If language = "EN" Then
            helpbox.Text = "Click on the thumbnail to see the connection schematic."
        End If
    End Sub

    ''' <summary>
    ''' Help for the Tx output selector. MouseUp and MouseHover show identical text.
    ''' </summary>
    Private Sub JLog1Tx_MouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JLog1Tx.MouseUp
        If language = "DE" Then
            helpbox.Text = "Verwendung der TX-Ausganges."
        End If
        If language = "EN" Then
            helpbox.Text = "Use of the Tx output."
        End If
    End Sub

    Private Sub JLog1Tx_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JLog1Tx.MouseHover
        If language = "DE" Then
            helpbox.Text = "Verwendung der TX-Ausganges."
        End If
        If language = "EN" Then
            helpbox.Text = "Use of the Tx output."
        End If
    End Sub

    ''' <summary>
    ''' Maps the alarm-line type to an offset of 0, 32, 64 or 128, which is added on top of the baud
    ''' code 1 to 4 so that both fit in one number. For example, "intval" at 115200 gives 64 + 4 =
    ''' 68.
    ''' </summary>
    Private Sub Alinetype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alinetype.SelectedIndexChanged
        If selb4() = True Then ' wenn Logger/MPX nicht gewählt, nichts tun,
            Exit Sub
        End If
        ' A text matching none of the four cases keeps the previous altypeoffset and linetype.
        Select Case Alinetype.Text
            Case "switch"
                altypeoffset = 0
                linetype = " (switched)"
            Case "flash"
                altypeoffset = 32
                linetype = " (flash)"
            Case "intval"
                altypeoffset = 64
                linetype = " (interval)"
            Case "Morse"
                altypeoffset = 128
                linetype = " (Morse)"
        End Select
        ' ftdispeed is recomputed before ProcessHardwareConfig and showline run.
        ftdispeed = ftdispeedclean + altypeoffset ' Speed jeweils neu Berechnen wenn Alinetype geändert werden sollte
        ProcessHardwareConfig()
        showline() ' Zeige Kommandozeile
    End Sub

    Private Sub jlogselector_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jlogselector.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Encodes the calibration value in smodeline as sign and magnitude: the magnitude is shifted
    ''' left one bit, and 128 is added when the value is negative. For example, -3 gives 3 &lt;&lt;
    ''' 1 = 6, plus 128 = 134; +5 gives 10; 0 gives 0. Bit 0 always stays clear, and a magnitude of
    ''' 64 or more would reach bit 7, the sign bit.
    ''' </summary>
    Private Sub ImotCal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImotCal.ValueChanged
        ImotCalVal = CInt(ImotCal.Value)
        If ImotCalVal < 0 Then
            smodeline = ImotCalVal * -1
        Else
            smodeline = ImotCalVal
        End If
        smodeline = smodeline << 1
        If ImotCalVal < 0 Then
            smodeline = smodeline + 128 ' Vorzeichen berücksichtigen
        End If
        showline() ' Zeige Kommandozeile
    End Sub

    ''' <summary>
    ''' The help text is chosen by the device code CT: 110–119, 120–129, 81 or 82, and 40–59 each
    ''' get their own wording. The ranges don't overlap, so at most one text is set, and any other
    ''' CT leaves helpbox as it was.
    ''' </summary>
    Private Sub ImotCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImotCal.Click
        If language = "DE" Then
            If CT > 109 And CT < 120 Then
                helpbox.Text = "Motorstrom-Kalibrator, um eine Abweichung des entsprechenden Shunts im JIVE auszugleichen." & vbCrLf & vbLf _
                & "Wirkt auf I-Motor, I-Motor/Int und, über die Berechnung im JLog, auf Capacity(mAh)." & vbCrLf _
                & "Die Wirkung ist u.U. nicht linear zur Abweichung in mAh, da die Rohstrommessung des JIVE kalibriert wird."
            End If
            If CT > 119 And CT < 130 Then
                helpbox.Text = "Motorstrom-Kalibrator, um eine Abweichung des entsprechenden Shunts im Castle Creations ESC auszugleichen." & vbCrLf & vbLf _
                & "Wirkt auf I-Motor und, über die Berechnung in JLog, auf Capacity(mAh)."
            End If
            If CT = 81 Or CT = 82 Then
                helpbox.Text = "Motorstrom-Kalibrator, um eine Abweichung des Stromsensors C200 auszugleichen." & vbCrLf & vbLf _
                & "Wirkt auf I-Motor und, über die Berechnung in JLog, auf Capacity(mAh)."
            End If
            If CT > 39 And CT < 60 Then
                helpbox.Text = "Kalibrator, um eine Abweichung der Messungen, I-Motor, Capacity(mAh), eines KOSMIK oder Graupner/SJ BLC+T auszugleichen." & vbCrLf & vbLf _
                & "Wirkt gleichermaßen auf I-Motor und Capacity(mAh)."
            End If
        End If
        If language = "EN" Then
            If CT > 109 And CT < 120 Then
                helpbox.Text = "Motor current calibrator to compensate a deviation of the corresponding shunt in the JIVE." & vbCrLf & vbLf _
                & "Acts on I-Motor, I-Motor/Int and, by calculation in JLog, on Capacity(mAh)." & vbCrLf _
                & "The effect may not be linear to a deviation in mAh because the raw current value from the JIVE is calibrated."
            End If
            If CT > 119 And CT < 130 Then
                helpbox.Text = "Motor current calibrator to compensate a deviation of the corresponding shunt in the Castle Creations ESC." & vbCrLf & vbLf _
                & "Acts on I-Motor and, by calculation in JLog, on Capacity(mAh)."
            End If
            If CT = 81 Or CT = 82 Then
                helpbox.Text = "Motor current calibrator to compensate a deviation of the current sensor C200." & vbCrLf & vbLf _
                & "Acts on I-Motor and, by calculation in JLog, on Capacity(mAh)."
            End If
            If CT > 39 And CT < 60 Then
                helpbox.Text = "Calibrator to compensate deviation of measurements, I-Motor, Capacity(mAh), by a KOSMIK or a Grauper/SJ BLC+T." & vbCrLf & vbLf _
                & "Acts equally on I-Motor and Capacity(mAh)."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same texts and CT ranges as ImotCal_Click, shown on hover.
    ''' </summary>
    Private Sub ImotCal_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImotCal.MouseHover
        If language = "DE" Then
            If CT > 109 And CT < 120 Then
                helpbox.Text = "Motorstrom-Kalibrator, um eine Abweichung des entsprechenden Shunts im JIVE auszugleichen." & vbCrLf & vbLf _
                & "Wirkt auf I-Motor, I-Motor/Int und, über die Berechnung im JLog, auf Capacity(mAh)." & vbCrLf _
                & "Die Wirkung ist u.U. nicht linear zur Abweichung in mAh, da die Rohstrommessung des JIVE kalibriert wird."
            End If
            If CT > 119 And CT < 130 Then
                helpbox.Text = "Motorstrom-Kalibrator, um eine Abweichung des entsprechenden Shunts im Castle Creations ESC auszugleichen." & vbCrLf & vbLf _
                & "Wirkt auf I-Motor und, über die Berechnung in JLog, auf Capacity(mAh)."
            End If
            If CT = 81 Or CT = 82 Then
                helpbox.Text = "Motorstrom-Kalibrator, um eine Abweichung des Stromsensors C200 auszugleichen." & vbCrLf & vbLf _
                & "Wirkt auf I-Motor und, über die Berechnung in JLog, auf Capacity(mAh)."
            End If
            If CT > 39 And CT < 60 Then
                helpbox.Text = "Kalibrator, um eine Abweichung der Messungen, I-Motor, Capacity(mAh), eines KOSMIK oder Graupner/SJ BLC+T auszugleichen." & vbCrLf & vbLf _
                & "Wirkt gleichermaßen auf I-Motor und Capacity(mAh)."
            End If
        End If
        If language = "EN" Then
            If CT > 109 And CT < 120 Then
                helpbox.Text = "Motor current calibrator to compensate a deviation of the corresponding shunt in the JIVE." & vbCrLf & vbLf _
                & "Acts on I-Motor, I-Motor/Int and, by calculation in JLog, on Capacity(mAh)." & vbCrLf _
                & "The effect may not be linear to a deviation in mAh because the raw current value from the JIVE is calibrated."
            End If
            If CT > 119 And CT < 130 Then
                helpbox.Text = "Motor current calibrator to compensate a deviation of the corresponding shunt in the Castle Creations ESC." & vbCrLf & vbLf _
                & "Acts on I-Motor and, by calculation in JLog, on Capacity(mAh)."
            End If
            If CT = 81 Or CT = 82 Then
                helpbox.Text = "Motor current calibrator to compensate a deviation of the current sensor C200." & vbCrLf & vbLf _
                & "Acts on I-Motor and, by calculation in JLog, on Capacity(mAh)."
            End If
            If CT > 39 And CT < 60 Then
                helpbox.Text = "Calibrator to compensate deviation of measurements, I-Motor, Capacity(mAh), by a KOSMIK or a Grauper/SJ BLC+T." & vbCrLf & vbLf _
                & "Acts equally on I-Motor and Capacity(mAh)."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Help explaining that the logger type and firmware come either from reading CONFIG.txt or
    ''' from this selector.
    ''' </summary>
    Private Sub jlogselector_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jlogselector.MouseHover
        If language = "DE" Then
            helpbox.Text = "CONFIG.txt einlesen, JLC erkennt JLog-Typ und Firmware-Version daraus selbst," & vbCrLf _
                         & "oder hier Typ/FW auswählen." & vbCrLf & vbLf _
                         & "Die Firmware-Version finden Sie auf der mSD-Karte in " _
                         & "JLog2:""version.txt""  bzw. JLog1:""serial+sw.txt"""
        End If
        If language = "EN" Then
            helpbox.Text = "By read-in of CONFIG.txt JLC identifies JLog type and firmware version" & vbCrLf _
                         & "-- or select type/FW here." & vbCrLf & vbLf _
                         & "The firmware version can be found on the mSD card in " _
                         & "JLog2:""version.txt"" " _
                         & " or JLog1:""serial+sw.txt"" respectively."
        End If
    End Sub

    ''' <summary>
    ''' Reads both halves of the lowest-cell-voltage setting and clamps them. With an integer part
    ''' of 2 the value may not go below 2.25, with 3 it may not exceed 3.50, and an integer part
    ''' below 2 resets the setting to 2.25. The clamped values are written back to the controls.
    ''' </summary>
    Private Sub Voltage0_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Voltage0.ValueChanged
        Dim mvval As Integer
        Dim mvvalrounddiv, mvvalrounddiv00, mvvalrounds As Integer
        v0 = CInt(Voltage0.Value)
        v00 = CInt(Voltage00.Value)
        If v0 = 3 And v00 > 50 Then
            v00 = 50
            Voltage00.Value = v00
        End If
        If v0 = 2 And v00 < 25 Then
            v00 = 25
            Voltage00.Value = v00
        End If
        If v0 < 2 Then
            v0 = 2
            v00 = 25
            Voltage0.Value = v0
            Voltage00.Value = v00
        End If
        ' Gives the offset above 2.25 V in hundredths: 3.30 V gives 330 - 225 = 105. The clamps
        ' above keep this at 0 or more for integer parts 2 and 3.
        mvval = ((v0 * 100) + v00) - (100 * 2 + 100 \ 4) ' Ladeendspannung 2.25 V/cell
        ' "/" divides as floating point, and the Integer assignment rounds, so 55 / 100 = 0.55
        ' becomes 1. The next line steps such a round-up back down to 0, while 105 / 100 = 1.05
        ' stays at 1.
        mvvalrounddiv = mvval / 100 ' Zahl durch 100 ohne alles
        If mvvalrounddiv * 100 > mvval Then mvvalrounddiv = mvvalrounddiv - 1
        ' The remainder completes the split: 55 becomes 0 and 55, and 105 becomes 1 and 5.
        ' cellFile then rebuilds the same offset, 55 or 105.
        mvvalrounddiv00 = mvval - (mvvalrounddiv * 100)
        mvvalrounds = mvvalrounddiv * 100 + mvvalrounddiv00
        If mvvalrounds > mvval Then mvvalrounddiv00 = mvvalrounddiv00 - 5 ' JLog spannt gerne über, deshalb bisschen tiefer setzen
        cellFile = mvvalrounddiv * 100 + mvvalrounddiv00
        ' Handle_ClearAlarms runs only after showline has shown the new value.
        extt1 = cellFile ' ext. temp1 = Triggerspannung für Alarmanzeige, bei x.25 V/Zelle
        showline() ' Zeige Kommandozeile
        Handle_ClearAlarms()
    End Sub

    ''' <summary>
    ''' Same computation as Voltage0_ValueChanged, but triggered by the fractional part. The two
    ''' must stay identical, since either control can change last.
    ''' </summary>
    Private Sub Voltage00_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Voltage00.ValueChanged
        Dim mvval As Integer
        Dim mvvalrounddiv, mvvalrounddiv00, mvvalrounds As Integer
        v00 = CInt(Voltage00.Value)
        v0 = CInt(Voltage0.Value)
        ' These are the same three clamps as for the integer part, so the limits hold no matter
        ' which control was edited.
        If v0 = 3 And v00 > 50 Then
            v00 = 50
            Voltage00.Value = v00
        End If
        If v0 = 2 And v00 < 25 Then
            v00 = 25
            Voltage00.Value = v00
        End If
        If v0 < 2 Then
            v0 = 2
            v00 = 25
            Voltage0.Value = v0
            Voltage00.Value = v00
        End If
        mvval = ((v0 * 100) + v00) - (100 * 2 + 100 \ 4) ' Ladeendspannung 2.25 V/cell
        mvvalrounddiv = mvval / 100 ' Zahl durch 100 ohne alles
        If mvvalrounddiv * 100 > mvval Then mvvalrounddiv = mvvalrounddiv - 1
        mvvalrounddiv00 = mvval - (mvvalrounddiv * 100)
        mvvalrounds = mvvalrounddiv * 100 + mvvalrounddiv00
        If mvvalrounds > mvval Then mvvalrounddiv00 = mvvalrounddiv00 - 5 ' JLog spannt gerne über, deshalb bisschen tiefer setzen
        cellFile = mvvalrounddiv * 100 + mvvalrounddiv00
        extt1 = cellFile
        showline() ' Zeige Kommandozeile
        Handle_ClearAlarms()
    End Sub

    ''' <summary>
    ''' blog always follows the check box, but baud changes only for CT 3 or 4: it is 1 when checked
    ''' and 0 otherwise. Other devices keep their existing baud value.
    ''' </summary>
    Private Sub BaseLog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BaseLog.CheckedChanged
        blog = BaseLog.Checked
        If CT = 3 Or CT = 4 Then
            If blog = True Then
                baud = 1
            Else
                baud = 0
            End If
        End If
        showline() ' Zeige Kommandozeile
    End Sub

    ''' <summary>
    ''' Guard for handlers that need a logger type. When no type is selected, it shows the prompt
    ''' and returns True, so the caller exits. While justselecting is set, it returns False without
    ''' the prompt even if no type is selected yet.
    ''' </summary>
    Private Function selb4() As Boolean ' Datensensoren/MPX nicht einstellbar, vor Loggertypwahl
        If jlogtypeselected = False And justselecting = False Then
            MsgBox("Wählen Sie zuerst einen JLog-Typ!" & vbLf & "Select a JLog type at first!")
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Help for the integer part of the lowest-cell-voltage alarm. Voltage00 has a matching text
    ''' for the hundredths.
    ''' </summary>
    Private Sub Voltage0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Voltage0.Click
        If language = "DE" Then
            helpbox.Text = "CVS16 LCV: Lowest Cell Voltage (Alarm bei Unterschreiten)" & vbCrLf & "Ganzzahliger Teil."
        End If
        If language = "EN" Then
            helpbox.Text = "CVS16 LCV: Lowest Cell Voltage " & " (alarm if dropping below)" & vbCrLf & "Integer part."
        End If
    End Sub

    Private Sub Voltage0_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Voltage0.MouseHover
        If language = "DE" Then
            helpbox.Text = "CVS16 LCV: Lowest Cell Voltage (Alarm bei Unterschreiten)" & vbCrLf & "Ganzzahliger Teil."
        End If
        If language = "EN" Then
            helpbox.Text = "CVS16 LCV: Lowest Cell Voltage " & " (alarm if dropping below)" & vbCrLf & "Integer part."
        End If
    End Sub

    Private Sub Voltage00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Voltage00.Click
        If language = "DE" Then
            helpbox.Text = "CVS16 LCV: Lowest Cell Voltage (Alarm bei Unterschreiten)" & vbCrLf & "Gebrochener Teil, V/100."
        End If
        If language = "EN" Then
            helpbox.Text = "CVS16 LCV: Lowest Cell Voltage " & " (alarm if dropping below)" & vbCrLf & "Fractional part, V/100."
        End If
    End Sub

    Private Sub Voltage00_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Voltage00.MouseHover
        If language = "DE" Then
            helpbox.Text = "CVS16 LCV: Lowest Cell Voltage (Alarm bei Unterschreiten)" & vbCrLf & "Gebrochener Teil, V/100."
        End If
        If language = "EN" Then
            helpbox.Text = "CVS16 LCV: Lowest Cell Voltage " & " (alarm if dropping below)" & vbCrLf & "Fractional part, V/100."
        End If
    End Sub

    ''' <summary>
    ''' Help for the base-station logging switch. MouseHover shows the same text.
    ''' </summary>
    Private Sub Baselog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BaseLog.Click
        If language = "DE" Then
            helpbox.Text = "Logging durch JTX JLog-Base An/Aus. Das Loggen durch die Bodenstation ist optional." & vbCrLf _
            & "JLog-Air loggt bereits."
        End If
        If language = "EN" Then
            helpbox.Text = "Logging by JTX JLog-Base ON/OFF. Logging by the ground station is optional." & vbCrLf & "JLog-Air is already logging."
        End If
    End Sub

    Private Sub Baselog_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BaseLog.MouseHover
        If language = "DE" Then
            helpbox.Text = "Logging durch JTX JLog-Base An/Aus. Das Loggen durch die Bodenstation ist optional." & vbCrLf _
            & "JLog-Air loggt bereits."
        End If
        If language = "EN" Then
            helpbox.Text = "Logging by JTX JLog-Base ON/OFF. Logging by the ground station is optional." & vbCrLf & "JLog-Air is already logging."
        End If
    End Sub

    ''' <summary>
    ''' With HSS = 0 the text names two bus addresses, 14 and 15. Any other HSS value lists six
    ''' addresses from 10 to 15. The German and English texts are chosen separately by language.
    ''' </summary>
    Private Sub busmaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles busmaster.Click ' neu, ersetzt den Point-to-Point-Modus
        If language = "DE" Then
            If HSS = 0 Then
                helpbox.Text = "JLog ist der Busmaster, der SM GPS-Logger einziger (Multi-)Sensor auf dem Multiplex Sensor Bus." & vbCrLf _
                & "Konfigurieren Sie den GPS-Logger so, dass er SPEED auf der MSB-Adresse 14 und ALTITUDE auf 15 sendet." & vbCrLf & vbLf _
                & "Ein Multiplex M-Link-Empfänger wird nicht gebraucht und kann nicht angeschlossen werden."
            Else
                helpbox.Text = "JLog ist der Busmaster, der SM GPS-Logger einziger (Multi-)Sensor auf dem Multiplex Sensor Bus." & vbCrLf _
                & "Konfigurieren Sie den GPS-Logger so, dass er SPEED auf der MSB-Adresse 14, ALTITUDE auf 15, VARIO auf 13, ENTFERNUNG auf 12, STRECKE auf 11, RICHTUNG auf 10 sendet." & vbCrLf & vbLf _
                & "Ein Multiplex M-Link-Empfänger wird nicht gebraucht und kann nicht angeschlossen werden."
            End If
        End If
        If language = "EN" Then
            If HSS = 0 Then
                helpbox.Text = "JLog is the busmaster, the SM GPS-Logger the only (multi-)sensor." & vbCrLf _
            & "Configure the GPS-Logger that way that it sends SPEED on MSB address 14 and ALTITUDE on 15." & vbCrLf & vbLf _
            & "A Multiplex M-Link receiver is not needed and cannot be connected."
            Else
                helpbox.Text = "JLog is the busmaster, the SM GPS-Logger the only (multi-)sensor." & vbCrLf _
                & "Configure the GPS-Logger that way that it sends SPEED on MSB address 14, ALTITUDE on 15, VARIO on 13, DISTANCE on 12, DRIVE on 11, DIRECTION on 10." & vbCrLf & vbLf _
                & "A Multiplex M-Link receiver is not needed and cannot be connected."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same texts and HSS rule as busmaster_Click, shown on hover.
    ''' </summary>
    Private Sub busmaster_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles busmaster.MouseHover
        If language = "DE" Then
            If HSS = 0 Then
                helpbox.Text = "JLog ist der Busmaster, der SM GPS-Logger einziger (Multi-)Sensor auf dem Multiplex Sensor Bus." & vbCrLf _
                & "Konfigurieren Sie den GPS-Logger so, dass er SPEED auf der MSB-Adresse 14 und ALTITUDE auf 15 sendet." & vbCrLf & vbLf _
                & "Ein Multiplex M-Link-Empfänger wird nicht gebraucht und kann nicht angeschlossen werden."
            Else
                helpbox.Text = "JLog ist der Busmaster, der SM GPS-Logger einziger (Multi-)Sensor auf dem Multiplex Sensor Bus." & vbCrLf _
                & "Konfigurieren Sie den GPS-Logger so, dass er SPEED auf der MSB-Adresse 14, ALTITUDE auf 15, VARIO auf 13, ENTFERNUNG auf 12, STRECKE auf 11, RICHTUNG auf 10 sendet." & vbCrLf & vbLf _
                & "Ein Multiplex M-Link-Empfänger wird nicht gebraucht und kann nicht angeschlossen werden."
            End If
        End If
        If language = "EN" Then
            If HSS = 0 Then
                helpbox.Text = "JLog is the busmaster, the SM GPS-Logger the only (multi-)sensor." & vbCrLf _
            & "Configure the GPS-Logger that way that it sends SPEED on MSB address 14 and ALTITUDE on 15." & vbCrLf & vbLf _
            & "A Multiplex M-Link receiver is not needed and cannot be connected."
            Else
                helpbox.Text = "JLog is the busmaster, the SM GPS-Logger the only (multi-)sensor." & vbCrLf _
                & "Configure the GPS-Logger that way that it sends SPEED on MSB address 14, ALTITUDE on 15, VARIO on 13, DISTANCE on 12, DRIVE on 11, DIRECTION on 10." & vbCrLf & vbLf _
                & "A Multiplex M-Link receiver is not needed and cannot be connected."
            End If
        End If
    End Sub
    ''' <summary>
    ''' Help for the listening mode, which uses addresses 2 and 3. Unlike the busmaster help, it
    ''' does not depend on HSS or CT.
    ''' </summary>
    Private Sub Sniffer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sniffer.Click
        If language = "DE" Then
            helpbox.Text = "JLog und der SM GPS-Logger sind Multisensoren auf dem Multiplex Sensor Bus. JLog sniffert SPEED und ALTITUDE des GPS-Loggers vom Bus." & vbCrLf _
                & "Konfigurieren Sie den GPS-Logger so, dass er SPEED auf der MSB-Adresse 2 und ALTITUDE auf 3 sendet." & vbCrLf & vbLf _
                & "Ein Multiplex M-Link-Empfänger MUSS angeschlossen sein, er agiert als Busmaster und sendet Busdaten als Telemetrie."
        End If
        If language = "EN" Then
            helpbox.Text = "JLog and the SM GPS-Logger are multi-sensors on the Multiplex Sensor Bus. JLog sniffers SPEED and ALTITUDE data of the GPS-Logger from the bus." & vbCrLf _
                & "Configure the GPS-Logger that way that it sends SPEED on MSB address 2 and ALTITUDE on 3." & vbCrLf & vbLf _
                 & "A Multiplex M-Link receiver HAVE to be connected, acting as busmaster and transmitting bus data via telemetry."
        End If
    End Sub
    ''' <summary>
    ''' Same text as Sniffer_Click, shown on hover.
    ''' </summary>
    Private Sub Sniffer_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sniffer.MouseHover
        If language = "DE" Then
            helpbox.Text = "JLog und der SM GPS-Logger sind Multisensoren auf dem Multiplex Sensor Bus. JLog sniffert SPEED und ALTITUDE des GPS-Loggers vom Bus." & vbCrLf _
                & "Konfigurieren Sie den GPS-Logger so, dass er SPEED auf der MSB-Adresse 2 und ALTITUDE auf 3 sendet." & vbCrLf & vbLf _
                & "Ein Multiplex M-Link-Empfänger MUSS angeschlossen sein, er agiert als Busmaster und sendet Busdaten als Telemetrie."
        End If
        If language = "EN" Then
            helpbox.Text = "JLog and the SM GPS-Logger are multi-sensors on the Multiplex Sensor Bus. JLog sniffers SPEED and ALTITUDE data of the GPS-Logger from the bus." & vbCrLf _
                & "Configure the GPS-Logger that way that it sends SPEED on MSB address 2 and ALTITUDE on 3." & vbCrLf & vbLf _
                 & "A Multiplex M-Link receiver HAVE to be connected, acting as busmaster and transmitting bus data via telemetry."
        End If
    End Sub

End Class
