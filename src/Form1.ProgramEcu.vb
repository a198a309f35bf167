' Sends a set of stored settings to a device over a serial port, one character at a time, then
' saves the same values to the user settings. The click handler first checks Com_PORT, can scan
' the ports in array_porte_com with a "T" probe, and then sends "P". It then sends each of
' nineteen v_* values as the characters of its CStr text, each value followed by "E". After every
' send it reads the shared errori_com field to decide whether to go on. Every abort path and the
' success path end at one label, which re-enables the form and saves the settings.
Option Infer On

Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each transmission step is the same pattern: send, then test errori_com, then on failure show
    ''' a message box and jump to fine_Button36_Click. Nothing sent with a value names its field, so
    ''' the receiver can tell the values apart only by their order here. Reordering or inserting a
    ''' block changes which value lands where.
    ''' </summary>
    Private Sub Button36_Click(sender As System.Object, e As System.EventArgs) Handles Button36.Click
        Dim car As String
        Dim txt As String
        Dim i As Integer
        Dim posizione As Integer

        ' Disabling a GroupBox also disables its child controls, so the v_* values cannot be
        ' edited while they are being sent. The matching block after the label turns them back on
        ' for both success and failure.
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox5.Enabled = False
        GroupBox6.Enabled = False
        GroupBox7.Enabled = False

        registro("PROGRAM ECU...")


        ' Com_PORT returning "NC" aborts before any port is chosen or any character is sent. The
        ' cleanup block still runs.
        If Com_PORT() = "NC" Then
            MsgBox("ECU NOT FOUND", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If

        ' When CheckBox1 is unchecked, the handler searches for a port. When it is checked, the
        ' scan is skipped and whatever porta_com already holds is used.
        If CheckBox1.Checked = False Then
            porta_com = ""
            ' Only the ten slots 0 to 9 are tried, and empty slots are skipped. The first port
            ' whose "T" probe leaves errori_com at 0 is saved to My.Settings.porta_com, and the
            ' loop stops there.
            For i = 0 To 9
                If Not array_porte_com(i) = "" Then
                    porta_com = array_porte_com(i)
                    SerialPort1_SendData("T")
                    ' porta_com must be assigned before SerialPort1_SendData is called, because
                    ' the probe is sent through whichever port porta_com names at that moment.
                    If errori_com = 0 Then
                        My.Settings.porta_com = porta_com
                        My.Settings.Save()
                        Exit For
                    End If

                End If
            Next

            ' If no slot answered, errori_com still holds the result of the last probe that was
            ' tried. A nonzero value aborts the programming before "P" is sent.
            If errori_com <> 0 Then
                MsgBox("ECU NOT FOUND", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Else
            If porta_com = "" Then
                MsgBox(info_check_com, MsgBoxStyle.Information)
            End If
        End If

        ' barra_avanzamento is always called with 0 and 18 and a step number. The step is reset to
        ' 0 here and advanced after each value below.
        barra_avanzamento(0, 18, 0)

        ' "P" opens the sequence. A failure at this point aborts before any value is sent.
        SerialPort1_SendData("P")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If

        barra_avanzamento(0, 18, 1)

        ' For example, if v_spin_1 holds 125, CStr gives "125". That sends "1", "2" and "5" as
        ' three separate calls, each followed by an errori_com check, and then "E". A negative
        ' value sends its leading "-" as its own character.
        txt = CStr(v_spin_1)
        ' For an empty txt, Len is 0, so the loop runs from 0 to -1 and sends nothing. Only the
        ' "E" terminator goes out for that value.
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            ' A failure partway through a value leaves the device with only part of that value's
            ' characters and no "E" after them.
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        ' "E" ends the current value. The next characters sent belong to the following value in
        ' the fixed order.
        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If

        barra_avanzamento(0, 18, 2)


        ' From here on, each block repeats the same pattern for the next field, in this order: the
        ' spin values, the cut values, the gas values, the front and rear pulse and dim values,
        ' map_shift, engine, gear_timing and gear_force.
        txt = CStr(v_spin_2)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 3)


        txt = CStr(v_spin_3)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 4)


        txt = CStr(v_cut_1)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 5)


        txt = CStr(v_cut_2)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 6)


        txt = CStr(v_cut_3)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 7)


        ' The five gas values follow the three cut values. They are sent in the order level,
        ' level_b, shift, shift_b, power.
        txt = CStr(v_gas_level)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 8)


        txt = CStr(v_gas_level_b)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 9)


        txt = CStr(v_gas_shift)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 10)


        txt = CStr(v_gas_shift_b)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 11)


        txt = CStr(v_gas_power)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 12)


        ' The pulse values (front, then rear) go out before the dim values (front, then rear).
        txt = CStr(v_fr_pulse)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 13)


        txt = CStr(v_rr_pulse)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 14)


        txt = CStr(v_fr_dim)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 15)


        txt = CStr(v_rr_dim)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 16)


        txt = CStr(v_map_shift)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 17)


        ' The step number passed to barra_avanzamento stays at 17 for the blocks from engine
        ' through gear_force.
        txt = CStr(v_engine)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 17)


        txt = CStr(v_gear_timing)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If


        barra_avanzamento(0, 18, 17)


        txt = CStr(v_gear_force)
        For posizione = 0 To Len(txt) - 1
            car = txt.Substring(posizione, 1)
            SerialPort1_SendData(car)
            If errori_com > 0 Then
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                GoTo fine_Button36_Click
            End If
        Next

        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo fine_Button36_Click
        End If

        ' Step 18 matches the maximum of 18 passed in every call, and is reached only when all
        ' nineteen values and their terminators were sent without error.
        barra_avanzamento(0, 18, 18)

        ' The completion message is logged only on the path that falls through without a GoTo. An
        ' aborted run logs only the starting message.
        registro("PROGRAMMING COMPLETED")

' Both the success path and every abort reach this label, so the steps below run whatever the
' outcome.
fine_Button36_Click:
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox5.Enabled = True
        GroupBox6.Enabled = True
        GroupBox7.Enabled = True
        ' The step goes back to 0 even after success. Step 18 is therefore visible only until this
        ' line runs.
        barra_avanzamento(0, 18, 0)
        ' aggiorno_etichette runs before the settings are written, whether or not the device
        ' received the values.
        aggiorno_etichette()
        ' The v_* values are written to My.Settings even when communication failed, so the saved
        ' settings reflect the form's values rather than what the device accepted.
        My.Settings.spin_1 = v_spin_1
        My.Settings.spin_2 = v_spin_2
        My.Settings.spin_3 = v_spin_3
        My.Settings.cut_1 = v_cut_1
        My.Settings.cut_2 = v_cut_2
        My.Settings.cut_3 = v_cut_3
        My.Settings.engine = v_engine
        My.Settings.fr_dim = v_fr_dim
        My.Settings.rr_dim = v_rr_dim
        My.Settings.fr_pulse = v_fr_pulse
        My.Settings.rr_pulse = v_rr_pulse
        My.Settings.gas_level = v_gas_level
        My.Settings.gas_level_b = v_gas_level_b
        My.Settings.gas_shift = v_gas_shift
        My.Settings.gas_shift_b = v_gas_shift_b
        My.Settings.gas_power = v_gas_power
        My.Settings.gear_force = v_gear_force
        My.Settings.gear_timing = v_gear_timing
        My.Settings.map_shift = v_map_shift
        ' The remote control type, the gear-change sensor type and speed_connection are saved here
        ' as well, although none of them is sent to the device by this handler.
        My.Settings.tipo_remote_control = v_tipo_remote_control
        My.Settings.tipo_sensore_cambio = v_tipo_sensore_cambio
        My.Settings.speed_connection = v_speed_connection
        ' The CheckBox1 state is stored so that the choice between scanning and using a fixed
        ' porta_com is kept together with the baud rate below.
        My.Settings.info_check_com = CheckBox1.Checked
        My.Settings.baudrate_com = baudrate_com
        ' A single Save writes everything assigned above. Because the port search saved
        ' separately, a successful scan calls Save twice in one click.
        My.Settings.Save()
    End Sub

End Class
