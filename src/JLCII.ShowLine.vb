' Brings the form's controls into line with the selected telemetry protocol (COMuse), the
' controller code CT, the temperature-sensor choice and the alarm settings, then packs shared
' fields and control values into one comma-separated configuration string in confline and shows it
' in line. Visibility is settled first, because later steps read BaudrateShow.Visible and other
' control states. The routine also writes back to shared fields such as alarmlin, the extNc flags,
' extt1, rpmSENSEtype and ratiovalI/ratiovalF, so a later call can produce a different line from
' the same inputs. cleartempstr separately resets the tempstr buffer to spaces.
Option Explicit On
Partial Public Class JLCII
    Inherits Form

    Private Sub showline()
        Dim v1, v2, sensmod, e, mpxs, hdi, sensor As Integer
        Dim i, np, save, flag, ftdival, ssensor, TWIreg As Integer
        Dim fratio As Integer
        Dim R As Decimal
        Dim VC1, FR As Integer
        Dim VC2 As Decimal
        Dim JetiConf As String

        If CT = 111 Or CT = 121 Or CT = 41 Or CT = 51 Then
            mAhPreWarnButton.Visible = True
        Else
            mAhPreWarnButton.Visible = False
        End If


        ' The label text is the only thing this CT list decides here; any CT not listed gets the
        ' COM wording.
        If CT = 111 Or CT = 112 Or CT = 113 Or CT = 116 Or CT = 41 Or CT = 42 Or CT = 43 Or CT = 46 Or CT = 51 Or CT = 52 Or CT = 53 Or CT = 56 Or CT = 118 Or CT = 48 Or CT = 58 Then
            Label46.Text = "OPT: Temp|Speed"
        Else
            Label46.Text = "COM:TempSensor"
        End If


        ' Visibility follows the ExtTempSensors text, while the Pitot encoding further down tests
        ' the tempsensor field, so the two can disagree if they are out of step.
        If ExtTempSensors.Text = "Pitot" Then
            Pitotlabel1.Visible = True
            Pitotlabel2.Visible = True
            Pitotlabel3.Visible = True
            PitotBridge.Visible = True
            PitotRange.Visible = True
            PitotlabelRa.Visible = True
            PitotlabelRb.Visible = True
            PitotSpeed.Visible = True

            Label117.Visible = True
            Label118.Visible = True
            Label119.Visible = True
            MinSpeed.Visible = True
            MaxSpeed.Visible = True

            Label116.Visible = True
            Label114.Visible = True
            MinSpeedLabel.Visible = True
            MaxSpeedLabel.Visible = True
        Else
            Pitotlabel1.Visible = False
            Pitotlabel2.Visible = False
            Pitotlabel3.Visible = False
            PitotBridge.Visible = False
            PitotRange.Visible = False
            PitotlabelRa.Visible = False
            PitotlabelRb.Visible = False
            PitotSpeed.Visible = False

            Label117.Visible = False
            Label118.Visible = False
            Label119.Visible = False
            MinSpeed.Visible = False
            MaxSpeed.Visible = False

            Label116.Visible = False
            Label114.Visible = False
            MinSpeedLabel.Visible = False
            MaxSpeedLabel.Visible = False

        End If


        ' ftdival starts from ftdispeed and adds an offset for JETI EX setups "1", "2" and "3"
        ' (+8, +16, +24) or for S.BUS2 when SBreg is set (+16); for example ftdispeed 2 with
        ' JetiConf "2" gives 18.
        ftdival = ftdispeed
        If COMuse = "JETI EX" Then
            JetiConf = JeConf
            If JetiConf = "1" Then
                ftdival = ftdispeed + 8
            ElseIf JetiConf = "2" Then
                ftdival = ftdispeed + 16
            ElseIf JetiConf = "3" Then
                ftdival = ftdispeed + 24
            End If
        End If
        If COMuse = "S.BUS2" Then
            If SBreg Then
                ftdival = ftdispeed + 16
            End If

        End If

        ' The MPX branch both enables and shows the MPX selectors, while the other branch only
        ' hides them and leaves Enabled as it was.
        If COMuse = "MPX" Then
            MPXubat.Enabled = True
            MPXimot.Enabled = True
            MPXrpmu.Enabled = True
            MPXtpa.Enabled = True
            MPXcapa.Enabled = True
            MPXubec.Enabled = True
            MPXibec.Enabled = True
            MPXTHR.Enabled = True
            MPXPWM.Enabled = True
            MPXrpmM.Enabled = True
            MPXerpm.Enabled = True
            MPXt1.Enabled = True
            MPXt2.Enabled = True
            MPXt3.Enabled = True
            MPXt4.Enabled = True
            MPXt5.Enabled = True
            MPXubat.Visible = True
            MPXimot.Visible = True
            MPXrpmu.Visible = True
            MPXtpa.Visible = True
            MPXcapa.Visible = True
            MPXubec.Visible = True
            MPXibec.Visible = True
            MPXTHR.Visible = True
            MPXPWM.Visible = True
            MPXrpmM.Visible = True
            MPXerpm.Visible = True
            MPXt1.Visible = True
            MPXt2.Visible = True
            MPXt3.Visible = True
            MPXt4.Visible = True
            MPXt5.Visible = True
            Label63.Visible = True
            Label64.Visible = True
            Label66.Visible = True
            Label65.Visible = True
            Label70.Visible = True
            Label69.Visible = True
            Label73.Visible = True
            Label68.Visible = True
            Label80.Visible = True
            Label82.Visible = True
            Label81.Visible = True
            Label67.Visible = True
            Label79.Visible = True
            Label75.Visible = True
            Label78.Visible = True
            Label77.Visible = True
            Label76.Visible = True
            Panel12.Visible = True
            Panel13.Visible = True
            Label72.Visible = True
        Else

            MPXubat.Visible = False
            MPXimot.Visible = False
            MPXrpmu.Visible = False
            MPXtpa.Visible = False
            MPXcapa.Visible = False
            MPXubec.Visible = False
            MPXibec.Visible = False
            MPXTHR.Visible = False
            MPXPWM.Visible = False
            MPXrpmM.Visible = False
            MPXerpm.Visible = False
            MPXt1.Visible = False
            MPXt2.Visible = False
            MPXt3.Visible = False
            MPXt4.Visible = False
            MPXt5.Visible = False
            Label63.Visible = False
            Label64.Visible = False
            Label66.Visible = False
            Label65.Visible = False
            Label70.Visible = False
            Label69.Visible = False
            Label73.Visible = False
            Label68.Visible = False
            Label80.Visible = False
            Label82.Visible = False
            Label81.Visible = False
            Label67.Visible = False
            Label79.Visible = False
            Label75.Visible = False
            Label78.Visible = False
            Label77.Visible = False
            Label76.Visible = False
            Panel12.Visible = False
            Panel13.Visible = False
            Label72.Visible = False
        End If
        If COMuse = "OF livestream" Then
            FTDIbaudrate.Visible = True
            Label74.Visible = True
            Panel16.Visible = True
            Panel17.Visible = True
        Else
            FTDIbaudrate.Visible = False
            Label74.Visible = False
            Panel16.Visible = False
            Panel17.Visible = False
        End If

        ' Fixed-rate protocols show their rate in a read-only BaudrateShow; any other protocol
        ' hides it and re-enables it for editing.
        If COMuse = "JETI v1" Or COMuse = "JETI EX" Or COMuse = "MPX" Or COMuse = "HoTTv4" Or COMuse = "S.BUS2" Or COMuse = "JR" Or COMuse = "FrSky S.Port" Then
            Select Case COMuse
                Case "JETI v1", "JETI EX"
                    BaudrateShow.Text = "9600"
                Case "MPX"
                    BaudrateShow.Text = "38400"
                Case "HoTTv4"
                    BaudrateShow.Text = "19200"
                Case "S.BUS2"
                    BaudrateShow.Text = "100000"
                Case "JR"
                    BaudrateShow.Text = "250000"
                Case "FrSky S.Port"
                    BaudrateShow.Text = "57600"
            End Select
            BaudrateShow.Visible = True
            BaudrateShow.Enabled = False
            Label10.Visible = True
        Else
            BaudrateShow.Visible = False
            BaudrateShow.Enabled = True
            Label10.Visible = False
        End If

        If COMuse <> "-" Then
            COMused.BackColor = Color.LawnGreen
        Else
            COMused.BackColor = Color.LightGray
        End If
        ' This re-shows Label74 and the two panels whenever BaudrateShow is visible, undoing the
        ' hiding done above for any protocol other than "OF livestream".
        If BaudrateShow.Visible = True Then
            Label10.Visible = True
            Label74.Visible = True
            Panel16.Visible = True
            Panel17.Visible = True
        Else
            Label10.Visible = False
        End If

        ' These shared controls are hidden only when neither baud-rate control is visible.
        If BaudrateShow.Visible = False And FTDIbaudrate.Visible = False Then
            If Label74.Visible Then Label74.Visible = False
            If Panel16.Visible Then Panel16.Visible = False
            If Panel17.Visible Then Panel17.Visible = False
        End If


        ' An AlarmLines value of 2 is lowered to 1 when the capacity limit is off but another
        ' alarm is set; the next test also lowers it when only the capacity limit is set, except
        ' for CT 3 and 4.
        If AlarmLines.Value = 2 And capalim = 0 And (voltagelimit0 > 0 Or TPAlimit > 0 Or ubecdipflag > 0 Or extt1 <> 0 Or extt2 <> 0 Or extt3 <> 0 Or extt4 <> 0 Or extt5 <> 0) Then
            alarmlin = 1
            AlarmLines.Value = 1
        End If

        If CT <> 3 And CT <> 4 And AlarmLines.Value = 2 And capalim = 1 And Not (voltagelimit0 > 0 Or TPAlimit > 0 Or ubecdipflag > 0 Or extt1 <> 0 Or extt2 <> 0 Or extt3 <> 0 Or extt4 <> 0 Or extt5 <> 0) Then
            alarmlin = 1
            AlarmLines.Value = 1
        End If


        ' Only these two log modes update the alarm and rpm indicators and the CT-specific enable
        ' rules; any other mode greys both indicators and colours subdevused instead.
        If LOGmode.Text = "(0) OF/LV" Or LOGmode.Text = "(8) JLV" Then

            If outalarm > 0 Then
                Alarmsused.BackColor = Color.LawnGreen
            Else
                Alarmsused.BackColor = Color.LightGray
            End If
            If tempsensor <> "none" Then tempsensorsused.BackColor = Color.LawnGreen
            If rpmSENSOR.Value > 0 Then
                rpmsensorused.BackColor = Color.LawnGreen
            Else
                rpmsensorused.BackColor = Color.LightGray
            End If


            If CT = 202 Or CT = 213 Then
                Panel21.Visible = True
                Label33.Visible = True
            Else
                Panel21.Visible = False
                Label33.Visible = False
            End If

            ' Records the current BaudrateShow visibility in a shared field.
            brshowvisiblelast = BaudrateShow.Visible
            ' ExtTemp1 opens for HSS 3 or CT 210 to 213, while channels 2 to 5 open only for HSS 3
            ' or CT 213.
            If HSS = 3 Or (CT > 209 And CT < 214) Then
                ExtTemp1.Enabled = True
                ET1gt.Enabled = True
                ET1lt.Enabled = True
                If HSS = 3 Or CT = 213 Then

                    ExtTemp2.Enabled = True
                    ET2gt.Enabled = True
                    ET2lt.Enabled = True
                    ExtTemp3.Enabled = True
                    ET3gt.Enabled = True
                    ET3lt.Enabled = True
                    ExtTemp4.Enabled = True
                    ET4gt.Enabled = True
                    ET4lt.Enabled = True
                    ExtTemp5.Enabled = True
                    ET5gt.Enabled = True
                    ET5lt.Enabled = True
                End If
            End If
            If CT = 200 Or CT = 201 Or CT = 202 Or (CT > 209 And CT < 214) Then
                AlarmLines.Enabled = False
                Alinetype.Enabled = False
                ExtTempSensors.Enabled = False
                ExtTempSensors_reduced.Enabled = False
                rpmSENSOR.Enabled = False
            End If

        Else
            Alarmsused.BackColor = Color.LightGray
            rpmsensorused.BackColor = Color.LightGray
            If BID Or HSS > 0 Or (CT > 209 And CT < 214) Then
                subdevused.BackColor = Color.LawnGreen
            Else
                subdevused.BackColor = Color.LightGray
            End If
        End If

        ' exttcomp gives one bit per channel flag: ext1c=1, ext2c=2, ext3c=4, ext4c=8, ext5c=16,
        ' so ext1c plus ext3c gives 5. It is built before the extNc flags are cleared below, so a
        ' flag cleared there changes exttcomp only on the next call.
        exttcomp = 0
        If ext1c Then exttcomp = exttcomp + 1
        If ext2c Then exttcomp = exttcomp + 2
        If ext3c Then exttcomp = exttcomp + 4
        If ext4c Then exttcomp = exttcomp + 8
        If ext5c Then exttcomp = exttcomp + 16
        If usegear Then
            If tpinion > 0 And tgear > 0 Then


                ' The ratio is gear teeth plus the two decimal digits, divided by pinion teeth;
                ' for example tgear 43, digits 0 and 0, tpinion 10 gives R = 4.3.
                R = (tgear + hzr01val / 10 + hzr001val / 100) / tpinion
                ' CInt rounds to the nearest integer (halves go to the even value), so VC1 can
                ' land above R, which the next block handles.
                VC1 = CInt(R)
                VC2 = 0

                If VC1 > R Then
                    VC1 = VC1 - 1
                    If VC1 = 0 Then VC1 = 1
                    VC2 = 100 * (VC1 - R)
                End If
                ' With R = 4.3, VC1 = 4 and VC2 = 30, so FR = 30 gives R01 = 3 and R001 = 0; FR =
                ' 5 would give R01 = 0 and R001 = 5, i.e. 4.05. When VC1 came from rounding down,
                ' VC2 stays below 50, so FR has at most two digits.
                If VC1 < R Then VC2 = 100 * (R - VC1)
                FR = CInt(VC2)
                If VC1 > 0 Then
                    R1.Value = VC1
                End If

                If FR > 9 Then
                    R01.Value = CInt(FR.ToString.Substring(0, 1))
                    R001.Value = CInt(FR.ToString.Substring(1, 1))
                Else
                    R01.Value = 0
                    R001.Value = CInt(FR.ToString.Substring(0, 1))
                End If
                ratiovalI = VC1
                ratiovalF = FR


            End If
        Else
            ' Without gearing, the stored ratio comes from the r1v/r01v/r001v fields, with the two
            ' decimal digits packed as 10 * r01v + r001v.
            ratiovalI = r1v
            ratiovalF = 10 * r01v + r001v
        End If

        ' hdi is a bit field: hpwflag sets 2 and setlogstop sets 1, so both give 3. LSextrpm and
        ' brc are added to it later, and the HoTT bit 8 is applied last.
        hdi = 0

        If hpwflag <> 0 Then
            If setlogstop <> 0 Then
                hdi = 3
            Else
                hdi = 2
            End If
        Else
            If setlogstop <> 0 Then
                hdi = 1
            Else
                hdi = 0
            End If
        End If

        e = 0
        ' e packs the two HZR decimal digits, e.g. 3 and 5 give 35; it is sent in the line and
        ' decides fratio below.
        e = CInt(10 * HZR01.Value + HZR001.Value)
        ' With no temperature alarm threshold set at all, the compensation mask is sent as 0
        ' whatever the flags say.
        If (extt1 = 0 And extt2 = 0 And extt3 = 0 And extt4 = 0 And extt5 = 0) Then
            exttcomp = 0
        End If

        If extt1 = 0 Then 'Temp Alarm
            Voltage0.Value = 2
            Voltage00.Value = 25
            ext1c = False
            ET1gt.Checked = True
            ET1lt.Checked = False
        End If

        ' Each channel with a zero threshold has its value and compensation flag cleared and its
        ' comparison reset to "greater than".
        If extt2 = 0 Then 'Temp Alarm
            ExtTemp2.Value = 0
            ext2c = False
            ET2gt.Checked = True
            ET2lt.Checked = False
        End If

        If extt3 = 0 Then 'Temp Alarm
            ExtTemp3.Value = 0
            ext3c = False
            ET3gt.Checked = True
            ET3lt.Checked = False
        End If

        If extt4 = 0 Then 'Temp Alarm
            ExtTemp4.Value = 0
            ext4c = False
            ET4gt.Checked = True
            ET4lt.Checked = False
        End If

        If extt5 = 0 Then 'Temp Alarm
            ExtTemp5.Value = 0
            ext5c = False
            ET5gt.Checked = True
            ET5lt.Checked = False
        End If

        TWIreg = 0
        If TWIbus Then
            TWIreg = 1
        End If

        ' Only one of these strings can match, so the order does not matter; any other tempsensor
        ' value leaves sensmod at 0.
        sensmod = 0
        If tempsensor = "analog" Then sensmod = 1 'Volts

        If tempsensor = "Voltage" Then sensmod = 9 'Volts

        If tempsensor = "Volt+digiTmp" Then sensmod = 10 'Volts

        If tempsensor = "digital" Then sensmod = 2 '1-wire

        If tempsensor = "Pitot" Then sensmod = 3 'airspeed

        If tempsensor = "BID" Then sensmod = 4 'balance module versions
        ssensor = 0
        ' ssensor stays 0 when PPR is 0. The "Voltage" sensor forces rpmSENSEtype to 1 in the
        ' shared field, which makes ssensor 1.
        If PPR > 0 Then
            If tempsensor = "Voltage" Then rpmSENSEtype = 1
            If rpmSENSEtype = 2 Then
                ssensor = 2
            Else
                ssensor = 1
            End If


        End If


        ' sensor defaults to 9; with no protocol ("-") jlogtype 2330 selects 4. The protocol tests
        ' below then override it, so an unknown COMuse keeps 9.
        sensor = 9
        If COMuse = "-" Then
            If jlogtype = 2330 Then
                sensor = 4
            Else
                sensor = 9
            End If
        End If


        If COMuse = "OF livestream" Then sensor = 0
        If COMuse = "JETI v1" Or COMuse = "JETI EX" Then sensor = 1
        If COMuse = "MPX" Then sensor = 2
        If COMuse = "Unidisplay" Then sensor = 3
        If COMuse = "HoTTv4" Then sensor = 5
        If COMuse = "S.BUS2" Then sensor = 6
        If COMuse = "JR" Then sensor = 7
        If COMuse = "FrSky S.Port" Then sensor = 8

        ' Adds 16 on top of the protocol code, e.g. MPX with HVBECena gives 18.
        If HVBECena Then
            sensor = sensor + 16 'provisorisch nur für negative LCs
        End If


        ' The pole count is sent with a flag added: 128 when BL is set, otherwise 64 when motor is
        ' set; BL takes precedence.
        i = rpmpolenumber

        If BL Then
            i = i + 128
        ElseIf motor Then
            i = i + 64
        End If

        hdi += LSextrpm 'compose LS of radoff

        ' For these log types the alarm fields decide whether the alarm line is switched or
        ' carries the live stream. lmode 2 skips both branches and then forces the line to unused.
        If jlogtype = 127 Or jlogtype = 1278 Then
            If ubecdipflag Or capalim > 0 Or voltagelimit0 > 0 Or voltagelimit1 > 0 Or TPAlimit > 0 Then
                If Not (lmode = 2) Then
                    alarmlin = 1
                    outalarm = 1
                    AlarmLines.Value = 1
                    JLog1Tx.Text = "switched alarm line, low-active"
                End If

            Else
                If Not (lmode = 2) Then

                    alarmlin = 0
                    outalarm = 0
                    AlarmLines.Value = 0
                    JLog1Tx.Text = "live stream output 9600 baud (FTDI)"

                End If
            End If
            If lmode = 2 Then
                alarmlin = 0
                outalarm = 0
                AlarmLines.Value = 0
                JLog1Tx.Text = "unused"
            End If
        End If


        ' When ImotCal is shown, smodeline bits are ORed into smode.
        If ImotCal.Visible Then 'smode concatenation
            v1 = smodeline Or smode
        Else
            v1 = smode
        End If

        'baudrate register
        If CT = 3 Or CT = 4 Then
            If baud = 0 Then
                BaseLog.Checked = False
            End If
            If baud = 1 Then
                BaseLog.Checked = True
            End If
            If baud > 1 Then
                BaseLog.Checked = False
            End If

        End If

        hdi += brc

        v2 = CT
        ' For the listed CTs with a Pitot sensor, TWIreg is replaced by a code from the two
        ' checkboxes: bridge off and range off 5, bridge off and range on 6, bridge on and range
        ' off 7, both on 8.
        If (CT = 111 Or CT = 112 Or CT = 113 Or CT = 41 Or CT = 42 Or CT = 43 Or CT = 51 Or CT = 52 Or CT = 53 Or CT = 56 Or CT = 58) And tempsensor = "Pitot" Then
            v2 = CT
            If PitotBridge.Checked = False Then
                If PitotRange.Checked = False Then
                    TWIreg = 5
                Else
                    TWIreg = 6
                End If
            Else
                If PitotRange.Checked = False Then
                    TWIreg = 7
                Else
                    TWIreg = 8
                End If
            End If

        End If

        ' Sets bit 8 for HoTT or clears it otherwise; the And with &HF7 also clears every bit
        ' above the lowest eight.
        If HoTT Then
            hdi = hdi Or 8
        Else
            hdi = hdi And &HF7
        End If

        'lmode concatenation
        ' mpxs is built from lmode plus flag bits: 128 for IMC, 64 for BID, and &H20 for mAhpw on
        ' CT 111, 121, 41 and 51. The additions assume lmode keeps those bits clear.
        mpxs = lmode

        If IMC Then
            mpxs = mpxs + 128
        End If

        If BID Then
            mpxs = mpxs + 64
        End If

        If CT = 111 Or CT = 121 Or CT = 41 Or CT = 51 Then
            If mAhpw Then
                If Not (mpxs And &H20) Then
                    mpxs = mpxs + &H20
                End If
            End If
            If Not mAhpw Then
                If (mpxs And &H20) Then

                    mpxs = mpxs - &H20

                End If
            End If
        End If

        'TMV


        flag = TMV
        ' Both flag and np carry a 128 marker added on top of their base value, so the base values
        ' are expected to stay below 128.
        If AH3ena Then flag = flag + 128
        np = npoles
        If CVSena Then np = np + 128

        ' fratio is 2 without gearing, 0 with gearing and no decimal digits (e = 0), and 1 with
        ' gearing and digits.
        If Not usegear Then
            fratio = 2
        Else
            If (e = 0) Then
                fratio = 0
            Else
                fratio = 1
            End If
        End If
        If extt1 = 0 Then extt1 = 1 'LV logging compatibility



        ' A nonzero pCT replaces CT in the line only; save keeps the CT value, which is put back
        ' after the line is built.
        If pCT <> 0 Then
            save = v2
            v2 = pCT
        End If

        ' Fields are positional and comma-separated, with no names, so inserting, removing or
        ' reordering any field shifts every field after it.
        confline = baud.ToString & "," & v1.ToString & "," & mpxs.ToString & "," & np.ToString & "," & fratio.ToString & "," & ratiovalI.ToString & "," & ratiovalF.ToString & "," & tpinion.ToString & "," & tgear.ToString & "," & e.ToString & "," & hdi.ToString & "," & logreset.ToString & "," & capalim.ToString & "," & voltagelimit0.ToString & "," & voltagelimit1.ToString & "," & TPAlimit.ToString & "," & ubecdipflag.ToString & "," & extt1 & "," & extt2 & "," & extt3 & "," & extt4 & "," & extt5 & "," & exttcomp & "," & outalarm & "," & sensmod & "," & TWIreg & "," & sensor & "," & ssensor & "," & PPR & "," & i & "," & mpxubatval & "," & mpximotval & "," & mpxrpmuval & "," & mpxtpaval & "," & mpxcapaval & "," & mpxubecval & "," & mpxibecval & "," & mpxerpmval & "," & mpxt1val & "," & mpxt2val & "," & mpxt3val & "," & mpxt4val & "," & mpxt5val & "," & mpxthrval & "," & mpxpwmval & "," & mpxrpmmval & "," & ftdival.ToString & "," & v2.ToString & "," & minspeedval.ToString & "," & maxspeedval.ToString & "," & flag & "," & CMV & "," & OOB & "," & OOIRD & "," & SwENAstatus

        line.Text = confline
        If pCT <> 0 Then v2 = save
        If ubecdipflag = 1 Then UbecDip.Checked = True Else UbecDip.Checked = False 'Alarm voltage dip at UBEC
        ' ClearAlarms turns red when the log type is neither 999 nor 0, any alarm is set and
        ' CACsaved is false; nothing here turns it back.
        If Not (jlogtype = 999) And Not (jlogtype = 0) And (capalim > 0 Or voltagelimit0 > 0 Or TPAlimit > 0 Or ubecdipflag > 0 Or extt1 <> 0 Or extt2 <> 0 Or extt3 <> 0 Or extt4 <> 0 Or extt5 <> 0) Then
            If Not CACsaved Then ClearAlarms.BackColor = Color.Red
        End If

    End Sub

    ''' <summary>
    ''' Writes a space into tempstr slots 0 through 6, so tempstr must hold at least seven elements.
    ''' </summary>
    Private Sub cleartempstr()
        Dim i As Integer
        For i = 0 To 6
            tempstr(i) = " "c
        Next
    End Sub

End Class
