Partial Module LbEktyp
    Private Sub WrtTotal_CalcProsMonth(ByRef Rslt() As ADODB.Recordset, ByVal Etos As Integer, ByVal Month As Byte, ByRef EntSums(,) As Integer)
        '  Εγγραφή γενικού αθροίσματος για όλες τις ΔΟΥ
        Lin(0) = "0JL10    " & Format(Sdate, "yyyyMMdd") & Etos
        Lin(0) = Lin(0) & StrDup(148 - Len(Lin(0)), " ")
        PrintLine(1, Lin(0))
        '  Record 1 Τυπου 1
        Lin(0) = "1" & Etos
#If ZeroTest = 0 Then
        ' Both branches append 31 characters: either 18 name characters, 12 spaces and the flag
        ' "0", or the split name (18 + 9), 3 characters of field 15 and the flag "1". When
        ' ZeroTest is not 0, only the first branch is compiled.
        If Trim(Rslt(0).Fields(15).Value) = "" Then '  Μη περιεχόμενο ΔΟΥ έδρας
#End If
            Lin(0) = Lin(0) & Mid(Rslt(0).Fields(12).Value, 1, 18) & StrDup(18 - Len(Mid(Rslt(0).Fields(12).Value, 1, 18)), " ") & StrDup(12, " ") & "0"
#If ZeroTest = 0 Then
        Else
            For I = Len(Trim(Rslt(0).Fields(12).Value)) To 1 Step -1
                If Mid(Trim(Rslt(0).Fields(12).Value), I, 1) = " " Then
                    If I < 18 Then
                        Lin(0) = Lin(0) & Mid(Rslt(0).Fields(12).Value, 1, I) & StrDup(18 - Len(Mid(Rslt(0).Fields(12).Value, 1, I)), " ")
                    Else
                        Lin(0) = Lin(0) & Mid(Rslt(0).Fields(12).Value, 1, 18)
                    End If
                    Lin(0) = Lin(0) & Mid(Rslt(0).Fields(12).Value, I + 1, 9) & StrDup(9 - Len(Mid(Rslt(0).Fields(12).Value, I + 1, 9)), " ")
                    Exit For
                End If
            Next
            If I = 0 Then Lin(0) = Lin(0) & Mid(Rslt(0).Fields(12).Value, 1, 18) & StrDup(18 - Len(Mid(Rslt(0).Fields(12).Value, 1, 18)), " ") & StrDup(9, " ")
            Lin(0) = Lin(0) & Mid(Rslt(0).Fields(15).Value, 1, 3) & StrDup(3 - Len(Mid(Rslt(0).Fields(15).Value, 1, 3)), " ") & "1"
        End If
#End If
        Lin(0) = Lin(0) & Mid(Rslt(0).Fields(16).Value, 1, 9) & StrDup(9 - Len(Mid(Rslt(0).Fields(16).Value, 1, 9)), " ")
        Lin(0) = Lin(0) & Mid(Rslt(0).Fields(17).Value, 1, 16) & StrDup(16 - Len(Mid(Rslt(0).Fields(17).Value, 1, 16)), " ")
        Lin(0) = Lin(0) & Mid(Rslt(0).Fields(19).Value, 1, 10) & StrDup(10 - Len(Mid(Rslt(0).Fields(19).Value, 1, 10)), " ")
        Wstr = ""
        For I = Len(Trim(Rslt(0).Fields(18).Value)) To 1 Step -1
            If Mid(Trim(Rslt(0).Fields(18).Value), I, 1) >= "0" And Mid(Trim(Rslt(0).Fields(18).Value), I, 1) <= "9" Then
                Wstr = Mid(Trim(Rslt(0).Fields(18).Value), I, 1) & Wstr
            Else
                If I > 16 Then
                    Lin(0) = Lin(0) & Mid(Trim(Rslt(0).Fields(18).Value), 1, 16)
                Else
                    Lin(0) = Lin(0) & Mid(Trim(Rslt(0).Fields(18).Value), 1, I) & StrDup(16 - I, " ")
                End If
                Exit For
            End If
        Next
        ' If the value has no non-digit character, the 16-character part is left blank and every
        ' digit goes into Wstr.
        If I = 0 Then Lin(0) = Lin(0) & StrDup(16, " ")
        Lin(0) = Lin(0) & Wstr & StrDup(5 - Len(Wstr), " ")
        Lin(0) = Lin(0) & Rslt(0).Fields(20).Value & StrDup(5 - Len(Rslt(0).Fields(20).Value), " ")
        ' Left-pads the month with zeros to two digits, so 3 becomes "03".
        Lin(0) = Lin(0) & StrDup(2 - Len(CStr(Month)), "0") & Month
        Lin(0) = Lin(0) & StrDup(148 - Len(Lin(0)), " ")
        PrintLine(1, Lin(0))
        '  Record type 2
        Lin(0) = "2"
        ' Every amount in record 2 is zero-padded to its fixed width. With a total of 1000 here
        ' and 200 in EntSums(3, 10), the first three fields are 0000000000001000, 0000000000000200
        ' and 0000000000000800.
        Wstr = Format(EntSums(0, 0) + EntSums(1, 0) + EntSums(1, 9) + EntSums(2, 0) + EntSums(2, 9) + EntSums(3, 0), "##############0")
        Wstr = StrDup(16 - Len(Wstr), "0") & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(EntSums(3, 10), "##############0")
        Wstr = StrDup(16 - Len(Wstr), "0") & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(EntSums(0, 0) + EntSums(1, 0) + EntSums(1, 9) + EntSums(2, 0) + EntSums(2, 9) + EntSums(3, 0) - EntSums(3, 10), "##############0")
        Wstr = StrDup(16 - Len(Wstr), "0") & Wstr
        ' The 15 zeros are a constant field written between the difference and the next total.
        Lin(0) = Lin(0) & Wstr & "000000000000000"
        Wstr = Format(EntSums(0, 1) + EntSums(1, 1) + EntSums(2, 1) + EntSums(3, 1) + EntSums(1, 10), "#############0")
        Wstr = StrDup(15 - Len(Wstr), "0") & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(EntSums(0, 7) + EntSums(1, 7), "#############0")
        Wstr = StrDup(15 - Len(Wstr), "0") & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(EntSums(0, 2) + EntSums(2, 2), "############0")
        Wstr = StrDup(14 - Len(Wstr), "0") & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(EntSums(0, 3) + EntSums(2, 3), "###########0")
        Wstr = StrDup(13 - Len(Wstr), "0") & Wstr
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & StrDup(148 - Len(Lin(0)), " ")
        PrintLine(1, Lin(0))
    End Sub
#If ZeroTest = 0 Then
    Private Sub WrtZero_CalcProsMonth(ByRef Rslt() As ADODB.Recordset, ByVal Ccode As String, ByVal Etos As Integer, ByVal Month As Byte, ByRef EntSums(,) As Integer, ByVal ErgazNo As Byte, ByVal ErgNo As Byte)
        '  Εγγραφή μηδενικού αρχείου για μελλοντικές τροποποιήσεις
#If ZeroTest = 0 Then
        MsgBox("Θα αποσταλλεί μηδενικό αρχείο.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
        ' GetFile can cancel, and in that case the routine ends before anything is opened or
        ' written.
        FlExtName = "C:\JL10" '  FILE extention name.
        If Not Lbmodule.GetFile("", "") Then Exit Sub
#End If
        ' File number 1 must be open here, because WrtTotal_CalcProsMonth writes its lines to that
        ' file number.
        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
        '  Δημιουργία αρχικού record απο πίνακα εταιρειας
        Rslt(0).Close()
        ' The twelve literal columns push Cepon through Lmemo to positions 12 to 22, the indexes
        ' WrtTotal_CalcProsMonth reads. Single quotes in Ccode are doubled so they stay inside the
        ' SQL string literal.
        Rslt(0).Open("Select 0,0,'','',0,'',0,0,'','','','',Cepon,CtaxisCode,CtaxisPass,Cpateras,CafmTayf,CeidComp,Codos,Cpolh,Ctk,Lafm,Lmemo From Company Where Ccode='" & Replace(Ccode, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        WrtTotal_CalcProsMonth(Rslt, Etos, Month, EntSums)
        ' The file is closed before archiving so that every written line is in the file 7za reads.
        FileClose(1)
        ' The Shell call waits for 7za, so the archive is written before the transfer.
        Shell("""" & My.Application.Info.DirectoryPath & "\7za"" a """ & FlExtName & ".zip"" """ & FlExtName & """", AppWinStyle.Hide, True)
        CompCode = Ccode
        Call Transfer_CalcProsMonth(Rslt, Etos, Month, ErgazNo, ErgNo)
    End Sub
#End If
    Public Sub PrtAnalytMer()
        Dim DunRes As New Lbprint
        Dim Rescod As New ADODB.Recordset
        On Error GoTo EndProc
        ' Cepon is the last selected column, and the line after the title setup reads it as the
        ' report heading.
        Rescod.Open("Select YpoXr.*,Cepon From YpoXr Inner Join Company On Ypoxr.Ccode=Company.Ccode Where Ypoxr.Ccode='" & Replace(Scomp, "'", "''") & "' Order By Ypoxr.Yepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rescod.RecordCount > 0 Then
            DunRes.MdiParent = Main
            DunRes.Show()
            DunRes.InitTitles("", "")
            ' The company name is padded to 81 characters and followed by a "1^" marker, while
            ' detail lines use "2".
            DunRes.PutLine(Rescod.Fields(Rescod.Fields.Count - 1).Value & Space(81 - Len(Rescod.Fields(Rescod.Fields.Count - 1).Value)) & "1^   ", "")
            Rescod.MoveFirst()
            Dim Wln As String
            Do
                Wln = Rescod.Fields(1).Value & Space(15 - Len(Rescod.Fields(1).Value))
                Wln = Wln & Rescod.Fields(2).Value & Space(31 - Len(Rescod.Fields(2).Value))
                Wln = Wln & Rescod.Fields(4).Value & Space(12 - Len(Rescod.Fields(4).Value))
                Dim Zzz As Integer = 0
                ' Adds the twelve columns 6 to 17 and divides by 100 to get the amount shown.
                For I = 6 To 17 '  6 => 17
                    Zzz += Rescod.Fields(I).Value
                Next I
                Wstr = Format(Zzz / 100, "####,##0.00") '  Απο ΔρΜ σε ΔρΕ
                ' An amount that needs more than 11 characters, such as 1,234,567.89, is shown as
                ' 11 asterisks so the column width stays fixed.
                If Len(Wstr) > 11 Then Wstr = New String("*"c, 11)
                Wstr = Space(11 - Len(Wstr)) & Wstr
                Wln = Wln & Wstr & " "
                ' Field 22 is printed plus one as two digits (0 gives "01", 11 gives "12"), but 99
                ' is printed as it stands.
                If Rescod.Fields(22).Value <> 99 Then
                    Wln = Wln & StrDup(2 - Len(CStr(Rescod.Fields(22).Value + 1)), "0") & CStr(Rescod.Fields(22).Value + 1)
                Else
                    Wln = Wln & "99"
                End If
                Wln = Wln & " "
                DunRes.PutLine(Wln & "2    ", "")
                Rescod.MoveNext()
                ' The loop ends after the last row. The empty case never reaches the loop because
                ' of the RecordCount check.
                If Rescod.EOF Then Exit Do
            Loop
            Rescod.Close()
            DunRes.FixTitles("Αναλυτικός πίνακας δικαιούχων μερισμάτων έτους " & Year(Sdate), 0, False)
            DunRes.FixTitles("Εταιρεια                                 |", 1, True)
            DunRes.FixTitles("Α.Φ.Μ.        |Επώνυμο(α)                    |Α.Μ.Κ.Α.   |   Αποδοχές|KK|", 2, True)
            DunRes.Initprint(73, 3, 0, 0, False, False, False, "", "", "")
            DunRes.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
        GoTo ExitProc
EndProc:
        ' Any runtime error in the report lands here, shows its description and then falls through
        ' to the cleanup below.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "")
ExitProc:
        Rescod = Nothing
        On Error GoTo 0
    End Sub
    '  Για δυναμικές αναφορές εκτύπωσης
    Structure LogArth
        Dim DcostLogs(,) As String
        Dim DhmLogs() As String
        Dim DhmAxia(,) As Integer
        Dim DypaLogs() As String
        Dim DypaAxia(,) As Integer
        Dim DtamLogs(,) As String
        Dim DtamAxia(,) As Integer
        Dim DepagLogs1(,) As String
        Dim DepagAxia1(,) As Integer
        Dim DepagLogs2() As String
        Dim DepagAxia2() As Integer
        Dim DempLogs() As String
        Dim DempAxia(,) As Integer
        Dim DtritLogs() As String
        Dim DtritAxia(,) As Integer
        Dim DexodoLogs() As String
        Dim DexodoAxia() As Integer
        Dim EisfNoPlhr() As Integer '  Θα αφαιρεθούν απο το συνολικό ΦΜΥ
        ''' <summary>
        ''' Must be called before any array is used, because the array fields of a new structure
        ''' value are Nothing. ReDim bounds are inclusive, so DhmAxia(9, 12) holds 10 by 13 cells.
        ''' </summary>
        Public Sub Initialize()
            ReDim DcostLogs(20, 1)
            ReDim DhmLogs(21)
            ReDim DhmAxia(9, 12)
            ReDim DypaLogs(21)
            ReDim DypaAxia(9, 12)
            ReDim DtamLogs(40, 2)
            ReDim DtamAxia(40, 7)
            ReDim DepagLogs1(10, 2)
            ReDim DepagAxia1(10, 7)
            ReDim DepagLogs2(8)
            ReDim DepagAxia2(8)
            ReDim DempLogs(10)
            ReDim DempAxia(7, 10)
            ReDim DtritLogs(9)
            ReDim DtritAxia(7, 9)
            ReDim DexodoLogs(4)
            ReDim DexodoAxia(4)
            ReDim EisfNoPlhr(9)
        End Sub
    End Structure

End Module
