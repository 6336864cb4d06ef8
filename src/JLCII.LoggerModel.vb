' Shows or hides the version selectors to match the logger type picked in Tselect, and presets the
' text of some of them. JLTS then runs after each change of type, V1select or V2select. Each
' branch compares Tselect.Text exactly, so an unmatched value leaves visibility as it was.
Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    Private Sub Tselect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tselect.SelectedIndexChanged
        If Tselect.Text = "JLog1" Then
            V1select.Visible = True
            V1select.Text = "2.81, 2.82"
            V2select.Visible = False
            V20select.Visible = False
            JLog2select.Visible = False
            JLog20select.Visible = False
        End If

        ' "[CMT]" hides all five selectors, leaving no version choice visible.
        If Tselect.Text = "[CMT]" Then
            V1select.Visible = False
            V2select.Visible = False
            V20select.Visible = False
            JLog2select.Visible = False
            JLog20select.Visible = False
        End If

        If Tselect.Text = "[DEV]" Then
            V1select.Visible = False
            V2select.Visible = False
            V20select.Visible = False
            ' V20select gets its text while staying hidden; JLog20select is the selector shown for
            ' "[DEV]".
            V20select.Text = "3.2.2"
            JLog2select.Visible = False
            JLog20select.Visible = True
            JLog20select.Text = "      ----"
        End If

        If Tselect.Text = "JLog2" Then
            V1select.Visible = False
            V2select.Visible = False
            ' V2select is preset but hidden, as JLog2select is shown instead.
            V2select.Text = "3.2.2"
            V20select.Visible = False
            JLog2select.Visible = True
            JLog20select.Visible = False
        End If

        ' Runs even when no branch above matched.
        JLTS()
    End Sub

    Private Sub V1select_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles V1select.SelectedIndexChanged
        JLTS()
    End Sub

    Private Sub V2select_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles V2select.SelectedIndexChanged
        JLTS()
    End Sub

End Class
