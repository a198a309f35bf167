' Sets up the main form when it loads and keeps a numbered activity log in TextBox1. The Load
' handler copies the saved My.Settings values into public fields and shows them in labels, radio
' buttons and check boxes, including labels on Form2. It then calls check_value_parameter and
' modifica_etichette, prepares SerialPort1 only when CheckBox1 is checked, and logs whether a port
' name was found. registro adds log lines and relies on numero_riga, which Load resets to 1 before
' the first entry.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents SerialPort1 As SerialPort
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public copies of the persisted settings, filled in Form1_Load before any label shows them,
    ''' so other code can read the current values.
    ''' </summary>
    Public v_spin_1 As Integer
    Public v_spin_2 As Integer
    Public v_spin_3 As Integer
    Public v_cut_1 As Integer
    Public v_cut_2 As Integer
    Public v_cut_3 As Integer
    Public v_gas_level As Integer
    Public v_gas_level_b As Integer
    Public v_gas_shift As Integer
    Public v_gas_shift_b As Integer
    Public v_gas_power As Integer
    Public v_fr_pulse As Integer
    Public v_rr_pulse As Integer
    Public v_fr_dim As Integer
    Public v_rr_dim As Integer
    Public v_map_shift As Integer
    Public v_engine As Integer
    Public v_gear_timing As Integer
    Public v_gear_force As Integer
    Public v_speed_connection As Integer
    Public v_tipo_remote_control As Integer
    Public v_tipo_sensore_cambio As Integer
    ''' <summary>
    ''' Stays Nothing, empty or a port name after Load; VB treats Nothing = "" as True, so the check
    ''' at the end of Load handles both as "no port".
    ''' </summary>
    Public porta_com As String
    Public errori_com As Integer
    Public numero_riga As Integer
    Public info_check_com As String
    Public velocita_com As String
    Public baudrate_com As Integer
    Public v_tipo_dallero_pro As Integer


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        velocita_com = "normale"
        'IMPOSTAZIONE DEL VALORE DEL TIMER A MEZZO SECONDO
        Timer1.Interval = 500

        ' Load keeps the timer disabled, and the 500 ms interval only matters once other code
        ' enables it.
        Timer1.Enabled = False

        ' Set the TITLE of main form
        Me.Text = "DalleRo PRO II - " & String.Format("Versione {0}", My.Application.Info.Version.ToString)

        ''OPEN FILE SETTINGS
        Me.Text = "DalleRo PRO II - " & String.Format("V. {0}", My.Application.Info.Version.Major) & "." & String.Format("{0}", My.Application.Info.Version.Minor) & "." & String.Format("{0}", My.Application.Info.Version.Build) & "." & String.Format("{0}", My.Application.Info.Version.Revision)

        ' Both dialogs show only .gpo files.
        OpenFileDialog1.Filter = "DalleRo Files|*.gpo"
        OpenFileDialog1.Title = "Select a DalleRo File"
        SaveFileDialog1.Filter = "DalleRo Files|*.gpo"
        SaveFileDialog1.Title = "Save a DalleRo File"

        ' METTO L'ETICHETTA COM A UN VALORE DI ERRORI DI COMUNICAZIONE PARI A O
        errori_com = 0

        ' LETTURA SETTINGS
        v_spin_1 = My.Settings.spin_1
        v_spin_2 = My.Settings.spin_2
        v_spin_3 = My.Settings.spin_3

        v_cut_1 = My.Settings.cut_1
        v_cut_2 = My.Settings.cut_2
        v_cut_3 = My.Settings.cut_3

        v_engine = My.Settings.engine

        v_fr_dim = My.Settings.fr_dim
        v_rr_dim = My.Settings.rr_dim
        v_fr_pulse = My.Settings.fr_pulse
        v_rr_pulse = My.Settings.rr_pulse

        v_gas_level = My.Settings.gas_level
        v_gas_level_b = My.Settings.gas_level_b
        v_gas_shift = My.Settings.gas_shift
        v_gas_shift_b = My.Settings.gas_shift_b
        v_gas_power = My.Settings.gas_power
        v_gear_force = My.Settings.gear_force
        v_gear_timing = My.Settings.gear_timing
        v_map_shift = My.Settings.map_shift
        v_speed_connection = My.Settings.speed_connection
        v_tipo_remote_control = My.Settings.tipo_remote_control
        v_tipo_sensore_cambio = My.Settings.tipo_sensore_cambio

        CheckBox1.Checked = My.Settings.info_check_com

        baudrate_com = My.Settings.baudrate_com

        ' Any non-zero stored value, not only 1, ticks CheckBox2.
        If My.Settings.banking_angle_sensor = 0 Then
            CheckBox2.Checked = False
        Else
            CheckBox2.Checked = True
        End If

        'METTO I VALORI NELLE ETICHETTE
        Label1.Text = Str(v_spin_1)
        Label4.Text = Str(v_spin_2)
        Label6.Text = Str(v_spin_3)
        Label12.Text = Str(v_cut_1)
        Label10.Text = Str(v_cut_2)
        Label8.Text = Str(v_cut_3)

        ' Only 0 selects RadioButton1; any other engine value selects RadioButton2.
        If v_engine = 0 Then
            RadioButton1.Checked = True
            RadioButton2.Checked = False
        Else : RadioButton1.Checked = False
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

        ' These assignments convert the integer to text implicitly without Str, so no leading
        ' space is added, and they write to the default Form2 instance.
        Form2.Label1.Text = v_gear_force
        Form2.Label3.Text = v_gear_timing
        Form2.Label6.Text = v_speed_connection
        Label40.Text = Str(v_map_shift)

        check_value_parameter()

        modifica_etichette()

        'INPUT PER IL BOX CAMBIO
        numero_riga = 1

        ' With CheckBox1 unchecked, Button37 and ListBox1 stay disabled.
        If CheckBox1.Checked = False Then
            Button37.Enabled = False
            ListBox1.Enabled = False
        Else
            Button37.Enabled = True
            ListBox1.Enabled = True
        End If

        ' With CheckBox1 unchecked, the saved port name is used only if it is not empty. Otherwise
        ' porta_com keeps its earlier value, which is Nothing on a first load.
        If CheckBox1.Checked = False Then
            If My.Settings.porta_com <> "" Then
                porta_com = My.Settings.porta_com

            End If

        Else

            ' The port name is cleared before GetSerialPortNames runs, so if that call sets
            ' nothing, the test below sees an empty name.
            porta_com = ""
            GetSerialPortNames()

            If porta_com <> "" Then

                ' These assignments only set up the port: 2 bytes before DataReceived is raised
                ' and a 3000 ms read timeout. If the port is already open, it is closed. Any
                ' exception is shown in a message box, and loading continues.
                Try
                    SerialPort1.PortName = porta_com
                    SerialPort1.ReceivedBytesThreshold = 2
                    SerialPort1.ReadTimeout = 3000

                    SerialPort1.BaudRate = 57600
                    If SerialPort1.IsOpen Then
                        ' SERIAL PORT is opened -> close
                        SerialPort1.Close()

                    End If

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly)

                End Try


            End If


        End If


        If porta_com = "" Then
            registro("connection not found")
        Else
            registro("connection found: " & porta_com)
        End If


        v_tipo_dallero_pro = My.Settings.tipo_dallero_pro
        ' Only a stored value of 1 selects RadioButton4; every other value selects RadioButton3.
        If v_tipo_dallero_pro = 1 Then
            RadioButton3.Checked = False
            RadioButton4.Checked = True
        Else
            RadioButton4.Checked = False
            RadioButton3.Checked = True
        End If


    End Sub

    ''' <summary>
    ''' Puts each new line at the top of TextBox1 and then advances the counter. For example, with
    ''' numero_riga at 1, "connection found: COM3" becomes "1&gt; connection found: COM3" above the
    ''' older text, and the next entry is numbered 2.
    ''' </summary>
    Private Sub registro(stringa As String)

        TextBox1.Text = numero_riga & "> " & stringa & vbNewLine & TextBox1.Text
        numero_riga = numero_riga + 1

    End Sub


End Class
