''' <summary>
''' Advanced settings: gear force, gear timing, speed dependence, remote control and gear sensor
''' type, and the live monitoring of the three sensors. The logic lives in Form1; this window only
''' changes Form1's values and calls it.
''' </summary>
Public Class Form2

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Form1.v_gear_force = Form1.v_gear_force + 1
        Form1.check_value_parameter()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Form1.v_gear_force = Form1.v_gear_force - 1
        Form1.check_value_parameter()
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        Form1.v_gear_timing = Form1.v_gear_timing + 1
        Form1.check_value_parameter()
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        Form1.v_gear_timing = Form1.v_gear_timing - 1
        Form1.check_value_parameter()
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        Form1.v_speed_connection = Form1.v_speed_connection + 1
        Form1.check_value_parameter()
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        Form1.v_speed_connection = Form1.v_speed_connection - 1
        Form1.check_value_parameter()
    End Sub

    ' Each radio button acts only when it becomes checked; aggiorno_etichette shows the values
    ' the other way round.
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then Form1.v_tipo_remote_control = 1
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then Form1.v_tipo_remote_control = 0
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then Form1.v_tipo_sensore_cambio = 0
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then Form1.v_tipo_sensore_cambio = 1
    End Sub

    Private Sub Button17_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button17.Click
        Form1.ricevi_parametri_avanzati()
    End Sub

    Private Sub Button10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button10.Click
        Form1.invia_parametri_avanzati()
        Form1.invia_parametri_cambio()
    End Sub

    Private Sub Button18_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button18.Click
        Form6.Show()
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click
        monitora("gas")
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button8.Click
        monitora("cambio")
    End Sub

    Private Sub Button9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button9.Click
        monitora("remote")
    End Sub

    ''' <summary>
    ''' Hands the channel to Form1's Timer1_Tick. Pressing the channel that is already on turns
    ''' monitoring off: the tick then shows OFF.
    ''' </summary>
    Private Sub monitora(ByVal canale As String)
        If Form1.canale_da_monitorare = canale Then canale = ""
        Form1.canale_da_monitorare = canale
        Form1.Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Hidden, not disposed: Form1 writes its texts and values into this default instance.
    ''' </summary>
    Private Sub Form2_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            Form1.Timer1.Enabled = False
            Form1.canale_da_monitorare = ""
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
