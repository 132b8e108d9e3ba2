' Defines the report layout store and a small expression engine for report formulas and row
' filters. LoadRep reads one layout record and up to thirteen linked ones from Report.Bt into the
' shared Rep slots. LoadRepDet and SaveRepDet move a report's line definitions between the RepDet
' table and a GlRepDet. CheckPars and CheckFilt compact and validate formula and filter text,
' resolving each @field against Rep through FindFld and recording field slots and parenthesis
' positions in a GlRec. EvalPars and EvalFilt fetch that text by code, validate it, and evaluate
' the innermost parenthesised groups first and the whole text last through their CalcType helpers,
' reading field values from the recordsets the caller passes in slot order. The CalcType helpers
' read GlPars and GlFilt directly, so Rep must be loaded and the matching Check call must have run
' on the same text before they are used.
Imports ADODB

Module Lbreport

    ''' <summary>
    ''' Layout of one file slot as stored in Report.Bt and loaded by LoadRep. Initialize must run
    ''' before any array member is touched, because the arrays start as Nothing. Fields are
    ''' addressed by an index from 0 to 49 in the Fld* arrays, and FindFld, CheckPars, CheckFilt and
    ''' the CalcType helpers all read these arrays by that index.
    ''' </summary>
    Public _
     Structure RepData
        Public TblPrefix As String
        Public TblName() As String
        Public IdxName() As String
        Public IdxFld(,) As Byte
        Public FldName(,) As String
        ''' <summary>
        ''' Recordset column ordinal of the field. For a repeated field it is the ordinal of the
        ''' first occurrence, and the CalcType helpers add the zero-based occurrence to it.
        ''' </summary>
        Public FldNo() As Short
        ''' <summary>
        ''' 1 marks a numeric field and 0 a text field. Formulas accept only type 1, and filters
        ''' compare type 1 as whole numbers and type 0 as strings.
        ''' </summary>
        Public FldType() As Byte
        ''' <summary>
        ''' Number of implied decimals in a stored numeric value. CalcType_EvalPars divides by 10 to
        ''' this power, so 12345 with FldDec 2 becomes 123.45.
        ''' </summary>
        Public FldDec() As Byte
        ''' <summary>
        ''' Occurrence count of a repeated field, or 0 for a single field. An occurrence written as
        ''' .n in formula or filter text may not exceed it.
        ''' </summary>
        Public FldRep() As Byte
        ''' <summary>
        ''' For a repeated text field, 0 means each occurrence has its own consecutive column. Any
        ''' other value means all occurrences are packed into one column in slices of FldRepLen
        ''' characters.
        ''' </summary>
        Public FldRepType() As Byte
        Public FldRepLen() As Byte
        Public FldDateType() As Byte
        Public FldLekt(,) As String
        Public FldLen() As Byte
        ''' <summary>
        ''' Record numbers in Report.Bt of up to thirteen linked layouts. A nonzero entry Z makes
        ''' LoadRep read that record into Rep(Z + 1).
        ''' </summary>
        Public FileNo() As Byte
        Public FileFldNo(,) As Byte
        Public FileFldName(,) As String
        Public FileGetLast() As Byte
        Public FilePrefix() As String
        ''' <summary>
        ''' ReDim bounds are upper indexes, so each array gets one more element than the number
        ''' shown: 2 table names, 3 index names, 50 fields with 2 names and 10 FldLekt entries each,
        ''' and 13 linked-file entries.
        ''' </summary>
        Sub Initialize()
            ReDim TblName(1)
            ReDim IdxName(2)
            ReDim IdxFld(2, 4)
            ReDim FldName(49, 1)
            ReDim FldNo(49)
            ReDim FldType(49)
            ReDim FldDec(49)
            ReDim FldRep(49)
            ReDim FldRepType(49)
            ReDim FldRepLen(49)
            ReDim FldDateType(49)
            ReDim FldLekt(49, 9)
            ReDim FldLen(49)
            ReDim FileNo(12)
            ReDim FileFldNo(12, 1)
            ReDim FileFldName(12, 1)
            ReDim FileGetLast(12)
            ReDim FilePrefix(12)
        End Sub
    End Structure

    ''' <summary>
    ''' Highest line index of a report, giving 30 line slots (0 to 29). LoadRepDet and SaveRepDet
    ''' also stop at 30 lines.
    ''' </summary>
    Public Const MaxYpRep As Short = 29

    ''' <summary>
    ''' One report's line definitions, held column-wise: entry i of every array describes line i.
    ''' SaveRepDet treats a line whose RfileNo is 0 as empty.
    ''' </summary>
    Public _
     Structure GlRepDet
        Public RfileNo() As Byte
        Public RfldNo() As Byte
        Public RfldTit() As String
        Public RfldLen() As Byte
        Public RfldDec() As Byte
        Public RfldRep() As Byte
        Public RfldTot() As Byte
        Public RfldFilt() As String
        Public RfldPars() As String
        Public RfldAttr() As Byte

        ''' <summary>
        ''' Recreates all ten arrays with MaxYpRep + 1 entries and discards previous content.
        ''' Numeric entries become 0 and strings Nothing until InitRepDet or LoadRepDet fills them.
        ''' </summary>
        Sub Initialize()
            ReDim RfileNo(MaxYpRep)
            ReDim RfldNo(MaxYpRep)
            ReDim RfldTit(MaxYpRep)
            ReDim RfldLen(MaxYpRep)
            ReDim RfldDec(MaxYpRep)
            ReDim RfldRep(MaxYpRep)
            ReDim RfldTot(MaxYpRep)
            ReDim RfldFilt(MaxYpRep)
            ReDim RfldPars(MaxYpRep)
            ReDim RfldAttr(MaxYpRep)
        End Sub
    End Structure


    Private Const MaxLev As Short = 2
    Private Const MaxPar As Short = 2
    Private Const MaxFld As Short = 20
    ''' <summary>
    ''' Token characters of the formula and filter grammars. @ starts a field name, . introduces an
    ''' occurrence number, and parentheses group. = &gt; &lt; compare, &amp; and ^ join filter
    ''' conditions, ! ends an exact filter value and * is a one-character wildcard in filter values.
    ''' </summary>
    Private Const Lefts As String = "("
    Private Const Rights As String = ")"
    Private Const Flds As String = "@"
    Private Const FldOcc As String = "."
    Private Const Isot As String = "="
    Private Const Maxs As String = ">"
    Private Const Mins As String = "<"
    Private Const Ands As String = "&"
    Private Const Ors As String = "^"
    Private Const Exact As String = "!"
    ''' <summary>
    ''' Mask and Mults are the same character. CheckFilt and CalcType_EvalFilt read it as a
    ''' wildcard, while CheckPars and CalcType_EvalPars read it as multiplication.
    ''' </summary>
    Private Const Mask As String = "*"
    ''' <summary>
    ''' Largest number of value characters that CalcType_EvalFilt keeps for a text comparison.
    ''' </summary>
    Private Const MaxMask As Short = 40

    Private Const Pluss As String = "+"
    Private Const Minus As String = "-"
    Private Const Mults As String = "*"
    Private Const Divis As String = "/"
    Private Const Percs As String = "%"
    ''' <summary>
    ''' Sizes the term and operator scratch arrays of EvalPars, which CalcType_EvalPars indexes by
    ''' term number.
    ''' </summary>
    Private Const MaxPrx As Short = 128

    Public _
     Structure GlRec
        Public FlNo() As Short
        Public FldNo() As Short
        Public Pno() As Short
        Public Pstart(,) As Short
        Public Pend(,) As Short
        ''' <summary>
        ''' Bounds written as 2 - 1 give two levels with two groups each, which matches the limits
        ''' CheckPars and CheckFilt enforce with errors 10 and 11.
        ''' </summary>
        Sub Initialize()
            ReDim FlNo(19)
            ReDim FldNo(19)
            ReDim Pno(2 - 1)
            ReDim Pstart(2 - 1, 2 - 1)
            ReDim Pend(2 - 1, 2 - 1)
        End Sub
    End Structure

    Public GlRep As GlRepDet
    Public DtRep As GlRepDet
    ''' <summary>
    ''' Fifteen layout slots. Slot 0 holds the main record read by LoadRep, slots 1 to 13 the linked
    ''' records named by Rep(0).FileNo, and slot 14 a single numeric field that LoadRep sets up with
    ''' 2 decimals and length 10.
    ''' </summary>
    Public Rep(14) As RepData
    ''' <summary>
    ''' Parse results shared by the Check and Eval routines. CalcType_EvalFilt reads GlFilt and
    ''' CalcType_EvalPars reads GlPars directly, so the Eval routines must run CheckFilt or
    ''' CheckPars into these exact variables first.
    ''' </summary>
    Public GlFilt As GlRec
    Public DtFilt As GlRec
    Public GlPars As GlRec
    Public DtPars As GlRec
    ''' <summary>
    ''' Recreates the arrays, then sets every string entry to an empty string, so callers see ""
    ''' rather than Nothing in unused lines.
    ''' </summary>
    Sub InitRepDet(ByRef Rec As GlRepDet)
        Dim Xx As Byte

        Rec.Initialize()
        For Xx = 0 To MaxYpRep
            Rec.RfileNo(Xx) = 0
            Rec.RfldNo(Xx) = 0
            Rec.RfldTit(Xx) = ""
            Rec.RfldLen(Xx) = 0
            Rec.RfldDec(Xx) = 0
            Rec.RfldRep(Xx) = 0
            Rec.RfldTot(Xx) = 0
            Rec.RfldFilt(Xx) = ""
            Rec.RfldPars(Xx) = ""
            Rec.RfldAttr(Xx) = 0
        Next
    End Sub
    ''' <summary>
    ''' Resets all fifteen Rep slots to blank layouts. The first pass sizes the arrays and pads the
    ''' strings, and the second pass sets the final widths. After both passes TblPrefix and
    ''' FilePrefix are 2 spaces, table, index and field names are 20 spaces, and FileFldName entries
    ''' are 10 spaces. Every FldLekt entry is empty and every number is 0.
    ''' </summary>
    Sub InitRep()
        Dim Xx, Zz As Byte
        Dim Yy As Byte
        For Xx = 0 To 14
            Rep(Xx).Initialize()
            Rep(Xx).TblPrefix = Space(30)
            For Zz = 0 To 49
                ' Zz runs over the 50 field rows, so the smaller arrays are guarded by their own
                ' upper bounds: 1 for TblName, 2 for IdxName and 12 for the file arrays.
                If Zz <= 1 Then
                    Rep(Xx).TblName(Zz) = Space(20)
                End If

                If Zz <= 2 Then
                    Rep(Xx).IdxName(Zz) = Space(20)
                End If

                For Yy = 0 To 9
                    ' FldName has only two columns, while FldLekt has ten.
                    If Yy <= 1 Then
                        Rep(Xx).FldName(Zz, Yy) = Space(20)
                    End If
                    Rep(Xx).FldLekt(Zz, Yy) = Space(10)
                Next

                If Zz <= 12 Then
                    Rep(Xx).FileFldName(Zz, 0) = Space(10)
                    Rep(Xx).FileFldName(Zz, 1) = Space(10)
                End If

                If Zz <= 12 Then
                    Rep(Xx).FilePrefix(Zz) = Space(2)
                End If
            Next
        Next

        For Xx = 0 To 14
            Rep(Xx).TblPrefix = New String(" "c, 2)
            Rep(Xx).TblName(0) = New String(" "c, 20)
            Rep(Xx).TblName(1) = New String(" "c, 20)

            For Zz = 0 To 49
                Rep(Xx).FldName(Zz, 0) = New String(" "c, 20)
                Rep(Xx).FldName(Zz, 1) = New String(" "c, 20)
                Rep(Xx).FldNo(Zz) = 0
                Rep(Xx).FldType(Zz) = 0
                Rep(Xx).FldDec(Zz) = 0
                Rep(Xx).FldRep(Zz) = 0
                Rep(Xx).FldRepType(Zz) = 0
                Rep(Xx).FldRepLen(Zz) = 0
                Rep(Xx).FldDateType(Zz) = 0
                Rep(Xx).FldLen(Zz) = 0
                Rep(Xx).FldLekt(Zz, 0) = ""
                Rep(Xx).FldLekt(Zz, 1) = ""
                Rep(Xx).FldLekt(Zz, 2) = ""
                Rep(Xx).FldLekt(Zz, 3) = ""
                Rep(Xx).FldLekt(Zz, 4) = ""
                Rep(Xx).FldLekt(Zz, 5) = ""
                Rep(Xx).FldLekt(Zz, 6) = ""
                Rep(Xx).FldLekt(Zz, 7) = ""
                Rep(Xx).FldLekt(Zz, 8) = ""
                Rep(Xx).FldLekt(Zz, 9) = ""
                If Zz <= 2 Then
                    Rep(Xx).IdxName(Zz) = New String(" "c, 20)
                    Rep(Xx).IdxFld(Zz, 0) = 0
                    Rep(Xx).IdxFld(Zz, 1) = 0
                    Rep(Xx).IdxFld(Zz, 2) = 0
                    Rep(Xx).IdxFld(Zz, 3) = 0
                    Rep(Xx).IdxFld(Zz, 4) = 0
                End If

                If Zz <= 12 Then
                    Rep(Xx).FileNo(Zz) = 0
                    Rep(Xx).FileFldNo(Zz, 0) = 0
                    Rep(Xx).FileFldNo(Zz, 1) = 0
                    Rep(Xx).FileFldName(Zz, 0) = New String(" "c, 10)
                    Rep(Xx).FileFldName(Zz, 1) = New String(" "c, 10)
                    Rep(Xx).FileGetLast(Zz) = 0
                    Rep(Xx).FilePrefix(Zz) = New String(" "c, 2)
                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Recreates and zeroes a GlRec before a parse, so no field or parenthesis entry survives from
    ''' an earlier text.
    ''' </summary>
    Private Sub InitGlRec(ByRef Rec As GlRec)
        Dim Xx, Zz As Byte
        Rec.Initialize()

        For Xx = 0 To 19
            Rec.FlNo(Xx) = 0
            Rec.FldNo(Xx) = 0

            ' Pno, Pstart and Pend have only two rows, so they are cleared inside the first two
            ' passes of the 20-entry loop.
            If Xx <= 1 Then
                Rec.Pno(Xx) = 0

                For Zz = 0 To 1
                    Rec.Pstart(Xx, Zz) = 0
                    Rec.Pend(Xx, Zz) = 0
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Loads layout record RepFl (1-based) from Report.Bt, found in the executable's folder, into
    ''' Rep(0), and its linked records into Rep(1) to Rep(13). It then returns two |-joined lists:
    ''' IdxEpil with the three index names of Rep(0), and FldEpil with every named field as NN-name,
    ''' where NN is the slot number plus 1. RepFl 0 leaves every slot blank and both lists empty.
    ''' </summary>
    Public Sub LoadRep(ByVal RepFl As Byte, ByRef FldEpil As String, ByRef IdxEpil As String)

        Dim I As Integer
        Dim Z As Byte
        Dim J As Byte

        ' Any failure shows the error text in a message box and resumes at the following
        ' statement, so loading continues past a failed step instead of stopping.
        On Error GoTo err_

        FldEpil = ""
        IdxEpil = ""

        ' Slots are cleared before reading, so a linked entry of 0 leaves its slot blank rather
        ' than holding data from a previous report.
        InitRep()

        If RepFl = 0 Then
            Return
        End If

        ' File number 1 is fixed here. The file is opened for shared, read-only access and is
        ' closed again before the lists are built.
        FileOpen(1, My.Application.Info.DirectoryPath & "\Report.Bt", OpenMode.Binary, OpenAccess.Read, OpenShare.Shared, _
                 -1)

        ' Records have a fixed size, Len of the structure, and FileGet positions are 1-based byte
        ' offsets. Record n therefore starts at 1 + size * (n - 1); with a size of L, record 3
        ' starts at byte 1 + 2L.
        I = 1 + Len(Rep(0)) * (RepFl - 1)
        FileGet(1, Rep(0), I)
        ' Linked entry Z of the main record goes to slot Z + 1, and its record number is located
        ' with the same size formula.
        For Z = 0 To 12
            If Rep(0).FileNo(Z) <> 0 Then

                I = 1 + Len(Rep(Z + 1)) * (Rep(0).FileNo(Z) - 1)
                FileGet(1, Rep(Z + 1), I)
            End If
        Next
        FileClose(1)

        ' The names keep their stored padding; only | separates them.
        IdxEpil = Rep(0).IdxName(0) & "|" & Rep(0).IdxName(1) & "|" & Rep(0).IdxName(2)

        ' Slot 14 is not read from the file. It gets one numeric field with 2 decimals and length
        ' 10 under a fixed caption, so FindFld can find it and it is listed last in FldEpil.
        Rep(14).FldName(0, 0) = "Υπολογιστικό"
        Rep(14).FldType(0) = 1
        Rep(14).FldDec(0) = 2
        Rep(14).FldLen(0) = 10


        ' Each slot's fields are listed in index order up to the first blank name, so a gap in a
        ' layout hides every field after it.
        For Z = 0 To 14
            For J = 0 To 49
                If Trim(Rep(Z).FldName(J, 0)) <> "" Then
                    ' The slot number is printed 1-based and padded to two digits: slot 0 gives
                    ' 01-, slot 8 gives 09- and slot 9 gives 10-.
                    FldEpil = FldEpil & IIf(Z <= 8, "0", "") & CType(Z + 1, _
                                                                     String) & "-" & Rep(Z).FldName(J, 0) & "|"
                Else
                    Exit For
                End If
            Next
        Next


        ' Ends the normal path so execution does not fall into the error handler.
        Exit Sub

err_:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next

    End Sub
    ''' <summary>
    ''' Reads the lines of report Rcode from RepDet in Rline order into Rec, one row per slot
    ''' starting at 0. Rec is recreated first, so slots beyond the rows read keep 0 and Nothing. At
    ''' most 30 rows are taken.
    ''' </summary>
    Public Sub LoadRepDet(ByVal Rcode As String, ByRef Rec As GlRepDet)
        Dim Rs As New Recordset
        Dim Xx As Byte

        Rec.Initialize()

        ' Single quotes in the code are doubled so it stays one SQL string literal. The keyset
        ' cursor reports RecordCount, which decides whether the loop runs at all.
        Rs.Open("Select * From RepDet Where Rcode='" & Replace(Trim(Rcode), "'", "''") & "' Order By Rcode,Rline", _
                MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()

            Do

                ' Xx is the 1-based count of rows read, so row n lands in slot n - 1. Columns are
                ' read by ordinal from 2 to 11, in the order SaveRepDet lists them after Rcode and
                ' Rline.
                Xx = Xx + 1
                Rec.RfileNo(Xx - 1) = Rs.Fields(2).Value
                Rec.RfldNo(Xx - 1) = Rs.Fields(3).Value
                Rec.RfldTit(Xx - 1) = Trim(Rs.Fields(4).Value)
                Rec.RfldLen(Xx - 1) = Rs.Fields(5).Value
                Rec.RfldDec(Xx - 1) = Rs.Fields(6).Value
                Rec.RfldRep(Xx - 1) = Rs.Fields(7).Value
                Rec.RfldTot(Xx - 1) = Rs.Fields(8).Value
                Rec.RfldFilt(Xx - 1) = Trim(Rs.Fields(9).Value)
                Rec.RfldPars(Xx - 1) = Trim(Rs.Fields(10).Value)
                Rec.RfldAttr(Xx - 1) = Rs.Fields(11).Value
                Rs.MoveNext()
                ' After the 30th row Xx is 30 and the loop stops even if more rows remain,
                ' matching the 30 slots of GlRepDet.
                If Xx > 29 Then
                    Exit Do
                End If


            Loop Until Rs.EOF
        End If
        Rs.Close()
        Rs = Nothing

    End Sub
    ''' <summary>
    ''' Replaces every stored line of report Rcode with the non-empty slots of Rec. All rows for the
    ''' code are deleted, then each slot with a nonzero RfileNo is inserted in slot order. Rline is
    ''' renumbered from 1, so gaps close up: filled slots 0 and 3 become Rline 1 and 2.
    ''' </summary>
    Public Sub SaveRepDet(ByVal Rcode As String, ByRef Rec As GlRepDet)
        Dim Xx As Byte
        Dim Ip As Byte

        Ip = 0

        ' Rcode is used untrimmed here, with single quotes doubled, as in the inserts below.
        MisCon.Execute("Delete From RepDet Where Rcode='" & Replace(Rcode, "'", "''") & "'")

        For Xx = 0 To 29
            If Rec.RfileNo(Xx) <> 0 Then
                ' Ip counts only the lines actually inserted, which gives the consecutive Rline
                ' values.
                Ip = Ip + 1
                MisCon.Execute("Insert Into RepDet " & _
                               "(Rcode,Rline,RfileNo,RfldNo,RfldTit,RfldLen,RfldDec,RflRep,RflTot,RfldFilt,RfldPars,RflAttr) " & _
                               "Values " & _
                               "('" & Replace(Rcode, "'", "''") & "'," & _
                               Ip & "," & _
                               CType(Rec.RfileNo(Xx), String) & "," & _
                               CType(Rec.RfldNo(Xx), String) & "," & _
                               "'" & Replace(Rec.RfldTit(Xx), "'", "''") & "'," & _
                               CType(Rec.RfldLen(Xx), String) & "," & _
                               CType(Rec.RfldDec(Xx), String) & "," & _
                               CType(Rec.RfldRep(Xx), String) & "," & _
                               CType(Rec.RfldTot(Xx), String) & "," & _
                               "'" & Replace(Rec.RfldFilt(Xx), "'", "''") & "'," & _
                               "'" & Replace(Rec.RfldPars(Xx), "'", "''") & "'," & _
                               CType(Rec.RfldAttr(Xx), String) & ")")
            End If
        Next

    End Sub
    ''' <summary>
    ''' Finds a field by name in the loaded layouts, comparing trimmed names. It searches slots 0 to
    ''' 14 and, within each slot, fields 0 to 49, and the first match wins. On success FileNo is the
    ''' slot and FldNo the field index; otherwise both are set to 255, which CheckPars and CheckFilt
    ''' test for.
    ''' </summary>
    Public Sub FindFld(ByVal FldName As String, ByRef FileNo As Byte, ByRef FldNo As _
     Byte)
        Dim Xx, Zz As Byte
        Dim Ff As Boolean

        Ff = False
        For Xx = 0 To 14
            For Zz = 0 To 49
                ' An entry that is exactly empty ends the search of that slot.
                If Rep(Xx).FldName(Zz, 0) = "" Then
                    Exit For
                End If
                If Trim(Rep(Xx).FldName(Zz, 0)) = Trim(FldName) Then
                    FileNo = Xx
                    FldNo = Zz
                    Ff = True
                    Exit For
                End If
            Next
            If Ff Then
                Exit For
            End If
        Next
        If Ff = False Then
            FileNo = 255
            FldNo = 255
        End If
    End Sub
    Public Function CheckPars(ByRef Pars As String, ByRef Rec As GlRec) As Boolean
        Dim FldOcc_ As Byte
        Dim Z As Byte
        Dim S As String
        Dim OpenPar, ClosePar As Byte
        Dim ErrNo As Byte
        Dim Occ As Byte
        Dim OcNo As Byte
        Dim LPars As Short

        InitGlRec(Rec)

        ErrNo = 0
        OpenPar = 0
        ClosePar = 0
        Z = 0

        ' Compacting first means every later position, including Pstart and Pend, refers to the
        ' compacted text that the caller also keeps.
        FixTyp(Pars)

        LPars = 1

        Do

            ' A field reference: collect the name, look it up, then handle any occurrence suffix.
            ' LPars ends on the character after the reference, and the checks below validate it
            ' like any other character.
            If Mid(Pars, LPars, 1) = Flds Then
                Occ = 0
                S = ""
                ' Occ counts name characters here. The loop stops after MaxFld of them, or at an
                ' operator, ), . or the end of text, where Mid returns an empty string.
                Do
                    LPars = LPars + 1
                    Occ = Occ + 1
                    If Occ > MaxFld Then
                        Exit Do
                    End If

                    If Mid(Pars, LPars, 1) = Pluss Or Mid(Pars, LPars, 1) = Minus Or Mid(Pars, LPars, 1) = Mults Or Mid(Pars, LPars, 1) = Divis _
                     Or Mid(Pars, LPars, 1) = Percs Or Mid(Pars, LPars, 1) = Rights Or Mid(Pars, LPars, 1) = FldOcc _
                     Or Mid(Pars, LPars, 1) = "" Then
                        Exit Do
                    End If

                    ' A second @ or a ( inside a name has no operator before it, which is error 1.
                    If Mid(Pars, LPars, 1) = Flds Or Mid(Pars, LPars, 1) = Lefts Then
                        ErrNo = 1
                        Exit Do
                    End If
                    S = S + Mid(Pars, LPars, 1)

                    Continue Do

                Loop

                If ErrNo <> 0 Then
                    Exit Do
                End If

                ' An @ followed directly by a terminator is error 2.
                If S = "" Then
                    ErrNo = 2
                    Exit Do
                End If

                ' ErrNo is preset to 3 and is cleared only when the name exists and the field is
                ' numeric, so text fields are rejected as unknown names.
                ErrNo = 3
                FindFld(S, OcNo, FldOcc_)
                If OcNo <> 255 And FldOcc_ <> 255 Then
                    If Rep(OcNo).FldType(FldOcc_) = 1 Then
                        ErrNo = 0
                        Z = Z + 1
                        ' Z counts accepted fields. The 21st gives error 12 before anything is
                        ' written past the 20-entry arrays.
                        If Z > MaxFld Then
                            ErrNo = 12
                            Exit Do
                        End If
                        ' Entries are written in order of appearance. CalcType_EvalPars relies on
                        ' this to find a field again, by counting @ signs up to the field's
                        ' position.
                        Rec.FlNo(Z - 1) = OcNo
                        Rec.FldNo(Z - 1) = FldOcc_
                    End If
                End If
                If ErrNo <> 0 Then
                    Exit Do
                End If

                ' The occurrence needs one digit (otherwise error 4) and may have a second. So .3
                ' and .12 are accepted, while .123 fails on its third digit with error 1.
                If Mid(Pars, LPars, 1) = FldOcc Then
                    Occ = 0
                    LPars = LPars + 1
                    If Mid(Pars, LPars, 1) >= "0" And Mid(Pars, LPars, 1) _
                      <= "9" Then
                        Occ = Occ * 10 + Val(Mid(Pars, LPars, 1))
                        LPars = LPars + 1
                    Else
                        ErrNo = 4
                        Exit Do
                    End If
                    If Mid(Pars, LPars, 1) >= "0" And Mid(Pars, LPars, 1) _
                      <= "9" Then
                        Occ = Occ * 10 + Val(Mid(Pars, LPars, 1))
                        LPars = LPars + 1
                    End If

                    If Mid(Pars, LPars, 1) = Flds Or Mid(Pars, LPars, 1) _
                = Lefts Or (Mid(Pars, LPars, 1) >= "0" And Mid(Pars, _
                LPars, 1) <= "9") Then
                        ErrNo = 1
                        Exit Do
                    End If
                    ' Occurrence 0 is let through, and any other value must not exceed the field's
                    ' FldRep. For a field with FldRep 5, .6 gives error 5.
                    If Occ > Rep(OcNo).FldRep(FldOcc_) And Occ <> 0 Then
                        ErrNo = 5
                        Exit Do
                    End If
                End If

            End If

            ' Every character the branch above did not consume must be an operator, a parenthesis,
            ' a digit or the end of text. Anything else, such as a letter outside a name, is error
            ' 6.
            If Not (Mid(Pars, LPars, 1) = Pluss Or Mid(Pars, LPars, 1) = Minus Or _
              Mid(Pars, LPars, 1) = Mults Or Mid(Pars, LPars, 1) = Divis Or _
              Mid(Pars, LPars, 1) = Percs Or Mid(Pars, LPars, 1) = Lefts Or _
              Mid(Pars, LPars, 1) = Rights Or Mid(Pars, LPars, 1) = "" Or (Mid(Pars, _
              LPars, 1) >= "0" And Mid(Pars, LPars, 1) <= "9")) Then
                ErrNo = 6
                Exit Do
            End If
            ' An operator or ( must be followed by a field, another ( or a digit, so 2+*3 and 2+)
            ' are both error 7.
            If Mid(Pars, LPars, 1) = Pluss Or Mid(Pars, LPars, 1) = Minus Or _
              Mid(Pars, LPars, 1) = Mults Or Mid(Pars, LPars, 1) = Divis Or _
              Mid(Pars, LPars, 1) = Percs Or Mid(Pars, LPars, 1) = Lefts Then
                If Mid(Pars, LPars + 1, 1) <> Flds And Mid(Pars, _
                  LPars + 1, 1) <> Lefts And (Mid(Pars, LPars + 1, _
                  1) < "0" Or Mid(Pars, LPars + 1, 1) > "9") Then
                    ErrNo = 7
                    Exit Do
                End If
            End If
            ' A ) may be followed only by an operator, another ) or the end.
            If Mid(Pars, LPars, 1) = Rights Then
                If Mid(Pars, LPars + 1, 1) <> Minus And Mid(Pars, _
                  LPars + 1, 1) <> Mults And Mid(Pars, LPars + 1, _
                  1) <> Divis And Mid(Pars, LPars + 1, 1) <> Percs _
                  And Mid(Pars, LPars + 1, 1) <> Pluss And Mid(Pars, _
                  LPars + 1, 1) <> Rights And Mid(Pars, LPars + 1, _
                  1) <> "" Then
                    ErrNo = 7
                    Exit Do
                End If
            End If
            ' A digit may be followed only by a digit, an operator, ) or the end. A literal
            ' therefore cannot run into @ or (, and since . is refused after a digit, literals are
            ' whole numbers.
            If Mid(Pars, LPars, 1) >= "0" And Mid(Pars, LPars, 1) <= _
              "9" And ((Mid(Pars, LPars + 1, 1) < "0" Or Mid(Pars, LPars + 1, 1) > "9") And _
              Mid(Pars, LPars + 1, 1) <> Pluss And Mid(Pars, LPars + 1, _
              1) <> Minus And Mid(Pars, LPars + 1, 1) <> Divis And Mid(Pars, _
              LPars + 1, 1) <> Mults And Mid(Pars, LPars + 1, 1) <> Rights And _
              Mid(Pars, LPars + 1, 1) <> Percs And Mid(Pars, LPars + 1, 1) <> "") Then
                ErrNo = 7
                Exit Do
            End If
            If Mid(Pars, LPars, 1) = Lefts Then
                OpenPar = OpenPar + 1
            End If
            If Mid(Pars, LPars, 1) = Rights Then
                ClosePar = ClosePar + 1
            End If
            LPars = LPars + 1
        Loop Until LPars > Len(Pars)

        ' This compares counts only; nesting order is checked in the second pass below.
        If ErrNo = 0 And OpenPar <> ClosePar Then
            ErrNo = 8
        End If

        ' A formula may not begin with an operator, ) or ., so a leading minus sign is rejected
        ' too.
        If ErrNo = 0 And (Mid(Pars, 1, 1) = Pluss Or Mid(Pars, 1, _
          1) = Minus Or Mid(Pars, 1, 1) = Mults Or Mid(Pars, 1, _
          1) = Divis Or Mid(Pars, 1, 1) = Percs Or Mid(Pars, 1, 1) = Rights Or _
          Mid(Pars, 1, 1) = FldOcc) Then
            ErrNo = 9
        End If

        ' The second pass runs only on otherwise valid text, and OpenPar now tracks the current
        ' depth. Each ( opens the next group at its level, and each ) closes the latest group at
        ' the level it leaves. For (@A+2)*(3) this gives Pstart(0,0)=1, Pend(0,0)=6, Pstart(0,1)=8
        ' and Pend(0,1)=10.
        If ErrNo = 0 Then
            OpenPar = 0

            For LPars = 1 To Len(Pars)
                If Mid(Pars, LPars, 1) = Lefts Then
                    OpenPar = OpenPar + 1
                    ' A third nested ( is error 10 and a third group at the same level is error
                    ' 11. Both stop before Pstart would be written out of range.
                    If OpenPar > 2 Then
                        ErrNo = 10
                        Exit For
                    End If
                    Rec.Pno(OpenPar - 1) = Rec.Pno(OpenPar - 1) + 1
                    If Rec.Pno(OpenPar - 1) > 2 Then
                        ErrNo = 11
                        Exit For
                    End If
                    Rec.Pstart(OpenPar - 1, Rec.Pno(OpenPar - _
                                                    1) - 1) = LPars
                End If

                If Mid(Pars, LPars, 1) = Rights Then
                    ' A ) met at depth 0 has no group to close, which is error 8.
                    If OpenPar = 0 Then
                        ErrNo = 8
                        Exit For
                    End If
                    Rec.Pend(OpenPar - 1, Rec.Pno(OpenPar - _
                                                  1) - 1) = LPars
                    OpenPar = OpenPar - 1
                End If
            Next
        End If

        ' LPars is the position where checking stopped, and messages 6 and 7 quote text from
        ' there.
        If ErrNo <> 0 Then
            ShowError_CheckPars(Pars, ErrNo, LPars)
        End If

        CheckPars = (ErrNo = 0)
    End Function
    ''' <summary>
    ''' Shows the message for a CheckPars error code in a critical message box. Codes 6 and 7 quote
    ''' text from position I: one character for 6, and the character with its follower for 7. A code
    ''' outside 1 to 12 shows an empty message.
    ''' </summary>
    Private Sub ShowError_CheckPars(ByRef Pars As String, ByVal ErrNo As Byte, ByVal I As Short)
        Dim S As String

        S = ""

        Select Case ErrNo
            Case 1
                S = "Χρήση χαρακτήρων < (@0..9 > μετά από πεδίο."
            Case 2
                S = "Μετά από < @ > δεν υπάρχει πεδίο."
            Case 3
                S = "Ανύπαρκτο όνομα πεδίου."
            Case 4
                S = "Μετά από < . > δεν υπάρχει επανάλυψη πεδίου."
            Case 5
                S = "Μεγαλύτερη επανάλυψη πεδίου."
            Case 6
                S = "Μη επιτρεπτός χαρακτήρας < " & Mid(Pars, I, 1) & " >."
            Case 7
                S = "Λάθος ακολουθεία < " & Mid(Pars, I, 2) & " > χαρακτήρων."
            Case 8
                S = "Διαφέρουν οι αριστερές-δεξιές παρενθέσεις."
            Case 9
                S = "Ο τύπος ξεκινά με < +-/*% >."
            Case 10
                S = "Υπέρβαση μέγιστου επιπέδου (2) παρενθέσεων."
            Case 11
                S = "Υπέρβαση μέγιστου αριθμού (2) παρενθέσεων / επίπεδο."
            Case 12
                S = "Υπέρβαση μέγιστου αριθμού (20) πεδίων."
        End Select
        MsgBox(S, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
    End Sub
    Public Function CheckFilt(ByRef Filt As String, ByRef Rec As GlRec) As Boolean
        Dim OpenPar, ClosePar As Byte
        Dim Xx, Z, TMask As Byte
        Dim LFilt As Short
        Dim Chars As Short
        Dim Fname As String
        Dim Occ As Byte
        Dim MaskFilt As String
        Dim ErrNo As Byte

        InitGlRec(Rec)

        ErrNo = 0
        OpenPar = 0
        ClosePar = 0
        TMask = 0
        MaskFilt = ""

        FixTyp(Filt)

        LFilt = 1

        Do

            ' A condition: its name, optional occurrence, operator and value are consumed here.
            ' Afterwards LFilt rests on the &, ^, ) or end that closed the value, which the shared
            ' checks below examine.
            If Mid(Filt, LFilt, 1) = Flds Then

                Occ = 0
                Fname = ""
                Do
                    LFilt = LFilt + 1
                    Occ = Occ + 1
                    If Occ > MaxFld Then
                        Exit Do
                    End If

                    ' The character that ends the name is kept in MaskFilt, and it later decides
                    ' whether * is allowed in the value.
                    If Mid(Filt, LFilt, 1) = Isot _
                    Or Mid(Filt, LFilt, 1) = Maxs Or Mid(Filt, LFilt, 1) = Mins _
                    Or Mid(Filt, LFilt, 1) = FldOcc Then

                        MaskFilt = Mid(Filt, LFilt, 1)
                        Exit Do

                    End If

                    ' A name may not contain @ ( & ^ ) ! or *; meeting one before an operator is
                    ' error 1. At the end of text Mid returns an empty string, which adds nothing
                    ' to the name until the character limit ends the loop.
                    If Mid(Filt, LFilt, 1) = Flds Or Mid(Filt, LFilt, 1) = Lefts _
                    Or Mid(Filt, LFilt, 1) = Ands Or Mid(Filt, LFilt, 1) = Ors Or Mid(Filt, LFilt, 1) = Rights _
                    Or Mid(Filt, LFilt, 1) = Exact Or Mid(Filt, LFilt, 1) = Mask Then
                        ErrNo = 1
                        Exit Do
                    End If

                    Fname = Fname + Mid(Filt, LFilt, 1)
                    Continue Do

                Loop

                If ErrNo <> 0 Then
                    Exit Do
                End If

                If Fname = "" Then
                    ErrNo = 2
                    Exit Do
                End If

                ' ErrNo is preset to 3 and is cleared only when FindFld finds the name. The 21st
                ' accepted field is error 16.
                ErrNo = 3
                FindFld(Fname, Xx, Z)
                If Xx <> 255 And Z <> 255 Then

                    ErrNo = 0
                    TMask = TMask + 1
                    If TMask > MaxFld Then
                        ErrNo = 16
                        Exit Do
                    End If
                    Rec.FlNo(TMask - 1) = Xx
                    Rec.FldNo(TMask - 1) = Z

                End If
                If ErrNo <> 0 Then
                    Exit Do
                End If

                ' A name that runs to the end of text has no operator, which is error 1.
                If Mid(Filt, LFilt, 1) = "" Then
                    ErrNo = 1
                    Exit Do
                End If

                ' Occurrence digits follow the same rules as in CheckPars: error 4 for no digit
                ' and error 5 for more than FldRep. The character after them must be an operator,
                ' otherwise error 1, and it replaces MaskFilt.
                If Mid(Filt, LFilt, 1) = FldOcc Then
                    Occ = 0
                    LFilt = LFilt + 1

                    If Mid(Filt, LFilt, 1) >= "0" And Mid(Filt, LFilt, 1) _
                      <= "9" Then
                        Occ = Occ * 10 + Val(Mid(Filt, LFilt, 1))
                        LFilt = LFilt + 1
                    Else
                        ErrNo = 4
                        Exit Do
                    End If
                    If Mid(Filt, LFilt, 1) >= "0" And Mid(Filt, LFilt, 1) _
                      <= "9" Then
                        Occ = Occ * 10 + Val(Mid(Filt, LFilt, 1))
                        LFilt = LFilt + 1
                    End If
                    If Occ > Rep(Xx).FldRep(Z) And Occ <> 0 Then
                        ErrNo = 5
                        Exit Do
                    End If

                    If Mid(Filt, LFilt, 1) = Flds Or Mid(Filt, _
                            LFilt, 1) = Lefts Or Mid(Filt, LFilt, _
                            1) = Ands Or Mid(Filt, LFilt, 1) = Ors Or _
                            Mid(Filt, LFilt, 1) = Rights Or Mid(Filt, _
                            LFilt, 1) = "" Or Mid(Filt, LFilt, _
                            1) = Mask Or _
                            (Mid(Filt, LFilt, 1) >= "0" And Mid(Filt, LFilt, 1) <= "9") Then

                        ErrNo = 1
                        Exit Do
                    End If
                    MaskFilt = Mid(Filt, LFilt, 1)
                End If

                ' An = must be followed by a value character. A second operator, @, (, &, ^, !, .,
                ' ) or the end is error 7, and LFilt is stepped back so the message quotes the =
                ' and its follower.
                If Mid(Filt, LFilt, 1) = Isot Then

                    LFilt = LFilt + 1
                    If Mid(Filt, LFilt, 1) = Flds Or Mid(Filt, LFilt, 1) = Lefts _
                        Or Mid(Filt, LFilt, 1) = Isot Or Mid(Filt, LFilt, 1) = Maxs Or Mid(Filt, LFilt, 1) = Mins _
                        Or Mid(Filt, LFilt, 1) = Ands Or Mid(Filt, LFilt, 1) = Ors _
                        Or Mid(Filt, LFilt, 1) = Exact Or Mid(Filt, LFilt, 1) = "" _
                        Or Mid(Filt, LFilt, 1) = FldOcc _
                        Or Mid(Filt, LFilt, 1) = Rights Then

                        LFilt = LFilt - 1
                        ErrNo = 7
                        Exit Do
                    End If
                End If


                ' A < or > may be followed by = or >, giving <=, >= and <>; >> and other pairs are
                ' error 7. And binds before Or here, so the > test applies only when the previous
                ' character is not <. The second operator character is skipped before the value is
                ' scanned.
                If Mid(Filt, LFilt, 1) = Mins Or Mid(Filt, LFilt, 1) = Maxs Then
                    LFilt = LFilt + 1
                    If Mid(Filt, LFilt, 1) = Flds Or Mid(Filt, LFilt, 1) = _
                        Lefts Or Mid(Filt, LFilt, 1) = Maxs And Mid(Filt, _
                        LFilt - 1, 1) <> Mins Or Mid(Filt, LFilt, 1) = _
                        Mins Or Mid(Filt, LFilt, 1) = Ands Or Mid(Filt, _
                        LFilt, 1) = Ors Or Mid(Filt, LFilt, 1) = Exact Or _
                        Mid(Filt, LFilt, 1) = FldOcc Or Mid(Filt, LFilt, 1) = _
                        Rights Then
                        LFilt = LFilt - 1
                        ErrNo = 7
                        Exit Do
                    End If
                    If Mid(Filt, LFilt, 1) = Isot Or Mid(Filt, LFilt, 1) _
                      = Maxs Then
                        LFilt = LFilt + 1
                    End If
                End If


                ' Value scan: Chars counts value characters against the field's limit. The scan
                ' ends, without advancing, on &, ^, ) or the end.
                Chars = 0
                Do
                    If Mid(Filt, LFilt, 1) = Ands Or Mid(Filt, LFilt, 1) = Ors Or Mid(Filt, LFilt, 1) = Rights Or Mid(Filt, LFilt, 1) = "" Then
                        Exit Do
                    End If
                    ' A field, a (, a comparison sign or a . inside a value is error 7.
                    If Mid(Filt, LFilt, 1) = Flds Or Mid(Filt, LFilt, 1) = Lefts _
                      Or Mid(Filt, LFilt, 1) = Isot Or Mid(Filt, LFilt, 1) = Maxs Or Mid(Filt, LFilt, 1) = Mins _
                      Or Mid(Filt, LFilt, 1) = FldOcc Then
                        LFilt = LFilt - 1
                        ErrNo = 7
                        Exit Do
                    End If
                    ' MaskFilt holds the first operator character, so * is allowed only under a
                    ' plain =. For example, @A>=A* fails with error 13 because MaskFilt is >.
                    If Mid(Filt, LFilt, 1) = Mask And MaskFilt <> Isot Then
                        ErrNo = 13
                        Exit Do
                    End If
                    ' A ! must be the last character of the value (otherwise error 7), and it is
                    ' refused for numeric fields with error 15. It also resets the character
                    ' count.
                    If Mid(Filt, LFilt, 1) = Exact Then
                        If Mid(Filt, LFilt + 1, 1) <> Ands And Mid(Filt, LFilt + 1, 1) <> Ors And Mid(Filt, LFilt + 1, 1) <> "" And Mid(Filt, LFilt + 1, 1) <> Rights Then
                            ErrNo = 7
                            Exit Do
                        End If
                        Chars = 0
                        If Rep(Xx).FldType(Z) = 1 Then
                            ErrNo = 15
                            Exit Do
                        End If
                    End If
                    If Mid(Filt, LFilt, 1) <> Ands And Mid(Filt, LFilt, _
                      1) <> Ors And Mid(Filt, LFilt, 1) <> Isot And Mid(Filt, _
                      LFilt, 1) <> Maxs And Mid(Filt, LFilt, 1) <> Mins And _
                      Mid(Filt, LFilt, 1) <> Exact And Mid(Filt, LFilt, _
                      1) <> Flds And Mid(Filt, LFilt, 1) <> FldOcc And Mid(Filt, LFilt, _
                      1) <> Lefts And Mid(Filt, LFilt, 1) <> Rights Then
                        Chars = Chars + 1
                        ' Numeric values allow at most 14 digits and text values at most the
                        ' field's FldLen characters; more is error 12. And binds before Or, so
                        ' each limit applies only to its own field type.
                        If Chars > 14 And Rep(Xx).FldType(Z) = 1 Or _
                          Chars > Rep(Xx).FldLen(Z) And Rep(Xx).FldType(Z) = 0 Then
                            ErrNo = 12
                            Exit Do
                        End If
                        ' Numeric values must be digits only (otherwise error 14), so no sign or
                        ' decimal point is accepted.
                        If (Mid(Filt, LFilt, 1) < "0" Or Mid(Filt, _
                      LFilt, 1) > "9") And Rep(Xx).FldType(Z) = 1 Then
                            ErrNo = 14
                            Exit Do
                        End If
                    End If
                    LFilt = LFilt + 1
                Loop Until LFilt > Len(Filt)
            End If

            If ErrNo <> 0 Then
                Exit Do
            End If

            ' Outside a condition only &, ^, (, ) or the end may appear; anything else is error 6.
            If Mid(Filt, LFilt, 1) <> Ands And Mid(Filt, LFilt, 1) _
              <> Ors And Mid(Filt, LFilt, 1) <> Lefts And Mid(Filt, LFilt, _
              1) <> "" And Mid(Filt, LFilt, 1) <> Rights Then
                ErrNo = 6
                Exit Do
            End If
            ' &, ^ and ( must be followed by ( or @, so every condition starts with a field.
            If (Mid(Filt, LFilt, 1) = Ands Or Mid(Filt, LFilt, _
              1) = Ors Or Mid(Filt, LFilt, 1) = Lefts) And Mid(Filt, LFilt + 1, 1) <> Lefts _
              And Mid(Filt, LFilt + 1, 1) <> Flds Then
                ErrNo = 7
                Exit Do
            End If
            ' A ) may be followed only by &, ^, another ) or the end.
            If Mid(Filt, LFilt, 1) = Rights And Mid(Filt, LFilt + _
               1, 1) <> Ands And Mid(Filt, LFilt + 1, 1) <> Ors And Mid(Filt, LFilt + _
               1, 1) <> Rights And Mid(Filt, LFilt + 1, 1) <> "" Then
                ErrNo = 7
                Exit Do
            End If
            If Mid(Filt, LFilt, 1) = Lefts Then
                OpenPar = OpenPar + 1
            End If
            If Mid(Filt, LFilt, 1) = Rights Then
                ClosePar = ClosePar + 1
            End If

            LFilt = LFilt + 1
        Loop Until LFilt > Len(Filt)

        If ErrNo = 0 And OpenPar <> ClosePar Then
            ErrNo = 8
        End If

        ' A filter may not start with a joiner, a comparison sign, ., ! or ).
        If ErrNo = 0 And (Mid(Filt, 1, 1) = Ands Or _
          Mid(Filt, 1, 1) = Ors Or Mid(Filt, 1, 1) = Isot Or Mid(Filt, 1, 1) = Maxs Or Mid(Filt, 1, 1) = Mins _
          Or Mid(Filt, 1, 1) = FldOcc Or Mid(Filt, 1, 1) = Exact _
          Or Mid(Filt, LFilt, 1) = Mask Or Mid(Filt, 1, 1) = Rights) Then
            ErrNo = 9
        End If

        ' This is the same second pass as in CheckPars. It records Pstart and Pend per level and
        ' group, and raises errors 10, 11 and 8.
        If ErrNo = 0 Then
            OpenPar = 0

            For LFilt = 1 To Len(Filt)

                If Mid(Filt, LFilt, 1) = Lefts Then
                    OpenPar = OpenPar + 1
                    If OpenPar > 2 Then
                        ErrNo = 10
                        Exit For
                    End If
                    Rec.Pno(OpenPar - 1) = Rec.Pno(OpenPar - 1) + 1
                    If Rec.Pno(OpenPar - 1) > 2 Then
                        ErrNo = 11
                        Exit For
                    End If
                    Rec.Pstart(OpenPar - 1, Rec.Pno(OpenPar - 1) - 1) = LFilt
                End If

                If Mid(Filt, LFilt, 1) = Rights Then
                    If OpenPar = 0 Then
                        ErrNo = 8
                        Exit For
                    End If
                    Rec.Pend(OpenPar - 1, Rec.Pno(OpenPar - 1) - 1) = LFilt
                    OpenPar = OpenPar - 1
                End If

            Next
        End If
        ' LFilt is the position where checking stopped, and messages 6 and 7 quote text from
        ' there.
        If ErrNo <> 0 Then
            ShowError_CheckFilt(Filt, ErrNo, LFilt)
        End If

        CheckFilt = (ErrNo = 0)

    End Function
    ''' <summary>
    ''' Shows the message for a CheckFilt error code from 1 to 16 in a critical message box. Codes 6
    ''' and 7 quote one or two characters from position I, and any other code shows an empty
    ''' message.
    ''' </summary>
    Private Sub ShowError_CheckFilt(ByRef Filt As String, ByVal ErrNo As Byte, ByVal I As Short)
        Dim S As String

        S = ""

        Select Case ErrNo
            Case 1
                S = "Χρήση χαρακτήρων < &^!*@#() 0..9 > μετά από πεδίο."
            Case 2
                S = "Μετά από < @ > δεν υπάρχει πεδίο."
            Case 3
                S = "Ανύπαρκτο όνομα πεδίου."
            Case 4
                S = "Μετά από < . > δεν υπάρχει επανάλυψη πεδίου."
            Case 5
                S = "Μεγαλύτερη επανάλυψη πεδίου."
            Case 6
                S = "Μη επιτρεπτός χαρακτήρας < " & Mid(Filt, I, 1) & " >."
            Case 7
                S = "Λάθος ακολουθία χαρακτήρων < " & Mid(Filt, I, 2) & " >."
            Case 8
                S = "Διαφέρουν οι αριστερές και δεξιές παρενθέσεις."
            Case 9
                S = "Το φίλτρο ξεκινάει με <&^=><.!* >."
            Case 10
                S = "Υπερβαση μέγιστου επιπέδου (2) παρενθέσεων."
            Case 11
                S = "Υπέρβαση μέγιστου αριθμου παρενθέσεων(2) / επίπεδο."
            Case 12
                S = "Υπέρβαση μήκους ορίων πεδίου."
            Case 13
                S = "Χρήση < * > σε πεδίο χωρίς τον τελεστή < = >."
            Case 14
                S = "Μη επιτρεπόμενοι < 0..9 > χαρακτήρες σε όρια αριθμτικού πεδίου."
            Case 15
                S = "Χρήση < ! > σε αριθμητικό πεδίο."
            Case 16
                S = "Υπέρβαση αριθμού πεδίων (20)."

        End Select
        MsgBox(S, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
    End Sub

    ''' <summary>
    ''' Computes formula Pcode for the current rows and returns it as a scaled integer, with Dec set
    ''' to the number of decimals in that scale. The formula text is the trimmed concatenation of
    ''' columns 3 to 7 of its RepPars row, validated into GlPars by CheckPars. Recordsets are passed
    ''' in Rep slot order, the first for slot 0. Empty or invalid text returns 0 with Dec 0.
    ''' </summary>
    Public Function EvalPars(ByVal Pcode As String, ByRef Dec As Byte, ByVal ParamArray RepRslt() As _
    Recordset) As Integer
        Dim Xx, Zz As Short
        Dim R1 As New Recordset
        Dim R2 As New Recordset
        Dim R3 As New Recordset
        Dim R4 As New Recordset
        Dim R5 As New Recordset
        Dim R6 As New Recordset
        Dim R7 As New Recordset
        Dim R8 As New Recordset
        Dim R9 As New Recordset
        Dim R10 As New Recordset
        Dim R11 As New Recordset
        Dim R12 As New Recordset
        Dim R13 As New Recordset
        Dim R14 As New Recordset
        ' RX holds one recordset per Rep slot from 0 to 13. Slots the caller does not supply keep
        ' the new, unopened Recordset objects assigned below.
        Dim RX(13) As Recordset
        Dim R As New Recordset
        Dim Ri As Object
        Dim P As String
        Dim FP As String
        Dim Par(1) As Short
        Dim ParRes As Single
        Dim ParFound(1, 1) As Single
        Dim Pres(MaxPrx - 1) As Single
        Dim PTel(MaxPrx - 1) As String


        For Xx = 0 To 1
            Pres(Xx) = 0
            PTel(Xx) = ""
        Next

        RX(0) = R1
        RX(1) = R2
        RX(2) = R3
        RX(3) = R4
        RX(4) = R5
        RX(5) = R6
        RX(6) = R7
        RX(7) = R8
        RX(8) = R9
        RX(9) = R10
        RX(10) = R11
        RX(11) = R12
        RX(12) = R13
        RX(13) = R14

        ParRes = 0
        Dec = 0

        For Xx = 0 To 1
            For Zz = 0 To 1
                ParFound(Xx, Zz) = 0
            Next
        Next
        Xx = 0

        ' The n-th recordset passed replaces RX(n - 1), so the argument order must follow the slot
        ' numbers the formula's fields use.
        For Each Ri In RepRslt

            RX(Xx) = Ri
            Xx = Xx + 1
        Next

        ' Only the first matching row is read; a missing row leaves P empty.
        R.Open("Select * From RepPars Where Pcode='" & Replace(Pcode, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If R.RecordCount > 0 Then
            P = Trim(R.Fields(3).Value) + Trim(R.Fields(4).Value) + Trim(R.Fields(5).Value) _
            + Trim(R.Fields(6).Value) + Trim(R.Fields(7).Value)
        End If
        R.Close()

        If P = "" Then
            GoTo er1
        End If

        ' CheckPars also strips spaces from P, so the Pstart and Pend positions in GlPars match
        ' the text evaluated below.
        If Not CheckPars(P, GlPars) Then
            GoTo er1
        End If

        'Εντοπισμός παρενθέσεων από έμσα προς τα έξω και πρώτυπων αντικαταστήσεων
        Par(0) = -1

        ' Par holds the level and group being evaluated. Level -1 stands for the whole formula,
        ' which is how CalcType_EvalPars tells top-level text from a group.
        Par(1) = -1
        If GlPars.Pno(0) <> 0 Then

            ' Groups are evaluated from the inner level 1 to the outer level 0, so an outer group
            ' can reuse each inner group's value from ParFound instead of evaluating its text
            ' again.
            Par(0) = 1

            Do
                Par(1) = 0

                ' Within a level, group 0 is evaluated before group 1, and a group without both
                ' positions ends the level.
                If GlPars.Pno(Par(0)) <> 0 Then
                    Do
                        If GlPars.Pstart(Par(0), Par(1)) <> 0 And GlPars.Pend( _
                        Par(0), Par(1)) <> 0 Then
                            ' The group text leaves out its parentheses and gets a trailing space,
                            ' which CalcType_EvalPars treats as the terminator that closes the
                            ' last term.
                            FP = Mid(P, GlPars.Pstart(Par(0), Par(1)) + 1, _
                              GlPars.Pend(Par(0), Par(1)) - _
                              GlPars.Pstart(Par(0), Par(1)) - 1) _
                              + " "
                            CalcType_EvalPars(Dec, RX, FP, P, Par, ParRes, _
                              ParFound, Pres, PTel)
                        Else
                            Exit Do
                        End If
                        Par(1) = Par(1) + 1
                    Loop Until Par(1) = 2
                End If

                ' The loop ends with Par(0) at -1, which marks the whole-formula call below.
                Par(0) = Par(0) - 1

            Loop Until Par(0) = -1
        End If

        'Εντοπισμός τύπου εντολών

        FP = P & " "
        ' The whole formula is evaluated last into ParRes, with group values taken from ParFound.
        CalcType_EvalPars(Dec, RX, FP, P, Par, ParRes, ParFound, _
          Pres, PTel)
        ' The result is scaled by 10 to the power Dec and rounded to a whole number, so ParRes
        ' 3.14159 with Dec 2 returns 314.
        EvalPars = Math.Round(ParRes * 10 ^ Dec, 0)
        R = Nothing

er1:
    End Function
    ''' <summary>
    ''' Evaluates one formula text Wtype, either the whole formula or one group, left to right, with
    ''' * / % binding tighter than + and -. Each additive term is built in ResNum(Ipa), and the sign
    ''' that follows it goes to ResTel(Ipa). The terms are then summed into Result, or into Res at
    ''' the group's level and ordinal when Wpar(0) is not -1. Ptype is the full formula, used to
    ''' number fields, and Dec is raised to the largest FldDec of any field read.
    ''' </summary>
    Private Sub CalcType_EvalPars(ByRef Dec As Byte, ByVal Rslt() As Recordset, ByVal Wtype As String,
        ByVal Ptype As String, ByVal Wpar() As Short, ByRef Result As Single,
        ByRef Res(,) As Single, ByRef ResNum() As Single,
        ByRef ResTel() As String)
        Dim X, Zz, Q As Short
        Dim A, J, FldNo, FldOcc_ As Short
        Dim Ipa As Byte
        Dim Vr As Single
        Dim Fcalc As String

        X = 1
        Ipa = 0
        Vr = 0
        Fcalc = ""

        Do
            Select Case Mid(Wtype, X, 1)
                ' A field: find its index in GlPars, skip the name, read any occurrence, then load
                ' the field's value into Vr.
                Case Flds
                    A = 0
                    FldOcc_ = -1
                    FldNo = 0

                    ' Inside a group, positions in Wtype are offset by the position of the group's
                    ' ( in the full text, because the group text starts one character after it.
                    If Wpar(0) <> -1 Then
                        FldNo = GlPars.Pstart(Wpar(0), Wpar(1))
                    End If

                    ' Counting @ signs in the full formula up to this position gives the field's
                    ' 1-based order. Minus 1, it indexes GlPars.FlNo and FldNo, which CheckPars
                    ' filled in the same order. In (@A+@B)*@C, the @ of @C is the third, so A is
                    ' 2.
                    For Zz = 1 To X + FldNo
                        If Mid(Ptype, Zz, 1) = Flds Then
                            A = A + 1
                        End If
                    Next

                    A = A - 1

                    ' Advances over the name and stops on the character before its terminator, so
                    ' the main loop's step lands on the terminator.
                    Do
                        X = X + 1
                        If Mid(Wtype, X, 1) = Pluss Or Mid(Wtype, X, _
                          1) = Minus Or Mid(Wtype, X, 1) = Mults Or Mid(Wtype, X, _
                          1) = Divis Or Mid(Wtype, X, 1) = Percs Or Mid(Wtype, X, _
                          1) = Rights Or Mid(Wtype, X, 1) = FldOcc Or Mid(Wtype, X, 1) = " " Then
                            X = X - 1
                            Exit Do
                        End If

                        If X > Len(Wtype) Then
                            Exit Do
                        End If

                    Loop Until False

                    ' X jumps to the first occurrence digit, and a second digit is taken too. The
                    ' number is made zero-based, so .1 gives 0 and .12 gives 11.
                    If Mid(Wtype, X + 1, 1) = FldOcc Then
                        X = X + 2
                        If Mid(Wtype, X, 1) >= "0" And Mid(Wtype, X, _
                          1) <= "9" Then
                            FldOcc_ = Val(Mid(Wtype, X, 1))
                        End If
                        If Mid(Wtype, X + 1, 1) >= "0" And Mid(Wtype, _
                          X + 1, 1) <= "9" Then
                            FldOcc_ = FldOcc_ * 10 + Val(Mid(Wtype, _
                                                         X + 1, 1))
                            X = X + 1
                        End If
                        FldOcc_ = FldOcc_ - 1
                    End If
                    Vr = 0

                    ' Only numeric fields yield a value. CheckPars refuses text fields, so
                    ' otherwise Vr stays 0.
                    If Rep(GlPars.FlNo(A)).FldType(GlPars.FldNo(A)) _
                              = 1 Then
                        If Rep(GlPars.FlNo(A)).FldRep(GlPars. _
                              FldNo(A)) = 0 Then
                            ' A single field is read from its own column in the recordset of its
                            ' slot.
                            Vr = Rslt(GlPars.FlNo(A)).Fields(Rep( _
                                GlPars.FlNo(A)).FldNo(GlPars.FldNo(A)) _
                                ).Value
                        Else
                            ' A repeated field with an occurrence reads the column that many
                            ' places after the first one.
                            If FldOcc_ <> -1 Then
                                Vr = Rslt(GlPars.FlNo(A)).Fields(Rep( _
                                    GlPars.FlNo(A)).FldNo(GlPars. _
                                    FldNo(A)) + FldOcc_).Value
                            Else
                                ' Without an occurrence, a repeated field gives the sum of all its
                                ' FldRep consecutive columns: with FldRep 3, the first column and
                                ' the two after it are added.
                                Q = Rep( _
                                    GlPars.FlNo(A)). _
                                    FldRep(GlPars. _
                                    FldNo(A)) - 1

                                For Zz = 0 To Q
                                    Vr = Vr + Rslt(GlPars.FlNo(A)). _
                                    Fields(Rep( _
                                        GlPars.FlNo(A)).FldNo(GlPars. _
                                        FldNo(A)) + Zz).Value
                                Next
                            End If
                        End If
                        ' Stored values carry implied decimals, so 12345 with FldDec 2 becomes
                        ' 123.45 and Dec becomes at least 2.
                        If Rep(GlPars.FlNo(A)).FldDec(GlPars. _
                          FldNo(A)) <> 0 Then
                            Vr = Vr / 10 ^ Rep(GlPars.FlNo(A)). _
                              FldDec(GlPars.FldNo(A))
                            If Dec < Rep(GlPars.FlNo(A)).FldDec( _
                              GlPars.FldNo(A)) Then
                                Dec = Rep( _
                                  GlPars.FlNo(A)).FldDec(GlPars. _
                                  FldNo(A))
                            End If
                        End If
                    End If
                ' Digits build a whole-number literal in Vr: 1 followed by 2 gives 12.
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                    Vr = Vr * 10 + Val(Mid(Wtype, X, 1))

                ' +, - and the trailing space end a term. Any pending *, / or % is applied with
                ' the last operand, or else the term is just Vr. The term goes to ResNum(Ipa), its
                ' following sign to ResTel(Ipa), and the next term starts.
                Case Pluss, Minus, " "
                    If Fcalc <> "" Then
                        Select Case Fcalc
                            Case Mults
                                ResNum(Ipa) = ResNum(Ipa) * Vr
                            Case Divis
                                ' A zero divisor makes the term 0.
                                If Vr <> 0 Then
                                    ResNum(Ipa) = ResNum(Ipa) / Vr
                                Else
                                    ResNum(Ipa) = 0
                                End If
                            Case Percs
                                ' % takes a percentage, so 200%15 gives 30.
                                ResNum(Ipa) = ResNum(Ipa) * Vr / 100
                        End Select
                    Else
                        ResNum(Ipa) = Vr
                    End If
                    ResTel(Ipa) = Mid(Wtype, X, 1)
                    Vr = 0
                    Fcalc = ""
                    Ipa = Ipa + 1

                ' *, / and % fold the previous operator into ResNum(Ipa), or start the term with
                ' Vr, and keep the new operator in Fcalc for the next operand.
                Case Mults, Divis, Percs
                    If Fcalc <> "" Then
                        Select Case Fcalc
                            Case Mults
                                ResNum(Ipa) = ResNum(Ipa) * Vr
                            Case Divis
                                If Vr <> 0 Then
                                    ResNum(Ipa) = ResNum(Ipa) / Vr
                                Else
                                    ResNum(Ipa) = 0
                                End If
                            Case Percs
                                ResNum(Ipa) = ResNum(Ipa) * Vr / 100
                        End Select
                    Else
                        ResNum(Ipa) = Vr
                    End If
                    Vr = 0
                    Fcalc = Mid(Wtype, X, 1)
                ' A ( here starts a group that was already evaluated at the next deeper level. Its
                ' value from Res becomes Vr, and X skips to the group's ), which is found by
                ' matching the group's absolute start position.
                Case Lefts
                    For Zz = 0 To 1
                        If Wpar(0) <> -1 Then
                            J = GlPars.Pstart(Wpar(0), Wpar(1)) + X
                        Else
                            J = X
                        End If
                        ' At the top level Wpar(0) is -1, so groups of level 0 are matched; inside
                        ' a level 0 group, groups of level 1 are matched. The depth limit in
                        ' CheckPars keeps level 1 groups free of parentheses, so no deeper level
                        ' is looked up.
                        If GlPars.Pstart(Wpar(0) + 1, Zz) = J Then
                            Vr = Res(Wpar(0) + 1, Zz)
                            ' Adding Pend - Pstart leaves X on the ), and the step at the end of
                            ' the loop moves past it.
                            X = X + GlPars.Pend(Wpar(0) + 1, _
                              Zz) - GlPars.Pstart(Wpar(0) + _
                              1, Zz)
                            Exit For
                        End If
                    Next
            End Select
            X = X + 1
            If X > Len(Wtype) Then
                Exit Do
            End If
        Loop Until False

        ' The first term is the start value; the remaining terms are then added or subtracted.
        If Wpar(0) <> -1 Then
            Res(Wpar(0), Wpar(1)) = ResNum(0)
        Else
            Result = ResNum(0)
        End If

        ' ResTel(k - 1) is the sign written after term k - 1, so it applies to term k. For 2+3*4
        ' the terms are 2 and 12 with signs + and space, which gives 14; the space marks the last
        ' term and ends the loop.
        For Zz = 1 To Ipa

            If Trim(ResTel(Zz - 1)) = "" Then
                Exit Sub
            End If

            Select Case ResTel(Zz - 1)
                Case Pluss
                    If Wpar(0) <> -1 Then
                        Res(Wpar(0), Wpar(1)) = Res(Wpar(0), Wpar( _
                          1)) + ResNum(Zz)
                    Else
                        Result = Result + ResNum(Zz)
                    End If
                Case Minus
                    If Wpar(0) <> -1 Then
                        Res(Wpar(0), Wpar(1)) = Res(Wpar(0), Wpar( _
                          1)) - ResNum(Zz)
                    Else
                        Result = Result - ResNum(Zz)
                    End If
            End Select
        Next

    End Sub
    ''' <summary>
    ''' Tells whether the current rows meet filter Fcode. The filter text is the trimmed
    ''' concatenation of columns 3 to 7 of its RepFilt row, validated into GlFilt by CheckFilt.
    ''' Recordsets are passed in Rep slot order, as for EvalPars. Empty or invalid text returns
    ''' False.
    ''' </summary>
    Public Function EvalFilt(ByVal Fcode As String, ByVal ParamArray RepRslt() As _
    Recordset) _
     As Boolean
        Dim Xx, Zz As Short
        Dim R1 As New Recordset
        Dim R2 As New Recordset
        Dim R3 As New Recordset
        Dim R4 As New Recordset
        Dim R5 As New Recordset
        Dim R6 As New Recordset
        Dim R7 As New Recordset
        Dim R8 As New Recordset
        Dim R9 As New Recordset
        Dim R10 As New Recordset
        Dim R11 As New Recordset
        Dim R12 As New Recordset
        Dim R13 As New Recordset
        Dim R14 As New Recordset
        Dim RX(13) As Recordset
        Dim R As New Recordset
        Dim Ri As Object
        Dim P As String
        Dim FP As String
        Dim Par(1) As Short
        Dim ParFound(1, 1) As Byte

        RX(0) = R1
        RX(1) = R2
        RX(2) = R3
        RX(3) = R4
        RX(4) = R5
        RX(5) = R6
        RX(6) = R7
        RX(7) = R8
        RX(8) = R9
        RX(9) = R10
        RX(10) = R11
        RX(11) = R12
        RX(12) = R13
        RX(13) = R14

        EvalFilt = False

        P = ""

        Dim Endiam As Byte
        Dim Teliko As Byte
        Dim Logic As String

        Endiam = 0
        Teliko = 0
        Logic = ""

        For Xx = 0 To 1
            For Zz = 0 To 1
                ParFound(Xx, Zz) = 0
            Next
        Next
        Xx = 0

        ' Argument n replaces RX(n - 1); slots not supplied keep unopened Recordset objects.
        For Each Ri In RepRslt

            RX(Xx) = Ri
            Xx = Xx + 1
        Next

        R.Open("Select * From RepFilt Where Fcode='" & Replace(Fcode, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If R.RecordCount > 0 Then
            P = Trim(R.Fields(3).Value) + Trim(R.Fields(4).Value) + Trim(R.Fields(5).Value) _
            + Trim(R.Fields(6).Value) + Trim(R.Fields(7).Value)
        End If
        R.Close()

        If P = "" Then
            GoTo er1
        End If

        If Not CheckFilt(P, GlFilt) Then
            GoTo er1
        End If

        'Εντοπισμός παρενθέσεων από έμσα προς τα έξω και πρώτυπων αντικαταστήσεων
        Par(0) = 1
        ' Par starts at the inner level 1. When the filter has no parentheses it stays (1, 0) for
        ' the final call, which then reads offset Pstart(1, 0), that is 0, and stores its outcome
        ' in ParFound(1, 0) without affecting the result.
        Par(1) = 0

        ' As in EvalPars, level 1 groups are evaluated before level 0, each into ParFound(level,
        ' group) as 1 or 0.
        If GlFilt.Pno(0) <> 0 Then
            Do
                Par(1) = 0

                If GlFilt.Pno(Par(0)) <> 0 Then
                    Do
                        If GlFilt.Pstart(Par(0), Par(1)) <> 0 And GlFilt.Pend( _
                                                                Par(0), Par(1)) <> 0 Then
                            ' The group text leaves out its parentheses and gets a trailing space,
                            ' which CalcType_EvalFilt uses to close the last condition.
                            FP = Mid(P, GlFilt.Pstart(Par(0), Par(1)) + 1, _
                                     GlFilt.Pend(Par(0), Par(1)) - _
                                     GlFilt.Pstart(Par(0), Par(1)) - 1) _
                                 + " "
                            CalcType_EvalFilt(RX, FP, P, Par, ParFound, Logic, Endiam, Teliko)

                        Else
                            Exit Do
                        End If
                        Par(1) = Par(1) + 1
                    Loop Until Par(1) = 2
                End If

                Par(0) = Par(0) - 1

            Loop Until Par(0) = -1
        End If

        'Εντοπισμός τύπου εντολών
        FP = P & " "
        ' The whole filter is evaluated last, reusing the group outcomes, and its combined outcome
        ' is left in Teliko.
        CalcType_EvalFilt(RX, FP, P, Par, ParFound, Logic, Endiam, Teliko)
        ' Only an outcome of exactly 1 passes; 0 fails.
        EvalFilt = (Teliko = 1)
        R = Nothing
er1:

    End Function

    ''' <summary>
    ''' Evaluates one filter text Wtype, either the whole filter or one group, into 1 or 0. Each
    ''' condition sets Endiam. At each &amp;, ^ or the trailing space, Endiam is folded into Teliko
    ''' with the joiner seen before it, strictly left to right and without precedence, so A^B&amp;C
    ''' means (A or B) and C. A group's outcome is also stored in Res at its level and ordinal.
    ''' Ftype is the full filter, used to number fields as in CalcType_EvalPars.
    ''' </summary>
    Private Sub CalcType_EvalFilt(ByVal Rslt() As Recordset, ByVal Wtype As String, ByVal Ftype As String, ByRef Wpar() As Short, ByRef Res(,) As Byte, ByRef Logic As String, ByRef Endiam As Byte, ByRef Teliko As Byte)

        Dim Vr, Fv As Int32
        Dim B1, B2 As String
        Dim Xx, Zz, Z, FldNo, FldOcc_, J As Short
        Dim TLen As Byte
        Dim S_isot As String ' == < > =< > < <>
        ' 255 marks that no condition has been combined yet in this text.
        Teliko = 255

        Xx = 1
        Do

            Select Case Mid(Wtype, Xx, 1)

                Case Flds
                    Z = 0
                    ' Without an occurrence suffix FldOcc_ stays 0, so a repeated field defaults
                    ' to its first occurrence.
                    FldOcc_ = 0
                    FldNo = 0

                    If Wpar(0) <> -1 Then
                        FldNo = GlFilt.Pstart(Wpar(0), Wpar(1))
                    End If

                    ' Counting @ signs in the full filter up to this position gives the field's
                    ' order in GlFilt, offset by the group's start as in CalcType_EvalPars.
                    For J = 1 To Xx + FldNo
                        If Mid(Ftype, J, 1) = Flds Then
                            Z = Z + 1
                        End If
                    Next

                    Z = Z - 1

                    ' Skips the name up to its comparison sign or occurrence dot.
                    Do
                        Xx = Xx + 1
                        If Mid(Wtype, Xx, 1) = Isot Or Mid(Wtype, Xx, _
                          1) = Maxs Or Mid(Wtype, Xx, 1) = Mins Or Mid(Wtype, Xx, _
                          1) = FldOcc Then
                            Exit Do
                        End If
                        If Xx > Len(Ftype) Then
                            Exit Do
                        End If
                    Loop Until False

                    ' Occurrence digits are read and made zero-based, so .1 gives 0 and .12 gives
                    ' 11.
                    If Mid(Wtype, Xx, 1) = FldOcc Then
                        Xx = Xx + 1
                        If Mid(Wtype, Xx, 1) >= "0" And Mid(Wtype, Xx, _
                          1) <= "9" Then
                            FldOcc_ = FldOcc_ * 10 + Val(Mid(Wtype, Xx, 1))
                            Xx = Xx + 1
                        End If
                        If Mid(Wtype, Xx, 1) >= "0" And Mid(Wtype, _
                          Xx, 1) <= "9" Then
                            FldOcc_ = FldOcc_ * 10 + Val(Mid(Wtype, _
                              Xx, 1))
                            Xx = Xx + 1
                        End If

                        FldOcc_ = FldOcc_ - 1
                    End If

                    S_isot = ""
                    B1 = ""
                    B2 = ""
                    TLen = 0
                    Vr = 0
                    Fv = 0

                    ' The comparison is read as =, or as < or > optionally followed by = or >. A
                    ' combination that matches no case below leaves the condition false.
                    If Mid(Wtype, Xx, 1) = "=" Then
                        S_isot = Mid(Wtype, Xx, 1)
                        Xx = Xx + 1
                    End If

                    If Mid(Wtype, Xx, 1) = "<" Or Mid(Wtype, Xx, 1) = ">" Then
                        S_isot = Mid(Wtype, Xx, 1)
                        Xx = Xx + 1
                        If Mid(Wtype, Xx, 1) = "=" Or Mid(Wtype, Xx, _
                          1) = ">" Then
                            S_isot = S_isot + Mid(Wtype, Xx, 1)
                            Xx = Xx + 1
                        End If
                    End If
                    J = 0
                    ' Collects the value up to &, ^, ) or the trailing space, stopping on the
                    ' character before it. For text fields the characters go to B2, at most
                    ' MaxMask of them, and TLen counts them; for numeric fields the digits build
                    ' Vr.
                    Do
                        If Mid(Wtype, Xx, 1) = Ands Or Mid(Wtype, Xx, _
                          1) = Ors Or Mid(Wtype, Xx, 1) = Rights Or Mid(Wtype, Xx, _
                          1) = " " Then
                            Xx = Xx - 1
                            Exit Do
                        End If

                        ' A ! switches to exact comparison: TLen becomes the field's full FldLen,
                        ' so comparisons cover the whole field rather than just the typed prefix.
                        If Mid(Wtype, Xx, 1) = Exact Then

                            TLen = Rep(GlFilt.FlNo(Z)).FldLen(GlFilt. _
                                                               FldNo(Z))
                            J = 0

                        Else
                            J = J + 1

                            If Rep(GlFilt.FlNo(Z)).FldType(GlFilt. _
                                                            FldNo(Z)) = 0 Then
                                If J <= MaxMask Then
                                    B2 = B2 + Mid(Wtype, Xx, 1)
                                    TLen = TLen + 1
                                End If
                            Else
                                Vr = Vr * 10 + Val(Mid(Wtype, Xx, 1))
                            End If

                        End If
                        Xx = Xx + 1
                        If Xx > Len(Wtype) Then
                            Exit Do
                        End If

                    Loop Until False

                    ' Endiam starts false for each condition and is set to 1 only when the
                    ' comparison holds.
                    Endiam = 0
                    If Rep(GlFilt.FlNo(Z)).FldType(GlFilt.FldNo(Z)) = 0 Then

                        If Rep(GlFilt.FlNo(Z)).FldRep(GlFilt. _
                                                       FldNo(Z)) = 0 Then
                            ' The text value B1 comes from the field's own column, or from the
                            ' occurrence's column when FldRepType is 0, or otherwise from a
                            ' FldRepLen-wide slice of a single column.
                            B1 = Rslt(GlFilt.FlNo(Z)).Fields(Rep(GlFilt. _
                                                                  FlNo(Z)).FldNo(GlFilt.FldNo(Z))).Value
                        Else
                            If Rep(GlFilt.FlNo(Z)).FldRepType(GlFilt. _
                                                               FldNo(Z)) = 0 Then
                                B1 = Rslt(GlFilt.FlNo(Z)).Fields(Rep(GlFilt. _
                                                                      FlNo(Z)).FldNo(GlFilt.FldNo(Z)) + FldOcc_).Value
                            Else
                                ' The slice starts at occurrence times width plus 1. With
                                ' FldRepLen 4, .3 gives FldOcc_ 2 and characters 9 to 12.
                                B1 = Mid(Rslt(GlFilt.FlNo(Z)).Fields(Rep(GlFilt. _
                                                                          FlNo(Z)).FldNo(GlFilt.FldNo( _
                                                                                              Z))).Value, FldOcc_ * Rep( _
                                    GlFilt.FlNo(Z)).FldRepLen( _
                                    GlFilt.FldNo(Z)) + 1, _
                                    Rep(GlFilt.FlNo(Z)) _
                                    .FldRepLen(GlFilt.FldNo(Z)))
                            End If
                        End If

                        ' Text comparisons use only the first TLen characters. = is a prefix match
                        ' in which a * in the value accepts any character, so AB*D matches ABCDEF.
                        ' With !, TLen is the field length, so B1 may have no characters past the
                        ' typed value, and ABCDEF no longer matches AB*D!.
                        Select Case S_isot
                            Case "="
                                Endiam = 1
                                For J = 1 To TLen
                                    If Mid(B2, J, 1) _
                                  <> Mask And Mid(B1, J, _
                                  1) <> Mid(B2, J, 1) _
                                  Then
                                        Endiam = 0
                                        Exit For
                                    End If
                                Next
                            ' The ordered comparisons compare the two prefixes as strings.
                            Case ">"
                                If Mid(B1, 1, TLen) > Mid(B2, 1, TLen) _
                              Then
                                    Endiam = 1
                                End If
                            Case "<"
                                If Mid(B1, 1, TLen) < Mid(B2, 1, TLen) _
                              Then
                                    Endiam = 1
                                End If
                            Case ">="
                                If Mid(B1, 1, TLen) >= Mid(B2, 1, TLen) _
                              Then
                                    Endiam = 1
                                End If
                            Case "<="
                                If Mid(B1, 1, TLen) <= Mid(B2, 1, TLen) _
                              Then
                                    Endiam = 1
                                End If
                            Case "<>"
                                If Mid(B1, 1, TLen) <> Mid(B2, 1, TLen) _
                              Then
                                    Endiam = 1
                                End If
                        End Select

                    Else
                        ' Numeric fields read the whole column value, or the occurrence's column
                        ' for a repeated field, and compare it with the typed number as integers.
                        If Rep(GlFilt.FlNo(Z)).FldRep(GlFilt. _
                                                       FldNo(Z)) = 0 Then
                            Fv = Rslt(GlFilt.FlNo(Z)).Fields(Rep( _
                                GlFilt.FlNo(Z)).FldNo(GlFilt.FldNo(Z))) _
                                .Value
                        Else
                            Fv = Rslt(GlFilt.FlNo(Z)).Fields(Rep( _
                                GlFilt.FlNo(Z)).FldNo(GlFilt. _
                                FldNo(Z)) + FldOcc_).Value
                        End If
                        Select Case S_isot
                            Case "="
                                If Fv = Vr Then
                                    Endiam = 1
                                End If
                            Case ">"
                                If Fv > Vr Then
                                    Endiam = 1
                                End If
                            Case "<"
                                If Fv < Vr Then
                                    Endiam = 1
                                End If
                            Case ">="
                                If Fv >= Vr Then
                                    Endiam = 1
                                End If
                            Case "<="
                                If Fv <= Vr Then
                                    Endiam = 1
                                End If
                            Case "<>"
                                If Fv <> Vr Then
                                    Endiam = 1
                                End If
                        End Select
                    End If

                ' At a joiner or the trailing space, the finished condition or group is combined.
                ' The first one sets Teliko, and later ones combine using the joiner that came
                ' before them: & as a product of 1s and 0s, ^ as or.
                Case Ands, Ors, " "
                    If Teliko = 255 Then
                        Teliko = Endiam
                    Else
                        If Logic = Ands Then
                            Teliko = Teliko * Endiam
                        Else
                            If Teliko = 1 Or Endiam = 1 Then
                                Teliko = 1
                            Else
                                Teliko = 0
                            End If

                        End If

                    End If

                    ' The current joiner is kept for the next combination. The trailing space is
                    ' stored too, but no combination follows it.
                    Logic = Mid(Wtype, Xx, 1)

                ' A ( starts a group evaluated at the next deeper level. Its stored outcome
                ' becomes Endiam and Xx jumps to its ), exactly as in CalcType_EvalPars.
                Case Lefts
                    For Zz = 0 To 1

                        If Wpar(0) <> -1 Then
                            J = GlFilt.Pstart(Wpar(0), Wpar(1)) + Xx
                        Else
                            J = Xx
                        End If

                        If GlFilt.Pstart(Wpar(0) + 1, Zz) = J Then
                            Endiam = Res(Wpar(0) + 1, Zz)
                            Xx = Xx + GlFilt.Pend(Wpar(0) + 1, Zz) - GlFilt.Pstart(Wpar(0) + 1, Zz)
                            Exit For
                        End If
                    Next

            End Select

            Xx = Xx + 1
            If Xx > Len(Wtype) Then
                Exit Do
            End If

        Loop Until False

        ' A group's outcome is kept for the enclosing text, while EvalFilt reads the whole
        ' filter's outcome from Teliko.
        If Wpar(0) <> -1 Then
            Res(Wpar(0), Wpar(1)) = Teliko
        End If

    End Sub
    Private Sub FixTyp(ByRef Typ As String)
        Dim Ii As Short
        Dim Ln As Short

        Do
            Ln = 2
            ' Line breaks are removed first, two characters at a time; only when none remain does
            ' the search move on to single spaces.
            Ii = InStr(1, Typ, vbCrLf)

            If Ii = 0 Then
                Ii = InStr(1, Typ, " ")
                Ln = 1
            End If

            If Ii = 0 Then
                Exit Sub
            End If
            ' Keeps the part before the match and the part after its Ln characters. For "A B",
            ' with Ii 2 and Ln 1, Left gives "A" and Right takes 3 - 2 = 1 character, "B".
            Typ = Left(Typ, Ii - 1) & _
                  Right(Typ, Len(Typ) - (Ii + Ln - 1))
        Loop Until False

    End Sub

End Module
