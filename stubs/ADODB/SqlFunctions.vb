' Stand-in for ADODB (ADO 2.x COM library): the Jet and SQL Server functions and text comparison
' the program's SQL relies on, registered in SQLite through Mono.Data.Sqlite.

Namespace ADODB

    ' Text compares as Jet and SQL Server (Greek_CI_AS) compare it: case-insensitive, Greek
    ' included, and blind to trailing blanks. It replaces SQLite's NOCASE, which every text column
    ' is given (see SqlDialect.AddNoCase), and so is a function's result or a literal compared.
    <SqliteFunction(Name:="NOCASE", FuncType:=FunctionType.Collation)>
    Friend Class NoCaseCollation
        Inherits SqliteFunction
        Public Overrides Function Compare(ByVal param1 As String, ByVal param2 As String) As Integer
            Return String.CompareOrdinal(Fold(param1), Fold(param2))
        End Function

        ' Upper case without trailing blanks; final sigma too, which Mono leaves as it is.
        Friend Shared Function Fold(ByVal S As String) As String
            Return S.TrimEnd(" "c).ToUpperInvariant().Replace("ς"c, "Σ"c)
        End Function
    End Class

    ' x Like 'pattern' with % and _, case-insensitive as above; trailing blanks of x are ignored.
    <SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class LikeFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) OrElse IsDBNull(args(1)) Then Return DBNull.Value
            Dim Rx As String = "^" & Text.RegularExpressions.Regex.Escape(CStr(args(0)).ToUpperInvariant().Replace("ς"c, "Σ"c)).Replace("%", ".*").Replace("_", ".") & "$"
            Return If(Text.RegularExpressions.Regex.IsMatch(NoCaseCollation.Fold(CStr(args(1))), Rx, Text.RegularExpressions.RegexOptions.Singleline), 1, 0)
        End Function
    End Class

    ' Left(s, n) and Right(s, n): SQLite reads LEFT and RIGHT as join words, so SqlDialect renames
    ' the calls to these.
    <SqliteFunction(Name:="str_left", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class LeftFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) OrElse IsDBNull(args(1)) Then Return DBNull.Value
            Return Strings.Left(CStr(args(0)), CInt(args(1)))
        End Function
    End Class

    <SqliteFunction(Name:="str_right", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class RightFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) OrElse IsDBNull(args(1)) Then Return DBNull.Value
            Return Strings.Right(CStr(args(0)), CInt(args(1)))
        End Function
    End Class

    ' Jet Mid(s, start, length).
    <SqliteFunction(Name:="mid", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class MidFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) OrElse IsDBNull(args(1)) OrElse IsDBNull(args(2)) Then Return DBNull.Value
            Return Strings.Mid(CStr(args(0)), CInt(args(1)), CInt(args(2)))
        End Function
    End Class

    ' Jet Instr(start, s, x): 1-based position of x in s from start, 0 when absent.
    <SqliteFunction(Name:="instr", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class InstrFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(1)) OrElse IsDBNull(args(2)) Then Return DBNull.Value
            Return InStr(CInt(args(0)), CStr(args(1)), CStr(args(2)), CompareMethod.Text)
        End Function
    End Class

    ' SQL Server CharIndex(x, s): 1-based position of x in s, 0 when absent.
    <SqliteFunction(Name:="charindex", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class CharIndexFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) OrElse IsDBNull(args(1)) Then Return DBNull.Value
            Return InStr(1, CStr(args(1)), CStr(args(0)), CompareMethod.Text)
        End Function
    End Class

    ' SQL Server PatIndex('%x%', s): 1-based position of the first match of the pattern, 0 when none.
    <SqliteFunction(Name:="patindex", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class PatIndexFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) OrElse IsDBNull(args(1)) Then Return DBNull.Value
            Dim Pat As String = CStr(args(0))
            Dim Rx As String = Text.RegularExpressions.Regex.Escape(Pat.Trim("%"c)).Replace("%", ".*").Replace("_", ".")
            If Not Pat.StartsWith("%") Then Rx = "^" & Rx
            If Not Pat.EndsWith("%") Then Rx &= "$"
            Dim M As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(CStr(args(1)), Rx, Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline)
            Return If(M.Success, M.Index + 1, 0)
        End Function
    End Class

    ' SQL Server Convert(Datetime, s, style), renamed by SqlDialect: the date text in the stored
    ' form (see Dates). Style 103 is dd/mm/yyyy.
    <SqliteFunction(Name:="convert_datetime", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class ConvertDateFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Dim D As Date
            Dim Txt As String = CStr(args(0)).Trim()
            If CInt(args(1)) = 103 AndAlso Date.TryParseExact(Txt, {"d/M/yyyy", "d/M/yyyy H:m:s", "d/M/yyyy H:m"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, D) Then
                Return Dates.ToText(D)
            End If
            Return Dates.Normalize(Txt)
        End Function
    End Class

    ' Dates in datetime columns are stored as text 'yyyy-MM-dd HH:mm:ss'.
    Friend Module Dates
        Friend Const Format As String = "yyyy-MM-dd HH:mm:ss"

        Friend Function ToText(ByVal D As Date) As String
            Return D.ToString(Format, Globalization.CultureInfo.InvariantCulture)
        End Function

        ' Date text as the program writes it (Now & "" in the current culture, or the stored
        ' form) turned into the stored form; text that is no date is returned as it is.
        Friend Function Normalize(ByVal Txt As String) As String
            Dim D As Date
            If TryParse(Txt, D) Then Return ToText(D)
            Return Txt
        End Function

        Friend Function TryParse(ByVal Txt As String, ByRef D As Date) As Boolean
            Return Date.TryParseExact(Txt, {Format, "yyyy-MM-dd"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, D) OrElse
                   Date.TryParse(Txt, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, D) OrElse
                   Date.TryParse(Txt, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, D)
        End Function
    End Module

End Namespace
