<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SerialPort1 = New SerialPort(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 140)
        Me.GroupBox1.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(280, 20)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(140, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(190, 40)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 24)
        Me.Button1.Text = "+"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(225, 40)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(30, 24)
        Me.Button2.Text = "-"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 20)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(140, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 20)
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(190, 70)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(30, 24)
        Me.Button4.Text = "+"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(225, 70)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(30, 24)
        Me.Button3.Text = "-"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 20)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(140, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 20)
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(190, 100)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(30, 24)
        Me.Button6.Text = "+"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(225, 100)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(30, 24)
        Me.Button5.Text = "-"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Button12)
        Me.GroupBox2.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Button10)
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 160)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(300, 140)
        Me.GroupBox2.Text = ""
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(6, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(280, 20)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(130, 20)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(140, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 20)
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(190, 40)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(30, 24)
        Me.Button12.Text = "+"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(225, 40)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(30, 24)
        Me.Button11.Text = "-"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 20)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(140, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 20)
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(190, 70)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(30, 24)
        Me.Button10.Text = "+"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(225, 70)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(30, 24)
        Me.Button9.Text = "-"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 20)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(140, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 20)
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(190, 100)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(30, 24)
        Me.Button8.Text = "+"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(225, 100)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(30, 24)
        Me.Button7.Text = "-"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Button18)
        Me.GroupBox3.Controls.Add(Me.Button17)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label44)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Button16)
        Me.GroupBox3.Controls.Add(Me.Button15)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Button14)
        Me.GroupBox3.Controls.Add(Me.Button13)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Button22)
        Me.GroupBox3.Controls.Add(Me.Button21)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label45)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Button20)
        Me.GroupBox3.Controls.Add(Me.Button19)
        Me.GroupBox3.Controls.Add(Me.Button33)
        Me.GroupBox3.Controls.Add(Me.Button34)
        Me.GroupBox3.Location = New System.Drawing.Point(320, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(330, 288)
        Me.GroupBox3.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(6, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(310, 20)
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 44)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(130, 20)
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(140, 44)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 20)
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(190, 40)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(30, 24)
        Me.Button18.Text = "+"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(225, 40)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(30, 24)
        Me.Button17.Text = "-"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 74)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(130, 14)
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(6, 88)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(130, 14)
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(140, 74)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 20)
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(190, 70)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(30, 24)
        Me.Button16.Text = "+"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(225, 70)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(30, 24)
        Me.Button15.Text = "-"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 108)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(130, 20)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(140, 108)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 20)
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(190, 104)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(30, 24)
        Me.Button14.Text = "+"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(225, 104)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(30, 24)
        Me.Button13.Text = "-"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(6, 136)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(310, 20)
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(6, 164)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 20)
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(140, 164)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 20)
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(190, 160)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(30, 24)
        Me.Button22.Text = "+"
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(225, 160)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(30, 24)
        Me.Button21.Text = "-"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 194)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(130, 14)
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(6, 208)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(130, 14)
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(140, 194)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 20)
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(190, 190)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(30, 24)
        Me.Button20.Text = "+"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(225, 190)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(30, 24)
        Me.Button19.Text = "-"
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(6, 232)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(150, 44)
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(166, 232)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(150, 44)
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Button26)
        Me.GroupBox5.Controls.Add(Me.Button25)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.Button24)
        Me.GroupBox5.Controls.Add(Me.Button23)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.Button30)
        Me.GroupBox5.Controls.Add(Me.Button29)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.Button28)
        Me.GroupBox5.Controls.Add(Me.Button27)
        Me.GroupBox5.Location = New System.Drawing.Point(658, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(330, 196)
        Me.GroupBox5.Text = ""
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(6, 16)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(310, 20)
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(6, 44)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(130, 20)
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(140, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 20)
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(190, 40)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(30, 24)
        Me.Button26.Text = "+"
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(225, 40)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(30, 24)
        Me.Button25.Text = "-"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(6, 74)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(130, 20)
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(140, 74)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 20)
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(190, 70)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(30, 24)
        Me.Button24.Text = "+"
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(225, 70)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(30, 24)
        Me.Button23.Text = "-"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(6, 104)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(310, 20)
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(6, 132)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(130, 20)
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(140, 132)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(40, 20)
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(190, 128)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(30, 24)
        Me.Button30.Text = "+"
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(225, 128)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(30, 24)
        Me.Button29.Text = "-"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(6, 162)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(130, 20)
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(140, 162)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 20)
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(190, 158)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(30, 24)
        Me.Button28.Text = "+"
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(225, 158)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(30, 24)
        Me.Button27.Text = "-"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Controls.Add(Me.RadioButton1)
        Me.GroupBox6.Controls.Add(Me.RadioButton2)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Controls.Add(Me.Button32)
        Me.GroupBox6.Controls.Add(Me.Button31)
        Me.GroupBox6.Location = New System.Drawing.Point(658, 214)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(330, 172)
        Me.GroupBox6.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(6, 16)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(310, 20)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(6, 38)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(316, 24)
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(6, 62)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(316, 24)
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(6, 96)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(310, 20)
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(6, 124)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(130, 20)
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(140, 124)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(40, 20)
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(190, 120)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(30, 24)
        Me.Button32.Text = "+"
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(225, 120)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(30, 24)
        Me.Button31.Text = "-"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Button35)
        Me.GroupBox7.Controls.Add(Me.Button36)
        Me.GroupBox7.Controls.Add(Me.Button38)
        Me.GroupBox7.Controls.Add(Me.Button39)
        Me.GroupBox7.Controls.Add(Me.Button44)
        Me.GroupBox7.Controls.Add(Me.Button46)
        Me.GroupBox7.Controls.Add(Me.Button43)
        Me.GroupBox7.Controls.Add(Me.CheckBox2)
        Me.GroupBox7.Controls.Add(Me.RadioButton3)
        Me.GroupBox7.Controls.Add(Me.RadioButton4)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 308)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(300, 230)
        Me.GroupBox7.Text = "ECU"
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(8, 20)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(140, 32)
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(152, 20)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(140, 32)
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(8, 58)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(140, 32)
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(152, 58)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(140, 32)
        '
        'Button44
        '
        Me.Button44.Location = New System.Drawing.Point(8, 96)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(140, 32)
        '
        'Button46
        '
        Me.Button46.Location = New System.Drawing.Point(152, 96)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(140, 32)
        Me.Button46.Text = "SETUP WIZARD"
        '
        'Button43
        '
        Me.Button43.Location = New System.Drawing.Point(8, 134)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(140, 32)
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(8, 172)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(284, 24)
        Me.CheckBox2.Text = "Banking angle sensor"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(8, 198)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(140, 24)
        Me.RadioButton3.Text = "Model type 2"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(152, 198)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(140, 24)
        Me.RadioButton4.Text = "Model type 1"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.CheckBox1)
        Me.GroupBox4.Controls.Add(Me.Button37)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.ListBox1)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Location = New System.Drawing.Point(320, 308)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(330, 230)
        Me.GroupBox4.Text = "CONNECTION"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(8, 20)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(314, 20)
        Me.Label41.Text = "USB cable to the ECU"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 42)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(314, 24)
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(8, 92)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(100, 28)
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(120, 72)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(200, 18)
        Me.Label42.Text = "Serial ports:"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(120, 92)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(200, 95)
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(8, 196)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(314, 28)
        Me.Label43.Text = "Unchecked: the ECU is searched for on every port"
        '
        'Button41
        '
        Me.Button41.Location = New System.Drawing.Point(658, 396)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(50, 28)
        Me.Button41.Text = "IT"
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(712, 396)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(50, 28)
        Me.Button42.Text = "EN"
        '
        'Button45
        '
        Me.Button45.Location = New System.Drawing.Point(766, 396)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(50, 28)
        Me.Button45.Text = "DE"
        '
        'Button40
        '
        Me.Button40.Location = New System.Drawing.Point(888, 396)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(100, 28)
        '
        'TextBox1
        '
        Me.TextBox1.Multiline = True
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Location = New System.Drawing.Point(658, 430)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(330, 108)
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 546)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(976, 20)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 576)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Button41)
        Me.Controls.Add(Me.Button42)
        Me.Controls.Add(Me.Button45)
        Me.Controls.Add(Me.Button40)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Name = "Form1"
        Me.Text = ""
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button

End Class
