' Stand-in for ADODB (ADO 2.x COM library): Connection over SQLite (Mono.Data.Sqlite).
' An Access string (DBQ=<path>) opens the SQLite file at that path; a SQL Server string
' (server=...;database=D) opens <folder>/D.db, where <folder> is the appSettings key
' SqlServerFolder of the program's config file (empty: the exe's folder), whatever the server.

Namespace ADODB

    Public Class Connection
        Public Property ConnectionString As String = ""
        ''' <summary>
        ''' Neither timeout is read anywhere here, so a long statement is never cut off, while ADO
        ''' cancels a command that runs past CommandTimeout seconds and a connect attempt past
        ''' ConnectionTimeout.
        ''' </summary>
        Public Property CommandTimeout As Integer = 30
        Public Property ConnectionTimeout As Integer = 15
        Public Property CursorLocation As CursorLocationEnum = CType(2, CursorLocationEnum)

        Friend Db As SqliteConnection
        Private IsServer As Boolean
        Private DbName As String = ""
        ' Table (lower case) -> its columns (name, declared type), read when first needed.
        Private Tables As Dictionary(Of String, List(Of KeyValuePair(Of String, String)))
        Private TextColumns As HashSet(Of String)

        Shared Sub New()
            For Each F As Type In {GetType(NoCaseCollation), GetType(LikeFunction), GetType(LeftFunction), GetType(RightFunction), GetType(MidFunction),
                                   GetType(InstrFunction), GetType(CharIndexFunction), GetType(PatIndexFunction), GetType(ConvertDateFunction)}
                SqliteFunction.RegisterFunction(F)
            Next
        End Sub

        ''' <summary>
        ''' Only adStateClosed or adStateOpen is ever given, while ADO can also report
        ''' adStateConnecting or adStateExecuting during asynchronous work.
        ''' </summary>
        Public ReadOnly Property State As Integer
            Get
                Return If(Db Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        ''' <summary>
        ''' Read-only here, whereas ADO's DefaultDatabase can be set to change the database of an
        ''' open connection; for a DBQ string it holds that path without its extension.
        ''' </summary>
        Public ReadOnly Property DefaultDatabase As String
            Get
                Return DbName
            End Get
        End Property

        ''' <summary>
        ''' UserID, Password and Options are ignored, so no login is checked and opening is never
        ''' asynchronous, while ADO hands the credentials to the provider and can connect
        ''' asynchronously.
        ''' </summary>
        Public Sub Open(Optional ByVal ConnectionString As String = "", Optional ByVal UserID As String = "", Optional ByVal Password As String = "", Optional ByVal Options As Integer = -1)
            If Db IsNot Nothing Then Throw AdoError(ErrObjectOpen, "Operation is not allowed when the object is open.")
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Dim Keys As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each Part As String In Me.ConnectionString.Split(";"c)
                Dim Eq As Integer = Part.IndexOf("="c)
                If Eq > 0 Then Keys(Part.Substring(0, Eq).Trim()) = Part.Substring(Eq + 1).Trim()
            Next
            Dim C As SqliteConnection = Nothing
            Try
                Dim File As String
                If Keys.ContainsKey("DBQ") Then
                    IsServer = False
                    File = FindFile(LocalPath(Keys("DBQ")))
                    DbName = IO.Path.ChangeExtension(Keys("DBQ"), Nothing)
                ElseIf Keys.ContainsKey("database") Then
                    IsServer = True
                    DbName = Keys("database")
                    File = FindFile(IO.Path.Combine(ServerFolder(), DbName & ".db"))
                    ' A missing master database file is created empty, whereas on SQL Server
                    ' master always exists.
                    If DbName.Equals("master", StringComparison.OrdinalIgnoreCase) AndAlso Not IO.File.Exists(File) Then IO.File.Create(File).Close()
                Else
                    Throw AdoError(ErrFail, "Data source name not found and no default driver specified")
                End If
                If Not IO.File.Exists(File) Then
                    Throw AdoError(ErrFail, If(IsServer, "Cannot open database """ & DbName & """ requested by the login.", "Could not find file '" & File & "'."))
                End If
                C = New SqliteConnection("Data Source=" & File & ";Version=3;FailIfMissing=True;Default Timeout=30")
                C.Open()
            Catch ex As Exception
                If C IsNot Nothing Then C.Dispose()
                If TypeOf ex Is Runtime.InteropServices.COMException Then Throw
                Throw AdoError(ErrFail, ex.Message)
            End Try
            Try
                UseNoCase(C)
            Catch ex As SqliteException
                ' A file that can't be written is still read, with SQLite's own comparison.
            End Try
            Db = C
            Tables = Nothing
        End Sub

        Public Sub Close()
            If Db Is Nothing Then Throw AdoError(ErrClosed, "Operation is not allowed when the object is closed.")
            Db.Dispose()
            Db = Nothing
        End Sub

        ' A transaction is the database's own: BEGIN, COMMIT and ROLLBACK on this connection.
        Public Sub BeginTrans()
            ' No nesting level is returned here, unlike ADO, where BeginTrans can be called as a
            ' function that gives one; a second BEGIN fails in SQLite and comes back as
            ' ErrCommand.
            Run("BEGIN", Nothing)
        End Sub

        Public Sub CommitTrans()
            Run("COMMIT", Nothing)
        End Sub

        Public Sub RollbackTrans()
            Run("ROLLBACK", Nothing)
        End Sub

        ''' <summary>
        ''' Options is ignored, so flags such as adExecuteNoRecords or adAsyncExecute change nothing
        ''' here, unlike ADO.
        ''' </summary>
        Public Function Execute(ByVal CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional ByVal Options As Integer = -1) As Recordset
            Dim Snap As Snapshot = Run(CommandText, Nothing)
            RecordsAffected = Snap.Affected
            Dim Rs As New Recordset
            Rs.Load(Snap, CommandText, Me, Nothing)
            Return Rs
        End Function

        ' adSchemaTables: TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME, TABLE_TYPE; adSchemaColumns:
        ' TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME, COLUMN_NAME, ORDINAL_POSITION. Restrictions
        ' (catalog, schema, table, type or column) filter where given.
        Public Function OpenSchema(ByVal Schema As SchemaEnum, Optional ByVal Restrictions As Object = Nothing, Optional ByVal SchemaID As Object = Nothing) As Recordset
            CheckOpen()
            Dim Crit(3) As Object
            If IsArray(Restrictions) Then
                For I As Integer = 0 To Math.Min(3, UBound(Restrictions))
                    Crit(I) = Restrictions(I)
                Next
            End If
            Dim Snap As New Snapshot
            ' Any Schema value other than adSchemaTables gets this column layout, whereas ADO
            ' gives each schema its own columns.
            For Each N As String In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", If(Schema = SchemaEnum.adSchemaTables, "TABLE_TYPE", "COLUMN_NAME")}
                Snap.Cols.Add(Column.FromDecl(N, "varchar(128)", False))
            Next
            If Schema = SchemaEnum.adSchemaColumns Then Snap.Cols.Add(Column.FromDecl("ORDINAL_POSITION", "int", False))
            Dim Names As New List(Of String)
            Using Cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type='table' AND name NOT LIKE 'sqlite%' ORDER BY name", Db), R As SqliteDataReader = Cmd.ExecuteReader()
                While R.Read()
                    Names.Add(R.GetString(0))
                End While
            End Using
            For Each Tb As String In Names
                ' Only the table and fourth restrictions filter; catalog and schema restrictions
                ' are taken but not applied, and only tables are listed, while ADO applies every
                ' given restriction and also reports views and other table types.
                If Not Matches(Crit(2), Tb) Then Continue For
                If Schema = SchemaEnum.adSchemaTables Then
                    If Matches(Crit(3), "TABLE") Then Snap.Rows.Add({DBNull.Value, DBNull.Value, Tb, "TABLE"})
                Else
                    Dim Pos As Integer = 0
                    For Each Col As KeyValuePair(Of String, String) In TableColumns(Tb)
                        Pos += 1
                        If Matches(Crit(3), Col.Key) Then Snap.Rows.Add({DBNull.Value, DBNull.Value, Tb, Col.Key, Pos})
                    Next
                End If
            Next
            Dim Rs As New Recordset
            Rs.Load(Snap, "", Me, Nothing)
            Return Rs
        End Function

        Private Shared Function Matches(ByVal Crit As Object, ByVal Value As String) As Boolean
            Return Crit Is Nothing OrElse IsDBNull(Crit) OrElse String.Equals(CStr(Crit), Value, StringComparison.OrdinalIgnoreCase)
        End Function

        Private Sub CheckOpen()
            If Db Is Nothing Then Throw AdoError(ErrNoConnection, "The connection cannot be used to perform this operation. It is either closed or invalid in this context.")
        End Sub

        ' Runs one statement of the program's SQL with its ? parameters; the rows it returns, if any.
        Friend Function Run(ByVal Sql As String, ByVal Prms As List(Of Parameter)) As Snapshot
            CheckOpen()
            Dim T As List(Of Token) = Tokenize(Sql)
            Dim W() As String = LeadWords(T, 6)
            Dim Snap As New Snapshot
            Try
                ' SET DATEFORMAT is accepted and changes nothing, so date text keeps being read
                ' the same way, whereas SQL Server changes the day-month-year order it reads.
                If W(0) = "SET" AndAlso W(1) = "DATEFORMAT" Then
                    Return Snap
                ElseIf W(0) = "CREATE" AndAlso W(1) = "DATABASE" AndAlso IsServer Then
                    Dim F As String = IO.Path.Combine(ServerFolder(), T(SigAt(T, 2)).Name & ".db")
                    If IO.File.Exists(FindFile(F)) Then Throw New IO.IOException("Database '" & IO.Path.GetFileNameWithoutExtension(F) & "' already exists.")
                    IO.File.Create(F).Close()
                    Return Snap
                ElseIf (W(0) = "EXEC" OrElse W(0) = "EXECUTE") AndAlso W(1) = "SP_ADDUMPDEVICE" AndAlso IsServer Then
                    ' Args(1) and Args(2) are taken as the logical and physical names; the first
                    ' text argument, the device type, is neither checked nor stored, while SQL
                    ' Server records it.
                    Dim Args As List(Of Token) = T.FindAll(Function(X) X.Kind = TokKind.Text)
                    Using M As SqliteConnection = Master(), Cmd As New SqliteCommand("SELECT count(*) FROM sysdevices WHERE name=?", M)
                        Cmd.Parameters.Add(New SqliteParameter With {.Value = Unquote(Args(1))})
                        If CInt(Cmd.ExecuteScalar()) > 0 Then Throw New IO.IOException("Logical device '" & Unquote(Args(1)) & "' already exists.")
                        Cmd.CommandText = "INSERT INTO sysdevices VALUES (?, ?)"
                        Cmd.Parameters.Add(New SqliteParameter With {.Value = Unquote(Args(2))})
                        Cmd.ExecuteNonQuery()
                    End Using
                    Return Snap
                ElseIf (W(0) = "BACKUP" OrElse W(0) = "RESTORE") AndAlso W(1) = "DATABASE" AndAlso IsServer Then
                    ' BACKUP DATABASE d TO DISK='f' | device, RESTORE DATABASE d FROM DISK='f' | device:
                    ' the database file copied to or from f.
                    Dim Dbf As String = FindFile(IO.Path.Combine(ServerFolder(), T(SigAt(T, 2)).Name & ".db"))
                    Dim Dev As String
                    If W(4) = "DISK" Then
                        Dev = Unquote(T.Find(Function(X) X.Kind = TokKind.Text))
                    Else
                        Using M As SqliteConnection = Master(), Cmd As New SqliteCommand("SELECT phyname FROM sysdevices WHERE name=?", M)
                            Cmd.Parameters.Add(New SqliteParameter With {.Value = T(SigAt(T, 4)).Name})
                            Dev = TryCast(Cmd.ExecuteScalar(), String)
                        End Using
                        If Dev Is Nothing Then Throw New IO.IOException("Could not find backup device '" & W(4) & "'.")
                    End If
                    ' The target is overwritten with a plain copy of the database file and WITH
                    ' options are ignored, whereas SQL Server writes its own backup format and
                    ' appends a backup set to existing media unless WITH INIT is given.
                    If W(0) = "BACKUP" Then IO.File.Copy(Dbf, LocalPath(Dev), True) Else IO.File.Copy(LocalPath(Dev), Dbf, True)
                    Return Snap
                ElseIf W(0) = "ALTER" AndAlso W(1) = "TABLE" AndAlso W(3) = "ALTER" AndAlso W(4) = "COLUMN" Then
                    AlterColumn(T)
                    Return Snap
                End If
                If IsServer AndAlso DbName.Equals("master", StringComparison.OrdinalIgnoreCase) AndAlso Sql.IndexOf("sysdatabases", StringComparison.OrdinalIgnoreCase) >= 0 Then
                    ListDatabases()
                End If
                For Each Stmt As String In Translate(T, Me)
                    Using Cmd As New SqliteCommand(Stmt, Db)
                        If Prms IsNot Nothing Then
                            For Each P As Parameter In Prms
                                Cmd.Parameters.Add(New SqliteParameter With {.Value = P.SqlValue()})
                            Next
                        End If
                        Using R As SqliteDataReader = Cmd.ExecuteReader()
                            If R.FieldCount > 0 Then Snap = ReadAll(R)
                            R.Close()
                            Snap.Affected = Math.Max(R.RecordsAffected, 0)
                        End Using
                    End Using
                Next
            Catch ex As Exception When Not TypeOf ex Is Runtime.InteropServices.COMException
                ' Every failing statement, whatever the cause, gets ErrCommand, the -2147217900
                ' that YpoDt's save handler tests for; under ADO the number depends on the
                ' provider's error, so a key violation and a syntax error give different numbers.
                Throw AdoError(ErrCommand, ex.Message)
            Finally
                If W(0) = "CREATE" OrElse W(0) = "ALTER" OrElse W(0) = "DROP" Then Tables = Nothing
            End Try
            Return Snap
        End Function

        Private Function ReadAll(ByVal R As SqliteDataReader) As Snapshot
            Dim Snap As New Snapshot
            For I As Integer = 0 To R.FieldCount - 1
                Snap.Cols.Add(Column.FromDecl(R.GetName(I), R.GetDataTypeName(I), IsServer))
            Next
            While R.Read()
                Dim Row(R.FieldCount - 1) As Object
                For I As Integer = 0 To R.FieldCount - 1
                    Row(I) = Snap.Cols(I).ToValue(RawValue(R, I))
                Next
                Snap.Rows.Add(Row)
            End While
            For Each Col As Column In Snap.Cols
                Col.SetTypeFromValues(Snap.Rows, Snap.Cols.IndexOf(Col))
            Next
            Return Snap
        End Function

        ' The stored value; date text the reader can't parse comes back as the text itself.
        Private Shared Function RawValue(ByVal R As SqliteDataReader, ByVal I As Integer) As Object
            If R.IsDBNull(I) Then Return DBNull.Value
            Try
                Return R.GetValue(I)
            Catch
                Try
                    Return R.GetString(I)
                Catch
                    Return R.GetDouble(I)
                End Try
            End Try
        End Function

        ' Gives the text columns of every table the NOCASE collation (see NoCaseCollation) where
        ' the file's schema names none, then rebuilds the indexes on them.
        Private Shared Sub UseNoCase(ByVal C As SqliteConnection)
            Dim Changed As New Dictionary(Of String, String)
            Using Cmd As New SqliteCommand("SELECT name, sql FROM sqlite_master WHERE type='table' AND sql IS NOT NULL", C), R As SqliteDataReader = Cmd.ExecuteReader()
                While R.Read()
                    Dim T As List(Of Token) = Tokenize(R.GetString(1))
                    Dim Open As Integer = T.FindIndex(Function(X) X.Kind = TokKind.Symbol AndAlso X.Text = "(")
                    If Open < 0 Then Continue While
                    AddNoCase(T, Open + 1, MatchParen(T, Open) - 1)
                    If JoinTokens(T) <> R.GetString(1) Then Changed(R.GetString(0)) = JoinTokens(T)
                End While
            End Using
            If Changed.Count > 0 Then SetTableSql(C, Changed)
        End Sub

        ' Rewrites the CREATE TABLE text of tables in place (a change of declared type or
        ' collation only, which leaves the stored rows as they are) and rebuilds the indexes.
        Private Shared Sub SetTableSql(ByVal C As SqliteConnection, ByVal Changed As Dictionary(Of String, String))
            Using Cmd As New SqliteCommand("PRAGMA schema_version", C)
                Dim Version As Long = CLng(Cmd.ExecuteScalar())
                Cmd.CommandText = "PRAGMA writable_schema=ON" : Cmd.ExecuteNonQuery()
                For Each Tb As KeyValuePair(Of String, String) In Changed
                    Cmd.CommandText = "UPDATE sqlite_master SET sql=? WHERE type='table' AND name=?"
                    Cmd.Parameters.Clear()
                    Cmd.Parameters.Add(New SqliteParameter With {.Value = Tb.Value})
                    Cmd.Parameters.Add(New SqliteParameter With {.Value = Tb.Key})
                    Cmd.ExecuteNonQuery()
                Next
                Cmd.Parameters.Clear()
                Cmd.CommandText = "PRAGMA schema_version=" & (Version + 1) : Cmd.ExecuteNonQuery()
                Cmd.CommandText = "PRAGMA writable_schema=OFF" : Cmd.ExecuteNonQuery()
                Cmd.CommandText = "REINDEX" : Cmd.ExecuteNonQuery()
            End Using
        End Sub

        ' ALTER TABLE t ALTER COLUMN c type: SQLite has no such statement, so the declared type is
        ' changed in the table's definition; only a change that keeps the column's kind (a new
        ' width) is carried out.
        Private Sub AlterColumn(ByVal T As List(Of Token))
            Dim Tb As String = T(SigAt(T, 2)).Name
            Dim ColAt As Integer = NextSig(T, T.FindLastIndex(Function(X) X.IsWord("COLUMN")))
            Dim NewType As String = JoinTokens(T, NextSig(T, ColAt)).Trim()
            Dim Sql As String
            Using Cmd As New SqliteCommand("SELECT sql FROM sqlite_master WHERE type='table' AND name=? COLLATE NOCASE", Db)
                Cmd.Parameters.Add(New SqliteParameter With {.Value = Tb})
                Sql = TryCast(Cmd.ExecuteScalar(), String)
            End Using
            If Sql Is Nothing Then Throw New IO.IOException("no such table: " & Tb)
            Dim Ct As List(Of Token) = Tokenize(Sql)
            Dim Open As Integer = Ct.FindIndex(Function(X) X.Kind = TokKind.Symbol AndAlso X.Text = "(")
            For Each R As Integer() In SplitTop(Ct, Open + 1, MatchParen(Ct, Open) - 1)
                Dim N As Integer = NextSig(Ct, R(0) - 1)
                If Not Ct(N).IsWord(T(ColAt).Name) Then Continue For
                Dim Old As String = JoinTokens(Ct, NextSig(Ct, N), R(1)).Trim()
                If Column.FromDecl("", Old, False).Kind IsNot Column.FromDecl("", NewType, False).Kind Then Throw New IO.IOException("Cannot change the type of column " & T(ColAt).Name)
                Dim Ty As Integer = NextSig(Ct, N)
                For J As Integer = Ty To R(1)
                    Ct(J).Blank()
                Next
                Ct(Ty) = New Token(TokKind.Word, NewType)
                AddNoCase(Ct, R(0), R(1))
                SetTableSql(Db, New Dictionary(Of String, String) From {{Tb, JoinTokens(Ct)}})
                Return
            Next
            Throw New IO.IOException("no such column: " & T(ColAt).Name)
        End Sub

        ' The server folder's master.db, which keeps the backup devices (sysdevices).
        Private Function Master() As SqliteConnection
            Dim M As New SqliteConnection("Data Source=" & IO.Path.Combine(ServerFolder(), "master.db") & ";Version=3")
            M.Open()
            Using Cmd As New SqliteCommand("CREATE TABLE IF NOT EXISTS sysdevices (name varchar(128) COLLATE NOCASE, phyname varchar(260))", M)
                Cmd.ExecuteNonQuery()
            End Using
            Return M
        End Function

        ' [dbo].[sysdatabases] of master: one row per database file in the server folder.
        Private Sub ListDatabases()
            Using Cmd As New SqliteCommand("CREATE TABLE IF NOT EXISTS sysdatabases (name varchar(128) COLLATE NOCASE)", Db)
                Cmd.ExecuteNonQuery()
                Cmd.CommandText = "DELETE FROM sysdatabases" : Cmd.ExecuteNonQuery()
                Cmd.CommandText = "INSERT INTO sysdatabases VALUES (?)"
                For Each F As String In IO.Directory.GetFiles(ServerFolder(), "*.db")
                    Cmd.Parameters.Clear()
                    Cmd.Parameters.Add(New SqliteParameter With {.Value = IO.Path.GetFileNameWithoutExtension(F)})
                    Cmd.ExecuteNonQuery()
                Next
            End Using
            Tables = Nothing
        End Sub

        Private Shared Function Unquote(ByVal T As Token) As String
            Return T.Text.Substring(1, T.Text.Length - 2).Replace("''", "'")
        End Function

        ' The name SQLite knows index Name on Table by: Name, or Name_Table where another table
        ' already has an index called Name (index names are per database in SQLite).
        Friend Function IndexName(ByVal Name As String, ByVal Table As String, ByVal ForCreate As Boolean) As String
            Using Cmd As New SqliteCommand("SELECT tbl_name FROM sqlite_master WHERE type='index' AND name=? COLLATE NOCASE", Db)
                Cmd.Parameters.Add(New SqliteParameter With {.Value = Name})
                Dim Owner As String = TryCast(Cmd.ExecuteScalar(), String)
                If Owner Is Nothing Then Return If(ForCreate, Name, Name & "_" & Table)
                If String.Equals(Owner, Table, StringComparison.OrdinalIgnoreCase) Then Return Name
                Return Name & "_" & Table
            End Using
        End Function

        Friend Function TableColumns(ByVal Table As String) As List(Of KeyValuePair(Of String, String))
            If Tables Is Nothing Then
                Tables = New Dictionary(Of String, List(Of KeyValuePair(Of String, String)))
                TextColumns = New HashSet(Of String)
                Dim Names As New List(Of String)
                Using Cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type='table'", Db), R As SqliteDataReader = Cmd.ExecuteReader()
                    While R.Read()
                        Names.Add(R.GetString(0))
                    End While
                End Using
                For Each N As String In Names
                    Dim Cols As New List(Of KeyValuePair(Of String, String))
                    Using Cmd As New SqliteCommand("PRAGMA table_info([" & N & "])", Db), R As SqliteDataReader = Cmd.ExecuteReader()
                        While R.Read()
                            Cols.Add(New KeyValuePair(Of String, String)(R.GetString(1), R.GetString(2)))
                            If IsTextType(R.GetString(2)) Then TextColumns.Add(R.GetString(1).ToLowerInvariant())
                        End While
                    End Using
                    Tables(N.ToLowerInvariant()) = Cols
                Next
            End If
            Dim Found As List(Of KeyValuePair(Of String, String)) = Nothing
            If Tables.TryGetValue(Table.ToLowerInvariant(), Found) Then Return Found
            Return New List(Of KeyValuePair(Of String, String))
        End Function

        Friend Function IsTextColumn(ByVal Name As String) As Boolean
            TableColumns("")
            Return TextColumns.Contains(Name.ToLowerInvariant())
        End Function

        ' The declared type of Table.Col, or Nothing.
        Friend Function ColumnType(ByVal Table As String, ByVal Col As String) As String
            For Each C As KeyValuePair(Of String, String) In TableColumns(Table)
                If String.Equals(C.Key, Col, StringComparison.OrdinalIgnoreCase) Then Return C.Value
            Next
            Return Nothing
        End Function

        Private Shared Function ServerFolder() As String
            Dim F As String = Configuration.ConfigurationManager.AppSettings("SqlServerFolder")
            Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, LocalPath(If(F, "")))
        End Function

        ' A path the program writes the Windows way (C:\x\y), as this system reads it.
        Friend Shared Function LocalPath(ByVal P As String) As String
            If IO.Path.DirectorySeparatorChar = "/"c Then
                P = P.Replace("\"c, "/"c)
                If Text.RegularExpressions.Regex.IsMatch(P, "^[A-Za-z]:/") Then P = P.Substring(2)
            End If
            Return P
        End Function

        ' The file at P, its name matched without regard to case as on Windows.
        Private Shared Function FindFile(ByVal P As String) As String
            If IO.File.Exists(P) Then Return P
            Dim D As String = IO.Path.GetDirectoryName(P)
            If D <> "" AndAlso IO.Directory.Exists(D) Then
                For Each F As String In IO.Directory.GetFiles(D)
                    If String.Equals(IO.Path.GetFileName(F), IO.Path.GetFileName(P), StringComparison.OrdinalIgnoreCase) Then Return F
                Next
            End If
            Return P
        End Function
    End Class

    Public Class ConnectionClass
        Inherits Connection
    End Class

    ' ADO's error numbers, raised as COMExceptions so that VB's Err.Number gives them.
    Friend Module AdoErrors
        Friend Const ErrCommand As Integer = &H80040E14       ' -2147217900
        Friend Const ErrBookmark As Integer = &H80040E0E      ' -2147217906
        Friend Const ErrFail As Integer = &H80004005          ' -2147467259
        Friend Const ErrNoCurrent As Integer = &H800A0BCD     ' 3021
        Friend Const ErrNotFound As Integer = &H800A0CC1      ' 3265
        Friend Const ErrClosed As Integer = &H800A0E78        ' 3704
        Friend Const ErrObjectOpen As Integer = &H800A0E79    ' 3705
        Friend Const ErrNoConnection As Integer = &H800A0E7D  ' 3709

        Friend Function AdoError(ByVal HResult As Integer, ByVal Message As String) As Exception
            Return New Runtime.InteropServices.COMException(Message, HResult)
        End Function
    End Module

    ' The rows a statement returned, read at once (a client-side static cursor).
    Friend Class Snapshot
        Friend Cols As New List(Of Column)
        Friend Rows As New List(Of Object())
        Friend Affected As Integer
    End Class

    ' A result column: the .NET type of its values (Nothing: taken from the values), ADO's type,
    ' size, precision and scale, and whether char(n) text comes back padded (SQL Server).
    Friend Class Column
        Friend Name As String
        Friend Kind As Type
        Friend AdoType As DataTypeEnum = DataTypeEnum.adVarWChar
        Friend Size As Integer = 255
        Friend Precision As Byte = 255
        Friend Scale As Byte = 255
        Friend Pad As Boolean

        Friend Shared Function FromDecl(ByVal Name As String, ByVal Decl As String, ByVal IsServer As Boolean) As Column
            Dim C As New Column With {.Name = Name}
            Dim M As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(If(Decl, "").ToLowerInvariant().Replace("[", "").Replace("]", ""), "^\s*([a-z]+)\s*(?:\(\s*(\d+)\s*(?:,\s*(\d+)\s*)?\))?")
            Dim N As Integer = If(M.Groups(2).Success, CInt(M.Groups(2).Value), 0)
            Select Case M.Groups(1).Value
                Case "byte", "tinyint" : C.Define(GetType(Byte), DataTypeEnum.adUnsignedTinyInt, 1, 3, 0)
                Case "smallint", "short" : C.Define(GetType(Short), DataTypeEnum.adSmallInt, 2, 5, 0)
                Case "int", "integer", "long", "counter" : C.Define(GetType(Integer), DataTypeEnum.adInteger, 4, 10, 0)
                Case "double", "float", "real" : C.Define(GetType(Double), DataTypeEnum.adDouble, 8, 15, 255)
                Case "decimal", "numeric", "money", "currency"
                    C.Define(GetType(Decimal), DataTypeEnum.adNumeric, 19, CByte(If(N > 0, N, 19)), CByte(If(M.Groups(3).Success, CInt(M.Groups(3).Value), If(N > 0, 0, 4))))
                Case "datetime", "date", "smalldatetime" : C.Define(GetType(Date), DataTypeEnum.adDBTimeStamp, 16, 19, 0)
                Case "bit", "yesno", "boolean", "logical" : C.Define(GetType(Boolean), DataTypeEnum.adBoolean, 2, 255, 255)
                Case "char", "nchar"
                    C.Define(GetType(String), DataTypeEnum.adChar, If(N > 0, N, 1), 255, 255)
                    C.Pad = IsServer
                Case "varchar", "nvarchar", "text", "ntext", "memo" : C.Define(GetType(String), DataTypeEnum.adVarWChar, If(N > 0, N, 255), 255, 255)
            End Select
            Return C
        End Function

        Private Sub Define(ByVal Kind As Type, ByVal AdoType As DataTypeEnum, ByVal Size As Integer, ByVal Precision As Byte, ByVal Scale As Byte)
            Me.Kind = Kind : Me.AdoType = AdoType : Me.Size = Size : Me.Precision = Precision : Me.Scale = Scale
        End Sub

        ' A stored value as the .NET type of the column (DBNull for NULL).
        Friend Function ToValue(ByVal V As Object) As Object
            If IsDBNull(V) Then Return V
            Try
                If Kind Is Nothing Then
                    If TypeOf V Is Long Then Return If(CLng(V) >= Integer.MinValue AndAlso CLng(V) <= Integer.MaxValue, CObj(CInt(V)), CObj(CDbl(V)))
                    Return V
                ElseIf Kind Is GetType(String) Then
                    Dim S As String = If(TypeOf V Is String, CStr(V), Convert.ToString(V, Globalization.CultureInfo.InvariantCulture))
                    Return If(Pad, S.PadRight(Size), S)
                ElseIf Kind Is GetType(Date) Then
                    Dim D As Date
                    If TypeOf V Is Date Then Return V
                    If TypeOf V Is String AndAlso Dates.TryParse(CStr(V), D) Then Return D
                    If TypeOf V Is Double OrElse TypeOf V Is Long Then Return Date.FromOADate(CDbl(V))
                    Return V
                ElseIf Kind Is GetType(Boolean) Then
                    Return CBool(V)
                Else
                    Return Convert.ChangeType(V, Kind, Globalization.CultureInfo.InvariantCulture)
                End If
            Catch
                Return V
            End Try
        End Function

        ' For a column of no declared type (an expression): ADO's type from the values.
        Friend Sub SetTypeFromValues(ByVal Rows As List(Of Object()), ByVal I As Integer)
            If Kind IsNot Nothing Then Return
            For Each Row As Object() In Rows
                If IsDBNull(Row(I)) Then Continue For
                If TypeOf Row(I) Is Integer Then Define(Nothing, DataTypeEnum.adInteger, 4, 10, 0)
                If TypeOf Row(I) Is Double Then Define(Nothing, DataTypeEnum.adDouble, 8, 15, 255)
                Return
            Next
        End Sub
    End Class

End Namespace
