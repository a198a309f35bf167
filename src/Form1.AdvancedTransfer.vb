' Moves gearbox and advanced settings between the form's fields and the ECU over the serial link,
' using single-letter commands and values sent one character at a time, each ended by "E". All
' three routines follow the same order: check Com_PORT, optionally probe the listed ports with "T"
' to find the ECU, send a command letter, then read or write fields in a fixed sequence while
' advancing the progress bar. The values carry no tags, so their position in the sequence is what
' identifies each one. Every serial step is checked through the shared errori_com value, and any
' failure jumps to the routine's exit label, which refreshes the labels with aggiorno_etichette
' and focuses Form2.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Built from two received values: the first, shifted left 8 bits, plus the second; for example
    ''' 3 and 232 give 3 &lt;&lt; 8 = 768, plus 232 = 1000.
    ''' </summary>
    Public v_gear_sensor_initialize As Integer
    ''' <summary>
    ''' Assembled like v_gear_sensor_initialize, from the fourth (high part) and fifth (low part)
    ''' values of the "r" reply.
    ''' </summary>
    Public v_gas_sensor_initialize_min As Integer
    ''' <summary>
    ''' Assembled from the sixth (high part) and seventh (low part) values of the "r" reply.
    ''' </summary>
    Public v_gas_sensor_initialize_max As Integer

    ''' <summary>
    ''' Disabled with the other group boxes by both sending routines while a transfer runs, and
    ''' re-enabled on every path through their exit label.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Reads nine values after the "r" command and stores them in arrival order; each field is
    ''' assigned as soon as its value is complete, so if a later read fails the earlier fields keep
    ''' their new values and the rest keep their old ones.
    ''' </summary>
    Public Sub ricevi_parametri_avanzati()

        Dim ricevi_byte As String = ""
        Dim valore_ricevuto As Integer = 0

        Dim aa As Integer

        registro("RECEIVE ADVANCED DATA FROM ECU...")

        ' A result of "NC" from Com_PORT stops the routine before any port is touched.
        If Com_PORT() = "NC" Then
            MsgBox("ECU NOT FOUND", vbExclamation)
            GoTo fine02
        End If

        ' With CheckBox1 cleared, each non-empty entry of array_porte_com is tried with the "T"
        ' probe, and the first that answers without error becomes porta_com and is saved to
        ' My.Settings.porta_com.
        If CheckBox1.Checked = False Then

            '=============================
            'RICERCA AUTOMATICA PORTA COM
            '=============================

            porta_com = ""

            For aa = 0 To 9
                If array_porte_com(aa) <> "" Then
                    porta_com = array_porte_com(aa)
                    SerialPort1_SendData("T")
                    If errori_com = 0 Then
                        My.Settings.porta_com = porta_com
                        My.Settings.Save()
                        Exit For
                    End If
                End If
            Next

            ' After the loop errori_com holds the result of the last probe tried, so a nonzero
            ' value means no candidate answered.
            If errori_com <> 0 Then
                MsgBox("ECU NOT FOUND", vbExclamation)
                GoTo fine02
            End If

        Else
            ' With manual selection an empty porta_com only produces a notice; the transfer still
            ' goes ahead.
            If porta_com = "" Then
                MsgBox(info_check_com, vbInformation)
            End If
        End If

        '===========
        'DATI RICEVUTI
        '===========
        barra_avanzamento(0, 9, 0)
        ' Cleared before the command so an error left from an earlier exchange does not abort this
        ' one.
        errori_com = 0
        SerialPort1_SendData("r")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", vbExclamation)
            GoTo fine02
        End If

        ' Each value arrives as ASCII decimal digits ended by "E"; its first character is read
        ' here so the loop can test it.
        SerialPort1_DataReceive(ricevi_byte)
        If errori_com <> 0 Then GoTo fine02
        valore_ricevuto = 0


        Do While ricevi_byte <> "E"
            ' Decimal accumulation: for "1", "2", "5" the value goes 1, 12, 125. Characters are
            ' not checked as digits; any other character adds its code minus 48.
            valore_ricevuto = valore_ricevuto * 10 + (Asc(ricevi_byte) - 48)
            SerialPort1_DataReceive(ricevi_byte)
            If errori_com <> 0 Then
                GoTo fine02
            End If
        Loop
        ' First value of the reply.
        v_speed_connection = valore_ricevuto
        barra_avanzamento(0, 9, 1)


        SerialPort1_DataReceive(ricevi_byte)
        If errori_com <> 0 Then GoTo fine02
        valore_ricevuto = 0


        Do While ricevi_byte <> "E"
            valore_ricevuto = valore_ricevuto * 10 + (Asc(ricevi_byte) - 48)
            SerialPort1_DataReceive(ricevi_byte)
            If errori_com <> 0 Then
                GoTo fine02
            End If
        Loop
        ' Second value of the reply.
        v_tipo_remote_control = valore_ricevuto
        barra_avanzamento(0, 9, 2)


        SerialPort1_DataReceive(ricevi_byte)
        If errori_com <> 0 Then GoTo fine02
        valore_ricevuto = 0


        Do While ricevi_byte <> "E"
            valore_ricevuto = valore_ricevuto * 10 + (Asc(ricevi_byte) - 48)
            SerialPort1_DataReceive(ricevi_byte)
            If errori_com <> 0 Then
                GoTo fine02
            End If
        Loop
        ' Third value of the reply.
        v_tipo_sensore_cambio = valore_ricevuto
        barra_avanzamento(0, 9, 3)

        SerialPort1_DataReceive(ricevi_byte)
        If errori_com <> 0 Then GoTo fine02
        valore_ricevuto = 0


        Do While ricevi_byte <> "E"
            valore_ricevuto = valore_ricevuto * 10 + (Asc(ricevi_byte) - 48)
            SerialPort1_DataReceive(ricevi_byte)
            If errori_com <> 0 Then
                GoTo fine02
            End If
        Loop
        v_gas_sensor_initialize_min = valore_ricevuto
        ' The fourth value is the high part: shifting left 8 multiplies it by 256, and the next
        ' value is added below as the low part.
        v_gas_sensor_initialize_min = v_gas_sensor_initialize_min << 8
        barra_avanzamento(0, 9, 4)

        SerialPort1_DataReceive(ricevi_byte)
        If errori_com <> 0 Then GoTo fine02
        valore_ricevuto = 0


        Do While ricevi_byte <> "E"
            valore_ricevuto = valore_ricevuto * 10 + (Asc(ricevi_byte) - 48)
            SerialPort1_DataReceive(ricevi_byte)
            If errori_com <> 0 Then
                GoTo fine02
            End If
        Loop
        ' Adds the low part; for high 1 and low 44 the result is 256 + 44 = 300.
        v_gas_sensor_initialize_min = v_gas_sensor_initialize_min + valore_ricevuto
        barra_avanzamento(0, 9, 5)

        SerialPort1_DataReceive(ricevi_byte)
        If errori_com <> 0 Then GoTo fine02
        valore_ricevuto = 0


        Do While ricevi_byte <> "E"
            valore_ricevuto = valore_ricevuto * 10 + (Asc(ricevi_byte) - 48)
            SerialPort1_DataReceive(ricevi_byte)
            If errori_com <> 0 Then
                GoTo fine02
            End If
        Loop
        v_gas_sensor_initialize_max = valore_ricevuto
        ' Sixth value, shifted into the high part in the same way.
        v_gas_sensor_initialize_max = v_gas_sensor_initialize_max << 8
        barra_avanzamento(0, 9, 6)

        SerialPort1_DataReceive(ricevi_byte)
        If errori_com <> 0 Then GoTo fine02
        valore_ricevuto = 0


        Do While ricevi_byte <> "E"
            valore_ricevuto = valore_ricevuto * 10 + (Asc(ricevi_byte) - 48)
            SerialPort1_DataReceive(ricevi_byte)
            If errori_com <> 0 Then
                GoTo fine02
            End If
        Loop
        v_gas_sensor_initialize_max = v_gas_sensor_initialize_max + valore_ricevuto
        barra_avanzamento(0, 9, 7)

        SerialPort1_DataReceive(ricevi_byte)
        If errori_com <> 0 Then GoTo fine02
        valore_ricevuto = 0


        Do While ricevi_byte <> "E"
            valore_ricevuto = valore_ricevuto * 10 + (Asc(ricevi_byte) - 48)
            SerialPort1_DataReceive(ricevi_byte)
            If errori_com <> 0 Then
                GoTo fine02
            End If
        Loop
        v_gear_sensor_initialize = valore_ricevuto
        ' Eighth value, the high part of the last combined field; the ninth supplies its low part.
        v_gear_sensor_initialize = v_gear_sensor_initialize << 8
        barra_avanzamento(0, 9, 8)

        SerialPort1_DataReceive(ricevi_byte)
        If errori_com <> 0 Then GoTo fine02
        valore_ricevuto = 0


        Do While ricevi_byte <> "E"
            valore_ricevuto = valore_ricevuto * 10 + (Asc(ricevi_byte) - 48)
            SerialPort1_DataReceive(ricevi_byte)
            If errori_com <> 0 Then
                GoTo fine02
            End If
        Loop
        v_gear_sensor_initialize = v_gear_sensor_initialize + valore_ricevuto
        barra_avanzamento(0, 9, 9)


        ' Resets the progress bar after the ninth value.
        barra_avanzamento(0, 9, 0)


        registro("RECEIVE COMPLETED")

' Reached on success and on every failure, so the labels always reflect whatever the fields now
' hold.
fine02:
        aggiorno_etichette()
        Form2.Focus()

    End Sub


    ''' <summary>
    ''' Sends v_gear_force then v_gear_timing after the "s" command, each as the characters of its
    ''' string form followed by "E"; the group boxes stay disabled for the whole exchange.
    ''' </summary>
    Public Sub invia_parametri_cambio()

        Dim t_byte As String

        Dim aa As Integer

        Dim dta_string As String

        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox5.Enabled = False
        GroupBox6.Enabled = False
        GroupBox7.Enabled = False

        registro("PROGRAM ECU...")

        If Com_PORT() = "NC" Then
            MsgBox("ECU NOT FOUND", vbExclamation)
            GoTo fine
        End If

        If CheckBox1.Checked = False Then

            '=============================
            'RICERCA AUTOMATICA PORTA COM
            '=============================

            porta_com = ""

            For aa = 0 To 9
                If array_porte_com(aa) <> "" Then
                    porta_com = array_porte_com(aa)
                    SerialPort1_SendData("T")
                    If errori_com = 0 Then
                        My.Settings.porta_com = porta_com
                        My.Settings.Save()
                        Exit For
                    End If
                End If
            Next

            If errori_com <> 0 Then
                MsgBox("ECU NOT FOUND", vbExclamation)
                GoTo fine
            End If

        Else

            If porta_com = "" Then
                MsgBox(info_check_com, vbInformation)
            End If

        End If

        barra_avanzamento(0, 3, 0)

        SerialPort1_SendData("s")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", vbExclamation)
            GoTo fine
        End If

        barra_avanzamento(0, 2, 1)

        ' Assigning to a String gives the value's text form; for example 250 becomes "250", sent
        ' as "2", "5", "0" and then the "E" terminator that the receive loops also look for.
        dta_string = v_gear_force
        ' For an empty string Len is 0, so no characters are sent and only the "E" terminator goes
        ' out.
        For aa = 0 To Len(dta_string) - 1
            t_byte = dta_string(aa)
            SerialPort1_SendData(t_byte)
            ' Each character is its own send, so a failure part way leaves the ECU with an
            ' unterminated value; the routine stops here without sending "E".
            If errori_com > 0 Then
                MsgBox("Comunication failed", vbExclamation)
                GoTo fine
            End If
        Next
        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", vbExclamation)
            GoTo fine
        End If

        barra_avanzamento(0, 2, 2)

        ' Second value of the "s" transfer, encoded the same way.
        dta_string = v_gear_timing
        For aa = 0 To Len(dta_string) - 1
            t_byte = dta_string(aa)
            SerialPort1_SendData(t_byte)
            If errori_com > 0 Then
                MsgBox("Comunication failed", vbExclamation)
                GoTo fine
            End If
        Next
        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", vbExclamation)
            GoTo fine
        End If

        barra_avanzamento(0, 2, 0)
        registro("GEAR SHIFT PROGRAMMING COMPLETED")

' Every path, including the early failures, ends here, so the group boxes are always re-enabled.
fine:
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox5.Enabled = True
        GroupBox6.Enabled = True
        GroupBox7.Enabled = True

        barra_avanzamento(0, 2, 0)

        aggiorno_etichette()
        Form2.Focus()

    End Sub

    ''' <summary>
    ''' Sends v_speed_connection, v_tipo_remote_control and v_tipo_sensore_cambio after the "A"
    ''' command, in that order, each digit by digit with an "E" terminator. The three combined
    ''' initialize values read by ricevi_parametri_avanzati are not part of this transfer.
    ''' </summary>
    Public Sub invia_parametri_avanzati()

        Dim t_byte As String

        Dim aa As Integer

        Dim dta_string As String

        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox5.Enabled = False
        GroupBox6.Enabled = False
        GroupBox7.Enabled = False

        registro("PROGRAM ECU...")

        If Com_PORT() = "NC" Then
            MsgBox("ECU NOT FOUND", vbExclamation)
            GoTo fine02
        End If

        If CheckBox1.Checked = False Then

            '=============================
            'RICERCA AUTOMATICA PORTA COM
            '=============================

            porta_com = ""

            ' Same port search as in the other routines: the first listed port that answers "T"
            ' without error is kept and saved.
            For aa = 0 To 9
                If array_porte_com(aa) <> "" Then
                    porta_com = array_porte_com(aa)
                    SerialPort1_SendData("T")
                    If errori_com = 0 Then
                        My.Settings.porta_com = porta_com
                        My.Settings.Save()
                        Exit For
                    End If
                End If
            Next

            If errori_com <> 0 Then
                MsgBox("ECU NOT FOUND", vbExclamation)
                GoTo fine02
            End If

        Else

            If porta_com = "" Then
                MsgBox(info_check_com, vbInformation)
            End If

        End If

        barra_avanzamento(0, 3, 0)

        SerialPort1_SendData("A")

        If errori_com <> 0 Then
            MsgBox("Comunication failed", vbExclamation)
            GoTo fine02
        End If

        barra_avanzamento(0, 3, 1)

        ' First value of the "A" transfer; its position matches the first value of the "r" reply.
        dta_string = v_speed_connection
        For aa = 0 To Len(dta_string) - 1
            t_byte = dta_string(aa)
            SerialPort1_SendData(t_byte)
            If errori_com > 0 Then
                MsgBox("Comunication failed", vbExclamation)
                GoTo fine02
            End If
        Next
        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", vbExclamation)
            GoTo fine02
        End If

        barra_avanzamento(0, 3, 2)

        ' Second value, matching the second value of the "r" reply.
        dta_string = v_tipo_remote_control
        For aa = 0 To Len(dta_string) - 1
            t_byte = dta_string(aa)
            SerialPort1_SendData(t_byte)
            If errori_com > 0 Then
                MsgBox("Comunication failed", vbExclamation)
                GoTo fine02
            End If
        Next
        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", vbExclamation)
            GoTo fine02
        End If

        barra_avanzamento(0, 3, 3)

        ' Third value, matching the third value of the "r" reply.
        dta_string = v_tipo_sensore_cambio
        For aa = 0 To Len(dta_string) - 1
            t_byte = dta_string(aa)
            SerialPort1_SendData(t_byte)
            If errori_com > 0 Then
                MsgBox("Comunication failed", vbExclamation)
                GoTo fine02
            End If
        Next
        SerialPort1_SendData("E")
        If errori_com <> 0 Then
            MsgBox("Comunication failed", vbExclamation)
            GoTo fine02
        End If


        barra_avanzamento(0, 3, 0)
        registro("PROGRAMMING COMPLETED")

' Shared exit for success and every failure: re-enables the group boxes, clears the progress bar
' and refreshes the labels.
fine02:
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox5.Enabled = True
        GroupBox6.Enabled = True
        GroupBox7.Enabled = True

        barra_avanzamento(0, 3, 0)

        aggiorno_etichette()
        Form2.Focus()

    End Sub

End Class
