' Event handlers for the sensor section of the logger setup form: help texts for the adapter and
' FTDI baud rate controls, five external temperature thresholds with a greater/less-than direction
' each, alarm lines, the external temperature sensor type, and the rpm sensor options. Most
' handlers return early when selb4() is true, then copy the control value into a shared field
' (extt1..extt5, ext1c..ext5c, alarmlin, tempsensor, PPR, motor, BL). They finish by calling
' showline() or ProcessHardwareConfig(). The value of CT decides which sensor types and rpm
' combinations are accepted. Several handlers assign to their own or a paired control, so nested
' change events run before the outer handler finishes.
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Threading.Thread
Imports System.Drawing.Color
Imports System.Windows.Forms

Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The German text is always assigned first and the English block then overwrites it, so German
    ''' shows for every language value other than "EN". CT values 1, 23, 16 and 6 select the
    ''' voltage-input explanation; every other CT gets the multi-sensor/alarm-line explanation.
    ''' </summary>
    Private Sub AdapterNeededMouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles [AdapterNeeded].MouseUp
        If CT = 1 Or CT = 23 Or CT = 16 Or CT = 6 Then
            helpbox.Text = "Es wird ein Adapter benötigt, da die ""Voltage-Version"" ""V4T0"" an K4-2 eine Spannung misst und daher die Versorgungsspannung für einen weiteren Sensor von K5-3 zu beziehen ist." & vbCrLf & "Außerdem wird ein Spannungsteiler 1:5 vor K4-2 benötigt!"
        Else
            helpbox.Text = "Es wird ein Adapter benötigt, da mehr als ein Sensor oder zwei Alarmausgänge angeschlossen werden! Die Versorgungsspannung für den Sensor muss damit von K5-3 bezogen werden, dem JIVE-Anschluss des Loggers." & vbCrLf & vbLf & "(Mehr als einen optionalen Sensor oder Sensor(en) UND Alarmleitung anzuschließen, unterstützen zwar JLC/JLog, beruht aber auf einem Eigenbauadapter. Siehe die Bedienungsanleitung zum Thema ""Adapter"".)"
        End If
        If language = "EN" Then
            If CT = 1 Or CT = 23 Or CT = 16 Or CT = 6 Then
                helpbox.Text = "An adaptor is needed because the ""voltage version"" ""V4T0"" meters a voltage on K4-2 and thus the supply voltage for another sensor is to be obtained from K5-3." & vbCrLf & "Also a voltage devider 1:5 is needed in front of K4-2!"
            Else
                helpbox.Text = "An adaptor is needed because more than one sensor or two alarm lines are connected! Hereby obtaining the sensor's supply voltage from K5-3 - from the JIVE connector of the logger." & vbCrLf & vbLf & "(Connecting more than one optional sensor or sensor(s) AND a alarm line is supported by JLC/JLog though but based on a homebrew adaptor. See the manual regarding ""Adaptor"".)"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same logic and strings as the MouseUp handler, so hovering and clicking show identical help;
    ''' an edit to one must be copied to the other.
    ''' </summary>
    Private Sub AdapterNeededMouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles [AdapterNeeded].MouseHover
        If CT = 1 Or CT = 23 Or CT = 16 Or CT = 6 Then
            helpbox.Text = "Es wird ein Adapter benötigt, da die ""Voltage-Version"" ""V4T0"" an K4-2 eine Spannung misst und daher die Versorgungsspannung für einen weiteren Sensor von K5-3 zu beziehen ist." & vbCrLf & "Außerdem wird ein Spannungsteiler 1:5 vor K4-2 benötigt!"
        Else
            helpbox.Text = "Es wird ein Adapter benötigt, da mehr als ein Sensor oder zwei Alarmausgänge angeschlossen werden! Die Versorgungsspannung für den Sensor muss damit von K5-3 bezogen werden, dem JIVE-Anschluss des Loggers." & vbCrLf & vbLf & "(Mehr als einen optionalen Sensor oder Sensor(en) UND Alarmleitung anzuschließen, unterstützen zwar JLC/JLog, beruht aber auf einem Eigenbauadapter. Siehe die Bedienungsanleitung zum Thema ""Adapter"".)"
        End If
        If language = "EN" Then
            If CT = 1 Or CT = 23 Or CT = 16 Or CT = 6 Then
                helpbox.Text = "An adaptor is needed because the ""voltage version"" ""V4T0"" meters a voltage on K4-2 and thus the supply voltage for another sensor is to be obtained from K5-3." & vbCrLf & "Also a voltage devider 1:5 is needed in front of K4-2!"
            Else
                helpbox.Text = "An adaptor is needed because more than one sensor or two alarm lines are connected! Hereby obtaining the sensor's supply voltage from K5-3 - from the JIVE connector of the logger." & vbCrLf & vbLf & "(Connecting more than one optional sensor or sensor(s) AND a alarm line is supported by JLC/JLog though but based on a homebrew adaptor. See the manual regarding ""Adaptor"".)"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the adapter help, text is set only for "DE" or "EN"; any other language value leaves
    ''' helpbox unchanged.
    ''' </summary>
    Private Sub FTDIbaudrate_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles [FTDIbaudrate].MouseUp
        If language = "DE" Then
            helpbox.Text = "Baudrate des OpenFormat Livestreams aus dem FTDI."
        End If
        If language = "EN" Then
            helpbox.Text = "Baud rate of the OpenFormat live stream out of the FTDI."
        End If
    End Sub

    ''' <summary>
    ''' Mirror of FTDIbaudrate_MouseUp; keep both in step.
    ''' </summary>
    Private Sub FTDIbaudrate_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles [FTDIbaudrate].MouseHover
        If language = "DE" Then
            helpbox.Text = "Baudrate des OpenFormat Livestreams aus dem FTDI."
        End If
        If language = "EN" Then
            helpbox.Text = "Baud rate of the OpenFormat live stream out of the FTDI."
        End If
    End Sub

    ''' <summary>
    ''' The value -1 is skipped while stepping, but for ExtTemp1 only when the sensor type is
    ''' "digital" or jlogtype is 23310 or 23311. last_et1 gives the direction: coming from 0 the
    ''' control jumps to -2, and coming from -2 it jumps to 0.
    ''' </summary>
    Private Sub ExtTemp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtTemp1.ValueChanged
        If selb4() Then
            Exit Sub
        End If
        extt1 = Convert.ToInt32(ExtTemp1.Value)
        ' Example: last_et1 = 0 and the user steps down to -1. Then last_et1 is not -2, so the
        ' value becomes -2. Writing ExtTemp1.Value raises this handler again with -2, which passes
        ' both checks and stores last_et1 = -2. Back here extt1 is already -2, so the next block
        ' cannot also fire.
        If extt1 = -1 And (ExtTempSensors.Text = "digital" Or jlogtype = 23310 Or jlogtype = 23311) Then
            If Not last_et1 = -2 Then
                extt1 = -2
                ExtTemp1.Value = -2
            End If
        End If
        ' Example: last_et1 = -2 and the user steps up to -1. The first block is skipped, and this
        ' one moves the value on to 0.
        If extt1 = -1 And (ExtTempSensors.Text = "digital" Or jlogtype = 23310 Or jlogtype = 23311) Then
            If last_et1 = -2 Then
                extt1 = 0
                ExtTemp1.Value = 0
            End If
        End If
        ' Remembering the accepted value is what lets the next change tell stepping down (to -2)
        ' from stepping up (to 0).
        last_et1 = extt1
        Handle_ClearAlarms()
        showline()
    End Sub

    ''' <summary>
    ''' Same -1 skipping as ExtTemp1, but without the sensor-type or jlogtype condition: -1 is
    ''' always jumped over here.
    ''' </summary>
    Private Sub ExtTemp2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtTemp2.ValueChanged
        If selb4() Then
            Exit Sub
        End If
        extt2 = Convert.ToInt32(ExtTemp2.Value)
        If extt2 = -1 Then
            If Not last_et2 = -2 Then
                extt2 = -2
                ExtTemp2.Value = -2
            End If
        End If
        If extt2 = -1 Then
            If last_et2 = -2 Then
                extt2 = 0
                ExtTemp2.Value = 0
            End If
        End If
        last_et2 = extt2
        Handle_ClearAlarms()
        showline()
    End Sub

    ''' <summary>
    ''' Identical pattern to ExtTemp2, using extt3 and last_et3.
    ''' </summary>
    Private Sub ExtTemp3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtTemp3.ValueChanged
        If selb4() Then
            Exit Sub
        End If
        extt3 = Convert.ToInt32(ExtTemp3.Value)
        If extt3 = -1 Then
            If Not last_et3 = -2 Then
                extt3 = -2
                ExtTemp3.Value = -2
            End If
        End If
        If extt3 = -1 Then
            If last_et3 = -2 Then
                extt3 = 0
                ExtTemp3.Value = 0
            End If
        End If
        last_et3 = extt3
        Handle_ClearAlarms()
        showline()
    End Sub

    ''' <summary>
    ''' Identical pattern to ExtTemp2, using extt4 and last_et4.
    ''' </summary>
    Private Sub ExtTemp4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtTemp4.ValueChanged
        If selb4() Then
            Exit Sub
        End If
        extt4 = Convert.ToInt32(ExtTemp4.Value)
        If extt4 = -1 Then
            If Not last_et4 = -2 Then
                extt4 = -2
                ExtTemp4.Value = -2
            End If
        End If
        If extt4 = -1 Then
            If last_et4 = -2 Then
                extt4 = 0
                ExtTemp4.Value = 0
            End If
        End If
        last_et4 = extt4
        Handle_ClearAlarms()
        showline()
    End Sub

    ''' <summary>
    ''' Identical pattern to ExtTemp2, using extt5 and last_et5.
    ''' </summary>
    Private Sub ExtTemp5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtTemp5.ValueChanged
        If selb4() Then
            Exit Sub
        End If
        extt5 = Convert.ToInt32(ExtTemp5.Value)
        If extt5 = -1 Then
            If Not last_et5 = -2 Then
                extt5 = -2
                ExtTemp5.Value = -2
            End If
        End If
        If extt5 = -1 Then
            If last_et5 = -2 Then
                extt5 = 0
                ExtTemp5.Value = 0
            End If
        End If
        last_et5 = extt5
        Handle_ClearAlarms()
        showline()
    End Sub

    ''' <summary>
    ''' ET1gt and ET1lt are kept mutually exclusive. ext1c is False for "greater than" and True for
    ''' "less than". Changing one box raises the other's handler, so showline() usually runs twice
    ''' per click. Example: checking ET1gt unchecks ET1lt. ET1lt's handler then re-asserts ET1gt
    ''' (already checked, so no further event) and calls showline(). Control then returns here, and
    ''' this handler sets ext1c = False.
    ''' </summary>
    Private Sub ET1gt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ET1gt.CheckedChanged
        If ET1gt.Checked Then
            ET1lt.Checked = False
            ext1c = False
        Else
            ' Unchecking "greater than" checks "less than", whose handler sets ext1c = True, so
            ' one of the two boxes is always checked.
            ET1lt.Checked = True
        End If
        showline()
    End Sub

    ''' <summary>
    ''' Counterpart of ET1gt; only the checked box's handler writes ext1c.
    ''' </summary>
    Private Sub ET1lt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ET1lt.CheckedChanged
        If selb4() Then
            Exit Sub
        End If
        If (ET1lt.Checked) Then
            ET1gt.Checked = False
            ext1c = True
        Else
            ET1gt.Checked = True
        End If
        showline()
    End Sub

    ''' <summary>
    ''' Same exclusive pairing for threshold 2, driving ext2c.
    ''' </summary>
    Private Sub ET2gt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ET2gt.CheckedChanged
        If ET2gt.Checked Then
            ET2lt.Checked = False
            ext2c = False
        Else
            ET2lt.Checked = True
        End If
        showline()
    End Sub

    Private Sub ET2lt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ET2lt.CheckedChanged
        If selb4() Then
            Exit Sub
        End If
        If (ET2lt.Checked) Then
            ET2gt.Checked = False
            ext2c = True
        Else
            ET2gt.Checked = True
        End If
        showline()
    End Sub

    ''' <summary>
    ''' Same exclusive pairing for threshold 3, driving ext3c (False = greater, True = less).
    ''' </summary>
    Private Sub ET3gt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ET3gt.CheckedChanged
        If selb4() Then
            Exit Sub
        End If
        If ET3gt.Checked Then
            ET3lt.Checked = False
            ext3c = False
        Else
            ET3lt.Checked = True
        End If
        showline()
    End Sub

    Private Sub ET3lt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ET3lt.CheckedChanged
        If selb4() Then
            Exit Sub
        End If
        If (ET3lt.Checked) Then
            ET3gt.Checked = False
            ext3c = True
        Else
            ET3gt.Checked = True
        End If
        showline()
    End Sub

    ''' <summary>
    ''' Same exclusive pairing for threshold 4, driving ext4c.
    ''' </summary>
    Private Sub ET4gt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ET4gt.CheckedChanged
        If selb4() Then
            Exit Sub
        End If
        If ET4gt.Checked Then
            ET4lt.Checked = False
            ext4c = False
        Else
            ET4lt.Checked = True
        End If
        showline()
    End Sub

    Private Sub ET4lt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ET4lt.CheckedChanged
        If selb4() Then
            Exit Sub
        End If
        If (ET4lt.Checked) Then
            ET4gt.Checked = False
            ext4c = True
        Else
            ET4gt.Checked = True
        End If
        showline()
    End Sub

    ''' <summary>
    ''' Same exclusive pairing for threshold 5, driving ext5c.
    ''' </summary>
    Private Sub ET5gt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ET5gt.CheckedChanged
        If selb4() Then
            Exit Sub
        End If
        If ET5gt.Checked Then
            ET5lt.Checked = False
            ext5c = False
        Else
            ET5lt.Checked = True
        End If
        showline()
    End Sub

    Private Sub ET5lt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ET5lt.CheckedChanged
        If selb4() Then
            Exit Sub
        End If
        If (ET5lt.Checked) Then
            ET5gt.Checked = False
            ext5c = True
        Else
            ET5gt.Checked = True
        End If
        showline()
    End Sub

    Private Sub AlarmLines_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlarmLines.ValueChanged
        If selb4() Then
            Exit Sub
        End If
        ' The count goes to alarmlin before ProcessHardwareConfig() reads the shared state.
        alarmlin = Convert.ToInt32(AlarmLines.Value)
        ProcessHardwareConfig()
    End Sub

    Private Sub ExtTempSensors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtTempSensors.SelectedIndexChanged
        If selb4() Then
            Exit Sub
        End If
        ' pitotmsg is reset on every accepted sensor-type change.
        pitotmsg = False
        ' For CT 114, 44 and 54, "analog" is not kept. The combo goes back to the previous
        ' selection when that was something other than "analog" or "none", and otherwise falls to
        ' "none". rpm and alarm settings are cleared in both cases.
        If (CT = 114 Or CT = 44 Or CT = 54) _
        And ExtTempSensors.Text = "analog" Then
            If Not ts_lastselection = "analog" And Not ts_lastselection = "none" Then
                ExtTempSensors.Text = ts_lastselection
                If ExtTempSensors.Text = "digital" Or ExtTempSensors.Text = "Volt+digiTmp" Then
                    MsgBox("Digitale Sensoren: 1-Draht-Bus (plus Stromversorgung): Jeder Sensor hat eine weltweit eindeutige ID (ROMcode). Sie müssen einmalig herausfinden, welcher Sensor welcher der 3 Temperaturen zugeordnet ist!" & vbLf & vbLf & vbCr & "Digital sensors: 1-wire-bus (plus power supply): Each sensor has a world-wide unique ID (ROMcode). You one-time need to find out which sensor belongs to which of the 3 temperatures!")
                    ' A -1 in ExtTemp1 is moved to -2 here as well, matching the skip rule
                    ' ExtTemp1_ValueChanged applies for digital sensors.
                    If extt1 = -1 Then
                        extt1 = -2
                        ExtTemp1.Value = -2
                    End If
                End If
            Else
                ExtTempSensors.Text = "none"
            End If
            tempsensor = ExtTempSensors.Text
            rpmSENSOR.Value = 0
            AlarmLines.Value = 0
            alarmlin = 0
            outalarm = 0
            Me.Alarmsused.BackColor = LightGray
        End If
        ' The selection is recorded after the revert above, so the next rejected "analog" falls
        ' back to this value.
        ts_lastselection = ExtTempSensors.Text
        ' Only these 18 CT values allow external temperature sensors. For every other CT both
        ' combos are forced to "none" and disabled, and the rpm sensor and alarm lines are zeroed.
        If Not CT = 111 And Not CT = 112 And Not CT = 113 _
        And Not CT = 114 And Not CT = 116 And Not CT = 41 _
        And Not CT = 42 And Not CT = 43 And Not CT = 44 _
        And Not CT = 46 And Not CT = 51 And Not CT = 52 _
        And Not CT = 53 And Not CT = 54 And Not CT = 56 _
        And Not CT = 118 And Not CT = 48 And Not CT = 58 Then
            ExtTempSensors.Text = "none"
            ExtTempSensors_reduced.Text = "none"
            ExtTempSensors.Enabled = False
            ExtTempSensors_reduced.Enabled = False
            tempsensor = ExtTempSensors.Text
            rpmSENSOR.Value = 0
            AlarmLines.Value = 0
            alarmlin = 0
            outalarm = 0
            Me.Alarmsused.BackColor = LightGray
        Else
            ExtTempSensors.Enabled = True
            ExtTempSensors_reduced.Enabled = True
        End If
        ' For CT 114, 44 and 54 only "digital" or "none" survives; any other non-"none" choice,
        ' including one restored above, becomes "none".
        If (CT = 114 Or CT = 44 Or CT = 54) _
        And Not ExtTempSensors.Text = "none" Then
            If Not ExtTempSensors.Text = "digital" Then
                ExtTempSensors.Text = "none"
            End If
        End If
        ' Same 18-value list as above. The 1-wire notice shows whenever a digital type remains
        ' selected.
        If (CT = 111 Or CT = 112 Or CT = 113 Or CT = 114 _
        Or CT = 116 Or CT = 41 Or CT = 42 _
        Or CT = 43 Or CT = 44 Or CT = 46 _
        Or CT = 51 Or CT = 52 Or CT = 53 _
        Or CT = 54 Or CT = 56 Or CT = 118 _
        Or CT = 48 Or CT = 58) _
        And Not ExtTempSensors.Text = "none" Then
            If ExtTempSensors.Text = "digital" Or ExtTempSensors.Text = "Volt+digiTmp" Then
                MsgBox("Digitale Sensoren: 1-Draht-Bus (plus Stromversorgung): Jeder Sensor hat eine weltweit eindeutige ID (ROMcode). Sie müssen einmalig herausfinden, welcher Sensor welcher der 3 Temperaturen zugeordnet ist!" & vbLf & vbLf & vbCr & "Digital sensors: 1-wire-bus (plus power supply): Each sensor has a world-wide unique ID (ROMcode). You one-time need to find out which sensor belongs to which of the 3 temperatures!")
                If extt1 = -1 Then
                    extt1 = -2
                    ExtTemp1.Value = -2
                End If
            End If
        End If
        ' tempsensor is re-read after all the forcing above, so it holds the final selection.
        tempsensor = ExtTempSensors.Text
        ' fully analog thermometers
        If ExtTempSensors.Text = "analog" Then
            Me.Label38.Visible = True
            Me.Label39.Visible = True
            Me.Label39.Text = "ExtTemp1"
            Me.ExtTemp3.Visible = True
            Me.ET3gt.Visible = True
            Me.ET3lt.Visible = True
            Me.ExtTemp3.Enabled = True
            Me.ET3gt.Enabled = True
            Me.ET3lt.Enabled = True
            Me.tempsensorsused.BackColor = LawnGreen
        End If
        ' "none", "Pitot" and "BID" hide all five threshold rows and their labels. Only "none"
        ' turns the indicator grey further down.
        If ExtTempSensors.Text = "none" Or ExtTempSensors.Text = "Pitot" Or ExtTempSensors.Text = "BID" Then
            Me.Label34.Visible = False
            Me.Label35.Visible = False
            Me.ExtTemp1.Visible = False
            Me.ET1gt.Visible = False
            Me.ET1lt.Visible = False
            Me.Label36.Visible = False
            Me.Label37.Visible = False
            Me.Label38.Visible = False
            Me.Label39.Visible = False
            Me.Label42.Visible = False
            Me.Label43.Visible = False
            Me.Label44.Visible = False
            Me.Label45.Visible = False
            Me.ExtTemp2.Visible = False
            Me.ET2gt.Visible = False
            Me.ET2lt.Visible = False
            Me.ExtTemp3.Visible = False
            Me.ET3gt.Visible = False
            Me.ET3lt.Visible = False
            Me.ExtTemp4.Visible = False
            Me.ET4gt.Visible = False
            Me.ET4lt.Visible = False
            Me.ExtTemp5.Visible = False
            Me.ET5gt.Visible = False
            Me.ET5lt.Visible = False
        End If
        ' digital sensors
        If ExtTempSensors.Text = "digital" Or ExtTempSensors.Text = "Volt+digiTmp" Then
            Me.Label38.Visible = True
            Me.Label39.Visible = True
            Me.Label39.Text = "ExtTemp1"
            Me.Label42.Visible = True
            Me.Label43.Visible = True
            Me.Label43.Text = "ExtTemp3"
            Me.Label44.Visible = True
            Me.Label45.Visible = True
            Me.Label45.Text = "ExtTemp2"
            Me.ExtTemp3.Visible = True
            Me.ET3gt.Visible = True
            Me.ET3lt.Visible = True
            Me.ExtTemp4.Visible = True
            Me.ET4gt.Visible = True
            Me.ET4lt.Visible = True
            Me.ExtTemp5.Visible = True
            Me.ET5gt.Visible = True
            Me.ET5lt.Visible = True
            Me.ExtTemp2.Enabled = True
            Me.ET2gt.Enabled = True
            Me.ET2lt.Enabled = True
            Me.ExtTemp3.Enabled = True
            Me.ET3gt.Enabled = True
            Me.ET3lt.Enabled = True
            Me.ExtTemp4.Enabled = True
            Me.ET4gt.Enabled = True
            Me.ET4lt.Enabled = True
            Me.ExtTemp5.Enabled = True
            Me.ET5gt.Enabled = True
            Me.ET5lt.Enabled = True
            Me.tempsensorsused.BackColor = LawnGreen
        End If
        ' "analog" and "Voltage" hide and disable rows 2, 4 and 5. Rows 1 and 3 keep whatever
        ' earlier blocks set; "Voltage" itself touches neither.
        If ExtTempSensors.Text = "analog" Or ExtTempSensors.Text = "Voltage" Then
            Me.Label36.Visible = False
            Me.Label37.Visible = False
            Me.Label42.Visible = False
            Me.Label43.Visible = False
            Me.Label44.Visible = False
            Me.Label45.Visible = False
            Me.ExtTemp2.Visible = False
            Me.ET2gt.Visible = False
            Me.ET2lt.Visible = False
            Me.ExtTemp4.Visible = False
            Me.ET4gt.Visible = False
            Me.ET4lt.Visible = False
            Me.ExtTemp5.Visible = False
            Me.ET5gt.Visible = False
            Me.ET5lt.Visible = False
            Me.ExtTemp2.Enabled = False
            Me.ET2gt.Enabled = False
            Me.ET2lt.Enabled = False
            Me.ExtTemp4.Enabled = False
            Me.ET4gt.Enabled = False
            Me.ET4lt.Enabled = False
            Me.ExtTemp5.Enabled = False
            Me.ET5gt.Enabled = False
            Me.ET5lt.Enabled = False
        End If
        ' Other selections leave tempsensorsused at its previous colour unless an earlier block
        ' set it green.
        If ExtTempSensors.Text = "none" Then
            Me.tempsensorsused.BackColor = LightGray
        End If
        ' exttempsensors_last is stored before ProcessHardwareConfig() runs, so that call sees the
        ' final selection.
        exttempsensors_last = ExtTempSensors.Text
        ProcessHardwareConfig()
    End Sub

    Private Sub ExtTempSensors_reduced_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtTempSensors_reduced.SelectedIndexChanged
        ' All validation lives in the main combo's handler; this only copies the reduced combo's
        ' text across.
        ExtTempSensors.Text = ExtTempSensors_reduced.Text
    End Sub

    Private Sub rpmSENSOR_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rpmSENSOR.ValueChanged
        If selb4() Then
            Exit Sub
        End If
        ' For CT 1, 23, 16 and 6, an rpm sensor is accepted only when no external temperature
        ' sensor is selected, and then it clears any alarm lines.
        If (CT = 1 Or CT = 23 Or CT = 16 Or CT = 6) Then
            If ExtTempSensors.Text = "none" Then
                If Not AlarmLines.Value = 0 Then
                    AlarmLines.Value = 0
                    alarmlin = 0
                    outalarm = 0
                    Me.Alarmsused.BackColor = LightGray
                End If
                PPR = Convert.ToInt32(rpmSENSOR.Value)
            Else
                ' The value is forced back to 0 and the handler returns without calling
                ' ProcessHardwareConfig(). The nested event from this assignment takes the same
                ' branch.
                rpmSENSOR.Value = 0
                Exit Sub
            End If
        Else
            ' For CT 51, an rpm sensor together with an external temperature sensor clears the
            ' alarm lines. PPR is taken from the control for every CT outside the first group.
            If CT = 51 Then
                If Not ExtTempSensors.Text = "none" And rpmSENSOR.Value > 0 Then
                    AlarmLines.Value = 0
                    alarmlin = 0
                    outalarm = 0
                    Me.Alarmsused.BackColor = LightGray
                End If
                PPR = Convert.ToInt32(rpmSENSOR.Value)
            End If
            PPR = Convert.ToInt32(rpmSENSOR.Value)
        End If
        ' PPR 0 turns off and disables the motor, BL and pole options and the rpm-affecting
        ' option, and sets LSextrpm to 0.
        If PPR = 0 Then
            motor = 0
            rpmMot.Checked = False
            BL = 0
            rpmBL.Checked = False
            rpmMot.Enabled = False
            rpmBL.Enabled = False
            rpmPoles.Enabled = False
            extRPMaffecting.Checked = False
            extRPMaffecting.Enabled = False
            LSextrpm = 0
        Else
            rpmMot.Enabled = True
            ' extRPMaffecting becomes available only while LogStop is checked.
            If LogStop.Checked Then extRPMaffecting.Enabled = True
            ' With rpmBL checked, PPR is pinned to 1. Example: the user enters 3, the control is
            ' reset to 1, the nested event takes PPR 1, and this line sets PPR = 1 again.
            If rpmBL.Checked = True Then
                rpmSENSOR.Value = 1
                PPR = 1
            End If
        End If
        ProcessHardwareConfig()
    End Sub

    Private Sub rpmMot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rpmMot.CheckedChanged
        If selb4() Then
            Exit Sub
        End If
        ' motor can only be 1 while PPR > 0. Otherwise the box is unchecked again, which re-enters
        ' this handler through the else branch.
        If rpmMot.Checked Then
            If PPR > 0 Then
                motor = 1
                rpmBL.Enabled = True
            Else
                motor = 0
                rpmMot.Checked = False
            End If
        Else
            ' Unchecking rpmBL here raises rpmBL_CheckedChanged, which also sets BL = 0 and calls
            ' ProcessHardwareConfig() before this handler does.
            motor = 0
            BL = 0
            rpmBL.Checked = False
            rpmBL.Enabled = False
            rpmPoles.Enabled = False
        End If
        ProcessHardwareConfig()
    End Sub

    Private Sub rpmBL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rpmBL.CheckedChanged
        If selb4() Then
            Exit Sub
        End If
        ' Checking rpmBL forces rpmSENSOR to 1. That raises rpmSENSOR_ValueChanged, which sees
        ' rpmBL checked and keeps PPR at 1.
        If rpmBL.Checked Then
            BL = 1
            rpmPoles.Enabled = True
            rpmSENSOR.Value = 1
            PPR = 1
        Else
            BL = 0
            rpmPoles.Enabled = False
        End If
        ProcessHardwareConfig()
    End Sub

End Class
