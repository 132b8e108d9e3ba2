' Stand-in for the Scripting runtime's FileSystemObject (made by CreateObject("Scripting.FileSystemObject")):
' the members the program calls, done over System.IO. A drive is named by its root ("C", "C:" or
' "C:\"); a name this machine has no such root for does not exist. Paths are read as Mono reads the
' program's others (FileOpen, FileCopy, Kill): a backslash separates, so on Linux C:\x is the
' relative path C:/x, and a folder named C: in the current directory is drive C, ready and fixed,
' with the free space of the disk that holds it.

Namespace Scripting

    Public Class FileSystemObject
        Public Function FileExists(ByVal FileSpec As String) As Boolean
            Return System.IO.File.Exists(Local(FileSpec))
        End Function

        Public Sub DeleteFile(ByVal FileSpec As String, Optional ByVal Force As Boolean = False)
            FileSpec = Local(FileSpec)
            If Not System.IO.File.Exists(FileSpec) Then Throw New System.IO.FileNotFoundException("File not found", FileSpec)
            If Force Then System.IO.File.SetAttributes(FileSpec, System.IO.File.GetAttributes(FileSpec) And Not System.IO.FileAttributes.ReadOnly)
            System.IO.File.Delete(FileSpec)
        End Sub

        Public Function DriveExists(ByVal DriveSpec As String) As Boolean
            Return System.IO.Directory.Exists(Local(Root(DriveSpec)))
        End Function

        Public Function GetDrive(ByVal DriveSpec As String) As Drive
            Return New Drive(New System.IO.DriveInfo(System.IO.Path.GetFullPath(Local(Root(DriveSpec)))))
        End Function

        Public Function GetFile(ByVal FilePath As String) As File
            FilePath = Local(FilePath)
            If Not System.IO.File.Exists(FilePath) Then Throw New System.IO.FileNotFoundException("File not found", FilePath)
            Return New File(New System.IO.FileInfo(FilePath))
        End Function

        Private Shared Function Root(ByVal DriveSpec As String) As String
            If DriveSpec.Length = 1 Then Return DriveSpec & ":\"
            If DriveSpec.Length = 2 AndAlso DriveSpec(1) = ":"c Then Return DriveSpec & "\"
            Return DriveSpec
        End Function

        Private Shared Function Local(ByVal P As String) As String
            Return P.Replace("\"c, System.IO.Path.DirectorySeparatorChar)
        End Function
    End Class

    Public Class Drive
        Private ReadOnly Info As System.IO.DriveInfo

        Friend Sub New(ByVal Info As System.IO.DriveInfo)
            Me.Info = Info
        End Sub

        Public ReadOnly Property IsReady As Boolean
            Get
                Return Info.IsReady
            End Get
        End Property

        ' 0 unknown, 1 removable, 2 fixed, 3 network, 4 CD-ROM, 5 RAM disk.
        Public ReadOnly Property DriveType As Integer
            Get
                Select Case Info.DriveType
                    Case System.IO.DriveType.Removable : Return 1
                    Case System.IO.DriveType.Fixed : Return 2
                    Case System.IO.DriveType.Network : Return 3
                    Case System.IO.DriveType.CDRom : Return 4
                    Case System.IO.DriveType.Ram : Return 5
                    Case Else : Return 0
                End Select
            End Get
        End Property

        Public ReadOnly Property FreeSpace As Long
            Get
                Return Info.AvailableFreeSpace
            End Get
        End Property

        Public ReadOnly Property TotalSize As Long
            Get
                Return Info.TotalSize
            End Get
        End Property
    End Class

    Public Class File
        Private ReadOnly Info As System.IO.FileInfo

        Friend Sub New(ByVal Info As System.IO.FileInfo)
            Me.Info = Info
        End Sub

        Public ReadOnly Property DateCreated As Date
            Get
                Return Info.CreationTime
            End Get
        End Property

        Public ReadOnly Property Size As Long
            Get
                Return Info.Length
            End Get
        End Property
    End Class

End Namespace
