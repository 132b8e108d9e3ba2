' Prints one report row's detail lines from an ADODB recordset, and the subtotal and grand-total
' lines built from the shared Ksum, Ysum and Tsum arrays, through the Lbprint object's PutLine.
' PrtOne formats the row from 20 four-character field codes and prints one line for the row plus
' one per extra occurrence that MaxCnt reports. The three total routines print a line only when
' their array holds a nonzero value, right-align each slot to FldLen, and clear the array
' afterwards. PrtTotSum also clears the subtotal arrays, so it closes a whole total cycle.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class PrtReport
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Copies the current row's key columns into the ByRef outputs. With KinData set, the last four
	''' columns supply Oetos, Omonth and Oapod, and they replace the Oypo value read from column 40.
	''' </summary>
	Private Sub FixOld(ByRef RstRslt As ADODB.Recordset, ByRef Ocomp As String, ByRef Oepon As String, ByRef Oetos As String, ByRef Omonth As String, ByRef Oerg As String, ByRef Oypo As String, ByRef Oapod As String, ByRef Oafm As String)
		Ocomp = Trim(RstRslt.Fields(0).Value)
		Oerg = Trim(RstRslt.Fields(1).Value)
		Oepon = RstRslt.Fields(2).Value & RstRslt.Fields(3).Value
		Oypo = RstRslt.Fields(40).Value
        Oafm = Trim(RstRslt.Fields(43).Value)
        If KinData Then
            Oetos = RstRslt.Fields(RstRslt.Fields.Count - 4).Value
            Omonth = RstRslt.Fields(RstRslt.Fields.Count - 3).Value
            Oapod = RstRslt.Fields(RstRslt.Fields.Count - 2).Value
            Oypo = RstRslt.Fields(RstRslt.Fields.Count - 1).Value
        End If
    End Sub

    ''' <summary>
    ''' MaxCnt is zeroed here, so any extra occurrence lines depend on what the calls before the
    ''' check set it to.
    ''' </summary>
    Private Sub PrtOne(ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset, ByRef Prt As Lbprint)
        OccCnt = 0
        MaxCnt = 0
        If KinData Then
            'KinDat Prepare
            Prtkin.Ccode = RstRslt.Fields(0).Value
            Prtkin.Ecode = RstRslt.Fields(1).Value
            Prtkin.Ketos = RstRslt.Fields(RstRslt.Fields.Count - 4).Value
            Prtkin.Kmonth = RstRslt.Fields(RstRslt.Fields.Count - 3).Value
            Prtkin.Kapod = RstRslt.Fields(RstRslt.Fields.Count - 2).Value
            Lbprog.LoadKinKin(Prtkin, False, False, True, True, False, False, False, False)
            Lbprog.CalcKinSums(Prtkin)
        End If
        Dim FirstPart As String
        Dim SecondPart As String
        'Store the value of the first 20 fields
        FirstPart = ""
        For I = 0 To 19
            If FldLen(I) <> 0 Then FirstPart = FirstPart & EvalField(RstRslt, Mid(RepRslt.Fields(4).Value, I * 4 + 1, 4), Prtkin, I)
        Next I
        If Synola.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Builds a fixed key block: field 0 padded to 47, then field 0 padded to 10 and field
            ' 1 padded to 10, then spaces that fill that 20-character group out to 47. With "ABC"
            ' and "12" this is 47+10+10+27 = 94 characters. Space needs each key value to be no
            ' longer than its width.
            SecondPart = RstRslt.Fields(0).Value & Space(47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) & Space(47 - Len(RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value))))
            ' Appends the key, then the column fourth from last, the month with a leading zero (3
            ' gives "03"), and the column second from last.
            If KinData Then SecondPart = SecondPart & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) & CStr(RstRslt.Fields(RstRslt.Fields.Count - 4).Value) & IIf(RstRslt.Fields(RstRslt.Fields.Count - 3).Value <= 9, "0", "") & CStr(RstRslt.Fields(RstRslt.Fields.Count - 3).Value) & CStr(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)
            Prt.PutLine(FirstPart & "1    ", SecondPart)
        End If

        If MaxCnt <> 0 Then
            'Store the value of the rest of occurencies
            For J = 1 To MaxCnt
                OccCnt = OccCnt + 1
                FirstPart = ""
                For I = 0 To 19
                    FirstPart = FirstPart & EvalField(RstRslt, Mid(RepRslt.Fields(4).Value, I * 4 + 1, 4), Prtkin, I)
                Next I
                ' Occurrence lines that come out blank are not printed.
                If Trim(FirstPart) <> "" And Synola.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                    'Print line 
                    SecondPart = RstRslt.Fields(0).Value & Space(47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) & Space(47 - Len(RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value))))
                    If KinData Then SecondPart = SecondPart & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) & CStr(RstRslt.Fields(RstRslt.Fields.Count - 4).Value) & IIf(RstRslt.Fields(RstRslt.Fields.Count - 3).Value <= 9, "0", "") & CStr(RstRslt.Fields(RstRslt.Fields.Count - 3).Value) & CStr(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)
                    Prt.PutLine(FirstPart & "1    ", SecondPart)
                End If
            Next
        End If

    End Sub

    Private Sub PrtKinSum(ByRef Prt As Lbprint)
        Dim KNonz As Boolean
        Dim Prtstr As String
        KNonz = False
        For I = 0 To 19
            ' The loop stops at the first nonzero slot, so KNonz ends True only if some slot is
            ' nonzero.
            KNonz = (Ksum(I) <> 0)
            If KNonz Then Exit For
        Next
        If KNonz Then
            'Prepare Kin print line
            Prtstr = ""
            If Synola.CheckState = System.Windows.Forms.CheckState.Unchecked Then Prt.PutLine(Space(Prtlen) & "1^   ", "")
            For I = 0 To 19
                If Ksum(I) = 0 Then
                    If FldLen(I) <> 0 Then Prtstr = Prtstr & Space(FldLen(I) + 1)
                Else
                    ' Sums are kept as scaled integers. Ksum=123456 with Decs=2 gives 1234.56,
                    ' formatted with "###,##0.00" as "1,234.56". With Decs=0 there is no decimal
                    ' part.
                    Wstr = Format(Ksum(I) / 10 ^ Decs(I), "###,##0" & IIf(Decs(I) <> 0, ".", "") & New String("0", Decs(I)))
                    ' A value too wide for its slot is printed as stars instead.
                    If Len(Wstr) > FldLen(I) Then Wstr = New String("*", FldLen(I))
                    ' Each slot takes FldLen+1 characters. A zero sum in a zero-width slot adds
                    ' nothing.
                    Prtstr = Prtstr & Space(FldLen(I) - Len(Wstr)) & Wstr & " "
                End If
            Next
            ' The label is written only if the first nine characters are blank. The Mid statement
            ' never lengthens Prtstr.
            If Trim(Mid(Prtstr, 1, 9)) = "" Then Mid(Prtstr, 1, 9) = "Υποσύνολα"
                If Synola.CheckState = System.Windows.Forms.CheckState.Unchecked Then Prt.PutLine(Prtstr & "1^   ", "")
                'Zero Totals 
                For I = 0 To 19
                    ' The subtotals are cleared even when Synola is checked and nothing was
                    ' printed.
                    Ksum(I) = 0
                Next
        End If
    End Sub

    Private Sub PrtYpoSum(ByRef Prt As Lbprint, ByRef Oypo As String)
        Dim YNonz As Boolean
        Dim Prtstr As String
        YNonz = False
        For I = 0 To 19
            YNonz = (Ysum(I) <> 0)
            If YNonz Then Exit For
        Next
        If YNonz Then
            Prtstr = ""
            For I = 0 To 19
                If Ysum(I) = 0 Then
                    If FldLen(I) <> 0 Then Prtstr = Prtstr & Space(FldLen(I) + 1)
                Else
                    Wstr = Format(Ysum(I) / 10 ^ Decs(I), "###,##0" & IIf(Decs(I) <> 0, ".", "") & New String("0", Decs(I)))
                    If Len(Wstr) > FldLen(I) Then Wstr = New String("*", FldLen(I))
                    Prtstr = Prtstr & Space(FldLen(I) - Len(Wstr)) & Wstr & " "
                End If
            Next
            ' The label is always nine characters when Oypo has at most four. For example, "12"
            ' gives "Υποκ.12  ".
            If Trim(Mid(Prtstr, 1, 9)) = "" Then Mid(Prtstr, 1, 9) = "Υποκ." & Oypo & Space(4 - Len(Oypo))
            If Synola.CheckState = System.Windows.Forms.CheckState.Unchecked Then Prt.PutLine(Prtstr & "1^   ", "")
            'Zero Totals 
            For I = 0 To 19
                Ysum(I) = 0
            Next
        End If
    End Sub

    ''' <summary>
    ''' The grand-total format allows one more thousands group than the subtotal formats.
    ''' </summary>
    Private Sub PrtTotSum(ByRef RstRslt As ADODB.Recordset, ByRef Prt As Lbprint)
        Dim YNonz As Boolean
        Dim Prtstr As String
        YNonz = False
        For I = 0 To 19
            YNonz = (Tsum(I) <> 0)
            If YNonz Then Exit For
        Next
        If YNonz Then
            Prtstr = ""
            For I = 0 To 19
                If Tsum(I) = 0 Then
                    If FldLen(I) <> 0 Then Prtstr = Prtstr & Space(FldLen(I) + 1)
                Else
                    Wstr = Format(Tsum(I) / 10 ^ Decs(I), "###,###,##0" & IIf(Decs(I) <> 0, ".", "") & New String("0", Decs(I)))
                    If Len(Wstr) > FldLen(I) Then Wstr = New String("*", FldLen(I))
                    Prtstr = Prtstr & Space(FldLen(I) - Len(Wstr)) & Wstr & " "
                End If
            Next
            ' Steps back to the last row that was read, copies one of its columns into the start
            ' of the line, then moves forward again. After MoveLast at EOF, the MoveNext returns
            ' the recordset to EOF.
            If Synola.CheckState = System.Windows.Forms.CheckState.Checked And Prtlen > 50 Then
                If RstRslt.EOF Then
                    RstRslt.MoveLast()
                Else
                    RstRslt.MovePrevious()
                End If
                Mid(Prtstr, 1, Len(RstRslt.Fields(RstRslt.Fields.Count - IIf(KinData, 7, 3)).Value)) = RstRslt.Fields(RstRslt.Fields.Count - IIf(KinData, 7, 3)).Value
                RstRslt.MoveNext()
            End If
            ' The label is added only when Synola is unchecked, but the totals line below is
            ' printed in both states.
            If Synola.CheckState = System.Windows.Forms.CheckState.Unchecked Then If Trim(Mid(Prtstr, 1, 6)) = "" Then Mid(Prtstr, 1, 6) = "Σύνολα"
            ' The "1#   " marker is used only when ChngPg is checked and PerKk is unchecked.
            If ChngPg.CheckState = System.Windows.Forms.CheckState.Checked And PerKk.CheckState = System.Windows.Forms.CheckState.Unchecked Then Prt.PutLine(Prtstr & "1#   ", "") Else Prt.PutLine(Prtstr & "1^   ", "")
            'Zero Totals 
            For I = 0 To 19
                Tsum(I) = 0
                Ksum(I) = 0
                Ysum(I) = 0
            Next
        End If
    End Sub
End Class
