' Stand-in for ADODB (ADO 2.x COM library): Recordset, Fields and Field. A recordset holds the
' rows its statement returned (a client-side static cursor: the program only reads them).
Namespace ADODB

    ' The cursor over the rows and their fields, and the statement that gave them.
    Public Class Recordset
        Friend Cols As New List(Of Column)
        Friend Rows As New List(Of Object())
        ' The current row, 0-based: -1 is BOF, Rows.Count is EOF.
        Friend Pos As Integer
        Friend IsOpen As Boolean

        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Me)
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                CheckOpen()
                Return Pos >= Rows.Count
            End Get
        End Property

        Public ReadOnly Property BOF As Boolean
            Get
                CheckOpen()
                Return Pos < 0 OrElse Rows.Count = 0
            End Get
        End Property

        Public Sub MoveFirst()
            CheckOpen()
            If Rows.Count = 0 Then Throw NoCurrentRecord()
            Pos = 0
        End Sub

        Public Sub MoveLast()
            CheckOpen()
            If Rows.Count = 0 Then Throw NoCurrentRecord()
            Pos = Rows.Count - 1
        End Sub

        Public Sub MoveNext()
            If EOF Then Throw NoCurrentRecord()
            Pos += 1
        End Sub

        Public Sub MovePrevious()
            If BOF Then Throw NoCurrentRecord()
            Pos -= 1
        End Sub

        Friend Sub CheckOpen()
            If Not IsOpen Then Throw AdoError(ErrClosed, "Operation is not allowed when the object is closed.")
        End Sub

        Friend Function NoCurrentRecord() As Exception
            Return AdoError(ErrNoCurrent, "Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
        End Function

        Friend Function ValueAt(ByVal Col As Integer) As Object
            CheckOpen()
            If Pos < 0 OrElse Pos >= Rows.Count Then Throw NoCurrentRecord()
            Return Rows(Pos)(Col)
        End Function

        Private Conn As Connection
        Private Prms As List(Of Parameter)
        Private Src As String = ""

        ' rs(i) is the field; typed Object as the program also uses it as its value (Entypa.PrevNextPage.vb).
        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                Return Fields(Index)
            End Get
        End Property

        ' Source is a SQL statement or a Command (whose connection and parameters it then uses).
        Public Sub Open(Optional ByVal Source As Object = Nothing, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockReadOnly, Optional ByVal Options As Integer = -1)
            ' CursorType, LockType and Options are ignored here, and every recordset is a static,
            ' read-only snapshot. So MovePrevious, Bookmark and an exact RecordCount work with any
            ' cursor type. ADO's default forward-only cursor would refuse MovePrevious and report
            ' RecordCount as -1.
            If IsOpen Then Throw AdoError(ErrObjectOpen, "Operation is not allowed when the object is open.")
            Dim Cmd As Command = TryCast(Source, Command)
            If Cmd IsNot Nothing Then
                Load(Nothing, Cmd.CommandText, Cmd.ActiveConnection, Cmd.Parameters.List)
            Else
                ' ActiveConnection must be a Connection object in this stub. ADO also accepts a
                ' connection string and opens it itself, but here a string casts to Nothing and
                ' Load raises the no-connection error. When Source is a Command, this argument is
                ' not looked at.
                Load(Nothing, CStr(Source), TryCast(ActiveConnection, Connection), Nothing)
            End If
        End Sub

        ' Opens on Snap, or on what Sql returns when Snap is Nothing. A statement that returns no
        ' rows leaves the recordset closed.
        Friend Sub Load(ByVal Snap As Snapshot, ByVal Sql As String, ByVal Conn As Connection, ByVal Prms As List(Of Parameter))
            If Conn Is Nothing Then Throw AdoError(ErrNoConnection, "The connection cannot be used to perform this operation. It is either closed or invalid in this context.")
            If Snap Is Nothing Then Snap = Conn.Run(Sql, Prms)
            Me.Conn = Conn : Me.Prms = Prms : Src = Sql
            Cols = Snap.Cols
            Rows = Snap.Rows
            Pos = 0
            IsOpen = Cols.Count > 0
        End Sub

        Public Sub Close()
            CheckOpen()
            IsOpen = False
            Cols = New List(Of Column)
            Rows = New List(Of Object())
        End Sub

        Public Sub Requery()
            CheckOpen()
            Load(Nothing, Src, Conn, Prms)
        End Sub

        Public ReadOnly Property RecordCount As Integer
            Get
                CheckOpen()
                Return Rows.Count
            End Get
        End Property

        Public ReadOnly Property State As Integer
            Get
                Return If(IsOpen, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        Public ReadOnly Property Source As String
            Get
                Return Src
            End Get
        End Property

        Public Sub Move(ByVal NumRecords As Integer, Optional ByVal Start As Object = Nothing)
            ' Start is ignored in this stub, so the move always counts from the current row. ADO
            ' counts from the bookmark given in Start.
            If NumRecords > 0 AndAlso EOF OrElse NumRecords < 0 AndAlso BOF Then Throw NoCurrentRecord()
            Pos = Math.Max(-1, Math.Min(Rows.Count, Pos + NumRecords))
        End Sub

        ' The current row's number, from 1; it stays valid for the same row of the same query
        ' opened again.
        Public Property Bookmark As Object
            Get
                ' ADO bookmarks are opaque values that are good only in the recordset, or its
                ' clones, that made them. Here a bookmark is the 1-based row number as a Double,
                ' so any whole number from 1 to RecordCount is accepted, whichever recordset gave
                ' it.
                CheckOpen()
                If Pos < 0 OrElse Pos >= Rows.Count Then Throw NoCurrentRecord()
                Return CDbl(Pos + 1)
            End Get
            Set(ByVal Value As Object)
                CheckOpen()
                If Value Is Nothing OrElse Not IsNumeric(Value) OrElse CDbl(Value) <> Math.Floor(CDbl(Value)) OrElse CDbl(Value) < 1 OrElse CDbl(Value) > Rows.Count Then
                    Throw AdoError(ErrBookmark, "The bookmark is invalid.")
                End If
                Pos = CInt(Value) - 1
            End Set
        End Property
    End Class

    Public Class RecordsetClass
        Inherits Recordset
    End Class

    Public Class Fields
        Private ReadOnly Owner As Recordset

        Friend Sub New(ByVal Owner As Recordset)
            Me.Owner = Owner
        End Sub

        ' By position (from 0) or by name.
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Dim I As Integer = -1
                If TypeOf Index Is String Then
                    I = Owner.Cols.FindIndex(Function(C) String.Equals(C.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                ElseIf IsNumeric(Index) Then
                    I = CInt(Index)
                End If
                If I < 0 OrElse I >= Owner.Cols.Count Then Throw AdoError(ErrNotFound, "Item cannot be found in the collection corresponding to the requested name or ordinal.")
                Return New Field(Owner, I)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Owner.Cols.Count
            End Get
        End Property
    End Class

    ' A column of a recordset; Value is that column of the recordset's current row. Where the
    ' program takes a field for a value, it converts as its Value (ADO's default member).
    Public Class Field
        Implements IConvertible
        Private ReadOnly Owner As Recordset
        Private ReadOnly Col As Integer

        Friend Sub New(ByVal Owner As Recordset, ByVal Col As Integer)
            Me.Owner = Owner
            Me.Col = Col
        End Sub

        Public ReadOnly Property Value As Object
            Get
                Return Owner.ValueAt(Col)
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return Owner.Cols(Col).Name
            End Get
        End Property

        Public ReadOnly Property Type As DataTypeEnum
            Get
                Return Owner.Cols(Col).AdoType
            End Get
        End Property

        Public ReadOnly Property DefinedSize As Integer
            Get
                Return Owner.Cols(Col).Size
            End Get
        End Property

        Public ReadOnly Property Precision As Byte
            Get
                Return Owner.Cols(Col).Precision
            End Get
        End Property

        Public ReadOnly Property NumericScale As Byte
            Get
                Return Owner.Cols(Col).Scale
            End Get
        End Property

        Public Shared Operator =(ByVal F As Field, ByVal V As Object) As Object
            Return F.Value = V
        End Operator
        Public Shared Operator <>(ByVal F As Field, ByVal V As Object) As Object
            Return F.Value <> V
        End Operator
        Public Shared Operator <=(ByVal F As Field, ByVal V As Object) As Object
            Return F.Value <= V
        End Operator
        Public Shared Operator >=(ByVal F As Field, ByVal V As Object) As Object
            Return F.Value >= V
        End Operator

        Private Function GetTypeCode() As TypeCode Implements IConvertible.GetTypeCode
            Return Convert.GetTypeCode(Value)
        End Function
        Private Function ToBoolean(ByVal P As IFormatProvider) As Boolean Implements IConvertible.ToBoolean
            Return Convert.ToBoolean(Value, P)
        End Function
        Private Function ToByte(ByVal P As IFormatProvider) As Byte Implements IConvertible.ToByte
            Return Convert.ToByte(Value, P)
        End Function
        Private Function ToChar(ByVal P As IFormatProvider) As Char Implements IConvertible.ToChar
            Return Convert.ToChar(Value, P)
        End Function
        Private Function ToDateTime(ByVal P As IFormatProvider) As Date Implements IConvertible.ToDateTime
            Return Convert.ToDateTime(Value, P)
        End Function
        Private Function ToDecimal(ByVal P As IFormatProvider) As Decimal Implements IConvertible.ToDecimal
            Return Convert.ToDecimal(Value, P)
        End Function
        Private Function ToDouble(ByVal P As IFormatProvider) As Double Implements IConvertible.ToDouble
            Return Convert.ToDouble(Value, P)
        End Function
        Private Function ToInt16(ByVal P As IFormatProvider) As Short Implements IConvertible.ToInt16
            Return Convert.ToInt16(Value, P)
        End Function
        Private Function ToInt32(ByVal P As IFormatProvider) As Integer Implements IConvertible.ToInt32
            Return Convert.ToInt32(Value, P)
        End Function
        Private Function ToInt64(ByVal P As IFormatProvider) As Long Implements IConvertible.ToInt64
            Return Convert.ToInt64(Value, P)
        End Function
        Private Function ToSByte(ByVal P As IFormatProvider) As SByte Implements IConvertible.ToSByte
            Return Convert.ToSByte(Value, P)
        End Function
        Private Function ToSingle(ByVal P As IFormatProvider) As Single Implements IConvertible.ToSingle
            Return Convert.ToSingle(Value, P)
        End Function
        Private Function ToText(ByVal P As IFormatProvider) As String Implements IConvertible.ToString
            Return Convert.ToString(Value, P)
        End Function
        Private Function ToType(ByVal T As Type, ByVal P As IFormatProvider) As Object Implements IConvertible.ToType
            Return Convert.ChangeType(Value, T, P)
        End Function
        Private Function ToUInt16(ByVal P As IFormatProvider) As UShort Implements IConvertible.ToUInt16
            Return Convert.ToUInt16(Value, P)
        End Function
        Private Function ToUInt32(ByVal P As IFormatProvider) As UInteger Implements IConvertible.ToUInt32
            Return Convert.ToUInt32(Value, P)
        End Function
        Private Function ToUInt64(ByVal P As IFormatProvider) As ULong Implements IConvertible.ToUInt64
            Return Convert.ToUInt64(Value, P)
        End Function
    End Class

End Namespace
