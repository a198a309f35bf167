Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the program's windows started as the program starts them, the ECU
''' stand-in, and a timer that answers message boxes and file dialogs as a user would.
''' </summary>
Friend Module Aiuto

    ''' <summary>The texts of the message boxes shown since Avvia; each is closed at once.</summary>
    Public Messaggi As New List(Of String)
    ''' <summary>True: a file dialog is confirmed with the FileName it was given; False: cancelled.</summary>
    Public Conferma As Boolean
    Public ReadOnly Radice As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Aiuto).Assembly.Location), "..", "..", "..", ".."))
    Public Const Collegamento As String = "/dev/serial/by-id/usb-FTDI_ECU_stand-in-if00-port0"
    Private WithEvents risponditore As Timer

    ''' <summary>
    ''' New default windows, the settings at their defaults (unless told otherwise), then Form1
    ''' shown so that its Load runs.
    ''' </summary>
    Public Function Avvia(Optional ByVal azzera As Boolean = True) As TALLENIA.Form1
        With TALLENIA.My.MyProject.Forms
            .Form1 = Nothing
            .Form2 = Nothing
            .Form3 = Nothing
            .Form4 = Nothing
            .Form6 = Nothing
        End With
        If azzera Then Predefinite()
        Messaggi.Clear()
        Conferma = True
        If risponditore Is Nothing Then risponditore = New Timer With {.Interval = 50, .Enabled = True}
        TALLENIA.My.MyProject.Forms.Form1.Show()
        Return TALLENIA.My.MyProject.Forms.Form1
    End Function

    ''' <summary>
    ''' Every setting back to its default, saved (Mono's Reset leaves some of the saved values).
    ''' </summary>
    Public Sub Predefinite()
        With TALLENIA.My.MySettings.Default
            For Each p As Configuration.SettingsProperty In .Properties
                .Item(p.Name) = ComponentModel.TypeDescriptor.GetConverter(p.PropertyType).ConvertFromInvariantString(CStr(p.DefaultValue))
            Next
            .Save()
        End With
    End Sub

    Private Sub risponditore_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles risponditore.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Messaggi.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.Close()
            ElseIf f.GetType().Name = "DialogForm" Then
                For Each b As Button In f.Controls.OfType(Of Button)()
                    If b.Text = If(Conferma, "Save", "Cancel") OrElse (Conferma AndAlso b.Text = "Open") Then b.PerformClick()
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Restarts the ECU stand-in with these readings (ADC counts / 10) and gear sensor rest
    ''' position (ADC counts), with its starting values.
    ''' </summary>
    Public Sub Centralina(Optional ByVal gas As Integer = 51, Optional ByVal cambio As Integer = 60, Optional ByVal remote As Integer = 30, Optional ByVal riposo As Integer = 500)
        Dim p As Process = Process.Start("bash", String.Format("{0}/stubs/ecu.sh {1} {2} {3} {4}", Radice, gas, cambio, remote, riposo))
        p.WaitForExit()
        Assert.Equal(0, p.ExitCode)
    End Sub

    ''' <summary>
    ''' In place of the ECU stand-in, a unit that answers the first requests with these characters,
    ''' one each, and then falls silent, as when the cable is pulled in the middle of a transfer.
    ''' </summary>
    Public Sub Muta(ByVal risposte As String)
        Process.Start("bash", Radice & "/stubs/ecu.sh stop").WaitForExit()
        Dim copione As String = IO.Path.Combine(IO.Path.GetTempPath(), "tallenia-muta.sh")
        IO.File.WriteAllText(copione, "s=$1; while [ -n ""$s"" ]; do read -r -n 1 -d '' _; printf %s ""${s:0:1}""; s=${s:1}; done; exec cat >/dev/null")
        Attendi(Function() Not IO.File.Exists("/dev/ttyUSB9"))
        ' Its output is redirected, so that it holds no pipe of the test run open.
        Dim unita As Process = Process.Start(New ProcessStartInfo("socat", String.Format("pty,raw,echo=0,link=/dev/ttyUSB9 ""EXEC:bash {0} {1}""", copione, risposte)) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        ' So that ecu.sh stops it, as it stops the stand-in.
        IO.File.WriteAllText("/tmp/tallenia-ecu.pid", CStr(unita.Id))
        Attendi(Function() IO.File.Exists("/dev/ttyUSB9"))
        Process.Start("ln", "-s /dev/ttyUSB9 " & Collegamento).WaitForExit()
    End Sub

    ''' <summary>Lets the windows work (Form1's Timer1 among them) until the condition holds, 15 s at most.</summary>
    Public Sub Attendi(ByVal condizione As Func(Of Boolean))
        Dim fine As Date = Date.Now.AddSeconds(15)
        Do Until condizione() OrElse Date.Now > fine
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

End Module
