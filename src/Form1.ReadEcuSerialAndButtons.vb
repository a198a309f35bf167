' Reads nineteen tuning parameters from an ECU over a serial port, saves them to the application
' settings, and handles the form's port selection, parameter step, language and window buttons.
' The receive handler first finds a port, either by probing candidates with a "T" echo or by using
' the chosen one. It then sends "R" and pulls each value one character at a time through
' SerialPort1_DataReceive. Both serial helpers share porta_com, baudrate_com and the errori_com
' flag: SerialPort1_SendData sets the flag to 0 or 1 after its echo check, while
' SerialPort1_DataReceive only ever sets it to 1, so a read failure stays set until the next send
' or an explicit reset. Each helper call that has a port name opens SerialPort1 inside a Using
' block, so the port is disposed again when the call ends.
Imports System.IO.Ports
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole exchange synchronously. Every failure jumps to STOP_RICEZIONE, which is the
    ''' only way out of the method and re-enables the group boxes disabled below.
    ''' </summary>
    Private Sub Button35_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button35.Click 'RECEIVE PARAMETER
        Dim dato As Integer = 0
        Dim carattere As String = ""
        ' Disables these six input groups for the duration of the exchange; STOP_RICEZIONE
        ' re-enables the same six.
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox5.Enabled = False
        GroupBox6.Enabled = False
        GroupBox7.Enabled = False
        'LETTURA 
        registro("RECEIVE DATA FROM ECU...")
        registro("PROGRAM ECU...")
        ' A Com_PORT result of "NC" aborts before any port is touched.
        If (Com_PORT() = "NC") Then
            MsgBox("ECU NOT FOUND", MsgBoxStyle.Exclamation)
            GoTo STOP_RICEZIONE
        End If
        ' With CheckBox1 unchecked, ports are probed automatically. Each non-empty entry of
        ' array_porte_com, index 0 to 9, is tried in turn by sending "T" and waiting for the same
        ' character back. The first port that echoes stays in porta_com and is persisted.
        If CheckBox1.Checked = False Then
            porta_com = ""
            For i As Integer = 0 To 9
                If array_porte_com(i) <> "" Then
                    porta_com = array_porte_com(i)
                    SerialPort1_SendData("T")
                    If errori_com = 0 Then
                        My.Settings.porta_com = porta_com
                        My.Settings.Save()
                        Exit For
                    End If
                End If
            Next
            ' When at least one entry was probed, errori_com holds the result of the last probe
            ' here, so a nonzero value means no candidate echoed.
            If errori_com <> 0 Then
                MsgBox("ECU NOT FOUND", MsgBoxStyle.Exclamation)
                GoTo STOP_RICEZIONE
            End If
        Else
            ' Manual mode only warns when no port is chosen and then carries on. The "R" send
            ' below fails inside SerialPort1_SendData with its own "Port not available" message,
            ' followed by "Comunication failed".
            If porta_com = "" Then MsgBox(info_check_com, MsgBoxStyle.Information)
        End If
        barra_avanzamento(0, 19, 0)
        ' Cleared so that the echo of "R" alone decides success. SerialPort1_DataReceive never
        ' clears the flag, so from here on any read failure stays set.
        errori_com = 0
        ' The ECU must echo "R" before any value is read.
        SerialPort1_SendData("R")
        If errori_com = 0 Then
        Else
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            GoTo STOP_RICEZIONE
        End If

        ' Each value arrives as ASCII decimal digits ended by "E"; this read fetches the first
        ' character of the value.
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            ' Accumulates digits: for "1","2","7","E", dato goes 1, 12, 127 and the loop stops at
            ' "E". A value sent as a bare "E" gives 0. A character outside "0" to "9" is not
            ' rejected and still adds its Asc code minus 48.
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        ' Values are assigned in a fixed order that must match the ECU's sending order: spin 1 to
        ' 3, cut 1 to 3, gas level, gas level b, gas shift, gas shift b, gas power, front and rear
        ' pulse, front and rear dim, map shift, engine, gear timing, gear force.
        v_spin_1 = dato
        ' The third argument counts completed values, from 1 after the first to 19 after the last,
        ' out of 19.
        barra_avanzamento(0, 19, 1)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_spin_2 = dato
        barra_avanzamento(0, 19, 2)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_spin_3 = dato
        barra_avanzamento(0, 19, 3)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_cut_1 = dato
        barra_avanzamento(0, 19, 4)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_cut_2 = dato
        barra_avanzamento(0, 19, 5)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_cut_3 = dato
        barra_avanzamento(0, 19, 6)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_gas_level = dato
        barra_avanzamento(0, 19, 7)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_gas_level_b = dato
        barra_avanzamento(0, 19, 8)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_gas_shift = dato
        barra_avanzamento(0, 19, 9)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_gas_shift_b = dato
        barra_avanzamento(0, 19, 10)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_gas_power = dato
        barra_avanzamento(0, 19, 11)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_fr_pulse = dato
        barra_avanzamento(0, 19, 12)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_rr_pulse = dato
        barra_avanzamento(0, 19, 13)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_fr_dim = dato
        barra_avanzamento(0, 19, 14)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_rr_dim = dato
        barra_avanzamento(0, 19, 15)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_map_shift = dato
        barra_avanzamento(0, 19, 16)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_engine = dato
        ' Only 1 selects RadioButton2; any other value selects RadioButton1. If this turns
        ' RadioButton1 on, its CheckedChanged handler sets v_engine to 0, so a received value
        ' other than 0 or 1 can end up saved as 0.
        If v_engine = 1 Then
            RadioButton1.Checked = False
            RadioButton2.Checked = True
        Else
            RadioButton1.Checked = True
            RadioButton2.Checked = False
        End If
        barra_avanzamento(0, 19, 17)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_gear_timing = dato
        barra_avanzamento(0, 19, 18)
        SerialPort1_DataReceive(carattere) 'aspetto set up
        If errori_com <> 0 Then GoTo STOP_RICEZIONE
        dato = 0
        While carattere <> "E"
            dato = dato * 10 + Asc(carattere) - 48
            SerialPort1_DataReceive(carattere)
            If errori_com <> 0 Then
                GoTo STOP_RICEZIONE
            End If
        End While
        v_gear_force = dato
        barra_avanzamento(0, 19, 19)
        ' aggiorno_etichette runs once all nineteen values are in place and before they are
        ' written to settings.
        aggiorno_etichette()
        ' Persists the received values together with connection options that this handler does not
        ' receive. v_tipo_remote_control, v_tipo_sensore_cambio, v_speed_connection and
        ' baudrate_com are saved as they currently stand.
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
        My.Settings.tipo_remote_control = v_tipo_remote_control
        My.Settings.tipo_sensore_cambio = v_tipo_sensore_cambio
        My.Settings.speed_connection = v_speed_connection
        My.Settings.info_check_com = CheckBox1.Checked
        My.Settings.baudrate_com = baudrate_com
        My.Settings.Save()
        barra_avanzamento(0, 19, 19)
        registro("RECEIVE COMPLETED")
' Reached on success and on every failure. The final call sets the step argument back to 0, so the
' step-19 state lasts only until here.
STOP_RICEZIONE:
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox5.Enabled = True
        GroupBox6.Enabled = True
        GroupBox7.Enabled = True
        barra_avanzamento(0, 19, 0)
    End Sub
    ''' <summary>
    ''' Pulls one character by writing "r" to request it, then blocks in ReadChar for up to 3000 ms.
    ''' The character comes back through dato. On a timeout or any other exception, dato is left
    ''' unchanged and errori_com becomes 1, but success never resets it to 0.
    ''' </summary>
    Private Sub SerialPort1_DataReceive(ByRef dato As String)
        If porta_com <> "" Then
            ' End Using disposes SerialPort1, which closes it, so the IsOpen check on the next
            ' call finds it closed and opens it again with the current porta_com and baudrate_com.
            Using SerialPort1
                Try
                    SerialPort1.PortName = porta_com
                    SerialPort1.ReadTimeout = 3000
                    If SerialPort1.IsOpen = False Then
                        ' Both branches assign baudrate_com, so velocita_com does not change the
                        ' rate here.
                        If velocita_com = "normale" Then
                            SerialPort1.BaudRate = baudrate_com
                        Else
                            SerialPort1.BaudRate = baudrate_com
                        End If
                        SerialPort1.Open()
                    End If
                    SerialPort1.Write("r")
                    ' ReadChar returns the character code as an Integer; Chr turns it back into a
                    ' one-character string for the caller's comparison with "E".
                    dato = Chr(SerialPort1.ReadChar)
                Catch ex As Exception
                    errori_com = 1
                End Try
            End Using
        Else
            ' An empty porta_com is reported to the user and counts as a failed read, which ends
            ' the caller's sequence.
            MsgBox("Port not available", MsgBoxStyle.Exclamation)
            errori_com = 1
        End If
    End Sub
    ''' <summary>
    ''' Echo handshake: writes data and expects the same character back within 3000 ms. errori_com
    ''' becomes 0 only on a matching echo, and 1 on a mismatch, a timeout, an open failure or an
    ''' empty porta_com.
    ''' </summary>
    Sub SerialPort1_SendData(ByVal data As String)
        If porta_com <> "" Then
            Using SerialPort1
                Try
                    SerialPort1.PortName = porta_com : SerialPort1.ReadTimeout = 3000
                    If SerialPort1.IsOpen = False Then
                        If velocita_com = "normale" Then
                            SerialPort1.BaudRate = baudrate_com
                        Else
                            SerialPort1.BaudRate = baudrate_com
                        End If
                        SerialPort1.Open()
                    End If
                    SerialPort1.Write(data)
                    ' Only one character is read back, so only single-character commands such as
                    ' "T" and "R" can match.
                    If Chr(SerialPort1.ReadChar) <> data Then
                        errori_com = 1
                    Else
                        errori_com = 0
                    End If
                Catch ex As Exception
                    errori_com = 1
                End Try
            End Using
        Else
            MsgBox("Port not available", MsgBoxStyle.Exclamation)
            errori_com = 1
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected port at 57600 baud inside a Using block, so it is closed again at End
    ''' Using. An open error is shown but does not stop the selection from being saved.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox1.SelectedIndexChanged
        porta_com = ListBox1.SelectedItem
        Using sPort As SerialPort = SerialPort1
            Try
                With sPort
                    If (.IsOpen = False) Then
                        .PortName = porta_com
                        .BaudRate = 57600
                        .Open()
                    End If
                End With
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' A name shorter than three characters, including an empty or missing selection, is stored
        ' as an empty port, which both serial helpers report as "Port not available".
        If Len(porta_com) < 3 Then porta_com = ""
        My.Settings.porta_com = porta_com
        My.Settings.Save()
        registro("Updating comunication port: " + porta_com)
    End Sub

    ''' <summary>
    ''' Refreshes the port list through GetSerialPortNames and takes ListBox1's item at index
    ''' numero_porte_com - 1 as porta_com; with numero_porte_com = 3 it reads index 2.
    ''' </summary>
    Private Sub Button37_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button37.Click
        registro("Updating list of comunication port...")
        GetSerialPortNames()
        If numero_porte_com = 0 Then
            ' With no ports, porta_com is cleared but the saved setting keeps its previous value.
            porta_com = ""
        ElseIf numero_porte_com > 0 Then
            porta_com = ListBox1.Items(numero_porte_com - 1)
            My.Settings.porta_com = porta_com
            My.Settings.Save()
            Using SerialPort1
                Try
                    SerialPort1.PortName = porta_com
                    ' The port is opened at 57600 baud with ReceivedBytesThreshold 2, then closed
                    ' again when End Using disposes it.
                    SerialPort1.ReceivedBytesThreshold = 2
                    SerialPort1.BaudRate = 57600
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Acts only when RadioButton1 becomes checked, storing engine 0; unchecking it leaves v_engine
    ''' as it is.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            v_engine = 0 : RadioButton2.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Each step button changes one shared parameter field by exactly one and then calls
    ''' check_value_parameter, which therefore always sees the new value. Nothing is sent to the ECU
    ''' here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        v_spin_1 = v_spin_1 + 1
        check_value_parameter()
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        v_spin_2 = v_spin_2 + 1
        check_value_parameter()
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        v_spin_3 = v_spin_3 + 1
        check_value_parameter()
    End Sub

    Private Sub Button12_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button12.Click
        v_cut_1 = v_cut_1 + 1
        check_value_parameter()
    End Sub

    Private Sub Button10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button10.Click
        v_cut_2 = v_cut_2 + 1
        check_value_parameter()
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button8.Click
        v_cut_3 = v_cut_3 + 1
        check_value_parameter()
    End Sub

    Private Sub Button18_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button18.Click
        v_gas_level = v_gas_level + 1
        check_value_parameter()
    End Sub

    Private Sub Button16_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button16.Click
        v_gas_shift = v_gas_shift + 1
        check_value_parameter()
    End Sub

    Private Sub Button14_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button14.Click
        v_gas_power = v_gas_power + 1
        check_value_parameter()
    End Sub

    Private Sub Button22_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button22.Click
        v_gas_level_b = v_gas_level_b + 1
        check_value_parameter()
    End Sub

    Private Sub Button20_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button20.Click
        v_gas_shift_b = v_gas_shift_b + 1
        check_value_parameter()
    End Sub

    Private Sub Button26_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button26.Click
        v_fr_pulse = v_fr_pulse + 1
        check_value_parameter()
    End Sub

    Private Sub Button24_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button24.Click
        v_rr_pulse = v_rr_pulse + 1
        check_value_parameter()
    End Sub

    Private Sub Button30_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button30.Click
        v_fr_dim = v_fr_dim + 1
        check_value_parameter()
    End Sub

    Private Sub Button28_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button28.Click
        v_rr_dim = v_rr_dim + 1
        check_value_parameter()
    End Sub

    Private Sub Button32_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button32.Click
        v_map_shift = v_map_shift + 1
        check_value_parameter()
    End Sub

    ''' <summary>
    ''' Decrement handlers mirror the increments. Spin 1 pairs Button1 up with Button2 down; every
    ''' other parameter pairs an even-numbered up button with the odd one just below it, for example
    ''' Button4 and Button3 for spin 2 and Button32 and Button31 for map shift.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        v_spin_1 = v_spin_1 - 1
        check_value_parameter()
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        v_spin_2 = v_spin_2 - 1
        check_value_parameter()
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        v_spin_3 = v_spin_3 - 1
        check_value_parameter()
    End Sub

    Private Sub Button11_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button11.Click
        v_cut_1 = v_cut_1 - 1
        check_value_parameter()
    End Sub

    Private Sub Button9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button9.Click
        v_cut_2 = v_cut_2 - 1
        check_value_parameter()
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click
        v_cut_3 = v_cut_3 - 1
        check_value_parameter()
    End Sub

    Private Sub Button17_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button17.Click
        v_gas_level = v_gas_level - 1
        check_value_parameter()
    End Sub

    Private Sub Button15_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button15.Click
        v_gas_shift = v_gas_shift - 1
        check_value_parameter()
    End Sub

    Private Sub Button13_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button13.Click
        v_gas_power = v_gas_power - 1
        check_value_parameter()
    End Sub

    Private Sub Button21_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button21.Click
        v_gas_level_b = v_gas_level_b - 1
        check_value_parameter()
    End Sub

    Private Sub Button19_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button19.Click
        v_gas_shift_b = v_gas_shift_b - 1
        check_value_parameter()
    End Sub

    Private Sub Button25_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button25.Click
        v_fr_pulse = v_fr_pulse - 1
        check_value_parameter()
    End Sub

    Private Sub Button23_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button23.Click
        v_rr_pulse = v_rr_pulse - 1
        check_value_parameter()
    End Sub

    Private Sub Button29_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button29.Click
        v_fr_dim = v_fr_dim - 1
        check_value_parameter()
    End Sub

    Private Sub Button27_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button27.Click
        v_rr_dim = v_rr_dim - 1
        check_value_parameter()
    End Sub

    Private Sub Button31_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button31.Click
        v_map_shift = v_map_shift - 1
        check_value_parameter()
    End Sub

    ''' <summary>
    ''' Show opens Form2 without waiting for it to close.
    ''' </summary>
    Private Sub Button44_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button44.Click
        Form2.Show()
    End Sub

    ''' <summary>
    ''' Each language button stores its code in My.Settings.lingua and saves at once, then calls
    ''' modifica_etichette after the save.
    ''' </summary>
    Private Sub Button41_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button41.Click
        My.Settings.lingua = "IT"
        My.Settings.Save()
        modifica_etichette()
    End Sub

    Private Sub Button42_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button42.Click
        My.Settings.lingua = "EN"
        My.Settings.Save()
        modifica_etichette()
    End Sub

    Private Sub Button45_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button45.Click
        My.Settings.lingua = "DE"
        My.Settings.Save()
        modifica_etichette()
    End Sub

    ''' <summary>
    ''' When unchecked, the port-picking controls are disabled and Button35 probes array_porte_com
    ''' itself. When checked, the user chooses with ListBox1 and Button37, and Button35 uses
    ''' porta_com as set. The state is saved immediately.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = False Then
            Button37.Enabled = False : ListBox1.Enabled = False
        Else
            Button37.Enabled = True : ListBox1.Enabled = True
        End If
        My.Settings.info_check_com = CheckBox1.Checked
        My.Settings.Save()
    End Sub

    Private Sub Button43_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button43.Click
        Form3.Show()
    End Sub

    ''' <summary>
    ''' Form4.Show returns without waiting, so aggiorno_etichette runs right after the window opens,
    ''' not after Form4 closes.
    ''' </summary>
    Private Sub Button46_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button46.Click
        Form4.Show()
        aggiorno_etichette()
    End Sub
End Class
