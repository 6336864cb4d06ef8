' Sets up the JLC configuration form when it loads and keeps it consistent as the user picks a
' baud rate, a system mode and a log mode. The Load handler fills the combo boxes with defaults,
' disables or hides most of the desktop controls, and records the gear and ratio values in
' tpinion, tgear, hzr01val and hzr001val. Each of the three SelectedIndexChanged handlers first
' asks selb4 and returns without any change when it answers True. Otherwise the handler turns the
' selected text into one of the shared numbers baud, smode or lmode, and it ends by calling
' showline. The LOGmode handler is the largest. Entering "(2) SER" locks the configuration
' controls and saves three highlight colours through flag pairs. Returning to modes 0, 1 or 8
' enables the controls again and restores those saved colours.
Partial Class JLCII
    Inherits System.Windows.Forms.Form

    Private Sub JLCII_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' MsgBox is modal, so none of the setup below runs until the user closes this bilingual
        ' help notice.
        MsgBox("Beachten Sie die Hilfe-Funktionen! Wenn Sie mit der Maus über einem JLC-Desktop-Element stehen oder hineinklicken, erscheint in der Textbox unten links eine passende Hilfe. Außerdem befinden sich einige Links auf dem Desktop von JLC, die direkt in die JLog Home Page zeigen und JLC temporär in einen Browser verwandeln." & vbLf & "-------------------------------------------------------------------------------------" & vbLf & "Note the Help Function! If you hover the mouse pointer over a or click into a JLC desktop item, a suitable help appears in the text box at the bottom left. In addition, some links on the desktop of JLC point directly into the JLog home page and JLC temporarily transforms into a browser.")

        busmaster.Visible = False
        Sniffer.Visible = False


        ' "JIVE" is the text that Baudrate_SelectedIndexChanged maps to baud = 9600.
        Baudrate.Text = "JIVE"
        ' "NEWLOG" is the text that SYSmode_SelectedIndexChanged maps to smode = 0. The combo is
        ' hidden just below, so the user cannot change it from the desktop.
        SYSmode.Text = "NEWLOG"

        '----------------------------------------------------------------------------------------------------------------'
        SYSmode.Visible = False
        Label4.Visible = False
        ' This string must match the literal in LOGmode_SelectedIndexChanged exactly, because that
        ' handler maps "(0) OF/LV" to lmode = 0.
        LOGmode.Text = "(0) OF/LV"
        Poles.Text = "6"
        PoleDis.Text = "6"

        SubDevices.Text = "none"
        ExtTempSensors.Text = "none"
        Telemetry.Text = "-"
        FTDIbaudrate.Text = "115200"
        Alinetype.Text = "Morse"

        ' All MPX fields start as "-". They are disabled and hidden further down, and the LOGmode
        ' handler enables them again only when Telemetry is "MPX" and HSS is 0.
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

        '----------------------------------------------------------------------------------------------------------------'
        PictureBox4.Enabled = False
        ' The LOGmode handler shows Label85 and enables PictureBox4 again only when it restores an
        ' orange AdapterNeeded state that it saved earlier.
        PictureBox4.Visible = False
        Label85.Visible = False
        MPXubat.Enabled = False
        MPXimot.Enabled = False
        MPXrpmu.Enabled = False
        MPXtpa.Enabled = False
        MPXcapa.Enabled = False
        MPXubec.Enabled = False
        MPXibec.Enabled = False
        MPXTHR.Enabled = False
        MPXPWM.Enabled = False
        MPXrpmM.Enabled = False
        MPXerpm.Enabled = False
        MPXt1.Enabled = False
        MPXt2.Enabled = False
        MPXt3.Enabled = False
        MPXt4.Enabled = False
        MPXt5.Enabled = False

        ' rpmPoles is the last link in a chain: the LOGmode handler enables it only after rpmBL is
        ' checked, and rpmBL only after rpmMot is checked.
        rpmPoles.Text = "6"

        rpmMot.Enabled = False
        rpmBL.Enabled = False
        rpmPoles.Enabled = False


        '----------------------------------------------------------------------------------------------------------------'
        ' JLCCII Desktop adoption, general '
        SWversion.Text = SWver
        ' These gear and ratio inputs start locked. The LOGmode handler enables them for log modes
        ' 0, 1 and 8.
        Pinion.Enabled = False
        Maingear.Enabled = False
        HZR01.Enabled = False
        HZR001.Enabled = False

        ' The NumericUpDown values are Decimal, and CInt rounds them to the nearest integer, with
        ' halves going to the even value. For example, 12.5 becomes 12 and 13.5 becomes 14.
        tpinion = CInt(Pinion.Value)
        tgear = CInt(Maingear.Value)
        hzr01val = CInt(HZR01.Value)
        hzr001val = CInt(HZR001.Value)

        ' showline is called only after the four gear values above have been stored.
        showline()

        UbecDip.Checked = False

        '------- disable the HV.BEC->ExtTemp1 and SensorSet1,2,3,4,5 'ExtTemp' textboxes ------------------------------------'
        ExtTemp1.Enabled = False
        Voltage0.Enabled = False
        Voltage00.Enabled = False
        ExtTemp2.Enabled = False
        ExtTemp3.Enabled = False
        ExtTemp4.Enabled = False
        ExtTemp5.Enabled = False

        '-------------------------- Hardware Ports originaly used in JLog2  "COM.JLC2" -----------------------------------'
        K43text.Text = "Masse / Ground"
        K42text.Text = "ungenutzt / not in use"
        K41text.Text = "ungenutzt / not in use"
        COMtext.Text = "ungenutzt / not in use"

        ' extRPMaffecting starts unchecked and locked. The LOGmode handler enables it only when
        ' rpmSENSOR.Value is greater than 0.
        extRPMaffecting.Checked = False
        extRPMaffecting.Enabled = False
        ' A light gray background is the neutral state for these indicator fields.
        Alarmsused.BackColor = Color.LightGray
        tempsensorsused.BackColor = Color.LightGray
        rpmsensorused.BackColor = Color.LightGray
        subdevused.BackColor = Color.LightGray
        COMused.BackColor = Color.LightGray


        Label23.Visible = False
        Label24.Visible = False
        Label25.Visible = False
        Label26.Visible = False
        mAhPreWarnButton.Visible = False
        Label27.Visible = False
        Label28.Visible = False
        Label29.Visible = False
        Label30.Visible = False
        Label34.Visible = False
        Label35.Visible = False
        Label200.Visible = False
        Label36.Visible = False
        Label37.Visible = False
        Label38.Visible = False
        Label39.Visible = False
        Label40.Visible = False
        Label41.Visible = False
        Label42.Visible = False
        Label43.Visible = False
        Label44.Visible = False
        Label45.Visible = False
        PictureBox3.Visible = False
        PictureBox10.Visible = False

        ClearAlarms.Visible = False
        Label54.Visible = False
        CapaLimit.Visible = False
        VolLimit0.Visible = False
        VolLimit1.Visible = False
        tempPAlimit.Visible = False
        UbecDip.Visible = False
        ClearAlarms.Visible = False

        ExtTemp1.Visible = False
        ExtTemp2.Visible = False
        ExtTemp3.Visible = False
        ExtTemp4.Visible = False
        ExtTemp5.Visible = False

        ET1gt.Visible = False
        ET1lt.Visible = False
        ExtTemp2.Visible = False
        ET2gt.Visible = False
        ET2lt.Visible = False
        ExtTemp3.Visible = False
        ET3gt.Visible = False
        ET3lt.Visible = False
        ExtTemp4.Visible = False
        ET4gt.Visible = False
        ET4lt.Visible = False
        ExtTemp5.Visible = False
        ET5gt.Visible = False
        ET5lt.Visible = False
        PictureBox2.Visible = False
        PictureBox11.Visible = False
        Label99.Visible = False
        Label115.Visible = False
        Label120.Visible = False
        Label121.Visible = False
        Label100.Visible = False
        Panel10.Visible = False
        Panel11.Visible = False
        Label50.Visible = False
        Label51.Visible = False
        Label52.Visible = False
        Label53.Visible = False

        OptPortLabel.Visible = False
        K43text.Visible = False
        K42text.Visible = False
        K41text.Visible = False
        COMtext.Visible = False
        Label59.Visible = False
        AdapterNeeded.Visible = False
        PictureBox6.Visible = False

        JLog1Tx.Visible = False

        ' The handler sets this text while the label is hidden, and LOGmode_SelectedIndexChanged
        ' overwrites it on every run that passes the selb4 guard.
        JLog1Tx.Text = "Live stream output 9600Bd"
        Label55.Visible = False

        '--------------------------------------------------------------------------------'
        Label47.Visible = False
        Label21.Visible = False
        Label74.Visible = False
        Alarmsused.Visible = False
        AlarmLines.Visible = False
        Alinetype.Visible = False
        subdevused.Visible = False
        SubDevices.Visible = False
        FTDIbaudrate.Visible = False

        Label46.Visible = False
        Label48.Visible = False
        Panel16.Visible = False
        Panel17.Visible = False
        Panel12.Visible = False
        Panel13.Visible = False
        Label72.Visible = False
        Label41.Visible = False
        Label62.Visible = False
        Label57.Visible = False
        Label40.Visible = False
        rpmsensorused.Visible = False
        rpmSENSOR.Visible = False
        rpmMot.Visible = False
        rpmBL.Visible = False
        rpmPoles.Visible = False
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
        Label89.Visible = False
        Label49.Visible = False
        Label61.Visible = False
        Label57.Visible = False
        Label58.Visible = False
        tempsensorsused.Visible = False
        ExtTempSensors.Visible = False
        COMused.Visible = False
        Telemetry.Visible = False
        PictureBox7.Visible = False
        extRPMaffecting.Visible = False
        Label60.Visible = False
        Label22.Visible = False

        ' JLC LOGO '
        Label83.Visible = True
        ' JLog Picture Box '
        Label32.Visible = True
        ' JLC windows caption Label '
        Label86.Visible = True

        ' reset window position to left upper edge '
        Me.Top = 0
        Me.Left = 0

        Label97.Visible = False

        '-----------------------------------------'
        ' DESKTOP INTERFACE EXTENSION TO WEB-PAGE '
        '------------------------------------------------------------------------------'

        Label102.Visible = False
        Label107.Visible = False
        Label108.Visible = False
        Label109.Visible = False
        Label110.Visible = False
        Label111.Visible = False
        Label103.Visible = False
        Label104.Visible = False
        Label105.Visible = False

        ' All embedded browser panes start hidden, so the desktop opens showing only the
        ' configuration view.
        WebBrowser1.Visible = False
        WebBrowser2.Visible = False
        WebBrowser22.Visible = False
        WebBrowser3.Visible = False
        WebBrowser4.Visible = False
        WebBrowser5.Visible = False
        WebBrowser6.Visible = False
        WebBrowser7.Visible = False
        WebBrowser8.Visible = False

        ' jlogselector is hidden, but its Text still matters. The LOGmode handler reads it to
        ' decide how the Telemetry selectors are enabled and what JLog1Tx shows.
        jlogselector.Visible = False

        ExtTempSensors_reduced.Text = "none"
        Telemetry_reduced.Text = "Unidisplay"
        Telemetry_reduced2.Text = "Unidisplay"

        Tselect.Text = "JLog2"

        Pitotlabel1.Visible = False
        Pitotlabel2.Visible = False
        Pitotlabel3.Visible = False
        PitotBridge.Visible = False
        PitotRange.Visible = False
        ' The pitot options start with PitotRange selected and PitotBridge cleared, even though
        ' both are hidden.
        PitotBridge.Checked = False
        PitotRange.Checked = True

        PitotlabelRa.Visible = False
        PitotlabelRb.Visible = False
        PitotSpeed.Visible = False


        telemetry_JTX.Visible = False
        BaudrateShow.Visible = False
        Label10.Visible = False


        ' The HoTT and SBUS buttons are made invisible, grayed and disabled all at once.
        HoTTbutton.Visible = False
        HoTTbutton.BackColor = Color.LightGray
        HoTTbutton.Enabled = False
        SBUSbutton.Visible = False
        SBUSbutton.BackColor = Color.LightGray
        SBUSbutton.Enabled = False
        telemetryHoTT.Text = "-"
        telemetryHoTT.Visible = False
        Telemetry_reduced2.Visible = False
        Telemetry_reduced3.Visible = False
        Label84.Visible = False
        HVBEC.Visible = False
        HVBEClabel.Visible = False
        Expert1.Visible = False
        Standard1.Visible = False
        Expert2.Visible = False
        Standard2.Visible = False
        BaudrateCorr.Visible = False
        Label96.Visible = False
        ' This is a placeholder text shown until a JLog2 variant is chosen.
        JLog2select.Text = "none selected"
        ImotCal.Visible = False
        Label87.Visible = False
        Label88.Visible = False

        ' Every telemetry selector is reset to "-". In the LOGmode handler, "-" counts like "OF
        ' livestream" when it decides whether FTDIbaudrate may be enabled in mode 1.
        Telemetry.Text = "-"
        Telemetry_reduced.Text = "-"
        telemetry_JTX.Text = "-"
        telemetryHoTT.Text = "-"
        Telemetry_reduced2.Text = "-"
        Telemetry_reduced3.Text = "-"
        telemetry_JR.Text = "-"
        telemetry_FR.Text = "-"
        telemetry_FR_CC.Text = "-"
        SBUSregister.Visible = False
        LabelSBUSregister.Visible = False

        JETIEXconf.Visible = False
        Labeljetiexconf.Visible = False
        JETIexTextBox.Visible = False

        VoltageBox.Visible = False
        Label84.Visible = False
        UDwiring.Visible = False
        HPW.Visible = False
        Label2.Visible = False
        LOGmode.Visible = False
        Label5.Visible = False
        Standard1.Visible = False
        Label83.Visible = False
        Label22.Visible = False


        ' The ratio is entered numerically by default. The gear-based panel and its selector
        ' buttons stay hidden.
        gearbutton.Visible = False
        ratiobutton.Visible = False
        RatioByGear.Visible = False
        RatioNumerical.Visible = True
        K43text.Visible = False
        Label50.Visible = False
        DB2.Visible = False
        DB2Button.Visible = False
        DB2label.Visible = False

        CVSproperties.Visible = False

        Kport.Visible = False
        Kbutton.Visible = False
        KportLabel.Visible = False
        ' "-" marks DB2 and Kport as not configured.
        DB2.Text = "-"
        Kport.Text = "-"

        iFULLbutton.Visible = False
        FULLbutton.Visible = False
        LObutton.Visible = False
        GWbutton.Visible = False

        ' This sets the default CC filter choice, although the combo itself is hidden.
        CCfilterComboBox.Text = "CCLL Filter 2"
        CCfilterComboBox.Visible = False
        CCfilterLabel.Visible = False

        Label35.Visible = False
        Label34.Visible = False

        ExtTemp1.Visible = False

        ET1gt.Visible = False
        ET1lt.Visible = False

        RatioByGear.Visible = False
        RatioNumerical.Visible = True
        ' ratiobutton starts disabled and unchecked. The LOGmode handler enables it again for
        ' modes 0, 1 and 8.
        ratiobutton.Enabled = False
        ratiobutton.Checked = False
        Label113.Visible = False
        ' readCT is reset to False at every load.
        readCT = False

    End Sub

    ''' <summary>
    ''' Converts the Baudrate selection into the shared baud value. "JIVE" gives 9600 and "CMT"
    ''' gives 38400. Any other non-empty text is parsed as a number, so "19200" gives 19200. Empty
    ''' text leaves baud unchanged, but jbchandler and showline still run.
    ''' </summary>
    Private Sub Baudrate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Baudrate.SelectedIndexChanged
        ' When selb4 returns True, the handler leaves at once: baud is not changed and jbchandler
        ' and showline do not run.
        Dim sblock = selb4()
        If sblock = True Then
            Exit Sub
        End If
        Dim str As String = Baudrate.Text
        If str <> "" Then
            If str = "JIVE" Then
                baud = 9600

            ElseIf str = "CMT" Then
                baud = 38400
                ' The final value after these three assignments is "(2) SER", which the LOGmode
                ' handler maps to lmode = 2. Assigning Text to a ComboBox that selects a different
                ' item can raise LOGmode_SelectedIndexChanged for each change.
                LOGmode.Text = "(2) SER"
                LOGmode.Text = "(0) OF/LV"
                LOGmode.Text = "(2) SER"

            Else
                ' CInt throws InvalidCastException for text that is not numeric, so any item in
                ' Baudrate other than "JIVE" and "CMT" must be a number.
                baud = CInt(str)
            End If

        End If

        ' baud is assigned before jbchandler and showline run, so both see the new value.
        jbchandler()
        showline()

    End Sub

    ''' <summary>
    ''' Maps the SYSmode text to smode: "NEWLOG" gives 0 and "SEQLOG" gives 1. Any other text leaves
    ''' smode unchanged.
    ''' </summary>
    Private Sub SYSmode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SYSmode.SelectedIndexChanged
        Dim sblock = selb4()
        If sblock = True Then
            Exit Sub
        End If
        Dim str As String = SYSmode.Text
        If str = "NEWLOG" Then
            smode = 0
        End If

        If str = "SEQLOG" Then
            ' The warning has only an OK button, so smode becomes 1 whatever the user does with
            ' it.
            MsgBox("SEQLOG-Mode:" & vbLf & "Sind Sie sicher?!" & vbLf & "Are you sure?!")
            smode = 1
        End If
        ' prevmodestring records the selected text even when it matched neither mode.
        prevmodestring = str

        showline()

    End Sub

    ''' <summary>
    ''' Maps the LOGmode text to lmode: "(0) OF/LV" gives 0, "(1) CSV" gives 1, "(2) SER" gives 2
    ''' and "(8) JLV" gives 8. Text that matches none of these leaves lmode at its previous value,
    ''' and the enable blocks below then act on that old value. Mode 2 locks the configuration.
    ''' Modes 0, 1 and 8 unlock it and restore saved colours, and modes 0 and 8 then tighten a few
    ''' controls again.
    ''' </summary>
    Private Sub LOGmode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LOGmode.SelectedIndexChanged
        Dim sblock = selb4()
        If sblock = True Then
            Exit Sub
        End If
        Dim str As String = LOGmode.Text
        If str = "(0) OF/LV" Then
            lmode = 0
        End If

        If str = "(1) CSV" Then
            lmode = 1
        End If
        If str = "(2) SER" Then

            '----------------------------------------------------------------------------------------------------------------'
            ' before unloading we need to save alarm states and subdevice 2,3,4,5 statusses to preset them '
            '  after reloading in the case of returning from mode (2) SER to (0) OF/LV or (8) JLV             '
            '----------------------------------------------------------------------------------------------------------------'

            Alinetype.Enabled = False

            lmode = 2

            ' The alarm line count is reset to 0 before AlarmLines is disabled, so SER mode never
            ' keeps a stale alarm count.
            AlarmLines.Value = 0
            '----------------------------------------------------------------------------------------------------------------'
            PictureBox4.Enabled = False
            PictureBox4.Visible = False
            Label85.Visible = False
            K41text.Enabled = False
            K42text.Enabled = False
            K43text.Enabled = False
            COMtext.Enabled = False
            Poles.Enabled = False
            PoleDis.Enabled = False

            Pinion.Enabled = False
            Maingear.Enabled = False
            HZR01.Enabled = False
            HZR001.Enabled = False

            R01.Enabled = False
            R001.Enabled = False
            gearbutton.Enabled = False
            R1.Enabled = False
            R01.Enabled = False
            R001.Enabled = False
            ratiobutton.Enabled = False
            HPW.Enabled = False
            LogStop.Enabled = False

            extRPMaffecting.Enabled = False
            CapaLimit.Enabled = False
            VolLimit0.Enabled = False
            VolLimit1.Enabled = False
            tempPAlimit.Enabled = False
            UbecDip.Enabled = False
            ExtTemp1.Enabled = False
            Voltage0.Enabled = False
            Voltage00.Enabled = False
            ET1gt.Enabled = False
            ET1lt.Enabled = False
            ExtTemp2.Enabled = False
            ET2gt.Enabled = False
            ET2lt.Enabled = False
            ExtTemp3.Enabled = False
            ET3gt.Enabled = False
            ET3lt.Enabled = False
            ExtTemp4.Enabled = False
            ET4gt.Enabled = False
            ET4lt.Enabled = False
            ExtTemp5.Enabled = False
            ET5gt.Enabled = False
            ET5lt.Enabled = False

            ' BackColor.Name is "Red" only for a colour set from the named Color.Red. A colour
            ' built from ARGB numbers has a hex name and is stored as not red. The CACsaved flag
            ' makes this save happen once per stay in SER mode, so selecting SER again does not
            ' overwrite the first saved state.
            If ClearAlarms.BackColor.Name = "Red" And CACsaved = False Then
                CAcolorRed = True
                CACsaved = True
            ElseIf ClearAlarms.BackColor.Name <> "Red" And CACsaved = False Then
                CAcolorRed = False
                CACsaved = True
            End If

            ' Only Enabled changes here. The red background, if present, stays visible while the
            ' button is locked.
            ClearAlarms.Enabled = False


            AlarmLines.Enabled = False
            SubDevices.Enabled = False
            ExtTempSensors.Enabled = False
            ExtTempSensors_reduced.Enabled = False

            Telemetry.Enabled = False
            Telemetry_reduced.Enabled = False
            Telemetry_reduced2.Enabled = False
            ' Hier stehen wir als vormalig Telemetry_reduced3 enabled verändert '
            ' wir wollen das er in Mode 2 set upm bypass bleibt               '
            FTDIbaudrate.Enabled = False


            rpmSENSOR.Enabled = False
            rpmMot.Enabled = False
            rpmBL.Enabled = False
            rpmPoles.Enabled = False


            ' The colour must be saved before the next step turns AdapterNeeded gray. Otherwise
            ' the saved state would always read as not orange, and the orange warning could never
            ' be restored.
            If AdapterNeeded.BackColor.Name = "Orange" And ANCsaved = False Then
                ANcolorOrange = True
                ANCsaved = True
            ElseIf AdapterNeeded.BackColor.Name <> "Orange" And ANCsaved = False Then
                ANcolorOrange = False
                ANCsaved = True
            End If

            AdapterNeeded.BackColor = Color.LightGray

            ' This is the same save-once pattern as above, done before warning19k2 is grayed and
            ' hidden so that its yellow state survives SER mode.
            If warning19k2.BackColor.Name = "Yellow" And w19k2csaved = False Then
                w19k2yellow = True
                w19k2csaved = True
            ElseIf warning19k2.BackColor.Name <> "Yellow" And w19k2csaved = False Then
                w19k2yellow = False
                w19k2csaved = True
            End If
            warning19k2.BackColor = Color.LightGray
            warning19k2.Visible = False

            MPXubat.Enabled = False
            MPXimot.Enabled = False
            MPXrpmu.Enabled = False
            MPXtpa.Enabled = False
            MPXcapa.Enabled = False
            MPXubec.Enabled = False
            MPXibec.Enabled = False
            MPXTHR.Enabled = False
            MPXPWM.Enabled = False
            MPXrpmM.Enabled = False
            MPXerpm.Enabled = False
            MPXt1.Enabled = False
            MPXt2.Enabled = False
            MPXt3.Enabled = False
            MPXt4.Enabled = False
            MPXt5.Enabled = False

        End If
        If str = "(8) JLV" Then
            lmode = 8
        End If


        ' This block also runs when the selected text matched no mode but lmode still holds 0, 1
        ' or 8 from an earlier selection.
        If (lmode = 0 Or lmode = 1 Or lmode = 8) Then
            '----------------------------------------------------------------------------------------------------------------'
            K41text.Enabled = True
            K42text.Enabled = True
            K43text.Enabled = True
            COMtext.Enabled = True
            Poles.Enabled = True
            PoleDis.Enabled = True

            Pinion.Enabled = True
            Maingear.Enabled = True
            HZR01.Enabled = True
            HZR001.Enabled = True

            R01.Enabled = True
            R001.Enabled = True
            gearbutton.Enabled = True
            R1.Enabled = True
            R01.Enabled = True
            R001.Enabled = True
            ratiobutton.Enabled = True
            HPW.Enabled = True
            LogStop.Enabled = True

            '----------------------------------------------------------------------------------------------------------------'
            CapaLimit.Enabled = True
            VolLimit0.Enabled = True
            VolLimit1.Enabled = True
            tempPAlimit.Enabled = True
            UbecDip.Enabled = True

            ' Only a saved red is painted back. Clearing CACsaved lets the next switch to SER save
            ' the state afresh. If SER was never entered, CACsaved is False and the colour is left
            ' alone.
            If CACsaved = True And CAcolorRed = True Then
                ClearAlarms.BackColor = Color.Red
                CACsaved = False
            ElseIf CACsaved = True And CAcolorRed = False Then
                CACsaved = False
            End If

            ClearAlarms.Enabled = True

            ' Orange brings back the adapter warning with Label85 and PictureBox4 enabled.
            ' Non-orange keeps the picture and label hidden. Both branches clear ANCsaved so the
            ' next SER entry saves again.
            If ANCsaved = True And ANcolorOrange = True Then
                AdapterNeeded.BackColor = Color.Orange
                AdapterNeeded.Enabled = True
                PictureBox4.Enabled = True
                Label85.Visible = True
                ANCsaved = False
            ElseIf ANCsaved = True And ANcolorOrange = False Then
                AdapterNeeded.BackColor = Color.LightGray
                PictureBox4.Enabled = False
                PictureBox4.Visible = False
                Label85.Visible = False
                ANCsaved = False
            End If

            AlarmLines.Enabled = True
            SubDevices.Enabled = True

            ' This restores warning19k2 to yellow and visible, or to gray and hidden, according to
            ' what was saved when SER was entered.
            If w19k2csaved = True And w19k2yellow = True Then
                warning19k2.BackColor = Color.Yellow
                warning19k2.Visible = True
                w19k2csaved = False
            ElseIf w19k2csaved = True And w19k2yellow = False Then
                warning19k2.BackColor = Color.LightGray
                warning19k2.Visible = False
                w19k2csaved = False
            End If

            '----------------------------------------------------------------------------------------------------------------'
            ExtTempSensors.Enabled = True
            ExtTempSensors_reduced.Enabled = True

            ' ExtTemp1 and its voltage and limit fields are enabled for analog sensors or for the
            ' listed CT values. This block only enables them, it never disables them.
            If ExtTempSensors.Text = "analog" Or CT = 1 Or CT = 23 Or CT = 16 Or CT = 6 Or CT = 8 Or CT = 180 Or CT = 101 Or CT = 210 Or CT = 211 Or CT = 212 Or CT = 214 Then
                ExtTemp1.Enabled = True
                Voltage0.Enabled = True
                Voltage00.Enabled = True
                ET1gt.Enabled = True
                ET1lt.Enabled = True
            End If

            '----------------------------------------------------------------------------------------------------------------'
            '-------- Modifizierung der Zuordnung der externen Temperaturen in der CMT-Konfiguration -----------------------'
            '-- Change of the mapping of Ext.Temps. if an analog temp is replaced by a HV.BEC temp - is set only in the   '
            '---- CMT (Custom Made Telemetry) mode, the standard mode is to keep it consistently with the LSG adapter  ----'
            '----------------------------------------------------------------------------------------------------------------'
            If CT = 210 Or CT = 211 Or CT = 212 Or CT = 213 Or CT = 214 Then
                Label35.Visible = False
                L35disabled = True
                Label200.Visible = True
                If CT = 213 Or CT = 214 Then
                    If CMextTnotice = False Then
                        MsgBox("Geänderte Zuordnung externer Temperaturen / Changed mapping of external temperatures :" & vbLf & vbCr & "[ExtTemp1-->HV²BECtemp], ExtTemp2-->ExtTemp1, ExtTemp3-->ExtTemp2, ExtTemp4-->ExtTemp3, ExtTemp5-->ExtTemp4")
                        CMextTnotice = True
                    Else
                        CMextTnotice = False
                    End If
                Else
                    CMextTnotice = False
                End If
            Else
                Label200.Visible = False
                If L35disabled = True Then
                    Label35.Visible = True
                    L35disabled = False
                End If
            End If
            ' Either temperature selector set to "digital" enables sensors 3 to 5. Nothing here
            ' disables them for other values.
            If ExtTempSensors.Text = "digital" Or ExtTempSensors_reduced.Text = "digital" Then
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

            '----------------------------------------------------------------------------------------------------------------'
            'The "SPECIAL: JLog2 3.2.2G", "SPECIAL: JLog2 3.2.2VG", "SPEZIAL: JLog2 3.2.2BIDG" firmwares are using a speciell 
            ' reduced telemetry mode only for power, rpm and temps fixed to "Unidisplay" telemetry.
            ' We therefore have to disable the second and third Telemetry option. "
            If jlogselector.Text = "SPECIAL: JLog2 3.2.2G GPS" Or jlogselector.Text = "SPECIAL: JLog2 3.2.2VG V4T0 GPS" Or jlogselector.Text = "SPECIAL: JLog2 3.2.2BIDG +GPS" Or jlogselector.Text = "SPECIAL: JLog2 3.2.2S GPS" Or jlogselector.Text = "SPECIAL: JLog2 3.2.2VS V4T0 GPS" Or jlogselector.Text = "SPECIAL: JLog2 3.2.2BIDS +GPS" Or jlogselector.Text = "SPECIAL: JLog2 3.2.2GT" Or jlogselector.Text = "SPECIAL: JLog2 3.2.2HSSG2 +GPS" Then
                ' Telemetry_reduced2 is disabled in both branches, so this condition only decides
                ' the state of Telemetry and Telemetry_reduced.
                Telemetry.Enabled = False
                Telemetry_reduced.Enabled = False
                Telemetry_reduced2.Enabled = False
            Else
                Telemetry.Enabled = True
                Telemetry_reduced.Enabled = True
                Telemetry_reduced2.Enabled = False
            End If


            '----------------------------------------------------------------------------------------------------------------'
            rpmSENSOR.Enabled = True
            ' The rpm options form a chain: extRPMaffecting and rpmMot need rpmSENSOR above 0,
            ' rpmBL needs rpmMot checked, and rpmPoles needs rpmBL checked. A failed condition
            ' does not disable anything, so those controls keep whatever state they had before,
            ' such as disabled from load or from SER mode.
            If rpmSENSOR.Value > 0 Then
                extRPMaffecting.Enabled = True
                rpmMot.Enabled = True
            End If

            If rpmMot.Checked Then
                rpmBL.Enabled = True
            End If
            If rpmBL.Checked Then
                rpmPoles.Enabled = True
            End If

            ' The MPX channel fields unlock only for MPX telemetry and only when HSS is 0.
            If Telemetry.Text = "MPX" And HSS = 0 Then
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
            End If


            ' FTDIbaudrate is enabled only while Telemetry is "OF livestream" or "-". Any other
            ' telemetry choice locks it.
            If Telemetry.Text <> "OF livestream" And Telemetry.Text <> "-" Then
                FTDIbaudrate.Enabled = False
            Else
                FTDIbaudrate.Enabled = True
            End If

        End If

        ' This runs after the block above and narrows it for modes 0 and 8. With Telemetry "-",
        ' FTDIbaudrate ends disabled in mode 0 but stays enabled in mode 1. SubDevices, enabled
        ' above, ends disabled here, so of these three modes only mode 1 leaves it enabled.
        If (lmode = 0 Or lmode = 8) Then
            '----------------------------------------------------------------------------------------------------------------'
            If Telemetry.Text <> "OF livestream" Then
                FTDIbaudrate.Enabled = False
            End If
            SubDevices.Enabled = False
        End If

        If (lmode = 0 Or lmode = 8) Then
            ' In mode 2, Alinetype keeps the disabled state set in the SER branch, because this
            ' check is reached only for modes 0 and 8.
            If AlarmLines.Enabled Then
                Alinetype.Enabled = True
            End If
        End If

        ' The JLog1 live-stream description appears only for the JLog1 selector entry outside SER
        ' mode. Every other case shows "unused".
        If jlogselector.Text = "JLog1 2.4 ... 2.6[.n]" And lmode <> 2 Then
            JLog1Tx.Text = "live stream output 9600 baud (FTDI)"
        Else
            JLog1Tx.Text = "unused"
        End If

        ' showline runs last, after lmode and every enable, colour and text change above are in
        ' place.
        showline()

    End Sub

End Class
