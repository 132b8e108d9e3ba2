' Prints one block of payroll accounting entries, taking each amount from the LogArth arrays at
' the row or column chosen by the module-level I. Amounts are kept in hundredths. Each one is
' formatted into an 83-character line that ends with its account code and the amount, either in a
' left column added to Wlong(0) or in a right column added to Wlong(1). When PerErg is set, the
' advance, loan and payee lines are replaced by a pass over a bookmark range of RstRslt1: each
' matching work record is loaded into Prtkin, scaled by a cost percentage and passed in groups to
' PrtErg. The block closes with a column-totals line. For periods that include month 8, a further
' total is built from employee counts read through MisCon. FrstTm, PrtTit, KostNo, Oerg and Werg
' are changed here and returned to the caller.
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Partial Module LbEktyp

  Private Sub PrtOne_LogArth(ByRef Prt As Lbprint, _
                             ByRef Prtkin As Lbprog.Kinrec, ByRef Arth As LogArth, _
                             ByRef RstRslt1 As Recordset, ByRef RstRslt2 As Recordset, _
                             ByRef RecNo() As Object, ByVal TotEt As Boolean, _
                             ByVal PerErg As Boolean, ByVal PerYpo As Boolean, _
                             ByVal PerCost As Boolean, ByVal OnePage As Boolean, _
                             ByRef Wlong() As Integer, ByRef Werg() As Integer, _
                             ByVal Etos As Integer, _
                             ByVal Mon1 As Byte, ByVal Mon2 As Byte, _
                             ByRef Oerg As String, ByRef Ocomp As String, _
                             ByRef Okost As String, ByRef Oepon As String, _
                             ByRef Oper As String, ByRef KostNo As Byte, _
                             ByVal PrtProk As Boolean, ByRef Oypo As String, _
                             ByRef FrstTm As Boolean, ByRef PrtTit As Boolean, _
                             ByVal PerKin As Boolean)

    '----------------------------------------------------------------
    ' Εμφανίζει μια εγγραφή από τα λογιστικά αρθρα.
    '----------------------------------------------------------------
    Dim Rst3 As New Recordset
    ' Starts at 100, so the factor Kostos / 100 is 1 and work amounts are taken whole when no cost
    ' applies. Once the work loop assigns it, the value stays for later records in the same call.
    Dim Kostos As Single = 100
    ' Holds the month-8 employee count summed over the two queries near the end.
    Dim Wcnt As Integer

    ' Passed as the second argument of every body line, while spacer and totals lines pass an
    ' empty string. Ocomp must be at most 10 characters, because StrDup throws on a negative
    ' count.
    Dim Oheader As String = _
    Ocomp & StrDup(47 - Len(Ocomp), " ") & _
            Ocomp & StrDup(10 - Len(Ocomp), " ") & _
            Oypo & StrDup(47 - Len(Ocomp & StrDup(10 - Len(Ocomp), " ") & Oypo), " ")

    If PerCost Then
      ' Cost heading: Okost followed by the slice of RstRslt2 field 1 whose start and length come
      ' from the first entry of Codes(5). It is padded to 83 characters before the control suffix.
      Lin(0) = Okost & " " & _
          Mid$(RstRslt2.Fields(1).Value, Codes(5).FldStart(0), Codes(5).FldLen(0))
      Prt.PutLine(Lin(0) & StrDup(83 - Len(Lin(0)), " ") & "1^   ", Oheader)
    End If

    If Not OnePage Or I = 0 Then
      If PrtTit Then
        ' From the second block onward, a PerKin report gets an empty 83-character line with
        ' suffix "2#   " before the title. FrstTm is cleared just below, so only the first block
        ' skips it.
        If PerKin And Not FrstTm Then Prt.PutLine(StrDup(83, " ") & "2#   ", "")
        Prt.PutLine(Oepon & StrDup(83 - Len(Oepon), " ") & "1^   ", Oheader)
      End If
      If PerYpo Then Prt.PutLine(Oper & StrDup(83 - Len(Oper), " ") & "1^   ", Oheader)
    End If

    ' With OnePage the totals are not reset, so whatever Wlong holds on entry carries into this
    ' block's totals line, and the figures add up over successive calls.
    If Not OnePage Then Wlong(0) = 0 : Wlong(1) = 0

    ' Sub-heading naming the payment kind, printed only in detailed mode. I = 0 uses FixApod(0), I
    ' = 1 uses fixed text, and higher values skip one entry. For example, I = 2 prints FixApod(3).
    If Not TotEt And Not OnePage And PrtTit Then
      Select Case I
        Case 0
          Lin(0) = FixApod(I)
        Case 1
          Lin(0) = "Δώρα"
        Case Else
          Lin(0) = FixApod(I + 1)
      End Select
      Lin(0) = Lin(0) & StrDup(83 - Len(Lin(0)), " ")
      Prt.PutLine(Lin(0) & "1^   ", Oheader)
    End If
    ' Cleared after the first block so the separator line above is printed for each later PerKin
    ' block.
    FrstTm = False

    ' Left-column layout: a 35-character label, the account code, a space, the amount
    ' right-aligned in 13 characters, then 18 spaces. With a 16-character code this gives 35 + 16
    ' + 1 + 13 + 18 = 83. For example, 123456 hundredths formats as "1,234.56" and gets 5 leading
    ' spaces.
    If Arth.DypaAxia(I, 0) <> 0 Then
      Lin(0) = "Αμοιβές Εμμισθου Προσ/κού          " & _
          Arth.DypaLogs(I) & " "
      Wstr = Format(Arth.DypaAxia(I, 0) / 100, "##,###,##0.00")
      ' Keeps the column 13 wide. 99,999,999.99 just fits, but 10000000000 hundredths formats as
      ' "100,000,000.00" (14 characters) and prints as 13 asterisks, while its full value is still
      ' added to the total.
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DypaAxia(I, 0)
    End If

    ' Column 10 is read at row I, but the account code comes from the fixed DypaLogs(10), unlike
    ' the first line, which uses DypaLogs(I).
    If Arth.DypaAxia(I, 10) <> 0 Then
      Lin(0) = "Αμοιβές Εμμισθου Προσ/κού Εκτακτα  " & _
          Arth.DypaLogs(10) & " "
      Wstr = Format(Arth.DypaAxia(I, 10) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DypaAxia(I, 10)
    End If

    If I = 0 Then
      If Arth.DypaAxia(8, 0) <> 0 Then
        Lin(0) = "Αμοιβές Εμμισθου Προσ/κού Υπερωρία " & _
            Arth.DypaLogs(8) & " "
        Wstr = Format(Arth.DypaAxia(8, 0) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(0) += Arth.DypaAxia(8, 0)
      End If

      If Arth.DypaAxia(9, 0) <> 0 Then
        Lin(0) = "Αμοιβές Εμμισθου Προσ/κού Aσθένεια " & _
            Arth.DypaLogs(9) & " "
        Wstr = Format(Arth.DypaAxia(9, 0) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(0) += Arth.DypaAxia(9, 0)
      End If
    End If

    If Arth.DhmAxia(I, 0) <> 0 Then
      Lin(0) = "Αμοιβές Ημ/σθιου Προσ/κού          " & _
          Arth.DhmLogs(I) & " "
      Wstr = Format(Arth.DhmAxia(I, 0) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DhmAxia(I, 0)
    End If

    If Arth.DhmAxia(I, 10) <> 0 Then
      Lin(0) = "Αμοιβές Ημ/σθιου Προσ/κού Εκτακτα  " & _
          Arth.DhmLogs(10) & " "
      Wstr = Format(Arth.DhmAxia(I, 10) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DhmAxia(I, 10)
    End If

    If I = 0 Then
      If Arth.DhmAxia(8, 0) <> 0 Then
        Lin(0) = "Αμοιβές Ημ/σθιου Προσ/κού Υπερωρία " & _
            Arth.DhmLogs(8) & " "
        Wstr = Format(Arth.DhmAxia(8, 0) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(0) += Arth.DhmAxia(8, 0)
      End If

      If Arth.DhmAxia(9, 0) <> 0 Then
        Lin(0) = "Αμοιβές Ημ/σθιου Προσ/κού Aσθένεια " & _
            Arth.DhmLogs(9) & " "
        Wstr = Format(Arth.DhmAxia(9, 0) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(0) += Arth.DhmAxia(9, 0)
      End If
    End If

    ' DepagAxia1 is indexed (J, I), the other way round from the row-I arrays, and J covers 11
    ' entries. The label prefix is 22 characters and the name is cut to 13, so the padding to 35
    ' never goes negative.
    For J = 0 To 10
      If Arth.DepagAxia1(J, I) <> 0 Then
        Lin(0) = "Αμοιβές Ελευθ.Επαγγ.  " & _
            Mid(Arth.DepagLogs1(J, 2), 1, 13)
        Lin(0) = Lin(0) & StrDup(35 - Len(Lin(0)), " ") & _
             Arth.DepagLogs1(J, 0) & " "
        Wstr = Format(Arth.DepagAxia1(J, I) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(0) += Arth.DepagAxia1(J, I)
      End If
    Next J

    ' DempAxia and DtritAxia take their account codes from fixed slots of DempLogs and DtritLogs,
    ' not from a slot chosen by I.
    If Arth.DempAxia(I, 0) <> 0 Then
      Lin(0) = "Αμοιβές Αμοιβών ΔΣ                 " & _
          Arth.DempLogs(0) & " "
      Wstr = Format(Arth.DempAxia(I, 0) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DempAxia(I, 0)
    End If

    If Arth.DtritAxia(I, 0) <> 0 Then
      Lin(0) = "Αμοιβές Διαφόρων Τρίτων            " & _
          Arth.DtritLogs(0) & " "
      Wstr = Format(Arth.DtritAxia(I, 0) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DtritAxia(I, 0)
    End If

    ' Columns 1 to 3 of each array, with codes 11 to 13 or 1 to 3, are still left-column amounts
    ' added to Wlong(0).
    If Arth.DypaAxia(I, 1) <> 0 Then
      Lin(0) = "Εργοδ.Εισ.Εμμισθου Προσ/κου ΙΚΑ    " & _
          Arth.DypaLogs(11) & " "
      Wstr = Format(Arth.DypaAxia(I, 1) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DypaAxia(I, 1)
    End If

    If Arth.DypaAxia(I, 2) <> 0 Then
      Lin(0) = "Εργοδ.Εισ.Εμμισθου Προσ/κου Επι/κα " & _
          Arth.DypaLogs(12) & " "
      Wstr = Format(Arth.DypaAxia(I, 2) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DypaAxia(I, 2)
    End If

    If Arth.DypaAxia(I, 3) <> 0 Then
      Lin(0) = "Εργοδ.Εισ.Εμμισθου Προσ/κου Λοιπών " & _
          Arth.DypaLogs(13) & " "
      Wstr = Format(Arth.DypaAxia(I, 3) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DypaAxia(I, 3)
    End If

    If Arth.DhmAxia(I, 1) <> 0 Then
      Lin(0) = "Εργοδ.Εισ.Ημ/σθιου Προσ/κου ΙΚΑ    " & _
          Arth.DhmLogs(11) & " "
      Wstr = Format(Arth.DhmAxia(I, 1) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DhmAxia(I, 1)
    End If

    If Arth.DhmAxia(I, 2) <> 0 Then
      Lin(0) = "Εργοδ.Εισ.Ημ/σθιου Προσ/κου Επι/κα " & _
          Arth.DhmLogs(12) & " "
      Wstr = Format(Arth.DhmAxia(I, 2) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DhmAxia(I, 2)
    End If

    If Arth.DhmAxia(I, 3) <> 0 Then
      Lin(0) = "Εργοδ.Εισ.Ημ/σθιου Προσ/κου Λοιπών " & _
          Arth.DhmLogs(13) & " "
      Wstr = Format(Arth.DhmAxia(I, 3) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DhmAxia(I, 3)
    End If

    ' DepagAxia2 is one-dimensional and not indexed by I, so its slots print only in the I = 0
    ' block to avoid repeating them in every block.
    If I = 0 Then
      If Arth.DepagAxia2(0) <> 0 Then
        Lin(0) = "Εργοδ.Εισ. Ελευθ. Επαγγ. ΙΚΑ       " & _
            Arth.DepagLogs2(0) & " "
        Wstr = Format(Arth.DepagAxia2(0) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(0) += Arth.DepagAxia2(0)
      End If

      If Arth.DepagAxia2(1) <> 0 Then
        Lin(0) = "Εργοδ.Εισ. Ελευθ. Επαγγ. Επι/κα    " & _
            Arth.DepagLogs2(1) & " "
        Wstr = Format(Arth.DepagAxia2(1) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(0) += Arth.DepagAxia2(1)
      End If

      If Arth.DepagAxia2(2) <> 0 Then
        Lin(0) = "Εργοδ.Εισ. Ελευθ. Επαγγ. Λοιπών    " & _
            Arth.DepagLogs2(2) & " "
        Wstr = Format(Arth.DepagAxia2(2) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(0) += Arth.DepagAxia2(2)
      End If
    End If

    If Arth.DempAxia(I, 1) <> 0 Then
      Lin(0) = "Εργοδ.Εισ. Αμοιβών ΔΣ ΙΚΑ          " & _
          Arth.DempLogs(1) & " "
      Wstr = Format(Arth.DempAxia(I, 1) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DempAxia(I, 1)
    End If

    If Arth.DempAxia(I, 2) <> 0 Then
      Lin(0) = "Εργοδ.Εισ. Αμοιβών ΔΣ Επι/κα       " & _
          Arth.DempLogs(2) & " "
      Wstr = Format(Arth.DempAxia(I, 2) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DempAxia(I, 2)
    End If

    If Arth.DempAxia(I, 3) <> 0 Then
      Lin(0) = "Εργοδ.Εισ. Αμοιβών ΔΣ Λοιπών       " & _
          Arth.DempLogs(3) & " "
      Wstr = Format(Arth.DempAxia(I, 3) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DempAxia(I, 3)
    End If

    If Arth.DtritAxia(I, 1) <> 0 Then
      Lin(0) = "Εργοδ.Εισ. Τρίτων ΙΚΑ              " & _
          Arth.DtritLogs(1) & " "
      Wstr = Format(Arth.DtritAxia(I, 1) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DtritAxia(I, 1)
    End If

    If Arth.DtritAxia(I, 2) <> 0 Then
      Lin(0) = "Εργοδ.Εισ. Τρίτων Επι/κα           " & _
          Arth.DtritLogs(2) & " "
      Wstr = Format(Arth.DtritAxia(I, 2) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DtritAxia(I, 2)
    End If

    If Arth.DtritAxia(I, 3) <> 0 Then
      Lin(0) = "Εργοδ.Εισ. Τρίτων Λοιπών           " & _
          Arth.DtritLogs(3) & " "
      Wstr = Format(Arth.DtritAxia(I, 3) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DtritAxia(I, 3)
    End If

    If Arth.DypaAxia(I, 4) <> 0 Then
      Lin(0) = "Εργ.Εισ.Εμμισθου Προσ/κου Χαρ/ΟΓΑ  " & _
          Arth.DypaLogs(14) & " "
      Wstr = Format(Arth.DypaAxia(I, 4) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DypaAxia(I, 4)
    End If

    If Arth.DhmAxia(I, 4) <> 0 Then
      Lin(0) = "Εργ.Εισ.Ημ/σθιου Προσ/κου Χαρ/ΟΓΑ  " & _
          Arth.DhmLogs(14) & " "
      Wstr = Format(Arth.DhmAxia(I, 4) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DhmAxia(I, 4)
    End If

    ' The I = 0 test and the amount test are combined in one If, which prints this DepagAxia2 slot
    ' only once, like the grouped block above.
    If I = 0 And Arth.DepagAxia2(3) <> 0 Then
      Lin(0) = "Εργ.Εισ. Ελευθ. Επαγγ. Χαρ/ΟΓΑ     " & _
          Arth.DepagLogs2(3) & " "
      Wstr = Format(Arth.DepagAxia2(3) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DepagAxia2(3)
    End If

    If Arth.DempAxia(I, 4) <> 0 Then
      Lin(0) = "Εργ.Εισ. Αμοιβών ΔΣ Χαρ/ΟΓΑ        " & _
          Arth.DempLogs(4) & " "
      Wstr = Format(Arth.DempAxia(I, 4) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DempAxia(I, 4)
    End If

    If Arth.DtritAxia(I, 4) <> 0 Then
      Lin(0) = "Εργ.Εισ. Τριτων Χαρ/ΟΓΑ            " & _
          Arth.DtritLogs(4) & " "
      Wstr = Format(Arth.DtritAxia(I, 4) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.DtritAxia(I, 4)
    End If

    ' Right-column layout: 14 spaces shift the 13-character amount past the left column, and 4
    ' spaces follow it. Since 14 + 13 + 4 = 31 = 13 + 18, the line still ends at 83. Names are cut
    ' to 34 characters so at least one pad space remains. J covers 41 entries and the amount is
    ' added to Wlong(1).
    For J = 0 To 40
      If Arth.DtamAxia(J, I) <> 0 Then
        Lin(0) = Mid$(Arth.DtamLogs(J, 2), 1, 34)
        Lin(0) = Lin(0) & StrDup(35 - Len(Lin(0)), " ") & _
             Arth.DtamLogs(J, 0) & " "
        Wstr = Format(Arth.DtamAxia(J, I) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(1) += Arth.DtamAxia(J, I)
      End If
    Next J

    ' From here to the totals, every amount goes to the right column and to Wlong(1): column 11,
    ' tax in column 6, column 12, and column 5.
    If Arth.DypaAxia(I, 11) <> 0 Then
      Lin(0) = "Επιδοτήση ΟΑΕΔ                     " & _
          Arth.DypaLogs(20) & " "
      Wstr = Format(Arth.DypaAxia(I, 11) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DypaAxia(I, 11)
    End If

    If Arth.DypaAxia(I, 6) <> 0 Then
      Lin(0) = "Φόρος Εμμισθου Προσωπικού          " & _
          Arth.DypaLogs(16) & " "
      Wstr = Format(Arth.DypaAxia(I, 6) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DypaAxia(I, 6)
    End If

    If Arth.DypaAxia(I, 12) <> 0 Then
      ' The code is padded to 17 characters instead of taking one trailing space, so the amount
      ' stays aligned when the code is shorter than 16. A code longer than 17 makes StrDup throw.
      Lin(0) = "Εισφορά Αλληλεγύης Εμμισ.Προσ.     " & _
          Arth.DypaLogs(21) & StrDup(17 - Len(Arth.DypaLogs(21)), " ")
      Wstr = Format(Arth.DypaAxia(I, 12) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DypaAxia(I, 12)
    End If

    If Arth.DhmAxia(I, 11) <> 0 Then
      Lin(0) = "Επιδοτήση ΟΑΕΔ                     " & _
          Arth.DhmLogs(20) & " "
      Wstr = Format(Arth.DhmAxia(I, 11) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DhmAxia(I, 11)
    End If

    If Arth.DhmAxia(I, 6) <> 0 Then
      Lin(0) = "Φόρος Ημ/σθιου Προσωπικού          " & _
          Arth.DhmLogs(16) & " "
      Wstr = Format(Arth.DhmAxia(I, 6) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DhmAxia(I, 6)
    End If

    If Arth.DhmAxia(I, 12) <> 0 Then
      Lin(0) = "Εισφορά Αλληλεγγύης Ημ/σθ.Προσ.    " & _
          Arth.DhmLogs(21) & StrDup(17 - Len(Arth.DhmLogs(21)), " ")
      Wstr = Format(Arth.DhmAxia(I, 12) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DhmAxia(I, 12)
    End If

    If I = 0 And Arth.DepagAxia2(5) <> 0 Then
      Lin(0) = "Φόρος Ελευθερων Επαγγελματιών      " & _
          Arth.DepagLogs2(5) & " "
      Wstr = Format(Arth.DepagAxia2(5) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DepagAxia2(5)
    End If

    If Arth.DempAxia(I, 6) <> 0 Then
      Lin(0) = "Φόρος Αμοιβών ΔΣ                   " & _
          Arth.DempLogs(6) & " "
      Wstr = Format(Arth.DempAxia(I, 6) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DempAxia(I, 6)
    End If

    If Arth.DempAxia(I, 10) <> 0 Then
      Lin(0) = "Εισφορά Αλληλεγύης Αμοιβών ΔΣ      " & _
          Arth.DempLogs(10) & StrDup(17 - Len(Arth.DempLogs(10)), " ")
      Wstr = Format(Arth.DempAxia(I, 10) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DempAxia(I, 10)
    End If

    If Arth.DtritAxia(I, 6) <> 0 Then
      Lin(0) = "Φόρος Τρίτων                       " & _
          Arth.DtritLogs(6) & " "
      Wstr = Format(Arth.DtritAxia(I, 6) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DtritAxia(I, 6)
    End If

    ' Column 5 of each array is printed after the tax lines, even though its slot number is lower,
    ' so the printed order follows these statements and not slot order.
    If Arth.DypaAxia(I, 5) <> 0 Then
      Lin(0) = "Χαρτ./ΟΓΑ Εμμισθου Προσωπικού      " & _
          Arth.DypaLogs(15) & " "
      Wstr = Format(Arth.DypaAxia(I, 5) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DypaAxia(I, 5)
    End If

    If Arth.DhmAxia(I, 5) <> 0 Then
      Lin(0) = "Χαρτ./ΟΓΑ Ημ/σθιου Προσωπικού      " & _
          Arth.DhmLogs(15) & " "
      Wstr = Format(Arth.DhmAxia(I, 5) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DhmAxia(I, 5)
    End If

    If I = 0 And Arth.DepagAxia2(4) <> 0 Then
      Lin(0) = "Χαρτ./ΟΓΑ Ελευθέρων Επαγγελματιών  " & _
          Arth.DepagLogs2(4) & " "
      Wstr = Format(Arth.DepagAxia2(4) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DepagAxia2(4)
    End If

    If Arth.DempAxia(I, 5) <> 0 Then
      Lin(0) = "Χαρτ./ΟΓΑ Αμοιβών ΔΣ               " & _
          Arth.DempLogs(5) & " "
      Wstr = Format(Arth.DempAxia(I, 5) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DempAxia(I, 5)
    End If

    If Arth.DtritAxia(I, 5) <> 0 Then
      Lin(0) = "Χαρτ./ΟΓΑ Τρίτων                   " & _
          Arth.DtritLogs(5) & " "
      Wstr = Format(Arth.DtritAxia(I, 5) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(1) += Arth.DtritAxia(I, 5)
    End If

    If I = 0 Then       ' Τα εξοδα μόνο την πρώτη φορά.
      For J = 0 To 4
        If Arth.DexodoAxia(J) <> 0 Then
          ' Labels come from GlParam.Exoda and must be at most 35 characters for the padding.
          ' DexodoAxia and DexodoLogs are one-dimensional, covering five slots.
          Lin(0) = GlParam.Exoda(J) & StrDup(35 - Len(GlParam.Exoda(J)), " ") & _
               Arth.DexodoLogs(J) & " "
          Wstr = Format(Arth.DexodoAxia(J) / 100, "##,###,##0.00")
          If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
          Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
          Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
          Prt.PutLine(Lin(0) & "2    ", Oheader)
          Wlong(1) += Arth.DexodoAxia(J)
        End If
      Next J
    End If

    ' Without PerErg, the advance, loan and payee amounts come from the precomputed arrays. With
    ' PerErg, the Else branch rebuilds them from individual work records instead.
    If Not PerErg Then
      If Arth.DypaAxia(I, 7) <> 0 Then
        Lin(0) = "Προκαταβολές Εμμισθου Προσωπικού   " & _
            Arth.DypaLogs(17) & " "
        Wstr = Format(Arth.DypaAxia(I, 7) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(1) += Arth.DypaAxia(I, 7)
      End If

      If Arth.DypaAxia(I, 8) <> 0 Then
        Lin(0) = "Δάνεια Εμμισθου Προσωπικού         " & _
            Arth.DypaLogs(18) & " "
        Wstr = Format(Arth.DypaAxia(I, 8) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(1) += Arth.DypaAxia(I, 8)
      End If

      If Arth.DypaAxia(I, 9) <> 0 Then
        Lin(0) = "Δικαιούχοι Αμοιβών Εμμισθου Προσ.  " & _
            Arth.DypaLogs(19) & " "
        Wstr = Format(Arth.DypaAxia(I, 9) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(1) += Arth.DypaAxia(I, 9)
      End If

      If Arth.DhmAxia(I, 7) <> 0 Then
        Lin(0) = "Προκαταβολές Ημ/σθιου Προσωπικού   " & _
            Arth.DhmLogs(17) & " "
        Wstr = Format(Arth.DhmAxia(I, 7) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(1) += Arth.DhmAxia(I, 7)
      End If

      If Arth.DhmAxia(I, 8) <> 0 Then
        Lin(0) = "Δάνεια Ημ/σθιου Προσωπικού         " & _
            Arth.DhmLogs(18) & " "
        Wstr = Format(Arth.DhmAxia(I, 8) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(1) += Arth.DhmAxia(I, 8)
      End If

      If Arth.DhmAxia(I, 9) <> 0 Then
        Lin(0) = "Δικαιούχοι Αμοιβών Ημ/σθιου Προσ.  " & _
            Arth.DhmLogs(19) & " "
        Wstr = Format(Arth.DhmAxia(I, 9) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(1) += Arth.DhmAxia(I, 9)
      End If

      If Arth.DempAxia(I, 9) <> 0 Then
        Lin(0) = "Δικαιούχοι Αμοιβών ΔΣ              " & _
            Arth.DempLogs(9) & " "
        Wstr = Format(Arth.DempAxia(I, 9) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
        Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
        Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
        Prt.PutLine(Lin(0) & "2    ", Oheader)
        Wlong(1) += Arth.DempAxia(I, 9)
      End If
      If I = 0 Then
        If Arth.DepagAxia2(6) <> 0 Then
          Lin(0) = "Προκαταβολές Ελευθ. Επαγγ.         " & _
              Arth.DepagLogs2(6) & " "
          Wstr = Format(Arth.DepagAxia2(6) / 100, "##,###,##0.00")
          If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
          Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
          Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
          Prt.PutLine(Lin(0) & "2    ", Oheader)
          Wlong(1) += Arth.DepagAxia2(6)
        End If

        If Arth.DepagAxia2(7) <> 0 Then
          Lin(0) = "Δάνεια Ελευθ. Επαγγ.               " & _
              Arth.DepagLogs2(7) & " "
          Wstr = Format(Arth.DepagAxia2(7) / 100, "##,###,##0.00")
          If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
          Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
          Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
          Prt.PutLine(Lin(0) & "2    ", Oheader)
          Wlong(1) += Arth.DepagAxia2(7)
        End If

        If Arth.DepagAxia2(8) <> 0 Then
          Lin(0) = "Δικαιούχοι Αμοιβών Ελευθ. Επαγγ.   " & _
              Arth.DepagLogs2(8) & " "
          Wstr = Format(Arth.DepagAxia2(8) / 100, "##,###,##0.00")
          If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
          Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
          Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
          Prt.PutLine(Lin(0) & "2    ", Oheader)
          Wlong(1) += Arth.DepagAxia2(8)
        End If

        If Arth.DempAxia(I, 7) <> 0 Then
          Lin(0) = "Προκαταβολές Αμοιβών ΔΣ            " & _
              Arth.DempLogs(7) & " "
          Wstr = Format(Arth.DempAxia(I, 7) / 100, "##,###,##0.00")
          If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
          Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
          Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
          Prt.PutLine(Lin(0) & "2    ", Oheader)
          Wlong(1) += Arth.DempAxia(I, 7)
        End If

        If Arth.DempAxia(I, 8) <> 0 Then
          Lin(0) = "Δάνεια Αμοιβών ΔΣ                  " & _
              Arth.DempLogs(8) & " "
          Wstr = Format(Arth.DempAxia(I, 8) / 100, "##,###,##0.00")
          If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
          Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
          Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
          Prt.PutLine(Lin(0) & "2    ", Oheader)
          Wlong(1) += Arth.DempAxia(I, 8)
        End If

        ' Reads DtritAxia column 7 and DtritLogs(7). The account code and amount come from the
        ' Dtrit arrays whatever the label text says.
        If Arth.DtritAxia(I, 7) <> 0 Then
          Lin(0) = "Προκαταβολές Εμμισθου Προσωπικού   " & _
              Arth.DtritLogs(7) & " "
          Wstr = Format(Arth.DtritAxia(I, 7) / 100, "##,###,##0.00")
          If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
          Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
          Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
          Prt.PutLine(Lin(0) & "2    ", Oheader)
          Wlong(1) += Arth.DtritAxia(I, 7)
        End If

        If Arth.DtritAxia(I, 8) <> 0 Then
          Lin(0) = "Δάνεια Εμμισθου Προσωπικού         " & _
              Arth.DtritLogs(8) & " "
          Wstr = Format(Arth.DtritAxia(I, 8) / 100, "##,###,##0.00")
          If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
          Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
          Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
          Prt.PutLine(Lin(0) & "2    ", Oheader)
          Wlong(1) += Arth.DtritAxia(I, 8)
        End If

        If Arth.DtritAxia(I, 9) <> 0 Then
          Lin(0) = "Δικαιούχοι Αμοιβών Τρίτων          " & _
              Arth.DtritLogs(9) & " "
          Wstr = Format(Arth.DtritAxia(I, 9) / 100, "##,###,##0.00")
          If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
          Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
          Lin(0) = Lin(0) & StrDup(14, " ") & Wstr & StrDup(4, " ")
          Prt.PutLine(Lin(0) & "2    ", Oheader)
          Wlong(1) += Arth.DtritAxia(I, 9)
        End If

      End If
    Else                ' Αν εμφανίζονται εργασίες εισερχόμαστε στο Ergaz.
      ' Moves RstRslt1 to the first bookmark of this block's range and clears the group key and
      ' the three work sums, so the first group starts empty.
      RstRslt1.Bookmark = RecNo(0)
      Oerg = ""
      Werg(0) = 0 : Werg(1) = 0 : Werg(2) = 0
      Do
        If ((RstRslt1.Fields(4).Value = 0 And I = 0) _
            Or ((RstRslt1.Fields(4).Value = 1 Or RstRslt1.Fields(4).Value = 2 _
            Or RstRslt1.Fields(4).Value = 10 Or RstRslt1.Fields(4).Value = 11) _
             And I = 1) _
            Or (RstRslt1.Fields(4).Value = I + 1 And I > 1)) _
            And (Ocomp = Trim(RstRslt1.Fields(0).Value) And Oypo = Trim(RstRslt1.Fields(5).Value) _
            Or Not (PerYpo And PerCost)) Then

          ' Βρίσκουμε αν υπάρχει κόστος για την ΙΔΙΑ υποεργασία.
          KostNo = 0
          If PerCost Then
            FindKost_LogArth(RstRslt1, RstRslt2, KostNo)
            ' Only 1, 5, 9 and 13 are accepted as KostNo. Any other value becomes 0, so under
            ' PerCost the record adds nothing.
            If Not (KostNo = 1 Or KostNo = 5 Or KostNo = 9 Or KostNo = 13) Then KostNo = 0
            ' (KostNo + 3) \ 4 maps 1, 5, 9 and 13 to 1 through 4, picking one of fields Count-10
            ' to Count-7. For example, with 20 fields and KostNo 9 the index is 20 - 11 + 3 = 12,
            ' and a stored 4000 gives Kostos 40.
            If KostNo <> 0 Then Kostos = RstRslt1.Fields(RstRslt1.Fields.Count - 11 + (KostNo + 3) \ 4).Value / 100
          End If
          ' Δηλαδή να υπάρχουν αμοιβές και να είναι στο προκαθορισμένο κόστος.
          If KostNo <> 0 Or Not PerCost Then
            ' Φορτώνουμε την εγγραφή της εργασίας
            Prtkin.Ccode = RstRslt1.Fields(0).Value
            ' The five key fields are set on Prtkin before LoadKinKin and CalcKinSums are called
            ' on it, so those calls work on this record's keys.
            Prtkin.Ecode = RstRslt1.Fields(1).Value
            Prtkin.Ketos = RstRslt1.Fields(2).Value
            Prtkin.Kmonth = RstRslt1.Fields(3).Value
            Prtkin.Kapod = RstRslt1.Fields(4).Value
            ' Αφ' εις τους πίνακες και υπολογίζουμε.
            LoadKinKin(Prtkin, False, False, True, False, False, False, False, False)
            CalcKinSums(Prtkin)
            ' Each sum is scaled by Kostos / 100 and rounded to whole hundredths. For example,
            ' Kostos 40 and Splhr 250001 give 100000.4, which is added as 100000. Werg(1) takes
            ' the four Kprokat slots together.
            Werg(0) += RoundNum(Prtkin.Splhr * (Kostos / 100), 0)
            Werg(1) += RoundNum((Prtkin.Kprokat(0) + Prtkin.Kprokat(1) _
                                + Prtkin.Kprokat(2) + Prtkin.Kprokat(3)) * (Kostos / 100), 0)
            Werg(2) += RoundNum(Prtkin.Kdaneio * (Kostos / 100), 0)
          End If
        End If

        ' Moving on before the group check lets the code compare the next record's company and
        ' work code with the current group. A change, or the end of data, sends the gathered sums
        ' to PrtErg.
        RstRslt1.MoveNext()                                  ' Επόμενη εγγραφή.
        ' Group breaks are only checked when something has been gathered, so groups that sum to
        ' zero print nothing. After a break, Oerg takes the new record's work code.
        If (Werg(0) + Werg(1) + Werg(2)) <> 0 Then
          If RstRslt1.EOF Then
            PrtErg(RstRslt1, Prt, Werg, PrtProk, Oheader, Wlong)
          Else
            If Ocomp <> Trim(RstRslt1.Fields(0).Value) _
              Or Oerg <> Trim(RstRslt1.Fields(1).Value) Then
              PrtErg(RstRslt1, Prt, Werg, PrtProk, Oheader, Wlong)
              Oerg = Trim(RstRslt1.Fields(1).Value)
            End If
          End If
        End If
        If RstRslt1.EOF Then                           'Ελεγχος για ΤΕΛΟΣ ΕΓΓΡΑΦΩΝ
          Exit Do
        End If
        ' Bookmarks are compared as values with RecNo(1), so RecNo must hold ordered bookmarks
        ' that bound this block. The loop stops on the first record past the range.
        If RstRslt1.Bookmark > RecNo(1) Then
          Exit Do
        End If
      Loop
    End If

    ' Printed in both columns and added to both totals, so it raises each column by the same
    ' amount. The 35-character label plus 17 spaces reaches column 52, where left amounts begin.
    If Arth.EisfNoPlhr(I) <> 0 Then
      Lin(0) = "Παρακρ.μη αποδοθ. Εισφορές Εργαζομ." & StrDup(16, " ") & " "
      Wstr = Format(Arth.EisfNoPlhr(I) / 100, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & " " & Wstr & StrDup(4, " ")
      Prt.PutLine(Lin(0) & "2    ", Oheader)
      Wlong(0) += Arth.EisfNoPlhr(I)
      Wlong(1) += Arth.EisfNoPlhr(I)
    End If

    ' Spacer line with an empty header argument, separating the entries from the totals.
    Prt.PutLine(StrDup(83, " ") & "1^   ", "")

    ' Totals layout: 7 + 45 = 52 places the left total under the left amounts. One space then puts
    ' the right total at position 66, under the right column, and four spaces bring the line to
    ' 83.
    Lin(0) = "Σύνολα:" & StrDup(45, " ")
    Wstr = Format(Wlong(0) / 100, "##,###,##0.00")
    If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
    Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
    Lin(0) = Lin(0) & Wstr & " "
    Wstr = Format(Wlong(1) / 100, "##,###,##0.00")
    If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
    Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
    Lin(0) = Lin(0) & Wstr & StrDup(4, " ")

    If Mon1 <= 8 And Mon2 >= 8 And (I = 0 Or I = 5 Or OnePage) Then
      Prt.PutLine(Lin(0) & "2^   ", "")
      Wcnt = 0
      ' Counts distinct first-nine-character Eafm values for Ocomp in year Etos, month 8, with the
      ' KinsApd filters shown. Single quotes in Ocomp are doubled for the SQL literal. The static
      ' cursor makes RecordCount return the row count.
      Rst3.Open("Select Distinct Left(Eafm,9) From KinsApd " & _
             "Inner Join Ergaz On KinsApd.Ccode=Ergaz.Ccode " & _
             "And KinsApd.Ecode=Ergaz.Ecode " & _
             "Where Ekad<>'0810' And Eapd=1 And Eypalorom<=2 " & _
             "And KinsApd.Ccode='" & Replace(Ocomp, "'", "''") & _
             "' And Aetos=" & Etos & " And Amonth=8", MisCon, _
             CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
      Wcnt = Rst3.RecordCount : Rst3.Close()
      ' Same count from OikApd without the extra filters. The two counts are added, so a value
      ' present in both tables is counted twice.
      Rst3.Open("Select Distinct Left(Eafm,9) From OikApd " & _
             "Inner Join Ergaz On OikApd.Ccode=Ergaz.Ccode " & _
             "And OikApd.Ecode=Ergaz.Ecode " & _
             "Where OikApd.Ccode='" & Replace(Ocomp, "'", "''") & _
             "' And Aetos=" & Etos & " And Amonth=8", MisCon, _
         CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
      Wcnt += Rst3.RecordCount : Rst3.Close()
      Lin(0) = "Σύνολο Κατασκηνώσεων:" & StrDup(31, " ")
      ' Unlike the other amounts, this value is not divided by 100. For example, 3 + 2 employees
      ' give 5 × 20 = 100, printed as "100.00".
      Wstr = Format(Wcnt * 20, "##,###,##0.00")
      If Len(Wstr) > 13 Then Wstr = StrDup(13, "*")
      Wstr = StrDup(13 - Len(Wstr), " ") & Wstr
      Lin(0) = Lin(0) & Wstr & StrDup(18, " ")
    End If

    ' Without OnePage, the suffix is "2#   " unless PerKin is set, in which case it is "2^   ". In
    ' the OnePage branch, the I = 7 Or OnePage test always passes, so every call prints with "2
    ' ".
    If Not OnePage Then
      If Not PerKin Then Prt.PutLine(Lin(0) & "2#   ", "") Else Prt.PutLine(Lin(0) & "2^   ", "")
    Else
      If I = 7 Or OnePage Then Prt.PutLine(Lin(0) & "2    ", "")
    End If

    ' Μηδενιζει οτι τιτλους υπαρχουν για Περιοδική εκτύπωση ------------
    If PerKin Then PrtTit = False

    ' Releases the recordset reference. If the month-8 block did not run, the recordset was never
    ' opened.
    Rst3 = Nothing

  End Sub

End Module
