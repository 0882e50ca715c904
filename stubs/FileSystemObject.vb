' Stand-in for the Windows scripting runtime's FileSystemObject (ProgId "Scripting.FileSystemObject"),
' which has no COM here. It holds only the members SpaceCapacity calls and measures the machine's own
' drives through System.IO.DriveInfo.
Imports System.IO

Namespace Scripting

    <System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")> _
    Public Class FileSystemObject

        Public ReadOnly Property Drives() As Drive()
            Get
                Return Array.ConvertAll(DriveInfo.GetDrives(), Function(diDrive) New Drive(diDrive))
            End Get
        End Property

    End Class

    Public Class Drive

        Private diDrive As DriveInfo

        Public Sub New(ByVal diDrive As DriveInfo)
            Me.diDrive = diDrive
        End Sub

        ' The scripting runtime's numbering: 0 unknown, 1 removable, 2 fixed, 3 network, 4 CD-ROM, 5 RAM disk.
        Public ReadOnly Property DriveType() As Integer
            Get
                Select Case diDrive.DriveType
                    Case System.IO.DriveType.Removable : Return 1
                    Case System.IO.DriveType.Fixed : Return 2
                    Case System.IO.DriveType.Network : Return 3
                    Case System.IO.DriveType.CDRom : Return 4
                    Case System.IO.DriveType.Ram : Return 5
                End Select
                Return 0
            End Get
        End Property

        ' "C:\" gives "C"; a mount point such as "/" has no letter and stays as it is.
        Public ReadOnly Property DriveLetter() As String
            Get
                Return diDrive.Name.TrimEnd(":"c, "\"c)
            End Get
        End Property

        Public ReadOnly Property TotalSize() As Long
            Get
                Return diDrive.TotalSize
            End Get
        End Property

        Public ReadOnly Property FreeSpace() As Long
            Get
                Return diDrive.TotalFreeSpace
            End Get
        End Property

    End Class

End Namespace
