' A form that finds FTDI serial adapters through WMI, copies global setting variables into labels
' and radio buttons here and on Form2, and runs a throttle calibration over a serial port.
' Com_PORT fills the shared array_porte_com, and Button33_Click then walks that array to pick a
' port. The port chosen is the first that answers the "T" command without error, and it is stored
' in My.Settings before "G" is sent. After each SerialPort1_SendData call, the outcome is read
' from the shared errori_com value.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Returns "OK" when at least one Plug and Play entity has "COM" in its caption and
    ''' manufacturer "FTDI", and "NC" otherwise. It stores each match's port name in array_porte_com
    ''' in discovery order, starting at index 0.
    ''' </summary>
    Function Com_PORT() As String
        ' Any runtime error from WMI or from parsing a name does not raise; execution moves to the
        ' next statement.
        On Error Resume Next
        Dim objWMIService As Object
        Dim objItems As Object
        Dim objItem As Object
        Dim nome_porta As String
        objWMIService = GetObject("winmgmts:")
        objItems = objWMIService.ExecQuery("Select * from Win32_PnPEntity")
        Dim j As Integer
        ' Clears all ten slots first so ports from an earlier scan do not remain; callers treat an
        ' empty string as an unused slot.
        For j = 0 To 9
            array_porte_com(j) = ""
        Next j
        j = 0
        For Each objItem In objItems
            If InStr(objItem.Caption, "COM") > 0 Then
                If objItem.Manufacturer = "FTDI" Then
                    nome_porta = objItem.Name
                    ' Keeps the text between the first "(" and the following ")": a name of "USB
                    ' Serial Port (COM5)" yields "COM5".
                    nome_porta = nome_porta.Split("("c)(1)
                    nome_porta = nome_porta.Split(")"c)(0)
                    array_porte_com(j) = nome_porta
                    j = j + 1
                End If
            End If
        Next objItem
        ' j counts stored matches, so zero means no FTDI COM device was seen.
        If j = 0 Then
            Com_PORT = "NC"
            Exit Function
        End If
        Com_PORT = "OK"
    End Function
    ''' <summary>
    ''' Pushes the current global values into the display controls on this form and on Form2;
    ''' numeric values go through Str, which adds a leading space for non-negative numbers.
    ''' </summary>
    Sub aggiorno_etichette()
        Label1.Text = Str(v_spin_1)
        Label4.Text = Str(v_spin_2)
        Label6.Text = Str(v_spin_3)

        Label12.Text = Str(v_cut_1)
        Label10.Text = Str(v_cut_2)
        Label8.Text = Str(v_cut_3)

        ' A v_engine of 0 selects RadioButton1, and any other value selects RadioButton2.
        If v_engine = 0 Then
            RadioButton1.Checked = True
            RadioButton2.Checked = False

        Else
            RadioButton1.Checked = False
            RadioButton2.Checked = True
        End If

        ' Only a value of exactly 1 selects Form2.RadioButton1; every other value selects
        ' Form2.RadioButton2.
        If v_tipo_remote_control = 1 Then
            Form2.RadioButton1.Checked = True
            Form2.RadioButton2.Checked = False

        Else
            Form2.RadioButton1.Checked = False
            Form2.RadioButton2.Checked = True
        End If

        ' A sensor type of 0 selects Form2.RadioButton4; any other value selects RadioButton3.
        If v_tipo_sensore_cambio = 0 Then
            Form2.RadioButton4.Checked = True
            Form2.RadioButton3.Checked = False

        Else
            Form2.RadioButton4.Checked = False
            Form2.RadioButton3.Checked = True
        End If


        Label18.Text = Str(v_gas_level)
        Label22.Text = Str(v_gas_level_b)
        ' When CheckBox2 is checked, both gas levels are shown inverted, so a stored 30 displays
        ' as 70. The stored variables are not changed.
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

        ' These three values are assigned to Text without Str, so they appear as their plain
        ' string form.
        Form2.Label1.Text = v_gear_force
        Form2.Label3.Text = v_gear_timing
        Form2.Label6.Text = v_speed_connection

        Label40.Text = Str(v_map_shift)


    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click

    End Sub

    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click

    End Sub

    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click

    End Sub

    ''' <summary>
    ''' Checking RadioButton2 in code, as aggiorno_etichette does, also runs this handler, which
    ''' then sets v_engine to 1 again.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            v_engine = 1
            RadioButton1.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Runs throttle calibration. It confirms that an FTDI port exists and picks or reuses a port,
    ''' then sends "G". Success or failure is reported from errori_com.
    ''' </summary>
    Private Sub Button33_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button33.Click
        registro("Calibration in progress...")

        If Com_PORT() = "NC" Then
            MsgBox("ECU NOT FOUND", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' With CheckBox1 unchecked, the port is detected automatically: each filled slot is tried
        ' with "T", and the first one that leaves errori_com at 0 is kept and saved to settings.
        If CheckBox1.Checked = False Then
            porta_com = ""
            Dim jj As Integer
            For jj = 0 To 9
                If array_porte_com(jj) <> "" Then
                    porta_com = array_porte_com(jj)
                    SerialPort1_SendData("T")
                    If errori_com = 0 Then
                        My.Settings.porta_com = porta_com
                        My.Settings.Save()
                        Exit For
                    End If
                End If
            Next jj
            ' Because Com_PORT returned "OK", slot 0 is filled, so at least one "T" attempt has
            ' set errori_com by this point. A nonzero value means the last port tried failed.
            If errori_com <> 0 Then
                MsgBox("ECU NOT FOUND", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Else
            ' With CheckBox1 checked, the porta_com already set is used, and info_check_com is
            ' shown only when it is empty.
            If porta_com = "" Then
                MsgBox(info_check_com, MsgBoxStyle.Information)
            End If
        End If

        ' Sends the command that records the throttle's maximum position. errori_com after this
        ' call decides which message is shown and logged.
        SerialPort1_SendData("G")

        If errori_com = 0 Then
            registro("Throttle maximum position: SAVED")
            MsgBox("GAS 100% INITIALIZED", MsgBoxStyle.Information)
        Else
            MsgBox("Comunication failed", MsgBoxStyle.Exclamation)
            registro("Comunication failed")

        End If
    End Sub

End Class
