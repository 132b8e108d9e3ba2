' Writes fixed-width 325-character lines to file number 1 for the recordset row just before the
' current position, with one pass for each index M from 0 to 4 of the Apods and Eisf amount
' arrays. PutCommon_WrtOldTSMEDE resets the shared Lin buffer with the identifying columns, and
' WrtOne_WrtOldTSMEDE then appends names, amounts, a date and a per-M code. Positive parts go on
' one line; negative parts are negated and go on a second line marked with "-" and code "7". The
' signed amounts are added into the running totals Sapods and Seisf, after which Apods and Eisf
' are cleared and the recordset is moved forward again.
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports ADODB

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' M, K and J are ByRef loop variables, so the caller gets them back changed: M ends at 5, K at
    ''' 5 and J at 5. The caller should fill Apods and Eisf for one group and then call this once
    ''' for that group.
    ''' </summary>
    Private Sub WrtOne_WrtOldTSMEDE(ByRef ArMhtrErg As String, ByRef Apods() As Integer,
    ByRef Eisf(,,) As Integer, ByRef RstRslt As Recordset, ByRef M As Byte, ByRef K As Byte,
    ByRef Prtkin As Lbprog.Kinrec, ByRef Lapods As Integer, ByRef Sapods As Integer,
    ByRef Seisf(,) As Integer, ByRef ArMhtrCom As String, ByRef J As Byte)

        Dim LogAproslipsi, Kr0 As Boolean

        Kr0 = False : LogAproslipsi = False
        ' Steps back to the row whose data is written; the MoveNext at the end restores the
        ' position. From EOF, MoveLast followed by MoveNext leaves the recordset at EOF again.
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
        M = 0
' Skips an index when the signed sum of its ten cells is zero, so 500 and -500 together write
' nothing and add nothing to the totals.
Sto12:  If Eisf(M, 0, 0) + Eisf(M, 0, 1) + Eisf(M, 1, 0) + Eisf(M, 1, 1) + Eisf(M, 2, 0) + Eisf(M, 2, 1) +
       Eisf(M, 3, 0) + Eisf(M, 3, 1) + Eisf(M, 4, 0) + Eisf(M, 4, 1) = 0 Then GoTo Sto13
        ' Only eight cells are tested here; Eisf(M,2,1) and Eisf(M,3,1) do not decide whether a
        ' negative line is written.
        LogAproslipsi = Eisf(M, 0, 0) < 0 Or Eisf(M, 0, 1) < 0 Or Eisf(M, 1, 0) < 0 Or Eisf(M, 1, 1) < 0 _
                   Or Eisf(M, 2, 0) < 0 Or Eisf(M, 3, 0) < 0 Or Eisf(M, 4, 0) < 0 Or Eisf(M, 4, 1) < 0
        ' When all eight tested cells are negative there is nothing positive to print, so the
        ' positive line is skipped.
        Kr0 = Eisf(M, 0, 0) < 0 And Eisf(M, 0, 1) < 0 And Eisf(M, 1, 0) < 0 And Eisf(M, 1, 1) < 0 _
                   And Eisf(M, 2, 0) < 0 And Eisf(M, 3, 0) < 0 And Eisf(M, 4, 0) < 0 And Eisf(M, 4, 1) < 0

        If Kr0 = True Then GoTo ApourosL001
        ' PutCommon rebuilds Lin from scratch, so it must run before anything is appended for a
        ' new line.
        Call PutCommon_WrtOldTSMEDE(RstRslt, ArMhtrCom)
        Lin = Lin + ArMhtrErg

        ' Each text column is cut to its width and then padded with spaces, which keeps every
        ' later column at a fixed offset.
        Lin = Lin + VB.Mid(RstRslt.Fields(5).Value, 1, 20) + Strings.StrDup(20 - VB.Len(VB.Mid(RstRslt.Fields(5).Value, 1, 20)), " ")
        Lin = Lin + VB.Mid(RstRslt.Fields(6).Value, 1, 9) + Strings.StrDup(9 - VB.Len(VB.Mid(RstRslt.Fields(6).Value, 1, 9)), " ")
        Lin = Lin + VB.Mid(RstRslt.Fields(7).Value, 1, 9) + Strings.StrDup(9 - VB.Len(VB.Mid(RstRslt.Fields(7).Value, 1, 9)), " ")
        ' The amount is divided by 100 and the separator is forced to "."; for example, 12345
        ' gives "123.45" and then "00123.45" after zero-padding to 8 characters. Negative values
        ' print as zero.
        Wstr = Format(VB.IIf(Apods(M) > 0, Apods(M), 0) / 100, "####0.00") : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "."
        If VB.Len(Wstr) < 8 Then Wstr = StrDup(8 - VB.Len(Wstr), "0") + Wstr
        Lin = Lin + Wstr
ApourosL013:
ApourosL014:
        ' Amounts are written in the column order (0,0), (0,1), (2,0), (1,0), (1,1), (3,0), (4,0),
        ' (4,1). Each is 9 characters wide, so 0 becomes "000000.00".
        Wstr = Format(VB.IIf(Eisf(M, 0, 0) > 0, Eisf(M, 0, 0), 0) / 100, "#####0.00") _
            : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
        Lin = Lin + Wstr
        Wstr = Format(VB.IIf(Eisf(M, 0, 1) > 0, Eisf(M, 0, 1), 0) / 100, "#####0.00") _
            : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
        Lin = Lin + Wstr
        Wstr = Format(VB.IIf(Eisf(M, 2, 0) > 0, Eisf(M, 2, 0), 0) / 100, "#####0.00") _
            : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
        Lin = Lin + Wstr
        Wstr = Format(VB.IIf(Eisf(M, 1, 0) > 0, Eisf(M, 1, 0), 0) / 100, "#####0.00") _
            : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
        Lin = Lin + Wstr
        Wstr = Format(VB.IIf(Eisf(M, 1, 1) > 0, Eisf(M, 1, 1), 0) / 100, "#####0.00") _
            : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
        Lin = Lin + Wstr
        Wstr = Format(VB.IIf(Eisf(M, 3, 0) > 0, Eisf(M, 3, 0), 0) / 100, "#####0.00") _
            : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
        Lin = Lin + Wstr
        Wstr = Format(VB.IIf(Eisf(M, 4, 0) > 0, Eisf(M, 4, 0), 0) / 100, "#####0.00") _
            : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
        Lin = Lin + Wstr
        Wstr = Format(VB.IIf(Eisf(M, 4, 1) > 0, Eisf(M, 4, 1), 0) / 100, "#####0.00") _
            : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
        Lin = Lin + Wstr

ApourosL015:
        Lapods = 0
ApourosL016:
        ' The line total adds the positive parts of all ten cells, including (2,1) and (3,1),
        ' which get no column of their own.
        For K = 0 To 4
            Lapods = Lapods + VB.IIf(Eisf(M, K, 0) > 0, Eisf(M, K, 0), 0) + VB.IIf(Eisf(M, K, 1) > 0, Eisf(M, K, 1), 0)
        Next K
        ' Four fixed zero amounts, each 8 characters wide, fill columns that this code leaves
        ' empty.
        Lin = Lin + "00000.0000000.0000000.0000000.00"
        Wstr = Format(Lapods / 100, "#####0.00") : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
        Lin = Lin + Wstr
        Lin = Lin + Format(Lbmodule.Sdate, "yyyyMMdd")

ApourosL017:
        ' Appends a code that depends on M and on the month shown in Mon(0).
        Select Case M                                             'Eidos mhtr1
            Case 0
                ' The first four characters of Iproslipsi(0) are compared with the year and
                ' characters 5–6 with the month; on a match, "1" and the date are appended.
                If Val(VB.Mid(Prtkin.Iproslipsi(0), 1, 4)) = Val(Etos.Text) And Val(VB.Mid(Prtkin.Iproslipsi(0), 5, 2)) = Val(Mon(0).Text) Then Lin = Lin + "1" + Prtkin.Iproslipsi(0)
' Searches from the highest index down for the last non-empty Iproslipsi entry and tests only the
' Iapoxorisi entry at that index. Both this date and the one above can be appended.
Sto1:           For I = 9 To 0 Step -1
                    If "" <> Prtkin.Iproslipsi(I) Then
                        If Val(VB.Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Val(Etos.Text) And Val(VB.Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Val(Mon(0).Text) Then Lin = Lin + "1" + Prtkin.Iapoxorisi(I)
                        Exit For
                    End If
                Next I
            Case 1
                ' Indexes 1, 2 and 3 write their codes except in months 4, 12 and 7 respectively;
                ' index 4 writes "6" in every month.
                If Not Val(Mon(0).Text) = 4 Then Lin = Lin + "3"
            Case 2
                If Not Val(Mon(0).Text) = 12 Then Lin = Lin + "5"
            Case 3
                If Not Val(Mon(0).Text) = 7 Then Lin = Lin + "4"
            Case 4
                Lin = Lin + "6"
        End Select
        ' A line of exactly 285 characters gets a "0" before it is padded with spaces to 325.
        If Len(Lin) = 285 Then Lin = Lin + "0"
        Lin = Lin + Strings.StrDup(325 - Len(Lin), " ")
        PrintLine(1, Lin)
ApourosL001:
        If LogAproslipsi = True Then
            Call PutCommon_WrtOldTSMEDE(RstRslt, ArMhtrCom)
            ' Overwrites the 18th character of the common prefix with "-" to mark this as the
            ' negative-part line.
            Mid(Lin, 18, 1) = "-"
            Lin = Lin + ArMhtrErg
            Lin = Lin + VB.Mid(RstRslt.Fields(5).Value, 1, 20) + Strings.StrDup(20 - VB.Len(VB.Mid(RstRslt.Fields(5).Value, 1, 20)), " ")
            Lin = Lin + VB.Mid(RstRslt.Fields(6).Value, 1, 9) + Strings.StrDup(9 - VB.Len(VB.Mid(RstRslt.Fields(6).Value, 1, 9)), " ")
            Lin = Lin + VB.Mid(RstRslt.Fields(7).Value, 1, 9) + Strings.StrDup(9 - VB.Len(VB.Mid(RstRslt.Fields(7).Value, 1, 9)), " ")
            ' Only negative values are printed here, negated to magnitudes, so -250 is written as
            ' "00002.50".
            Wstr = Format(VB.IIf(Apods(M) < 0, -1 * Apods(M), 0) / 100, "####0.00") : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "."
            If VB.Len(Wstr) < 8 Then Wstr = StrDup(8 - VB.Len(Wstr), "0") + Wstr
            Lin = Lin + Wstr
ApourosL023:
ApourosL024:
            Wstr = Format(VB.IIf(Eisf(M, 0, 0) < 0, -1 * Eisf(M, 0, 0), 0) / 100, "#####0.00") _
                : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
            Lin = Lin + Wstr
            Wstr = Format(VB.IIf(Eisf(M, 0, 1) < 0, -1 * Eisf(M, 0, 1), 0) / 100, "#####0.00") _
                : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
            Lin = Lin + Wstr
            Wstr = Format(VB.IIf(Eisf(M, 2, 0) < 0, -1 * Eisf(M, 2, 0), 0) / 100, "#####0.00") _
                : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
            Lin = Lin + Wstr
            Wstr = Format(VB.IIf(Eisf(M, 1, 0) < 0, -1 * Eisf(M, 1, 0), 0) / 100, "#####0.00") _
                : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
            Lin = Lin + Wstr
            Wstr = Format(VB.IIf(Eisf(M, 1, 1) < 0, -1 * Eisf(M, 1, 1), 0) / 100, "#####0.00") _
                : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
            Lin = Lin + Wstr
            Wstr = Format(VB.IIf(Eisf(M, 3, 0) < 0, -1 * Eisf(M, 3, 0), 0) / 100, "#####0.00") _
                : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
            Lin = Lin + Wstr
            Wstr = Format(VB.IIf(Eisf(M, 4, 0) < 0, -1 * Eisf(M, 4, 0), 0) / 100, "#####0.00") _
                : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
            Lin = Lin + Wstr
            Wstr = Format(VB.IIf(Eisf(M, 4, 1) < 0, -1 * Eisf(M, 4, 1), 0) / 100, "#####0.00") _
                : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
            Lin = Lin + Wstr

ApourosL025:
            Lapods = 0
ApourosL026:
            For K = 0 To 4
                Lapods = Lapods + VB.IIf(Eisf(M, K, 0) < 0, -1 * Eisf(M, K, 0), 0) + VB.IIf(Eisf(M, K, 1) < 0, -1 * Eisf(M, K, 1), 0)
            Next K
            Lin = Lin + "00000.0000000.0000000.0000000.00"
            Wstr = Format(Lapods / 100, "#####0.00") : Mid(Wstr, VB.Len(Wstr) - 2, 1) = "." : If VB.Len(Wstr) < 9 Then Wstr = StrDup(9 - VB.Len(Wstr), "0") + Wstr
            Lin = Lin + Wstr
            Lin = Lin + Format(Lbmodule.Sdate, "yyyyMMdd")

            ' Code "7" takes the place of the per-M code on the negative line.
            Lin = Lin + "7"
            If Len(Lin) = 285 Then Lin = Lin + "0"
            Lin = Lin + Strings.StrDup(325 - Len(Lin), " ")
            PrintLine(1, Lin)

        End If
ApourosL003:

        ' The totals take signed values, so positive and negative parts of the same cell net out.
        Sapods = Sapods + Apods(M)
        For K = 0 To 4
            Seisf(K, 0) = Seisf(K, 0) + Eisf(M, K, 0)
            Seisf(K, 1) = Seisf(K, 1) + Eisf(M, K, 1)
        Next K
' The GoTo loop runs M through 0 to 4; indexes with a zero sum jump straight here.
Sto13:  M = M + 1
ApourosL005:
        If M < 5 Then GoTo Sto12
Sto14:
        ' Clears all five rows of Apods and Eisf so the next group starts from zero.
        For I = 0 To 4
            Apods(I) = 0
            For J = 0 To 4
                Eisf(I, J, 0) = 0 : Eisf(I, J, 1) = 0
            Next J
        Next I
        RstRslt.MoveNext()
    End Sub
    ''' <summary>
    ''' Builds the start of a line in Lin from Eidop and Etos, a fixed "   20 ", ArMhtrCom and four
    ''' fields counted from the end of the recordset.
    ''' </summary>
    Private Sub PutCommon_WrtOldTSMEDE(ByRef RstRslt As Recordset, ByRef ArMhtrCom As String)
        Lin = Eidop.Text + Etos.Text + "   20 " + ArMhtrCom
        ' This field is padded to 40 characters but not cut, unlike the 25-character field after
        ' it. The field fifth from the end is written before the fourth, and the second from the
        ' end before the third.
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 5).Value & StrDup(40 - Len(RstRslt.Fields(RstRslt.Fields.Count - 5).Value), " ")
        Lin = Lin + VB.Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 25) + Strings.StrDup(25 - VB.Len(VB.Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 25)), " ")

        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & StrDup(6 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value), " ")
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 3).Value & StrDup(15 - Len(RstRslt.Fields(RstRslt.Fields.Count - 3).Value), " ")
    End Sub
End Class
