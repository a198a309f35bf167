' Stand-in for the traction-control unit (a device, not rebuilt): it answers the serial protocol
' that Form1 speaks, one byte at a time on stdin and stdout, and keeps what it is sent. socat puts
' it behind a pseudo-terminal (see ../ecu.sh).
' Command line: the throttle, gear sensor and remote control readings (ADC counts / 10, 0-102)
' and the gear sensor's rest position (ADC counts).
Module Program

    ' The 19 values in the order of READ ECU and PROGRAM ECU (spin 1-3, cut 1-3, gas level and
    ' level b, gas shift and shift b, gas power, front and rear pulses, front and rear dimension,
    ' map shift, engine, gear timing, gear force), then speed connection, remote control type and
    ' gear sensor type.
    Private valori() As Integer = {4, 6, 8, 2, 3, 4, 80, 20, 2, 1, 1, 6, 6, 200, 200, 2, 0, 5, 10, 4, 1, 0}
    Private gas_min As Integer = 0
    Private gas_max As Integer = 1020
    ' Characters that the following "r" requests fetch, one each.
    Private coda As String = ""
    ' Slots of valori that the values being received go to, in order.
    Private destinazioni As New Queue(Of Integer)
    Private cifre As Integer = 0

    Sub Main(ByVal args As String())
        Dim gas As Integer = CInt(args(0))
        Dim cambio As Integer = CInt(args(1))
        Dim remote As Integer = CInt(args(2))
        Dim riposo As Integer = CInt(args(3))
        Dim ingresso As IO.Stream = Console.OpenStandardInput()
        Dim uscita As IO.Stream = Console.OpenStandardOutput()
        Dim b As Integer = ingresso.ReadByte()

        Do While b >= 0
            Dim c As Char = ChrW(b)
            Dim risposta As Char = c
            If coda <> "" AndAlso c = "r"c Then
                risposta = coda(0)
                coda = coda.Substring(1)
            ElseIf destinazioni.Count > 0 AndAlso (Char.IsDigit(c) OrElse c = "E"c) Then
                ' Receiving: every byte is echoed; "E" ends a value.
                If c = "E"c Then
                    valori(destinazioni.Dequeue()) = cifre
                    cifre = 0
                Else
                    cifre = cifre * 10 + (b - 48)
                End If
            Else
                ' Idle: a command drops what an interrupted transfer left behind.
                coda = ""
                destinazioni.Clear()
                cifre = 0
                Select Case c
                    Case "R"c
                        For i As Integer = 0 To 18
                            coda = coda & valori(i) & "E"
                        Next
                    Case "r"c
                        For Each v As Integer In New Integer() {valori(19), valori(20), valori(21), gas_min >> 8, gas_min And 255, gas_max >> 8, gas_max And 255, riposo >> 8, riposo And 255}
                            coda = coda & v & "E"
                        Next
                    Case "z"c
                        coda = gas & "E"
                    Case "v"c
                        coda = cambio & "E"
                    Case "u"c
                        coda = remote & "E"
                    Case "G"c
                        gas_max = gas * 10
                    Case "g"c
                        gas_min = gas * 10
                    Case "P"c
                        For i As Integer = 0 To 18
                            destinazioni.Enqueue(i)
                        Next
                    Case "A"c
                        destinazioni.Enqueue(19)
                        destinazioni.Enqueue(20)
                        destinazioni.Enqueue(21)
                    Case "s"c
                        destinazioni.Enqueue(18)
                        destinazioni.Enqueue(17)
                End Select
            End If
            uscita.WriteByte(AscW(risposta))
            uscita.Flush()
            b = ingresso.ReadByte()
        Loop
    End Sub

End Module
