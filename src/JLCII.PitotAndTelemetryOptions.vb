' Handles events on the main form for airspeed probe, alarm, telemetry and display options,
' keeping form-level fields such as minspeedval, maxspeedval, SBreg, mAhpw and usegear in step
' with the controls. Many handlers that change a setting update a field or a control's look, in
' some cases call ProcessHardwareConfig, and then call showline so the display reflects the
' change. Hover, click and mouse-up handlers fill helpbox with a German or English hint, chosen by
' the language field. Several picture-box handlers stretch the form over the primary screen and
' raise a browser control, with its caption labels drawn above it. Other picture-box, label and
' button handlers only swap control visibility or colour.
Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

#Region "Picture boxes"
    ''' <summary>
    ''' Clicking any one of PictureBox27, 28 or 29 hides the whole group 25 to 29, so the three
    ''' handlers share one body and must be kept identical if the group changes.
    ''' </summary>
    Private Sub PictureBox27_Click(sender As Object, e As EventArgs) Handles PictureBox27.Click
        PictureBox25.Visible = False
        PictureBox26.Visible = False
        PictureBox27.Visible = False
        PictureBox28.Visible = False
        PictureBox29.Visible = False
    End Sub

    ''' <summary>
    ''' Same body as the PictureBox27 handler; the clicked box hides itself along with the rest of
    ''' the group.
    ''' </summary>
    Private Sub PictureBox28_Click(sender As Object, e As EventArgs) Handles PictureBox28.Click
        PictureBox25.Visible = False
        PictureBox26.Visible = False
        PictureBox27.Visible = False
        PictureBox28.Visible = False
        PictureBox29.Visible = False
    End Sub

    Private Sub PictureBox29_Click(sender As Object, e As EventArgs) Handles PictureBox29.Click
        PictureBox25.Visible = False
        PictureBox26.Visible = False
        PictureBox27.Visible = False
        PictureBox28.Visible = False
        PictureBox29.Visible = False
    End Sub
#End Region

    ''' <summary>
    ''' Hides the group PictureBox5, 15, 22, 24 and 12 together; PictureBox17_Click and
    ''' PictureBox21_Click use the same body.
    ''' </summary>
    Private Sub PictureBox16_Click(sender As Object, e As EventArgs)
        PictureBox5.Visible = False
        PictureBox15.Visible = False
        PictureBox22.Visible = False
        PictureBox24.Visible = False
        PictureBox12.Visible = False
    End Sub

    ''' <summary>
    ''' Hides the same group as PictureBox16_Click except PictureBox15, which keeps its current
    ''' visibility.
    ''' </summary>
    Private Sub PictureBox23_Click(sender As Object, e As EventArgs)
        PictureBox5.Visible = False
        PictureBox22.Visible = False
        PictureBox24.Visible = False
        PictureBox12.Visible = False
    End Sub

    Private Sub PictureBox17_Click(sender As Object, e As EventArgs)
        PictureBox5.Visible = False
        PictureBox15.Visible = False
        PictureBox22.Visible = False
        PictureBox24.Visible = False
        PictureBox12.Visible = False
    End Sub

    Private Sub PictureBox21_Click(sender As Object, e As EventArgs)
        PictureBox5.Visible = False
        PictureBox15.Visible = False
        PictureBox22.Visible = False
        PictureBox24.Visible = False
        PictureBox12.Visible = False
    End Sub

    Private Sub PictureBox19_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PictureBox18_Click(sender As Object, e As EventArgs) Handles PictureBox18.Click
        If CT = 201 Or HSS = 2 Then
        ElseIf CT = 20 Or CT = 31 Or CT = 10 Or CT = 21 Or CT = 23 Or CT = 22 Or CT = 111 Then
        ElseIf CT = 25 Or CT = 36 Or CT = 15 Or CT = 26 Or CT = 16 Or CT = 27 Then
        ElseIf CT = 40 Then
        End If
    End Sub

    ''' <summary>
    ''' Stretches the form over the primary screen and shows WebBrowser3 at that size, with Label97,
    ''' Label105 and Label104 as its caption strip.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' MeW and MeH take the size from before the stretch; a second click while already
        ' stretched would store the full-screen size instead.
        MeW = Me.Width
        MeH = Me.Height
        Me.Width = Screen.PrimaryScreen.Bounds.Width
        ' Thirty pixels are kept off the screen height, and the browser below is given the same
        ' reduced height so it matches the form.
        Me.Height = Screen.PrimaryScreen.Bounds.Height - 30
        Me.Top = 0
        Me.Left = 0
        WebBrowser3.Size = New Size(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height - 30)
        WebBrowser3.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        Label104.Visible = True
        Label104.Text = "JLog2"
        WebBrowser3.Url = New Uri("http://logger-docs.example/wp-content/uploads/2011/07/C1.jpg", UriKind.Absolute)
        ' The browser is raised first and the three labels after it, so the labels end up drawn
        ' above the browser; raising them in the other order would hide them behind it.
        WebBrowser3.BringToFront()
        Label104.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()
    End Sub

    ''' <summary>
    ''' Same full-screen steps as PictureBox2_Click, with a different caption in Label104 and a
    ''' different picture loaded into WebBrowser3.
    ''' </summary>
    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click
        MeW = Me.Width
        MeH = Me.Height
        Me.Width = Screen.PrimaryScreen.Bounds.Width
        Me.Height = Screen.PrimaryScreen.Bounds.Height - 30
        Me.Top = 0
        Me.Left = 0
        WebBrowser3.Size = New Size(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height - 30)
        WebBrowser3.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        Label104.Text = "JLog2.6"
        Label104.Visible = True
        WebBrowser3.Url = New Uri("http://logger-docs.example/wp-content/uploads/JLog25/wiring/JLog25-JR.jpg", UriKind.Absolute)
        WebBrowser3.BringToFront()
        Label104.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()
    End Sub

    ''' <summary>
    ''' Uses WebBrowser8 with Label111 as its caption; no address is set here, so the browser shows
    ''' whatever it already holds.
    ''' </summary>
    Private Sub PictureBox9_Click(sender As Object, e As EventArgs)
        MeW = Me.Width
        MeH = Me.Height
        Me.Width = Screen.PrimaryScreen.Bounds.Width
        Me.Height = Screen.PrimaryScreen.Bounds.Height - 30
        Me.Top = 0
        Me.Left = 0
        WebBrowser8.Size = New Size(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height - 30)
        WebBrowser8.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        Label111.Visible = True
        WebBrowser8.BringToFront()
        Label111.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()
    End Sub

#Region "Prandtl probe"

    ''' <summary>
    ''' PitotRange picks which of the two range labels is visible; then the speed span is derived
    ''' from both check boxes: bridge off gives 207 or 335 km/h, bridge on 373 or 627 km/h, the
    ''' higher value of each pair when PitotRange is checked. E.g. bridge checked with range
    ''' unchecked shows 0..373 km/h.
    ''' </summary>
    Private Sub PitotRange_CheckedChanged(sender As Object, e As EventArgs) Handles PitotRange.CheckedChanged
        If PitotRange.Checked = True Then
            PitotlabelRa.Visible = False
            PitotlabelRb.Visible = True
        Else
            PitotlabelRa.Visible = True
            PitotlabelRb.Visible = False
        End If
        ' The same four-way table appears in PitotBridge_CheckedChanged; a changed span has to be
        ' entered in both places.
        If PitotBridge.Checked = False Then
            If PitotRange.Checked = False Then
                PitotSpeed.Text = "0..207 km/h"
            Else
                PitotSpeed.Text = "0..335 km/h"
            End If
        Else
            If PitotRange.Checked = False Then
                PitotSpeed.Text = "0..373 km/h"
            Else
                PitotSpeed.Text = "0..627 km/h"
            End If
        End If
        ' showline runs last, after PitotSpeed already holds its new text.
        showline()
    End Sub

    ''' <summary>
    ''' Repeats the span table from PitotRange_CheckedChanged but leaves PitotlabelRa and
    ''' PitotlabelRb alone, since their visibility depends only on PitotRange.
    ''' </summary>
    Private Sub PitotBridge_CheckedChanged(sender As Object, e As EventArgs) Handles PitotBridge.CheckedChanged
        If PitotBridge.Checked = False Then
            If PitotRange.Checked = False Then
                PitotSpeed.Text = "0..207 km/h"
            Else
                PitotSpeed.Text = "0..335 km/h"
            End If
        Else
            If PitotRange.Checked = False Then
                PitotSpeed.Text = "0..373 km/h"
            Else
                PitotSpeed.Text = "0..627 km/h"
            End If
        End If
        showline()
    End Sub

#End Region

#Region "HoTT"

    Private Sub HoTTbutton_Click(sender As Object, e As EventArgs) Handles HoTTbutton.Click
    End Sub

    Private Sub HoTTON()
    End Sub

    Private Sub HoTTOFF()
    End Sub

#End Region

#Region "HVBEC"

    ''' <summary>
    ''' Shows the HVBEC selector and its label and sets HSS to 0; only when CT is 214 is SBUSbutton
    ''' also shown and coloured YellowGreen.
    ''' </summary>
    Private Sub HVBECon()
        HVBEC.Visible = True
        HVBEClabel.Visible = True
        HSS = 0
        If CT = 214 Then
            SBUSbutton.Visible = True
            SBUSbutton.BackColor = Color.YellowGreen
        End If
    End Sub

    ''' <summary>
    ''' Only hides the two controls; HSS and SBUSbutton keep whatever HVBECon set.
    ''' </summary>
    Private Sub HVBECoff()
        HVBEC.Visible = False
        HVBEClabel.Visible = False
    End Sub

    ''' <summary>
    ''' Copies the selected text into both COMuse and COMsetever, so after a selection both fields
    ''' hold the same string.
    ''' </summary>
    Private Sub telemetryHoTT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles telemetryHoTT.SelectedIndexChanged
        COMuse = telemetryHoTT.Text
        COMsetever = COMuse
    End Sub

    ''' <summary>
    ''' A new output voltage triggers only a refresh through showline; no field is stored here.
    ''' </summary>
    Private Sub HVBEC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles HVBEC.SelectedIndexChanged
        showline()
    End Sub

    ''' <summary>
    ''' Help text is set only for language values DE and EN; any other value leaves helpbox
    ''' unchanged. The hover handler below sets the same text.
    ''' </summary>
    Private Sub HVBEC_MouseUp(sender As Object, e As EventArgs) Handles HVBEC.MouseUp
        If language = "DE" Then
            helpbox.Text = "Wählen Sie die Ausgangsspannung des HV²BEC."
        End If
        If language = "EN" Then
            helpbox.Text = "Select the ouput voltage of the HV²BEC."
        End If
    End Sub

    Private Sub HVBEC_MouseHover(sender As Object, e As EventArgs) Handles HVBEC.MouseHover
        If language = "DE" Then
            helpbox.Text = "Wählen Sie die Ausgangsspannung des HV²BEC."
        End If
        If language = "EN" Then
            helpbox.Text = "Select the ouput voltage of the HV²BEC."
        End If
    End Sub
#End Region

#Region "Min/max speed"

    ''' <summary>
    ''' MinSpeed holds km/h while MaxSpeed holds tens of km/h, hence the factor 10. A new minimum is
    ''' kept only if it is below ten times maxspeedval, otherwise the control is set back to
    ''' minspeedval. E.g. maxspeedval 25 allows minimums up to 249, and 260 snaps back.
    ''' </summary>
    Private Sub MinSpeed_ValueChanged(sender As Object, e As EventArgs) Handles MinSpeed.ValueChanged
        If Convert.ToInt32(MinSpeed.Value) < (10 * maxspeedval) Then
            minspeedval = Convert.ToInt32(MinSpeed.Value)
        Else
            ' Writing Value back raises ValueChanged again when the number differs, so this
            ' handler can run a second time with the stored value before the outer call continues.
            MinSpeed.Value = minspeedval
        End If
        ' Yellow marks that a nonzero alarm value is set; zero leaves the label transparent.
        If minspeedval > 0 Then
            MinSpeedLabel.BackColor = Color.Yellow
        Else
            MinSpeedLabel.BackColor = Color.Transparent
        End If
        showline()
    End Sub

    Private Sub MaxSpeed_ValueChanged(sender As Object, e As EventArgs) Handles MaxSpeed.ValueChanged
        ' A new maximum is kept when ten times it exceeds minspeedval, or when minspeedval is 0.
        ' E.g. minspeedval 150 rejects MaxSpeed 15 (150 is not below 150) and restores
        ' maxspeedval, while 16 is kept.
        If minspeedval < (10 * Convert.ToInt32(MaxSpeed.Value)) Or minspeedval = 0 Then
            maxspeedval = Convert.ToInt32(MaxSpeed.Value)
        Else
            MaxSpeed.Value = maxspeedval
        End If
        If maxspeedval > 0 Then
            MaxSpeedLabel.BackColor = Color.Yellow
        Else
            MaxSpeedLabel.BackColor = Color.Transparent
        End If
        showline()
    End Sub

    ''' <summary>
    ''' Hover and click show the same minimum-speed hint; the MaxSpeed pair below adds the /10 scale
    ''' of its value.
    ''' </summary>
    Private Sub Minspeed_MouseHover(sender As Object, e As EventArgs) Handles MinSpeed.MouseHover
        If language = "DE" Then
            helpbox.Text = "Alarmwert für Minimalgeschwindigkeit (Stall) in km/h (Staurohr (Prandtl Probe))" & vbLf & vbLf & "Alarm via Telemetrie, sofern möglich."
        End If
        If language = "EN" Then
            helpbox.Text = "Trigger value for minimum (stall) speed in km/h (pitot tube (Prandtl probe))" & vbLf & vbLf & "Alarm via telemetry, if possible."
        End If
    End Sub

    Private Sub Minspeed_MouseClick(sender As Object, e As EventArgs) Handles MinSpeed.MouseClick
        If language = "DE" Then
            helpbox.Text = "Alarmwert für Minimalgeschwindigkeit (Stall) in km/h (Staurohr (Prandtl Probe))" & vbLf & vbLf & "Alarm via Telemetrie, sofern möglich."
        End If
        If language = "EN" Then
            helpbox.Text = "Trigger value for minimum (stall) speed in km/h (pitot tube (Prandtl probe))" & vbLf & vbLf & "Alarm via telemetry, if possible."
        End If
    End Sub

    Private Sub Maxspeed_MouseHover(sender As Object, e As EventArgs) Handles MaxSpeed.MouseHover
        If language = "DE" Then
            helpbox.Text = "Alarmwert (/10)  für Maximalgeschwindigkeit in km/h (Staurohr (Prandtl Probe))" & vbLf & vbLf & "Alarm via Telemetrie, sofern möglich."
        End If
        If language = "EN" Then
            helpbox.Text = "Trigger value (/10) for maximum speed in km/h (pitot tube (Prandtl probe))" & vbLf & vbLf & "Alarm via telemetry, if possible."
        End If
    End Sub

    Private Sub Maxspeed_MouseClick(sender As Object, e As EventArgs) Handles MaxSpeed.MouseClick
        If language = "DE" Then
            helpbox.Text = "Alarmwert (/10)  für Maximalgeschwindigkeit in km/h (Staurohr (Prandtl Probe))" & vbLf & vbLf & "Alarm via Telemetrie, sofern möglich."
        End If
        If language = "EN" Then
            helpbox.Text = "Trigger value (/10) for maximum speed in km/h (pitot tube (Prandtl probe))" & vbLf & vbLf & "Alarm via telemetry, if possible."
        End If
    End Sub
#End Region

#Region "Alarm System"

    ''' <summary>
    ''' Expert1 and Standard1 swap visibility with no condition, unlike the second pair below.
    ''' </summary>
    Private Sub Expert1_Click(sender As Object, e As EventArgs) Handles Expert1.Click
        Expert1.Visible = False
        Standard1.Visible = True
    End Sub

    Private Sub Standard1_Click(sender As Object, e As EventArgs) Handles Standard1.Click
        Expert1.Visible = True
        Standard1.Visible = False
    End Sub

    Private Sub Expert2_Click(sender As Object, e As EventArgs) Handles Expert2.Click
        ' The second group switches only when CT lies in 110..119 or 40..49; for any other value
        ' the click does nothing. Standard2 switches back without such a check.
        If (CT > 109 And CT < 120) Or (CT > 39 And CT < 50) Then
            Expert2.Visible = False
            Standard2.Visible = True
        End If
    End Sub

    Private Sub Standard2_Click(sender As Object, e As EventArgs) Handles Standard2.Click
        Expert2.Visible = True
        Standard2.Visible = False
    End Sub

#End Region

#Region "Save display register"

    ''' <summary>
    ''' Toggles SBreg and colours the button red while it is set, light gray otherwise;
    ''' ProcessHardwareConfig and showline run after the flip, so both are called with the new SBreg
    ''' value in place.
    ''' </summary>
    Private Sub SBUSregister_Click(sender As Object, e As EventArgs) Handles SBUSregister.Click
        If SBreg = False Then
            SBreg = True
            SBUSregister.BackColor = Color.Red
        Else
            SBreg = False
            SBUSregister.BackColor = Color.LightGray
        End If
        Call ProcessHardwareConfig()
        showline()
    End Sub

    ''' <summary>
    ''' Hover text explains the registration sequence in the chosen language; it only fills helpbox
    ''' and changes no field.
    ''' </summary>
    Private Sub SBUSregister_MouseHover(sender As Object, e As EventArgs) Handles SBUSregister.MouseHover
        If language = "DE" Then
            helpbox.Text = "Bringe JLog2[.x] in den S.BUS2 Registrierungsmodus. (JLog2[.x] S.BUS2-Anschluss am Sender/Robbe T-Box.)" & vbLf & "JLog2[.x] registriert sich als 8 Futaba-Sensoren, 1x Stromsensor F1678, 1x RPM-Sensor SBS-01, 4x TEMP125-F1713, 1x (zweiter)Stromsensor F1678, 1x TEMP125-F1713, in der Reihenfolge." & vbLf & "Sender, Robbe T-Box: Drücken Sie also 8x ""Registrieren"" bzw. so oft, bis keine weitere Registrierung erfolgt." & vbLf & "JLog betrachtet die Registrierung erst nach dem 8. Sensor als abgeschlossen, sonst löscht er die erhaltenen StartSlot-Adressen!" & vbLf & "Der Logger muss nach dem Registrieren neu gestartet werden!"
        End If
        If language = "EN" Then
            helpbox.Text = "Bring JLog2[.x] in S.BUS2 registration mode. (JLog2[.x]'s S.BUS2 interface to the transmitter/Robbe T-Box.)" & vbLf & "JLog2[.x] registers itself as 8 Futaba sensors, 1x Current Sensor F1678, 1x RPM Sensor SBS-01, 4x TEMP125-F1713, 1x (2nd)Current Sensor F1678, 1x TEMP125-F1713, in that order." & vbLf & "Transmitter, Robbe T-Box: So press 8x ""Register"" or until no further registration is done." & vbLf & "JLog considers the registration only after the 8th sensor to be completed, otherwise it deletes received start slot addresses!" & vbLf & "The logger must be restarted after registration!"
        End If
    End Sub
#End Region

#Region "JETI EX Sensor Configuration"
    ''' <summary>
    ''' JeConf receives the selected text before ProcessHardwareConfig and showline run, so both are
    ''' called with the new value in place.
    ''' </summary>
    Private Sub JETIEXconf_SelectedIndexChanged(sender As Object, e As EventArgs) Handles JETIEXconf.SelectedIndexChanged
        JeConf = JETIEXconf.Text
        Call ProcessHardwareConfig()
        showline()
    End Sub

    ''' <summary>
    ''' Four handlers on JETIEXconf and JETIexTextBox set the same hint, so a text change has to be
    ''' made in all four.
    ''' </summary>
    Private Sub JETIEXconf_MouseHover(sender As Object, e As EventArgs) Handles JETIEXconf.MouseHover
        If language = "DE" Then
            helpbox.Text = "JETI EX Sensorkonfiguration (Auswahl)" & vbLf & "  Einige Displays werden umdefiniert je nach konfigurierten JLog-eigenen Sensoren."
        End If
        If language = "EN" Then
            helpbox.Text = "JETI EX sensor configuration (selection)" & vbLf & "  Some displays are redefined depending on the configured JLog-own sensors."
        End If
    End Sub

    Private Sub JETIEXconf_MouseUp(sender As Object, e As EventArgs) Handles JETIEXconf.MouseUp
        If language = "DE" Then
            helpbox.Text = "JETI EX Sensorkonfiguration (Auswahl)" & vbLf & "  Einige Displays werden umdefiniert je nach konfigurierten JLog-eigenen Sensoren."
        End If
        If language = "EN" Then
            helpbox.Text = "JETI EX sensor configuration (selection)" & vbLf & "  Some displays are redefined depending on the configured JLog-own sensors."
        End If
    End Sub

    Private Sub JETIexTextBox_MouseHover(sender As Object, e As EventArgs) Handles JETIexTextBox.MouseHover
        If language = "DE" Then
            helpbox.Text = "JETI EX Sensorkonfiguration (Auswahl)" & vbLf & "  Einige Displays werden umdefiniert je nach konfigurierten JLog-eigenen Sensoren."
        End If
        If language = "EN" Then
            helpbox.Text = "JETI EX sensor configuration (selection)" & vbLf & "  Some displays are redefined depending on the configured JLog-own sensors."
        End If
    End Sub

    Private Sub JETIexTextBox_MouseUp(sender As Object, e As EventArgs) Handles JETIexTextBox.MouseUp
        If language = "DE" Then
            helpbox.Text = "JETI EX Sensorkonfiguration (Auswahl)" & vbLf & "  Einige Displays werden umdefiniert je nach konfigurierten JLog-eigenen Sensoren."
        End If
        If language = "EN" Then
            helpbox.Text = "JETI EX sensor configuration (selection)" & vbLf & "  Some displays are redefined depending on the configured JLog-own sensors."
        End If
    End Sub
#End Region

#Region "Display connected"
    ''' <summary>
    ''' Label117, Label118 and Label119 each set the same alarm hint on hover and on click, six
    ''' handlers sharing one text.
    ''' </summary>
    Private Sub Label117_MouseHover(sender As Object, e As EventArgs) Handles Label117.MouseHover
        If language = "DE" Then
            helpbox.Text = "Alarme via Telemetrie und Alarm Lines, nicht im Log."
        End If
        If language = "EN" Then
            helpbox.Text = "Alarms by telemetry or alarm lines, not in log."
        End If
    End Sub

    Private Sub Label117_Click(sender As Object, e As EventArgs) Handles Label117.Click
        If language = "DE" Then
            helpbox.Text = "Alarme via Telemetrie und Alarm Lines, nicht im Log."
        End If
        If language = "EN" Then
            helpbox.Text = "Alarms by telemetry or alarm lines, not in log."
        End If
    End Sub

    Private Sub Label118_MouseHover(sender As Object, e As EventArgs) Handles Label118.MouseHover
        If language = "DE" Then
            helpbox.Text = "Alarme via Telemetrie und Alarm Lines, nicht im Log."
        End If
        If language = "EN" Then
            helpbox.Text = "Alarms by telemetry or alarm lines, not in log."
        End If
    End Sub

    Private Sub Label118_Click(sender As Object, e As EventArgs) Handles Label118.Click
        If language = "DE" Then
            helpbox.Text = "Alarme via Telemetrie und Alarm Lines, nicht im Log."
        End If
        If language = "EN" Then
            helpbox.Text = "Alarms by telemetry or alarm lines, not in log."
        End If
    End Sub

    Private Sub Label119_MouseHover(sender As Object, e As EventArgs) Handles Label119.MouseHover
        If language = "DE" Then
            helpbox.Text = "Alarme via Telemetrie und Alarm Lines, nicht im Log."
        End If
        If language = "EN" Then
            helpbox.Text = "Alarms by telemetry or alarm lines, not in log."
        End If
    End Sub

    Private Sub Label119_Click(sender As Object, e As EventArgs) Handles Label119.Click
        If language = "DE" Then
            helpbox.Text = "Alarme via Telemetrie und Alarm Lines, nicht im Log."
        End If
        If language = "EN" Then
            helpbox.Text = "Alarms by telemetry or alarm lines, not in log."
        End If
    End Sub
#End Region

#Region "Voltage warning"
    ''' <summary>
    ''' Clicking the warning box hides it; no handler in this file shows it again.
    ''' </summary>
    Private Sub VoltageBox_Click(sender As Object, e As EventArgs) Handles VoltageBox.Click
        VoltageBox.Visible = False
    End Sub
#End Region

#Region "mAh preWarning"
    ''' <summary>
    ''' Toggles mAhpw. When on, the capacity value counts as nominal battery capacity (label
    ''' NominalCap) rather than the alarm threshold (label CapMax), and the hint is written to
    ''' helpbox at once. By the hint's figures, 5000 mAh nominal pre-warns from 3000 to 4000 mAh and
    ''' gives the final alarm from 4000 mAh.
    ''' </summary>
    Private Sub mAhPreWarnButton_Click(sender As Object, e As EventArgs) Handles mAhPreWarnButton.Click
        If mAhpw = True Then
            mAhpw = False
            Label26.Text = "CapMax"
            mAhPreWarnButton.BackColor = Color.Teal
        Else
            mAhpw = True
            Label26.Text = "NominalCap"
            mAhPreWarnButton.BackColor = Color.LightGreen
            If language = "DE" Then
                helpbox.Text = "Mit mAh-Vorwarnung. Der gewählte Wert ist hier the nominale Akkukapazität, nicht die Alarmschwelle. Vorwarnung zwischen 60 und 80% des gewählten Wertes, ab 80% endgültiger mAh-Alarm. Mit dem Typ ""flash"" auf Alarmleitung 1 werden 3 Flashes während der Vorwarnung erzeugt, 8 Flashes (Standard), ab 80% bzw., wenn andere Alarme aktiv sind. In einer Telemetrie wird eine mAh-Vorwarnung wie ein normaler mAh-Alarm behandelt."
            End If
            If language = "EN" Then
                helpbox.Text = "With mAh pre-warning. The selected value is here the nominal battery capacity, not the alarm threshold. Warning at 60 to 80% of the selected value, from 80% on the final mAh alarm. With ""flash"" as type of alarm line 1 three flashes are generated during the warning, 8 Flashes (default) if 80% or if other alarms are active. In a telemetry a mAh pre-warning is treated as a normal mAh alarm."
            End If
        End If
        ' Both branches end here, so ProcessHardwareConfig and showline run on every toggle, after
        ' mAhpw holds its new value.
        Call ProcessHardwareConfig()
        showline()
    End Sub
    ''' <summary>
    ''' Shows the same hint as the enabling branch of the click handler, whatever the current mAhpw
    ''' state.
    ''' </summary>
    Private Sub mAhPreWarnButton_MouseHover(sender As Object, e As EventArgs) Handles mAhPreWarnButton.MouseHover
        If language = "DE" Then
            helpbox.Text = "Mit mAh-Vorwarnung. Der gewählte Wert ist hier the nominale Akkukapazität, nicht die Alarmschwelle. Vorwarnung zwischen 60 und 80% des gewählten Wertes, ab 80% endgültiger mAh-Alarm. Mit dem Typ ""flash"" auf Alarmleitung 1 werden 3 Flashes während der Vorwarnung erzeugt, 8 Flashes (Standard), ab 80% bzw., wenn andere Alarme aktiv sind. In einer Telemetrie wird eine mAh-Vorwarnung wie ein normaler mAh-Alarm behandelt."
        End If
        If language = "EN" Then
            helpbox.Text = "With mAh pre-warning. The selected value is here the nominal battery capacity, not the alarm threshold. Warning at 60 to 80% of the selected value, from 80% on the final mAh alarm. With ""flash"" as type of alarm line 1 three flashes are generated during the warning, 8 Flashes (default) if 80% or if other alarms are active. In a telemetry a mAh pre-warning is treated as a normal mAh alarm."
        End If
    End Sub
#End Region

    Private Sub AdapterNeededMouseup(sender As Object, e As MouseEventArgs) Handles AdapterNeeded.MouseUp
    End Sub

    ''' <summary>
    ''' Same full-screen steps as PictureBox11_Click, loading a different wiring picture into
    ''' WebBrowser3.
    ''' </summary>
    Private Sub UDwiring_Click(sender As Object, e As EventArgs) Handles UDwiring.Click
        MeW = Me.Width
        MeH = Me.Height
        Me.Width = Screen.PrimaryScreen.Bounds.Width
        Me.Height = Screen.PrimaryScreen.Bounds.Height - 30
        Me.Top = 0
        Me.Left = 0
        WebBrowser3.Size = New Size(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height - 30)
        WebBrowser3.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        Label104.Text = "JLog2.6"
        Label104.Visible = True
        WebBrowser3.Url = New Uri("http://logger-docs.example/wp-content/uploads/JLog25/wiring/JLog25_Unidisplay.jpg", UriKind.Absolute)
        WebBrowser3.BringToFront()
        Label104.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()
    End Sub

    ''' <summary>
    ''' Switches to gear-based ratio entry: RatioNumerical becomes the way back, gearbutton is
    ''' enabled and checked, and usegear is set True. RatioNumerical_Click does the reverse with
    ''' ratiobutton and usegear False.
    ''' </summary>
    Private Sub RatioByGear_Click(sender As Object, e As EventArgs) Handles RatioByGear.Click
        RatioByGear.Visible = False
        RatioNumerical.Visible = True
        gearbutton.Enabled = True
        gearbutton.Checked = True
        usegear = True
    End Sub

    Private Sub RatioNumerical_Click(sender As Object, e As EventArgs) Handles RatioNumerical.Click
        RatioByGear.Visible = True
        RatioNumerical.Visible = False
        ratiobutton.Enabled = True
        ratiobutton.Checked = True
        usegear = False
    End Sub

    Private Sub SubDevices_Mouseup(sender As Object, e As MouseEventArgs) Handles SubDevices.MouseUp
    End Sub

    Private Sub rpmPoles_Mouseup(sender As Object, e As MouseEventArgs) Handles rpmPoles.MouseUp
    End Sub

    Private Sub DB2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DB2.SelectedIndexChanged
        Call ProcessHardwareConfig()
        Call ProcessHardwareConfig()
        ' Handle_ClearAlarms runs after the configuration calls and before showline refreshes the
        ' display.
        Call Handle_ClearAlarms()
        showline()
        ' CreateMyFormCVS is called only when CVSena is True, and only after showline has run.
        If CVSena = True Then
            Call CreateMyFormCVS()
        End If
    End Sub

End Class
