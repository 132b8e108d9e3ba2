' The control array of PowerPacks lines that ErgRest's designer declares (Line(0), Line(1), ...), in the
' form the upgrade tool generates such arrays in a project: lines joined to indexes by SetIndex.
Public Class LineShapeArray
    Inherits System.ComponentModel.Component
    Implements System.ComponentModel.ISupportInitialize

    Private ReadOnly Lines As New Dictionary(Of Microsoft.VisualBasic.PowerPacks.LineShape, Short)

    Public Sub New()
    End Sub

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        Container.Add(Me)
    End Sub

    Public Sub SetIndex(ByVal o As Microsoft.VisualBasic.PowerPacks.LineShape, ByVal Index As Short)
        Lines(o) = Index
    End Sub

    Public Function GetIndex(ByVal o As Microsoft.VisualBasic.PowerPacks.LineShape) As Short
        Return Lines(o)
    End Function

    Default Public ReadOnly Property Item(ByVal Index As Short) As Microsoft.VisualBasic.PowerPacks.LineShape
        Get
            For Each P As KeyValuePair(Of Microsoft.VisualBasic.PowerPacks.LineShape, Short) In Lines
                If P.Value = Index Then Return P.Key
            Next
            Throw New IndexOutOfRangeException("Control array element " & Index & " doesn't exist")
        End Get
    End Property

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub
End Class
