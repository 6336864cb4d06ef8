' These handlers keep a form's MPX sensor-address settings and a related check box in step with
' shared fields, and show bilingual help text. Each address combo box owns one fixed slot of the
' 16-entry mpxsensors array (slots 0 to 14 here), and the value 16 stands for "no address"
' whenever the box shows "-". When a combo box changes, its handler reads the new address, writes
' it to its own slot and scans every other assigned slot for the same address; on a clash it puts
' the previous address back in the field and the box. Every handler first returns early when
' selb4() is True and ends by calling showline(), so the shared fields are always updated before
' showline() runs.
Imports System.Xml, System.io
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Strings
Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the check box into the numeric flag LSextrpm, which is 4 when checked and 0 when not,
    ''' then lets showline() act on the new value.
    ''' </summary>
    Private Sub extRPMaffecting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles extRPMaffecting.CheckedChanged
        ' Same early-exit guard as every handler here: when selb4() returns True, nothing is
        ' changed and showline() is not called.
        If selb4() Then Exit Sub
        If extRPMaffecting.Checked = True Then LSextrpm = 4 Else LSextrpm = 0
        showline()
    End Sub

    ''' <summary>
    ''' The click, hover and mouse-up handlers of Label11 all write the same German/English text to
    ''' helpbox, so the help shows up whichever way the label is reached; an edit to the text has to
    ''' be made in all three places.
    ''' </summary>
    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click
        helpbox.Text = "Dieses Programm erzeugt/modifiziert die Konfigurationsdatei ""CONFIG.txt"" und speichert sie auf der SD-Karte." & vbCrLf & "*** Fahren Sie mit der Maus über ein Eingabefeld oder klicken Sie hinein für mehr Hilfe. ***" & vbCrLf & "This program creates/modifies the configuration file ""CONFIG.txt"" and stores it on the SD Card." & vbCrLf & "*** Hover mouse over an input box or click into it for more help. ***" & vbCrLf & _
                       vbLf & "Klicken Sie die Logos oder ""Verbindungen"", um in's Web zu gelangen. / Click the logos or ""Connections"" to get into the Web."
    End Sub

    ''' <summary>
    ''' Same text as the click handler, shown on hover.
    ''' </summary>
    Private Sub Label11_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label11.MouseHover
        helpbox.Text = "Dieses Programm erzeugt/modifiziert die Konfigurationsdatei ""CONFIG.txt"" und speichert sie auf der SD-Karte." & vbCrLf & "*** Fahren Sie mit der Maus über ein Eingabefeld oder klicken Sie hinein für mehr Hilfe. ***" & vbCrLf & "This program creates/modifies the configuration file ""CONFIG.txt"" and stores it on the SD Card." & vbCrLf & "*** Hover mouse over an input box or click into it for more help. ***" & vbCrLf & _
                       vbLf & "Klicken Sie die Logos oder ""Verbindungen"", um in's Web zu gelangen. / Click the logos or ""Connections"" to get into the Web."
    End Sub

    ''' <summary>
    ''' Same text again, shown on mouse-up.
    ''' </summary>
    Private Sub Label11_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label11.MouseUp
        helpbox.Text = "Dieses Programm erzeugt/modifiziert die Konfigurationsdatei ""CONFIG.txt"" und speichert sie auf der SD-Karte." & vbCrLf & "*** Fahren Sie mit der Maus über ein Eingabefeld oder klicken Sie hinein für mehr Hilfe. ***" & vbCrLf & "This program creates/modifies the configuration file ""CONFIG.txt"" and stores it on the SD Card." & vbCrLf & "*** Hover mouse over an input box or click into it for more help. ***" & vbCrLf & _
                       vbLf & "Klicken Sie die Logos oder ""Verbindungen"", um in's Web zu gelangen. / Click the logos or ""Connections"" to get into the Web."

    End Sub

    ''' <summary>
    ''' Template for all the address handlers below, which differ only in the combo box, the field
    ''' and the slot index. This one owns slot 0 of mpxsensors through mpxubatval.
    ''' </summary>
    Private Sub MPXubat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXubat.SelectedIndexChanged
        If selb4() Then Exit Sub
        ' The previous address is kept so it can be put back if the new one clashes with another
        ' slot.
        Dim oldmsa As Integer = mpxubatval
        ' The entry "-" is stored as 16, the "unassigned" value that the clash check skips. Any
        ' other text goes through CInt, so the box's entries must be numeric.
        If MPXubat.Text = "-" Then mpxubatval = 16 Else mpxubatval = CInt(MPXubat.Text)
        ' The slot is written before the clash check, so the loop below compares the other slots
        ' against the new value.
        mpxsensors(0) = mpxubatval
        ' Addresses 0 and 1 only trigger a warning, and only when COMuse is "MPX". The value is
        ' still kept.
        If COMuse = "MPX" And (mpxsensors(0) = 0 Or mpxsensors(0) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        ' Scans all 16 slots, including slot 15, which none of these handlers writes.
        For i = 0 To 15
            ' Slots holding 16 and the handler's own slot are skipped. For example, with
            ' mpxsensors(3) = 5 and "5" chosen here, the check reaches i = 3, finds 5 = 5 and
            ' reverts.
            If mpxsensors(i) = 16 Or i = 0 Then Continue For
            ' A clash puts oldmsa back into mpxubatval, and back into the combo box as "-" when
            ' oldmsa is 16 or as its digits otherwise.
            If mpxsensors(i) = mpxubatval Then
                mpxubatval = oldmsa
                If oldmsa = 16 Then MPXubat.Text = "-" Else MPXubat.Text = oldmsa.ToString
                ' The revert happens whatever COMuse is. Only the message depends on it being
                ' "MPX".
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Called on every path that gets past the guard, whether the address was accepted or
        ' reverted.
        showline()
    End Sub

    ''' <summary>
    ''' Slot 1, field mpximotval. The steps are the same as in the MPXubat handler.
    ''' </summary>
    Private Sub MPXimot_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXimot.SelectedIndexChanged
        If selb4() Then Exit Sub
        Dim oldmsa As Integer = mpximotval
        If MPXimot.Text = "-" Then mpximotval = 16 Else mpximotval = CInt(MPXimot.Text)
        mpxsensors(1) = mpximotval
        If COMuse = "MPX" And (mpxsensors(1) = 0 Or mpxsensors(1) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        For i = 0 To 15
            ' The own-slot skip here is i = 1. For example, if slot 0 holds 3 and "3" is chosen,
            ' the check at i = 0 reverts mpximotval.
            If mpxsensors(i) = 16 Or i = 1 Then Continue For
            If mpxsensors(i) = mpximotval Then
                mpximotval = oldmsa
                If oldmsa = 16 Then MPXimot.Text = "-" Else MPXimot.Text = oldmsa.ToString
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Runs after the field holds either the new address or the reverted one.
        showline()
    End Sub

    ''' <summary>
    ''' Slot 2, field mpxrpmuval. The steps are the same as in the MPXubat handler.
    ''' </summary>
    Private Sub MPXrpmu_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXrpmu.SelectedIndexChanged
        If selb4() Then Exit Sub
        Dim oldmsa As Integer = mpxrpmuval
        ' A "-" entry gives 16, which leaves this sensor out of every other handler's clash check.
        If MPXrpmu.Text = "-" Then mpxrpmuval = 16 Else mpxrpmuval = CInt(MPXrpmu.Text)
        mpxsensors(2) = mpxrpmuval
        If COMuse = "MPX" And (mpxsensors(2) = 0 Or mpxsensors(2) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        For i = 0 To 15
            ' The check skips i = 2 and any slot holding 16.
            If mpxsensors(i) = 16 Or i = 2 Then Continue For
            If mpxsensors(i) = mpxrpmuval Then
                mpxrpmuval = oldmsa
                If oldmsa = 16 Then MPXrpmu.Text = "-" Else MPXrpmu.Text = oldmsa.ToString
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Runs after the address has been accepted or reverted.
        showline()
    End Sub

    ''' <summary>
    ''' Slot 3, field mpxtpaval. The steps are the same as in the MPXubat handler.
    ''' </summary>
    Private Sub MPXtpa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXtpa.SelectedIndexChanged
        If selb4() Then Exit Sub
        Dim oldmsa As Integer = mpxtpaval
        If MPXtpa.Text = "-" Then mpxtpaval = 16 Else mpxtpaval = CInt(MPXtpa.Text)
        mpxsensors(3) = mpxtpaval
        ' Choosing 0 or 1 in MPX mode warns but keeps the value.
        If COMuse = "MPX" And (mpxsensors(3) = 0 Or mpxsensors(3) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        For i = 0 To 15
            ' The check skips i = 3 and any slot holding 16.
            If mpxsensors(i) = 16 Or i = 3 Then Continue For
            If mpxsensors(i) = mpxtpaval Then
                mpxtpaval = oldmsa
                If oldmsa = 16 Then MPXtpa.Text = "-" Else MPXtpa.Text = oldmsa.ToString
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Runs after the address has been accepted or reverted.
        showline()
    End Sub

    ''' <summary>
    ''' Slot 4, field mpxcapaval. The steps are the same as in the MPXubat handler.
    ''' </summary>
    Private Sub MPXcapa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXcapa.SelectedIndexChanged
        If selb4() Then Exit Sub
        Dim oldmsa As Integer = mpxcapaval
        If MPXcapa.Text = "-" Then mpxcapaval = 16 Else mpxcapaval = CInt(MPXcapa.Text)
        mpxsensors(4) = mpxcapaval
        If COMuse = "MPX" And (mpxsensors(4) = 0 Or mpxsensors(4) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        For i = 0 To 15
            ' The check skips i = 4 and any slot holding 16.
            If mpxsensors(i) = 16 Or i = 4 Then Continue For
            If mpxsensors(i) = mpxcapaval Then
                mpxcapaval = oldmsa
                If oldmsa = 16 Then MPXcapa.Text = "-" Else MPXcapa.Text = oldmsa.ToString
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Runs after the address has been accepted or reverted.
        showline()
    End Sub

    ''' <summary>
    ''' Slot 5, field mpxubecval. The steps are the same as in the MPXubat handler.
    ''' </summary>
    Private Sub MPXubec_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXubec.SelectedIndexChanged
        If selb4() Then Exit Sub
        Dim oldmsa As Integer = mpxubecval
        If MPXubec.Text = "-" Then mpxubecval = 16 Else mpxubecval = CInt(MPXubec.Text)
        mpxsensors(5) = mpxubecval
        If COMuse = "MPX" And (mpxsensors(5) = 0 Or mpxsensors(5) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        For i = 0 To 15
            ' The check skips i = 5 and any slot holding 16.
            If mpxsensors(i) = 16 Or i = 5 Then Continue For
            If mpxsensors(i) = mpxubecval Then
                mpxubecval = oldmsa
                ' The combo box is reset to the old address, or to "-" when the old value was 16.
                If oldmsa = 16 Then MPXubec.Text = "-" Else MPXubec.Text = oldmsa.ToString
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Runs after the address has been accepted or reverted.
        showline()
    End Sub

    ''' <summary>
    ''' Slot 6, field mpxibecval. The steps are the same as in the MPXubat handler.
    ''' </summary>
    Private Sub MPXibec_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXibec.SelectedIndexChanged
        If selb4() Then Exit Sub
        Dim oldmsa As Integer = mpxibecval
        If MPXibec.Text = "-" Then mpxibecval = 16 Else mpxibecval = CInt(MPXibec.Text)
        mpxsensors(6) = mpxibecval
        If COMuse = "MPX" And (mpxsensors(6) = 0 Or mpxsensors(6) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        For i = 0 To 15
            ' The check skips i = 6 and any slot holding 16.
            If mpxsensors(i) = 16 Or i = 6 Then Continue For
            If mpxsensors(i) = mpxibecval Then
                mpxibecval = oldmsa
                If oldmsa = 16 Then MPXibec.Text = "-" Else MPXibec.Text = oldmsa.ToString
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Runs after the address has been accepted or reverted.
        showline()
    End Sub

    ''' <summary>
    ''' Slot 7, field mpxerpmval. The steps are the same as in the MPXubat handler.
    ''' </summary>
    Private Sub MPXerpm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXerpm.SelectedIndexChanged
        If selb4() Then Exit Sub
        Dim oldmsa As Integer = mpxerpmval
        If MPXerpm.Text = "-" Then mpxerpmval = 16 Else mpxerpmval = CInt(MPXerpm.Text)
        mpxsensors(7) = mpxerpmval
        If COMuse = "MPX" And (mpxsensors(7) = 0 Or mpxsensors(7) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        For i = 0 To 15
            ' The check skips i = 7 and any slot holding 16.
            If mpxsensors(i) = 16 Or i = 7 Then Continue For
            If mpxsensors(i) = mpxerpmval Then
                mpxerpmval = oldmsa
                If oldmsa = 16 Then MPXerpm.Text = "-" Else MPXerpm.Text = oldmsa.ToString
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Runs after the address has been accepted or reverted.
        showline()
    End Sub

    ''' <summary>
    ''' Slots 8 to 12 belong to MPXt1 through MPXt5 in order. This one uses slot 8 and mpxt1val.
    ''' </summary>
    Private Sub MPXt1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt1.SelectedIndexChanged
        If selb4() Then Exit Sub
        Dim oldmsa As Integer = mpxt1val
        If MPXt1.Text = "-" Then mpxt1val = 16 Else mpxt1val = CInt(MPXt1.Text)
        mpxsensors(8) = mpxt1val
        If COMuse = "MPX" And (mpxsensors(8) = 0 Or mpxsensors(8) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        For i = 0 To 15
            ' The check skips i = 8 and any slot holding 16.
            If mpxsensors(i) = 16 Or i = 8 Then Continue For
            If mpxsensors(i) = mpxt1val Then
                mpxt1val = oldmsa
                If oldmsa = 16 Then MPXt1.Text = "-" Else MPXt1.Text = oldmsa.ToString
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Runs after the address has been accepted or reverted.
        showline()
    End Sub

    ''' <summary>
    ''' Slot 9, field mpxt2val. The steps are the same as in the MPXubat handler.
    ''' </summary>
    Private Sub MPXt2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt2.SelectedIndexChanged
        If selb4() Then Exit Sub
        Dim oldmsa As Integer = mpxt2val
        If MPXt2.Text = "-" Then mpxt2val = 16 Else mpxt2val = CInt(MPXt2.Text)
        mpxsensors(9) = mpxt2val
        If COMuse = "MPX" And (mpxsensors(9) = 0 Or mpxsensors(9) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        For i = 0 To 15
            ' The check skips i = 9 and any slot holding 16.
            If mpxsensors(i) = 16 Or i = 9 Then Continue For
            If mpxsensors(i) = mpxt2val Then
                mpxt2val = oldmsa
                If oldmsa = 16 Then MPXt2.Text = "-" Else MPXt2.Text = oldmsa.ToString
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Runs after the address has been accepted or reverted.
        showline()
    End Sub

    ''' <summary>
    ''' Slot 10, field mpxt3val. The steps are the same as in the MPXubat handler.
    ''' </summary>
    Private Sub MPXt3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt3.SelectedIndexChanged
        If selb4() Then Exit Sub
        Dim oldmsa As Integer = mpxt3val
        If MPXt3.Text = "-" Then mpxt3val = 16 Else mpxt3val = CInt(MPXt3.Text)
        mpxsensors(10) = mpxt3val
        If COMuse = "MPX" And (mpxsensors(10) = 0 Or mpxsensors(10) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        For i = 0 To 15
            ' The check skips i = 10 and any slot holding 16.
            If mpxsensors(i) = 16 Or i = 10 Then Continue For
            If mpxsensors(i) = mpxt3val Then
                mpxt3val = oldmsa
                If oldmsa = 16 Then MPXt3.Text = "-" Else MPXt3.Text = oldmsa.ToString
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Runs after the address has been accepted or reverted.
        showline()
    End Sub

    ''' <summary>
    ''' Slot 11, field mpxt4val. The steps are the same as in the MPXubat handler.
    ''' </summary>
    Private Sub MPXt4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt4.SelectedIndexChanged
        If selb4() Then Exit Sub
        Dim oldmsa As Integer = mpxt4val
        If MPXt4.Text = "-" Then mpxt4val = 16 Else mpxt4val = CInt(MPXt4.Text)
        mpxsensors(11) = mpxt4val
        If COMuse = "MPX" And (mpxsensors(11) = 0 Or mpxsensors(11) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        For i = 0 To 15
            ' The check skips i = 11 and any slot holding 16.
            If mpxsensors(i) = 16 Or i = 11 Then Continue For
            If mpxsensors(i) = mpxt4val Then
                mpxt4val = oldmsa
                If oldmsa = 16 Then MPXt4.Text = "-" Else MPXt4.Text = oldmsa.ToString
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Runs after the address has been accepted or reverted.
        showline()
    End Sub

    ''' <summary>
    ''' Slot 12, field mpxt5val, the last of the five MPXt boxes.
    ''' </summary>
    Private Sub MPXt5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXt5.SelectedIndexChanged
        If selb4() Then Exit Sub
        Dim oldmsa As Integer = mpxt5val
        If MPXt5.Text = "-" Then mpxt5val = 16 Else mpxt5val = CInt(MPXt5.Text)
        mpxsensors(12) = mpxt5val
        If COMuse = "MPX" And (mpxsensors(12) = 0 Or mpxsensors(12) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        For i = 0 To 15
            ' The check skips i = 12 and any slot holding 16.
            If mpxsensors(i) = 16 Or i = 12 Then Continue For
            If mpxsensors(i) = mpxt5val Then
                mpxt5val = oldmsa
                If oldmsa = 16 Then MPXt5.Text = "-" Else MPXt5.Text = oldmsa.ToString
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Runs after the address has been accepted or reverted.
        showline()
    End Sub

    ''' <summary>
    ''' Slot 13, field mpxthrval. The steps are the same as in the MPXubat handler.
    ''' </summary>
    Private Sub MPXTHR_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXTHR.SelectedIndexChanged
        If selb4() Then Exit Sub
        Dim oldmsa As Integer = mpxthrval
        If MPXTHR.Text = "-" Then mpxthrval = 16 Else mpxthrval = CInt(MPXTHR.Text)
        mpxsensors(13) = mpxthrval
        If COMuse = "MPX" And (mpxsensors(13) = 0 Or mpxsensors(13) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        For i = 0 To 15
            ' The check skips i = 13 and any slot holding 16.
            If mpxsensors(i) = 16 Or i = 13 Then Continue For
            If mpxsensors(i) = mpxthrval Then
                mpxthrval = oldmsa
                If oldmsa = 16 Then MPXTHR.Text = "-" Else MPXTHR.Text = oldmsa.ToString
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Runs after the address has been accepted or reverted.
        showline()
    End Sub

    ''' <summary>
    ''' Slot 14, field mpxpwmval, the highest slot any handler here writes.
    ''' </summary>
    Private Sub MPXPWM_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPXPWM.SelectedIndexChanged
        If selb4() Then Exit Sub
        Dim oldmsa As Integer = mpxpwmval
        If MPXPWM.Text = "-" Then mpxpwmval = 16 Else mpxpwmval = CInt(MPXPWM.Text)
        mpxsensors(14) = mpxpwmval
        If COMuse = "MPX" And (mpxsensors(14) = 0 Or mpxsensors(14) = 1) Then MsgBox("Adressen 0 und 1 werden häufig vom Empfänger verwendet!" & vbLf & "Addresses 0 and 1 often used by the receiver!")
        For i = 0 To 15
            ' The check skips i = 14 and any slot holding 16. Slot 15 is still compared.
            If mpxsensors(i) = 16 Or i = 14 Then Continue For
            If mpxsensors(i) = mpxpwmval Then
                mpxpwmval = oldmsa
                If oldmsa = 16 Then MPXPWM.Text = "-" Else MPXPWM.Text = oldmsa.ToString
                If COMuse = "MPX" Then MsgBox("Sensoradressen müssen eindeutig sein. Wählen Sie eine andere Adresse!" & vbLf & "Sensor addresses have to be unique. Choose another address!")
            End If
        Next
        ' Runs after the address has been accepted or reverted, like every address handler above.
        showline()
    End Sub

End Class
