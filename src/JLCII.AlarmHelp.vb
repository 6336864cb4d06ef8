' Clears the form's alarm settings and fills the help box with short explanations of alarm and
' telemetry controls. The two ClearAlarms handlers share one sequence: each first checks selb4(),
' then tests the alarm fields and stops early when the state does not fit, and finally calls
' ProcessHardwareConfig, Handle_ClearAlarms and showline in that order. Both handlers read and
' write form-level fields such as capalim, voltagelimit0, TPAlimit, ubecdipflag, the extt values
' and CT, which other parts of the class also use. Every remaining handler writes a fixed German
' or English text into helpbox, chosen by language, and for the telemetry controls also by CT.
Imports System.IO
Imports System.IO.Ports
Imports System.Math

Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the alarm thresholds to zero and sets Voltage0/Voltage00 back to 2 and 25, writing
    ''' both the form field and the matching control for each item so they agree afterwards. It then
    ''' asks the rest of the form to rebuild its state from the cleared values.
    ''' </summary>
    Private Sub ClearAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAlarms.Click
        ' When selb4() returns True the handler leaves before any field or control is changed.
        ' Both ClearAlarms handlers use this same first guard.
        If selb4() Then Exit Sub
        ' Continues only if some alarm is set: a positive limit or flag, a nonzero extt value
        ' among those tested, Voltage0 above 2, or Voltage0 equal to 2 with Voltage00 above 50.
        ' Example: with every limit zero, Voltage0 = 2 and Voltage00 = 25, every term is False, so
        ' the handler exits. That is exactly the state the reset below produces, so a second click
        ' right after a clear does nothing. VB's Or does not short-circuit, so every term is
        ' evaluated each time.
        If Not (capalim > 0 Or voltagelimit0 > 0 Or TPAlimit > 0 Or ubecdipflag > 0 Or extt2 <> 0 Or extt3 <> 0 Or extt4 <> 0 Or extt5 <> 0 Or _
        (Voltage0.Value = 2 And Voltage00.Value > 50) Or Voltage0.Value > 2) Then Exit Sub
        ' Each threshold is cleared in its field first and then in its bound control (CapaLimit,
        ' VolLimit0, VolLimit1, tempPAlimit, UbecDip), so the stored value and the displayed value
        ' match. Note that voltagelimit1 is reset here even though the guard above does not test
        ' it.
        capalim = 0
        voltagelimit0 = 0
        voltagelimit1 = 0
        TPAlimit = 0
        ubecdipflag = 0
        CapaLimit.Value = 0
        VolLimit0.Value = 0
        VolLimit1.Value = 0
        tempPAlimit.Value = 0
        UbecDip.Checked = False
        ' The pair 2 / 25 makes the Voltage0/Voltage00 part of the guard False, because 25 is not
        ' above 50. This gives the no-alarm state that the guard treats as nothing to clear.
        Voltage0.Value = 2
        Voltage00.Value = 25
        ' The alarm-line count is zeroed in the control and in both alarmlin and outalarm, so no
        ' output line stays assigned after a clear.
        AlarmLines.Value = 0
        alarmlin = 0
        outalarm = 0
        ' The four external temperature controls are set to 0. ExtTemp1 is not among the controls
        ' reset here.
        ExtTemp2.Value = 0
        ExtTemp3.Value = 0
        ExtTemp4.Value = 0
        ExtTemp5.Value = 0
        If CT <> 4 And CT <> 3 Then
            AlarmLines.Value = 0
            alarmlin = 0
            outalarm = 0
        End If
        ' These three calls run only after all resets above, so they see the cleared values rather
        ' than the old limits. Keep this order if the resets are moved or extended.
        ProcessHardwareConfig()
        Handle_ClearAlarms()
        showline()
    End Sub

    ''' <summary>
    ''' Runs when the back colour of ClearAlarms changes. It resets no fields itself, only
    ''' AlarmLines below.
    ''' </summary>
    Private Sub ClearAlarms_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearAlarms.BackColorChanged
        ' The same selb4() guard as the click handler. When it returns True, a colour change does
        ' nothing.
        If selb4() Then Exit Sub
        ' This is the reverse of the click guard: it exits as soon as any limit, flag or extt1 to
        ' extt5 value is set, so it continues only when all of them are zero. Voltage0 and
        ' Voltage00 are not tested here. Example: all limits zero, extt values zero and Voltage0 =
        ' 3 still lets the handler run.
        If (capalim > 0 Or voltagelimit0 > 0 Or TPAlimit > 0 Or ubecdipflag > 0 Or extt1 <> 0 Or extt2 <> 0 Or extt3 <> 0 Or extt4 <> 0 Or extt5 <> 0) Then Exit Sub
        ' For CT equal to 3 or 4 the AlarmLines control keeps its value. For any other CT it is
        ' set to 0, while the alarmlin and outalarm fields are not touched here.
        If CT <> 4 And CT <> 3 Then
            AlarmLines.Value = 0
        End If
        ' The same three calls in the same order as in the click handler, so both paths finish by
        ' rebuilding from the current field and control values.
        ProcessHardwareConfig()
        Handle_ClearAlarms()
        showline()
    End Sub

    ''' <summary>
    ''' Both language tests are separate If statements. At most one matches, and if language is
    ''' neither "DE" nor "EN", helpbox keeps its previous text.
    ''' </summary>
    Private Sub ClearAlarms_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearAlarms.MouseHover
        If language = "DE" Then helpbox.Text = "Löscht alle logischen Alarme"
        If language = "EN" Then helpbox.Text = "Clears all logical alarms."
    End Sub

    ''' <summary>
    ''' Each help control has a hover handler and a mouse-up handler with identical text, so the
    ''' help also appears after a click, when hover may not fire again. If you edit one text of a
    ''' pair, edit the other to match.
    ''' </summary>
    Private Sub ExtTemp1_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtTemp1.MouseHover
        If language = "DE" Then helpbox.Text = "Externer Temperatursensor 1bla (°C), analoger oder digitaler Sensor." & vbLf & vbCr & "Alarm löst aus, wenn der Wert > oder < als die Alarmschwelle ist."
        If language = "EN" Then helpbox.Text = "External temperature sensor 1bla (°C), analog or digital sensor." & vbLf & vbCr & "Alarm triggered if value is > or < than the trigger value."
    End Sub

    ''' <summary>
    ''' Mouse-up twin of the ExtTemp1 hover text. The strings must stay identical to the hover
    ''' version.
    ''' </summary>
    Private Sub ExtTemp1_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtTemp1.MouseUp
        If language = "DE" Then helpbox.Text = "Externer Temperatursensor 1bla (°C), analoger oder digitaler Sensor." & vbLf & vbCr & "Alarm löst aus, wenn der Wert > oder < als die Alarmschwelle ist."
        If language = "EN" Then helpbox.Text = "External temperature sensor 1bla (°C), analog or digital sensor." & vbLf & vbCr & "Alarm triggered if value is > or < than the trigger value."
    End Sub

    ''' <summary>
    ''' Help for ExtTemp2 on hover. In the German text the alarm description sits in the same line,
    ''' while the English text adds a second line joined with vbLf &amp; vbCr.
    ''' </summary>
    Private Sub ExtTemp2_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtTemp2.MouseHover
        If language = "DE" Then helpbox.Text = "Temperaturalarmschwelle HV²BEC (°C), (Alarm bei Überschreiten)"
        If language = "EN" Then helpbox.Text = "Temperature alarm threshold HV²BEC (°C) (alarm when exceeding)" & vbLf & vbCr & "Alarm triggered if value is > or < than the trigger value."
    End Sub

    ''' <summary>
    ''' Mouse-up twin of the ExtTemp2 hover handler. Keep both language strings in step with it.
    ''' </summary>
    Private Sub ExtTemp2_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtTemp2.MouseUp
        If language = "DE" Then helpbox.Text = "Temperaturalarmschwelle HV²BEC (°C), (Alarm bei Überschreiten)"
        If language = "EN" Then helpbox.Text = "Temperature alarm threshold HV²BEC (°C) (alarm when exceeding)" & vbLf & vbCr & "Alarm triggered if value is > or < than the trigger value."
    End Sub

    ''' <summary>
    ''' ExtTemp3 to ExtTemp5 describe the logger's own sensors 1 to 3, so the sensor number in the
    ''' text is the control number minus two (ExtTemp3 → sensor 1).
    ''' </summary>
    Private Sub ExtTemp3_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtTemp3.MouseHover
        If language = "DE" Then helpbox.Text = "JLog-eigener Temperatursensor 1 (°C), digitaler Sensor." & vbLf & vbCr & "Alarm löst aus, wenn der Wert > oder < als die Alarmschwelle ist."
        If language = "EN" Then helpbox.Text = "JLog-own temperature sensor 1 (°C), digital sensor." & vbLf & vbCr & "Alarm triggered if value is > or < than the trigger value."
    End Sub

    ''' <summary>
    ''' Mouse-up copy of the ExtTemp3 help. It shows sensor 1, as the hover handler does.
    ''' </summary>
    Private Sub ExtTemp3_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtTemp3.MouseUp
        If language = "DE" Then helpbox.Text = "JLog-eigener Temperatursensor 1 (°C), digitaler Sensor." & vbLf & vbCr & "Alarm löst aus, wenn der Wert > oder < als die Alarmschwelle ist."
        If language = "EN" Then helpbox.Text = "JLog-own temperature sensor 1 (°C), digital sensor." & vbLf & vbCr & "Alarm triggered if value is > or < than the trigger value."
    End Sub

    ''' <summary>
    ''' ExtTemp4 maps to own sensor 2 under the control-number-minus-two pattern.
    ''' </summary>
    Private Sub ExtTemp4_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtTemp4.MouseHover
        If language = "DE" Then helpbox.Text = "JLog-eigener Temperatursensor 2 (°C), digitaler Sensor." & vbLf & vbCr & "Alarm löst aus, wenn der Wert > oder < als die Alarmschwelle ist."
        If language = "EN" Then helpbox.Text = "JLog-own temperature sensor 2 (°C), digital sensor." & vbLf & vbCr & "Alarm triggered if value is > or < than the trigger value."
    End Sub

    ''' <summary>
    ''' Mouse-up copy of the ExtTemp4 help text.
    ''' </summary>
    Private Sub ExtTemp4_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtTemp4.MouseUp
        If language = "DE" Then helpbox.Text = "JLog-eigener Temperatursensor 2 (°C), digitaler Sensor." & vbLf & vbCr & "Alarm löst aus, wenn der Wert > oder < als die Alarmschwelle ist."
        If language = "EN" Then helpbox.Text = "JLog-own temperature sensor 2 (°C), digital sensor." & vbLf & vbCr & "Alarm triggered if value is > or < than the trigger value."
    End Sub

    ''' <summary>
    ''' ExtTemp5 maps to own sensor 3, the last of the three digital sensors the texts mention.
    ''' </summary>
    Private Sub ExtTemp5_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtTemp5.MouseHover
        If language = "DE" Then helpbox.Text = "JLog-eigener Temperatursensor 3 (°C), digitaler Sensor." & vbLf & vbCr & "Alarm löst aus, wenn der Wert > oder < als die Alarmschwelle ist."
        If language = "EN" Then helpbox.Text = "JLog-own temperature sensor 3 (°C), digital sensor." & vbLf & vbCr & "Alarm triggered if value is > or < than the trigger value."
    End Sub

    ''' <summary>
    ''' Mouse-up copy of the ExtTemp5 help text.
    ''' </summary>
    Private Sub ExtTemp5_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtTemp5.MouseUp
        If language = "DE" Then helpbox.Text = "JLog-eigener Temperatursensor 3 (°C), digitaler Sensor." & vbLf & vbCr & "Alarm löst aus, wenn der Wert > oder < als die Alarmschwelle ist."
        If language = "EN" Then helpbox.Text = "JLog-own temperature sensor 3 (°C), digital sensor." & vbLf & vbCr & "Alarm triggered if value is > or < than the trigger value."
    End Sub

    ''' <summary>
    ''' Help for the AlarmLines control, whose value the ClearAlarms handlers set to 0. The doubled
    ''' quotes produce literal quote marks around TTL.
    ''' </summary>
    Private Sub AlarmLines_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlarmLines.MouseHover
        If language = "DE" Then helpbox.Text = "Anzahl der Alarmausgangsleitungen, die Sie verwenden wollen." & vbLf & vbCr & "Der Alarmpegel ist ""TTL"", low-aktives Signal."
        If language = "EN" Then helpbox.Text = "Number of alarm lines you wish to use." & vbLf & vbCr & "Signal level is ""TTL"", low-active signal."
    End Sub

    ''' <summary>
    ''' Mouse-up twin of the AlarmLines help.
    ''' </summary>
    Private Sub AlarmLines_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlarmLines.MouseUp
        If language = "DE" Then helpbox.Text = "Anzahl der Alarmausgangsleitungen, die Sie verwenden wollen." & vbLf & vbCr & "Der Alarmpegel ist ""TTL"", low-aktives Signal."
        If language = "EN" Then helpbox.Text = "Number of alarm lines you wish to use." & vbLf & vbCr & "Signal level is ""TTL"", low-active signal."
    End Sub

    ''' <summary>
    ''' The text spans several display lines joined with vbCr. The timings and letter codes are only
    ''' shown to the user; nothing in this file produces or checks them.
    ''' </summary>
    Private Sub Alinetype_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Alinetype.MouseHover
        If language = "DE" Then helpbox.Text = "Signaltyp der ersten Alarmausgangsleitung (low-aktiv). Die zweite Leitung ist immer ""switched""." & vbLf & vbCr & """switch(ed)"": geschaltet,  ""interval"": 3x on272-off96 off1396 ms" & vbCr & """flash"": 8x on16-off96 off1604 ms" & vbCr & """Morse"": ""C""=Capacity  ""U""=Voltage  ""T""=FET Temperature  ""M""=BEC voltage drop" & vbCr & """N""=dropped below/""K""=exceeded (external) temperature threshold  ""V""=stall speed/""B""==max speed"
        If language = "EN" Then helpbox.Text = "Signal type of the 1st alarm line (low-active). The 2nd line is always ""switched""." & vbLf & vbCr & """switch(ed)"",  ""interval"": 3x on272-off96 off1396 ms" & vbCr & """flash"": 8x on16-off96 off1604 ms" & vbCr & """Morse"": ""C""=Capacity  ""U""=Voltage  ""T""=FET Temperature  ""M""=BEC voltage drop" & vbCr & """N""=dropped below/""K""=exceeded (external) temperature threshold  ""V""=stall speed/""B""==max speed"
    End Sub

    ''' <summary>
    ''' Mouse-up twin of the Alinetype help. The long strings must be edited in both handlers
    ''' together.
    ''' </summary>
    Private Sub Alinetype_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Alinetype.MouseUp
        If language = "DE" Then helpbox.Text = "Signaltyp der ersten Alarmausgangsleitung (low-aktiv). Die zweite Leitung ist immer ""switched""." & vbLf & vbCr & """switch(ed)"": geschaltet,  ""interval"": 3x on272-off96 off1396 ms" & vbCr & """flash"": 8x on16-off96 off1604 ms" & vbCr & """Morse"": ""C""=Capacity  ""U""=Voltage  ""T""=FET Temperature  ""M""=BEC voltage drop" & vbCr & """N""=dropped below/""K""=exceeded (external) temperature threshold  ""V""=stall speed/""B""==max speed"
        If language = "EN" Then helpbox.Text = "Signal type of the 1st alarm line (low-active). The 2nd line is always ""switched""." & vbLf & vbCr & """switch(ed)"",  ""interval"": 3x on272-off96 off1396 ms" & vbCr & """flash"": 8x on16-off96 off1604 ms" & vbCr & """Morse"": ""C""=Capacity  ""U""=Voltage  ""T""=FET Temperature  ""M""=BEC voltage drop" & vbCr & """N""=dropped below/""K""=exceeded (external) temperature threshold  ""V""=stall speed/""B""==max speed"
    End Sub

    ''' <summary>
    ''' Help for the sensor panel, in which an analog sensor and digital sensors are offered as
    ''' alternatives.
    ''' </summary>
    Private Sub ExtTempSensors_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtTempSensors.MouseHover
        If language = "DE" Then helpbox.Text = "JLog-eigene Temperatursensoren oder Staurohr" & vbLf & vbCr & "Es kann EIN analoger Temperatursensor angeschlossen werden oder bis zu drei digitale."
        If language = "EN" Then helpbox.Text = "JLog-own temperature sensors or pitot tube" & vbLf & vbCr & "There can be ONE analog temperature sensor connected or up to three digital ones."
    End Sub

    ''' <summary>
    ''' Mouse-up twin of the ExtTempSensors help.
    ''' </summary>
    Private Sub ExtTempSensors_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtTempSensors.MouseUp
        If language = "DE" Then helpbox.Text = "JLog-eigene Temperatursensoren oder Staurohr" & vbLf & vbCr & "Es kann EIN analoger Temperatursensor angeschlossen werden oder bis zu drei digitale."
        If language = "EN" Then helpbox.Text = "JLog-own temperature sensors or pitot tube" & vbLf & vbCr & "There can be ONE analog temperature sensor connected or up to three digital ones."
    End Sub

    ''' <summary>
    ''' Shorter help for the reduced sensor panel, which mentions only the digital sensors on COM.
    ''' </summary>
    Private Sub ExtTempSensors_reduced_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtTempSensors_reduced.MouseHover
        If language = "DE" Then helpbox.Text = "JLog-eigene digitale Temperatursensoren, angeschlossen an COM, - bis zu drei."
        If language = "EN" Then helpbox.Text = "JLog-own digital temperature sensors connected to COM, up to three."
    End Sub

    ''' <summary>
    ''' Mouse-up twin of the reduced-panel help.
    ''' </summary>
    Private Sub ExtTempSensors_reduced_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtTempSensors_reduced.MouseUp
        If language = "DE" Then helpbox.Text = "JLog-eigene digitale Temperatursensoren, angeschlossen an COM, - bis zu drei."
        If language = "EN" Then helpbox.Text = "JLog-own digital temperature sensors connected to COM, up to three."
    End Sub

    ''' <summary>
    ''' The text is chosen first by language and then by CT. For CT equal to 115, 125, 45 or 55 the
    ''' short add-on text is shown, and for every other CT the longer COM-port text. Telemetry,
    ''' Telemetry_CC and Telemetry_Jbase each have a hover and a mouse-up handler with this same
    ''' body, so a change to the CT list or a text must be made in all six.
    ''' </summary>
    Private Sub Telemetry_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telemetry.MouseHover
        If language = "DE" Then
            ' The four CT values are compared with non-short-circuit Or. Example: CT = 45 selects
            ' the add-on text, while CT = 4 falls to the Else branch.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' The multi-line COM-port text uses vbCr between entries, with leading spaces to
                ' align the sub-items.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr & "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr & "  SmartBox: Nur im Text-Mode" & vbCr & "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr & "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr & "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' A separate If rather than ElseIf, so the English block is tested even after the German
        ' one ran. Only one can match a given language value.
        If language = "EN" Then
            ' The same four CT values as the German branch. Both lists must stay identical.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr & "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr & "  SmartBox: Text mode only" & vbCr & "  Futaba    Telemetry connected to S.BUS2 port" & vbCr & "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr & "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mouse-up twin of the Telemetry hover handler, with the same language and CT logic.
    ''' </summary>
    Private Sub Telemetry_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telemetry.MouseUp
        If language = "DE" Then
            ' The CT test here must match the hover handler's list of 115, 125, 45 and 55.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr & "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr & "  SmartBox: Nur im Text-Mode" & vbCr & "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr & "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr & "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' English branch of the mouse-up handler, again a separate If.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr & "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr & "  SmartBox: Text mode only" & vbCr & "  Futaba    Telemetry connected to S.BUS2 port" & vbCr & "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr & "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Telemetry_CC shows exactly the Telemetry texts, selected by the same CT values.
    ''' </summary>
    Private Sub Telemetry_CC_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telemetry_CC.MouseHover
        If language = "DE" Then
            ' Same CT list as the other telemetry handlers.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr & "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr & "  SmartBox: Nur im Text-Mode" & vbCr & "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr & "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr & "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' English block for Telemetry_CC hover.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr & "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr & "  SmartBox: Text mode only" & vbCr & "  Futaba    Telemetry connected to S.BUS2 port" & vbCr & "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr & "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mouse-up twin for Telemetry_CC.
    ''' </summary>
    Private Sub Telemetry_CC_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telemetry_CC.MouseUp
        If language = "DE" Then
            ' Same four CT values, German branch.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr & "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr & "  SmartBox: Nur im Text-Mode" & vbCr & "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr & "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr & "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' English branch of the Telemetry_CC mouse-up handler.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr & "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr & "  SmartBox: Text mode only" & vbCr & "  Futaba    Telemetry connected to S.BUS2 port" & vbCr & "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr & "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Telemetry_Jbase repeats the Telemetry texts and CT selection unchanged.
    ''' </summary>
    Private Sub Telemetry_Jbase_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telemetry_Jbase.MouseHover
        If language = "DE" Then
            ' Same CT values as the other telemetry handlers.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr & "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr & "  SmartBox: Nur im Text-Mode" & vbCr & "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr & "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr & "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' English block for Telemetry_Jbase hover.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr & "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr & "  SmartBox: Text mode only" & vbCr & "  Futaba    Telemetry connected to S.BUS2 port" & vbCr & "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr & "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mouse-up twin for Telemetry_Jbase, the last of the six identical telemetry handlers.
    ''' </summary>
    Private Sub Telemetry_Jbase_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telemetry_Jbase.MouseUp
        If language = "DE" Then
            ' German branch with the shared CT list.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr & "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr & "  SmartBox: Nur im Text-Mode" & vbCr & "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr & "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr & "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' English branch. If language is neither "DE" nor "EN", none of these assignments runs and
        ' helpbox keeps its old text.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr & "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr & "  SmartBox: Text mode only" & vbCr & "  Futaba    Telemetry connected to S.BUS2 port" & vbCr & "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr & "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub
End Class
