' Stand-in for Windows' Scripting.FileSystemObject, which CreateObject finds by its ProgId. It holds
' only Drives.Item(letter).SerialNumber, a volume serial number taken from this machine.
Imports System
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Scripting

    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject

        Public ReadOnly Property Drives As DriveCollection
            Get
                Return New DriveCollection()
            End Get
        End Property

    End Class

    Public Class DriveCollection

        ''' <summary>
        ''' There are no drive letters here: every letter names the root file system.
        ''' </summary>
        Public Function Item(ByVal letter As String) As Drive
            Return New Drive()
        End Function

    End Class

    Public Class Drive

        ''' <summary>
        ''' The first eight hex digits of this machine's id (systemd's machine-id), as the 32-bit
        ''' serial that Windows gives a volume: the same on every call, another on another machine.
        ''' </summary>
        Public ReadOnly Property SerialNumber As Long
            Get
                Dim strPath As String = "/etc/machine-id"
                If Not File.Exists(strPath) Then strPath = "/var/lib/dbus/machine-id"
                Return Convert.ToInt64(File.ReadAllText(strPath).Trim().Substring(0, 8), 16)
            End Get
        End Property

    End Class

End Namespace
