' Reconfigures the configuration form whenever a JLog2 firmware variant is picked in JLog2select.
' Each entry maps to a numeric code CT, plus pCT for the MEZON entries that share a CT with a JIVE
' entry. The handler first resets the telemetry, alarm, sensor and sub-device controls to
' defaults. It then sets CT, pCT, COMuse and the description from the selected text. Finally it
' shows or hides control groups by CT range, then calls ProcessHardwareConfig, showline and
' Handle_ClearAlarms. CT = 99 stands for "nothing selected" throughout. readCT decides whether the
' handler may overwrite CT itself or must keep a CT value set elsewhere.
Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    Private Sub JLog2select_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JLog2select.SelectedIndexChanged
        ' The self-reset only runs when CT is not being read in from elsewhere (readCT False) and
        ' a real variant was already active (CT not 99).
        If readCT = False Then
            ' Both the "none selected" entry and the dashed separator are excluded, so choosing
            ' them never triggers the self-reset.
            If CT <> 99 And JLog2select.Text <> "none selected" And JLog2select.Text <> "--------------------" Then
                savedJLog2 = JLog2select.Text
                ' Setting Text to a list entry changes the selection and re-enters this handler.
                ' The nested call for "none selected" leaves CT at 99. The following assignment
                ' back to the saved text then runs a full pass with CT = 99, so the guard above is
                ' false and the recursion stops after these two nested calls.
                helpbox.Text = "Self-Reset to ""none selected""!"
                JLog2select.Text = "none selected"
                JLog2select.Text = savedJLog2
            End If
        End If
        ' Every telemetry combo and COMuse start from "-". The Select below then fills in only the
        ' combo that belongs to the chosen variant, so no stale protocol from the previous
        ' selection survives.
        COMsetever = "-"
        COMuse = COMsetever
        Telemetry.Text = COMsetever
        Telemetry_reduced.Text = COMsetever
        telemetry_JTX.Text = COMsetever
        telemetryHoTT.Text = COMsetever
        Telemetry_reduced2.Text = COMsetever
        SBUSregister.Visible = False
        LabelSBUSregister.Visible = False
        JETIEXconf.Visible = False
        Labeljetiexconf.Visible = False
        PictureBox5.Visible = False
        PictureBox12.Visible = False
        PictureBox13.Visible = False
        PictureBox14.Visible = False
        PictureBox15.Visible = False
        PictureBox22.Visible = False
        PictureBox24.Visible = False
        PictureBox18.Visible = False
        PictureBox20.Visible = False
        Label101.Visible = False
        PictureBox25.Visible = False
        PictureBox26.Visible = False
        PictureBox27.Visible = False
        PictureBox28.Visible = False
        PictureBox29.Visible = False
        BaseLog.Visible = False
        Label93.Visible = False
        ' Voltage0 and Voltage00 are put back to fixed starting values and hidden before any
        ' variant-specific setup runs.
        Voltage0.Value = 2
        Voltage00.Value = 25
        Voltage0.Visible = False
        Voltage00.Visible = False
        Label91.Visible = False
        Label92.Visible = False
        Label86.Visible = False
        Label32.Visible = False
        ' When readCT is True, CT keeps the value supplied from elsewhere. If the text then
        ' matches no Case, that value stays in effect. Otherwise, text that matches no Case leaves
        ' CT at 99.
        If readCT = False Then
            CT = 99
        End If
        busmaster.Visible = False
        Sniffer.Visible = False
        Telemetry.Visible = False
        Telemetry_reduced.Visible = False
        ExtTempSensors.Visible = False
        ExtTempSensors_reduced.Visible = False
        tempsensorsused.Visible = False
        HSS = False
        HVBECoff()
        ' InitialHeight is 0 until some other code records it, so the form height is restored only
        ' once a height has been stored.
        If InitialHeight <> 0 Then
            Me.Height = InitialHeight
        End If
        Sdescriptor.Visible = True
        subdevused.BackColor = Color.LightGray
        ' IMC is cleared and then set to True a few lines below. The net state after this block is
        ' IMC True, BID False and HSS False.
        IMC = False
        BID = False
        HSS = False
        ImotCal.Visible = True
        Label87.Visible = True
        Label88.Visible = True
        IMC = True
        ' The defaults below are the baseline for every variant. The Select and the CT tests
        ' further down only override what differs.
        FTDIbaudrate.Text = "115200"
        FTDIbaudrate.Enabled = True
        Sniffer.Visible = False
        Telemetry.Enabled = True
        Telemetry_reduced.Enabled = True
        Telemetry_reduced2.Enabled = True
        Baudrate.Text = "JIVE"
        Baudrate.Enabled = True
        SYSmode.Enabled = True
        LOGmode.Text = "(0) OF/LV"
        LOGmode.Enabled = True
        outalarm = False
        alarmlin = False
        AlarmLines.Value = 0
        Alarmsused.BackColor = Color.LightGray
        AlarmLines.Enabled = True
        Alinetype.Text = "Morse"
        Alinetype.Enabled = True
        ExtTempSensors.Text = "none"
        ExtTempSensors.Enabled = True
        ExtTempSensors_reduced.Enabled = True
        rpmSENSOR.Value = 0
        rpmSENSOR.Enabled = True
        SubDevices.Enabled = False
        subdevused.BackColor = Color.LightGray
        BID = False
        UbecDip.Checked = False
        UbecDip.Enabled = True
        ubecdipflag = False
        ClearAlarms.Enabled = True
        Label86.Visible = True
        pitotmsg = False
        ' pCT defaults to 0 and becomes non-zero only for the MEZON entries. This separates them
        ' from the JIVE 2.6 entries that share the same CT (111 to 116 and 118).
        pCT = 0
        ' Matching is on the exact item text, including the leading spaces that indent some list
        ' entries. Changing the spacing of a list item without changing its Case makes it fall
        ' through with no CT assigned.
        Select Case JLog2select.Text
            Case "--------------------"
                ' Selecting the separator re-enters this handler via "none selected", so CT is 99
                ' again when this outer call continues below.
                JLog2select.Text = "none selected"
            Case "none selected"
                CT = 99
                Sdescriptor.Text = ""
                ImotCal.Visible = False
                Label87.Visible = False
                Label88.Visible = False
                IFmsgSent = False
            ' JLog2 4.0.0 entries map to CT 60 to 66 (JIVE), 71 to 76 (Castle Creations) and 81 to
            ' 82 (C200). The 2.5 base entries map to 110 and 90. These codes fall outside the
            ' protocol groups of the later Select on CT.
            Case "JLog2 4.0.0 JIVE *base*"
                Sdescriptor.Text = "R60: Kontronik JIVE with base telemetry: OpenFormat live stream, Unidisplay, JETI v1 and MPX telemetry"
                CT = 60
            Case "JLog2.5 JIVE *base*"
                Sdescriptor.Text = "R160: Kontronik JIVE with base telemetry: OpenFormat live stream, Unidisplay, JETI v1 and MPX telemetry"
                CT = 110
            Case "JLog2.5 KOSMIK *base*"
                Sdescriptor.Text = "R90: Kontronik KOSMIK with base telemetry: OpenFormat live stream, Unidisplay, JETI v1 and MPX telemetry"
                CT = 90
            Case "JLog2 4.0.0 JIVE JETI-EX /pw"
                Sdescriptor.Text = "R61: Kontronik JIVE with JETI EX telemetry.  Also supported: OpenFormat live stream"
                Telemetry.Text = "JETI EX"
                COMuse = "JETI EX"
                CT = 61
            Case "JLog2.6 JIVE JETI-EX /pw"
                Sdescriptor.Text = "R111: Kontronik JIVE with JETI EX telemetry"
                Telemetry.Text = "JETI EX"
                COMuse = "JETI EX"
                CT = 111
            ' Example: "    JLog2.6 MEZON JETI-EX /pw" gives CT = 111, the same as JIVE JETI-EX,
            ' and pCT = 31. Later code that needs to tell the two apart must check pCT.
            Case "    JLog2.6 MEZON JETI-EX /pw"
                Sdescriptor.Text = "R31: JETI MEZON with JETI EX telemetry"
                Telemetry.Text = "JETI EX"
                COMuse = "JETI EX"
                CT = 111
                pCT = 31
            ' The 2.6 KOSMIK/JIVE Pro entries use CT 41 to 48 and the Graupner/SJ entries use CT
            ' 51 to 58. The tens digit selects the Kport text near the end, and the units digit
            ' gives the protocol: 1 JETI EX, 2 HoTTv4, 3 S.BUS2, 4 HiTec, 5 SPEKTRUM, 6 JR, 8
            ' FrSky.
            Case "  JLog2.6 KOSMIK/JIVE Pro JETI-EX /pw"
                Sdescriptor.Text = "R41: Kontronik KOSMIK or JIVE Pro with JETI EX telemetry"
                Telemetry.Text = "JETI EX"
                COMuse = "JETI EX"
                CT = 41
            Case "   JLog2.6 Graupner/SJ BLC+T JETI-EX /pw"
                Sdescriptor.Text = "R51: Graupner/SJ BLC+T with JETI EX telemetry"
                Telemetry.Text = "JETI EX"
                COMuse = "JETI EX"
                CT = 51
            Case "JLog2 4.0.0 JIVE HoTTv4"
                Sdescriptor.Text = "R62: Kontronik JIVE with HoTTv4 telemetry.  Also supported: OpenFormat live stream"
                Telemetry_reduced.Text = "HoTTv4"
                COMuse = "HoTTv4"
                CT = 62
            Case "JLog2.6 JIVE HoTTv4"
                Sdescriptor.Text = "R112: Kontronik JIVE with HoTTv4 telemetry"
                Telemetry_reduced.Text = "HoTTv4"
                COMuse = "HoTTv4"
                CT = 112
            Case "    JLog2.6 MEZON HoTTv4"
                Sdescriptor.Text = "R32: JETI MEZON with HoTTv4 telemetry"
                Telemetry_reduced.Text = "HoTTv4"
                COMuse = "HoTTv4"
                CT = 112
                pCT = 32
            Case "  JLog2.6 KOSMIK/JIVE Pro HoTTv4"
                Sdescriptor.Text = "R42: Kontronik KOSMIK or JIVE Pro with HoTTv4 telemetry"
                Telemetry_reduced.Text = "HoTTv4"
                COMuse = "HoTTv4"
                CT = 42
            Case "   JLog2.6 Graupner/SJ BLC+T HoTTv4"
                Sdescriptor.Text = "R52: Graupner/SJ BLC+T with HoTTv4 telemetry"
                Telemetry_reduced.Text = "HoTTv4"
                COMuse = "HoTTv4"
                CT = 52
            Case "JLog2 4.0.0 JIVE Futaba(S.BUS2)"
                Sdescriptor.Text = "R63: Kontronik JIVE with Futaba(S.BUS2) telemetry.  Also supported: OpenFormat live stream"
                telemetry_JTX.Text = "S.BUS2"
                COMuse = "S.BUS2"
                CT = 63
            Case "JLog2.6 JIVE Futaba(S.BUS2)"
                Sdescriptor.Text = "R113: Kontronik JIVE with Futaba(S.BUS2) telemetry"
                telemetry_JTX.Text = "S.BUS2"
                COMuse = "S.BUS2"
                CT = 113
            Case "    JLog2.6 MEZON Futaba(S.BUS2)"
                Sdescriptor.Text = "R33: JETI MEZON with Futaba(S.BUS2) telemetry"
                telemetry_JTX.Text = "S.BUS2"
                COMuse = "S.BUS2"
                CT = 113
                pCT = 33
            Case "  JLog2.6 KOSMIK/JIVE Pro Futaba(S.BUS2)"
                Sdescriptor.Text = "R43: Kontronik KOSMIK or JIVE Pro with Futaba(S.BUS2) telemetry"
                telemetry_JTX.Text = "S.BUS2"
                COMuse = "S.BUS2"
                CT = 43
            Case "   JLog2.6 Graupner/SJ BLC+T Futaba(S.BUS2)"
                Sdescriptor.Text = "R53: Graupner/SJ BLC+T with Futaba(S.BUS2) telemetry"
                telemetry_JTX.Text = "S.BUS2"
                COMuse = "S.BUS2"
                CT = 53
            Case "JLog2 4.0.0 JIVE HiTec"
                Sdescriptor.Text = "R64: Kontronik JIVE with HiTec telemetry.  (HiTec only!)"
                telemetryHoTT.Text = "HiTec"
                COMuse = "HiTec"
                CT = 64
            Case "JLog2.6 JIVE HiTec"
                Sdescriptor.Text = "R114: Kontronik JIVE with HiTec telemetry"
                telemetryHoTT.Text = "HiTec"
                COMuse = "HiTec"
                CT = 114
            Case "    JLog2.6 MEZON HiTec"
                Sdescriptor.Text = "R34: JETI MEZON with HiTec telemetry"
                telemetryHoTT.Text = "HiTec"
                COMuse = "HiTec"
                CT = 114
                pCT = 34
            Case "  JLog2.6 KOSMIK/JIVE Pro HiTec"
                Sdescriptor.Text = "R44: Kontronik KOSMIK or JIVE Prowith HiTec telemetry"
                telemetryHoTT.Text = "HiTec"
                COMuse = "HiTec"
                CT = 44
            Case "   JLog2.6 Graupner/SJ BLC+T HiTec"
                Sdescriptor.Text = "R54: Graupner/SJ BLC+T with HiTec telemetry"
                telemetryHoTT.Text = "HiTec"
                COMuse = "HiTec"
                CT = 54
            Case "JLog2 4.0.0 JIVE SPEKTRUM"
                Sdescriptor.Text = "R65: Kontronik JIVE with SPEKTRUM telemetry. Also supported: OpenFormat live stream, Unidisplay, JETI v1"
                ' The SPEKTRUM entries fill Telemetry_reduced3, except the Castle Creations ones
                ' (CT 75, 125), which use Telemetry_reduced2. This matches the visibility Select
                ' below, where 125 shows Telemetry_reduced2.
                Telemetry_reduced3.Text = "SPEKTRUM"
                COMuse = "SPEKTRUM"
                CT = 65
            Case "JLog2.6 JIVE SPEKTRUM,JETIv1,Unidisplay"
                Sdescriptor.Text = "R115: Kontronik JIVE with SPEKTRUM telemetry" & vbCrLf & _
                    "Also supported: Unidisplay, JETI v1, OpenFormat live stream"
                Telemetry_reduced3.Text = "SPEKTRUM"
                COMuse = "SPEKTRUM"
                CT = 115
            Case "    JLog2.6 MEZON SPEKTRUM,JETIv1,Unidisplay"
                Sdescriptor.Text = "R35: JETI MEZON with SPEKTRUM telemetry" & vbCrLf & _
                    "Also supported: Unidisplay, JETI v1, OpenFormat live stream"
                Telemetry_reduced3.Text = "SPEKTRUM"
                COMuse = "SPEKTRUM"
                CT = 115
                pCT = 35
            Case "  JLog2.6 KOSMIK/JIVE Pro SPEKTRUM,JETIv1,Unidisplay"
                Sdescriptor.Text = "R45: Kontronik KOSMIK or JIVE Pro with SPEKTRUM telemetry" & vbCrLf & _
                    "Also supported: Unidisplay, JETI v1, OpenFormat live stream"
                Telemetry_reduced3.Text = "SPEKTRUM"
                COMuse = "SPEKTRUM"
                CT = 45
            Case "   JLog2.6 Graupner/SJ BLC+T SPEKTRUM,JETIv1,Unidisplay"
                Sdescriptor.Text = "R55: Graupner/SJ BLC+T with SPEKTRUM telemetry" & vbCrLf & _
                    "Also supported: Unidisplay, JETI v1, OpenFormat live stream"
                Telemetry_reduced3.Text = "SPEKTRUM"
                COMuse = "SPEKTRUM"
                CT = 55
            Case "JLog2 4.0.0 JIVE JR,MPX,JETIv1,Unidisplay"
                Sdescriptor.Text = "R66: Kontronik JIVE with JR telemetry.  Also supported: OpenFormat live stream, Unidisplay, JETI v1 and MPX telemetry"
                telemetry_JR.Text = "JR"
                COMuse = "JR"
                CT = 66
            Case "JLog2.6 JIVE JR,MPX,Unidisplay"
                Sdescriptor.Text = "R116: Kontronik JIVE with JR telemetry" & vbCrLf & _
                    "Also supported: MPX telemetry, Unidisplay, OpenFormat live stream"
                telemetry_JR.Text = "JR"
                COMuse = "JR"
                CT = 116
            Case "    JLog2.6 MEZON JR,MPX,Unidisplay"
                Sdescriptor.Text = "R36: JETI MEZON with JR telemetry" & vbCrLf & _
                    "Also supported: MPX telemetry, Unidisplay, OpenFormat live stream"
                telemetry_JR.Text = "JR"
                COMuse = "JR"
                CT = 116
                pCT = 36
            Case "  JLog2.6 KOSMIK/JIVE Pro JR,MPX,Unidisplay"
                Sdescriptor.Text = "R46: Kontronik KOSMIK or JIVE Pro with JR telemetry" & vbCrLf & _
                    "Also supported: MPX telemetry, Unidisplay, OpenFormat live stream"
                telemetry_JR.Text = "JR"
                COMuse = "JR"
                CT = 46
            Case "   JLog2.6 Graupner/SJ BLC+T JR,MPX,Unidisplay"
                Sdescriptor.Text = "R56: Graupner/SJ BLC+T with JR telemetry" & vbCrLf & _
                    "Also supported: MPX telemetry, Unidisplay, OpenFormat live stream"
                telemetry_JR.Text = "JR"
                COMuse = "JR"
                CT = 56
            Case "JLog2.6 JIVE FrSky S.Port"
                Sdescriptor.Text = "R118: Kontronik JIVE with FrSky S.Port telemetry"
                telemetry_FR.Text = "FrSky S.Port"
                COMuse = "FrSky S.Port"
                CT = 118
            Case "    JLog2.6 MEZON FrSky S.Port"
                Sdescriptor.Text = "R38: JETI MEZON with FrSky S.Port telemetry"
                telemetry_FR.Text = "FrSky S.Port"
                COMuse = "FrSky S.Port"
                CT = 118
                pCT = 38
            Case "  JLog2.6 KOSMIK/JIVE Pro FrSky S.Port"
                Sdescriptor.Text = "R48: Kontronik KOSMIK or JIVE Pro with FrSky S.Port telemetry"
                telemetry_FR.Text = "FrSky S.Port"
                COMuse = "FrSky S.Port"
                CT = 48
            Case "   JLog2.6 Graupner/SJ BLC+T FrSky S.Port"
                Sdescriptor.Text = "R58: Graupner/SJ BLC+T with FrSky S.Port telemetry"
                telemetry_FR.Text = "FrSky S.Port"
                COMuse = "FrSky S.Port"
                CT = 58
            ' The 2.6 Castle Creations entries occupy CT 121 to 128. Several later checks treat
            ' the whole 120 to 129 range as Castle Creations.
            Case " JLog2.6 Castle Creations ICE/EDGE FrSky S.Port"
                Sdescriptor.Text = "R128: Castle Creations ICE or EDGE with FrSky S.Port"
                telemetry_FR_CC.Text = "FrSky S.Port"
                COMuse = "FrSky S.Port"
                CT = 128
            Case "JLog2 4.0.0 Castle Creations JETI-EX /pw"
                Sdescriptor.Text = "R71: Castle Creations ESC with JETI EX telemetry.  Also supported: OpenFormat live stream"
                Telemetry_CC.Text = "JETI EX"
                COMuse = "JETI EX"
                CT = 71
            Case " JLog2.6 Castle Creations ICE/EDGE JETI-EX /pw"
                Sdescriptor.Text = "R121: Castle Creations ICE or EDGE with JETI EX telemetry"
                Telemetry_CC.Text = "JETI EX"
                COMuse = "JETI EX"
                CT = 121
            Case "JLog2 4.0.0 Castle Creations HoTTv4"
                Sdescriptor.Text = "R72: Castle Creations ESC with HoTTv4 telemetry.  Also supported: OpenFormat live stream"
                Telemetry_reduced_CC.Text = "HoTTv4"
                COMuse = "HoTTv4"
                CT = 72
            Case " JLog2.6 Castle Creations ICE/EDGE HoTTv4"
                Sdescriptor.Text = "R122: Castle Creations ICE or EDGE with HoTTv4 telemetry"
                Telemetry_reduced_CC.Text = "HoTTv4"
                COMuse = "HoTTv4"
                CT = 122
            Case "JLog2 4.0.0 Castle Creations Futaba(S.BUS2)"
                Sdescriptor.Text = "R73: Castle Creations ESC with Futaba(S.BUS2) telemetry.  Also supported: OpenFormat live stream"
                telemetry_JTX_CC.Text = "S.BUS2"
                COMuse = "S.BUS2"
                CT = 73
            Case " JLog2.6 Castle Creations ICE/EDGE Futaba(S.BUS2)"
                Sdescriptor.Text = "R123: Castle Creations ICE or EDGE with Futaba(S.BUS2) telemetry"
                telemetry_JTX_CC.Text = "S.BUS2"
                COMuse = "S.BUS2"
                CT = 123
            Case "JLog2 4.0.0 Castle Creations HiTec"
                Sdescriptor.Text = "R74: Castle Creations ESC with HiTec telemetry.  (HiTec only!)"
                telemetryHoTT.Text = "HiTec"
                COMuse = "HiTec"
                CT = 74
            Case " JLog2.6 Castle Creations ICE/EDGE HiTec"
                Sdescriptor.Text = "R124: Castle Creations ICE or EDGE with HiTec telemetry"
                telemetryHoTT.Text = "HiTec"
                COMuse = "HiTec"
                CT = 124
            Case "JLog2 4.0.0 Castle Creations SPEKTRUM"
                Sdescriptor.Text = "R75: Castle Creations ESC with SPEKTRUM telemetry.  (SPEKTRUM only!)"
                Telemetry_reduced2.Text = "SPEKTRUM"
                COMuse = "SPEKTRUM"
                CT = 75
            Case " JLog2.6 Castle Creations ICE/EDGE SPEKTRUM"
                Sdescriptor.Text = "R125: Castle Creations ICE or EDGE with SPEKTRUM telemetry"
                Telemetry_reduced2.Text = "SPEKTRUM"
                COMuse = "SPEKTRUM"
                CT = 125
            Case "JLog2 4.0.0 Castle Creations JR,MPX,JETIv1,Unidisplay"
                Sdescriptor.Text = "R76: Castle Creations ESC with JR telemetry.  Also supported: OpenFormat live stream, Unidisplay, JETI v1 and MPX telemetry"
                telemetry_JR_CC.Text = "JR"
                COMuse = "JR"
                CT = 76
            Case " JLog2.6 Castle Creations ICE/EDGE JR,MPX,Unidisplay"
                Sdescriptor.Text = "R126: Castle Creations ICE or EDGE with JR telemetry" & vbCrLf & _
                    "Also supported: MPX telemetry, Unidisplay, OpenFormat live stream"
                telemetry_JR_CC.Text = "JR"
                COMuse = "JR"
                CT = 126
            Case "JLog2 4.0.0 C200 current sensor HoTTv4"
                Sdescriptor.Text = "R81: Current sensor C200 with HoTTv4 telemetry.  Also supported: OpenFormat live stream, Unidisplay, JETI v1 and MPX telemetry"
                Telemetry_reduced_CC.Text = "HoTTv4"
                COMuse = "HoTTv4"
                CT = 81
            Case "JLog2 4.0.0 C200 current sensor Futaba(S.BUS2)"
                Sdescriptor.Text = "R82: Current sensor C200 with Futaba(S.BUS2) telemetry.  Also supported: OpenFormat live stream, Unidisplay, JETI v1 and MPX telemetry"
                telemetry_JTX_CC.Text = "S.BUS2"
                COMuse = "S.BUS2"
                CT = 82
        End Select
        ImotCal.Visible = True
        Label87.Visible = True
        Label88.Visible = True
        ' Label86 stays visible only while no variant is selected (CT = 99).
        If CT <> 99 Then
            Label86.Visible = False
        End If
        If CT >= 110 And CT <= 119 Then
            Baudrate.Visible = False
            Label1.Visible = False
        Else
            Baudrate.Visible = False
            Label1.Visible = False
        End If
        ' The baud-rate correction control is offered only for the 2.5/2.6 JIVE range, CT 110 to
        ' 119, which also covers the MEZON entries sharing those codes.
        If CT >= 110 And CT <= 119 Then
            BaudrateCorr.Visible = True
            Label96.Visible = True
        Else
            BaudrateCorr.Visible = False
            Label96.Visible = False
        End If
        ' External temperature sensors stay enabled only for the JIVE, MEZON, KOSMIK/JIVE Pro and
        ' BLC+T 2.6 codes using JETI EX, HoTTv4, S.BUS2, HiTec, JR or FrSky. SPEKTRUM (45, 55,
        ' 115), all 4.0.0 and base codes, and Castle Creations (120 to 129) get "none" and a
        ' disabled selector. For example, CT 113 stays enabled, while CT 115 is forced to "none".
        If CT <> 111 And CT <> 112 And CT <> 113 And CT <> 114 And CT <> 116 And CT <> 41 And CT <> 42 And CT <> 43 And CT <> 44 And CT <> 46 _
        And CT <> 51 And CT <> 52 And CT <> 53 And CT <> 54 And CT <> 56 And CT <> 118 And CT <> 48 And CT <> 58 Then
            ExtTempSensors.Text = "none"
            ExtTempSensors_reduced.Text = "none"
            ExtTempSensors.Enabled = False
            ExtTempSensors_reduced.Enabled = False
            Label46.Visible = False
        Else
            ExtTempSensors.Enabled = True
            ExtTempSensors_reduced.Enabled = True
            Label46.Visible = True
        End If
        ' Every telemetry combo is hidden first, so that the Select on CT shows at most one of
        ' them. CT values without a Case, such as 60 or 110, show none from that Select.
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
        Label84.Visible = False
        'telemetry selection
        If CT <> 99 Then
            ' Each Case groups the codes sharing a protocol across the KOSMIK/JIVE Pro, BLC+T and
            ' JIVE/MEZON families. The Castle Creations codes have their own combos, except 124,
            ' which shares telemetryHoTT with the other HiTec codes.
            Select Case CT
                'JETI EX
                Case 41, 51, 111
                    Telemetry.Visible = True
                    'CC
                Case 121
                    Telemetry_CC.Visible = True
                    'HoTTv4
                Case 42, 52, 112
                    Telemetry_reduced.Visible = True
                    'CC
                Case 122
                    Telemetry_reduced_CC.Visible = True
                    'Futaba
                Case 43, 53, 113
                    telemetry_JTX.Visible = True
                    'HiTec
                Case 44, 54, 114, 124
                    telemetryHoTT.Visible = True
                    'CC
                Case 125
                    Telemetry_reduced2.Visible = True
                    'SPEKTRUM
                Case 45, 55, 115
                    Telemetry_reduced3.Visible = True
                    'JR
                Case 46, 56, 116
                    telemetry_JR.Visible = True
                    'FrSky
                Case 48, 58, 118
                    telemetry_FR.Visible = True
                    'CC
                Case 126
                    telemetry_JR_CC.Visible = True
                Case 128
                    telemetry_FR_CC.Visible = True
            End Select
            Label54.Visible = True
            Label55.Visible = True
            Telemetry.Visible = True
            AlarmLines.Visible = True
            Alinetype.Visible = True
            SubDevices.Visible = True
            UbecDip.Visible = True
            Label29.Visible = True
            Label30.Visible = True
            CapaLimit.Visible = True
            Label26.Visible = True
            Label24.Visible = True
            VolLimit0.Visible = True
            VolLimit1.Visible = True
            Label23.Visible = True
            Label25.Visible = True
            tempPAlimit.Visible = True
            Label27.Visible = True
            Label28.Visible = True
            Alarmsused.Visible = True
            subdevused.Visible = True
            COMused.Visible = True
            Label48.Visible = True
            Label47.Visible = True
            Label21.Visible = True
            Label49.Visible = True
            ' Six of the seven HiTec entries get the reduced temperature-sensor selector and HSS =
            ' 3. "    JLog2.6 MEZON HiTec" also has CT 114 but is not in this list. It therefore
            ' takes the else branch, with the full ExtTempSensors combo and HSS False.
            If CT = 114 Or CT = 44 Or CT = 54 Then 'HiTec
                If JLog2select.Text = "JLog2 4.0.0 JIVE HiTec" Or JLog2select.Text = "JLog2 4.0.0 Castle Creations HiTec" Or JLog2select.Text = "JLog2.6 JIVE HiTec" Or JLog2select.Text = " JLog2.6 Castle Creations ICE/EDGE HiTec" _
                    Or JLog2select.Text = "  JLog2.6 KOSMIK/JIVE Pro HiTec" Or JLog2select.Text = "   JLog2.6 Graupner/SJ BLC+T HiTec" Then
                    tempsensorsused.Visible = True
                    ExtTempSensors_reduced.Visible = True
                    HSS = 3
                Else
                    tempsensorsused.Visible = True
                    HSS = False
                    ExtTempSensors.Visible = True
                End If
            ElseIf CT < 120 And CT <> 115 And CT <> 45 And CT <> 55 Then 'no HiTec, no SPEKTRUM
                tempsensorsused.Visible = True
                ExtTempSensors.Visible = True
            End If
            rpmsensorused.Visible = False
            rpmSENSOR.Visible = False
            Label41.Visible = False
            Label61.Visible = False
            rpmMot.Visible = False
            rpmBL.Visible = False
            Label58.Visible = False
            Label62.Visible = False
            Label57.Visible = False
            rpmPoles.Visible = False
            Label40.Visible = False
            extRPMaffecting.Visible = False
            Label22.Visible = False
            Label60.Visible = False
            ' The rpm sensor group is shown unless the variant is HiTec (44, 54, 114), SPEKTRUM
            ' (45, 55, 115) or in the Castle Creations range 120 to 129. For example, CT 112 shows
            ' it, while CT 125 does not.
            If CT <> 114 And CT <> 115 And CT <> 54 And CT <> 55 And CT <> 44 And CT <> 45 And (CT < 120 Or CT > 129) Then 'HiTec, SPEKTRUM and Castle
                rpmsensorused.Visible = True
                rpmSENSOR.Visible = True
                Label41.Visible = True
                Label61.Visible = True
                rpmMot.Visible = True
                rpmBL.Visible = True
                Label58.Visible = True
                Label62.Visible = True
                Label57.Visible = True
                rpmPoles.Visible = True
                Label40.Visible = True
                extRPMaffecting.Visible = True
                Label60.Visible = True
                Label60.BringToFront()
            End If
            ' The mAh pre-warning button appears only for the 2.6 JETI EX codes 41, 51, 111 and
            ' 121. The 4.0.0 JETI EX codes 61 and 71 do not get it.
            If CT = 111 Or CT = 121 Or CT = 41 Or CT = 51 Then 'JETI EX
                mAhPreWarnButton.Visible = True
            Else
                mAhPreWarnButton.Visible = False
            End If
        Else
            ' With no variant selected, every configuration control shown in the other branch is
            ' hidden, along with the SBUS and JETI EX configuration controls.
            SBUSregister.Visible = False
            LabelSBUSregister.Visible = False
            JETIEXconf.Visible = False
            Labeljetiexconf.Visible = False
            Label54.Visible = False
            Label55.Visible = False
            AlarmLines.Visible = False
            Alinetype.Visible = False
            SubDevices.Visible = False
            subdevused.Visible = False
            UbecDip.Visible = False
            Label29.Visible = False
            Label30.Visible = False
            CapaLimit.Visible = False
            Label26.Visible = False
            mAhPreWarnButton.Visible = False
            Label24.Visible = False
            VolLimit0.Visible = False
            VolLimit1.Visible = False
            Label23.Visible = False
            Label25.Visible = False
            tempPAlimit.Visible = False
            Label27.Visible = False
            Label28.Visible = False
            Alarmsused.Visible = False
            subdevused.Visible = False
            tempsensorsused.Visible = False
            COMused.Visible = False
            Label48.Visible = False
            Label47.Visible = False
            Label21.Visible = False
            Label49.Visible = False
            Label46.Visible = False
            rpmsensorused.Visible = False
            ExtTempSensors_reduced.Visible = False
            ExtTempSensors.Visible = False
            rpmSENSOR.Visible = False
            Label41.Visible = False
            Label61.Visible = False
            rpmMot.Visible = False
            rpmBL.Visible = False
            Label58.Visible = False
            Label62.Visible = False
            Label57.Visible = False
            rpmPoles.Visible = False
            Label40.Visible = False
            extRPMaffecting.Visible = False
            Label22.Visible = False
            Label60.Visible = False
        End If
        ' This runs after both branches, so it overrides the alarm controls made visible above. It
        ' covers HiTec, SPEKTRUM and the whole Castle Creations range, and it also clears
        ' outalarm, not just the visibility.
        If CT = 114 Or CT = 115 Or CT = 44 _
                Or CT = 45 Or CT = 54 Or CT = 55 Or (CT >= 120 And CT <= 129) Then
            'alarms not allowed for HiTec and SPEKTRUM telemetry
            outalarm = False
            Alarmsused.Visible = False
            AlarmLines.Visible = False
            Alinetype.Visible = False
            Label47.Visible = False
            Label21.Visible = False
        End If
        ' This repeats the rpm hiding for the Castle Creations range 120 to 129 independently of
        ' the CT <> 99 branch above.
        If CT > 119 And CT < 130 Then
            'no rpm sensor for castle creations
            rpmSENSOR.Visible = False
            rpmsensorused.Visible = False
            Label41.Visible = False
            Label61.Visible = False
            rpmMot.Visible = False
            rpmBL.Visible = False
            Label62.Visible = False
            Label57.Visible = False
            Label58.Visible = False
            rpmPoles.Visible = False
            Label40.Visible = False
        End If
        'pre-set sub-devices
        SubDevices.Enabled = False
        ' The sub-device field starts as "-" and disabled, then receives a fixed receiver-side
        ' device for HiTec and SPEKTRUM codes.
        SubDevices.Text = "-"
        subdevused.BackColor = Color.LightGray
        ' For HiTec and SPEKTRUM variants COMuse is set back to "-", even though the Select above
        ' set it to the protocol name. After this handler, COMuse names a protocol only for the
        ' other variants.
        If HSS = 3 Or CT = 114 Or CT = 124 Or CT = 44 Or CT = 54 Then
            SubDevices.Text = "HiTec Rx"
            subdevused.BackColor = Color.LawnGreen
            COMuse = "-"
        Else
            ' HSS is reset for every non-HiTec variant, so a value of 3 from an earlier HiTec
            ' selection does not carry over.
            HSS = 0
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                SubDevices.Text = "TM1000"
                subdevused.BackColor = Color.LawnGreen
                COMuse = "-"
            End If
        End If
        ' An HV²BEC choice in tempsensor overrides the sub-device text shown, but leaves COMuse
        ' unchanged.
        If tempsensor = "HV²BEC" Then
            SubDevices.Text = "HV²BEC"
            subdevused.BackColor = Color.LawnGreen
        End If
        ' The port and description panels follow CT alone: they are shown for any selected variant
        ' and hidden for CT = 99.
        If CT <> 99 Then
            K41text.Visible = True
            K42text.Visible = True
            COMtext.Visible = True
            Panel10.Visible = True
            Panel11.Visible = True
            Label51.Visible = True
            Label52.Visible = True
            Label53.Visible = True
            OptPortLabel.Visible = True
            Label99.Visible = True
            Label115.Visible = True
            Label120.Visible = True
            Label121.Visible = True
            Label100.Visible = True
            PictureBox11.Visible = True
        Else
            K41text.Visible = False
            K42text.Visible = False
            K43text.Visible = False
            COMtext.Visible = False
            Panel10.Visible = False
            Panel11.Visible = False
            Label50.Visible = False
            Label51.Visible = False
            Label52.Visible = False
            Label53.Visible = False
            OptPortLabel.Visible = False
            Label99.Visible = False
            Label115.Visible = False
            Label120.Visible = False
            Label121.Visible = False
            Label100.Visible = False
            PictureBox2.Visible = False
            PictureBox11.Visible = False
        End If
        If CT <> 99 Then
            DB2.Visible = True
            DB2Button.Visible = True
            DB2label.Visible = True
            Kport.Visible = True
            Kbutton.Visible = True
            KportLabel.Visible = True
            Kport.Enabled = False
            ' Kport text comes from the CT tens range. For example, CT 43 gives "KOSMIK", CT 56
            ' gives "BLC+T", and CT 113 or 60 gives "-". SPEKTRUM codes 45 and 55 therefore also
            ' get a Kport value.
            If CT > 39 And CT < 50 Then
                Kport.Text = "KOSMIK"
            ElseIf CT > 49 And CT < 60 Then
                Kport.Text = "BLC+T"
            Else
                Kport.Text = "-"
            End If
            If Kport.Text <> "-" Then
                Kbutton.BackColor = Color.LawnGreen
            Else
                Kbutton.BackColor = Color.LightGray
            End If
            ' DB2 text is not changed for a selected variant, so its current value alone decides
            ' the button colour. It is only forced back to "-" when the selection is cleared.
            If DB2.Text <> "-" Then
                DB2Button.BackColor = Color.LawnGreen
            Else
                DB2Button.BackColor = Color.LightGray
            End If
        Else
            DB2.Visible = False
            DB2Button.Visible = False
            DB2label.Visible = False
            Kport.Visible = False
            Kbutton.Visible = False
            KportLabel.Visible = False
            DB2.Text = "-"
            Kport.Text = "-"
        End If
        ' These three calls come last, after CT, pCT, COMuse, HSS and all control states for the
        ' new selection have been set.
        ProcessHardwareConfig()
        showline()
        Handle_ClearAlarms()
    End Sub
End Class
