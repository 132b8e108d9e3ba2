' Stand-in for the CD/DVD burning library (IMAPI2, IMAPI2FS): this machine has no disc recorder,
' so the disc master reports none and every recorder operation fails.

Namespace IMAPI2

    Public Interface IStream
    End Interface

    Public Class MsftDiscMaster2
        Private ReadOnly Recorders As New List(Of String)

        Public ReadOnly Property IsSupportedEnvironment As Boolean
            Get
                Return Recorders.Count > 0
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Recorders.Count
            End Get
        End Property

        ''' <summary>
        ''' The recorder list here is always empty, so any index throws ArgumentOutOfRangeException;
        ''' the real disc master returns the unique id of the installed recorder at that index.
        ''' </summary>
        Public Function Item(ByVal Index As Integer) As String
            Return Recorders(Index)
        End Function
    End Class

    Public Class MsftDiscRecorder2
        Public Sub InitializeDiscRecorder(ByVal RecorderUniqueId As String)
            Throw New InvalidOperationException("There is no disc recorder " & RecorderUniqueId & ".")
        End Sub

        Public ReadOnly Property ActiveDiscRecorder As String
            Get
                Throw New InvalidOperationException("No disc recorder is initialised.")
            End Get
        End Property

        Public Sub EjectMedia()
            Throw New InvalidOperationException("No disc recorder is initialised.")
        End Sub
    End Class

    Public Class MsftDiscFormat2Data
        Public Property Recorder As MsftDiscRecorder2
        Public Property ClientName As String

        Public Sub Write(ByVal Data As IStream)
            Throw New InvalidOperationException("No disc recorder is initialised.")
        End Sub
    End Class

End Namespace

Namespace IMAPI2FS

    ' A disc image is only made for a recorder, and there is none.
    Public Class MsftFileSystemImage
        Public Sub ChooseImageDefaults(ByVal Recorder As Object)
            Throw New InvalidOperationException("There is no disc recorder.")
        End Sub

        Public ReadOnly Property Root As Object
            Get
                Throw New InvalidOperationException("There is no disc recorder.")
            End Get
        End Property

        Public Function CreateResultImage() As Object
            Throw New InvalidOperationException("There is no disc recorder.")
        End Function
    End Class

End Namespace
