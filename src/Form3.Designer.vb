<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Form overrides Dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "MANUAL" & vbCrLf & vbCrLf & _
            "1. Connect the USB cable to the ECU and switch the ECU on." & vbCrLf & _
            "2. COM settings: with 'Manual config COM' unchecked the program finds the ECU by itself at every job. Checked, press UPDATE and choose the port in the list: that port is then used." & vbCrLf & _
            "3. READ ECU reads the values that the ECU holds into the main window and saves them." & vbCrLf & _
            "4. PROGRAM ECU sends the values on screen to the ECU." & vbCrLf & _
            "5. SENSITIVE: the three wheel spin thresholds. POWER CONTROL: the three levels of engine power control." & vbCrLf & _
            "6. GAS WIDE and BOTTOM OPENING AREA: the throttle zones where the sensitivity is reduced or increased." & vbCrLf & _
            "7. WHEEL PULSES and WHEEL DIMENSIONS: pulses per turn and size of the front and rear wheel. RPM SIGNAL: the engine speed signal. REMOTE CONTROL: the shift of the threshold." & vbCrLf & _
            "8. The buttons + and - change each value within its range." & vbCrLf & _
            "9. SET GAS 100%: open the throttle fully and press it. SET GAS 0%: close the throttle and press it. With the banking angle sensor: bike upright, then fully banked." & vbCrLf & _
            "10. OPEN loads the values from a .gpo file; SAVE AS writes the values on screen to a .gpo file." & vbCrLf & _
            "11. ADVANCED: gear shift and remote control settings, live monitoring of the sensors and the gear shift wizard." & vbCrLf & _
            "12. SETUP WIZARD: choose rider level, power control and anti wheelie, confirm, then press PROGRAM ECU." & vbCrLf & _
            "13. IT, EN and DE change the language." & vbCrLf & _
            "14. QUIT saves the values and closes the program."
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "Form3"
        Me.Text = "MANUAL"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

End Class
