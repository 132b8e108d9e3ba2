' Prints the rows of a yearly per-employee earnings report from a result recordset, writing
' fixed-width lines through Prt.PutLine with a short code appended to the end of each line.
' PrtOne_AnalytMisth formats one employee row from the current record and the per-employee Esums,
' and GenTot_AnalytMisth prints the grand-total row from the running Ysums array.
' GetRstApod_AnalytMisth and GetRestApod_AnalytMisth query MisCon for summed AutEisod amounts from
' ErgAuto for the year Etos, print them as type 15 rows and add them into Ysums(1). Amounts are
' integers in hundredths and are divided by 100 only when printed. Rows are assembled in the
' shared Lin(0) and Wstr strings.
Partial Module LbEktyp

   '------------------------------------------------------------------------------------- GenTot_AnalytMisth
   Private Sub GenTot_AnalytMisth(ByRef Prt As Lbprint, ByVal RstRslt1 As ADODB.Recordset, ByRef Ysums() As Integer)

      ' Ysums(5) is printed as a 4-wide count inside the label. Each figure below is formatted,
      ' replaced by asterisks when it is wider than its column, then left-padded with spaces so
      ' that it is right-aligned.
      Wstr = Format(Ysums(5), "###0")
      If Len(Wstr) > 4 Then Wstr = New String("*", 4)
      Wstr = New String(" ", 4 - Len(Wstr)) & Wstr
      ' The label takes 20 characters and the padding adds 110, so the totals start at column 131.
      ' Detail rows reach the same column after their fixed fields and two dates (112 + 18 = 130).
      Lin(0) = "Γενικά Σύνολα (" & Wstr & ")" & New String(" ", 110)
      Wstr = Format(Ysums(0), "#####0") 'Μήνες απασχόλησης
      If Len(Wstr) > 6 Then Wstr = New String("*", 6)
      Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
      Lin(0) = Lin(0) & Wstr & " "
      ' Ysums(1)=123456 formats as "1234.56" and is padded to "    1234.56". A result longer than
      ' 11 characters prints as 11 asterisks.
      Wstr = Format(Ysums(1) / 100, "######0.00") 'Ακαθάριστες αποδοχές
      If Len(Wstr) > 11 Then Wstr = New String("*", 11)
      Wstr = New String(" ", 11 - Len(Wstr)) & Wstr
      Lin(0) = Lin(0) & Wstr & " "
      Wstr = Format(Ysums(2) / 100, "#####0.00") 'Σ.Α.Ε.Κ
      If Len(Wstr) > 9 Then Wstr = New String("*", 9)
      Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
      Lin(0) = Lin(0) & Wstr & " "
      ' The net amount is gross minus Ysums(2), subtracted in hundredths before the division.
      Wstr = Format((Ysums(1) - Ysums(2)) / 100, "#####0.00") 'Επιτ.Αποδ.
      If Len(Wstr) > 11 Then Wstr = New String("*", 11)
      Wstr = New String(" ", 11 - Len(Wstr)) & Wstr
      Lin(0) = Lin(0) & Wstr & " "
      ' Ysums(4) is filled only by PrtOne_AnalytMisth, from its grossed-up SygAne values.
      Wstr = Format(Ysums(4) / 100, "#####0.00") 'Εργοδ.εισφορές
      If Len(Wstr) > 9 Then Wstr = New String("*", 9)
      Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
      Lin(0) = Lin(0) & Wstr & " "
      Wstr = Format(Ysums(3) / 100, "#####0.00") 'Ασφαλιστικές
      If Len(Wstr) > 9 Then Wstr = New String("*", 9)
      Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
      Lin(0) = Lin(0) & Wstr & " "
      Wstr = Format(Ysums(6) / 100, "#####0.00") 'Φόρος Εισοδήματος
      If Len(Wstr) > 9 Then Wstr = New String("*", 9)
      Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
      ' The four spaces line up with the " " & ApodTyp & " " that detail rows insert at this
      ' point.
      Lin(0) = Lin(0) & Wstr & "    "
      Wstr = Format(Ysums(7) / 100, "#####0.00") 'Επιτιμήσεις-Διαφ.Υπάλ.
      If Len(Wstr) > 9 Then Wstr = New String("*", 9)
      Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
      Lin(0) = Lin(0) & Wstr
      Prt.PutLine(Lin(0) & "2    ", "")

      ' The recordset is expected to sit one past the group's last record, or at EOF. Stepping
      ' back lets the name line read that last record, and the MoveNext below restores the
      ' position.
      If RstRslt1.EOF Then RstRslt1.MoveLast() Else RstRslt1.MovePrevious()
      Prt.PutLine(New String(" ", 213) & "3    ", "")

      ' Fields are addressed from the end of the field list, so this line depends on the query
      ' keeping its last 15 columns in a fixed order.
      Lin(0) = "Επώνυμο/μια : " & RstRslt1.Fields(RstRslt1.Fields.Count - 15).Value & " Α.Φ.Μ.:" & RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value
      Lin(0) = Lin(0) & New String(" ", 214 - Len(Lin(0)))
      Prt.PutLine(Lin(0) & "3#   ", "")
      RstRslt1.MoveNext()

   End Sub
   '----------------------------------------------------------------------------------------- PrtOne_AnalytMisth
   Private Sub PrtOne_AnalytMisth(ByRef Prt As Lbprint, ByVal RstRslt1 As ADODB.Recordset, ByRef Esums() As Integer, ByRef Ysums() As Integer, ByVal Etos As Short, ByRef PosEkp As Integer,
                      ByRef MinDt As String, ByRef Maxdt As String, ByRef ApodTyp As String)

      ' Each text field is cut with Left or Mid and padded to one more than its cut width, so at
      ' least one space separates the columns. A 30-character value keeps 25 characters plus 1
      ' space.
      Lin(0) = Left(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 25) & New String(" ", 26 - Len(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 25)))
      Lin(0) = Lin(0) & Left(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 10) & New String(" ", 11 - Len(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 10)))
      Lin(0) = Lin(0) & Left(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value, 10) & New String(" ", 11 - Len(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value, 10)))
      ' Fields Count-6 and Count-5 share one 21-wide column: up to 16 characters, a space, then up
      ' to 3 characters.
      Lin(0) = Lin(0) & Left(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value, 16) & " " & Left(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 3) & New String(" ", 21 - Len(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value, 16) & " " & Left(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 3)))
      Lin(0) = Lin(0) & Left(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 10) & New String(" ", 11 - Len(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 10)))
      Lin(0) = Lin(0) & RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value & New String(" ", 6 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value))
      Lin(0) = Lin(0) & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 1, 9) & New String(" ", 10 - Len(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 1, 9)))
      Lin(0) = Lin(0) & RstRslt1.Fields(RstRslt1.Fields.Count - 13).Value & New String(" ", 12 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 13).Value))
      ' Field Count-1 is right-aligned in 3 columns, unlike the left-aligned fields before it.
      Lin(0) = Lin(0) & New String(" ", 3 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value)) & RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value & " "

      ' Chr(255) and vbNullChar mark a missing start or end date. They fall back to 1 January and
      ' 31 December of Etos, and because the parameters are ByRef the caller sees these defaults.
      If MinDt = Chr(255) Then MinDt = CStr(Etos) & "0101"
      If Maxdt = "" & vbNullChar & "" Then Maxdt = CStr(Etos) & "1231"
      ' Dates are read as yyyymmdd and printed as dd/mm/yy, so "20230315" becomes "15/03/23".
      Lin(0) = Lin(0) & Mid(MinDt, 7, 2) & "/" & Mid(MinDt, 5, 2) & "/" & Mid(MinDt, 3, 2) & " " & Mid(Maxdt, 7, 2) & "/" & Mid(Maxdt, 5, 2) & "/" & Mid(Maxdt, 3, 2) & " "
      Wstr = Format(Esums(0), "#####0") 'Μήνες απασχόλησης
      If Len(Wstr) > 6 Then Wstr = New String("*", 6)
      Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
      Lin(0) = Lin(0) & Wstr & " "
      Wstr = Format(Esums(1) / 100, "######0.00") 'Ακαθάριστες αποδοχές
      If Len(Wstr) > 11 Then Wstr = New String("*", 11)
      Wstr = New String(" ", 11 - Len(Wstr)) & Wstr
      Lin(0) = Lin(0) & Wstr & " "
      Wstr = Format(Esums(2) / 100, "#####0.00") 'Σ.Α.Ε.Κ
      If Len(Wstr) > 9 Then Wstr = New String("*", 9)
      Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
      Lin(0) = Lin(0) & Wstr & " "
      Wstr = Format((Esums(1) - Esums(2)) / 100, "#####0.00") 'Επιτ.Αποδ.
      If Len(Wstr) > 11 Then Wstr = New String("*", 11)
      Wstr = New String(" ", 11 - Len(Wstr)) & Wstr
      Lin(0) = Lin(0) & Wstr & " "
      ' Esums(3) is grossed up by PosEkp, which is held in hundredths of a percent. PosEkp=1000
      ' gives (100-10)/100 = 0.9, so Esums(3)=9000 becomes 10000 after RoundNum to 0 places.
      Dim SygAne As Integer = RoundNum(Esums(3) / ((100 - PosEkp / 100) / 100), 0)
      ' Only this column is added into Ysums here, and the printed employer column shows SygAne
      ' rather than a raw Esums value.
      Ysums(4) = Ysums(4) + SygAne
      Wstr = Format(SygAne / 100, "#####0.00") 'Εργοδ.εισφορές
      If Len(Wstr) > 9 Then Wstr = New String("*", 9)
      Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
      Lin(0) = Lin(0) & Wstr & " "
      Wstr = Format(Esums(3) / 100, "#####0.00") 'Ασφαλιστικές
      If Len(Wstr) > 9 Then Wstr = New String("*", 9)
      Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
      Lin(0) = Lin(0) & Wstr & " "
      Wstr = Format(Esums(5) / 100, "#####0.00") 'Φόρος Εισοδήματος
      If Len(Wstr) > 9 Then Wstr = New String("*", 9)
      Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
      ' ApodTyp is inserted between the tax column and the Esums(4) column.
      Lin(0) = Lin(0) & Wstr & " " & ApodTyp & " "
      Wstr = Format(Esums(4) / 100, "#####0.00") 'Επιτιμήσεις-Διαφ.Υπάλ
      If Len(Wstr) > 9 Then Wstr = New String("*", 9)
      Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
      Lin(0) = Lin(0) & Wstr & " "
      ' The second argument is built from Fields(0) padded to 47, Fields(0) again padded to 10,
      ' and Fields(1) padded to 10.
      Prt.PutLine(Lin(0) & "2    ", RstRslt1.Fields(0).Value & New String(" ", 47 - Len(RstRslt1.Fields(0).Value)) &
           RstRslt1.Fields(0).Value &
           New String(" ", 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value &
           New String(" ", 10 - Len(RstRslt1.Fields(1).Value)))
   End Sub
   '-------------------------------------------------------------------------------------------- GetRstApod_AnalytMisth
   Private Sub GetRstApod_AnalytMisth(ByRef Prt As Lbprint, ByVal RstRslt1 As ADODB.Recordset, ByRef Ysums() As Integer, ByVal Etos As Short)
      Dim Rst1 As New ADODB.Recordset, Rst2 As New ADODB.Recordset
      ' Steps back to the group's last record, in the same way as GenTot_AnalytMisth, and the
      ' MoveNext at the end restores the position.
      If RstRslt1.EOF Then
         RstRslt1.MoveLast()
      Else
         RstRslt1.MovePrevious()
      End If
      ' Single quotes are doubled so that the company code fits in the SQL literal. Only employees
      ' with EypalOrom 3 or 5 are selected.
      Rst1.Open("Select Ecode,Eepon,Eonoma,EonomPat,Eodos,Earithm,Epolh,Etk,Eafm,Etekna From Ergaz Where Ccode='" &
                        Replace(Trim(RstRslt1.Fields(0).Value), "'", "''") & "' And EypalOrom In (3,5)", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
      ' Do...Loop While runs its body before testing EOF, so the RecordCount check keeps an empty
      ' set from being read.
      If Rst1.RecordCount > 0 Then
         Do
            ' Rst2 is reopened for each employee and closed at the end of the pass. The year
            ' filter matches rows whose AutDat1 ends in the four digits of Etos.
            Rst2.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(RstRslt1.Fields(0).Value), "'", "''") & "' And Ecode='" & Replace(Trim(Rst1.Fields(0).Value), "'", "''") & "' And Right(AutDat1,4)=" & Etos, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
            ' A Null sum (no matching rows) or a zero sum prints nothing and adds nothing to
            ' Ysums(1).
            If Not IsDBNull(Rst2.Fields(0).Value) Then
               If Rst2.Fields(0).Value <> 0 Then
                  Ysums(1) += Rst2.Fields(0).Value
                  Lin(0) = Left(Rst1.Fields(1).Value, 25) & New String(" ", 26 - Len(Left(Rst1.Fields(1).Value, 25)))
                  Lin(0) = Lin(0) & Left(Rst1.Fields(2).Value, 10) & New String(" ", 11 - Len(Left(Rst1.Fields(2).Value, 10)))
                  Lin(0) = Lin(0) & Left(Rst1.Fields(3).Value, 10) & New String(" ", 11 - Len(Left(Rst1.Fields(3).Value, 10)))
                  Lin(0) = Lin(0) & Left(Rst1.Fields(4).Value, 16) & " " & Left(Rst1.Fields(5).Value, 3) & New String(" ", 21 - Len(Left(Rst1.Fields(4).Value, 16) & " " & Left(Rst1.Fields(5).Value, 3)))
                  Lin(0) = Lin(0) & Left(Rst1.Fields(6).Value, 10) & New String(" ", 11 - Len(Left(Rst1.Fields(6).Value, 10)))
                  Lin(0) = Lin(0) & Rst1.Fields(7).Value & New String(" ", 6 - Len(Rst1.Fields(7).Value))
                  Lin(0) = Lin(0) & Mid(Rst1.Fields(8).Value, 1, 9) & New String(" ", 10 - Len(Mid(Rst1.Fields(8).Value, 1, 9)))
                  Lin(0) = Lin(0) & New String(" ", 3 - Len(Rst1.Fields(9).Value)) & Rst1.Fields(9).Value & " "
                  Lin(0) = Lin(0) & New String(" ", 25)
                  Wstr = Format((Rst2.Fields(0).Value) / 100, "######0.00") 'Ακαθάριστες αποδοχές
                  If Len(Wstr) > 11 Then Wstr = New String("*", 11)
                  Wstr = New String(" ", 11 - Len(Wstr)) & Wstr
                  ' The same amount is printed again, after 11 blanks, in a second 11-wide column.
                  Lin(0) = Lin(0) & Wstr & New String(" ", 11)
                  Wstr = Format((Rst2.Fields(0).Value) / 100, "#####0.00") 'Ασφαλιστικές εισφορές
                  If Len(Wstr) > 11 Then Wstr = New String("*", 11)
                  Wstr = New String(" ", 11 - Len(Wstr)) & Wstr
                  ' The fixed " 15 " matches the ApodTyp value "15" that GetRestApod_AnalytMisth
                  ' uses for the same kind of amount.
                  Lin(0) = Lin(0) & Wstr & New String(" ", 30) & " 15 " & New String(" ", 10)
                  Prt.PutLine(Lin(0) & "2    ", RstRslt1.Fields(0).Value & New String(" ", 47 - Len(RstRslt1.Fields(0).Value)) &
                       RstRslt1.Fields(0).Value & New String(" ", 10 - Len(RstRslt1.Fields(0).Value)) & Rst1.Fields(0).Value & New String(" ", 10 - Len(Rst1.Fields(0).Value)))
               End If
            End If
            Rst2.Close()
            Rst1.MoveNext()
         Loop While Not Rst1.EOF
         ' The closing line is printed once after the loop, and only when the query returned
         ' employees.
         Prt.PutLine(New String(" ", 214) & "2^   ", "")
      End If
      Rst1.Close()
      Rst2 = Nothing
      Rst1 = Nothing
      RstRslt1.MoveNext()
   End Sub
   Private Sub GetRestApod_AnalytMisth(ByRef Prt As Lbprint, ByVal RstRslt1 As ADODB.Recordset, ByRef Esums() As Integer, ByRef Ysums() As Integer, ByVal Etos As Short, ByRef PosEkp As Integer,
                                       ByRef MinDt As String, ByRef Maxdt As String, ByRef ApodTyp As String)
      Dim Rst8 As New ADODB.Recordset
      ' Clears the sums so that the row printed below carries only the AutEisod total. Because
      ' Esums(3) is zero, SygAne is 0 and Ysums(4) is left unchanged.
      Esums(0) = 0 'Μήνες απασχόλησης
      Esums(1) = 0 'Ακαθάριστα αποδοχές
      Esums(2) = 0 'Σ.Α.Ε.Κ.
      Esums(3) = 0 'Εργοδ.εισφορές
      Esums(4) = 0 'Επιτιμήσεις-Διαφ.Υπαλ.
      Esums(5) = 0 'Φόρος Εισοδήματος

      ' The subquery limits the sum to the company's employees whose first 9 Eafm characters equal
      ' the first 9 characters of field Count-2. That is the value PrtOne_AnalytMisth prints in
      ' its 10-wide column.
      Rst8.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(RstRslt1.Fields(0).Value), "'", "''") &
                    "' And Right(AutDat1,4)=" & Etos & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt1.Fields(0).Value & "", "'", "''") &
                "' And Left(Eafm,9)='" & Replace(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 9), "'", "''") & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
      If Not IsDBNull(Rst8.Fields(0).Value) Then
         If Rst8.Fields(0).Value <> 0 Then Esums(1) = Rst8.Fields(0).Value
      End If
      Rst8.Close()
      ' A row is printed only for a non-zero sum. ApodTyp is ByRef, so "15" stays set in the
      ' caller afterwards.
      If Esums(1) <> 0 Then
         Ysums(1) += Esums(1)
         ApodTyp = "15"
         PrtOne_AnalytMisth(Prt, RstRslt1, Esums, Ysums, Etos, PosEkp, MinDt, Maxdt, ApodTyp)
      End If
      Rst8 = Nothing
   End Sub

End Module
