' Turns the hardware-type and firmware choices into the numeric jlogtype, restores the firmware
' choice from a configuration line already read, and keeps the baud-rate correction in step with
' the baud rate while encoding it into brc for showline. The remaining handlers fill helpbox with
' German or English hints and open documentation images full screen in browser controls. Every
' opener saves the form size in MeW and MeH, enlarges the form and raises its overlay labels above
' the browser. Label97_Click reverses this, so a view is expected to be closed through Label97
' before the saved size means anything. The image choice reads the shared CT and pCT values.
Imports System.Drawing.Color
Imports System.Drawing
Imports System.IO.Ports
Imports System.IO
Imports System.DateTime


Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The special-version list only matters when Tselect reads "[DEV]", because JLTS reads
    ''' JLog20select's index only in that branch; for other types the recomputation gives the same
    ''' jlogtype as before.
    ''' </summary>
    Private Sub JLog20select_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles JLog20select.SelectedIndexChanged
        JLTS()
    End Sub


    ''' <summary>
    ''' Sets jlogtype from the hardware type and its firmware list. Tselect's item "JLog2" counts
    ''' by version only while V2select is shown; with JLog2select shown, and for any other text,
    ''' it is 0.
    ''' </summary>
    Private Sub JLTS()
        ' Starting from 0 makes every unmatched case end at 0, including a list whose
        ' SelectedIndex is -1 because nothing is selected, or an index past the listed cases.
        jlogtype = 0
        If Tselect.Text = "JLog1" Then
            ' Example: with the first hardware type and V1select on its third item (index 2),
            ' jlogtype becomes 1278.
            Select Case V1select.SelectedIndex
                Case 0 : jlogtype = 124
                Case 1 : jlogtype = 127
                Case 2 : jlogtype = 1278
            End Select
        ElseIf Tselect.Text = "JLog2" And V2select.Visible Then
            Select Case V2select.SelectedIndex
                Case 0 : jlogtype = 231
                Case 1 : jlogtype = 232
                Case 2 : jlogtype = 2330
            End Select
        ElseIf Tselect.Text = "[DEV]" Then
            ' Each branch reads only its own list, so changing a list that belongs to another
            ' hardware type does not alter the result.
            Select Case JLog20select.SelectedIndex
                Case 0 : jlogtype = 23310
                Case 1 : jlogtype = 23311
            End Select
        ElseIf Tselect.Text = "[CMT]" Then
            ' "[CMT]" gets a fixed value whatever the firmware lists hold.
            jlogtype = 999
        End If
    End Sub

    ''' <summary>
    ''' Restores the variant of the line just read. Field 47 holds the code that showline writes
    ''' there: CT, or pCT for the MEZON entries. The codes follow the order of JLog2select's items;
    ''' 99, a missing field or a code no item yields selects "none selected".
    ''' </summary>
    Private Sub recognize_jlogtype()
        ' Position in this array is the JLog2select item index, so the search below returns the
        ' item to select directly. 99 sits at both index 0 and index 1; IndexOf returns the first
        ' match, so 99 always maps to item 0. Example: a field value of 121 is found at index 3,
        ' and item 3 gets selected.
        Dim codes() As Integer = {99, 99, 111, 121, 41, 51, 31, 112, 122, 42, 52, 32, 113, 123, 43, 53, 33, 114, 124, 44, 54, 34, _
                                  115, 125, 45, 55, 35, 116, 126, 46, 56, 36, 118, 128, 48, 58, 38}
        ' conflineRead is taken as a comma-separated line; fields(47) is its 48th field.
        Dim fields() As String = Split(conflineRead, ",")
        Dim code As Integer = 99
        ' The UBound check keeps a short line from raising an index error and leaves code at 99.
        ' Val reads the leading number of the field, so text with no leading number gives 0, which
        ' the array lacks.
        If UBound(fields) >= 47 Then code = Val(fields(47))
        ' IndexOf returns -1 for a code absent from the array, which the next line turns into item
        ' 0.
        Dim i As Integer = Array.IndexOf(codes, code)
        If i < 0 Then i = 0

        ' Hiding V2select before JLTS runs sends JLTS past its version branch, so jlogtype is 0
        ' after this call.
        Tselect.Text = "JLog2"
        Tselect.Visible = False
        V2select.Visible = False
        ' The restore always switches to the JLog2select list, hiding the type selector and the
        ' other version list.
        JLog2select.Visible = True
        JLTS()
        ' As in the self-reset of JLog2select_SelectedIndexChanged, "none selected" comes first, so
        ' the handler runs even when the entry is already selected.
        readCT = True
        JLog2select.SelectedIndex = 0
        JLog2select.SelectedIndex = i
        ' readCT is set only around the two index assignments, so the flag is True only while the
        ' handler calls they trigger are running.
        readCT = False
    End Sub

    ''' <summary>
    ''' The JIVE baud correction works only at 9600 baud. At any other rate it is disabled, and a
    ''' correction other than 0 is set back to 0, told once per read.
    ''' </summary>
    Private Sub jbchandler()
        ' Only exactly 9600 enables the correction; the control and its label are enabled or
        ' disabled together.
        jbcena = (baud = 9600)
        BaudrateCorr.Enabled = jbcena
        Label96.Enabled = jbcena
        ' Setting Value from a nonzero number to 0 raises BaudrateCorr_ValueChanged, which sets
        ' brc to 0 and redraws through showline before the message appears.
        If Not jbcena And BaudrateCorr.Value <> 0 Then
            BaudrateCorr.Value = 0
            ' This method never clears jbcmsgshown, so once the message has been shown, later
            ' resets stay silent until the flag is cleared again.
            If Not jbcmsgshown Then
                MsgBox("Die Baudratenkorrektur wirkt nur bei ""JIVE"" bzw. 9600 Baud und wurde auf 0 gesetzt." & vbLf & _
                       "The baud rate correction is effective only with ""JIVE"" or 9600 baud and was set to 0.")
                jbcmsgshown = True
            End If
        End If
    End Sub

    Private Sub BaudrateCorr_ValueChanged(sender As System.Object, e As System.EventArgs) Handles BaudrateCorr.ValueChanged
        ' Negative settings are stored as magnitude times 16 plus 128, positive ones as value
        ' times 16. Example: -2 gives 2*16+128 = 160, +3 gives 48, 0 gives 0. For magnitudes up to
        ' 7 the result fits in one byte, with 128 marking the negative side.
        If BaudrateCorr.Value < 0 Then brc = BaudrateCorr.Value * (-16) + 128 Else brc = BaudrateCorr.Value * 16
        ' showline runs after brc is updated, so the displayed line reflects the new correction.
        showline()
    End Sub


    Private Sub BaudrateCorr_MouseUp(sender As System.Object, e As System.EventArgs) Handles BaudrateCorr.MouseUp
        ' MouseUp and MouseHover write identical text. A language value other than "DE" or "EN"
        ' leaves helpbox unchanged.
        If language = "DE" Then helpbox.Text = "Selten: Die Taktfrequenz eines Prozessors im JIVE kann abweichen, wodurch JLog den Datenstrom nur noch teilweise versteht. Hier kann die Baudrate von JLog entsprechend angepasst werden. Mit einem untersuchten JIVE-Exemplar waren -2 erforderlich. Nur wirksam, wenn die Baudrate als ""JIVE"" bzw. 9600 eingestellt ist."
        If language = "EN" Then helpbox.Text = "Rare: The clock speed of a processor in the JIVE may vary, so JLog is only partially able to read the data stream. Here, JLog's baud rate can be adjusted accordingly. With an examined exemplar of a JIVE -2 were required. Effective only when the baud rate is set to ""JIVE"" or 9600 respectively."
    End Sub

    Private Sub BaudrateCorr_MouseHover(sender As System.Object, e As System.EventArgs) Handles BaudrateCorr.MouseHover
        If language = "DE" Then helpbox.Text = "Selten: Die Taktfrequenz eines Prozessors im JIVE kann abweichen, wodurch JLog den Datenstrom nur noch teilweise versteht. Hier kann die Baudrate von JLog entsprechend angepasst werden. Mit einem untersuchten JIVE-Exemplar waren -2 erforderlich. Nur wirksam, wenn die Baudrate als ""JIVE"" bzw. 9600 eingestellt ist."
        If language = "EN" Then helpbox.Text = "Rare: The clock speed of a processor in the JIVE may vary, so JLog is only partially able to read the data stream. Here, JLog's baud rate can be adjusted accordingly. With an examined exemplar of a JIVE -2 were required. Effective only when the baud rate is set to ""JIVE"" or 9600 respectively."
    End Sub


    ''' <summary>
    ''' Tselect, V1select, V2select, V20select, JLog2select and JLog20select each have a MouseUp and
    ''' a MouseHover handler that write the same text, so a click and hovering give the same hint.
    ''' </summary>
    Private Sub Tselect_MouseUp(sender As System.Object, e As System.EventArgs) Handles Tselect.MouseUp
        If language = "DE" Then helpbox.Text = "Wählen Sie hier den Hardwaretyp des JLog."
        If language = "EN" Then helpbox.Text = "Select here the hardware type of the JLog."
    End Sub
    Private Sub Tselect_MouseHover(sender As System.Object, e As System.EventArgs) Handles Tselect.MouseHover
        If language = "DE" Then helpbox.Text = "Wählen Sie hier den Hardwaretyp des JLog."
        If language = "EN" Then helpbox.Text = "Select here the hardware type of the JLog."
    End Sub

    Private Sub V1select_MouseUp(sender As System.Object, e As System.EventArgs) Handles V1select.MouseUp
        If language = "DE" Then helpbox.Text = "Wählen Sie hier die Firmware-Version."
        If language = "EN" Then helpbox.Text = "Select here the firmware version."
    End Sub
    Private Sub V1select_MouseHover(sender As System.Object, e As System.EventArgs) Handles V1select.MouseHover
        If language = "DE" Then helpbox.Text = "Wählen Sie hier die Firmware-Version."
        If language = "EN" Then helpbox.Text = "Select here the firmware version."
    End Sub

    Private Sub V2select_MouseUp(sender As System.Object, e As System.EventArgs) Handles V2select.MouseUp
        If language = "DE" Then helpbox.Text = "Wählen Sie hier die Firmware-Version."
        If language = "EN" Then helpbox.Text = "Select here the firmware version."
    End Sub
    Private Sub V2select_MouseHover(sender As System.Object, e As System.EventArgs) Handles V2select.MouseHover
        If language = "DE" Then helpbox.Text = "Wählen Sie hier die Firmware-Version."
        If language = "EN" Then helpbox.Text = "Select here the firmware version."
    End Sub

    Private Sub V20select_MouseUp(sender As System.Object, e As System.EventArgs) Handles V20select.MouseUp
        If language = "DE" Then helpbox.Text = "Wählen Sie hier die Firmware-Version."
        If language = "EN" Then helpbox.Text = "Select here the firmware version."

    End Sub
    Private Sub V20select_MouseHover(sender As System.Object, e As System.EventArgs) Handles V20select.MouseHover
        If language = "DE" Then helpbox.Text = "Wählen Sie hier die Firmware-Version."
        If language = "EN" Then helpbox.Text = "Select here the firmware version."
    End Sub


    Private Sub JLog2select_MouseUp(sender As System.Object, e As System.EventArgs) Handles JLog2select.MouseUp
        If language = "DE" Then helpbox.Text = "Wählen Sie hier die Firmware-Version."
        If language = "EN" Then helpbox.Text = "Select here the firmware version."
    End Sub
    Private Sub JLog2select_MouseHover(sender As System.Object, e As System.EventArgs) Handles JLog2select.MouseHover
        If language = "DE" Then helpbox.Text = "Wählen Sie hier die Firmware-Version."
        If language = "EN" Then helpbox.Text = "Select here the firmware version."
    End Sub
    ''' <summary>
    ''' The special-version list gets its own wording; the other firmware lists share one hint.
    ''' </summary>
    Private Sub JLog20select_MouseUp(sender As System.Object, e As System.EventArgs) Handles JLog20select.MouseUp
        If language = "DE" Then helpbox.Text = "Wählen Sie hier eine Firmware-SPEZIALversion, wenn zutreffend."
        If language = "EN" Then helpbox.Text = "Select here a SPECIAL firmware version if applicable."
    End Sub
    Private Sub JLog20select_MouseHover(sender As System.Object, e As System.EventArgs) Handles JLog20select.MouseHover
        If language = "DE" Then helpbox.Text = "Wählen Sie hier eine Firmware-SPEZIALversion, wenn zutreffend."
        If language = "EN" Then helpbox.Text = "Select here a SPECIAL firmware version if applicable."
    End Sub

    Private Sub Label31_Click(sender As System.Object, e As System.EventArgs) Handles Label31.Click
        ' The browser and its overlay labels are made visible before the form grows, so they are
        ' shown at once in the enlarged window.
        WebBrowser1.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        Label107.Visible = True
        ' MeW and MeH hold the size that Label97_Click restores; each opener overwrites them with
        ' the current size.
        MeW = Me.Width
        MeH = Me.Height
        ' The form covers the full width of the primary screen and its height less 30 pixels,
        ' whichever screen the form was on.
        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Me.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30

        Me.Top = 0
        Me.Left = 0
        ' The browser gets the same size as the enlarged form, so it fills the window from the
        ' top-left corner.
        WebBrowser1.Size = New System.Drawing.Size(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - 0, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30)
        ' BringToFront puts each control above the ones raised before it, so the labels raised
        ' after the browser stay clickable on top of it.
        WebBrowser1.BringToFront()
        Label107.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()

    End Sub

    ''' <summary>
    ''' Works like Label31_Click, using WebBrowser4 and Label108 as its heading label.
    ''' </summary>
    Private Sub Label106_Click(sender As System.Object, e As System.EventArgs) Handles Label106.Click
        WebBrowser4.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        Label108.Visible = True
        MeW = Me.Width
        MeH = Me.Height
        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Me.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30

        Me.Top = 0
        Me.Left = 0
        WebBrowser4.Size = New System.Drawing.Size(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - 0, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30)
        WebBrowser4.BringToFront()
        Label108.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()
    End Sub

    'Back to main
    Private Sub Label97_Click(sender As System.Object, e As System.EventArgs) Handles Label97.Click
        ' Size is restored, but Top and Left keep the top-left position set by the opener.
        Me.Width = MeW
        Me.Height = MeH
        ' All browsers and overlay labels are hidden without checking which view was open, so one
        ' handler closes every view.
        WebBrowser1.Visible = False
        WebBrowser2.Visible = False
        WebBrowser22.Visible = False
        WebBrowser3.Visible = False
        WebBrowser4.Visible = False
        WebBrowser5.Visible = False
        WebBrowser6.Visible = False
        WebBrowser7.Visible = False
        WebBrowser8.Visible = False
        Label97.Visible = False
        Label102.Visible = False
        Label107.Visible = False
        Label108.Visible = False
        Label109.Visible = False
        Label110.Visible = False
        Label111.Visible = False
        Label103.Visible = False
        Label104.Visible = False
        Label105.Visible = False
    End Sub


    Private Sub Label98_Click(sender As System.Object, e As System.EventArgs) Handles Label98.Click
        ' Only "DE" picks WebBrowser6 and Label109; any other language value, not just "EN", gets
        ' WebBrowser7 and Label110.
        If language = "DE" Then WebBrowser6.Visible = True Else WebBrowser7.Visible = True
        If language = "DE" Then Label109.Visible = True Else Label110.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        MeW = Me.Width
        MeH = Me.Height
        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Me.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30

        Me.Top = 0
        Me.Left = 0
        ' The size and z-order calls follow the same language test, so they act on the browser
        ' made visible above.
        If language = "DE" Then WebBrowser6.Size = New System.Drawing.Size(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30) Else WebBrowser7.Size = New System.Drawing.Size(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30)
        If language = "DE" Then WebBrowser6.BringToFront() Else WebBrowser7.BringToFront()
        If language = "DE" Then Label109.BringToFront() Else Label110.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()
    End Sub

    ''' <summary>
    ''' Unlike the other openers, this one enlarges the form before showing the browser.
    ''' </summary>
    Private Sub Label99_Click(sender As System.Object, e As System.EventArgs) Handles Label99.Click
        MeW = Me.Width
        MeH = Me.Height
        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Me.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30

        Me.Top = 0
        Me.Left = 0
        WebBrowser3.Size = New System.Drawing.Size(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30)
        WebBrowser3.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        Label104.Visible = True
        ' A pCT of 0 means the image is chosen by CT; any other pCT uses the list further down and
        ' ignores CT.
        If pCT = 0 Then
            ' 60 to 89 is one range; any CT outside it, including 0 or negatives, takes the second
            ' list.
            If CT >= 60 And CT < 90 Then
                Label104.Text = "JLog2"
                ' None of these lists has a Case Else, so an unlisted CT leaves WebBrowser3
                ' showing whatever it showed before while the heading label still changes.
                Select Case CT
                    Case 61, 62 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/2013/01/JLog2+JETIMPXHoTTv4JR+JIVE2.jpg", System.UriKind.Absolute)
                    Case 71, 72 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/2013/01/JLog2+JETIMPXHoTTv4JR+CC1.jpg", System.UriKind.Absolute)
                    Case 63 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/2013/01/JLog2+SBUS2+JIVE__JSend1.jpg", System.UriKind.Absolute)
                    Case 73 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/2013/01/JLog2+SBUS2+CC__JSend1.jpg", System.UriKind.Absolute)
                    Case 64 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/2013/01/JLog2+HiTec+JIVE__JSend2.jpg", System.UriKind.Absolute)
                    Case 74 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/2013/01/JLog2+HiTec+CC__JSend+JCC2.jpg", System.UriKind.Absolute)
                    Case 65 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/2013/01/JLog2+bootloader-SBL3SPEK+SPEKTRUM+JIVE.jpg", System.UriKind.Absolute)
                    Case 75 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/2013/01/JLog2+bootloaderSBL3SPEK+SPEKTRUM+CC.jpg", System.UriKind.Absolute)
                    ' 66 and 76 reuse the images of 61 and 71, as 62 and 72 do.
                    Case 66 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/2013/01/JLog2+JETIMPXHoTTv4JR+JIVE2.jpg", System.UriKind.Absolute)
                    Case 76 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/2013/01/JLog2+JETIMPXHoTTv4JR+CC1.jpg", System.UriKind.Absolute)
                    Case 81 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/2013/01/JLog2+JHoTTv4+C200__JSend.jpg", System.UriKind.Absolute)
                    Case 82 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/2013/01/JLog2+SBUS2+C200__JSend.jpg", System.UriKind.Absolute)
                End Select
            Else
                ' CT values outside 60 to 89 are labelled JLog2.6 and take their diagrams from
                ' this list.
                Label104.Text = "JLog2.6"
                Select Case CT
                    Case 51, 52, 56 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/26-G_E-2.jpg", System.UriKind.Absolute)
                    Case 58 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/26-G_FR-.jpg", System.UriKind.Absolute)
                    Case 53 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/26-G_Fc-.jpg", System.UriKind.Absolute)
                    Case 54 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload/wiring/JLog25_BLC+T_HiTec.jpg", System.UriKind.Absolute)
                    Case 55 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload/wiring/JLog25_BLC+T_SPEKTRUM.jpg", System.UriKind.Absolute)
                    ' Pairs such as 111 and 112 or 41 and 42 share one image, and 116 and 46 reuse
                    ' the images of 111 and 41.
                    Case 111, 112 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/JLog25_JIVE_JETI-HoTT-JR-MPX.jpg", System.UriKind.Absolute)
                    Case 121, 122 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/26-CC_E-3.jpg", System.UriKind.Absolute)
                    Case 41, 42 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/JLog25_KOSMIK_JETI-HoTT-JR-MPX.jpg", System.UriKind.Absolute)
                    Case 113 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/JLog25_JIVE_S.BUS2.jpg", System.UriKind.Absolute)
                    Case 123 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/26-CC_Fc-3.jpg", System.UriKind.Absolute)
                    Case 43 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/JLog25_KOSMIK_S.BUS2.jpg", System.UriKind.Absolute)
                    Case 114 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/JLog25_JIVE_HiTec.jpg", System.UriKind.Absolute)
                    Case 124 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/26-CC_H-3.jpg", System.UriKind.Absolute)
                    Case 44 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/JLog25_KOSMIK_HiTec.jpg", System.UriKind.Absolute)
                    Case 115 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/JLog25_JIVE_SPEKTRUM.jpg", System.UriKind.Absolute)
                    Case 125 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/26-CC_S-3.jpg", System.UriKind.Absolute)
                    Case 45 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/JLog25_KOSMIK_SPEKTRUM.jpg", System.UriKind.Absolute)
                    Case 116 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/JLog25_JIVE_JETI-HoTT-JR-MPX.jpg", System.UriKind.Absolute)
                    Case 118 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/26-J_FR-.jpg", System.UriKind.Absolute)
                    Case 126 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/26-CC_E-3.jpg", System.UriKind.Absolute)
                    Case 128 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/26-CC_FR-3.jpg", System.UriKind.Absolute)
                    Case 46 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/JLog25_KOSMIK_JETI-HoTT-JR-MPX.jpg", System.UriKind.Absolute)
                    Case 48 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/26-K_FR-.jpg", System.UriKind.Absolute)
                End Select

            End If
        Else
            ' In the pCT branch Label104.Text is not set, so the heading keeps its last text.
            Select Case pCT
                Case 31 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/MEZON-JETI.jpg", System.UriKind.Absolute)
                Case 32 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/MEZON-HOTT.jpg", System.UriKind.Absolute)
                Case 33 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/MEZON-FUTABA.jpg", System.UriKind.Absolute)
                Case 34 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/MEZON-HITEC.jpg", System.UriKind.Absolute)
                Case 35 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/MEZON-SPEKTRUM.jpg", System.UriKind.Absolute)
                Case 36 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/MEZON-JR-MPX.jpg", System.UriKind.Absolute)
                Case 38 : WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/MEZON-FRSKY.jpg", System.UriKind.Absolute)
            End Select
        End If

        ' Raising the labels last keeps them above the browser in every branch.
        WebBrowser3.BringToFront()
        Label104.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()

    End Sub
    ''' <summary>
    ''' Always labels the view with the same heading and always loads a page, since the chain below
    ''' ends in a default.
    ''' </summary>
    Private Sub Label115_Click(sender As System.Object, e As System.EventArgs) Handles Label115.Click
        MeW = Me.Width
        MeH = Me.Height
        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Me.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30

        Me.Top = 0
        Me.Left = 0
        WebBrowser3.Size = New System.Drawing.Size(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30)
        WebBrowser3.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        Label104.Visible = True
        Label104.Text = "JLog2.6"
        ' The tests run in order: a CT in the set 51 to 56 or 58 wins, then CT 125, then any
        ' positive pCT, else the default image. Example: CT 125 with pCT 31 loads the 125 image,
        ' because the CT test comes first.
        If CT = 51 Or CT = 52 Or CT = 53 Or CT = 54 Or CT = 55 Or CT = 56 Or CT = 58 Then WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/26-G_E-3.jpg", System.UriKind.Absolute) Else If CT = 125 Then WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/26-CC_S-4.jpg", System.UriKind.Absolute) Else If pCT > 0 Then WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/MEZON.png", System.UriKind.Absolute) Else WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/JLog26.png", System.UriKind.Absolute)

        WebBrowser3.BringToFront()
        Label104.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()
    End Sub


    ''' <summary>
    ''' The page is chosen before the form is touched, so the no-match case can leave without
    ''' changing anything.
    ''' </summary>
    Private Sub Label120_Click(sender As System.Object, e As System.EventArgs) Handles Label120.Click
        If CT = 51 Or CT = 52 Or CT = 53 Or CT = 54 Or CT = 55 Or CT = 56 Or CT = 58 Then
            WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/JLog26.png", System.UriKind.Absolute)
        Else
            ' With no matching CT and pCT of 0 or less, the handler beeps and returns before MeW
            ' and MeH are saved, so the window and the saved size stay as they were.
            If CT = 125 Then WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/26-CC_S-5.jpg", System.UriKind.Absolute) Else If pCT > 0 Then WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog_autodownload26/wiring/MEZON-overview.png", System.UriKind.Absolute) Else Beep() : Return
        End If
        MeW = Me.Width
        MeH = Me.Height
        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Me.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30

        Me.Top = 0
        Me.Left = 0
        WebBrowser3.Size = New System.Drawing.Size(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30)
        WebBrowser3.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        Label104.Visible = True
        Label104.Text = "JLog2.6"

        WebBrowser3.BringToFront()
        Label104.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()

    End Sub

    ''' <summary>
    ''' Either condition loads the same page; for any other CT with pCT of 0 or less the handler
    ''' beeps and returns before resizing.
    ''' </summary>
    Private Sub Label121_Click(sender As System.Object, e As System.EventArgs) Handles Label121.Click

        If CT = 125 Then WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/JLog26.png", System.UriKind.Absolute) Else If pCT > 0 Then WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog26/wiring/JLog26.png", System.UriKind.Absolute) Else Beep() : Return
        MeW = Me.Width
        MeH = Me.Height
        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Me.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30

        Me.Top = 0
        Me.Left = 0
        WebBrowser3.Size = New System.Drawing.Size(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30)
        WebBrowser3.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        Label104.Visible = True
        Label104.Text = "JLog2.6"
        WebBrowser3.BringToFront()
        Label104.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()
    End Sub
    ''' <summary>
    ''' Opens one fixed image in WebBrowser3 with the same enlargement and z-order steps as the
    ''' click openers, but does not depend on CT or pCT.
    ''' </summary>
    Private Sub JLog25_Adaptor()
        MeW = Me.Width
        MeH = Me.Height
        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Me.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30

        Me.Top = 0
        Me.Left = 0
        WebBrowser3.Size = New System.Drawing.Size(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30)
        WebBrowser3.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        Label104.Text = "JLog2.6"
        Label104.Visible = True

        ' The Url is set after the browser is shown and sized, so it loads in the enlarged view.
        WebBrowser3.Url = New System.Uri("http://logger-docs.example/wp-content/uploads/JLog25/wiring/JLog25_sensors.jpg", System.UriKind.Absolute)
        WebBrowser3.BringToFront()
        Label104.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()

    End Sub

    ''' <summary>
    ''' Clicking PictureBox15 hides all eight pictures, both the 22 and 24 group and the 25 to 29
    ''' group.
    ''' </summary>
    Private Sub PictureBox15_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox15.Click
        PictureBox15.Visible = False
        PictureBox22.Visible = False
        PictureBox24.Visible = False
        PictureBox25.Visible = False
        PictureBox26.Visible = False
        PictureBox27.Visible = False
        PictureBox28.Visible = False
        PictureBox29.Visible = False
    End Sub


    ''' <summary>
    ''' PictureBox22 and PictureBox24 hide each other, so clicking either one hides both.
    ''' </summary>
    Private Sub PictureBox22_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox22.Click
        PictureBox22.Visible = False
        PictureBox24.Visible = False
    End Sub
    Private Sub PictureBox24_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox24.Click
        PictureBox22.Visible = False
        PictureBox24.Visible = False
    End Sub

    ''' <summary>
    ''' Hides the five pictures from 25 to 29 together and leaves PictureBox15, 22 and 24 as they
    ''' are.
    ''' </summary>
    Private Sub PictureBox25_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox25.Click
        PictureBox25.Visible = False
        PictureBox26.Visible = False
        PictureBox27.Visible = False
        PictureBox28.Visible = False
        PictureBox29.Visible = False
    End Sub


    ''' <summary>
    ''' Does the same as PictureBox25_Click, so clicking either picture hides the same group.
    ''' </summary>
    Private Sub PictureBox26_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox26.Click
        PictureBox25.Visible = False
        PictureBox26.Visible = False
        PictureBox27.Visible = False
        PictureBox28.Visible = False
        PictureBox29.Visible = False
    End Sub
End Class
