''' <summary>
''' The jobs that talk to the unit, through the ECU stand-in behind /dev/ttyUSB9.
''' </summary>
Public Class EcuTests

    ''' <summary>
    ''' Collects the sixteen value labels in one fixed order, so that a whole screen of values can
    ''' be compared with one Assert.Equal; the expected arrays in these tests follow the same order.
    ''' </summary>
    Private Shared Function Valori(ByVal f As Form1) As String()
        Return {f.Label1.Text, f.Label4.Text, f.Label6.Text, f.Label12.Text, f.Label10.Text, f.Label8.Text, f.Label18.Text, f.Label22.Text, f.Label16.Text, f.Label20.Text, f.Label14.Text, f.Label31.Text, f.Label29.Text, f.Label36.Text, f.Label34.Text, f.Label40.Text}
    End Function

    <Fact>
    Public Sub ReadEcuFindsThePortShowsAndSavesTheUnitsValues()
        ' Centralina's defaults give the unit its starting values, which are the ones the labels
        ' below are expected to show.
        Centralina()
        Dim f As Form1 = Avvia()
        f.Button35.PerformClick()
        ' The test expects the newest log entry on the first line of TextBox1.
        Assert.EndsWith("RECEIVE COMPLETED", f.TextBox1.Lines(0))
        Assert.Equal({" 4", " 6", " 8", " 2", " 3", " 4", " 80", " 20", " 2", " 1", " 1", " 6", " 6", " 200", " 200", " 2"}, Valori(f))
        Assert.Equal({5, 10}, {f.v_gear_timing, f.v_gear_force})
        Assert.Equal({200, 10}, {TALLENIA.My.MySettings.Default.fr_dim, TALLENIA.My.MySettings.Default.gear_force})
        ' The port was found by probing, and probing saves the by-id link as porta_com.
        Assert.Equal(Collegamento, TALLENIA.My.MySettings.Default.porta_com)
    End Sub

    <Fact>
    Public Sub ReadEcuStopsWhenTheUnitFallsSilent()
        ' Silent from the first value on, and after the first value: nothing is shown or saved.
        For Each risposte As String In {"TR", "TR4E"}
            ' Muta replaces whatever unit is running, and Avvia then gives each round fresh
            ' windows and default settings.
            Muta(risposte)
            Dim f As Form1 = Avvia()
            Dim prima As String() = Valori(f)
            f.Button35.PerformClick()
            Assert.DoesNotContain("RECEIVE COMPLETED", f.TextBox1.Text)
            Assert.Equal(prima, Valori(f))
            Assert.Equal(0, TALLENIA.My.MySettings.Default.spin_1)
            ' The test requires GroupBox2 to be enabled again after the failed transfer.
            Assert.True(f.GroupBox2.Enabled)
        Next
    End Sub

    <Fact>
    Public Sub ProgramEcuSendsTheValuesOnScreen()
        Centralina()
        Dim f As Form1 = Avvia()
        ' Button1 and Button30 each raise one value before programming, so the read-back below can
        ' only match if the new values reached the unit.
        f.Button1.PerformClick()
        f.Button30.PerformClick()
        Dim inviati As String() = Valori(f)
        f.Button36.PerformClick()
        Assert.EndsWith("PROGRAMMING COMPLETED", f.TextBox1.Lines(0))
        ' A fresh Form1 starts from default values, so anything that differs after Button35 must
        ' come from the unit.
        f = Avvia()
        f.Button35.PerformClick()
        Assert.Equal(inviati, Valori(f))
        ' The gear values read back differ from the 5 and 10 the unit starts with, so programming
        ' also sent them.
        Assert.Equal({1, 50}, {f.v_gear_timing, f.v_gear_force})
    End Sub

    <Fact>
    Public Sub SetGasStoresTheThrottleReadingAsMaximumAndMinimum()
        Centralina(gas:=51)
        Dim f As Form1 = Avvia()
        f.Button33.PerformClick()
        ' ricevi_parametri_avanzati is called directly to refresh the gas limits from the unit
        ' after each button.
        f.ricevi_parametri_avanzati()
        ' The gas reading of 51 (ADC counts / 10) is stored as 51 × 10 = 510: Button33 sets only
        ' the maximum, and the minimum stays 0.
        Assert.Equal({0, 510}, {f.v_gas_sensor_initialize_min, f.v_gas_sensor_initialize_max})
        f.Button34.PerformClick()
        f.ricevi_parametri_avanzati()
        Assert.Equal({510, 510}, {f.v_gas_sensor_initialize_min, f.v_gas_sensor_initialize_max})
        ' Messaggi records the message box texts in the order they appeared, one per button.
        Assert.Equal({"GAS 100% INITIALIZED", "GAS 0% INITIALIZED"}, Messaggi)
    End Sub

    <Fact>
    Public Sub WithoutAUnitNothingIsSent()
        Centralina()
        Dim f As Form1 = Avvia()
        f.Button1.PerformClick()
        ' Moving the by-id link away leaves no port to find; Finally puts it back even if Button36
        ' throws, so later tests still reach the unit.
        IO.File.Move(Collegamento, "/dev/serial/tolto")
        Try
            f.Button36.PerformClick()
        Finally
            IO.File.Move("/dev/serial/tolto", Collegamento)
        End Try
        Assert.Equal({"ECU NOT FOUND"}, Messaggi)
        ' The reading shows the unit's starting value, " 4", not the raised one, so the failed
        ' programming sent nothing.
        f.Button35.PerformClick()
        Assert.Equal(" 4", f.Label1.Text)
    End Sub

    <Fact>
    Public Sub PortChosenFromTheListIsUsedWithoutProbing()
        Centralina()
        Dim f As Form1 = Avvia()
        ' The list stays disabled while the port is found by probing; CheckBox1 enables it and
        ' saves info_check_com.
        Assert.False(f.ListBox1.Enabled)
        f.CheckBox1.Checked = True
        Assert.True(f.ListBox1.Enabled AndAlso f.Button37.Enabled AndAlso TALLENIA.My.MySettings.Default.info_check_com)
        ' UPDATE only checks that the port opens: pressed again, it finds it closed.
        f.Button37.PerformClick()
        f.Button37.PerformClick()
        ' After UPDATE, the port in use is the last listed one.
        Assert.Equal(f.ListBox1.Items(f.ListBox1.Items.Count - 1), f.porta_com)
        Assert.Empty(Messaggi)
        ' Setting SelectedItem runs the list's change handler, which saves the chosen port and
        ' logs it.
        f.ListBox1.SelectedItem = "/dev/ttyUSB9"
        Assert.Equal("/dev/ttyUSB9", TALLENIA.My.MySettings.Default.porta_com)
        Assert.EndsWith("Updating comunication port: /dev/ttyUSB9", f.TextBox1.Lines(0))
        f.Button35.PerformClick()
        Assert.EndsWith("RECEIVE COMPLETED", f.TextBox1.Lines(0))
        ' A probe would have saved the adapter's by-id link.
        Assert.Equal("/dev/ttyUSB9", TALLENIA.My.MySettings.Default.porta_com)
        Assert.Empty(Messaggi)
    End Sub

End Class
