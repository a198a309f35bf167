''' <summary>
''' The main window's jobs that need no unit, and the rules they rest on.
''' </summary>
Public Class Form1Tests

    <Fact>
    Public Sub ProgramStartsThroughSplashToTheMainWindow()
        ' The program as its users start it; the main window's Load saves the model setting.
        Dim dati As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        ' Runs the built program under mono as a separate process, with XDG_DATA_HOME pointing at
        ' a new temp directory where the test then looks for its user.config.
        Dim avvio As New ProcessStartInfo("mono", """" & GetType(Form1).Assembly.Location & """") With {.UseShellExecute = False}
        avvio.EnvironmentVariables("XDG_DATA_HOME") = dati
        Dim programma As Process = Process.Start(avvio)
        ' Joins the text of every user.config under that directory, and returns an empty string
        ' until the directory exists, so Attendi can poll it before anything is written.
        Dim salvate As Func(Of String) = Function() If(IO.Directory.Exists(dati), String.Concat(IO.Directory.GetFiles(dati, "user.config", IO.SearchOption.AllDirectories).Select(AddressOf IO.File.ReadAllText)), "")
        Attendi(Function() salvate().Contains("<value>EN</value>"))
        ' Read before Kill: the program must still be running once the setting is saved, which
        ' shows it went on from the splash to the main window.
        Dim partito As Boolean = Not programma.HasExited
        programma.Kill()
        Assert.True(partito)
        Assert.Contains("<value>EN</value>", salvate())
    End Sub

    <Fact>
    Public Sub StartShowsVersionClampedSettingsEnglishTextsAndTheLog()
        ' The three values are saved outside their ranges: spin_1 at 25 is shown as 18, cut_1 at 0
        ' as 1, and fr_dim at 300 as 220, while Label4 and Label6 stay above spin_1 at 19 and 20.
        Predefinite()
        With TALLENIA.My.MySettings.Default
            .spin_1 = 25
            .cut_1 = 0
            .fr_dim = 300
            .Save()
        End With
        ' False keeps the values saved above instead of resetting them.
        Dim f As Form1 = Avvia(False)
        Assert.EndsWith("V. " & GetType(Form1).Assembly.GetName().Version.ToString(), f.Text)
        Assert.Equal({" 18", " 19", " 20", " 1", " 220"}, {f.Label1.Text, f.Label4.Text, f.Label6.Text, f.Label12.Text, f.Label36.Text})
        Assert.Equal("READ ECU", f.Button35.Text)
        Assert.Equal("1> connection not found", f.TextBox1.Lines(0))
    End Sub

    <Fact>
    Public Sub StartWithManualPortTakesTheLastListedPort()
        Predefinite()
        ' Set in memory only, without Save; Avvia(False) keeps it, and Load then takes the last
        ' name that GetPortNames returns.
        TALLENIA.My.MySettings.Default.info_check_com = True
        Dim f As Form1 = Avvia(False)
        Dim porte As String() = IO.Ports.SerialPort.GetPortNames()
        Assert.Equal("1> connection found: " & porte(porte.Length - 1), f.TextBox1.Lines(0))
        Assert.True(f.ListBox1.Enabled)
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub EachPlusAndMinusButtonChangesItsOwnValue()
        Dim f As Form1 = Avvia()
        ' Each row is a plus button, a minus button and its label, and plus followed by minus must
        ' bring that label back, which ties each button to its own value.
        For Each riga As Control() In {
                New Control() {f.Button1, f.Button2, f.Label1}, New Control() {f.Button4, f.Button3, f.Label4},
                New Control() {f.Button6, f.Button5, f.Label6}, New Control() {f.Button12, f.Button11, f.Label12},
                New Control() {f.Button10, f.Button9, f.Label10}, New Control() {f.Button8, f.Button7, f.Label8},
                New Control() {f.Button18, f.Button17, f.Label18}, New Control() {f.Button16, f.Button15, f.Label16},
                New Control() {f.Button14, f.Button13, f.Label14}, New Control() {f.Button22, f.Button21, f.Label22},
                New Control() {f.Button20, f.Button19, f.Label20}, New Control() {f.Button26, f.Button25, f.Label31},
                New Control() {f.Button24, f.Button23, f.Label29}, New Control() {f.Button30, f.Button29, f.Label36},
                New Control() {f.Button28, f.Button27, f.Label34}, New Control() {f.Button32, f.Button31, f.Label40}}
            ' CInt reads the label text despite its leading space.
            Dim prima As Integer = CInt(riga(2).Text)
            CType(riga(0), Button).PerformClick()
            Assert.Equal(prima + 1, CInt(riga(2).Text))
            CType(riga(1), Button).PerformClick()
            Assert.Equal(prima, CInt(riga(2).Text))
        Next
    End Sub

    <Fact>
    Public Sub ValuesStayInRangeAndKeepTheirOrder()
        Dim f As Form1 = Avvia()
        ' A default Form1 shows " 3" after one plus, so spin_1 starts at 2, and minus at 2 leaves
        ' it there: 2 is the lower end.
        f.Button2.PerformClick()
        Assert.Equal(" 2", f.Label1.Text)
        ' At 18, plus leaves spin_1 unchanged, and the next two values are expected at 19 and 20,
        ' still above it in order.
        f.v_spin_1 = 18
        f.Button1.PerformClick()
        Assert.Equal({" 18", " 19", " 20"}, {f.Label1.Text, f.Label4.Text, f.Label6.Text})
        ' At 10, plus leaves cut_1 unchanged, and Label10 and Label8 are expected at 10 as well,
        ' not below it.
        f.v_cut_1 = 10
        f.Button12.PerformClick()
        Assert.Equal({" 10", " 10", " 10"}, {f.Label12.Text, f.Label10.Text, f.Label8.Text})
    End Sub

    <Fact>
    Public Sub LanguageButtonsRelabelEveryWindowAndMarkTheChoice()
        Dim f As Form1 = Avvia()
        Dim finestre = TALLENIA.My.MyProject.Forms
        f.Button41.PerformClick()
        ' The default instances of the other windows are checked, so the language change reaches
        ' windows besides Form1.
        Assert.Equal({"LEGGI ECU", "LEGGI ECU", "Amatore", "Connettersi alla ECU"}, {f.Button35.Text, finestre.Form2.Button17.Text, finestre.Form4.RadioButton1.Text, finestre.Form6.Button3.Text})
        ' The chosen language's button turns red, and the others turn black.
        Assert.Equal({Color.Red, Color.Black, Color.Black}, {f.Button41.ForeColor, f.Button42.ForeColor, f.Button45.ForeColor})
        Assert.Equal("IT", TALLENIA.My.MySettings.Default.lingua)
        ' A second language button moves the red mark to itself and relabels the texts again.
        f.Button45.PerformClick()
        Assert.Equal("Map holen", f.Button35.Text)
        Assert.Equal({Color.Black, Color.Black, Color.Red}, {f.Button41.ForeColor, f.Button42.ForeColor, f.Button45.ForeColor})
    End Sub

    <Fact>
    Public Sub BankingAngleSensorShowsLeanWordingAndComplementedLevels()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".gpo")
        Dim f As Form1 = Avvia()
        ' Checking CheckBox2 saves banking_angle_sensor as 1 and retitles Button33, and Label18
        ' and Label22 are then shown as 100 minus the level.
        f.CheckBox2.Checked = True
        Assert.Equal({"Initialize zero banking", " 40", " 90"}, {f.Button33.Text, f.Label18.Text, f.Label22.Text})
        f.Button18.PerformClick()
        ' Plus raises the level behind Label18 from 60 to 61, so the label drops from 40 to 39.
        Assert.Equal(" 39", f.Label18.Text)
        Assert.Equal(1, TALLENIA.My.MySettings.Default.banking_angle_sensor)
        ' The refresh after READ ECU, PROGRAM ECU and the wizards, and the one after OPEN.
        f.SaveFileDialog1.FileName = file
        ' The file keeps these values, so OPEN at the end can bring them back; Conferma is True,
        ' so the timer presses Save.
        f.Button39.PerformClick()
        f.v_gas_level = 80
        f.v_gas_level_b = 22
        f.aggiorno_etichette()
        ' aggiorno_etichette shows 100 − 80 = 20 and 100 − 22 = 78.
        Assert.Equal({" 20", " 78"}, {f.Label18.Text, f.Label22.Text})
        f.OpenFileDialog1.FileName = file
        f.Button38.PerformClick()
        ' OPEN brings back 39 and 90, so the file holds the levels and the complement is applied
        ' again when they are shown.
        Assert.Equal({" 39", " 90"}, {f.Label18.Text, f.Label22.Text})
    End Sub

    <Fact>
    Public Sub RpmAndModelRadiosSetEngineAndModel()
        Dim f As Form1 = Avvia()
        ' RadioButton2 and RadioButton1 set v_engine to 1 and 0; RadioButton3 and RadioButton4
        ' save model types 2 and 1, and only type 2 enables Button44.
        f.RadioButton2.Checked = True
        Assert.Equal(1, f.v_engine)
        f.RadioButton1.Checked = True
        Assert.Equal(0, f.v_engine)
        f.RadioButton3.Checked = True
        Assert.Equal(2, TALLENIA.My.MySettings.Default.tipo_dallero_pro)
        Assert.True(f.Button44.Enabled)
        f.RadioButton4.Checked = True
        Assert.Equal(1, TALLENIA.My.MySettings.Default.tipo_dallero_pro)
        Assert.False(f.Button44.Enabled)
    End Sub

    <Fact>
    Public Sub SaveAsWritesAFileThatOpenReadsBackAndCancelWritesNothing()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".gpo")
        Dim f As Form1 = Avvia()
        f.Button1.PerformClick()
        ' One plus on Button1 and one on Button30 raise Label1 and Label36, and these are among
        ' the values the reopened file must show.
        f.Button30.PerformClick()
        f.SaveFileDialog1.FileName = file
        ' The timer presses Save and closes the "File Saved." box, which puts that text into
        ' Messaggi.
        f.Button39.PerformClick()
        Assert.Equal({"File Saved."}, Messaggi)
        Dim scritto As String = IO.File.ReadAllText(file)
        ' The dialog still holds the last name: cancelling it must not write the new values there.
        f.Button1.PerformClick()
        Conferma = False
        ' With Conferma False, the timer presses Cancel instead.
        f.Button39.PerformClick()
        Assert.Equal(scritto, IO.File.ReadAllText(file))

        ' A fresh Form1 starts from defaults, so the raised values can only come from the file.
        f = Avvia()
        f.OpenFileDialog1.FileName = file
        f.Button38.PerformClick()
        Assert.Equal({" 3", " 4", " 5", " 181"}, {f.Label1.Text, f.Label4.Text, f.Label6.Text, f.Label36.Text})
    End Sub

    <Fact>
    Public Sub QuitSavesAllValuesForTheNextStart()
        ' The test runs twice: the parent starts the test runner again under mono for this one
        ' method with TALLENIA_QUIT=1, and in that child QUIT ends the process before the code
        ' below is reached.
        If Environment.GetEnvironmentVariable("TALLENIA_QUIT") = "1" Then
            ' The child run: QUIT ends this process.
            Dim g As Form1 = Avvia()
            g.Button1.PerformClick()
            g.Button28.PerformClick()
            g.RadioButton2.Checked = True
            g.Button40.PerformClick()
        End If
        Predefinite()
        ' Environment.GetCommandLineArgs()(0) is the running runner's assembly, and it is started
        ' again with this test assembly and no parallel runs.
        Dim figlio As New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" -noshadow -parallel none -method {2}.{3}", IO.Path.GetFullPath(Environment.GetCommandLineArgs()(0)), GetType(Form1Tests).Assembly.Location, GetType(Form1Tests).FullName, NameOf(QuitSavesAllValuesForTheNextStart))) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        figlio.EnvironmentVariables("TALLENIA_QUIT") = "1"
        Dim p As Process = Process.Start(figlio)
        ' Reading standard output to its end before WaitForExit keeps the child from blocking on a
        ' full pipe.
        p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Assert.Equal(0, p.ExitCode)
        ' Reload picks up what the child saved, because this process still holds the defaults in
        ' memory; Avvia(False) then shows them without resetting.
        TALLENIA.My.MySettings.Default.Reload()
        Dim f As Form1 = Avvia(False)
        ' One plus each gives " 3" on Label1 and " 181" on Label34.
        Assert.Equal({" 3", " 181"}, {f.Label1.Text, f.Label34.Text})
        Assert.True(f.RadioButton2.Checked)
    End Sub

    <Fact>
    Public Sub ManualAdvancedAndWizardButtonsOpenTheirWindows()
        Dim f As Form1 = Avvia()
        Dim finestre = TALLENIA.My.MyProject.Forms
        ' Form3 must show again after it is closed; Form2 needs RadioButton3 first, because
        ' Button44 is enabled only for model type 2.
        f.Button43.PerformClick()
        Assert.True(finestre.Form3.Visible)
        finestre.Form3.Close()
        Assert.False(finestre.Form3.Visible)
        f.Button43.PerformClick()
        Assert.True(finestre.Form3.Visible)
        f.RadioButton3.Checked = True
        f.Button44.PerformClick()
        Assert.True(finestre.Form2.Visible)
        f.Button46.PerformClick()
        Assert.True(finestre.Form4.Visible)
    End Sub

End Class
