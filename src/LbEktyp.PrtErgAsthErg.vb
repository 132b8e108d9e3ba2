' Builds the report lines for one record of Rslt: a start date taken from Pros, a computed day
' count Nmer, then one line per non-zero entry found in Kins/KinsIst rows inside a twelve-month
' window anchored at the Pros month. PrtErg_AsthErg builds text in the shared Lin(0) buffer and
' sends each finished line to Prt.PutLine under Keys. It calls CntDays_AsthErg to count filled
' weekly slots, and returns the window years to the caller through Wetos. PrtSums_AsthErg prints a
' blank spacer line and then whatever Lin(0) holds at that moment.
Imports ADODB
Imports System.Math
Imports vb = Microsoft.VisualBasic
Imports System.Runtime.InteropServices.Marshal ' Για αποδέσμευση αντικειμένων Excel.

Partial Module LbEktyp
  '------------------------------------------------------------------------------------------------------------------
  Private Sub PrtErg_AsthErg(ByRef Rslt As ADODB.Recordset, ByRef Prt As Lbprint, ByVal Keys As String, ByVal Etos As Short, ByVal Mon As Byte, ByRef Pros As String, ByRef Wetos() As Short)
    ' Pros is read as yyyymmdd. Rslt fields 0 and 1 select the rows, and fields 4 to 7 steer how
    ' Nmer is worked out.
    Dim Rslt1 As New ADODB.Recordset,
      Nmer As Short, DayWeek As Byte
    Dim Wm As Byte, Wim As Byte, Flg As Boolean
    'Προετοιμασία εξόδου.-
    Lin(0) = Lin(0) & Mid(Pros, 7, 2) & "/" & Mid(Pros, 5, 2) & "/" & Mid(Pros, 1, 4) & New String(" ", 7)

    ' Counts the months from the Pros year and month to Etos/Mon, inclusive. For example, Pros
    ' "20230315" with Etos 2024 and Mon 5 gives 12+3 = 15, which is over 12, so the base is 26 (25
    ' when Fields(4) is 1). Twelve months or fewer use a base of 13.
    If (Etos - Val(Mid(Pros, 1, 4))) * 12 + (Mon - Val(Mid(Pros, 5, 2)) + 1) > 12 Then
      If Rslt.Fields(4).Value <> 1 Then
        Nmer = 26
      Else
        Nmer = 25
      End If

      ' The base is adjusted only when Fields(6) is 0 with a non-zero Fields(7), or when Fields(6)
      ' is 1 with Fields(5) at 0. In every other case the base is kept as it is.
      If (Rslt.Fields(6).Value = 0 And Rslt.Fields(7).Value <> 0) Or (Rslt.Fields(6).Value = 1 And Rslt.Fields(5).Value = 0) Then
        If Rslt.Fields(5).Value = 1 Then
          If Rslt.Fields(7).Value >= 3 Then
            ' Scales by Fields(7)/6 and adds 20% when Fields(7) is 3 or more. For example, 26*4/6
            ' rounds to 17, and 17*1.2 = 20.4 is stored in the Short as 20.
            Nmer = RoundNum(Nmer * Rslt.Fields(7).Value / 6, 0) * 1.2
          Else
            Nmer = RoundNum(Nmer * Rslt.Fields(7).Value / 6, 0)
          End If
        Else
          If Rslt.Fields(6).Value = 1 Then
            ' With 5 filled slots, 26/1.2 = 21.67 rounds to 22. Exactly 6 slots gives 25, whatever
            ' the base was.
            CntDays_AsthErg(Rslt, DayWeek)
            If DayWeek <> 6 Then
              Nmer = RoundNum(Nmer / 1.2, 0)
            Else
              Nmer = 25
            End If
          Else
            Nmer = RoundNum(Nmer * Rslt.Fields(7).Value / 6, 0)
          End If
        End If
      End If
    Else
      ' The same rules as the longer-period branch, but with 13 as the base.
      If (Rslt.Fields(6).Value = 0 And Rslt.Fields(7).Value <> 0) Or (Rslt.Fields(6).Value = 1 And Rslt.Fields(5).Value = 0) Then
        If Rslt.Fields(5).Value = 1 Then
          If Rslt.Fields(7).Value >= 3 Then
            Nmer = RoundNum(13 * Rslt.Fields(7).Value / 6, 0) * 1.2
          Else
            Nmer = RoundNum(13 * Rslt.Fields(7).Value / 6, 0)
          End If
        Else
          If Rslt.Fields(6).Value = 1 Then
            CntDays_AsthErg(Rslt, DayWeek)
            If DayWeek <> 6 Then
              Nmer = RoundNum(13 / 1.2, 0)
            Else
              Nmer = 13
            End If
          Else
            Nmer = RoundNum(13 * Rslt.Fields(7).Value / 6, 0)
          End If
        End If
      Else
        Nmer = 13
      End If
    End If

    ' Right-pads the count to a three-character column.
    Lin(0) = Lin(0) & Nmer & New String(" ", 3 - Len(CStr(Nmer)))

    ' Wetos(0) and Wetos(1) are the first and last years of the window, and Wetos(2) is the Pros
    ' year. For example, Wim 3 with Mon 5 and Etos 2024 gives March 2024 to March 2025. When Wim
    ' equals Mon, both years are Etos and the whole year matches.
    Wetos(0) = Etos
    Wetos(1) = Etos
    Flg = False
    Wim = Val(Mid(Pros, 5, 2))
    Wetos(2) = Val(Mid(Pros, 1, 4))
    If Wim > Mon Then
      Wetos(0) = Wetos(0) - 1
    End If
    If Wim < Mon Then
      Wetos(1) = Wetos(1) + 1
    End If
    ' Single quotes are doubled so the codes stay inside their SQL literals. A keyset cursor makes
    ' RecordCount usable below.
    Call Rslt1.Open("Select Ketos,Kmonth,KdtAsth1,KdtAsth2,KdtAsth3,KdtAsth4,KdtAsth5,KdtAsth6,KasthDt1,KasthDt2,KasthDt3,KasthDt4,KasthDt5,KasthDt6,KflAsth, " &
    "DaysYear01,DaysYear02,DaysYear03,DaysYear04,DaysYear05,DaysYear06,DaysYear07,DaysYear08,DaysYear09,DaysYear10,DaysYear11,DaysYear12,Kcovid From Kins " &
    "Inner Join KinsIst On Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos " &
    "And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod Where Kins.Ccode='" & Replace(Rslt.Fields(0).Value & "", "'", "''") & "' And Kins.Ecode='" & Replace(Rslt.Fields(1).Value & "", "'", "''") &
    "' And Kapod=0 And " &
    "((Ketos=" & Wetos(0) & " And Kmonth>=" & Wim & ") Or (Ketos=" & Wetos(1) &
    " And Kmonth<=" & Wim & ")) Order By Ketos,Kmonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
    ' When no rows match, nothing is printed and Lin(0) keeps the date and count text.
    If Rslt1.RecordCount > 0 Then
      Rslt1.MoveFirst()
      Do
        If (Rslt1.Fields(0).Value = Wetos(0) And Rslt1.Fields(1).Value >= Wim) Or Rslt1.Fields(0).Value > Wetos(0) Then
          For I = 0 To 5
            ' Values come from KdtAsth1..6. The exception is the anchor month in a year after 2018
            ' that is not the Pros year, where DaysYear columns are read instead.
            If (Rslt1.Fields(1).Value <> Wim Or Rslt1.Fields(0).Value <= 2018) Or (Rslt1.Fields(1).Value = Wim And Rslt1.Fields(0).Value = Wetos(2)) Then
              If Rslt1.Fields(I + 2).Value <> 0 Then
                Flg = True
                ' Values are stored in tenths, so 125 prints as "  12.5 ".
                Wstr = Format(Rslt1.Fields(I + 2).Value / 10, "##0.0") : Wstr = New String(" ", 6 - Len(Wstr)) & Wstr & " "
                Lin(0) = Lin(0) & Wstr
                ' KasthDt holds two ddmmyyyy dates, 16 characters in all, printed as a from-to
                ' range.
                Lin(0) = Lin(0) & Mid(Rslt1.Fields(I + 8).Value, 1, 2) & "/" & Mid(Rslt1.Fields(I + 8).Value, 3, 2) & "/" & Mid(Rslt1.Fields(I + 8).Value, 5, 4) & "-"
                Lin(0) = Lin(0) & Mid(Rslt1.Fields(I + 8).Value, 9, 2) & "/" & Mid(Rslt1.Fields(I + 8).Value, 11, 2) & "/" & Mid(Rslt1.Fields(I + 8).Value, 13, 4) & " "
                ' KflAsth holds one flag character per slot, and "1" prints as yes.
                If Mid(Rslt1.Fields(14).Value, I + 1, 1) = "1" Then
                  Lin(0) = Lin(0) & "Nαι   "
                Else
                  Lin(0) = Lin(0) & "Οχι   "
                End If
                If I <= 2 Then
                  ' Only the first three slots read a Kcovid digit: 1 prints Ιδίου, any other
                  ' non-zero digit prints Τέκνου, and 0 prints nothing.
                  If Val(Mid(Rslt1.Fields(27).Value, I + 1, 1)) <> 0 Then
                    If Val(Mid(Rslt1.Fields(27).Value, I + 1, 1)) = 1 Then
                      Lin(0) = Lin(0) & "Ιδίου "
                    Else
                      Lin(0) = Lin(0) & "Τέκνου"
                    End If
                  End If
                End If
                ' Pads to column 103 before the fixed suffix is added.
                Lin(0) = Lin(0) & New String(" ", 103 - Len(Lin(0)))
                Prt.PutLine(Lin(0) & "3    ", Keys)
                ' Each following line starts with 61 blanks, so it aligns under the first line's
                ' columns without repeating the date and count.
                Lin(0) = New String(" ", 61)
              End If
            Else
              ' DaysYear01..12 are fields 15 to 26, two per slot. Wm picks the second field of the
              ' pair when the row's year is before Wetos(1). For example, I=1 with Wm=1 reads
              ' field 18, DaysYear04.
              If Rslt1.Fields(0).Value < Wetos(1) Then Wm = 1 Else Wm = 0
              If Rslt1.Fields(I * 2 + 15 + Wm).Value <> 0 Then
                Flg = True
                Wstr = Format(Rslt1.Fields(I * 2 + 15 + Wm).Value / 10, "##0.0") : Wstr = New String(" ", 6 - Len(Wstr)) & Wstr & " "
                Lin(0) = Lin(0) & Wstr
                Lin(0) = Lin(0) & Mid(Rslt1.Fields(I + 8).Value, 1, 2) & "/" & Mid(Rslt1.Fields(I + 8).Value, 3, 2) & "/" & Mid(Rslt1.Fields(I + 8).Value, 5, 4) & "-"
                Lin(0) = Lin(0) & Mid(Rslt1.Fields(I + 8).Value, 9, 2) & "/" & Mid(Rslt1.Fields(I + 8).Value, 11, 2) & "/" & Mid(Rslt1.Fields(I + 8).Value, 13, 4) & " "
                If Mid(Rslt1.Fields(14).Value, I + 1, 1) = "1" Then
                  Lin(0) = Lin(0) & "Nαι   "
                Else
                  Lin(0) = Lin(0) & "Οχι   "
                End If
                If I <= 2 Then
                  If Val(Mid(Rslt1.Fields(27).Value, I + 1, 1)) <> 0 Then
                    If Val(Mid(Rslt1.Fields(27).Value, I + 1, 1)) = 1 Then
                      Lin(0) = Lin(0) & "Ιδίου "
                    Else
                      Lin(0) = Lin(0) & "Τέκνου"
                    End If
                  End If
                End If
                Lin(0) = Lin(0) & New String(" ", 103 - Len(Lin(0)))
                Prt.PutLine(Lin(0) & "3    ", Keys)
                Lin(0) = New String(" ", 61)
              End If
            End If
          Next
        End If
        Rslt1.MoveNext()
      Loop Until Rslt1.EOF
      ' When rows exist but every slot is zero, the date and count line is still printed on its
      ' own.
      If Not Flg Then
        Lin(0) = Lin(0) & New String(" ", 103 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "3    ", Keys)
      End If
    End If
    Rslt1.Close() : Rslt1 = Nothing
  End Sub
  '------------------------------------------------------------------------------------------------------------------
  Private Sub PrtSums_AsthErg(ByRef Prt As Lbprint, ByVal Keys As String)
    ' A line of 159 blanks goes before the current Lin(0), and both carry the "3^" suffix.
    Prt.PutLine(New String(" ", 159) & "3^   ", Keys)
    Prt.PutLine(Lin(0) & "3^   ", Keys)
  End Sub
  '------------------------------------------------------------------------------------------------------------------
  Private Sub CntDays_AsthErg(ByRef Rslt As ADODB.Recordset, ByRef DayWeek As Byte)
    ' Gives 0 to 7: one for each filled slot.
    DayWeek = 0
    For I = 0 To 6
      ' Reads the second-to-last field as seven 10-character slots. A slot counts when its first
      ' two characters are not blank.
      If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 2).Value, I * 10 + 1, 2)) <> "" Then
        DayWeek += 1
      End If
    Next
  End Sub
  '------------------------------------------------------------------------------------------------------------------
End Module
