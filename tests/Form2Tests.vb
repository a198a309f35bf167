''' <summary>
''' The advanced window, live monitoring and the gear shift wizard, with the ECU stand-in.
''' </summary>
Public Class Form2Tests

    ''' <summary>ADVANCED, opened as the user opens it: model type 2 enables it.</summary>
    Private Shared Function Avanzate(ByVal f As Form1) As Form2
        ' Button44 is enabled only for model type 2, so RadioButton3 is set first; the Form2
        ' returned is the default instance that Button44 shows.
        f.RadioButton3.Checked = True
        f.Button44.PerformClick()
        Return TALLENIA.My.MyProject.Forms.Form2
    End Function

    <Fact>
    Public Sub AdvancedValuesGoToTheUnitAndComeBack()
        Centralina()
        Dim f As Form1 = Avvia()
        Dim a As Form2 = Avanzate(f)
        a.Button1.PerformClick()
        ' After Button1, Label1 shows 50; Button2 then brings gear force to 49.
        Assert.Equal(" 50", a.Label1.Text)
        a.Button2.PerformClick()
        a.Button3.PerformClick()
        a.Button5.PerformClick()
        a.RadioButton2.Checked = True
        a.RadioButton3.Checked = True
        Assert.Equal({49, 2, 5, 0, 1}, {f.v_gear_force, f.v_gear_timing, f.v_speed_connection, f.v_tipo_remote_control, f.v_tipo_sensore_cambio})
        ' Button10 runs two transfers: the gear shift one is logged last, on the first line, and
        ' the general programming one two lines below.
        a.Button10.PerformClick()
        Assert.EndsWith("GEAR SHIFT PROGRAMMING COMPLETED", f.TextBox1.Lines(0))
        Assert.EndsWith("PROGRAMMING COMPLETED", f.TextBox1.Lines(2))

        ' Three changes move the values away from what was sent, and Button17's read from the unit
        ' must restore speed 5 and the radios that were sent.
        a.Button6.PerformClick()
        a.RadioButton1.Checked = True
        a.RadioButton4.Checked = True
        a.Button17.PerformClick()
        Assert.Equal("5", a.Label6.Text)
        Assert.True(a.RadioButton2.Checked AndAlso a.RadioButton3.Checked)
        ' READ ECU on the main window also refreshes the open advanced window, whose labels carry
        ' no leading space.
        f.Button35.PerformClick()
        Assert.Equal({"49", "2"}, {a.Label1.Text, a.Label3.Text})
    End Sub

    <Fact>
    Public Sub AdvancedReadStopsWhenTheUnitFallsSilent()
        ' These are the same two silent cases as in the main window's read, here for the advanced
        ' window's read.
        For Each risposte As String In {"Tr", "Tr5E"}
            Muta(risposte)
            Dim f As Form1 = Avvia()
            Avanzate(f).Button17.PerformClick()
            Assert.DoesNotContain("RECEIVE COMPLETED", f.TextBox1.Text)
        Next
    End Sub

    <Fact>
    Public Sub MonitoringShowsEachReadingUntilTurnedOff()
        Centralina(51, 60, 30, 500)
        Dim f As Form1 = Avvia()
        Dim a As Form2 = Avanzate(f)
        a.Button7.PerformClick()
        Attendi(Function() a.Label5.Text <> "OFF")
        ' The expected millivolts match counts × 5000 / 1024, rounded: 510 → 2490, 600 → 2930 and
        ' 300 → 1465.
        Assert.Equal({"2490 mV", "51"}, {a.Label5.Text, CStr(a.ProgressBar1.Value)})
        ' Threshold: rest 50 + force 50 * 10 + offset 40 = 590, below the reading of 600.
        a.Button8.PerformClick()
        Attendi(Function() a.Label8.Text <> "OFF")
        Assert.Equal({"2930 mV", "60", "GEAR SHIFT ON"}, {a.Label8.Text, CStr(a.ProgressBar2.Value), a.Label11.Text})
        a.Button9.PerformClick()
        Attendi(Function() a.Label9.Text <> "OFF")
        Assert.Equal({"1465 mV", "30", "STANDARD REMOTE CONTROL - Standard sensitive"}, {a.Label9.Text, CStr(a.ProgressBar3.Value), a.Label12.Text})
        ' A second press of Button9 ends monitoring, and the expected OFF on Label5 shows that it
        ' stops the gas reading as well.
        a.Button9.PerformClick()
        Attendi(Function() a.Label5.Text = "OFF")
        Assert.Equal("OFF", a.Label5.Text)
        ' A unit that falls silent after the request: the last completed reading stays.
        Muta("Tz")
        a.Button7.PerformClick()
        Attendi(Function() a.Label5.Text <> "OFF")
        ' 1465 mV was the remote's reading, so the last completed value stays even when it came
        ' from another channel.
        Assert.Equal("1465 mV", a.Label5.Text)
        a.Close()
        ' Closing Form2 must stop Form1's Timer1, which keeps the monitoring running.
        Assert.False(f.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub MonitoringRulesForExtensionSensorAndAnalogRemote()
        Centralina(51, 60, 30, 500)
        Dim f As Form1 = Avvia()
        Dim a As Form2 = Avanzate(f)
        ' Set directly: gear sensor type 1 and remote type 0; with a rest position of 500, the
        ' gear reading counts as OFF.
        f.v_tipo_sensore_cambio = 1
        f.v_tipo_remote_control = 0
        a.Button8.PerformClick()
        Attendi(Function() a.Label11.Text <> "")
        Assert.Equal("GEAR SHIFT OFF", a.Label11.Text)
        ' Changing the setting while monitoring runs turns the label ON, so each reading uses the
        ' current zero_position_gear_sensor.
        TALLENIA.My.MySettings.Default.zero_position_gear_sensor = 1200
        Attendi(Function() a.Label11.Text = "GEAR SHIFT ON")
        Assert.Equal("GEAR SHIFT ON", a.Label11.Text)
        a.Button9.PerformClick()
        Attendi(Function() a.Label12.Text <> "")
        Assert.Equal("ANALOG - Delta sensitive: 2 Step", a.Label12.Text)
        a.Close()
    End Sub

    <Theory>
    <InlineData(500, 0, 6)>
    <InlineData(800, 1, 16)>
    Public Sub GearShiftWizardSetsForceAndSensorTypeFromRestAndPressedReadings(ByVal riposo As Integer, ByVal tipo As Integer, ByVal forza As Integer)
        ' Pressed reading 60 * 10 = 600; force = (|600 - rest| - offset 40) / k 10.
        Centralina(51, 60, 30, riposo)
        Dim f As Form1 = Avvia()
        Avanzate(f).Button18.PerformClick()
        Dim w As Form6 = TALLENIA.My.MyProject.Forms.Form6
        ' The wizard's three buttons are pressed in order, and the timer closes the completion
        ' box, recording its text.
        w.Button3.PerformClick()
        w.Button4.PerformClick()
        w.Button5.PerformClick()
        Assert.Equal({tipo, forza, riposo}, {f.v_tipo_sensore_cambio, f.v_gear_force, TALLENIA.My.MySettings.Default.zero_position_gear_sensor})
        Assert.Equal({f.messaggio_completamento_wizard_gear_shift}, Messaggi)
        f.Button36.PerformClick()
        ' The force is cleared to 1 after sending, so the read must bring back the programmed
        ' value from the unit.
        f.v_gear_force = 1
        f.Button35.PerformClick()
        Assert.Equal(forza, f.v_gear_force)
    End Sub

    <Fact>
    Public Sub ClosedAdvancedWindowReopensWithLanguageAndValues()
        Dim f As Form1 = Avvia()
        ' The language is chosen before the advanced window is first opened.
        f.Button41.PerformClick()
        Dim a As Form2 = Avanzate(f)
        a.Button2.PerformClick()
        a.Close()
        Assert.False(a.Visible)
        f.Button44.PerformClick()
        ' Close leaves the same instance in place, so it reopens with the Italian text and the
        ' force of 49.
        Assert.Same(a, TALLENIA.My.MyProject.Forms.Form2)
        Assert.Equal({"LEGGI ECU", " 49"}, {a.Button17.Text, a.Label1.Text})
    End Sub

End Class
