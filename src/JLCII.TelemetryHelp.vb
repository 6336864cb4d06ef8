Imports System.IO
Imports System.IO.Ports
Imports Microsoft.VisualBasic.ApplicationServices
Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the COM port help for this option when the pointer rests on it. The same German and
    ''' English texts are repeated in all twelve handlers here: six controls, each with a hover and
    ''' a release handler. A wording change has to go into every copy, or the panel will read
    ''' differently depending on which option or event set it last.
    ''' </summary>
    Private Sub Telemetry_reduced_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telemetry_reduced.MouseHover
        ' Only the exact codes DE and EN are handled. Anything else leaves the panel unchanged.
        If language = "DE" Then
            ' Uses Or, not OrElse, so all four comparisons are evaluated. They have no side
            ' effects, so the result is the same. These four values get the add-on text, which
            ' describes the port as optional beside Spektrum telemetry. Keep this list identical
            ' in both language blocks and in every handler.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' Setting Text replaces whatever the panel held before; nothing is appended.
                ' Example: with language DE and CT = 45, the third comparison is True, so this
                ' single paragraph becomes the whole panel content until another handler writes to
                ' helpbox again.
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' vbCr separates the lines of the panel, and doubled quotes print as a single
                ' quote mark. The spaces after each label line the columns up only in a
                ' fixed-width font. The sensor list counts 1+1+4+1+1 = 8, the same figure the last
                ' line gives for registrations.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" + vbCr + "  SmartBox: Nur im Text-Mode" + vbCr + "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" + vbCr + "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If

        ' A second If instead of ElseIf. Since language holds a single value, at most one of the
        ' two blocks runs, and the order of DE and EN does not matter.
        If language = "EN" Then
            ' CT is read at the moment the event fires, not stored by the hover, so if CT changes
            ' between hover and release the two events can show different texts. Example: CT = 115
            ' makes the first comparison True; CT = 116 fails all four and falls to the general
            ' text.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' This text has no vbCr, so it appears as one paragraph. It must say the same as
                ' the German add-on text, because only the language value decides which of the two
                ' a user sees.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                ' English counterpart of the German text above. Keep the lines in the same order
                ' so both panels match.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" + vbCr + "  SmartBox: Text mode only" + vbCr + "  Futaba    Telemetry connected to S.BUS2 port" + vbCr + "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' MouseHover is raised only once each time the pointer enters the control. This handler sets
    ''' the same text again on release, so the help is shown after a click even if something else
    ''' has changed the panel since the hover. e is typed as EventArgs, which VB's relaxed delegate
    ''' conversion accepts for MouseUp. The pointer position and button are not used.
    ''' </summary>
    Private Sub Telemetry_reduced_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telemetry_reduced.MouseUp
        ' The release handler repeats the hover logic step by step. It reads language again on
        ' each click, so switching the language between hover and click makes the click show the
        ' new language.
        If language = "DE" Then
            ' The same four values as in the hover handler. If a value were added here but not
            ' there, hovering and then clicking this option would show different texts for that
            ' CT.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' Example: language DE and CT = 125. The second comparison is True, so this add-on
                ' paragraph replaces the panel content on release, just as the hover did.
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' For any CT outside the four listed values, including 0 or a negative number,
                ' this general text is chosen. No range check comes first, so every other number
                ' lands here.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" + vbCr + "  SmartBox: Nur im Text-Mode" + vbCr + "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" + vbCr + "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If

        ' A language of Nothing compares as an empty string in VB. It matches neither DE nor EN
        ' and raises no exception, so the panel simply keeps its earlier text.
        If language = "EN" Then
            ' Example: CT = 55 evaluates to False Or False Or False Or True, which is True, so the
            ' English add-on text is written.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' Identical to the English add-on text in the hover handler. A copy that differs
                ' would make the panel change wording on click without anything else changing.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                ' The labels in this string are padded with spaces to the same width as in the
                ' German text. Keep that padding when editing, so both languages line up the same
                ' way.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" + vbCr + "  SmartBox: Text mode only" + vbCr + "  Futaba    Telemetry connected to S.BUS2 port" + vbCr + "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same help as Telemetry_reduced, shown for the Telemetry_reduced_CC option. The text depends
    ''' only on CT and language, not on which option the pointer is over.
    ''' </summary>
    Private Sub Telemetry_reduced_CC_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telemetry_reduced_CC.MouseHover
        ' Telemetry_reduced_CC has its own pair of handlers even though the output matches
        ' Telemetry_reduced. The sender argument is not read, so one handler could not tell the
        ' two controls apart anyway.
        If language = "DE" Then
            ' The add-on test uses exactly the four values 115, 125, 45 and 55. Example: CT = 45
            ' selects the add-on text, and CT = 35 selects the general text.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' This text depends only on the language and the CT test, not on whether the CC
                ' option is checked or enabled. No control state is read here.
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' The whole multi-line text is built with + on every hover. The concatenation
                ' happens again on every event, so changing one fragment changes only this copy.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" + vbCr + "  SmartBox: Nur im Text-Mode" + vbCr + "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" + vbCr + "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If

        ' Runs after the DE block has finished. With language EN the DE block did nothing, so this
        ' is the only assignment made in that case.
        If language = "EN" Then
            ' Example: CT = 125 selects the add-on text; CT = 120 fails all four comparisons and
            ' selects the general text.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The same English add-on wording as the other handlers. Keep it word for word,
                ' since the panel is shared by all six options.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                ' The general English text is chosen for every CT not in the list. Example: CT = 0
                ' goes here, so a CT that has not been set shows the general text.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" + vbCr + "  SmartBox: Text mode only" + vbCr + "  Futaba    Telemetry connected to S.BUS2 port" + vbCr + "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Release counterpart of the hover handler above. Its texts and CT list must stay identical to
    ''' it.
    ''' </summary>
    Private Sub Telemetry_reduced_CC_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telemetry_reduced_CC.MouseUp
        ' Release handler for the CC option. It does the same work as the hover, so a click
        ' rewrites the panel even if another control's help was shown after the hover.
        If language = "DE" Then
            ' The list must match its hover twin. A difference would show up only for the CT
            ' values that differ, so a quick test with a common CT value would not reveal it.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' Example: language DE, CT = 55. The fourth comparison is True and this paragraph
                ' is written on button release.
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' On this path the German general text replaces the panel. It makes no difference
                ' what was there before, because Text is overwritten, not appended to.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" + vbCr + "  SmartBox: Nur im Text-Mode" + vbCr + "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" + vbCr + "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If

        ' With language EN only this block can write, since the DE test above failed. Example:
        ' language EN, CT = 45 writes the English add-on text.
        If language = "EN" Then
            ' The same four-value test as in every handler. A new add-on CT value has to be added
            ' to all twenty-four of these If lines.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                ' The English general text on release. Its line breaks come from vbCr, the same as
                ' in every other copy.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" + vbCr + "  SmartBox: Text mode only" + vbCr + "  Futaba    Telemetry connected to S.BUS2 port" + vbCr + "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same help for the Telemetry_reduced2 option. The add-on branch is chosen by the same four CT
    ''' values as in every other handler.
    ''' </summary>
    Private Sub Telemetry_reduced2_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telemetry_reduced2.MouseHover
        ' Hover handler for Telemetry_reduced2. Only DE or EN change the panel. Any other value
        ' leaves the text from the last handler that did write.
        If language = "DE" Then
            ' Example: CT = 115 selects the add-on text. CT = 105 matches none of the four values
            ' and selects the general text.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' This German add-on paragraph is the whole panel content after the hover. Nothing
                ' else in the handler adds to it.
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' German general text for Telemetry_reduced2. It reads the same as for the other
                ' options because no value specific to the control is built into it.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" + vbCr + "  SmartBox: Nur im Text-Mode" + vbCr + "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" + vbCr + "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If

        ' A separate If, so with language DE the program also evaluates this test, finds it False
        ' and skips it.
        If language = "EN" Then
            ' The same CT list. Example: CT = 55 gives True, and CT = 56 gives False on all four
            ' comparisons.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The English add-on text for Telemetry_reduced2's hover. It must match the other
                ' English add-on copies.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                ' The English general text. The spaces after each label only line up if the panel
                ' uses a font where every character has the same width.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" + vbCr + "  SmartBox: Text mode only" + vbCr + "  Futaba    Telemetry connected to S.BUS2 port" + vbCr + "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Release counterpart for Telemetry_reduced2. It repeats the hover text so a click restores
    ''' the help.
    ''' </summary>
    Private Sub Telemetry_reduced2_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telemetry_reduced2.MouseUp
        ' On release for Telemetry_reduced2, the language is checked again, in the same order as
        ' in the hover handler.
        If language = "DE" Then
            ' Example: CT = 45 takes the add-on branch on click, the same as on hover, as long as
            ' CT has not changed in between.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' A German add-on copy. An edit made only here would show the new wording on click
                ' and the old wording on hover.
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' The German general text on release. It is chosen for every CT outside the four
                ' listed values.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" + vbCr + "  SmartBox: Nur im Text-Mode" + vbCr + "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" + vbCr + "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If

        If language = "EN" Then
            ' The same four-value test. The comparisons do not depend on each other, so their
            ' order does not change the result.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The English add-on text on release. It must stay identical to the hover copy
                ' above.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                ' The English general text on release for Telemetry_reduced2. Keep its line order
                ' the same as in the German version.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" + vbCr + "  SmartBox: Text mode only" + vbCr + "  Futaba    Telemetry connected to S.BUS2 port" + vbCr + "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same help for the Telemetry_reduced3 option. An unset or unknown language leaves the panel
    ''' as it was.
    ''' </summary>
    Private Sub Telemetry_reduced3_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telemetry_reduced3.MouseHover
        ' Hover handler for Telemetry_reduced3. It has the same structure as the others: a
        ' language test, then the CT test, then one assignment.
        If language = "DE" Then
            ' Example: CT = 125 selects the add-on text. CT = 25 is not listed and selects the
            ' general text.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' A German add-on copy for Telemetry_reduced3. It must match the other German
                ' add-on lines word for word.
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' German general text. Doubled quote marks inside the literal must stay in pairs,
                ' or the string ends early and the line no longer compiles.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" + vbCr + "  SmartBox: Nur im Text-Mode" + vbCr + "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" + vbCr + "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If

        ' English block for Telemetry_reduced3. It is reached only when language is exactly EN.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The English add-on text on hover for Telemetry_reduced3.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                ' The English general text on hover. It is built from the same fragments in the
                ' same order as every other English copy.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" + vbCr + "  SmartBox: Text mode only" + vbCr + "  Futaba    Telemetry connected to S.BUS2 port" + vbCr + "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Release counterpart for Telemetry_reduced3, with texts identical to its hover handler.
    ''' </summary>
    Private Sub Telemetry_reduced3_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telemetry_reduced3.MouseUp
        ' Release handler for Telemetry_reduced3. It rewrites the panel on click without looking
        ' at which mouse button was released.
        If language = "DE" Then
            ' Example: CT = 55 selects the add-on text on release. The test matches the hover
            ' handler.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' The German general text on release for Telemetry_reduced3.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" + vbCr + "  SmartBox: Nur im Text-Mode" + vbCr + "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" + vbCr + "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If

        ' The English block on release. It cannot overwrite the German result, because language
        ' can equal only one of the two codes at a time.
        If language = "EN" Then
            ' The same CT test. Example: CT = 45 selects the add-on text; CT = 46 selects the
            ' general text.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                ' The English general text on release for Telemetry_reduced3.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" + vbCr + "  SmartBox: Text mode only" + vbCr + "  Futaba    Telemetry connected to S.BUS2 port" + vbCr + "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The HoTT option shows the same general text as the others. This handler does not read the
    ''' HoTT field, so the choice rests only on CT and language.
    ''' </summary>
    Private Sub TelemetryHoTT_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles telemetryHoTT.MouseHover
        ' Hover handler for the HoTT option. It reads only language and CT, so it shows what the
        ' other five options show.
        If language = "DE" Then
            ' Example: CT = 115 shows the add-on text even over the HoTT option. The option under
            ' the pointer does not narrow the text.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The German add-on text on hover for telemetryHoTT.
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' The German general text. Its HoTT lines are the same as in the other copies, so
                ' this option adds no extra detail.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" + vbCr + "  SmartBox: Nur im Text-Mode" + vbCr + "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" + vbCr + "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If

        ' The English block for the HoTT hover. It is reached only when language is exactly EN.
        If language = "EN" Then
            ' The same four values. Example: CT = 125 is True here, and CT = 130 is False.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The English add-on text on hover for the HoTT option.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                ' The English general text on hover for the HoTT option.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" + vbCr + "  SmartBox: Text mode only" + vbCr + "  Futaba    Telemetry connected to S.BUS2 port" + vbCr + "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Release counterpart for telemetryHoTT. A change to the HoTT lines of the text has to be made
    ''' here and in every other handler as well.
    ''' </summary>
    Private Sub TelemetryHoTT_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles telemetryHoTT.MouseUp
        ' Release handler for the HoTT option. It repeats the hover's tests unchanged.
        If language = "DE" Then
            ' Example: CT = 45 selects the add-on text on click.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The German add-on text on release for the HoTT option.
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' The German general text on release for the HoTT option.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" + vbCr + "  SmartBox: Nur im Text-Mode" + vbCr + "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" + vbCr + "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If

        ' The English block on release for the HoTT option.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The English add-on text on release for the HoTT option.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                ' The English general text on release for the HoTT option.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" + vbCr + "  SmartBox: Text mode only" + vbCr + "  Futaba    Telemetry connected to S.BUS2 port" + vbCr + "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same help for the telemetry_JTX option. The CT test, not the option under the pointer,
    ''' decides between the add-on and the general text.
    ''' </summary>
    Private Sub telemetry_JTX_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles telemetry_JTX.MouseHover
        ' Hover handler for telemetry_JTX. It follows the same language-then-CT order as the other
        ' handlers.
        If language = "DE" Then
            ' Example: CT = 55 selects the add-on text. CT = 65 selects the general text.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The German add-on text on hover for telemetry_JTX.
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' The German general text on hover for telemetry_JTX.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" + vbCr + "  SmartBox: Nur im Text-Mode" + vbCr + "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" + vbCr + "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If

        ' The English block for the telemetry_JTX hover.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The English add-on text on hover for telemetry_JTX.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                ' The English general text on hover for telemetry_JTX.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" + vbCr + "  SmartBox: Text mode only" + vbCr + "  Futaba    Telemetry connected to S.BUS2 port" + vbCr + "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Release counterpart for telemetry_JTX and the last copy of the shared texts. Keep it in step
    ''' with the eleven handlers above.
    ''' </summary>
    Private Sub telemetry_JTX_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles telemetry_JTX.MouseUp
        ' The last release handler. It reads language again and runs the same two blocks as all
        ' the others.
        If language = "DE" Then
            ' Example: CT = 115 selects the add-on text on release.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The German add-on text on release for telemetry_JTX.
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' The German general text on release for telemetry_JTX.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" + vbCr + "  SmartBox: Nur im Text-Mode" + vbCr + "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" + vbCr + "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If

        ' The English block on release. With any other language, the handler returns without
        ' touching the panel.
        If language = "EN" Then
            ' The same four-value test as in all twelve handlers.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The English add-on text on release for telemetry_JTX.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. Not required that SPEKTRUM telemetry works."
            Else
                ' The English general text on release. It is the final copy that must be kept in
                ' step with the other eleven handlers.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" + vbCr + "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" + vbCr + "  SmartBox: Text mode only" + vbCr + "  Futaba    Telemetry connected to S.BUS2 port" + vbCr + "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" + vbCr + "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub
End Class
