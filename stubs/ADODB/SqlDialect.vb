' Stand-in for ADODB (ADO 2.x COM library): turns the program's Jet and T-SQL statements into
' SQLite's where SQLite lacks what they use. The statements stay as written otherwise.

Namespace ADODB

    Friend Enum TokKind
        Space
        Word
        Number
        Text
        Quoted
        Symbol
    End Enum

    Friend Class Token
        Friend Kind As TokKind
        Friend Text As String
        ' Text added before and after the token by a translation; the token itself stays as it
        ' was read, for the steps that follow.
        Friend Prefix As String = ""
        Friend Suffix As String = ""

        Friend Sub New(ByVal Kind As TokKind, ByVal Text As String)
            Me.Kind = Kind
            Me.Text = Text
        End Sub

        ' The word, or the name inside [ ] or " ".
        Friend ReadOnly Property Name As String
            Get
                If Kind = TokKind.Quoted Then Return Text.Substring(1, Text.Length - 2)
                Return Text
            End Get
        End Property

        Friend Function IsWord(ByVal W As String) As Boolean
            Return (Kind = TokKind.Word OrElse Kind = TokKind.Quoted) AndAlso String.Equals(Name, W, StringComparison.OrdinalIgnoreCase)
        End Function

        Friend Sub Blank()
            Kind = TokKind.Space
            Text = ""
        End Sub
    End Class

    Friend Module SqlDialect

        Private ReadOnly TextFunctions As String() = {"rtrim", "ltrim", "trim", "str_left", "str_right", "mid", "substring", "substr"}
        Private ReadOnly TextTypes As String() = {"char", "nchar", "varchar", "nvarchar", "text", "ntext", "memo"}

        Friend Function Tokenize(ByVal Sql As String) As List(Of Token)
            Dim T As New List(Of Token)
            Dim I As Integer = 0
            While I < Sql.Length
                Dim C As Char = Sql(I)
                Dim J As Integer = I + 1
                Dim Kind As TokKind
                If Char.IsWhiteSpace(C) Then
                    Kind = TokKind.Space
                    While J < Sql.Length AndAlso Char.IsWhiteSpace(Sql(J)) : J += 1 : End While
                ElseIf C = "'"c Then
                    Kind = TokKind.Text
                    While J < Sql.Length
                        If Sql(J) = "'"c Then
                            If J + 1 < Sql.Length AndAlso Sql(J + 1) = "'"c Then J += 1 Else Exit While
                        End If
                        J += 1
                    End While
                    J = Math.Min(J + 1, Sql.Length)
                ElseIf C = "["c OrElse C = """"c Then
                    Kind = TokKind.Quoted
                    Dim Close As Char = If(C = "["c, "]"c, """"c)
                    While J < Sql.Length AndAlso Sql(J) <> Close : J += 1 : End While
                    J = Math.Min(J + 1, Sql.Length)
                ElseIf Char.IsLetter(C) OrElse C = "_"c OrElse C = "@"c OrElse C = "#"c Then
                    Kind = TokKind.Word
                    While J < Sql.Length AndAlso (Char.IsLetterOrDigit(Sql(J)) OrElse Sql(J) = "_"c OrElse Sql(J) = "$"c) : J += 1 : End While
                ElseIf Char.IsDigit(C) Then
                    Kind = TokKind.Number
                    While J < Sql.Length AndAlso (Char.IsDigit(Sql(J)) OrElse Sql(J) = "."c) : J += 1 : End While
                Else
                    Kind = TokKind.Symbol
                End If
                T.Add(New Token(Kind, Sql.Substring(I, J - I)))
                I = J
            End While
            Return T
        End Function

        Friend Function JoinTokens(ByVal T As List(Of Token), Optional ByVal First As Integer = 0, Optional ByVal Last As Integer = -1) As String
            If Last < 0 Then Last = T.Count - 1
            Dim Sb As New Text.StringBuilder
            For I As Integer = First To Last
                Sb.Append(T(I).Prefix).Append(T(I).Text).Append(T(I).Suffix)
            Next
            Return Sb.ToString()
        End Function

        Friend Function NextSig(ByVal T As List(Of Token), ByVal I As Integer) As Integer
            For J As Integer = I + 1 To T.Count - 1
                If T(J).Kind <> TokKind.Space Then Return J
            Next
            Return -1
        End Function

        Friend Function PrevSig(ByVal T As List(Of Token), ByVal I As Integer) As Integer
            For J As Integer = I - 1 To 0 Step -1
                If T(J).Kind <> TokKind.Space Then Return J
            Next
            Return -1
        End Function

        Private Function IsSym(ByVal T As List(Of Token), ByVal I As Integer, ByVal S As String) As Boolean
            Return I >= 0 AndAlso I < T.Count AndAlso T(I).Kind = TokKind.Symbol AndAlso T(I).Text = S
        End Function

        Private Function IsWordAt(ByVal T As List(Of Token), ByVal I As Integer, ByVal W As String) As Boolean
            Return I >= 0 AndAlso I < T.Count AndAlso T(I).IsWord(W)
        End Function

        ' The ) that closes the ( at I, or -1.
        Friend Function MatchParen(ByVal T As List(Of Token), ByVal I As Integer) As Integer
            Dim Depth As Integer = 0
            For J As Integer = I To T.Count - 1
                If IsSym(T, J, "(") Then Depth += 1
                If IsSym(T, J, ")") Then
                    Depth -= 1
                    If Depth = 0 Then Return J
                End If
            Next
            Return -1
        End Function

        ' The index of the K-th (from 0) significant token, or -1.
        Friend Function SigAt(ByVal T As List(Of Token), ByVal K As Integer) As Integer
            Dim I As Integer = -1
            For J As Integer = 0 To K
                I = NextSig(T, I)
                If I < 0 Then Return -1
            Next
            Return I
        End Function

        ' The first N significant tokens' names, upper-cased.
        Friend Function LeadWords(ByVal T As List(Of Token), ByVal N As Integer) As String()
            Dim W(N - 1) As String
            Dim I As Integer = -1
            For K As Integer = 0 To N - 1
                I = NextSig(T, I)
                W(K) = If(I < 0, "", T(I).Name.ToUpperInvariant())
                If I < 0 Then I = T.Count
            Next
            Return W
        End Function

        ' Ranges (first, last) of the items between First and Last split at commas outside parentheses.
        Friend Function SplitTop(ByVal T As List(Of Token), ByVal First As Integer, ByVal Last As Integer) As List(Of Integer())
            Dim R As New List(Of Integer())
            Dim Depth As Integer = 0
            Dim Start As Integer = First
            For J As Integer = First To Last
                If IsSym(T, J, "(") Then Depth += 1
                If IsSym(T, J, ")") Then Depth -= 1
                If Depth = 0 AndAlso IsSym(T, J, ",") Then
                    R.Add({Start, J - 1})
                    Start = J + 1
                End If
            Next
            R.Add({Start, Last})
            Return R
        End Function

        Friend Function IsTextType(ByVal Decl As String) As Boolean
            Dim Base As String = Decl.Trim("["c, "]"c, " "c).ToLowerInvariant()
            Dim P As Integer = Base.IndexOfAny({"("c, " "c, "]"c})
            If P >= 0 Then Base = Base.Substring(0, P)
            Return Array.IndexOf(TextTypes, Base) >= 0
        End Function

        ' Gives every text column defined between First and Last (column definitions separated by
        ' commas) the NOCASE collation, which compares as Jet and Greek_CI_AS do, unless it names
        ' a collation already; bracketed type names lose their brackets, which SQLite would keep.
        Friend Sub AddNoCase(ByVal T As List(Of Token), ByVal First As Integer, ByVal Last As Integer)
            For Each R As Integer() In SplitTop(T, First, Last)
                Dim N As Integer = NextSig(T, R(0) - 1)
                If N < 0 OrElse N > R(1) Then Continue For
                If T(N).IsWord("CONSTRAINT") OrElse T(N).IsWord("PRIMARY") OrElse T(N).IsWord("UNIQUE") OrElse T(N).IsWord("CHECK") OrElse T(N).IsWord("FOREIGN") Then Continue For
                Dim Ty As Integer = NextSig(T, N)
                If Ty < 0 OrElse Ty > R(1) OrElse (T(Ty).Kind <> TokKind.Word AndAlso T(Ty).Kind <> TokKind.Quoted) Then Continue For
                If T(Ty).Kind = TokKind.Quoted Then T(Ty) = New Token(TokKind.Word, T(Ty).Name)
                Dim HasCollate As Boolean = False
                For J As Integer = Ty To R(1)
                    If T(J).IsWord("COLLATE") Then HasCollate = True
                Next
                If HasCollate OrElse Not IsTextType(T(Ty).Text) Then Continue For
                Dim EndOfType As Integer = Ty
                Dim P As Integer = NextSig(T, Ty)
                If P >= 0 AndAlso P <= R(1) AndAlso IsSym(T, P, "(") Then EndOfType = MatchParen(T, P)
                T(EndOfType).Suffix &= " COLLATE NOCASE"
            Next
        End Sub

        ' The statement in SQLite's words, as one or more statements.
        Friend Function Translate(ByVal T As List(Of Token), ByVal Conn As Connection) As List(Of String)
            ' Through ADO, Jet and SQL Server receive the program's command text unchanged. Here
            ' each statement is first rewritten by the loops below and by the branches on its
            ' leading words, and it may come back as several statements. What SQLite runs is
            ' therefore not always the text the caller wrote.
            Dim I As Integer
            For I = 0 To T.Count - 1
                Dim Nx As Integer = NextSig(T, I)
                If T(I).Kind = TokKind.Space Then Continue For
                If T(I).IsWord("dbo") AndAlso IsSym(T, Nx, ".") Then
                    ' [dbo].x is x.
                    T(I).Blank() : T(Nx).Blank()
                ElseIf T(I).IsWord("COLLATE") AndAlso Nx >= 0 Then
                    T(I).Blank() : T(Nx).Blank()
                ElseIf T(I).IsWord("ON") AndAlso T(I).Kind = TokKind.Word AndAlso Nx >= 0 AndAlso T(Nx).Kind = TokKind.Quoted AndAlso T(Nx).IsWord("PRIMARY") Then
                    T(I).Blank() : T(Nx).Blank()
                ElseIf T(I).Kind = TokKind.Word AndAlso (T(I).IsWord("CLUSTERED") OrElse T(I).IsWord("NONCLUSTERED")) Then
                    T(I).Blank()
                ElseIf T(I).IsWord("WITH") AndAlso IsWordAt(T, Nx, "NOCHECK") Then
                    T(I).Blank() : T(Nx).Blank()
                ElseIf T(I).Kind = TokKind.Word AndAlso (T(I).IsWord("Left") OrElse T(I).IsWord("Right")) AndAlso IsSym(T, Nx, "(") Then
                    T(I).Text = "str_" & T(I).Text.ToLowerInvariant()
                ElseIf T(I).IsWord("Convert") AndAlso IsSym(T, Nx, "(") AndAlso IsWordAt(T, NextSig(T, Nx), "Datetime") AndAlso IsSym(T, NextSig(T, NextSig(T, Nx)), ",") Then
                    ' Convert(Datetime, x, style) is convert_datetime(x, style).
                    T(I).Text = "convert_datetime"
                    T(NextSig(T, Nx)).Blank() : T(NextSig(T, Nx)).Blank()
                ElseIf T(I).IsWord("Select") Then
                    TopToLimit(T, I)
                End If
            Next
            For I = 0 To T.Count - 1
                ' Jet and SQL Server choose between concatenation and addition from the operands'
                ' actual types. Here + becomes || only where TextOperand recognizes the
                ' neighbouring token as text; anywhere else SQLite's + adds numbers.
                If IsSym(T, I, "+") AndAlso (TextOperand(T, PrevSig(T, I), True, Conn) OrElse TextOperand(T, NextSig(T, I), False, Conn)) Then T(I).Text = "||"
                ' A comparison whose left side is a function's result or a literal: SQLite compares
                ' it without the columns' collation, so it is given NOCASE (see NoCaseCollation).
                Dim Pv As Integer = PrevSig(T, I)
                If (IsSym(T, I, "=") OrElse IsSym(T, I, "<") OrElse IsSym(T, I, ">")) AndAlso (IsSym(T, Pv, ")") OrElse (Pv >= 0 AndAlso T(Pv).Kind = TokKind.Text)) Then T(Pv).Suffix &= " COLLATE NOCASE"
            Next

            Dim W() As String = LeadWords(T, 4)
            Dim Result As New List(Of String)
            If W(0) = "CREATE" AndAlso W(1) = "TABLE" Then
                Dim Open As Integer = T.FindIndex(Function(X) X.Kind = TokKind.Symbol AndAlso X.Text = "(")
                If Open > 0 Then
                    ' SQL Server takes a comma after the last column (RdbmsObj.RdbmsObjActivated.vb's Trap); SQLite not.
                    Dim Close As Integer = MatchParen(T, Open)
                    If IsSym(T, PrevSig(T, Close), ",") Then T(PrevSig(T, Close)).Blank()
                    AddNoCase(T, Open + 1, Close - 1)
                End If
            ElseIf W(0) = "CREATE" AndAlso (W(1) = "INDEX" OrElse W(2) = "INDEX") Then
                ' Index names are per table in Jet and SQL Server but per database in SQLite.
                Dim N As Integer = NextSig(T, T.FindIndex(Function(X) X.IsWord("INDEX")))
                Dim Tb As Integer = NextSig(T, NextSig(T, N))
                T(N).Text = "[" & Conn.IndexName(T(N).Name, T(Tb).Name, True) & "]"
            ElseIf W(0) = "DROP" AndAlso W(1) = "INDEX" Then
                Dim N As Integer = NextSig(T, T.FindIndex(Function(X) X.IsWord("INDEX")))
                Dim Nx As Integer = NextSig(T, N)
                If IsSym(T, Nx, ".") Then
                    Return New List(Of String) From {"DROP INDEX [" & Conn.IndexName(T(NextSig(T, Nx)).Name, T(N).Name, False) & "]"}
                ElseIf IsWordAt(T, Nx, "ON") Then
                    Return New List(Of String) From {"DROP INDEX [" & Conn.IndexName(T(N).Name, T(NextSig(T, Nx)).Name, False) & "]"}
                End If
            ElseIf W(0) = "ALTER" AndAlso W(1) = "TABLE" AndAlso W(3) = "ADD" Then
                Dim Tb As Integer = SigAt(T, 2)
                Dim Ad As Integer = NextSig(T, Tb)
                Dim Nx As Integer = NextSig(T, Ad)
                If IsWordAt(T, Nx, "CONSTRAINT") Then
                    ' ADD CONSTRAINT n UNIQUE (columns) is a unique index.
                    Dim Nm As Integer = NextSig(T, Nx)
                    Dim Open As Integer = T.FindIndex(Nm, Function(X) X.Kind = TokKind.Symbol AndAlso X.Text = "(")
                    Return New List(Of String) From {"CREATE UNIQUE INDEX [" & Conn.IndexName(T(Nm).Name, T(Tb).Name, True) & "] ON [" & T(Tb).Name & "] " & JoinTokens(T, Open, MatchParen(T, Open))}
                End If
                ' ADD [COLUMN] a type, b type: SQLite adds one column per statement.
                If IsWordAt(T, Nx, "COLUMN") Then Nx = NextSig(T, Nx)
                AddNoCase(T, Nx, T.Count - 1)
                For Each R As Integer() In SplitTop(T, Nx, T.Count - 1)
                    Result.Add("ALTER TABLE [" & T(Tb).Name & "] ADD COLUMN " & JoinTokens(T, R(0), R(1)).Trim())
                Next
                Return Result
            ElseIf W(0) = "UPDATE" OrElse W(0) = "INSERT" Then
                DatesToText(T, Conn)
            End If
            Result.Add(JoinTokens(T))
            Return Result
        End Function

        ' Select [Distinct] Top N ... becomes Select [Distinct] ... Limit N, at the end of that
        ' select (the closing parenthesis of a sub-select, or the end of the statement).
        Private Sub TopToLimit(ByVal T As List(Of Token), ByVal Sel As Integer)
            ' Jet and SQL Server evaluate TOP themselves. Here only Top followed by a plain number
            ' token is rewritten, so Top with an expression or a parameter is passed on as
            ' written.
            Dim I As Integer = NextSig(T, Sel)
            If IsWordAt(T, I, "Distinct") Then I = NextSig(T, I)
            If Not IsWordAt(T, I, "Top") Then Return
            Dim N As Integer = NextSig(T, I)
            If N < 0 OrElse T(N).Kind <> TokKind.Number Then Return
            Dim Limit As String = " LIMIT " & T(N).Text
            T(I).Blank() : T(N).Blank()
            Dim Depth As Integer = 0
            For J As Integer = N + 1 To T.Count - 1
                If IsSym(T, J, "(") Then Depth += 1
                If IsSym(T, J, ")") Then
                    If Depth = 0 Then
                        T(J).Prefix = Limit & T(J).Prefix
                        Return
                    End If
                    Depth -= 1
                End If
                If Depth = 0 AndAlso IsSym(T, J, ";") Then
                    T(J).Prefix = Limit & T(J).Prefix
                    Return
                End If
            Next
            T(T.Count - 1).Suffix &= Limit
        End Sub

        ' Whether the operand of + next to it (Left: the token before; else the token after) is
        ' text, so that + concatenates: a string, a text column, or a text function's result.
        Private Function TextOperand(ByVal T As List(Of Token), ByVal I As Integer, ByVal Left As Boolean, ByVal Conn As Connection) As Boolean
            If I < 0 Then Return False
            If T(I).Kind = TokKind.Text Then Return True
            If Left AndAlso IsSym(T, I, ")") Then
                Dim Depth As Integer = 0
                For J As Integer = I To 0 Step -1
                    If IsSym(T, J, ")") Then Depth += 1
                    If IsSym(T, J, "(") Then
                        Depth -= 1
                        If Depth = 0 Then
                            Dim F As Integer = PrevSig(T, J)
                            Return F >= 0 AndAlso T(F).Kind = TokKind.Word AndAlso Array.IndexOf(TextFunctions, T(F).Text.ToLowerInvariant()) >= 0
                        End If
                    End If
                Next
                Return False
            End If
            If T(I).Kind <> TokKind.Word AndAlso T(I).Kind <> TokKind.Quoted Then Return False
            If Not Left Then
                Dim Nx As Integer = NextSig(T, I)
                If IsSym(T, Nx, "(") Then Return Array.IndexOf(TextFunctions, T(I).Text.ToLowerInvariant()) >= 0
                If IsSym(T, Nx, ".") Then
                    I = NextSig(T, Nx)
                    If I < 0 Then Return False
                End If
            End If
            Return Conn.IsTextColumn(T(I).Name)
        End Function

        ' Date text written into datetime columns by Update ... Set c='...' and Insert Into t (...)
        ' Values (...) is stored in the one form the stand-in reads (see Dates).
        Private Sub DatesToText(ByVal T As List(Of Token), ByVal Conn As Connection)
            Dim W() As String = LeadWords(T, 1)
            If W(0) = "UPDATE" Then
                Dim Tb As Integer = SigAt(T, 1)
                Dim SetAt As Integer = T.FindIndex(Function(X) X.IsWord("SET"))
                If Tb < 0 OrElse SetAt < 0 Then Return
                Dim Last As Integer = T.Count - 1
                Dim Wh As Integer = T.FindIndex(SetAt, Function(X) X.IsWord("WHERE"))
                If Wh > 0 Then Last = Wh - 1
                For Each R As Integer() In SplitTop(T, SetAt + 1, Last)
                    Dim C As Integer = NextSig(T, R(0) - 1)
                    Dim Eq As Integer = NextSig(T, C)
                    Dim V As Integer = NextSig(T, Eq)
                    ' Only a value that is a lone string literal is normalized. An expression, a
                    ' parameter or a function call is stored as written, whereas Jet and SQL
                    ' Server would convert it to a date themselves.
                    If C >= 0 AndAlso IsSym(T, Eq, "=") AndAlso V >= 0 AndAlso V <= R(1) AndAlso T(V).Kind = TokKind.Text AndAlso (NextSig(T, V) < 0 OrElse NextSig(T, V) > R(1)) Then
                        DateToText(T(V), Conn.ColumnType(T(Tb).Name, T(C).Name))
                    End If
                Next
            Else
                Dim Into As Integer = T.FindIndex(Function(X) X.IsWord("INTO"))
                Dim Tb As Integer = NextSig(T, Into)
                Dim Open1 As Integer = NextSig(T, Tb)
                If Into < 0 OrElse Tb < 0 OrElse Not IsSym(T, Open1, "(") Then Return
                Dim Close1 As Integer = MatchParen(T, Open1)
                Dim Vals As Integer = NextSig(T, Close1)
                Dim Open2 As Integer = NextSig(T, Vals)
                If Not IsWordAt(T, Vals, "VALUES") OrElse Not IsSym(T, Open2, "(") Then Return
                Dim Cols As List(Of Integer()) = SplitTop(T, Open1 + 1, Close1 - 1)
                Dim Vs As List(Of Integer()) = SplitTop(T, Open2 + 1, MatchParen(T, Open2) - 1)
                For K As Integer = 0 To Math.Min(Cols.Count, Vs.Count) - 1
                    Dim V As Integer = NextSig(T, Vs(K)(0) - 1)
                    If V >= 0 AndAlso T(V).Kind = TokKind.Text AndAlso NextSig(T, V) > Vs(K)(1) Then
                        DateToText(T(V), Conn.ColumnType(T(Tb).Name, T(NextSig(T, Cols(K)(0) - 1)).Name))
                    End If
                Next
            End If
        End Sub

        Private Sub DateToText(ByVal V As Token, ByVal Decl As String)
            If Decl Is Nothing OrElse Column.FromDecl("", Decl, False).Kind IsNot GetType(Date) Then Return
            V.Text = "'" & Dates.Normalize(V.Text.Substring(1, V.Text.Length - 2).Replace("''", "'")).Replace("'", "''") & "'"
        End Sub

    End Module

End Namespace
