Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    'extRPM
    Private Sub extRPMaffecting_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles extRPMaffecting.MouseUp
        ' The two If lines are independent rather than ElseIf. Because "DE" and "EN" differ, at
        ' most one assignment runs. This handler reacts to MouseUp on extRPMaffecting, and its
        ' text ties that field to the LogStop option.
        If language = "DE" Then helpbox.Text = "Mit konfiguriertem LogStop: LogStop tritt nicht ein bzw. wird verlassen, solange die externe Drehzahl >0 ist."
        ' The German line above has already run when language is "DE", and this test then fails,
        ' so the German text stays. With any value other than "DE" or "EN", helpbox keeps the text
        ' an earlier handler left in it.
        If language = "EN" Then helpbox.Text = "With LogStop configured: LogStop does not occur or is left as long as the external RPM is >0."
    End Sub

    'Servooutputs
    Private Sub K43text_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles K43text.MouseHover
        ' Runs when the pointer rests over the K43 label. The assignment replaces the whole
        ' helpbox text rather than appending, so the help shown belongs to the last control
        ' hovered or clicked.
        If language = "DE" Then helpbox.Text = "Zeigt die Nutzung des Anschlusses K43 an."
        ' The pin name K43 is written into both language strings here and again in the MouseUp
        ' handler below. Relabelling this pin means editing four literals to keep hover and click
        ' in step.
        If language = "EN" Then helpbox.Text = "Displays the use of pin K43."
    End Sub

    ''' <summary>
    ''' The parameter is declared as System.EventArgs although MouseUp supplies MouseEventArgs, and
    ''' Visual Basic accepts the wider type in a Handles method. Because the button and position are
    ''' never read, a right or middle click shows the help just as a left click does.
    ''' </summary>
    Private Sub K43text_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles K43text.MouseUp
        ' This is the same text as the hover handler above. MouseHover is raised once while the
        ' pointer stays over the control, so this MouseUp lets a click bring the text back after
        ' another control has replaced it.
        If language = "DE" Then helpbox.Text = "Zeigt die Nutzung des Anschlusses K43 an."
        ' The English text matches the hover handler word for word. Only helpbox changes, so
        ' repeated MouseUp events leave the form in the same state each time.
        If language = "EN" Then helpbox.Text = "Displays the use of pin K43."
    End Sub

    ''' <summary>
    ''' K42 follows the K43 pattern with its own pin name. Its hover and MouseUp texts are identical
    ''' in each language.
    ''' </summary>
    Private Sub K42text_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles K42text.MouseHover
        ' The German text is chosen only when language equals "DE". It names the connector the
        ' same way the English line below does.
        If language = "DE" Then helpbox.Text = "Zeigt die Nutzung des Anschlusses K42 an."
        ' Because the second If stands on its own, the English text wins only when language is
        ' "EN"; the German assignment above has then been skipped.
        If language = "EN" Then helpbox.Text = "Displays the use of pin K42."
    End Sub

    ''' <summary>
    ''' This is the click partner of the K42 hover handler. Like every handler in this file, it
    ''' reads neither sender nor e, so it cannot tell which button was released.
    ''' </summary>
    Private Sub K42text_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles K42text.MouseUp
        ' A copy of the hover handler's German string. Editing one without the other makes the
        ' help depend on whether the user hovered or clicked.
        If language = "DE" Then helpbox.Text = "Zeigt die Nutzung des Anschlusses K42 an."
        ' A copy of the hover handler's English string, with the same K42 wording.
        If language = "EN" Then helpbox.Text = "Displays the use of pin K42."
    End Sub

    ''' <summary>
    ''' The K41 hover handler completes the three servo-output labels K43, K42 and K41. Each has its
    ''' own pin name and the same sentence structure.
    ''' </summary>
    Private Sub K41text_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles K41text.MouseHover
        ' The German help for K41 differs from the K42 and K43 texts only in the pin name.
        If language = "DE" Then helpbox.Text = "Zeigt die Nutzung des Anschlusses K41 an."
        ' The English help for K41 likewise changes only the pin name.
        If language = "EN" Then helpbox.Text = "Displays the use of pin K41."
    End Sub

    ''' <summary>
    ''' Bound to K41text.MouseUp by its Handles clause. A rename of the control has to be repeated
    ''' in this clause, or the handler stops being wired to the event.
    ''' </summary>
    Private Sub K41text_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles K41text.MouseUp
        ' This is paired with the hover handler above: it runs on MouseUp of K41text and shows the
        ' K41 text.
        If language = "DE" Then helpbox.Text = "Zeigt die Nutzung des Anschlusses K41 an."
        ' The same English string as the K41 hover handler, so hover and click give identical help
        ' for this pin.
        If language = "EN" Then helpbox.Text = "Displays the use of pin K41."
    End Sub

    ''' <summary>
    ''' The COM label hover. Unlike the K pins, the German and English texts name the connector
    ''' differently, as "COM" and as COM-3/-4 respectively.
    ''' </summary>
    Private Sub COMtext_Mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles COMtext.MouseHover
        ' The German text refers to the connector only as "COM", without the pin numbers that the
        ' English text gives.
        If language = "DE" Then helpbox.Text = "Zeigt die Nutzung des Anschlusses COM an."
        ' The English hover text reads "the pins COM-3/-4". The MouseUp handler below reads "pins
        ' COM-3/-4" without the article, so hover and click show slightly different English help.
        If language = "EN" Then helpbox.Text = "Displays the use of the pins COM-3/-4."
    End Sub

    ''' <summary>
    ''' The click partner of the COM hover. Any mouse button released over COMtext runs it, since e
    ''' is not inspected.
    ''' </summary>
    Private Sub COMtext_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles COMtext.MouseUp
        ' The German text is identical to the hover version, so for German only the two COM
        ' handlers agree word for word.
        If language = "DE" Then helpbox.Text = "Zeigt die Nutzung des Anschlusses COM an."
        ' The English wording here omits "the" before "pins". Copy from one handler to the other
        ' when aligning the two.
        If language = "EN" Then helpbox.Text = "Displays the use of pins COM-3/-4."
    End Sub

    'MPX
    'MPXubat
    Private Sub MPXubat_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXubat.MouseUp
        ' Every MPX address field shows this same message on both MouseUp and MouseHover. A
        ' wording change has to be repeated in all of these handlers and in both languages, or
        ' hover and click will show different help. vbNewLine followed by vbLf gives a second line
        ' break, which shows as an empty line before the manual note.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' This is the English counterpart of the line above. It keeps the same order of segments
        ' and line breaks, so both languages lay out the message alike.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub

    ''' <summary>
    ''' MPXubat's hover partner. The only difference from the MouseUp handler above is the event
    ''' named in the Handles clause; the strings are the same.
    ''' </summary>
    Private Sub MPXubat_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXubat.MouseHover
        ' The unique-address rule appears only as help text here. These handlers read no field
        ' values and change nothing except helpbox.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' The English message is built from three segments joined by vbNewLine. Each vbNewLine is
        ' a carriage return plus line feed, which the control needs to start a new line.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub
    'MPXimot
    Private Sub MPXimot_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXimot.MouseUp
        ' MPXimot uses the shared MPX address message unchanged. Nothing in it names this field,
        ' so the help cannot tell the user which sensor the address belongs to.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' The English message for MPXimot. It is the same literal as every other MPX field in this
        ' file.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub

    ''' <summary>
    ''' MPXimot hover. It is bound by Handles MPXimot.MouseHover, so it runs once the pointer rests
    ''' over that field.
    ''' </summary>
    Private Sub MPXimot_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXimot.MouseHover
        ' German address help. Its three parts give the uniqueness requirement, the display
        ' position and the manual note.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English address help. Its segment order matches the German line above.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub
    'MPXrpmu
    Private Sub MPXrpmu_Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXrpmu.MouseUp
        ' MPXrpmu click help. Like the other MPX handlers it leaves the field's value untouched,
        ' so clicking to edit the address also refreshes the help.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' The English text for MPXrpmu, the same as the shared MPX message.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub

    ''' <summary>
    ''' The hover partner of MPXrpmu. Between them, MouseUp and MouseHover cover both clicking into
    ''' the field and resting over it.
    ''' </summary>
    Private Sub MPXrpmu_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXrpmu.MouseHover
        ' German address help, shown only when language is "DE".
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English address help, shown only when language is "EN".
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub
    'MPXtpa
    Private Sub MPXtpaMouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXtpa.MouseUp
        ' The binding comes from Handles MPXtpa.MouseUp. The method name, which has no underscore
        ' unlike its hover partner, has no effect on which event it serves.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' The English text for MPXtpa's MouseUp. Its German counterpart sits just above, behind
        ' the binding comment.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub

    ''' <summary>
    ''' MPXtpa hover. With the MouseUp handler above, it makes this field the fourth in a row of
    ''' identical MPX help pairs.
    ''' </summary>
    Private Sub MPXtpa_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXtpa.MouseHover
        ' German address help for MPXtpa, the same as for the other MPX fields.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English address help for MPXtpa, the same as for the other MPX fields.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub
    'MPXcapa
    Private Sub MPXcapaMouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXcapa.MouseUp
        ' The method name has no underscore, but the Handles clause still binds it to
        ' MPXcapa.MouseUp.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English text for the MPXcapa click. No capacity-specific note is added, so the help
        ' stays generic.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub


    ''' <summary>
    ''' MPXcapa hover. The blank lines around it are layout only; the Handles clause alone decides
    ''' the wiring.
    ''' </summary>
    Private Sub MPXcapa_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXcapa.MouseHover
        ' German address help, repeated for MPXcapa.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English address help, repeated for MPXcapa.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub
    'MPXubec
    Private Sub MPXubecMouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXubec.MouseUp
        ' MPXubec MouseUp, bound by Handles MPXubec.MouseUp. The German message matches the one in
        ' every other MPX handler.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English message for MPXubec. Changing this field's help alone would mean it no longer
        ' matches its hover handler below.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub

    ''' <summary>
    ''' MPXubec hover partner, with the same two strings as its MouseUp handler.
    ''' </summary>
    Private Sub MPXubec_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXubec.MouseHover
        ' German help for MPXubec hover.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for MPXubec hover.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub
    'MPXibec
    Private Sub MPXibecMouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXibec.MouseUp
        ' MPXibec click help. Like MPXubec, it shares the generic address text with no
        ' field-specific wording.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for the MPXibec click.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub

    ''' <summary>
    ''' The MPXibec hover, paired with the MouseUp handler above.
    ''' </summary>
    Private Sub MPXibec_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXibec.MouseHover
        ' German help for MPXibec hover.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for MPXibec hover.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub
    'MPXTHR
    Private Sub MPXTHRMouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXTHR.MouseUp
        ' MPXTHR MouseUp. The method name has no underscore, but the binding comes only from its
        ' Handles clause.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for the MPXTHR click.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub


    ''' <summary>
    ''' MPXTHR hover, the partner of the MouseUp handler above.
    ''' </summary>
    Private Sub MPXTHR_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXTHR.MouseHover
        ' German address help for MPXTHR.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English address help for MPXTHR.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub
    'MPXPWM
    Private Sub MPXPWMMouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXPWM.MouseUp
        ' MPXPWM MouseUp. It shows the shared address message in German when language is "DE".
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' The English counterpart for MPXPWM, shown when language is "EN".
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub


    ''' <summary>
    ''' MPXPWM hover. With the MouseUp handler it gives this field the same two ways of reaching
    ''' help as the others.
    ''' </summary>
    Private Sub MPXPWM_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXPWM.MouseHover
        ' German help for MPXPWM hover.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for MPXPWM hover.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub
    'MPXrpmM
    Private Sub MPXrpmMMouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXrpmM.MouseUp
        ' This has the same binding pattern as the others: the Handles clause ties it to
        ' MPXrpmM.MouseUp, whatever the method is called.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English text for the MPXrpmM click. The German version sits above, after the binding
        ' comment.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub


    ''' <summary>
    ''' MPXrpmM hover, identical in content to its MouseUp partner.
    ''' </summary>
    Private Sub MPXrpmM_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXrpmM.MouseHover
        ' German help for MPXrpmM hover.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for MPXrpmM hover.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub
    'MPXerpm
    Private Sub MPXerpmMouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXerpm.MouseUp
        ' MPXerpm MouseUp. It is bound by Handles MPXerpm.MouseUp and shows the German address
        ' help.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English address help for the MPXerpm click.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub


    ''' <summary>
    ''' MPXerpm hover, which closes the group of motor and speed fields before the MPXt1 to MPXt5
    ''' series.
    ''' </summary>
    Private Sub MPXerpm_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXerpm.MouseHover
        ' German help for MPXerpm hover.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for MPXerpm hover.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub

    'MPXt1
    Private Sub MPXt1Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt1.MouseUp
        ' MPXt1 to MPXt5 follow the same pairing. Each field needs both a MouseUp and a MouseHover
        ' handler to behave like the others, since either event alone leaves one way of reaching
        ' the help unserved.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for the MPXt1 click. The German line is above, after the pairing comment.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub


    ''' <summary>
    ''' MPXt1 hover. Its Handles clause names MPXt1.MouseHover, so it responds to this field only.
    ''' </summary>
    Private Sub MPXt1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt1.MouseHover
        ' German help for MPXt1 hover.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for MPXt1 hover.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub
    'MPXt2
    Private Sub MPXt2Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt2.MouseUp
        ' MPXt2 MouseUp. It shows the same German address message as MPXt1 and the other MPX
        ' fields.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for the MPXt2 click.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub

    ''' <summary>
    ''' MPXt2 hover, the partner of the MouseUp handler above.
    ''' </summary>
    Private Sub MPXt2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt2.MouseHover
        ' German help for MPXt2 hover.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for MPXt2 hover.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub
    'MPXt3
    Private Sub MPXt3Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt3.MouseUp
        ' MPXt3 MouseUp, with the German address help.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for the MPXt3 click.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub

    ''' <summary>
    ''' MPXt3 hover, the partner of the MouseUp handler above.
    ''' </summary>
    Private Sub MPXt3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt3.MouseHover
        ' German help for MPXt3 hover.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for MPXt3 hover.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub
    'MPXt4
    Private Sub MPXt4Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt4.MouseUp
        ' MPXt4 MouseUp, with the German address help.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for the MPXt4 click.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub

    ''' <summary>
    ''' MPXt4 hover, the partner of the MouseUp handler above.
    ''' </summary>
    Private Sub MPXt4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt4.MouseHover
        ' German help for MPXt4 hover.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for MPXt4 hover.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub
    'MPXt5
    Private Sub MPXt5Mouseup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt5.MouseUp
        ' MPXt5 MouseUp. It is the last MPX field handled in this file, and it shows the same
        ' German message.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for the MPXt5 click.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub

    ''' <summary>
    ''' MPXt5 hover, the final handler of the class part. It only writes helpbox, like every handler
    ''' in this file.
    ''' </summary>
    Private Sub MPXt5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt5.MouseHover
        ' German help for MPXt5 hover.
        If language = "DE" Then helpbox.Text = "Sensoradresse für MPX-Telemetrie. Jeder Sensor muss eine andere Adresse haben!" & vbNewLine & "Die Adresse bestimmt die Position des Wertes im Sender-Display." & vbNewLine & vbLf & "Beachten Sie die Hinweise bzgl. M-Link-Telemetrie im Manual!"
        ' English help for MPXt5 hover. When language is neither value, the previous help text
        ' stays in place.
        If language = "EN" Then helpbox.Text = "Sensor's address for MPX telemetry. Each sensor needs to have a unique address!" & vbNewLine & "The address defines the values position in the senser's display." & vbNewLine & vbLf & "Take heed of the reference notes in the manual concerning M-Link telemetry!"
    End Sub

End Class
