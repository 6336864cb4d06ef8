' Handles selection changes on the form's configuration drop-downs. A motor choice becomes a pole
' count, a telemetry choice becomes the shared COMuse and COMsetever strings, and the sub-device
' choice sets the TWIbus flag. Every handler writes its form-level field first and then calls
' ProcessHardwareConfig, so that routine reads the new value. Handlers that start by calling
' selb4() do nothing when it returns True. The others run on every selection change, including
' changes made from code.
Option Strict Off


Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the chosen motor into a pole count in rpmpolenumber, or reads the text as a number
    ''' when it names no listed motor.
    ''' </summary>
    Private Sub rpmPoles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rpmPoles.SelectedIndexChanged

        If selb4() Then Exit Sub

        rpmpolenumber = 99

        Select Case rpmPoles.Text
            Case " KIRA" : rpmpolenumber = 2
            Case " FUN" : rpmpolenumber = 2
            Case " KBM" : rpmpolenumber = 4
            Case " Align250SP" : rpmpolenumber = 6
            Case " Align400x" : rpmpolenumber = 6
            Case " Align450x" : rpmpolenumber = 6
            Case " Align500x" : rpmpolenumber = 6
            Case " Align600x" : rpmpolenumber = 6
            Case " Align650x" : rpmpolenumber = 6
            Case " HK2221" : rpmpolenumber = 6
            Case " HK3026-1600" : rpmpolenumber = 6
            Case " HK3026-1900" : rpmpolenumber = 6
            Case " TANGO" : rpmpolenumber = 6
            Case " A40" : rpmpolenumber = 8
            Case " A50 ET" : rpmpolenumber = 8
            Case " HK3026-1000" : rpmpolenumber = 8
            Case " HK3026-1210" : rpmpolenumber = 8
            Case " HK4015" : rpmpolenumber = 8
            Case " HK4020" : rpmpolenumber = 8
            Case " HK4025" : rpmpolenumber = 8
            Case " HK4035-xxx" : rpmpolenumber = 8
            Case " HK4225" : rpmpolenumber = 8
            Case " Align700M" : rpmpolenumber = 10
            Case " Align700MX" : rpmpolenumber = 10
            Case " PYRO" : rpmpolenumber = 10
            Case " HK3026-880" : rpmpolenumber = 10
            Case " HK3026-1400" : rpmpolenumber = 10
            Case " HKIII 4025" : rpmpolenumber = 10
            Case " HK4035-560" : rpmpolenumber = 10
            Case " ORBIT 25-08" : rpmpolenumber = 10
            Case " ORBIT 30-12" : rpmpolenumber = 10
            Case " PYRO xxx" : rpmpolenumber = 10
            Case " PYRO 600-11" : rpmpolenumber = 10
            Case " PYRO 600-12" : rpmpolenumber = 10
            Case " PYRO 650" : rpmpolenumber = 10
            Case " PYRO 700" : rpmpolenumber = 10
            Case " KORA" : rpmpolenumber = 14
            Case " KORATOP" : rpmpolenumber = 14
            Case " PYRO 600-8" : rpmpolenumber = 14
            Case " PYRO 600-9" : rpmpolenumber = 14
            Case " DANCER" : rpmpolenumber = 16
        End Select


        ' Unlisted text must be numeric, for example " 12", which CInt turns into 12. Text that is
        ' not a number makes CInt throw here, so ProcessHardwareConfig is not reached.
        If rpmpolenumber = 99 Then rpmpolenumber = CInt(rpmPoles.Text)

        ' Called only after rpmpolenumber holds its final value, so the configuration never sees
        ' the 99 marker from a listed motor.
        ProcessHardwareConfig()

    End Sub

    Private Sub Telemetry_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Telemetry.SelectedIndexChanged

        If selb4() Then Exit Sub

        ' Both fields get the same string; any later code that reads either one sees this
        ' selection.
        COMuse = Telemetry.Text
        COMsetever = COMuse
        ProcessHardwareConfig()

    End Sub

    ''' <summary>
    ''' Unlike Telemetry, this handler has no selb4() check, so it updates COMuse and reprocesses on
    ''' every index change.
    ''' </summary>
    Private Sub Telemetry_reduced_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Telemetry_reduced.SelectedIndexChanged

        COMuse = Telemetry_reduced.Text
        COMsetever = COMuse
        ProcessHardwareConfig()


    End Sub
    Private Sub Telemetry_reduced_CC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Telemetry_reduced_CC.SelectedIndexChanged

        COMuse = Telemetry_reduced_CC.Text
        COMsetever = COMuse
        ProcessHardwareConfig()

    End Sub
    Private Sub Telemetry_reduced2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Telemetry_reduced2.SelectedIndexChanged

        ' Only this and the reduced3 telemetry handler, among the reduced variants, return early
        ' when selb4() is True.
        If selb4() Then Exit Sub
        COMuse = Telemetry_reduced2.Text
        COMsetever = COMuse
        ProcessHardwareConfig()


    End Sub

    Private Sub Telemetry_reduced3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Telemetry_reduced3.SelectedIndexChanged


        If selb4() Then Exit Sub
        COMuse = Telemetry_reduced3.Text
        COMsetever = COMuse
        ProcessHardwareConfig()

    End Sub

    ''' <summary>
    ''' The JTX, CC, Jbase, JR and FR handlers from here on all repeat the same steps without a
    ''' selb4() check: copy the text into COMuse and COMsetever, then reprocess.
    ''' </summary>
    Private Sub telemetry_JTX_SelectedIndexChanged(sender As Object, e As EventArgs) Handles telemetry_JTX.SelectedIndexChanged

        COMuse = telemetry_JTX.Text
        COMsetever = COMuse
        ProcessHardwareConfig()

    End Sub
    Private Sub Telemetry_CC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Telemetry_CC.SelectedIndexChanged

        COMuse = Telemetry_CC.Text
        COMsetever = COMuse
        ProcessHardwareConfig()

    End Sub

    Private Sub Telemetry_Jbase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Telemetry_Jbase.SelectedIndexChanged

        COMuse = Telemetry_Jbase.Text
        COMsetever = COMuse
        ProcessHardwareConfig()

    End Sub

    Private Sub telemetry_JTX_CC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles telemetry_JTX_CC.SelectedIndexChanged

        COMuse = telemetry_JTX_CC.Text
        COMsetever = COMuse
        ProcessHardwareConfig()

    End Sub

    Private Sub telemetry_JR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles telemetry_JR.SelectedIndexChanged

        COMuse = telemetry_JR.Text
        COMsetever = COMuse
        ProcessHardwareConfig()

    End Sub

    Private Sub telemetry_JR_CC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles telemetry_JR_CC.SelectedIndexChanged

        COMuse = telemetry_JR_CC.Text
        COMsetever = COMuse
        ProcessHardwareConfig()

    End Sub

    Private Sub telemetry_FR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles telemetry_FR.SelectedIndexChanged

        COMuse = telemetry_FR.Text
        COMsetever = COMuse
        ProcessHardwareConfig()

    End Sub

    Private Sub telemetry_FR_CC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles telemetry_FR_CC.SelectedIndexChanged

        COMuse = telemetry_FR_CC.Text
        COMsetever = COMuse
        ProcessHardwareConfig()

    End Sub

    Private Sub SubDevices_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SubDevices.SelectedIndexChanged

        If selb4() Then Exit Sub

        ' Only the exact text "present" enables the bus. Any other text, including an empty
        ' selection, sets TWIbus to False.
        If SubDevices.Text = "present" Then
            TWIbus = True
        Else
            TWIbus = False
        End If

        ' Runs after TWIbus is set, so the reprocessing sees the new bus state.
        ProcessHardwareConfig()

    End Sub
End Class
