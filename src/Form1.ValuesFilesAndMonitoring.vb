' Keeps the tuning parameters held in the v_ variables within fixed ranges and shows them on Form1
' and Form2. It also saves them to a text file or to My.Settings, and reads them back from a file.
' Serial exchanges go through porta_com. The calibration and monitoring paths first look for a
' responding port in array_porte_com by sending "T" when CheckBox1 is unchecked, then send their
' own command and check errori_com after each exchange. monitoring decodes a decimal reply into
' valore_monitorizzato. The exit button closes the port, stores every parameter in My.Settings and
' ends the program.
Imports system.threading.thread
Imports System.IO.Ports
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'dichiarazione variabili
    '10-02-2015
    '10-02-2015
    Public valore_monitorizzato As Integer
    ''' <summary>
    ''' Count of names found by the last GetSerialPortNames call; 0 when no serial ports are listed.
    ''' </summary>
    Public numero_porte_com As Integer
    ''' <summary>
    ''' Ten candidate port names, indices 0 to 9. The search loops in Button34_Click and monitoring
    ''' try them in index order and skip empty entries.
    ''' </summary>
    Public array_porte_com(9) As String

    ''' <summary>
    ''' Forces every parameter into its allowed range, then makes the spin and cut series
    ''' non-decreasing, then copies the values to the labels. The range checks come first, so the
    ''' ordering fixes work on numbers that are already bounded.
    ''' </summary>
    Public Sub check_value_parameter()

        If (v_spin_1 > 18) Then
            v_spin_1 = 18
        End If

        If (v_spin_1 < 2) Then
            v_spin_1 = 2
        End If

        If (v_spin_2 > 19) Then
            v_spin_2 = 19
        End If

        If (v_spin_2 < 3) Then
            v_spin_2 = 3
        End If

        If (v_spin_3 > 20) Then
            v_spin_3 = 20
        End If

        If (v_spin_3 < 4) Then
            v_spin_3 = 4
        End If

        If (v_cut_1 > 10) Then
            v_cut_1 = 10
        End If

        If (v_cut_1 < 1) Then
            v_cut_1 = 1
        End If

        If (v_cut_2 > 10) Then
            v_cut_2 = 10
        End If

        If (v_cut_2 < 1) Then
            v_cut_2 = 1
        End If

        If (v_cut_3 > 10) Then
            v_cut_3 = 10
        End If

        If (v_cut_3 < 1) Then
            v_cut_3 = 1
        End If

        If (v_fr_pulse > 10) Then
            v_fr_pulse = 10
        End If

        If (v_fr_pulse < 3) Then
            v_fr_pulse = 3
        End If

        If (v_rr_pulse > 10) Then
            v_rr_pulse = 10
        End If

        If (v_rr_pulse < 3) Then
            v_rr_pulse = 3
        End If

        If (v_fr_dim > 220) Then
            v_fr_dim = 220
        End If

        If (v_fr_dim < 180) Then
            v_fr_dim = 180
        End If

        If (v_rr_dim > 220) Then
            v_rr_dim = 220
        End If

        If (v_rr_dim < 180) Then
            v_rr_dim = 180
        End If

        If (v_gas_level > 95) Then
            v_gas_level = 95
        End If

        If (v_gas_level < 60) Then
            v_gas_level = 60
        End If

        If (v_gas_level_b > 45) Then
            v_gas_level_b = 45
        End If

        If (v_gas_level_b < 10) Then
            v_gas_level_b = 10
        End If

        If (v_gas_shift > 5) Then
            v_gas_shift = 5
        End If

        If (v_gas_shift < 0) Then
            v_gas_shift = 0
        End If

        If (v_gas_shift_b > 3) Then
            v_gas_shift_b = 3
        End If

        If (v_gas_shift_b < 0) Then
            v_gas_shift_b = 0
        End If

        If (v_gas_power > 3) Then
            v_gas_power = 3
        End If

        If (v_gas_power < 0) Then
            v_gas_power = 0
        End If

        If (v_gear_force > 50) Then
            v_gear_force = 50
        End If

        If (v_gear_force < 1) Then
            v_gear_force = 1
        End If

        If (v_gear_timing > 15) Then
            v_gear_timing = 15
        End If

        If (v_gear_timing < 1) Then
            v_gear_timing = 1
        End If

        If (v_map_shift > 3) Then
            v_map_shift = 3
        End If

        If (v_map_shift < 1) Then
            v_map_shift = 1
        End If

        ' The spin ranges step up by one (2..18, 3..19, 4..20), so raising v_spin_2 and v_spin_3
        ' here never leaves their range. For example, v_spin_1 = 18 and v_spin_2 = 5 gives
        ' v_spin_2 = 19, and then v_spin_3 becomes at least 20.
        If (v_spin_2 < v_spin_1 + 1) Then
            v_spin_2 = v_spin_1 + 1
        End If

        If (v_spin_3 < v_spin_2 + 1) Then
            v_spin_3 = v_spin_2 + 1
        End If

        ' Cut values may be equal but may not decrease. For example, v_cut_1 = 7 and v_cut_2 = 4
        ' becomes v_cut_2 = 7, and v_cut_3 is then raised to at least 7. All three share the range
        ' 1..10, so the result stays in range.
        If (v_cut_2 < v_cut_1) Then
            v_cut_2 = v_cut_1
        End If

        If (v_cut_3 < v_cut_2) Then
            v_cut_3 = v_cut_2
        End If

        If (v_speed_connection > 8) Then
            v_speed_connection = 8
        End If

        If (v_speed_connection < 1) Then
            v_speed_connection = 1
        End If

        ' Str puts a leading space before non-negative numbers, so a label shows " 5" rather than
        ' "5".
        Label1.Text = Str(v_spin_1)
        Label4.Text = Str(v_spin_2)
        Label6.Text = Str(v_spin_3)
        Label12.Text = Str(v_cut_1)
        Label10.Text = Str(v_cut_2)
        Label8.Text = Str(v_cut_3)


        ' v_engine 0 selects RadioButton1; any other value selects RadioButton2.
        If (v_engine = 0) Then
            RadioButton1.Checked = True
            RadioButton2.Checked = False
        Else
            RadioButton1.Checked = False
            RadioButton2.Checked = True
        End If

        Label18.Text = Str(v_gas_level)
        Label22.Text = Str(v_gas_level_b)
        Label16.Text = Str(v_gas_shift)
        Label20.Text = Str(v_gas_shift_b)
        Label14.Text = Str(v_gas_power)
        Label36.Text = Str(v_fr_dim)
        Label34.Text = Str(v_rr_dim)
        Label31.Text = Str(v_fr_pulse)
        Label29.Text = Str(v_rr_pulse)
        Label40.Text = Str(v_map_shift)
        ' Gear force, gear timing and connection speed are shown on Form2, not on this form.
        Form2.Label1.Text = Str(v_gear_force)
        Form2.Label3.Text = Str(v_gear_timing)
        Form2.Label6.Text = Str(v_speed_connection)
        Label40.Text = Str(v_map_shift)
    
        ' With CheckBox2 ticked, the two gas labels show the complement, so v_gas_level 80
        ' displays as 20; the stored values are not changed.
        If (CheckBox2.Checked = True) Then
            Label22.Text = Str(100 - v_gas_level_b)
            Label18.Text = Str(100 - v_gas_level)
        End If

    End Sub

    ''' <summary>
    ''' Sets the progress bar span and position. avanzamento has to lie between minimo and massimo,
    ''' or the ProgressBar rejects the value. Step is the whole span, so one PerformStep reaches the
    ''' end.
    ''' </summary>
    Public Sub barra_avanzamento(minimo As Integer, massimo As Integer, avanzamento As Integer)

        ProgressBar1.Minimum = minimo
        ProgressBar1.Maximum = massimo
        ProgressBar1.Step = ProgressBar1.Maximum - ProgressBar1.Minimum
        ProgressBar1.Value = avanzamento

    End Sub

    Public Sub GetSerialPortNames()

        Dim port As String
        Dim contatore As Integer = 0

        ' The list is cleared first so repeated calls don't append the same names again.
        ListBox1.Items.Clear()
        Dim porta_temp As String = ""
        contatore = 0

        ' Get a list of serial port names.
        For Each port In My.Computer.Ports.SerialPortNames

            ListBox1.Items.Add(port)
            contatore = contatore + 1
            porta_temp = port

        Next
        ' numero_porte_com is the number of names listed, and 0 when no serial ports exist; the
        ' last name listed becomes porta_com.
        numero_porte_com = contatore
        porta_com = porta_temp

    End Sub

    ''' <summary>
    ''' Exit handler: closes the port, writes the parameters to My.Settings, saves them and ends the
    ''' program with End.
    ''' </summary>
    Private Sub Button40_Click(sender As System.Object, e As System.EventArgs) Handles Button40.Click

        If porta_com <> "" Then
            ' Using disposes SerialPort1 at the end of the block. A close error is only shown and
            ' does not stop the settings from being saved.
            Using porta_seriale As System.IO.Ports.SerialPort = SerialPort1
                Try
                    If porta_seriale.IsOpen Then porta_seriale.Close()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        End If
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
        ' The checkbox state is stored as the integer 1 or 0.
        If CheckBox2.Checked = True Then
            My.Settings.banking_angle_sensor = 1
        Else
            My.Settings.banking_angle_sensor = 0
        End If

        My.Settings.Save()
        End

    End Sub

    ''' <summary>
    ''' Calibration: finds the ECU port, then sends "g" to store the throttle minimum position,
    ''' reporting the outcome through registro and a message box.
    ''' </summary>
    Private Sub Button34_Click(sender As System.Object, e As System.EventArgs) Handles Button34.Click

        Dim ricerca_porta As Integer
        registro("Calibration in progress...")

        If Com_PORT() = "NC" Then
            MsgBox("ECU NOT FOUND", MsgBoxStyle.Exclamation)
        Else

            ' When CheckBox1 is unchecked, the code searches for the port. Each non-empty entry is
            ' tried with "T", and the first one that leaves errori_com = 0 becomes porta_com and
            ' is saved to My.Settings.
            If CheckBox1.Checked = False Then

                porta_com = ""
                For ricerca_porta = 0 To 9
                    If array_porte_com(ricerca_porta) <> "" Then
                        porta_com = array_porte_com(ricerca_porta)
                        SerialPort1_SendData("T")
                        If (errori_com = 0) Then
                            My.Settings.porta_com = porta_com
                            My.Settings.Save()
                            Exit For
                        End If
                    End If
                Next

                ' errori_com here is the result of the last attempt. If array_porte_com holds only
                ' empty entries, no attempt runs and its earlier value decides.
                If errori_com <> 0 Then
                    MsgBox("ECU NOT FOUND", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Else
                ' With CheckBox1 ticked, the stored porta_com is used as is. An empty one only
                ' shows info_check_com, and the command is still sent.
                If porta_com = "" Then
                    MsgBox(info_check_com, MsgBoxStyle.Information)
                End If
            End If

            SerialPort1_SendData("g")

            If errori_com = 0 Then
                registro("Throttle minimum position: saved")
                MsgBox("GAS 0% INITIALIZED", MsgBoxStyle.Information)
            Else
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                registro("Comunication failed")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Loads the parameters from a file written by Button39_Click and refreshes the display; values
    ''' are read in the same order that method writes them.
    ''' </summary>
    Private Sub Button38_Click(sender As System.Object, e As System.EventArgs) Handles Button38.Click
        registro("Opening file...")
        OpenFileDialog1.ShowDialog()
        TextBox1.Text = OpenFileDialog1.FileName

        If My.Computer.FileSystem.FileExists(OpenFileDialog1.FileName) Then
            FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input)
            Try
                ' Each read is guarded by EOF, so a shorter file fills the first values and leaves
                ' the rest as they were. Finally closes file 1 even when a value fails to parse.
                If Not EOF(1) Then Input(1, v_spin_1)
                If Not EOF(1) Then Input(1, v_spin_2)
                If Not EOF(1) Then Input(1, v_spin_3)
                If Not EOF(1) Then Input(1, v_cut_1)
                If Not EOF(1) Then Input(1, v_cut_2)
                If Not EOF(1) Then Input(1, v_cut_3)
                If Not EOF(1) Then Input(1, v_gas_level)
                If Not EOF(1) Then Input(1, v_gas_level_b)
                If Not EOF(1) Then Input(1, v_gas_shift)
                If Not EOF(1) Then Input(1, v_gas_shift_b)
                If Not EOF(1) Then Input(1, v_gas_power)
                If Not EOF(1) Then Input(1, v_fr_pulse)
                If Not EOF(1) Then Input(1, v_rr_pulse)
                If Not EOF(1) Then Input(1, v_fr_dim)
                If Not EOF(1) Then Input(1, v_rr_dim)
                If Not EOF(1) Then Input(1, v_map_shift)
                If Not EOF(1) Then Input(1, v_engine)
                If Not EOF(1) Then Input(1, v_gear_timing)
                If Not EOF(1) Then Input(1, v_gear_force)
            Finally
                FileClose(1)
            End Try
            registro("File opened: " + OpenFileDialog1.FileName)
        Else
            ' A cancelled dialog leaves an empty or non-existent name, which ends up here.
            MsgBox("File not found", MsgBoxStyle.OkOnly)
        End If

        ' The labels are refreshed in both branches, so after a missing file they show the current
        ' values. Loaded values are shown as read, without the limits of check_value_parameter.
        Label1.Text = Str(v_spin_1)
        Label4.Text = Str(v_spin_2)
        Label6.Text = Str(v_spin_3)
        Label12.Text = Str(v_cut_1)
        Label10.Text = Str(v_cut_2)
        Label8.Text = Str(v_cut_3)

        If (v_engine = 0) Then
            RadioButton1.Checked = True
            RadioButton2.Checked = False
        Else
            RadioButton1.Checked = False
            RadioButton2.Checked = True
        End If

        Label18.Text = Str(v_gas_level)
        Label22.Text = Str(v_gas_level_b)
        If (CheckBox2.Checked = True) Then
            Label22.Text = Str(100 - v_gas_level_b)
            Label18.Text = Str(100 - v_gas_level)
        End If
        Label16.Text = Str(v_gas_shift)
        Label20.Text = Str(v_gas_shift_b)
        Label14.Text = Str(v_gas_power)
        Label36.Text = Str(v_fr_dim)
        Label34.Text = Str(v_rr_dim)
        Label31.Text = Str(v_fr_pulse)
        Label29.Text = Str(v_rr_pulse)
        Label40.Text = Str(v_map_shift)
        Form2.Label1.Text = Str(v_gear_force)
        Form2.Label3.Text = Str(v_gear_timing)
        Label40.Text = Str(v_map_shift)

    End Sub

    ''' <summary>
    ''' Writes 19 values with Write, which delimits them so that Input in Button38_Click can read
    ''' them back in the same order. v_speed_connection and the remote-control and sensor types are
    ''' not written to the file.
    ''' </summary>
    Private Sub Button39_Click(sender As System.Object, e As System.EventArgs) Handles Button39.Click
        registro("Save as...")
        ' A cancelled dialog keeps the name it was opened with, so it is cleared: an empty or very
        ' short FileName skips writing.
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then SaveFileDialog1.FileName = ""
        If Len(SaveFileDialog1.FileName) > 2 Then
            ' OpenMode.Output replaces any existing file of that name.
            FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)
            Write(1, v_spin_1)
            Write(1, v_spin_2)
            Write(1, v_spin_3)
            Write(1, v_cut_1)
            Write(1, v_cut_2)
            Write(1, v_cut_3)
            Write(1, v_gas_level)
            '------------ 10-02-2015 ---------
            Write(1, v_gas_level_b)
            '---------------------------------
            Write(1, v_gas_shift)
            Write(1, v_gas_shift_b)
            Write(1, v_gas_power)
            Write(1, v_fr_pulse)
            Write(1, v_rr_pulse)
            Write(1, v_fr_dim)
            Write(1, v_rr_dim)
            Write(1, v_map_shift)
            Write(1, v_engine)
            Write(1, v_gear_timing)
            Write(1, v_gear_force)
            FileClose(1)
            registro("File saved as: " + SaveFileDialog1.FileName)
            MsgBox("File Saved.", MsgBoxStyle.OkOnly, "Save")
            TextBox1.Text = SaveFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Reads one value from the ECU: finds the port as Button34_Click does, sends carattere_guida,
    ''' then decodes the reply into valore_monitorizzato. Any serial error returns early and leaves
    ''' valore_monitorizzato unchanged.
    ''' </summary>
    Public Sub monitoring(carattere_guida As String)

        Dim ricerca_porta As Integer
        Dim risposta_ricevuta As String
        Dim valore_acquisito As Integer

        If Com_PORT() = "NC" Then
            MsgBox("ECU NOT FOUND", MsgBoxStyle.Exclamation)
            Exit Sub
        Else

            If CheckBox1.Checked = False Then

                porta_com = ""
                For ricerca_porta = 0 To 9
                    If array_porte_com(ricerca_porta) <> "" Then
                        porta_com = array_porte_com(ricerca_porta)
                        SerialPort1_SendData("T")
                        If (errori_com = 0) Then
                            My.Settings.porta_com = porta_com
                            My.Settings.Save()
                            Exit For
                        End If
                    End If
                Next

                If errori_com <> 0 Then
                    MsgBox("ECU NOT FOUND", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Else
                If porta_com = "" Then
                    MsgBox(info_check_com, MsgBoxStyle.Information)
                End If
            End If

            ' A nonzero errori_com after the send shows a message and returns.
            SerialPort1_SendData(carattere_guida)
            If errori_com = 0 Then
            Else
                MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' The reply is taken one character per SerialPort1_DataReceive call and ends with "E".
            risposta_ricevuta = ""
            SerialPort1_DataReceive(risposta_ricevuta)
            If errori_com <> 0 Then Exit Sub
            valore_acquisito = 0

            ' Digits build the number in base 10. Asc("7") - 48 is 7, so the reply "1","2","7","E"
            ' gives 1, then 12, then 127, and 127 is stored. An immediate "E" stores 0.
            While (risposta_ricevuta <> "E")
                valore_acquisito = valore_acquisito * 10 + (Asc(risposta_ricevuta) - 48)
                SerialPort1_DataReceive(risposta_ricevuta)
                If errori_com <> 0 Then
                    Exit Sub
                End If
            End While
            valore_monitorizzato = valore_acquisito
        End If

    End Sub

End Class
