''' <summary>
''' Setup wizard: rider level, control on engine power and anti-wheelie, applied to Form1's values.
''' </summary>
Public Class Form4

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' Rider level: the three sensitivity thresholds.
        If RadioButton1.Checked Then Form1.v_spin_1 = 4 : Form1.v_spin_2 = 6 : Form1.v_spin_3 = 8
        If RadioButton2.Checked Then Form1.v_spin_1 = 6 : Form1.v_spin_2 = 9 : Form1.v_spin_3 = 12
        If RadioButton3.Checked Then Form1.v_spin_1 = 8 : Form1.v_spin_2 = 12 : Form1.v_spin_3 = 16
        ' Control on engine power: the three cut levels.
        If RadioButton6.Checked Then Form1.v_cut_1 = 2 : Form1.v_cut_2 = 3 : Form1.v_cut_3 = 4
        If RadioButton5.Checked Then Form1.v_cut_1 = 4 : Form1.v_cut_2 = 5 : Form1.v_cut_3 = 6
        If RadioButton4.Checked Then Form1.v_cut_1 = 6 : Form1.v_cut_2 = 8 : Form1.v_cut_3 = 10
        ' Anti-wheelie: the reduction of control at full throttle.
        If RadioButton9.Checked Then Form1.v_gas_power = 3
        If RadioButton8.Checked Then Form1.v_gas_power = 1
        If RadioButton7.Checked Then Form1.v_gas_power = 0
        Form1.check_value_parameter()
        Hide()
    End Sub

    ''' <summary>
    ''' Hidden, not disposed: Form1 writes its texts into this default instance.
    ''' </summary>
    Private Sub Form4_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
