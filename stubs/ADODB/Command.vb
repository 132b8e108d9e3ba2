' Stand-in for ADODB (ADO 2.x COM library): Command, Parameters and Parameter. The parameters
' bind to the ? marks of CommandText in the order they were appended.

Namespace ADODB

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        Public Property CommandType As CommandTypeEnum = CommandTypeEnum.adCmdUnspecified
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Optional ByVal Name As String = "", Optional ByVal Type As DataTypeEnum = DataTypeEnum.adVarWChar, Optional ByVal Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional ByVal Size As Integer = 0, Optional ByVal Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Type = Type, .Direction = Direction, .Size = Size, .Value = Value}
        End Function

        ''' <summary>
        ''' The Parameters argument and Options are ignored, so only appended parameters are bound,
        ''' while ADO's Execute binds a Parameters array to the ? marks.
        ''' </summary>
        Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing, Optional ByRef Parameters As Object = Nothing, Optional ByVal Options As Integer = -1) As Recordset
            Dim Rs As New Recordset
            If ActiveConnection Is Nothing Then Throw AdoError(ErrNoConnection, "The connection cannot be used to perform this operation. It is either closed or invalid in this context.")
            Dim Snap As Snapshot = ActiveConnection.Run(CommandText, Me.Parameters.List)
            RecordsAffected = Snap.Affected
            Rs.Load(Snap, CommandText, ActiveConnection, Me.Parameters.List)
            Return Rs
        End Function
    End Class

    ''' <summary>
    ''' Only Append is given here; ADO's Parameters collection also has Count, Item, Delete and
    ''' Refresh.
    ''' </summary>
    Public Class Parameters
        Friend ReadOnly List As New List(Of Parameter)

        Public Sub Append(ByVal [Object] As Parameter)
            List.Add([Object])
        End Sub
    End Class

    Public Class Parameter
        Public Property Name As String = ""
        Public Property Type As DataTypeEnum
        Public Property Direction As ParameterDirectionEnum
        Public Property Size As Integer
        Public Property Value As Object
        Public Property Precision As Byte
        Public Property NumericScale As Byte

        ' The value as SQLite stores it for the parameter's type.
        Friend Function SqlValue() As Object
            If Value Is Nothing OrElse IsDBNull(Value) Then Return DBNull.Value
            Select Case Type
                Case DataTypeEnum.adUnsignedTinyInt, DataTypeEnum.adSmallInt, DataTypeEnum.adInteger
                    Return CLng(Value)
                Case DataTypeEnum.adDouble
                    Return CDbl(Value)
                Case DataTypeEnum.adNumeric
                    Return CDbl(Value)
                Case DataTypeEnum.adBoolean
                    Return If(CBool(Value), 1, 0)
                Case DataTypeEnum.adDBTimeStamp
                    Return If(TypeOf Value Is Date, Dates.ToText(CDate(Value)), Dates.Normalize(CStr(Value)))
                Case Else
                    If TypeOf Value Is Date Then Return Dates.ToText(CDate(Value))
                    Return CStr(Value)
            End Select
        End Function
    End Class

End Namespace
