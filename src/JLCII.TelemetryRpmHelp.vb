Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The same two-language, two-branch text is copied into the hover and mouse-up handlers of all
    ''' six telemetry options. A wording change has to be made in all twelve places, or the options
    ''' will disagree.
    ''' </summary>
    Private Sub telemetry_JTX_CC_Mousehover(sender As Object, e As EventArgs) Handles telemetry_JTX_CC.MouseHover
        ' The DE and EN checks are separate Ifs rather than ElseIf. Language can equal only one of
        ' them, so at most one assignment runs.
        If language = "DE" Then
            ' Only CT 115, 125, 45 and 55 get the add-on text. Every other value, including any
            ' not listed, gets the general COM port text. Or does not short-circuit, which does no
            ' harm here because each operand is a plain comparison.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The German addon text is two literals joined with &. The trailing space in the
                ' first literal is what separates its two sentences, so keep it when rewording.
                ' For example, language "DE" with CT 45 lands here, while CT 46 falls through to
                ' the Else branch.
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. " &
                    "Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' Entries are separated with vbCr alone, and the leading spaces indent each entry
                ' under the first line. New entries should use the same separator and indent so
                ' all lines break alike.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream " &
                    "oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr &
                    "  SmartBox: Nur im Text-Mode" & vbCr &
                    "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr &
                    "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' The English branch must keep the same CT split and the same entries as the German branch
        ' above.
        If language = "EN" Then
            ' The same four values are tested as in the German branch. With language "EN" and CT
            ' 125 this test passes; with CT 0 the COM port text below is shown instead.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' Assigning Text replaces the whole content rather than appending. So helpbox
                ' shows only the help of the last option hovered or clicked, never a mix of two.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. " &
                    "Not required that SPEKTRUM telemetry works."
            Else
                ' The COM port text has six lines joined by five vbCr separators, and its first
                ' line is built from two literals. A doubled quote such as ""box"" puts one quote
                ' character into the displayed text.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream " &
                    "or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr &
                    "  SmartBox: Text mode only" & vbCr &
                    "  Futaba    Telemetry connected to S.BUS2 port" & vbCr &
                    "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"

            End If
        End If
    End Sub

    ''' <summary>
    ''' MouseUp writes the same text as MouseHover, so a click shows the help as well as resting the
    ''' pointer. Keep both handlers identical.
    ''' </summary>
    Private Sub telemetry_JTX_CC_Mouseup(sender As Object, e As EventArgs) Handles telemetry_JTX_CC.MouseUp
        ' The parameter is declared as EventArgs although MouseUp supplies MouseEventArgs. VB's
        ' relaxed delegate conversion allows this, and the pointer position is not used. If
        ' language is neither "DE" nor "EN", no branch runs and helpbox keeps the previous
        ' control's text.
        If language = "DE" Then
            ' CT is read afresh at each event rather than stored by the hover handler. So if CT
            ' changes between a hover and a click on this option, the two events can show
            ' different texts.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' This is reached for language "DE" with CT 115, 125, 45 or 55. For example, CT 55
                ' shows the addon note on click exactly as the hover handler does.
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. " &
                    "Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' Any other CT value lands here, so this general text is the default whenever CT
                ' is not one of the four.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream " &
                    "oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr &
                    "  SmartBox: Nur im Text-Mode" & vbCr &
                    "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr &
                    "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' This is tested even after the German branch ran, because the two checks are independent
        ' Ifs. With language "DE" it is False, so the German text set above stays in helpbox.
        If language = "EN" Then
            ' For example, language "EN" with CT 45 gives the addon text below. Language "EN" with
            ' CT 116 gives the COM port text, since 116 matches none of the four values.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' This wording must match the hover handler's English addon text word for word.
                ' Otherwise clicking and hovering the same option would show different help.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. " &
                    "Not required that SPEKTRUM telemetry works."
            Else
                ' The spaces after each label, such as "SmartBox: ", line the descriptions up in a
                ' column. An entry added with a longer label needs the others padded to the same
                ' width.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream " &
                    "or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr &
                    "  SmartBox: Text mode only" & vbCr &
                    "  Futaba    Telemetry connected to S.BUS2 port" & vbCr &
                    "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"

            End If
        End If
    End Sub

    ''' <summary>
    ''' This uses the same text and CT rule as telemetry_JTX_CC; only the control differs.
    ''' </summary>
    Private Sub telemetry_JR_Mousehover(sender As Object, e As EventArgs) Handles telemetry_JR.MouseHover
        ' Nothing here reads telemetry_JR itself. The text depends only on language and CT, so
        ' each telemetry option in this class shows the same help for a given language and CT.
        If language = "DE" Then
            ' For example, CT 55 gives the addon note and CT 0 gives the COM port text, because
            ' any value outside the four falls to Else.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The addon note is the short variant: two sentences on one line with no vbCr, so
                ' it needs no column layout.
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. " &
                    "Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' The German COM port text uses five vbCr separators to give six lines, the first
                ' one assembled from two literals. The English branch below keeps the same count.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream " &
                    "oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr &
                    "  SmartBox: Nur im Text-Mode" & vbCr &
                    "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr &
                    "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' The two language checks cannot both be True, so swapping the order of the German and
        ' English blocks would not change the result.
        If language = "EN" Then
            ' This is the same four-value test as every other telemetry branch. Adding a value
            ' means editing this test in both languages of every telemetry handler.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' With language "EN" and CT 115, this is the text the user sees; it overwrites
                ' whatever helpbox held.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. " &
                    "Not required that SPEKTRUM telemetry works."
            Else
                ' The English COM port text has five vbCr separators and six lines, matching the
                ' German text above entry for entry.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream " &
                    "or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr &
                    "  SmartBox: Text mode only" & vbCr &
                    "  Futaba    Telemetry connected to S.BUS2 port" & vbCr &
                    "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the click copy of the telemetry_JR hover text and must stay identical to it.
    ''' </summary>
    Private Sub telemetry_JR_Mouseup(sender As Object, e As EventArgs) Handles telemetry_JR.MouseUp
        ' Together with the hover handler, this shows the help both when the pointer rests on the
        ' option and when a mouse button is released over it.
        If language = "DE" Then
            ' For example, language "DE" with CT 125 passes the test and shows the addon note,
            ' while CT 124 does not.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. " &
                    "Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' This is the default for every CT outside the four values. The vbCr separators
                ' and leading spaces must stay as in the hover copy.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream " &
                    "oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr &
                    "  SmartBox: Nur im Text-Mode" & vbCr &
                    "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr &
                    "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' With language "EN", only this block writes to helpbox, because the German block above
        ' was skipped.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' This English addon note is identical to the one set in telemetry_JR_Mousehover.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. " &
                    "Not required that SPEKTRUM telemetry works."
            Else
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream " &
                    "or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr &
                    "  SmartBox: Text mode only" & vbCr &
                    "  Futaba    Telemetry connected to S.BUS2 port" & vbCr &
                    "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' This uses the same text and CT rule as telemetry_JTX_CC; only the control differs.
    ''' </summary>
    Private Sub telemetry_JR_CC_Mousehover(sender As Object, e As EventArgs) Handles telemetry_JR_CC.MouseHover
        ' Nothing about telemetry_JR_CC's own state is read. Only language and CT pick the text.
        If language = "DE" Then
            ' For example, CT 45 shows the addon note and CT 35 shows the COM port text.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. " &
                    "Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' This is the six-line German COM port text. Keep its separators and indent in
                ' step with the other copies.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream " &
                    "oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr &
                    "  SmartBox: Nur im Text-Mode" & vbCr &
                    "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr &
                    "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' A language value of "EN" runs only this block; the German test above was False.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                ' The English addon note is two literals joined with &, with a space at the end of
                ' the first.
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. " &
                    "Not required that SPEKTRUM telemetry works."
            Else
                ' This English six-line text is the fallback for every CT outside 115, 125, 45 and
                ' 55.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream " &
                    "or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr &
                    "  SmartBox: Text mode only" & vbCr &
                    "  Futaba    Telemetry connected to S.BUS2 port" & vbCr &
                    "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the click copy of the telemetry_JR_CC hover text and must stay identical to it.
    ''' </summary>
    Private Sub telemetry_JR_CC_Mouseup(sender As Object, e As EventArgs) Handles telemetry_JR_CC.MouseUp
        ' Both language and CT are read at the moment of the click, not taken from the last hover.
        If language = "DE" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. " &
                    "Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' This is the default German text for every CT value other than the four tested
                ' above.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream " &
                    "oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr &
                    "  SmartBox: Nur im Text-Mode" & vbCr &
                    "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr &
                    "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' With language "DE" this test is False, so the text set above is not overwritten.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. " &
                    "Not required that SPEKTRUM telemetry works."
            Else
                ' This English fallback must stay identical to the hover copy, including its vbCr
                ' separators and padding.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream " &
                    "or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr &
                    "  SmartBox: Text mode only" & vbCr &
                    "  Futaba    Telemetry connected to S.BUS2 port" & vbCr &
                    "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"

            End If
        End If
    End Sub

    ''' <summary>
    ''' This uses the same text and CT rule as telemetry_JTX_CC; only the control differs.
    ''' </summary>
    Private Sub telemetry_FR_Mousehover(sender As Object, e As EventArgs) Handles telemetry_FR.MouseHover
        ' The help here depends only on language and CT, so it matches what the other telemetry
        ' options show for the same values.
        If language = "DE" Then
            ' For example, CT 115 passes and shows the addon note, while CT 15 fails and shows the
            ' COM port text.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. " &
                    "Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' The German COM port text has five vbCr separators, giving six lines.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream " &
                    "oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr &
                    "  SmartBox: Nur im Text-Mode" & vbCr &
                    "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr &
                    "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' This runs after the German check whatever its outcome; the two checks are independent.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. " &
                    "Not required that SPEKTRUM telemetry works."
            Else
                ' Any edit to this English fallback must be repeated in every copy across the
                ' telemetry handlers.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream " &
                    "or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr &
                    "  SmartBox: Text mode only" & vbCr &
                    "  Futaba    Telemetry connected to S.BUS2 port" & vbCr &
                    "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the click copy of the telemetry_FR hover text and must stay identical to it.
    ''' </summary>
    Private Sub telemetry_FR_Mouseup(sender As Object, e As EventArgs) Handles telemetry_FR.MouseUp
        ' With language "DE" and CT 45, a click here writes the addon note, just as the hover
        ' does.
        If language = "DE" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. " &
                    "Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' CT values outside the four reach this German COM port text on click.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream " &
                    "oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr &
                    "  SmartBox: Nur im Text-Mode" & vbCr &
                    "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr &
                    "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' Only a language of exactly "EN", under the project's Option Compare setting, enters this
        ' block.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. " &
                    "Not required that SPEKTRUM telemetry works."
            Else
                ' The English fallback text is the same six-line layout as in the hover handler.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream " &
                    "or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr &
                    "  SmartBox: Text mode only" & vbCr &
                    "  Futaba    Telemetry connected to S.BUS2 port" & vbCr &
                    "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' This uses the same text and CT rule as telemetry_JTX_CC; only the control differs.
    ''' </summary>
    Private Sub telemetry_FR_CC_Mousehover(sender As Object, e As EventArgs) Handles telemetry_FR_CC.MouseHover
        ' This follows the same rule as the other telemetry options: language selects the text
        ' block and CT selects addon note or COM port text.
        If language = "DE" Then
            ' For example, CT 125 passes and CT 120 fails.
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. " &
                    "Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' The German default for any other CT has six lines separated by vbCr.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream " &
                    "oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr &
                    "  SmartBox: Nur im Text-Mode" & vbCr &
                    "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr &
                    "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' This is evaluated independently of the German check. If language is "DE" it is False,
        ' and nothing here runs.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. " &
                    "Not required that SPEKTRUM telemetry works."
            Else
                ' Keep this English text's entries in the same order as the German text above.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream " &
                    "or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr &
                    "  SmartBox: Text mode only" & vbCr &
                    "  Futaba    Telemetry connected to S.BUS2 port" & vbCr &
                    "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"

            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the click copy of the telemetry_FR_CC hover text and must stay identical to it.
    ''' </summary>
    Private Sub telemetry_FR_CC_Mouseup(sender As Object, e As EventArgs) Handles telemetry_FR_CC.MouseUp
        ' The handler reads language and CT at the click and writes helpbox just as the hover
        ' handler does.
        If language = "DE" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(Option): Livestream oder Unidisplay oder JETIv1/JETIbox zusätzlich zum Datenstrom in SPEKTRUM-Telemetrie. " &
                    "Nicht erforderlich dafür, dass SPEKTRUM-Telemetrie arbeitet."
            Else
                ' This German fallback must keep its five vbCr separators so it matches the hover
                ' copy.
                helpbox.Text = "COM Port: Genutzt für 1-Wire-Telemetrien Multiplex, JETI, HoTT, Futaba, JR, FrSky oder OpenFormat Livestream " &
                    "oder zum Anschluß einer ""Box"", JETIbox(3 Typen), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog als HoTT Sensor ""GAM"" oder ""ESC"", je nach JLog-Firmware" & vbCr &
                    "  SmartBox: Nur im Text-Mode" & vbCr &
                    "  Futaba    Telemetrie wird an den S.BUS2 Port angeschlossen" & vbCr &
                    "  Futaba:   JLog stellt sich als 8 Sensoren dar, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            JLog wird daher 8x registriert am Sender/T-Box, in einer Registrierungssitzung!"
            End If
        End If
        ' Language "EN" runs this block alone; with any other value helpbox keeps its previous
        ' text.
        If language = "EN" Then
            If CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Then
                helpbox.Text = "Addon(optional): Livestream or Unidisplay or JETIv1/JETIbox in addition to the data stream into SPEKTRUM telemetry. " &
                    "Not required that SPEKTRUM telemetry works."
            Else
                ' The English fallback has six lines, and its label padding matches the other
                ' copies.
                helpbox.Text = "COM port: Used for 1-wire telemetries Multiplex, JETI, HoTT, Futaba, JR, FrSky or OpenFormat live stream " &
                    "or to connect a ""box"", JETIbox(3 types), HoTT SmartBox, Unidisplay" & vbCr &
                    "  HoTT:     JLog as HoTT sensor ""GAM"" or ""ESC"" depending on JLog firmware" & vbCr &
                    "  SmartBox: Text mode only" & vbCr &
                    "  Futaba    Telemetry connected to S.BUS2 port" & vbCr &
                    "  Futaba    JLog presents itself as 8 sensors, 1xCURRENT_F1678/1xRPM_SBS-01RM/4xTEMP125-F1713/1xCURRENT_F1678,/1xTEMP125-F1713" & vbCr &
                    "            Hence JLog registers itself 8x on the tranmitter/T-Box, in one registration session!"

            End If
        End If
    End Sub

    ''' <summary>
    ''' The RPM sensor help does not depend on CT; only language picks the text.
    ''' </summary>
    Private Sub rpmSENSOR_Mousehover(sender As Object, e As EventArgs) Handles rpmSENSOR.MouseHover
        ' With language "DE" or "EN" the text is fixed. With any other language nothing is
        ' written, and the previous help stays visible.
        If language = "DE" Then
            ' The first break is vbLf followed by vbCr, and the second is vbLf alone. The English
            ' text uses the same sequence, so both languages break in the same places.
            helpbox.Text = "JLog-eigener Drehzahlsensor" & vbLf & vbCr &
                """0""==kein Sensor   "">0""==Sensor angeschlossen" & vbLf &
                "Der Wert >0 gibt die Anzahl der Impulse pro Umdrehung an."
        End If
        ' The help describes the value as 0 for no sensor and, above 0, as pulses per revolution,
        ' so 2 means two pulses counted per turn. This handler shows that text and checks no
        ' value.
        If language = "EN" Then
            ' Doubled quotes produce "0" and ">0" in quotation marks in the displayed text.
            helpbox.Text = "JLog-own RPM sensor" & vbLf & vbCr &
                """0""==no sensor   "">0""==sensor connected" & vbLf &
                "A value >0 defines the number of pulses per revolution."
        End If
    End Sub

    ''' <summary>
    ''' This is the click copy of the rpmSENSOR hover text and must stay identical to it.
    ''' </summary>
    Private Sub rpmSENSOR_Mouseup(sender As Object, e As EventArgs) Handles rpmSENSOR.MouseUp
        If language = "DE" Then
            ' This uses the same vbLf & vbCr, then vbLf, layout as the hover copy.
            helpbox.Text = "JLog-eigener Drehzahlsensor" & vbLf & vbCr &
                """0""==kein Sensor   "">0""==Sensor angeschlossen" & vbLf &
                "Der Wert >0 gibt die Anzahl der Impulse pro Umdrehung an."
        End If
        If language = "EN" Then
            ' The English click text must keep the same breaks as the German one above it.
            helpbox.Text = "JLog-own RPM sensor" & vbLf & vbCr &
                """0""==no sensor   "">0""==sensor connected" & vbLf &
                "A value >0 defines the number of pulses per revolution."
        End If
    End Sub

    ''' <summary>
    ''' The 2000 RPM figure exists only in the help text. This handler checks no RPM value and
    ''' changes no setting.
    ''' </summary>
    Private Sub rpmMot_Mousehover(sender As Object, e As EventArgs) Handles rpmMot.MouseHover
        ' Only language is checked. Each text is a single line with no separators.
        If language = "DE" Then
            ' The doubled quotes render as "Mot" in quotation marks, naming the option the text
            ' tells the user to set.
            helpbox.Text = "Wenn die mittlere Drehzahl 2000 UPM übersteigt, aktivieren Sie ""Mot""."
        End If
        ' An unrecognised language writes nothing here, so the previous help stays visible.
        If language = "EN" Then
            helpbox.Text = "If the average RPM exceeds 2000 check ""Mot""."
        End If
    End Sub

    ''' <summary>
    ''' This is the click copy of the rpmMot hover text and must stay identical to it.
    ''' </summary>
    Private Sub rpmMot_Mouseup(sender As Object, e As EventArgs) Handles rpmMot.MouseUp
        If language = "DE" Then
            ' This German click text must stay word for word equal to the hover text.
            helpbox.Text = "Wenn die mittlere Drehzahl 2000 UPM übersteigt, aktivieren Sie ""Mot""."
        End If
        If language = "EN" Then
            ' This English click text must stay word for word equal to the hover text.
            helpbox.Text = "If the average RPM exceeds 2000 check ""Mot""."
        End If
    End Sub

    ''' <summary>
    ''' The text says that with BL set the pole count replaces PPR. This handler only shows that
    ''' text and changes no setting.
    ''' </summary>
    Private Sub rpmBL_Mousehover(sender As Object, e As EventArgs) Handles rpmBL.MouseHover
        ' CT is not read here; language alone picks one of two fixed texts.
        If language = "DE" Then
            ' ControlChars.Cr is the same carriage-return character as vbCr. So this break is vbLf
            ' followed by a carriage return, as in the RPM sensor text.
            helpbox.Text = "Ist der Drehzahlsensor für einen bürstenlosen Motor, aktivieren Sie ""BL""." & vbLf &
                ControlChars.Cr & """PPR"" (Pulse Per Revolution) wird nun nicht mehr gewertet, stattdessen die Polzahl des Motors."
        End If
        If language = "EN" Then
            ' The English text keeps the same vbLf and ControlChars.Cr break as the German one.
            helpbox.Text = "If the RPM sensor type is one for brushless motors check ""BL""." & vbLf &
                ControlChars.Cr & """PPR"" (Pulse Per Revolution) is ignored and instead the number of poles of the motor is used."
        End If
    End Sub

    ''' <summary>
    ''' This is the click copy of the rpmBL hover text and must stay identical to it.
    ''' </summary>
    Private Sub rpmBL_Mouseup(sender As Object, e As EventArgs) Handles rpmBL.MouseUp
        If language = "DE" Then
            ' This uses the same break sequence as the hover copy, so the click shows an identical
            ' layout.
            helpbox.Text = "Ist der Drehzahlsensor für einen bürstenlosen Motor, aktivieren Sie ""BL""." & vbLf &
                ControlChars.Cr & """PPR"" (Pulse Per Revolution) wird nun nicht mehr gewertet, stattdessen die Polzahl des Motors."
        End If
        If language = "EN" Then
            ' Any rewording of the English BL help must be made here and in the hover handler.
            helpbox.Text = "If the RPM sensor type is one for brushless motors check ""BL""." & vbLf &
                ControlChars.Cr & """PPR"" (Pulse Per Revolution) is ignored and instead the number of poles of the motor is used."
        End If
    End Sub

    ''' <summary>
    ''' This describes the field that is used in place of PPR when BL is set, as the rpmBL text
    ''' states.
    ''' </summary>
    Private Sub rpmPoles_Mousehover(sender As Object, e As EventArgs) Handles rpmPoles.MouseHover
        ' Each language gets a short one-line text with no separators.
        If language = "DE" Then
            helpbox.Text = "Anzahl der magnetischen Pole des bürstenlosen Motors."
        End If
        If language = "EN" Then
            ' If language is neither "DE" nor "EN", nothing is written, and the previous help
            ' remains.
            helpbox.Text = "Number of magnetic poles the brushless motor has."
        End If
    End Sub

    ''' <summary>
    ''' This is the click copy of the rpmPoles hover text and must stay identical to it.
    ''' </summary>
    Private Sub rpmPoles_Mouseup(sender As Object, e As EventArgs) Handles rpmPoles.MouseUp
        If language = "DE" Then
            ' This German click text matches the hover text exactly.
            helpbox.Text = "Anzahl der magnetischen Pole des bürstenlosen Motors."
        End If
        If language = "EN" Then
            ' This English click text matches the hover text exactly.
            helpbox.Text = "Number of magnetic poles the brushless motor has."
        End If
    End Sub

    ''' <summary>
    ''' The text describes how external RPM holds off or ends LogStop. This handler only displays
    ''' it, in the selected language.
    ''' </summary>
    Private Sub extRPMaffecting_Mousehover(sender As Object, e As EventArgs) Handles extRPMaffecting.MouseHover
        ' Only language is checked. With any value other than "DE" or "EN", the previous help
        ' stays.
        If language = "DE" Then
            ' The condition in the text is external RPM above 0. This handler reads no RPM value
            ' and changes no LogStop setting.
            helpbox.Text = "Mit konfiguriertem LogStop: LogStop tritt nicht ein bzw. wird verlassen, solange die externe Drehzahl >0 ist."
        End If
        If language = "EN" Then
            ' The English text must keep the same meaning as the German one, since language alone
            ' picks between them.
            helpbox.Text = "With LogStop configured: LogStop does not occur or is left as long as the external RPM is >0."
        End If
    End Sub
End Class
