' Brings the form in line with the current hardware selection. From CT, the DB2 add-on choice,
' COMuse, tempsensor, the RPM sensor count and the alarm limits, it decides which controls are
' visible, what K41text, K42text and COMtext say, and how many alarm lines end up in alarmlin,
' outalarm and AlarmLines. Everything happens in one Sub that runs top to bottom, so later blocks
' overwrite texts and flags set by earlier ones, and the order of the blocks decides the result.
' Class fields that outlive a call, such as besseranders, lastjlog2, lastCOM and the IFmsgSent
' flags, keep one-time messages from repeating.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.IO.Ports
Imports System.Math

Partial Public Class JLCII
    Inherits Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. Every input is read from a form field or control,
    ''' and every result is written back to one. It ends by handing over to Handle_ClearAlarms and
    ''' showline, so any caller gets the alarm handling and line display refreshed together with the
    ''' controls.
    ''' </summary>
    Private Sub ProcessHardwareConfig()

        ' CVSena and HVBECena are read here before the DB2 text is turned into new flag values
        ' further down. A change of DB2 therefore shows up in these controls only on the following
        ' call.
        If HVBECena Then
            Label36.Visible = True
            Label37.Visible = True
            ExtTemp2.Visible = True
            ET2gt.Visible = False
            ExtTemp2.Enabled = True
            ET2gt.Enabled = False
            ' ET2gt stays hidden and disabled yet is checked, which fixes that choice while the
            ' user cannot change it.
            ET2gt.Checked = True
        Else
            ' With HVBECena off, only visibility and enabled state are cleared, so ET2gt keeps
            ' whatever Checked value it had.
            Label36.Visible = False
            Label37.Visible = False
            ExtTemp2.Visible = False
            ET2gt.Visible = False
            ExtTemp2.Enabled = False
            ET2gt.Enabled = False
        End If

        If CVSena Then
            ' Turning CVS on checks ET1lt, and nothing in the Else branch unchecks it again.
            ET1lt.Checked = True
            Label34.Visible = True
            Label34.BringToFront()
            Label91.Visible = True
            Voltage0.Visible = True
            Voltage00.Visible = True
            Voltage0.Enabled = True
            Voltage00.Enabled = True
            Label92.Visible = True
            PictureBox4.Visible = False
            PictureBox4.Enabled = True
            Label85.Visible = True

        Else
            Label34.Visible = False
            Label91.Visible = False
            Voltage0.Visible = False
            Voltage00.Visible = False
            Voltage0.Enabled = False
            Voltage00.Enabled = False
            Label92.Visible = False
        End If

        ' DB2.Text is compared against four exact strings. Any other text leaves CVSena, HVBECena,
        ' CVSproperties and the button colour as they were. ChrW(178) is the superscript two, so
        ' the strings read "CVS+HV²BEC" and "HV²BEC". Example: "CVS+HV²BEC" sets both flags True,
        ' shows CVSproperties and turns DB2Button LawnGreen.
        If DB2.Text = "CVS16" Then
            CVSena = True
            HVBECena = False
            CVSproperties.Visible = True
            DB2Button.BackColor = Color.LawnGreen
        End If

        If DB2.Text = "CVS+HV" & ChrW(178) & "BEC" Then
            CVSena = True
            HVBECena = True
            CVSproperties.Visible = True
            DB2Button.BackColor = Color.LawnGreen
        End If

        If DB2.Text = "HV" & ChrW(178) & "BEC" Then
            CVSena = False
            HVBECena = True
            CVSproperties.Visible = False
            DB2Button.BackColor = Color.LawnGreen
        End If

        ' "-" is the only choice that greys the button and clears both flags. The CT = 99 branch
        ' further down writes this value into DB2, but it runs after this check, so in that case
        ' the flags are cleared only on the next call.
        If DB2.Text = "-" Then
            CVSena = False
            HVBECena = False
            CVSproperties.Visible = False
            DB2Button.BackColor = Color.LightGray
        End If

        ' Display items show for any CT other than 99. The CC filter controls show only for CT 120
        ' to 129, because the bounds 119 and 130 are exclusive. Example: CT 125 shows the filter,
        ' while CT 115 and CT 99 hide it.
        If CT <> 99 Then
            DisplayItems.Visible = True

            If CT > 119 And CT < 130 Then
                CCfilterComboBox.Visible = True
                CCfilterLabel.Visible = True
            Else
                CCfilterComboBox.Visible = False
                CCfilterLabel.Visible = False
            End If
        Else

            DisplayItems.Visible = False
            CCfilterComboBox.Visible = False
            CCfilterLabel.Visible = False
        End If

        ' besseranders suppresses the manual-selection hint below. While readselect1 is True it is
        ' forced on, so a selection made together with that flag does not trigger the hint.
        If readselect1 = True Then
            besseranders = True
        End If

        ' The hint is re-armed only when JLog2select differs from the lastjlog2 stored on an
        ' earlier call and holds a real entry, not "none selected" or the dashed separator.
        ' Picking the same entry again keeps besseranders True, and the hint stays silent.
        If besseranders = True And readselect1 = False And lastjlog2 <> JLog2select.Text And CT <> 99 _
            And JLog2select.Text <> "none selected" And JLog2select.Text <> "--------------------" Then
            besseranders = False
        End If

        ' Shows the bilingual hint once per change and then sets besseranders back to True, so the
        ' next call with the same selection does not repeat it. Example: the user switches
        ' JLog2select from one firmware entry to another with readselect1 False, which clears
        ' besseranders above, shows this message, and re-sets it.
        If besseranders = False And readselect1 = False And CT <> 99 And JLog2select.Text <> "none selected" _
            And JLog2select.Text <> "--------------------" Then
            MsgBox("Besser, Sie selektieren Device-Typ und Firmware nicht per Hand, sondern, indem Sie " & Chr(34) _
                & "CONFIG.TXT" & Chr(34) & " von der SD durch JLC einlesen lassen. Dazu muss JLog wenigstens einmal " _
                   & "für mindestens 6 Sekunden mit dieser SD gelaufen sein, wodurch er seine " & Chr(34) & "Duftmarke" _
                   & Chr(34) & " in " & Chr(34) & "CONFIG.txt" & Chr(34) & " hinterließ." & vbLf & _
                      "-------------------------------------------------------------------------------------" & vbLf & _
                   "Better to select device type and firmware not by hand, than to let JLC read " & Chr(34) & "CONFIG.TXT" _
                   & Chr(34) & " from the SD. JLog must be run at least once and for at least 6 seconds with this SD, " _
                   & "so he left his " & Chr(34) & "scent mark" & Chr(34) & " in " & Chr(34) & "CONFIG.txt" & Chr(34) & ".")
            besseranders = True
        End If

        ' lastjlog2 is updated only after the comparison above, so that comparison always sees the
        ' selection from the previous call. Placeholder entries are never stored, and neither is
        ' anything while CT is 99.
        If CT <> 99 And JLog2select.Text <> "none selected" And JLog2select.Text <> "--------------------" Then
            lastjlog2 = JLog2select.Text
        End If

        ' Runs once after both readselect1 and readselect2 are set, and clears both at the end of
        ' the block. If only readselect1 is True, it stays True and keeps the hint suppressed on
        ' later calls until readselect2 joins it.
        If readselect1 = True And readselect2 = True And CT <> 99 And JLog2select.Text <> "none selected" _
            And JLog2select.Text <> "--------------------" Then

            ' The telemetry reminder appears only when COMuse is "-", HSS is 0, the reduced
            ' telemetry box is not "SPEKTRUM", and CT is none of the eight values that get TWIbus
            ' further down. Example: CT 111 with COMuse "-" and HSS 0 shows it; CT 114 does not.
            If COMuse = "-" And HSS = 0 And Telemetry_reduced2.Text <> "SPEKTRUM" Then
                If CT <> 115 And CT <> 125 And CT <> 45 And CT <> 55 And CT <> 114 _
                    And CT <> 124 And CT <> 44 And CT <> 54 Then
                    MsgBox("Falls Sie ein Telemetriesystem verwenden, vergessen Sie nicht, " _
                           & "es in " & Chr(34) & "Telemetry/LiveStream" & Chr(34) _
                           & " auszuwählen!" & vbLf & _
                           "-----------------------------------------------------------------------" _
                           & vbLf & "If you are using a telemetry system, do not forget to " _
                           & "select it in " & Chr(34) & "Telemetry/LiveStream" & Chr(34) & "!")
                End If
            End If

            ' Clearing both flags here, after the besseranders check above, means one read counts
            ' for exactly one pass through this routine.
            readselect1 = False
            readselect2 = False

        End If

        ' For any CT other than 99 the DB2 and K-port selectors are shown. The K port itself is
        ' disabled and only displays a value derived from CT.
        If CT <> 99 Then

            DB2.Visible = True
            DB2Button.Visible = True
            DB2label.Visible = True
            Kport.Visible = True
            Kbutton.Visible = True
            KportLabel.Visible = True
            Kport.Enabled = False

            ' CT 40 to 49 maps to "KOSMIK", CT 50 to 59 to "BLC+T", and every other CT to "-".
            ' Example: CT 45 gives "KOSMIK", and CT 115 gives "-".
            If CT > 39 And CT < 50 Then
                Kport.Text = "KOSMIK"
            ElseIf CT > 49 And CT < 60 Then
                Kport.Text = "BLC+T"
            Else
                Kport.Text = "-"
            End If

            ' The button colour follows the text just set: LawnGreen for a named port, LightGray
            ' for "-".
            If Kport.Text <> "-" Then
                Kbutton.BackColor = Color.LawnGreen
            Else
                Kbutton.BackColor = Color.LightGray
            End If

        Else

            ' With CT 99 both selectors are hidden and reset to "-". The DB2 reset comes after the
            ' DB2 checks above, so CVSena and HVBECena change only on the next call.
            DB2.Visible = False
            DB2Button.Visible = False
            DB2label.Visible = False
            Kport.Visible = False
            Kbutton.Visible = False
            KportLabel.Visible = False
            DB2.Text = "-"
            Kport.Text = "-"
        End If

        ' Only CT 115, 45 and 55 colour COMused. For other CT values the colour stays as it was
        ' last set.
        If CT = 115 Or CT = 45 Or CT = 55 Then
            If COMuse <> "-" Then
                COMused.BackColor = Color.LawnGreen
            Else
                COMused.BackColor = Color.LightGray
            End If
        End If

        ' UDwiring shows only when COMuse is "Unidisplay" on one of these eleven CT values. Any
        ' other COMuse, or any other CT, hides it.
        If (CT = 116 Or CT = 126 Or CT = 46 Or CT = 56 Or CT = 118 Or CT = 48 Or CT = 58 Or _
            CT = 115 Or CT = 125 Or CT = 45 Or CT = 55) And COMuse = "Unidisplay" Then
            UDwiring.Visible = True
        Else
            UDwiring.Visible = False
        End If


        ' For the same three CT values that colour COMused, the reduced telemetry box mirrors
        ' COMuse.
        If CT = 115 Or CT = 45 Or CT = 55 Then
            Telemetry_reduced3.Text = COMuse
        End If

        ' PictureBox3 is hidden in both branches; only PictureBox10 depends on CT.
        If CT <> 99 Then
            PictureBox3.Visible = False
            PictureBox10.Visible = True
        Else
            PictureBox3.Visible = False
            PictureBox10.Visible = False
        End If

        ' The mAh pre-warning button appears only for CT 111, 121, 41 and 51, the same four values
        ' that get the JETI EX configuration further down.
        If CT = 111 Or CT = 121 Or CT = 41 Or CT = 51 Then
            mAhPreWarnButton.Visible = True
        Else
            mAhPreWarnButton.Visible = False
        End If

        ' CT 110 to 119 with pCT equal to 0 shows Expert2, BaudrateCorr and Label96. Standard2 is
        ' hidden either way. Example: CT 111 with pCT 0 shows them, while CT 121 or a nonzero pCT
        ' hides them.
        If CT >= 110 And CT < 120 And pCT = 0 Then
            Expert2.Visible = True
            Standard2.Visible = False
            BaudrateCorr.Visible = True
            Label96.Visible = True
        Else
            Expert2.Visible = False
            Standard2.Visible = False
            BaudrateCorr.Visible = False
            Label96.Visible = False
        End If


        ' An HV²BEC sensor clears both alarm counts and the RPM sensor, and leaves only the first
        ' external-temperature row. This runs after the HVBECena block at the top, so it hides
        ' ExtTemp2, Label36 and Label37 again even when that block had shown them.
        If tempsensor = "HV" & ChrW(178) & "BEC" Then
            outalarm = 0
            alarmlin = 0
            AlarmLines.Value = alarmlin
            rpmSENSOR.Value = 0
            ExtTemp1.Visible = True
            ET1gt.Visible = True
            ET1lt.Visible = True
            ExtTemp1.Enabled = True
            ET1gt.Enabled = True
            ET1lt.Enabled = True
            ExtTemp2.Visible = False
            ExtTemp3.Visible = False
            ExtTemp4.Visible = False
            ExtTemp5.Visible = False
            ET2gt.Visible = False
            ET2lt.Visible = False
            ET3gt.Visible = False
            ET3lt.Visible = False
            ET4gt.Visible = False
            ET4lt.Visible = False
            ET5gt.Visible = False
            ET5lt.Visible = False
            Label36.Visible = False
            Label37.Visible = False
            Label38.Visible = False
            Label39.Visible = False
            Label42.Visible = False
            Label43.Visible = False
            Label44.Visible = False
            Label45.Visible = False
        End If

        ' Label35 names the first temperature row after the HV²BEC sensor when it is selected, and
        ' falls back to "ExtTemp1" otherwise.
        If tempsensor = "HV" & ChrW(178) & "BEC" Then
            Label35.Text = "HV" & ChrW(178) & "BECtemp"
        Else
            Label35.Text = "ExtTemp1"
        End If

        ' Clears both alarm counts when nothing could raise an alarm. That means capalim,
        ' voltagelimit0, TPAlimit and ubecdipflag are all 0 or below, and no limit is set for the
        ' sensors the ExtTempSensors mode uses. Example: mode "analog" with extt1 = 0 clears them,
        ' while extt1 = 55 keeps them. The "digital" test also applies whenever
        ' ExtTempSensors_reduced is anything but "none".
        If capalim <= 0 And voltagelimit0 <= 0 And TPAlimit <= 0 And ubecdipflag <= 0 And _
            Not (ExtTempSensors.Text = "analog" And extt1 <> 0) And _
            Not (ExtTempSensors.Text = "Voltage" And (Voltage0.Value <> 0 Or Voltage00.Value <> 0)) And _
            Not (ExtTempSensors.Text = "Volt+digiTmp" And (Voltage0.Value <> 0 Or Voltage00.Value <> 0)) And _
            Not ((ExtTempSensors.Text = "digital" Or ExtTempSensors_reduced.Text <> "none") And _
            (extt1 <> 0 Or extt2 <> 0 Or extt3 <> 0 Or extt4 <> 0 Or extt5 <> 0)) And _
            Not (ExtTempSensors.Text = "Volt+digiTmp" And _
            (extt2 <> 0 Or extt3 <> 0 Or extt4 <> 0 Or extt5 <> 0)) Then

            outalarm = 0
            alarmlin = 0
            AlarmLines.Value = alarmlin

        End If

        ' Choosing "BID" in ExtTempSensors forces tempsensor to "BID" and clears the alarm counts
        ' and the RPM sensor. This is the only assignment in this routine that sets tempsensor to
        ' a sensor name.
        If ExtTempSensors.Text = "BID" Then
            alarmlin = 0
            outalarm = alarmlin
            rpmSENSOR.Value = 0
            tempsensor = "BID"
        End If

        ' With "Pitot", an RPM sensor rules out alarm lines altogether; without one, at most one
        ' alarm line is kept. Example: alarmlin 2 with rpmSENSOR 0 becomes 1.
        If ExtTempSensors.Text = "Pitot" And rpmSENSOR.Value > 0 Then
            alarmlin = 0
            outalarm = alarmlin
        End If

        If ExtTempSensors.Text = "Pitot" And alarmlin > 1 Then
            alarmlin = 1
            outalarm = alarmlin
        End If

        ' PPR takes the RPM sensor value after the resets above but before the later ones for
        ' unlisted CT values and "Volt+digiTmp". So it can still be nonzero when rpmSENSOR ends
        ' this call at 0.
        PPR = CInt(rpmSENSOR.Value)

        ' These default texts stand only where no later block assigns a function to the pin or the
        ' COM port.
        K43text.Text = "Masse / Ground"
        COMtext.Text = "ungenutzt / not in use"

        ' This list of fifteen CT values recurs throughout the routine. For these values both K4
        ' pins start as unused. For any other CT, K41text and K42text keep their previous text
        ' unless a later block writes them.
        If CT = 111 Or CT = 112 Or CT = 113 Or CT = 116 Or CT = 41 Or CT = 42 Or CT = 43 _
            Or CT = 46 Or CT = 51 Or CT = 52 Or CT = 53 Or CT = 56 Or CT = 118 Or CT = 48 Or CT = 58 Then
            K42text.Text = "ungenutzt / not in use"
            K41text.Text = "ungenutzt / not in use"
        End If

        ' tempsensor is tested here before the branch for unlisted CT values can reset it, so
        ' these texts may still be replaced by the CT-specific blocks below.
        If tempsensor = "HV" & ChrW(178) & "BEC" Then
            K41text.Text = "HV" & ChrW(178) & "BEC SMbus==I" & ChrW(178) & "C (SDA)"
            K42text.Text = "HV" & ChrW(178) & "BEC SMbus==I" & ChrW(178) & "C (SCL)"

        End If

        ' For the fifteen listed CT values, the alarm count is carried into outalarm. Every other
        ' CT gets no alarm lines, no RPM sensor and rpmSENSEtype 0, and it loses its temperature
        ' sensor unless CT is 114, 44 or 54.
        If CT = 111 Or CT = 112 Or CT = 113 Or CT = 116 Or CT = 41 Or CT = 42 Or CT = 43 _
            Or CT = 46 Or CT = 51 Or CT = 52 Or CT = 53 Or CT = 56 Or CT = 118 Or CT = 48 Or CT = 58 Then
            outalarm = alarmlin
        Else
            alarmlin = 0
            outalarm = 0
            If CT <> 114 And CT <> 44 And CT <> 54 Then
                tempsensor = "none"
            End If
            rpmSENSOR.Value = 0
            rpmSENSEtype = 0
        End If

        ' For these eight CT values the K4 labels name the telemetry link. Most later sensor and
        ' adapter blocks require TWIbus False, so they skip these values.
        If CT = 114 Or CT = 115 Or CT = 124 Or CT = 125 Or CT = 44 Or CT = 45 Or CT = 54 Or CT = 55 Then
            TWIbus = True 'True also for JETI as command stream goes vía SDA line

            ' The HiTec variants also set the HoTT telemetry box to "-" and disable it.
            If CT = 114 Or CT = 124 Or CT = 44 Or CT = 54 Then
                K41text.Text = "HiTec telemetry: JLog as HTS-SS->Rx(SDA)"
                K42text.Text = "HiTec telemetry: JLog as HTS-SS->Rx(SCL)"
                telemetryHoTT.Text = "-"
                telemetryHoTT.Enabled = False
            End If

            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                K41text.Text = "SPEKTRUM telemetry: ->TM1000(SDA)"
                K42text.Text = "SPEKTRUM telemetry: ->TM1000(SCL)"

                ' Among the SPEKTRUM variants, only CT 125 locks the reduced telemetry box to "-".
                ' All four name TM1000 as the sub-device.
                If CT = 125 Then
                    Telemetry_reduced2.Text = "-"
                    Telemetry_reduced2.Enabled = False
                End If

                If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then '115,125,45,55
                    SubDevices.Text = "TM1000"
                End If
            End If

        Else
            TWIbus = False
        End If

        ' On CT 114, 44 and 54, only a "digital" sensor survives, and any other choice becomes
        ' "none". With "none", the COMuse texts further down take over COMtext.
        If CT = 114 Or CT = 44 Or CT = 54 Then
            If tempsensor = "digital" Then
                COMtext.Text = "digital temperature sensors"
            Else
                tempsensor = "none"
            End If
        End If

        ' For CT 124 and 125 the throttle wiring goes on COMtext, because K41 and K42 already
        ' carry the telemetry texts. The COMuse Select Case below still replaces this text for any
        ' matching COMuse, since these CT values pass its condition. CT 121, 122, 123 and 126 use
        ' K41 and K42 instead.
        If CT = 124 Or CT = 125 Then
            COMtext.Text = "K2-4: Castle Creations ESC throttle out, K2-3: Rx throttle in"
        End If

        If CT = 121 Or CT = 122 Or CT = 123 Or CT = 126 Then
            K41text.Text = "Castle Creations ESC throttle out"
            K42text.Text = "Rx throttle in"
        End If

        ' For non-TWI CT values, COMtext names the chosen COMuse, for example "telemetry 1-wire
        ' MPX". The Select Case further down replaces this for every COMuse it knows, so this text
        ' remains only for an unmatched value. With "-" it is overwritten by "ungenutzt / not in
        ' use".
        If CT <> 114 And CT <> 124 And CT <> 115 And CT <> 125 And CT <> 44 And CT <> 45 _
            And CT <> 54 And CT <> 55 Then
            If COMuse <> "none" Then
                COMtext.Text = "telemetry 1-wire " & COMuse
            End If
        End If

        ' A temperature sensor plus an RPM sensor on a listed non-TWI CT uses both K4 pins.
        ' rpmSENSEtype becomes 2, the adapter indicator turns orange and is shown, and the zero
        ' written to outalarm later becomes alarmlin 0.
        If (CT = 111 Or CT = 112 Or CT = 113 Or CT = 116 Or CT = 41 Or CT = 42 Or CT = 43 Or _
            CT = 46 Or CT = 51 Or CT = 52 Or CT = 53 Or CT = 56 Or CT = 118 Or CT = 48 Or _
            CT = 58) And tempsensor <> "none" And rpmSENSOR.Value <> 0 And TWIbus = False Then

            outalarm = 0 'no general alarm line if mixing connectors D and E on open-ports board

            rpmSENSEtype = 2

            AdapterNeeded.BackColor = Color.Orange
            AdapterNeeded.Enabled = True
            AdapterNeeded.Visible = True
            PictureBox4.Enabled = True
            Label85.Visible = True


            ' K41 names the chosen sensor. "Voltage" and "Volt+digiTmp" write K42 instead, and
            ' HV²BEC writes nothing here.
            If tempsensor = "analog" Then
                K41text.Text = "analog temperature sensor"
            ElseIf tempsensor = "Voltage" Or tempsensor = "Volt+digiTmp" Then
                K42text.Text = "Spannungssensor über 1:5 Teiler / voltage sensor via 1:5 divider"
            ElseIf tempsensor = "Pitot" Then
                If pitotmsg = False Then
                    pitotmsg = True
                End If
                K41text.Text = "speed sensor: SM Prandtl Probe #2560"
            ElseIf tempsensor = "BID" Then
                K41text.Text = "BID chip (SDA)"
            ElseIf tempsensor <> "HV" & ChrW(178) & "BEC" Then
                K41text.Text = "digital temperature sensor(s)"
            End If

            ' The RPM sensor takes K42 unless the sensor is "Voltage", which already holds K42;
            ' then RPM moves to K41. With "Volt+digiTmp" this line overwrites the voltage text
            ' just written to K42.
            If tempsensor <> "Voltage" Then
                K42text.Text = "RPM sensor"
            Else
                K41text.Text = "RPM sensor"
            End If
        Else
            ' Without this sensor-plus-RPM combination the adapter indicator is hidden, except in
            ' the two voltage modes of ExtTempSensors, which keep their current state.
            If ExtTempSensors.Text <> "Voltage" And ExtTempSensors.Text <> "Volt+digiTmp" Then
                AdapterNeeded.Visible = False
                PictureBox4.Visible = False
                Label85.Visible = False
                VoltageBox.Visible = False
            End If
        End If

        ' "Volt+digiTmp" without an RPM sensor on a listed non-TWI CT needs the adapter, and the
        ' digital temperature sensors go on K41.
        If (CT = 111 Or CT = 112 Or CT = 113 Or CT = 116 Or CT = 41 Or CT = 42 Or CT = 43 Or _
            CT = 46 Or CT = 51 Or CT = 52 Or CT = 53 Or CT = 56 Or CT = 118 Or CT = 48 Or _
            CT = 58) And tempsensor = "Volt+digiTmp" And rpmSENSOR.Value = 0 And TWIbus = False Then

            K41text.Text = "digital temperature sensor(s)"
            AdapterNeeded.BackColor = Color.Orange
            AdapterNeeded.Enabled = True
            AdapterNeeded.Visible = True
            PictureBox4.Enabled = True
            Label85.Visible = True
        Else
            ' The adapter is hidden here only when nothing is attached: no sensor, no RPM sensor
            ' and no TWI telemetry.
            If tempsensor = "none" And rpmSENSOR.Value = 0 And TWIbus = False Then
                AdapterNeeded.Visible = False
                PictureBox4.Visible = False
                Label85.Visible = False
                VoltageBox.Visible = False
            End If
        End If

        ' More than one alarm line on a listed non-TWI CT also needs the adapter, whatever the
        ' sensor setup.
        If (CT = 111 Or CT = 112 Or CT = 113 Or CT = 116 Or CT = 41 Or CT = 42 Or CT = 43 Or _
            CT = 46 Or CT = 51 Or CT = 52 Or CT = 53 Or CT = 56 Or CT = 118 Or CT = 48 Or _
            CT = 58) And alarmlin > 1 And TWIbus = False Then
            AdapterNeeded.BackColor = Color.Orange
            AdapterNeeded.Enabled = True
            AdapterNeeded.Visible = True
            PictureBox4.Enabled = True
            Label85.Visible = True
        End If

        ' Handles a sensor without an RPM sensor. Only listed CT values reach this point, since
        ' every other CT already has tempsensor "none" or TWIbus True. K42 feeds the sensor supply
        ' unless alarms are wanted; in that case outalarm becomes 3, which stands for one general
        ' alarm line on K42.
        If tempsensor <> "none" And tempsensor <> "HV" & ChrW(178) & "BEC" _
           And rpmSENSOR.Value = 0 And TWIbus = False Then

            rpmSENSEtype = 0

            If outalarm = 0 Then K42text.Text = "Sensor-Spgs.versorgung / sensor's voltage supply"

            If outalarm > 0 Then
                AdapterNeeded.BackColor = Color.Orange
                AdapterNeeded.Enabled = True
                AdapterNeeded.Visible = True
                PictureBox4.Enabled = True
                Label85.Visible = True
                ' Example: tempsensor "analog", no RPM sensor and outalarm 2 on entry. outalarm
                ' becomes 3, K42 shows the general alarm line and K41 the analog sensor. The
                ' mapping step further down then turns outalarm 3 into alarmlin 1.
                outalarm = 3
                K42text.Text = "general alarm line" & vbLf & "ALARM: all" & linetype
            Else
                If ExtTempSensors.Text <> "Voltage" And ExtTempSensors.Text <> "Volt+digiTmp" Then
                    AdapterNeeded.Visible = False
                    PictureBox4.Visible = False
                    Label85.Visible = False
                    VoltageBox.Visible = False
                End If

            End If

            ' Uses the same sensor naming as the RPM block above. For "Voltage" and
            ' "Volt+digiTmp", the voltage text replaces the alarm or supply text just written to
            ' K42.
            If tempsensor = "analog" Then
                K41text.Text = "analog temperature sensor"
            ElseIf tempsensor = "Voltage" Or tempsensor = "Volt+digiTmp" Then
                K42text.Text = "Spannungssensor über 1:5 Teiler / voltage sensor via 1:5 divider"
            ElseIf tempsensor = "Pitot" Then
                If pitotmsg = False Then
                    pitotmsg = True
                End If
                K41text.Text = "speed sensor: SM Prandtl Probe #2560"
            ElseIf tempsensor = "BID" Then
                K41text.Text = "BID chip (SDA)"
            ElseIf tempsensor <> "Voltage" And tempsensor <> "HV" & ChrW(178) & "BEC" Then
                K41text.Text = "digital temperature sensor(s)"
            End If

        End If


        ' Only listed CT values arrive here, because every other CT had rpmSENSOR reset to 0
        ' earlier. K42 carries the supply or the general alarm exactly as in the block above, and
        ' RPM always takes K41.
        If tempsensor = "none" And rpmSENSOR.Value <> 0 And TWIbus = False Then

            rpmSENSEtype = 1 'Use second row for RPM-sensor with TPA option, "none"=2nd line still not used.

            If outalarm = 0 Then K42text.Text = "Sensor-Spgs.versorgung / sensor's voltage supply"

            If outalarm > 0 Then
                AdapterNeeded.BackColor = Color.Orange
                AdapterNeeded.Enabled = True
                AdapterNeeded.Visible = True
                PictureBox4.Enabled = True
                Label85.Visible = True
                outalarm = 3
                K42text.Text = "general alarm line" & vbLf & "ALARM: all" & linetype
            Else
                If ExtTempSensors.Text <> "Voltage" And ExtTempSensors.Text <> "Volt+digiTmp" Then
                    AdapterNeeded.Visible = False
                    PictureBox4.Visible = False
                    Label85.Visible = False
                    VoltageBox.Visible = False
                End If

            End If


            K41text.Text = "RPM sensor"
        End If

        ' A BID chip on a listed CT takes SDA on K41 and SCL on K42. TWIbus is set only here,
        ' after the TWIbus-dependent sensor blocks above have already run with the earlier value.
        If (CT = 111 Or CT = 112 Or CT = 113 Or CT = 116 Or CT = 41 Or CT = 42 Or CT = 43 Or _
            CT = 46 Or CT = 51 Or CT = 52 Or CT = 53 Or CT = 56 Or CT = 118 Or CT = 48 Or _
            CT = 58) And tempsensor = "BID" Then

            K42text.Text = "BID chip (SCL)"

            TWIbus = True 'Any product connected (also CVS) via TWI/I²C!

            SubDevices.Text = "BID"
            subdevused.BackColor = Color.LawnGreen
        End If

        ' SubDevices follows the sensor only for BID and HV²BEC. For other sensors it keeps its
        ' previous text unless the SPEKTRUM branch set TM1000.
        If tempsensor = "HV" & ChrW(178) & "BEC" Then
            SubDevices.Text = "HV" & ChrW(178) & "BEC"
            subdevused.BackColor = Color.LawnGreen
        End If


        ' Each pair of BID messages is shown once. IFmsgSent2 stays True until a call where
        ' neither BID condition holds, and that call re-arms the messages.
        If (CT = 60 Or CT = 61 Or CT = 62 Or CT = 63 And COMuse <> "S.BUS2") And tempsensor = "BID" Then
            If IFmsgSent2 = False Then
                MsgBox("Sie benötigen das Interface JSend." & vbLf & _
                       "-----------------------------------------" _
                       & vbLf & "You need the interface JSend.")
                MsgBox("Der BID Chip ist noch nicht wieder implementiert in " _
                       & Chr(34) & "Series 4" & Chr(34) & "." & vbLf & _
                       "-----------------------------------------" _
                       & vbLf & "The BID chip is not yet again implemented in " _
                       & Chr(34) & "Series 4" & Chr(34) & ".")
                IFmsgSent2 = True
            End If
        Else

            ' Any CT above 89 with BID lands here. Since BID survives only on listed CT values,
            ' that means CT 111, 112, 113, 116 or 118.
            If CT > 89 And tempsensor = "BID" Then
                If IFmsgSent2 = False Then
                    MsgBox("Es gibt keinen vorbereiteten Anschluss (Buchse) für den BID Chip!" _
                           & vbLf & _
                           "-----------------------------------------" _
                           & vbLf & "There is no prepared connector (female) for the BID chip!")
                    MsgBox("Der BID Chip ist noch nicht wieder implementiert in " _
                           & Chr(34) & "Series 4" & Chr(34) & "." & vbLf & _
                           "-----------------------------------------" _
                           & vbLf & "The BID chip is not yet again implemented in " _
                           & Chr(34) & "Series 4" & Chr(34) & ".")
                    IFmsgSent2 = True
                End If

            Else
                IFmsgSent2 = False
            End If

        End If

        ' IFmsgSent3 mirrors whether a Pitot sensor is set on a listed CT, and it is cleared as
        ' soon as that stops being true.
        If (CT = 111 Or CT = 112 Or CT = 113 Or CT = 116 Or CT = 41 Or CT = 42 Or CT = 43 Or _
            CT = 46 Or CT = 51 Or CT = 52 Or CT = 53 Or CT = 56 Or CT = 118 Or CT = 48 Or _
            CT = 58) And tempsensor = "Pitot" Then

            If IFmsgSent3 = False Then
                IFmsgSent3 = True
            End If
        Else
            IFmsgSent3 = False
        End If

        ' A change of COMuse re-arms IFmsgSent and IFmsgSentsbusFc. lastCOM is updated right
        ' after, so the reset happens only on the call where the change is first seen.
        If COMuse <> lastCOM Then
            IFmsgSent = False
            IFmsgSentsbusFc = False
        End If

        lastCOM = COMuse

        ' outalarm 3 means one general alarm line on K42, and alarmlin maps it to a count of 1.
        ' Values 0, 1 and 2 pass through unchanged.
        If outalarm < 3 Then
            alarmlin = outalarm
        Else
            alarmlin = 1
        End If

        ' With a "Voltage" sensor, any alarm collapses to one line on K41, since K42 holds the
        ' voltage input. Example: outalarm 3 from the block above becomes 1, so the next steps
        ' write the alarm text to K41 and leave the voltage text on K42.
        If tempsensor = "Voltage" Then
            If outalarm > 0 Then
                outalarm = 1
                alarmlin = 1
            End If
        End If

        ' "Volt+digiTmp" never keeps alarm lines or an RPM sensor, whatever the earlier blocks
        ' decided.
        If tempsensor = "Volt+digiTmp" Then
            outalarm = 0
            alarmlin = 0
            rpmSENSOR.Value = 0
        End If

        ' AlarmLines is written once from the final alarmlin, after all the adjustments above.
        AlarmLines.Value = alarmlin

        ' The alarm texts come last, so they replace any sensor or supply text on the same pin.
        ' outalarm 2 uses both pins: the main alarm on K41 and the switched capacity alarm on K42.
        If outalarm = 1 Then
            K41text.Text = "general alarm line" & vbLf & "ALARM: all" & linetype
        End If

        If outalarm = 2 Then
            K41text.Text = "general alarm line" & vbLf & "ALARM: main" & linetype
            K42text.Text = "2nd alarm line" & vbLf & "ALARM: capa (switched)"
        End If
        If outalarm = 3 Then K42text.Text = "general alarm line" & vbLf & "ALARM: all" & linetype

        ' The S.BUS and JETI EX configuration controls start hidden on every call, and only the
        ' matching COMuse cases below show them again.
        SBUSregister.Visible = False
        LabelSBUSregister.Visible = False
        JETIEXconf.Visible = False
        Labeljetiexconf.Visible = False
        JETIexTextBox.Visible = False

        ' And binds tighter than Or, so this reads: CT is not 114, 44 or 54, or it is one of them
        ' with no temperature sensor. A digital sensor on those three keeps the "digital
        ' temperature sensors" text set earlier.
        If CT <> 114 And CT <> 44 And CT <> 54 _
        Or ((CT = 114 Or CT = 44 Or CT = 54) And tempsensor = "none") Then

            ' A COMuse value with no Case here leaves COMtext as the earlier blocks set it.
            Select Case COMuse

                Case "-"
                    COMtext.Text = "ungenutzt / not in use"

                Case "OF livestream"
                    ' The baud rate is whatever text FTDIbaudrate holds, inserted unchanged.
                    COMtext.Text = "OpenFormat live stream at " & FTDIbaudrate.Text & " baud"

                Case "JETI v1"
                    COMtext.Text = "JETI v1 telemetry or box directly connected"

                Case "JETI EX"
                    COMtext.Text = "JETI EX telemetry or box directly connected"

                    ' The JETI EX value list is offered only for CT 111, 121, 41 and 51; on other
                    ' CT values its controls stay hidden.
                    If CT = 111 Or CT = 121 Or CT = 41 Or CT = 51 Then

                        JETIEXconf.Visible = True
                        JETIEXconf.Text = JeConf
                        Labeljetiexconf.Visible = True
                        JETIexTextBox.Visible = True

                        ' JeConf is matched as the text "0" to "3". Any other value leaves
                        ' JETIexTextBox with its text from an earlier call. Values 1 to 9 are the
                        ' same in every variant; only the slots from 10 on and the equipment id
                        ' change.
                        Select Case JeConf

                            Case "0"
                                ' The four If blocks cover each combination of CVSena and HVBECena
                                ' exactly once, using the flags already updated from DB2 in this
                                ' call. Without add-ons, slots 10 to 12 carry the two external
                                ' temperatures and the external RPM.
                                If Not CVSena And Not HVBECena Then
                                    JETIexTextBox.Text = "                    [equipment id A]" & vbLf & _
                                                                   "Base" & vbLf & _
                                                                   "---------" & vbLf & _
                                                                   "1 U battery nn.n V (main battery voltage)" & vbLf & _
                                                                   "2 I motor   nnn.n A (motor current)" & vbLf & _
                                                                   "3 RPMuni    nnnn rpm (rotor speed)" & vbLf & _
                                                                   "4 mAh       nnnnn mAh (used capacity)" & vbLf & _
                                                                   "5 Ubec      n.n V (BEC output voltage)" & vbLf & _
                                                                   "6 Ibec      nn.n A (BEC output current)" & vbLf & _
                                                                   "7 throttle  nnn % (0..100)" & vbLf & _
                                                                   "8 PWM       nnn % (0..100)" & vbLf & _
                                                                   "9 temp FET  nnn " & ChrW(176) & "C (temp power FETs)" & vbLf & vbLf & _
                                                                   "+" & vbLf & vbLf & _
                                                                   "Conf 0 (JLog-own sensors + RPMmot)" & vbLf & _
                                                                   "-------------------------------------------------------------" & vbLf & _
                                                                   "ADAPTIVE ASSIGNMENT" & vbLf & vbLf & _
                                                                   "10 extTemp1 [-]nn.n " & ChrW(176) & "C (t-sensor 1/3)" & vbLf & _
                                                                   "11 extTemp2 [-]nn.n " & ChrW(176) & "C (t-sensor 2/3)" & vbLf & _
                                                                   "12 extRPM   nnnnn rpm" & vbLf & _
                                                                   "13 Speed    nnn km/h (Pitot SM#2560)" & vbLf & _
                                                                   "14 MaxSpd   nnn km/h (max speed)" & vbLf & _
                                                                   "15 RPMmot   nnnnn rpm (motor rpm)"
                                End If

                                ' With CVS, slots 10 and 12 switch between cell values and pin
                                ' voltages depending on whether a pack is recognized, and extTemp1
                                ' moves to slot 11.
                                If CVSena And Not HVBECena Then
                                    JETIexTextBox.Text = "                    [equipment id A]" & vbLf & _
                                                                  "Base" & vbLf & _
                                                                  "---------" & vbLf & _
                                                                  "1 U battery nn.n V (main battery voltage)" & vbLf & _
                                                                  "2 I motor   nnn.n A (motor current)" & vbLf & _
                                                                  "3 RPMuni    nnnn rpm (rotor speed)" & vbLf & _
                                                                  "4 mAh       nnnnn mAh (used capacity)" & vbLf & _
                                                                  "5 Ubec      n.n V (BEC output voltage)" & vbLf & _
                                                                  "6 Ibec      nn.n A (BEC output current)" & vbLf & _
                                                                  "7 throttle  nnn % (0..100)" & vbLf & _
                                                                  "8 PWM       nnn % (0..100)" & vbLf & _
                                                                  "9 temp FET  nnn " & ChrW(176) & "C (temp power FETs)" & vbLf & vbLf & _
                                                                  "+" & vbLf & vbLf & _
                                                                  "Conf 0 (JLog-own sensors + RPMmot)" & vbLf & _
                                                                  "-------------------------------------------------------------" & vbLf & _
                                                                  "DOUBLE ADAPTIVE ASSIGNMENT" & vbLf & vbLf & _
                                                                  "10 LCV      n.nnn V if pack recognized" & vbLf & _
                                                                  " *  VoltPin1 nn.nn V if no pack" & vbLf & _
                                                                  "11 extTemp1 [-]nn.n " & ChrW(176) & "C (t-sensor 1/3)" & vbLf & _
                                                                  "12 LCN      nn if pack recognized" & vbLf & _
                                                                  " *  VoltPin2 nn V if no pack" & vbLf & _
                                                                  "13 Speed    nnn km/h (Pitot SM#2560)" & vbLf & _
                                                                  "14 MaxSpd   nnn km/h (max speed)" & vbLf & _
                                                                  "15 RPMmot   nnnnn rpm (motor rpm)"
                                End If

                                ' With HV²BEC only, slot 11 carries the HV²BEC temperature in
                                ' place of extTemp2.
                                If Not CVSena And HVBECena Then
                                    JETIexTextBox.Text = "                    [equipment id A]" & vbLf & _
                                                                   "Base" & vbLf & _
                                                                   "---------" & vbLf & _
                                                                   "1 U battery nn.n V (main battery voltage)" & vbLf & _
                                                                   "2 I motor   nnn.n A (motor current)" & vbLf & _
                                                                   "3 RPMuni    nnnn rpm (rotor speed)" & vbLf & _
                                                                   "4 mAh       nnnnn mAh (used capacity)" & vbLf & _
                                                                   "5 Ubec      n.n V (BEC output voltage)" & vbLf & _
                                                                   "6 Ibec      nn.n A (BEC output current)" & vbLf & _
                                                                   "7 throttle  nnn % (0..100)" & vbLf & _
                                                                   "8 PWM       nnn % (0..100)" & vbLf & _
                                                                   "9 temp FET  nnn " & ChrW(176) & "C (temp power FETs)" & vbLf & vbLf & _
                                                                   "+" & vbLf & vbLf & _
                                                                   "Conf 0 (JLog-own sensors + RPMmot)" & vbLf & _
                                                                   "-------------------------------------------------------------" & vbLf & _
                                                                   "ADAPTIVE ASSIGNMENT" & vbLf & vbLf & _
                                                                   "10 extTemp1 [-]nn.n " & ChrW(176) & "C (t-sensor 1/3)" & vbLf & _
                                                                   "11 hvbecTemp nnn " & ChrW(176) & "C" & vbLf & _
                                                                   "12 extRPM   nnnnn rpm" & vbLf & _
                                                                   "13 Speed    nnn km/h (Pitot SM#2560)" & vbLf & _
                                                                   "14 MaxSpd   nnn km/h (max speed)" & vbLf & _
                                                                   "15 RPMmot   nnnnn rpm (motor rpm)"
                                End If


                                ' Both add-ons fill slots 10 to 12 with LCV, hvbecTemp and LCN.
                                ' The header drops "+ RPMmot" whenever slot 15 carries something
                                ' other than motor RPM.
                                If CVSena And HVBECena Then
                                    ' With both add-ons on, value 15 depends on the sensors. It is
                                    ' RPMmot with no RPM sensor, extRPM with an RPM sensor, and
                                    ' extTemp1 for any sensor other than "none" or Pitot.
                                    If tempsensor = "none" Or tempsensor = "Pitot" Then
                                        If rpmSENSOR.Value = 0 Then
                                            JETIexTextBox.Text = "                    [equipment id A]" & vbLf & _
                                                                   "Base" & vbLf & _
                                                                   "---------" & vbLf & _
                                                                   "1 U battery nn.n V (main battery voltage)" & vbLf & _
                                                                   "2 I motor   nnn.n A (motor current)" & vbLf & _
                                                                   "3 RPMuni    nnnn rpm (rotor speed)" & vbLf & _
                                                                   "4 mAh       nnnnn mAh (used capacity)" & vbLf & _
                                                                   "5 Ubec      n.n V (BEC output voltage)" & vbLf & _
                                                                   "6 Ibec      nn.n A (BEC output current)" & vbLf & _
                                                                   "7 throttle  nnn % (0..100)" & vbLf & _
                                                                   "8 PWM       nnn % (0..100)" & vbLf & _
                                                                   "9 temp FET  nnn " & ChrW(176) & "C (temp power FETs)" & vbLf & vbLf & _
                                                                   "+" & vbLf & vbLf & _
                                                                   "Conf 0 (JLog-own sensors + RPMmot)" & vbLf & _
                                                                   "-------------------------------------------------------------" & vbLf & _
                                                                   "DOUBLE ADAPTIVE ASSIGNMENT" & vbLf & vbLf & _
                                                                   "10 LCV      n.nnn V if pack recognized" & vbLf & _
                                                                   " *  VoltPin1 nn.nn V if no pack" & vbLf & _
                                                                   "11 hvbecTemp nnn " & ChrW(176) & "C" & vbLf & _
                                                                   "12 LCN      nn if pack recognized" & vbLf & _
                                                                   " *  VoltPin2 nn V if no pack" & vbLf & _
                                                                   "13 Speed    nnn km/h (Pitot SM#2560)" & vbLf & _
                                                                   "14 MaxSpd   nnn km/h (max speed)" & vbLf & _
                                                                   "15 RPMmot   nnnnn rpm (motor rpm)"
                                        Else
                                            JETIexTextBox.Text = "                    [equipment id A]" & vbLf & _
                                                                   "Base" & vbLf & _
                                                                   "---------" & vbLf & _
                                                                   "1 U battery nn.n V (main battery voltage)" & vbLf & _
                                                                   "2 I motor   nnn.n A (motor current)" & vbLf & _
                                                                   "3 RPMuni    nnnn rpm (rotor speed)" & vbLf & _
                                                                   "4 mAh       nnnnn mAh (used capacity)" & vbLf & _
                                                                   "5 Ubec      n.n V (BEC output voltage)" & vbLf & _
                                                                   "6 Ibec      nn.n A (BEC output current)" & vbLf & _
                                                                   "7 throttle  nnn % (0..100)" & vbLf & _
                                                                   "8 PWM       nnn % (0..100)" & vbLf & _
                                                                   "9 temp FET  nnn " & ChrW(176) & "C (temp power FETs)" & vbLf & vbLf & _
                                                                   "+" & vbLf & vbLf & _
                                                                   "Conf 0 (JLog-own sensors)" & vbLf & _
                                                                   "-------------------------------------------------------------" & vbLf & _
                                                                   "DOUBLE ADAPTIVE ASSIGNMENT" & vbLf & vbLf & _
                                                                   "10 LCV      n.nnn V if pack recognized" & vbLf & _
                                                                   " *  VoltPin1 nn.nn V if no pack" & vbLf & _
                                                                   "11 hvbecTemp nnn " & ChrW(176) & "C" & vbLf & _
                                                                   "12 LCN      nn if pack recognized" & vbLf & _
                                                                   " *  VoltPin2 nn V if no pack" & vbLf & _
                                                                   "13 Speed    nnn km/h (Pitot SM#2560)" & vbLf & _
                                                                   "14 MaxSpd   nnn km/h (max speed)" & vbLf & _
                                                                   "15 extRPM   nnnnn rpm"
                                        End If
                                    Else
                                        JETIexTextBox.Text = "                    [equipment id A]" & vbLf & _
                                                                  "Base" & vbLf & _
                                                                  "---------" & vbLf & _
                                                                  "1 U battery nn.n V (main battery voltage)" & vbLf & _
                                                                  "2 I motor   nnn.n A (motor current)" & vbLf & _
                                                                  "3 RPMuni    nnnn rpm (rotor speed)" & vbLf & _
                                                                  "4 mAh       nnnnn mAh (used capacity)" & vbLf & _
                                                                  "5 Ubec      n.n V (BEC output voltage)" & vbLf & _
                                                                  "6 Ibec      nn.n A (BEC output current)" & vbLf & _
                                                                  "7 throttle  nnn % (0..100)" & vbLf & _
                                                                  "8 PWM       nnn % (0..100)" & vbLf & _
                                                                  "9 temp FET  nnn " & ChrW(176) & "C (temp power FETs)" & vbLf & vbLf & _
                                                                  "+" & vbLf & vbLf & _
                                                                  "Conf 0 (JLog-own sensors)" & vbLf & _
                                                                  "-------------------------------------------------------------" & vbLf & _
                                                                  "DOUBLE ADAPTIVE ASSIGNMENT" & vbLf & vbLf & _
                                                                  "10 LCV      n.nnn V if pack recognized" & vbLf & _
                                                                  " *  VoltPin1 nn.nn V if no pack" & vbLf & _
                                                                  "11 hvbecTemp nnn " & ChrW(176) & "C" & vbLf & _
                                                                  "12 LCN      nn if pack recognized" & vbLf & _
                                                                  " *  VoltPin2 nn V if no pack" & vbLf & _
                                                                  "13 Speed    nnn km/h (Pitot SM#2560)" & vbLf & _
                                                                  "14 MaxSpd   nnn km/h (max speed)" & vbLf & _
                                                                  "15 extTemp1 [-]nn.n " & ChrW(176) & "C (t-sensor 1/3)"
                                    End If
                                End If

                            ' Conf 1 is a fixed list that ignores add-ons and sensors: motor RPM
                            ' followed by minimum and maximum values.
                            Case "1"

                                JETIexTextBox.Text = "                    [equipment id A]" & vbLf & _
                                                               "Base" & vbLf & _
                                                               "---------" & vbLf & _
                                                               "1 U battery nn.n V (main battery voltage)" & vbLf & _
                                                               "2 I motor   nnn.n A (motor current)" & vbLf & _
                                                               "3 RPMuni    nnnn rpm (rotor speed)" & vbLf & _
                                                               "4 mAh       nnnnn mAh (used capacity)" & vbLf & _
                                                               "5 Ubec      n.n V (BEC output voltage)" & vbLf & _
                                                               "6 Ibec      nn.n A (BEC output current)" & vbLf & _
                                                               "7 throttle  nnn % (0..100)" & vbLf & _
                                                               "8 PWM       nnn % (0..100)" & vbLf & _
                                                               "9 temp FET  nnn " & ChrW(176) & "C (temp power FETs)" & vbLf & vbLf & _
                                                               "+" & vbLf & vbLf & _
                                                               "Conf 1 (RPMmot + min/Max)" & vbLf & _
                                                               "----------------------------------------------" & vbLf & _
                                                               "FIX ASSIGNMENT" & vbLf & vbLf & _
                                                               "10 RPMmot   nnnnn rpm (motor rpm)" & vbLf & _
                                                               "11 Ubat Min nn.n V (min main voltage)" & vbLf & _
                                                               "12 Ubec Min n.n V (min BEC voltage)" & vbLf & _
                                                               "13 Imot Max nnn.n A (max motor current)" & vbLf & _
                                                               "14 Ibec Max nn.n A (max BEC current)" & vbLf & _
                                                               "15 PowerMax nnnnn W (max motor power)"

                            ' Conf 2 is also fixed; LCV and LCN are listed for a pack on CVS
                            ' whether or not CVSena is set.
                            Case "2"

                                JETIexTextBox.Text = "                    [equipment id A]" & vbLf & _
                                                               "Base" & vbLf & _
                                                               "---------" & vbLf & _
                                                               "1 U battery nn.n V (main battery voltage)" & vbLf & _
                                                               "2 I motor   nnn.n A (motor current)" & vbLf & _
                                                               "3 RPMuni    nnnn rpm (rotor speed)" & vbLf & _
                                                               "4 mAh       nnnnn mAh (used capacity)" & vbLf & _
                                                               "5 Ubec      n.n V (BEC output voltage)" & vbLf & _
                                                               "6 Ibec      nn.n A (BEC output current)" & vbLf & _
                                                               "7 throttle  nnn % (0..100)" & vbLf & _
                                                               "8 PWM       nnn % (0..100)" & vbLf & _
                                                               "9 temp FET  nnn " & ChrW(176) & "C (temp power FETs)" & vbLf & vbLf & _
                                                               "+" & vbLf & vbLf & _
                                                               "Conf 2 (JLog-own sensors)" & vbLf & _
                                                               "------------------------------------------------------------" & vbLf & _
                                                               "FIX ASSIGNMENT" & vbLf & vbLf & _
                                                               "10 LCV      n.nnn V if pack on CVS" & vbLf & _
                                                               "11 hvbecTemp nnn " & ChrW(176) & "C" & vbLf & _
                                                               "12 LCN      nn if pack on CVS" & vbLf & _
                                                               "13 extTemp1 [-]nn.n " & ChrW(176) & "C (t-sensor 1/3)" & vbLf & _
                                                               "14 extTemp2 [-]nn.n " & ChrW(176) & "C (t-sensor 2/3)" & vbLf & _
                                                               "15 extRPM   nnnnn rpm"

                            ' Conf 3 uses equipment id B and stops at slot 12. Slot 11 carries
                            ' RPMmot unless HVBECena puts hvbecTemp there, and CVSena turns slots
                            ' 10 and 12 into LCV and LCN.
                            Case "3"

                                If Not CVSena And Not HVBECena Then
                                    JETIexTextBox.Text = "                    [equipment id B]" & vbLf & _
                                                               "Base" & vbLf & _
                                                               "---------" & vbLf & _
                                                               "1 U battery nn.n V (main battery voltage)" & vbLf & _
                                                               "2 I motor   nnn.n A (motor current)" & vbLf & _
                                                               "3 RPMuni    nnnn rpm (rotor speed)" & vbLf & _
                                                               "4 mAh       nnnnn mAh (used capacity)" & vbLf & _
                                                               "5 Ubec      n.n V (BEC output voltage)" & vbLf & _
                                                               "6 Ibec      nn.n A (BEC output current)" & vbLf & _
                                                               "7 throttle  nnn % (0..100)" & vbLf & _
                                                               "8 PWM       nnn % (0..100)" & vbLf & _
                                                               "9 temp FET  nnn " & ChrW(176) & "C (temp power FETs)" & vbLf & vbLf & _
                                                               "Reduced number of data packets to avoid possible timeouts if " & _
                                                               "together with more than 2..3 sensors behind an Expander E4 EX." & vbLf & _
                                                               "------------------------------------------------------------" & vbLf & _
                                                               "ADAPTIVE ASSIGNMENT" & vbLf & vbLf & _
                                                               "10 extTemp1 [-]nn.n " & ChrW(176) & "C (t-sensor 1/3)" & vbLf & _
                                                               "11 RPMmot   nnnnn rpm (motor rpm)" & vbLf & _
                                                               "12 extRPM   nnnnn rpm"
                                End If

                                If Not CVSena And HVBECena Then
                                    JETIexTextBox.Text = "                    [equipment id B]" & vbLf & _
                                                               "Base" & vbLf & _
                                                               "---------" & vbLf & _
                                                               "1 U battery nn.n V (main battery voltage)" & vbLf & _
                                                               "2 I motor   nnn.n A (motor current)" & vbLf & _
                                                               "3 RPMuni    nnnn rpm (rotor speed)" & vbLf & _
                                                               "4 mAh       nnnnn mAh (used capacity)" & vbLf & _
                                                               "5 Ubec      n.n V (BEC output voltage)" & vbLf & _
                                                               "6 Ibec      nn.n A (BEC output current)" & vbLf & _
                                                               "7 throttle  nnn % (0..100)" & vbLf & _
                                                               "8 PWM       nnn % (0..100)" & vbLf & _
                                                               "9 temp FET  nnn " & ChrW(176) & "C (temp power FETs)" & vbLf & vbLf & _
                                                               "Reduced number of data packets to avoid possible timeouts if " & _
                                                               "together with more than 2..3 sensors behind an Expander E4 EX." & vbLf & _
                                                               "------------------------------------------------------------" & vbLf & _
                                                               "ADAPTIVE ASSIGNMENT" & vbLf & vbLf & _
                                                               "10 extTemp1 [-]nn.n " & ChrW(176) & "C (t-sensor 1/3)" & vbLf & _
                                                               "11 hvbecTemp nnn " & ChrW(176) & "C" & vbLf & _
                                                               "12 extRPM   nnnnn rpm"

                                End If

                                If CVSena And Not HVBECena Then
                                    JETIexTextBox.Text = "                    [equipment id B]" & vbLf & _
                                                              "Base" & vbLf & _
                                                              "---------" & vbLf & _
                                                              "1 U battery nn.n V (main battery voltage)" & vbLf & _
                                                              "2 I motor   nnn.n A (motor current)" & vbLf & _
                                                              "3 RPMuni    nnnn rpm (rotor speed)" & vbLf & _
                                                              "4 mAh       nnnnn mAh (used capacity)" & vbLf & _
                                                              "5 Ubec      n.n V (BEC output voltage)" & vbLf & _
                                                              "6 Ibec      nn.n A (BEC output current)" & vbLf & _
                                                              "7 throttle  nnn % (0..100)" & vbLf & _
                                                              "8 PWM       nnn % (0..100)" & vbLf & _
                                                              "9 temp FET  nnn " & ChrW(176) & "C (temp power FETs)" & vbLf & vbLf & _
                                                              "Reduced number of data packets to avoid possible timeouts if " & _
                                                              "together with more than 2..3 sensors behind an Expander E4 EX." & vbLf & _
                                                              "------------------------------------------------------------" & vbLf & _
                                                              "ADAPTIVE ASSIGNMENT" & vbLf & vbLf & _
                                                              "10 LCV      n.nnn V if pack recognized" & vbLf & _
                                                              "11 RPMmot   nnnnn rpm (motor rpm)" & vbLf & _
                                                              "12 LCN      nn if pack recognized"
                                End If

                                If CVSena And HVBECena Then
                                    JETIexTextBox.Text = "                    [equipment id B]" & vbLf & _
                                                              "Base" & vbLf & _
                                                              "---------" & vbLf & _
                                                              "1 U battery nn.n V (main battery voltage)" & vbLf & _
                                                              "2 I motor   nnn.n A (motor current)" & vbLf & _
                                                              "3 RPMuni    nnnn rpm (rotor speed)" & vbLf & _
                                                              "4 mAh       nnnnn mAh (used capacity)" & vbLf & _
                                                              "5 Ubec      n.n V (BEC output voltage)" & vbLf & _
                                                              "6 Ibec      nn.n A (BEC output current)" & vbLf & _
                                                              "7 throttle  nnn % (0..100)" & vbLf & _
                                                              "8 PWM       nnn % (0..100)" & vbLf & _
                                                              "9 temp FET  nnn " & ChrW(176) & "C (temp power FETs)" & vbLf & vbLf & _
                                                               "Reduced number of data packets to avoid possible timeouts if " & _
                                                               "together with more than 2..3 sensors behind an Expander E4 EX." & vbLf & _
                                                               "------------------------------------------------------------" & vbLf & _
                                                               "ADAPTIVE ASSIGNMENT" & vbLf & vbLf & _
                                                               "10 LCV      n.nnn V if pack recognized" & vbLf & _
                                                               "11 hvbecTemp nnn " & ChrW(176) & "C" & vbLf & _
                                                               "12 LCN      nn if pack recognized"
                                End If

                        End Select
                    End If

                ' The remaining cases only set COMtext. S.BUS2 also shows the register controls,
                ' but only for CT 113, 123, 43 and 53.
                Case "HoTTv4"
                    COMtext.Text = "HoTT v4 telemetry or Smart-Box directly connected"

                Case "Unidisplay"
                    COMtext.Text = "Unidisplay"

                Case "MPX"
                    COMtext.Text = "MPX telemetry"

                Case "S.BUS2"
                    COMtext.Text = "Futaba(S.BUS2) telemetry"

                    If CT = 113 Or CT = 123 Or CT = 43 Or CT = 53 Then
                        SBUSregister.Visible = True
                        LabelSBUSregister.Visible = True
                    End If

                Case "JR"
                    COMtext.Text = "JR telemetry"


                Case "FrSky S.Port"
                    COMtext.Text = "FrSky S.Port telemetry"

            End Select

        End If


        ' On CT 114, 44 and 54 with a temperature sensor, the MPX-prefixed controls, their labels
        ' and panels, and BaudrateShow are hidden. This routine has no branch that sets them
        ' visible again.
        If (CT = 114 Or CT = 44 Or CT = 54) _
              And Not tempsensor = "none" Then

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
            BaudrateShow.Visible = False
            Label10.Visible = False
            Label74.Visible = False
            Panel16.Visible = False
            Panel17.Visible = False

        End If

        ' Both calls run after every field and control above holds its final value for this call,
        ' so they see the settled alarm counts, sensor choice and connector texts.
        Handle_ClearAlarms()
        showline()

    End Sub

End Class
