' Stand-in for Windows Management (the "winmgmts:" moniker) on a machine without COM.
' Compiled into the program: an unqualified GetObject in namespace TALLENIA binds here first.
' Its Win32_PnPEntity query lists the USB serial adapters that Linux links in /dev/serial/by-id.
' Every other GetObject call is handed to Visual Basic's own.

Public Module WindowsManagement

    Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        If PathName = "winmgmts:" AndAlso Environment.OSVersion.Platform = PlatformID.Unix Then
            Return New WindowsManagementService()
        End If
        Return Interaction.GetObject(PathName, [Class])
    End Function

End Module

Public Class WindowsManagementService

    ''' <summary>
    ''' One entity per link in /dev/serial/by-id, e.g. usb-FTDI_FT232R_USB_UART_A1B2C3-if00-port0.
    ''' </summary>
    Public Function ExecQuery(ByVal query As String) As Object
        Dim entities As New List(Of PnPEntity)
        If IO.Directory.Exists("/dev/serial/by-id") Then
            For Each link As String In IO.Directory.GetFileSystemEntries("/dev/serial/by-id")
                entities.Add(New PnPEntity(link))
            Next
        End If
        Return entities
    End Function

End Class

Public Class PnPEntity

    Public Manufacturer As String = ""
    Public Caption As String
    Public Name As String

    Public Sub New(ByVal link As String)
        Dim nome As String = IO.Path.GetFileName(link)
        If nome.StartsWith("usb-") Then Manufacturer = nome.Substring(4).Split("_"c)(0)
        Caption = "USB COM Port (" & link & ")"
        Name = Caption
    End Sub

End Class
