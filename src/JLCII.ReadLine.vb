' Reads the device configuration line and pushes each comma-separated value into the form's
' controls and into shared fields. readline first resets a few display flags, calls readconfig and
' stops if didread is False, then calls recognize_jlogtype before walking the line one character
' at a time. Each completed field is handled according to its position. The decoded values go into
' controls and also into fields such as ratiotype, COMuse, IpolesV and ftdispeed that later fields
' read, so the fields must be handled in order. After the last field it may warn about MPX
' addresses, calls ProcessHardwareConfig, and refreshes the display with showline.
Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parses the comma-separated configuration line into the form. fieldnumber counts the
    ''' fields, and each field's meaning comes only from its position. Inserting or dropping a
    ''' field shifts the meaning of every later one. Several fields read values set by earlier
    ''' fields, so the order of the Case blocks is part of the format.
    ''' </summary>
    Private Sub readline()
        Dim stoplen As Integer
        Dim fieldnumber As Integer = 0
        Dim bcount As Integer = 0
        Dim i As Integer
        Dim JBT As Integer
        Dim ExtTemp1is As Integer
        Dim ExtTemp1is_volts As Integer
        Dim ExtTemp1is_remain As Integer
        Dim corr As Integer
        Dim temp2d As Integer
        Dim JBTL As Integer
        Dim COMuse0 As Integer
        Dim ftdispeed0 As Byte

        ' These resets come before the readconfig call, so they happen even when the read fails
        ' and the method leaves at the didread check. hottdetected is set again in field 10 from
        ' CT, and readselect2 is set only when field 26 is reached.
        BaudrateShow.Visible = False
        Label10.Visible = False
        Label74.Visible = False
        Panel16.Visible = False
        Panel17.Visible = False
        hottdetected = False
        jbcmsgshown = False
        readselect1 = True


        ' didread and conflineRead are both read right after this call. When didread is False
        ' nothing is parsed, and the controls keep their earlier values apart from the resets
        ' above.
        readconfig()


        If didread = False Then
            Exit Sub
        End If


        ' Called before the loop because fields 0, 2, 10 and 46 compare jlogtype. Anything those
        ' comparisons depend on has to be settled by this point.
        recognize_jlogtype()

        ' L00 records that field 2 chose log mode 2, so LOGmode can be written again after
        ' ProcessHardwareConfig at the end. IpolesV carries bit 7 of field 3 forward to field 26,
        ' where it selects the DB2 text.
        Dim L00 As Boolean = False
        Dim IpolesV As Boolean = False

        ' The appended comma closes the last field, so it is handled like the others. conflineRead
        ' itself is changed, so the stored line ends in a comma after this method has run.
        conflineRead = conflineRead & ","
        stoplen = Len(conflineRead) - 1

        ' Characters other than commas are copied into tempstr at bcount. Each comma closes a
        ' field. Example: "9600,0,1" becomes "9600,0,1,", so the first comma hands "9600" to field
        ' 0 and the appended comma hands "1" to field 2.
        For i = 0 To stoplen
            If conflineRead(i) <> "," Then
                tempstr(bcount) = conflineRead(i)
                bcount = bcount + 1
            Else
                ' bcount is reset before the Select, but tempstr keeps the field's characters
                ' until cleartempstr runs at the end of this branch. Every Case can therefore
                ' still read the whole field.
                bcount = 0
                ' The field index selects the meaning. Indices with no Case are skipped, but they
                ' still advance fieldnumber.
                Select Case fieldnumber

                    ' 9600 always shows "JIVE". 38400 shows "CMT" only when jlogtype is 999, and
                    ' any other rate shows the field text unchanged.
                    Case 0 'Baudrate
                        baud = Val(tempstr)
                        If baud = 9600 Then
                            Baudrate.Text = "JIVE"
                        ElseIf baud = 38400 And jlogtype = 999 Then
                            Baudrate.Text = "CMT"
                        Else
                            Baudrate.Text = tempstr
                        End If


                    Case 1 'System mode
                        smode = Val(tempstr)

                        ' Clearing bit 0 leaves bit 7 as a sign and bits 1 to 6 as a magnitude,
                        ' giving a range of -63 to 63. Example: 139 (&H8B) masks to &H8A, which is
                        ' above &H7F, so &H0A shifts to 5 and ImotCalVal becomes -5.
                        smodeline = smode And 254
                        If smodeline > &H7F Then
                            ImotCalVal = -1 * ((smodeline And &H7E) >> 1)
                        Else
                            ImotCalVal = (smodeline And &H7E) >> 1
                        End If
                        ImotCal.Value = ImotCalVal
                        smode = smode And 1
                        smode = 0 'ausgehobelt
                        Select Case smode
                            Case 0
                                SYSmode.Text = "NEWLOG"
                            Case 1
                                SYSmode.Text = "SEQLOG"
                        End Select


                    Case 2 'Log mode
                        ' The &H2F mask keeps bits 0 to 3 as the mode and bit 5 as the capacity
                        ' prewarning flag, and drops bit 4 and everything above bit 5. Example: 40
                        ' (&H28) sets the prewarning and leaves mode 8.
                        lmode = CInt(Val(tempstr)) And &H2F
                        If (lmode And &H20) <> 0 Then
                            mAhpw = True
                            mAhPreWarnButton.BackColor = Color.LightGreen
                            Label26.Text = "NominalCap"
                        Else
                            mAhpw = False
                            mAhPreWarnButton.BackColor = Color.Teal
                            Label26.Text = "CapMax"
                        End If
                        ' This runs after the bit 5 test, so unless CT is 111, 121, 41 or 51 the
                        ' prewarning is forced off whatever the field says.
                        If (Not (CT = 111 Or CT = 121 Or CT = 41 Or CT = 51)) Then
                            mAhpw = False
                            mAhPreWarnButton.BackColor = Color.Teal
                            Label26.Text = "CapMax"
                        End If
                        ' showline runs here while later fields are still unread, and runs again
                        ' at the end of the method with the full configuration.
                        showline()
                        lmode = lmode And &HF
                        ' This preset for jlogtype 999 only remains when the mode is not 0, 1, 2
                        ' or 8, because the Select below overwrites LOGmode for those four values.
                        If jlogtype = 999 Then
                            LOGmode.Text = "(2) SER"
                        End If
                        ' Any other low nibble leaves LOGmode.Text as it was before. Only mode 2
                        ' sets L00.
                        Select Case lmode
                            Case 0
                                LOGmode.Text = "(0) OF/LV"

                            Case 1
                                LOGmode.Text = "(1) CSV"

                            Case 2
                                LOGmode.Text = "(2) SER"
                                L00 = True

                            Case 8
                                LOGmode.Text = "(8) JLV"

                        End Select


                    Case 3 'Anzahl Poles
                        ' Values of 128 or more mark IpolesV and have 128 removed before display.
                        ' Example: 142 gives 14 poles with IpolesV True.
                        npoles = Val(tempstr)
                        If CInt(Val(tempstr)) >= 128 Then
                            IpolesV = True
                            npoles -= 128
                        Else
                            IpolesV = False
                        End If
                        Poles.Text = npoles.ToString
                        PoleDis.Text = npoles.ToString


                    Case 4 'Gear or Ratio
                        ' Only 0, 1 and 2 are acted on. Any other value leaves ratiotype and the
                        ' ratio controls as the previous read set them. Fields 5 to 9 branch on
                        ' ratiotype, so this field must come before them.
                        If CInt(Val(tempstr)) = 2 Then
                            ratiotype = 2
                            ratiobutton.Checked = True
                            usegear = False
                            RatioByGear.Visible = True
                            RatioNumerical.Visible = False
                            ratiobutton.Enabled = True
                            ratiobutton.Checked = True
                        End If
                        If CInt(Val(tempstr)) = 1 Then
                            ratiotype = 1
                            gearbutton.Checked = True
                            usegear = True
                            RatioByGear.Visible = False
                            RatioNumerical.Visible = True
                            gearbutton.Enabled = True
                            gearbutton.Checked = True
                        End If
                        If CInt(Val(tempstr)) = 0 Then
                            ratiotype = 0
                            gearbutton.Checked = True
                            usegear = True
                            RatioByGear.Visible = False
                            RatioNumerical.Visible = True
                            gearbutton.Enabled = True
                            gearbutton.Checked = True
                        End If


                    Case 5 'Ratio value integer
                        ' The integer part of the ratio is used only with ratiotype 2. With gear
                        ' types 0 and 1 the field is read and ignored.
                        If ratiotype = 2 Then
                            ratiovalI = Val(tempstr)
                            r1v = ratiovalI
                            R1.Value = r1v
                        End If


                    Case 6 'Ratio value fractional
                        If ratiotype = 2 Then
                            ratiovalF = Val(tempstr)
                            ' The field holds two decimal digits. The check steps r01v back when
                            ' the division has rounded up. Example: 57 gives 5.7, which is stored
                            ' as 6; 60 is greater than 57, so r01v becomes 5 and r001v becomes 7.
                            r01v = ratiovalF / 10
                            If r01v * 10 > ratiovalF Then
                                r01v -= 1
                            End If
                            r001v = ratiovalF - r01v * 10
                            ' Both flags are raised around the writes to R01 and R001 and lowered
                            ' afterwards. Any code that reads them while a control's value changes
                            ' can tell that the change comes from loading the configuration.
                            justreading_r01v = 1
                            justreading_r001v = 1
                            R01.Value = r01v
                            R001.Value = r001v
                            justreading_r01v = 0
                            justreading_r001v = 0
                        End If


                    Case 7 'Striped ratio pinion
                        ' Pinion and main gear are only taken for ratiotype 0 or 1. With the
                        ' numeric ratio type they are read and ignored, and the controls keep
                        ' their earlier values.
                        If ratiotype < 2 Then
                            tpinion = Val(tempstr)
                            justreading_tpinion = 1
                            Pinion.Value = tpinion
                            justreading_tpinion = 0
                        End If


                    Case 8 'Striped ratio gear
                        If ratiotype < 2 Then
                            tgear = Val(tempstr)
                            justreading_tgear = 1
                            Maingear.Value = tgear
                            justreading_tgear = 0
                        End If


                    Case 9 'HZR
                        ' HZR is only decoded for ratiotype 1. Values below 10 fill only the
                        ' second digit. From 10 up, the first two decimal digits are split, so 37
                        ' gives HZR01 3 and HZR001 7, and any third digit is not used.
                        If ratiotype = 1 Then
                            temp2d = Val(tempstr)

                            justreading_hzr01val = 1
                            justreading_hzr001val = 1

                            If temp2d = 0 Then
                                HZR01.Value = 0
                                HZR001.Value = 0
                            ElseIf temp2d < 10 Then
                                HZR01.Value = 0
                                HZR001.Value = temp2d
                            Else
                                HZR01.Value = CInt(temp2d.ToString.Substring(0, 1))
                                HZR001.Value = CInt(temp2d.ToString.Substring(1, 1))
                            End If

                        Else
                            ' For any other ratio type both HZR controls are zeroed without
                            ' raising the justreading flags. Lowering the flags below is then
                            ' harmless.
                            HZR01.Value = 0
                            HZR001.Value = 0

                        End If
                        justreading_hzr01val = 0
                        justreading_hzr001val = 0


                    Case 10 'corr.
                        ' The low three bits are flags. The upper nibble is a sign-magnitude
                        ' correction: bit 7 is the sign and bits 4 to 6 the size, from -7 to 7.
                        ' Example: 179 (&HB3) gives JBT 3 and nibble &HB0; removing &H80 leaves
                        ' &H30, dividing by 16 gives 3, and the sign makes it -3. Bit 3 is never
                        ' read.
                        JBT = CInt(Val(tempstr)) And 7
                        corr = CInt(Val(tempstr)) And &HF0
                        If (CInt(Val(tempstr)) And &HF0) >= &H80 Then
                            corr -= &H80
                        End If

                        corr = corr / 16

                        If (CInt(Val(tempstr)) And &HF0) >= &H80 Then
                            corr *= -1
                        End If
                        BaudrateCorr.Value = corr
                        JBTL = 0

                        JBTL = JBT
                        ' Bit 1 of the flags drives HPW for every jlogtype. Bit 0 and bit 2 are
                        ' interpreted differently below, depending on jlogtype.
                        If (JBTL And 2) <> 0 Then
                            HPW.Checked = True
                        Else
                            HPW.Checked = False
                        End If

                        ' For jlogtypes other than 124, 127, 1278 and 999, bit 2 sets
                        ' extRPMaffecting and LSextrpm (4 or 0), and bit 0 sets LogStop. Example:
                        ' flags 3 check LogStop and clear extRPMaffecting.
                        If jlogtype <> 124 And jlogtype <> 127 And jlogtype <> 1278 And jlogtype <> 999 Then
                            If (JBTL And 4) <> 0 Then
                                extRPMaffecting.Checked = True
                                LSextrpm = 4
                            Else
                                extRPMaffecting.Checked = False
                                LSextrpm = 0
                            End If
                            If (JBTL And 1) <> 0 Then
                                LogStop.Checked = True
                            End If
                            ' When bit 0 is clear, extRPMaffecting is unchecked and disabled even
                            ' if bit 2 was just set. Nothing in this method enables it again.
                            If (JBTL And 1) = 0 Then
                                LogStop.Checked = False
                                extRPMaffecting.Checked = False
                                extRPMaffecting.Enabled = False

                            End If
                        Else
                            ' The listed jlogtypes only compare the whole value. Flags 4 to 7
                            ' match neither test, so LogStop keeps its previous state.
                            If JBTL = 1 Or JBTL = 3 Then
                                LogStop.Checked = True
                            End If
                            If JBTL = 0 Or JBTL = 2 Then
                                LogStop.Checked = False
                            End If
                        End If

                        ' hottdetected is decided only from CT, not from the field. It is
                        ' recomputed here after being cleared at the start of the method.
                        hottdetected = False
                        If CT = 112 Or CT = 113 Or CT = 122 Or CT = 123 Or CT = 42 Or CT = 43 Or CT = 52 Or CT = 53 Then
                            hottdetected = True
                        End If


                    Case 11 'Reset
                        logreset = Val(tempstr)
                        ' Any nonzero value counts as set.
                        If logreset <> 0 Then
                            Reset.Checked = True
                        Else
                            Reset.Checked = False
                        End If


                    Case 12 'Capa limit
                        capalim = Val(tempstr)
                        CapaLimit.Value = capalim


                    Case 13 'Upper warning limit
                        voltagelimit0 = Val(tempstr)
                        VolLimit0.Value = voltagelimit0


                    Case 14 'Lower warning limit
                        voltagelimit1 = Val(tempstr)
                        ' This depends on field 13 having been read first. When the upper warning
                        ' limit is 0, the lower one is forced to 0 as well.
                        If voltagelimit0 = 0 Then
                            voltagelimit1 = 0
                        End If
                        VolLimit1.Value = voltagelimit1


                    Case 15 'TPA warning limit
                        TPAlimit = Val(tempstr)
                        tempPAlimit.Value = TPAlimit


                    Case 16 'UBEC Dip
                        ubecdipflag = Val(tempstr)
                        If ubecdipflag = 1 Then
                            UbecDip.Checked = True
                        Else
                            UbecDip.Checked = False
                        End If


                    Case 17 'Ext. Temp1
                        ExtTemp1.Value = CInt(Val(tempstr))
                        ' The control value is offset by 225 and split into whole and hundredth
                        ' parts for display. Example: 130 gives 355; 3.55 is stored as 4 in the
                        ' Integer, the check steps it back because 400 is greater than 355, and
                        ' Voltage0 shows 3 while Voltage00 shows 55.
                        ExtTemp1is = ExtTemp1.Value + 225
                        ExtTemp1is_volts = ExtTemp1is / 100

                        If ExtTemp1is_volts * 100 > ExtTemp1.Value + 225 Then
                            ExtTemp1is_volts -= 1
                        End If

                        ExtTemp1is_remain = ExtTemp1.Value + 225 - (ExtTemp1is_volts * 100)

                        If ExtTemp1is_volts * 100 + ExtTemp1is_remain > ExtTemp1.Value + 225 Then
                            ExtTemp1is_remain -= 1
                        End If

                        Voltage0.Text = ExtTemp1is_volts.ToString
                        Voltage00.Text = ExtTemp1is_remain.ToString


                    Case 18 'Ext. Temp2
                        ExtTemp2.Value = CInt(Val(tempstr))


                    Case 19 'Ext. Temp3
                        ExtTemp3.Value = CInt(Val(tempstr))


                    Case 20 'Ext. Temp4
                        ExtTemp4.Value = CInt(Val(tempstr))


                    Case 21 'Ext. Temp5
                        ExtTemp5.Value = CInt(Val(tempstr))


                    Case 22 'ext temp compensation
                        exttcomp = Val(tempstr)
                        ' Bits 0 to 4 map one to one onto ET1lt to ET5lt. Higher bits are ignored.
                        ' Example: 5 checks ET1lt and ET3lt.
                        If (exttcomp And &H1) <> 0 Then
                            ET1lt.Checked = True
                        Else
                            ET1lt.Checked = False
                        End If
                        If (exttcomp And &H2) <> 0 Then
                            ET2lt.Checked = True
                        Else
                            ET2lt.Checked = False
                        End If
                        If (exttcomp And &H4) <> 0 Then
                            ET3lt.Checked = True
                        Else
                            ET3lt.Checked = False
                        End If
                        If (exttcomp And &H8) <> 0 Then
                            ET4lt.Checked = True
                        Else
                            ET4lt.Checked = False
                        End If
                        If (exttcomp And &H10) <> 0 Then
                            ET5lt.Checked = True
                        Else
                            ET5lt.Checked = False
                        End If


                    Case 23 'alarm output state
                        outalarm = Val(tempstr)
                        ' Values 1 and 3 both select one alarm line. Any value outside 0 to 3
                        ' leaves AlarmLines unchanged.
                        Select Case outalarm
                            Case 0
                                AlarmLines.Value = 0
                            Case 1, 3
                                AlarmLines.Value = 1
                            Case 2
                                AlarmLines.Value = 2
                        End Select


                    Case 24 'analog sensors
                        ' Only 0, 1, 2, 3, 4, 9 and 10 have a text. Other values leave both sensor
                        ' labels as they were, and both labels always receive the same text.
                        If CInt(Val(tempstr)) = 0 Then
                            ExtTempSensors.Text = "none"
                            ExtTempSensors_reduced.Text = "none"
                        End If
                        If CInt(Val(tempstr)) = 1 Then
                            ExtTempSensors.Text = "analog"
                            ExtTempSensors_reduced.Text = "analog"
                        End If
                        If CInt(Val(tempstr)) = 9 Then
                            ExtTempSensors.Text = "Voltage"
                            ExtTempSensors_reduced.Text = "Voltage"
                        End If
                        If CInt(Val(tempstr)) = 10 Then
                            ExtTempSensors.Text = "Volt+digiTmp"
                            ExtTempSensors_reduced.Text = "Volt+digiTmp"
                        End If
                        If CInt(Val(tempstr)) = 2 Then
                            ExtTempSensors.Text = "digital"
                            ExtTempSensors_reduced.Text = "digital"
                        End If
                        If CInt(Val(tempstr)) = 3 Then
                            ExtTempSensors.Text = "Pitot"
                            ExtTempSensors_reduced.Text = "Pitot"
                        End If
                        If CInt(Val(tempstr)) = 4 Then
                            ExtTempSensors.Text = "BID"
                            ExtTempSensors_reduced.Text = "BID"
                        End If


                    Case 25 'Sub devices
                        ' For 0, 16 and 17 the BID field takes precedence over the field value.
                        ' Otherwise 16 and 17 show "HTS-SS" and 0 shows "none". Every other value
                        ' shows "present".
                        If CInt(Val(tempstr)) = 0 Or CInt(Val(tempstr)) = 16 Or CInt(Val(tempstr)) = 17 Then
                            If BID = True Then
                                SubDevices.Text = "BID"
                            ElseIf ((CInt(Val(tempstr)) = 16) Or (CInt(Val(tempstr)) = 17)) Then
                                SubDevices.Text = "HTS-SS"
                            Else
                                SubDevices.Text = "none"
                            End If
                        Else
                            SubDevices.Text = "present"
                        End If
                        ' Values 5 to 8 set the two Pitot checkboxes from value minus 5, read as
                        ' two bits. Example: 7 gives 2, which checks only PitotBridge. Values 9 to
                        ' 15 leave both checkboxes unchanged.
                        If CInt(Val(tempstr)) > 4 And CInt(Val(tempstr)) < 16 Then
                            Select Case CInt(Val(tempstr)) - 5
                                Case 0
                                    PitotRange.Checked = False
                                    PitotBridge.Checked = False
                                Case 1
                                    PitotRange.Checked = True
                                    PitotBridge.Checked = False
                                Case 2
                                    PitotRange.Checked = False
                                    PitotBridge.Checked = True
                                Case 3
                                    PitotRange.Checked = True
                                    PitotBridge.Checked = True
                            End Select
                        End If


                    Case 26 'Telemetry
                        ' rememberedCOMuse keeps the raw value, including bit 4. COMuse0 is the
                        ' working copy that is reduced below.
                        readselect2 = True
                        rememberedCOMuse = Val(tempstr)
                        COMuse0 = Val(tempstr)

                        ' Bit 4 adds the BEC text, and IpolesV from field 3 adds the CVS prefix.
                        ' 16 is subtracted only once, so COMuse0 is left as the protocol number.
                        ' Example: 21 with IpolesV gives "CVS+HV²BEC" and protocol 5.
                        If COMuse0 >= 16 Then
                            COMuse0 -= 16
                            If IpolesV = True Then
                                DB2.Text = "CVS+HV²BEC"
                            Else
                                DB2.Text = "HV²BEC"
                            End If
                        Else
                            If IpolesV = True Then
                                DB2.Text = "CVS16"
                            Else
                                DB2.Text = "-"
                            End If
                        End If

                        ' Each protocol number is applied only for its listed CT values. A number
                        ' that does not match its CT list leaves every telemetry label and COMuse
                        ' as the previous read set them. COMuse is read again in field 46 and
                        ' after the loop.
                        If COMuse0 = 0 Then
                            telemetryHoTT.Text = "OF livestream"
                            Telemetry_reduced.Text = "OF livestream"
                            Telemetry_reduced_CC.Text = "OF livestream"
                            Telemetry_reduced2.Text = "OF livestream"
                            telemetry_JTX.Text = "OF livestream"
                            telemetry_JTX_CC.Text = "OF livestream"
                            Telemetry.Text = "OF livestream"
                            Telemetry_CC.Text = "OF livestream"
                            Telemetry_Jbase.Text = "OF livestream"
                            telemetry_JR.Text = "OF livestream"
                            telemetry_JR_CC.Text = "OF livestream"
                            telemetry_FR.Text = "OF livestream"
                            telemetry_FR_CC.Text = "OF livestream"
                            COMuse = "OF livestream"
                        End If


                        ' The CT lists for JETI v1 and JETI EX do not overlap, so protocol 1
                        ' applies at most one of the two blocks.
                        If COMuse0 = 1 And (CT = 115 Or CT = 45 Or CT = 55 Or CT = 116 _
                        Or CT = 126 Or CT = 46 Or CT = 56 Or CT = 118 _
                        Or CT = 128 Or CT = 48 Or CT = 58 Or CT = 38) Then
                            telemetryHoTT.Text = "JETI v1"
                            Telemetry_reduced.Text = "JETI v1"
                            Telemetry_reduced_CC.Text = "JETI v1"
                            Telemetry_reduced2.Text = "JETI v1"
                            telemetry_JTX.Text = "JETI v1"
                            telemetry_JTX_CC.Text = "JETI v1"
                            Telemetry.Text = "JETI v1"
                            Telemetry_CC.Text = "JETI v1"
                            Telemetry_Jbase.Text = "JETI v1"
                            telemetry_JR.Text = "JETI v1"
                            telemetry_JR_CC.Text = "JETI v1"
                            telemetry_FR.Text = "JETI v1"
                            telemetry_FR_CC.Text = "JETI v1"
                            COMuse = "JETI v1"
                        End If


                        ' Only Telemetry and Telemetry_CC are rewritten here. The other telemetry
                        ' labels keep whatever text they had before.
                        If COMuse0 = 1 And (CT = 111 Or CT = 121 Or CT = 41 Or CT = 51 Or CT = 31) Then
                            Telemetry.Text = "JETI EX"
                            Telemetry_CC.Text = "JETI EX"
                            COMuse = "JETI EX"
                        End If


                        ' Besides the protocol labels, MPX resets every MPX address label to "-".
                        ' Fields 30 to 45, which come later, then fill them again.
                        If COMuse0 = 2 And (CT = 116 Or CT = 126 Or CT = 46 Or CT = 56 _
                        Or CT = 118 Or CT = 128 Or CT = 48 Or CT = 58 Or CT = 38) Then
                            telemetryHoTT.Text = "MPX"
                            Telemetry_reduced.Text = "MPX"
                            Telemetry_reduced_CC.Text = "MPX"
                            Telemetry_reduced2.Text = "MPX"
                            telemetry_JTX.Text = "MPX"
                            telemetry_JTX_CC.Text = "MPX"
                            Telemetry.Text = "MPX"
                            Telemetry_CC.Text = "MPX"
                            Telemetry_Jbase.Text = "MPX"
                            telemetry_JR.Text = "MPX"
                            telemetry_FR.Text = "MPX"
                            telemetry_JR_CC.Text = "MPX"
                            telemetry_FR_CC.Text = "MPX"
                            COMuse = "MPX"
                            MPXubat.Text = "-"
                            MPXimot.Text = "-"
                            MPXrpmu.Text = "-"
                            MPXtpa.Text = "-"
                            MPXcapa.Text = "-"
                            MPXubec.Text = "-"
                            MPXibec.Text = "-"
                            MPXTHR.Text = "-"
                            MPXPWM.Text = "-"
                            MPXrpmM.Text = "-"
                            MPXerpm.Text = "-"
                            MPXt1.Text = "-"
                            MPXt2.Text = "-"
                            MPXt3.Text = "-"
                            MPXt4.Text = "-"
                            MPXt5.Text = "-"
                        End If


                        If COMuse0 = 3 And (CT = 115 Or CT = 45 Or CT = 55 Or CT = 116 _
                        Or CT = 126 Or CT = 46 Or CT = 56 Or CT = 118 _
                        Or CT = 128 Or CT = 48 Or CT = 58 Or CT = 38) Then
                            telemetryHoTT.Text = "Unidisplay"
                            Telemetry_reduced.Text = "Unidisplay"
                            Telemetry_reduced_CC.Text = "Unidisplay"
                            Telemetry_reduced2.Text = "Unidisplay"
                            telemetry_JTX.Text = "Unidisplay"
                            telemetry_JTX_CC.Text = "Unidisplay"
                            Telemetry.Text = "Unidisplay"
                            Telemetry_CC.Text = "Unidisplay"
                            Telemetry_Jbase.Text = "Unidisplay"
                            telemetry_JR.Text = "Unidisplay"
                            telemetry_FR.Text = "Unidisplay"
                            telemetry_JR_CC.Text = "Unidisplay"
                            telemetry_FR_CC.Text = "Unidisplay"
                            COMuse = "Unidisplay"
                        End If

                        ' HoTTv4 and the S.BUS2, JR and FrSky cases below each rewrite only a few
                        ' labels together with COMuse. The remaining labels keep their earlier
                        ' text.
                        If COMuse0 = 5 And (CT = 112 Or CT = 122 Or CT = 42 Or CT = 52 Or CT = 32) Then
                            telemetryHoTT.Text = "HoTTv4"
                            Telemetry_reduced.Text = "HoTTv4"
                            Telemetry_reduced_CC.Text = "HoTTv4"
                            COMuse = "HoTTv4"

                        End If

                        If COMuse0 = 6 And (CT = 113 Or CT = 123 Or CT = 43 Or CT = 53 Or CT = 33) Then
                            telemetryHoTT.Text = "S.BUS2"
                            telemetry_JTX.Text = "S.BUS2"
                            telemetry_JTX_CC.Text = "S.BUS2"
                            COMuse = "S.BUS2"
                        End If


                        If COMuse0 = 7 And (CT = 116 Or CT = 126 Or CT = 46 Or CT = 56 Or CT = 36) Then '7.68
                            telemetryHoTT.Text = "JR"
                            telemetry_JR.Text = "JR"
                            telemetry_JR_CC.Text = "JR"
                            COMuse = "JR"
                        End If

                        If COMuse0 = 8 And (CT = 118 Or CT = 128 Or CT = 48 Or CT = 58 Or CT = 38) Then
                            telemetryHoTT.Text = "FrSky S.Port"
                            telemetry_FR.Text = "FrSky S.Port"
                            telemetry_FR_CC.Text = "FrSky S.Port"
                            COMuse = "FrSky S.Port"
                        End If

                        ' Protocol 9 blanks every telemetry label whatever the CT value, and marks
                        ' the COM port as unused.
                        If COMuse0 = 9 Then
                            telemetryHoTT.Text = "-"
                            Telemetry_reduced.Text = "-"
                            Telemetry_reduced_CC.Text = "-"
                            Telemetry_reduced2.Text = "-"
                            telemetry_JTX.Text = "-"
                            telemetry_JTX_CC.Text = "-"
                            Telemetry.Text = "-"
                            Telemetry_CC.Text = "-"
                            Telemetry_Jbase.Text = "-"
                            telemetry_JR.Text = "-"
                            telemetry_JR_CC.Text = "-"
                            telemetry_FR.Text = "-"
                            telemetry_FR_CC.Text = "-"
                            COMtext.Text = "ungenutzt / not in use"
                            COMuse = "-"
                        End If


                    Case 27 'rpmsensetype
                        ' rpmSENSEtype is only stored here. This method makes no other use of it.
                        rpmSENSEtype = Val(tempstr)
                    Case 28 'RPM sensor PPR
                        PPR = Val(tempstr)
                        rpmSENSOR.Value = PPR
                    Case 29 'RPM pole number
                        rpmpolenumber = Val(tempstr)
                        ' From 128, bit 7 is removed. A value still above 31 then has 64 removed.
                        ' Example: 200 becomes 72 and then 8, with both checkboxes set. These
                        ' branches only set the checkboxes and never clear them.
                        If rpmpolenumber >= 128 Then
                            rpmMot.Checked = True
                            rpmBL.Checked = True
                            rpmpolenumber -= 128
                        End If
                        If rpmpolenumber > 31 Then
                            rpmMot.Checked = True
                            rpmpolenumber -= 64
                        End If
                        rpmPoles.Text = rpmpolenumber


                    Case 30 'MPX address UBat
                        ' Fields 30 to 45 share one pattern: checkMPX is called with the value and
                        ' the slot number, and the result is then read from mpxOK. A rejected
                        ' address is replaced by 16, which is shown as "-".
                        checkMPX(Val(tempstr), 0)
                        If mpxOK = True Then
                            mpxubatval = Val(tempstr)
                        Else
                            mpxubatval = 16
                        End If
                        If mpxubatval = 16 Then
                            MPXubat.Text = "-"
                        Else
                            MPXubat.Text = mpxubatval.ToString
                        End If
                        ' Slot 0 of mpxsensors2 matches the slot passed to checkMPX. Fields 30 to
                        ' 45 fill slots 0 to 15 in order.
                        mpxsensors2(0) = mpxubatval
                    Case 31 'MPX address IMot
                        checkMPX(Val(tempstr), 1)
                        If mpxOK = True Then
                            mpximotval = Val(tempstr)
                        Else
                            mpximotval = 16
                        End If
                        If mpximotval = 16 Then
                            MPXimot.Text = "-"
                        Else
                            MPXimot.Text = mpximotval.ToString
                        End If
                        mpxsensors2(1) = mpximotval
                    Case 32 'MPX address RPM (Uni)
                        checkMPX(Val(tempstr), 2)
                        If mpxOK = True Then
                            mpxrpmuval = Val(tempstr)
                        Else
                            mpxrpmuval = 16
                        End If
                        If mpxrpmuval = 16 Then
                            MPXrpmu.Text = "-"
                        Else
                            MPXrpmu.Text = mpxrpmuval.ToString
                        End If
                        mpxsensors2(2) = mpxrpmuval
                    Case 33 'MPX address TPA
                        checkMPX(Val(tempstr), 3)
                        If mpxOK = True Then
                            mpxtpaval = Val(tempstr)
                        Else
                            mpxtpaval = 16
                        End If
                        If mpxtpaval = 16 Then
                            MPXtpa.Text = "-"
                        Else
                            MPXtpa.Text = mpxtpaval.ToString
                        End If
                        mpxsensors2(3) = mpxtpaval
                    Case 34 'MPX address Capa
                        checkMPX(Val(tempstr), 4)
                        If mpxOK = True Then
                            mpxcapaval = Val(tempstr)
                        Else
                            mpxcapaval = 16
                        End If
                        If mpxcapaval = 16 Then
                            MPXcapa.Text = "-"
                        Else
                            MPXcapa.Text = mpxcapaval.ToString
                        End If
                        mpxsensors2(4) = mpxcapaval
                    Case 35 'MPX address UBEC
                        checkMPX(Val(tempstr), 5)
                        If mpxOK = True Then
                            mpxubecval = Val(tempstr)
                        Else
                            mpxubecval = 16
                        End If
                        If mpxubecval = 16 Then
                            MPXubec.Text = "-"
                        Else
                            MPXubec.Text = mpxubecval.ToString
                        End If
                        mpxsensors2(5) = mpxubecval
                    Case 36 'MPX address IBEC
                        checkMPX(Val(tempstr), 6)
                        If mpxOK = True Then
                            mpxibecval = Val(tempstr)
                        Else
                            mpxibecval = 16
                        End If
                        If mpxibecval = 16 Then
                            MPXibec.Text = "-"
                        Else
                            MPXibec.Text = mpxibecval.ToString
                        End If
                        mpxsensors2(6) = mpxibecval
                    Case 37 'MPX address eRPM
                        checkMPX(Val(tempstr), 7)
                        If mpxOK = True Then
                            mpxerpmval = Val(tempstr)
                        Else
                            mpxerpmval = 16
                        End If
                        If mpxerpmval = 16 Then
                            MPXerpm.Text = "-"
                        Else
                            MPXerpm.Text = mpxerpmval.ToString
                        End If
                        mpxsensors2(7) = mpxerpmval
                    Case 38 'MPX address T1
                        checkMPX(Val(tempstr), 8)
                        If mpxOK = True Then
                            mpxt1val = Val(tempstr)
                        Else
                            mpxt1val = 16
                        End If
                        If mpxt1val = 16 Then
                            MPXt1.Text = "-"
                        Else
                            MPXt1.Text = mpxt1val.ToString
                        End If
                        mpxsensors2(8) = mpxt1val
                    Case 39 'MPX address T2
                        checkMPX(Val(tempstr), 9)
                        If mpxOK = True Then
                            mpxt2val = Val(tempstr)
                        Else
                            mpxt2val = 16
                        End If
                        If mpxt2val = 16 Then
                            MPXt2.Text = "-"
                        Else
                            MPXt2.Text = mpxt2val.ToString
                        End If
                        mpxsensors2(9) = mpxt2val
                    Case 40 'MPX address T3
                        checkMPX(Val(tempstr), 10)
                        If mpxOK = True Then
                            mpxt3val = Val(tempstr)
                        Else
                            mpxt3val = 16
                        End If
                        If mpxt3val = 16 Then
                            MPXt3.Text = "-"
                        Else
                            MPXt3.Text = mpxt3val.ToString
                        End If
                        mpxsensors2(10) = mpxt3val
                    Case 41 'MPX address T4
                        checkMPX(Val(tempstr), 11)
                        If mpxOK = True Then
                            mpxt4val = Val(tempstr)
                        Else
                            mpxt4val = 16
                        End If
                        If mpxt4val = 16 Then
                            MPXt4.Text = "-"
                        Else
                            MPXt4.Text = mpxt4val.ToString
                        End If
                        mpxsensors2(11) = mpxt4val
                    Case 42 'MPX address T5
                        checkMPX(Val(tempstr), 12)
                        If mpxOK = True Then
                            mpxt5val = Val(tempstr)
                        Else
                            mpxt5val = 16
                        End If
                        If mpxt5val = 16 Then
                            MPXt5.Text = "-"
                        Else
                            MPXt5.Text = mpxt5val.ToString
                        End If
                        mpxsensors2(12) = mpxt5val
                    Case 43 'MPX address THR
                        checkMPX(Val(tempstr), 13)
                        If mpxOK = True Then
                            mpxthrval = Val(tempstr)
                        Else
                            mpxthrval = 16
                        End If
                        If mpxthrval = 16 Then
                            MPXTHR.Text = "-"
                        Else
                            MPXTHR.Text = mpxthrval.ToString
                        End If
                        mpxsensors2(13) = mpxthrval
                    Case 44 'MPX address PWM
                        checkMPX(Val(tempstr), 14)
                        If mpxOK = True Then
                            mpxpwmval = Val(tempstr)
                        Else
                            mpxpwmval = 16
                        End If
                        If mpxpwmval = 16 Then
                            MPXPWM.Text = "-"
                        Else
                            MPXPWM.Text = mpxpwmval.ToString
                        End If
                        mpxsensors2(14) = mpxpwmval
                    Case 45 'MPX address RPM (Mot)
                        checkMPX(Val(tempstr), 15)
                        If mpxOK = True Then
                            mpxrpmmval = Val(tempstr)
                        Else
                            mpxrpmmval = 16
                        End If
                        If mpxrpmmval = 16 Then
                            MPXrpmM.Text = "-"
                        Else
                            MPXrpmM.Text = mpxrpmmval.ToString
                        End If
                        mpxsensors2(15) = mpxrpmmval


                    Case 46 'FTDIspeed, JBC, telemetry- and Linetype
                        ' The field packs up to three values: protocol bits for JETI EX or S.BUS2,
                        ' the alarm line type in bits 5 to 7, and the FTDI baud code in the low
                        ' bits. Protocol bits are only removed when COMuse from field 26 names
                        ' that protocol.
                        ftdispeed = Val(tempstr)

                        ' Bits 3 and 4 give JeConf from 0 to 3 and are then removed. Example: 90
                        ' (&H5A) masks to 24, so JeConf is 3 and ftdispeed becomes 66.
                        If COMuse = "JETI EX" Then
                            ftdispeed0 = ftdispeed And &H18
                            If ftdispeed0 = 0 Then
                                JeConf = 0
                            End If
                            If ftdispeed0 = 8 Then
                                JeConf = 1
                                ftdispeed -= 8
                            End If
                            If ftdispeed0 = 16 Then
                                JeConf = 2
                                ftdispeed -= 16
                            End If
                            If ftdispeed0 = 24 Then
                                JeConf = 3
                                ftdispeed -= 24
                            End If
                        End If

                        ' Bit 4 marks S.BUS2 registration and is removed. Example: 50 sets SBreg
                        ' and leaves 34.
                        If COMuse = "S.BUS2" Then
                            If ftdispeed And &H10 Then
                                SBreg = True
                                SBUSregister.BackColor = Color.Red
                                ftdispeed -= 16
                            Else
                                SBreg = False
                                SBUSregister.BackColor = Color.LightGray
                            End If
                        End If


                        ' The unmodified value is saved so it can be restored after the line-type
                        ' checks. The baud selection below then sees the value as it stood before
                        ' the remapping of 5 and 6.
                        rememberedftdispeed = ftdispeed
                        If ftdispeed = 5 Then
                            ftdispeed = 4 '7.3
                        End If
                        If ftdispeed = 6 Then
                            ftdispeed = 4 '7.3
                        End If

                        ' The ranges pick one line type by the highest set bit among 5 to 7, and
                        ' altypeoffset holds that bit's value. Example: 66 is in the 64 to 127
                        ' range, so the line type is interval.
                        If ftdispeed >= 128 Then
                            altypeoffset = 128
                            linetype = " (Morse)"
                            Alinetype.Text = "Morse"
                        End If
                        If ftdispeed >= 64 And ftdispeed < 128 Then
                            altypeoffset = 64
                            linetype = " (interval)"
                            Alinetype.Text = "intval"
                        End If
                        If ftdispeed >= 32 And ftdispeed < 64 Then
                            altypeoffset = 32
                            linetype = " (flash)"
                            Alinetype.Text = "flash"
                        End If
                        If ftdispeed < 32 Then
                            altypeoffset = 0
                            linetype = " (switched)"
                            Alinetype.Text = "switch"
                        End If
                        ' The baud code is the value minus the line-type offset. Only codes 1 to 4
                        ' on offsets 0, 32, 64 and 128 are listed, so 66 shows 38400 and any other
                        ' value leaves FTDIbaudrate.Text unchanged.
                        ftdispeed = rememberedftdispeed
                        Select Case ftdispeed
                            Case 1, 33, 65, 129
                                FTDIbaudrate.Text = "19200"
                            Case 2, 34, 66, 130
                                FTDIbaudrate.Text = "38400"
                            Case 3, 35, 67, 131
                                FTDIbaudrate.Text = "57600"
                            Case 4, 36, 68, 132
                                FTDIbaudrate.Text = "115200"
                        End Select
                        ' For jlogtypes 231 and 232 the COM text shows the chosen rate. The rate
                        ' box is enabled only when field 26 left Telemetry on the OpenFormat
                        ' stream.
                        If jlogtype = 231 Or jlogtype = 232 Then
                            COMtext.Text = "FTDI (transmits OpenFormat live stream at " _
                                + FTDIbaudrate.Text + " baud)"
                            If Telemetry.Text = "OF livestream" Then
                                FTDIbaudrate.Enabled = True
                            Else
                                FTDIbaudrate.Enabled = False
                            End If
                        End If
                    Case 47
                    Case 48 'min speed value
                        minspeedval = Val(tempstr)
                    Case 49 'max speed value
                        maxspeedval = Val(tempstr)
                    Case 50 'T-output multiplier HoTT V3
                        TMV = Val(tempstr)
                        ' Bit 7 turns on AH3ena and is removed from the multiplier. Example: 130
                        ' gives TMV 2 with filter 3 selected.
                        If TMV >= 128 Then
                            TMV -= 128
                            AH3ena = True
                        Else
                            AH3ena = False
                        End If
                        If AH3ena Then CCfilterComboBox.Text = "CCLL Filter 3" Else CCfilterComboBox.Text = "CCLL Filter 2"
                    Case 51 'C-output multiplier HoTT V3
                        ' CMV, OOB and OOIRD are only stored here. This method puts them in no
                        ' control.
                        CMV = Val(tempstr)
                    Case 52
                        OOB = Val(tempstr)

                    Case 53 'Servo signal input recognition threshold
                        OOIRD = Val(tempstr)


                    Case 54 'switched on what Button ("Info"/Setup")
                        ' All four buttons are hidden first, so at most one is visible afterwards.
                        ' A value outside 0 to 3 leaves all four hidden and the related labels
                        ' unchanged.
                        SwENAstatus = Val(tempstr)
                        iFULLbutton.Visible = False
                        FULLbutton.Visible = False
                        LObutton.Visible = False
                        GWbutton.Visible = False
                        Select Case SwENAstatus
                            Case 0 'Info
                                iFULLbutton.Visible = True
                                Reset.Visible = True
                                Label15.Visible = True
                                LogStop.Visible = True
                                Label14.Visible = True
                                extRPMaffecting.Visible = True
                                Label60.Visible = True
                            Case 1 'free
                                GWbutton.Visible = True
                                Reset.Visible = False
                                Label15.Visible = False
                                LogStop.Visible = False
                                Label14.Visible = False
                                extRPMaffecting.Visible = False
                                Label60.Visible = False
                            ' Field 54 comes after field 26, so the LO state overrides whatever
                            ' telemetry was decoded there. It blanks and disables every telemetry
                            ' control and sets COMuse to "-". The other cases here do not enable
                            ' those controls again.
                            Case 2 'LO
                                LObutton.Visible = True
                                telemetryHoTT.Text = "-"
                                Telemetry_reduced.Text = "-"
                                Telemetry_reduced_CC.Text = "-"
                                Telemetry_reduced2.Text = "-"
                                telemetry_JTX.Text = "-"
                                telemetry_JTX_CC.Text = "-"
                                Telemetry.Text = "-"
                                Telemetry_CC.Text = "-"
                                Telemetry_Jbase.Text = "-"
                                telemetry_JR.Text = "-"
                                telemetry_JR_CC.Text = "-"
                                telemetry_FR.Text = "-"
                                telemetry_FR_CC.Text = "-"
                                COMtext.Text = "ungenutzt / not in use"
                                COMuse = "-"
                                telemetryHoTT.Enabled = False
                                Telemetry_reduced.Enabled = False
                                Telemetry_reduced_CC.Enabled = False
                                Telemetry_reduced2.Enabled = False
                                telemetry_JTX.Enabled = False
                                telemetry_JTX_CC.Enabled = False
                                Telemetry.Enabled = False
                                Telemetry_CC.Enabled = False
                                Telemetry_Jbase.Enabled = False
                                telemetry_JR.Enabled = False
                                telemetry_JR_CC.Enabled = False
                                telemetry_FR.Enabled = False
                                telemetry_FR_CC.Enabled = False
                                Reset.Visible = True
                                Label15.Visible = True
                                LogStop.Visible = True
                                Label14.Visible = True
                                extRPMaffecting.Visible = True
                                Label60.Visible = True
                            Case 3 'FULL
                                FULLbutton.Visible = True
                                Reset.Visible = True
                                Label15.Visible = True
                                LogStop.Visible = True
                                Label14.Visible = True
                                extRPMaffecting.Visible = True
                                Label60.Visible = True
                        End Select
                End Select
                ' This runs after every field, not only after fields 48 and 49. Until those fields
                ' arrive, the two speed controls receive the values left from an earlier read.
                MaxSpeed.Value = maxspeedval
                MinSpeed.Value = minspeedval

                ' Every comma advances the field index, including empty fields and fields with no
                ' Case. The buffer is cleared so the next field starts empty.
                fieldnumber = fieldnumber + 1
                cleartempstr()
            End If
        Next

        ' COMuse holds whatever field 26, or the LO state of field 54, left in it. The warning
        ' therefore only appears when MPX telemetry is active after the whole line has been
        ' parsed.
        If COMuse = "MPX" Then
            MsgBox("Bitte überprüfen, ob der MPX-Empfänger konfiguriert ist, ""Spannung"" und/oder ""LQI"" auf den Bus zu senden. Dann könnten die Adressen 0 und/oder 1 kollidieren!" + vbLf + vbLf + "Please check if the MPX receiver is configured to send ""voltage"" and/or ""LQI"" to the bus. The addresses 0 and/or 1 could cause a collision!")
        End If

        ' ProcessHardwareConfig runs only after every field has been applied, so it sees the
        ' complete decoded state.
        ProcessHardwareConfig()

        ' When field 2 chose mode 2, LOGmode is written again here after ProcessHardwareConfig. It
        ' ends as "(2) SER".
        If L00 = True Then
            LOGmode.Text = "(0) OF/LV"
            LOGmode.Text = "(2) SER"
        End If

        ' This second showline call refreshes the display with all fields and the hardware
        ' processing applied.
        showline()

    End Sub

End Class
