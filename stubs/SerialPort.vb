' Stand-in for one member of System.IO.Ports.SerialPort on Mono, compiled into the program:
' Mono's ReceivedBytesThreshold setter throws NotImplementedException. On Unix this class keeps
' and returns the value (it only tunes the DataReceived event, which the program does not handle);
' everywhere else it hands it to the base class. Everything else is the base class's own.

Public Class SerialPort
    Inherits System.IO.Ports.SerialPort

    Private soglia As Integer = 1

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyBase.New(container)
    End Sub

    Public Shadows Property ReceivedBytesThreshold As Integer
        Get
            If Environment.OSVersion.Platform <> PlatformID.Unix Then Return MyBase.ReceivedBytesThreshold
            Return soglia
        End Get
        Set(ByVal value As Integer)
            If Environment.OSVersion.Platform <> PlatformID.Unix Then
                MyBase.ReceivedBytesThreshold = value
            Else
                soglia = value
            End If
        End Set
    End Property

End Class
