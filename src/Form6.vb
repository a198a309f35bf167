''' <summary>
''' Gear shift wizard: reads the gear sensor's rest position and the reading with the lever almost
''' engaged, then sets gear force and sensor type from them.
''' </summary>
Public Class Form6

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        Form1.ricevi_parametri_avanzati()
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        Form1.monitoring("v")
    End Sub

    ''' <summary>
    ''' The inverse of Timer1_Tick's "cambio" rule: the force whose threshold lies at the pressed
    ''' position, on the side of the rest position where the lever went.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        Dim zero As Integer = Form1.v_gear_sensor_initialize
        Dim premuto As Integer = Form1.valore_monitorizzato * 10

        My.Settings.zero_position_gear_sensor = zero
        If premuto > zero Then
            Form1.v_tipo_sensore_cambio = 0
        Else
            Form1.v_tipo_sensore_cambio = 1
        End If
        Form1.v_gear_force = (Math.Abs(premuto - zero) - My.Settings.offset_gear_shift_force) / My.Settings.k_gear_shift_force
        Form1.check_value_parameter()
        Form1.aggiorno_etichette()
        My.Settings.Save()
        MsgBox(Form1.messaggio_completamento_wizard_gear_shift, MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Hidden, not disposed: Form1 writes its texts into this default instance.
    ''' </summary>
    Private Sub Form6_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
