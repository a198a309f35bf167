' Polls one analog input on a timer and shows its reading, as a bar, a millivolt figure and a
' status text, on Form2; it also stores the device model and the banking-angle sensor option in
' the user settings. The shared field canale_da_monitorare selects which channel each tick reads.
' Each branch calls monitoring with a letter and then reads the shared valore_monitorizzato, so
' monitoring must update that value before the display code runs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An empty string turns monitoring off; "gas", "cambio" and "remote" select a channel; any
    ''' other value makes each tick do nothing.
    ''' </summary>
    Public canale_da_monitorare As String

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim millivolt As Integer

        ' Besides clearing the gas display, this sets velocita_com back to "normale".
        If canale_da_monitorare = "" Then

            Form2.ProgressBar1.Value = Form2.ProgressBar1.Minimum
            Form2.Label5.Text = "OFF"
            Form2.Focus()
            velocita_com = "normale"

        End If

        If canale_da_monitorare = "gas" Then

            monitoring("z")
            ' The raw reading times 10 is scaled by 5000/1024, and the Integer assignment rounds
            ' the result: a reading of 51 gives 510*5000/1024 = 2490.23, shown as 2490 mV.
            millivolt = valore_monitorizzato * 10 * 5000 / 1024
            ' The raw reading must lie within the bar's Minimum..Maximum, or setting Value throws.
            Form2.ProgressBar1.Value = valore_monitorizzato
            Form2.Label5.Text = millivolt & " mV"
            Form2.Label10.Text = ""
            Form2.Focus()

        End If

        If canale_da_monitorare = "cambio" Then
            monitoring("v")
            millivolt = valore_monitorizzato * 10 * 5000 / 1024
            ' Sensor type 0 reports a shift when the scaled reading rises above the zero position
            ' plus a margin; any other type when it falls below the zero position minus that
            ' margin. With zero 500, force 10, k 2 and offset 5, the margin is 25, so type 0 turns
            ' ON above 525.
            If v_tipo_sensore_cambio = 0 Then
                If valore_monitorizzato * 10 > My.Settings.zero_position_gear_sensor + (v_gear_force * My.Settings.k_gear_shift_force + My.Settings.offset_gear_shift_force) Then
                    Form2.Label11.Text = "GEAR SHIFT ON"
                Else
                    Form2.Label11.Text = "GEAR SHIFT OFF"
                End If
            Else
                If valore_monitorizzato * 10 < My.Settings.zero_position_gear_sensor - (v_gear_force * My.Settings.k_gear_shift_force + My.Settings.offset_gear_shift_force) Then
                    Form2.Label11.Text = "GEAR SHIFT ON"
                Else
                    Form2.Label11.Text = "GEAR SHIFT OFF"
                End If
            End If

            Form2.ProgressBar2.Value = valore_monitorizzato
            Form2.Label8.Text = millivolt & " mV"
            Form2.Focus()

        End If
        If canale_da_monitorare = "remote" Then
            Dim passi As Integer
            monitoring("u")
            ' Type 1 only compares the scaled reading with a threshold; any other type shows a
            ' step count, e.g. 37*10/100 = 3.7, stored as 4.
            If v_tipo_remote_control = 1 Then

                If valore_monitorizzato * 10 < My.Settings.threshould_remote_control_digital Then
                    Form2.Label12.Text = "STANDARD REMOTE CONTROL - Standard sensitive"
                Else
                    Form2.Label12.Text = "STANDARD REMOTE CONTROL - Less sensitive"

                End If

            Else

                ' The quotient is rounded when stored in the Integer passi.
                passi = valore_monitorizzato * 10 / My.Settings.divisor_analog_remote_control
                Form2.Label12.Text = "ANALOG - Delta sensitive: " & passi & " Step"

            End If
            millivolt = valore_monitorizzato * 10 * 5000 / 1024
            Form2.ProgressBar3.Value = valore_monitorizzato
            Form2.Label9.Text = millivolt & " mV"
            Form2.Focus()


        End If

    End Sub

    ''' <summary>
    ''' Both model choices save the same 57600 baud; they differ only in tipo_dallero_pro and
    ''' whether Button44 is enabled.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged

        If RadioButton3.Checked = True Then
            baudrate_com = 57600
            My.Settings.baudrate_com = baudrate_com
            My.Settings.tipo_dallero_pro = 2
            My.Settings.Save()
            ' Each button clears the other, so only one model stays selected.
            RadioButton4.Checked = False
            Button44.Enabled = True

        End If

    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged

        If RadioButton4.Checked = True Then
            baudrate_com = 57600
            My.Settings.baudrate_com = baudrate_com
            My.Settings.tipo_dallero_pro = 1
            My.Settings.Save()
            RadioButton3.Checked = False
            Button44.Enabled = False

        End If

    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        ' The labels and parameter checks are refreshed before the new setting is saved.
        modifica_etichette()
        check_value_parameter()
        If CheckBox2.Checked = True Then
            My.Settings.banking_angle_sensor = 1


        Else
            My.Settings.banking_angle_sensor = 0

        End If
        My.Settings.Save()

    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
