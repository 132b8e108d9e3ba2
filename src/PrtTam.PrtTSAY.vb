' Prints a report of insurance contributions for one year and month. It builds a query over Kins
' joined to Ergaz and Company from the form's filters, then walks the ordered rows, loading each
' row's detail through Lbprog.LoadKinKin. A row is passed to PrtOne_PrtTSAY only if one of its 12
' fund slots matches a fund code from GetTameia and carries a nonzero amount. PrtSums_PrtTSAY
' flushes subtotals when Kapod or the company changes, and once more at the end. Title lines are
' built from the last row's Company columns only if something was printed; otherwise message 18 is
' shown.
Option Strict Off
Option Explicit On

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    Private Sub PrtTSAY()
        Dim Rs As New ADODB.Recordset
        Dim Prt As New Lbprint
        Dim Kins As Lbprog.Kinrec
        Dim UseRec As Boolean
        ' Each table has 100 entries, filled by GetTameia; Apad holds the fund codes that slots
        ' are matched against.
        Dim Apad(99), Edr(99) As String
        Dim Kap(99) As Byte
        Dim Fak(99) As Integer
        Dim Ftd As String
        Dim Akap As Byte
        Dim J, K, L As Byte
        Dim Sums(12) As Integer
        Dim Total(13) As Integer
        Kins.Initialize()
        Dim LastEcode As String = ""
        ' 255 lies outside every Kapod value the query admits (0,1,2,3,6,8), so it never equals a
        ' real row's Kapod.
        Dim LastKapod As Byte = 255
        L = 0 : UseRec = False
        I = 0
        Do
            Sums(I) = 0
            I = I + 1
        Loop Until I > 12
        Call GetTameia(Apad, Edr, Kap, Fak)
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Ergaz.Eepon,Ergaz.Eonoma," & _
              "Ergaz.EariMhtr,Ergaz.Earimhtr1,Company.Cepon,Company.CeidComp,Company.Cthlef,Company.Camt," & _
              "Company.Yepon,Company.Yonoma,Company.Codos,Company.Cpolh,Company.Cedra,Company.CafmTayf " & _
              "From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode " & _
              "Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
        ' A non-empty SqlComp replaces all company, employer and employee range filters with its
        ' own text.
        If SqlComp = "" Then
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                ' Ten asterisks in the pattern box mean no Like filter is added.
                If Ccode(2).Text <> StrDup(10, "*") Then Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                ' The Kypo range is nested, so it applies only when a company filter is also
                ' given.
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode(2).Text <> StrDup(4, "*") Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> StrDup(10, "*") Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> StrDup(10, "*") Then Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
            End If
        Else
            Sql = Sql & SqlComp
        End If
        ' Index 9 means all kinds; any other list position is used directly as the Kapod value, so
        ' the list order must match those codes.
        If Apod.SelectedIndex <> 9 Then
            Sql = Sql & " And Kapod=" & Apod.SelectedIndex
        End If
        ' Sorting by company and then Kapod keeps each subtotal group contiguous for the break
        ' test further down.
        Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Kins.Kypo,Ergaz.Eepon"
        ' A static cursor gives a usable RecordCount and allows the MoveLast later on.
        Rs.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If (Rs.RecordCount > 0) Then
            Rs.MoveFirst()
            Do
                Kins.Ccode = Rs.Fields(0).Value
                Kins.Ecode = Rs.Fields(1).Value
                Kins.Ketos = CShort(Rs.Fields(2).Value)
                Kins.Kmonth = CByte(Rs.Fields(3).Value)
                Kins.Kapod = CByte(Rs.Fields(4).Value)
                Call Lbprog.LoadKinKin(Kins, False, True, True, False, False, False, False, False)
                TamPos = -1
                I = 0
                Do
                    J = 0
                    Do
                        ' A slot matches when its code is non-blank, equals one of the 100 fund
                        ' codes, and its four amounts (columns 0 and 1 of both arrays) sum to
                        ' nonzero. Exit Do leaves only the inner loop.
                        If Kins.KtamCod(I) = Apad(J) And Trim(Kins.KtamCod(I)) <> "" _
                          And Kins.KergazAx(I, 0) + Kins.KergodAx(I, 0) + Kins.KergazAx(I, 1) + Kins.KergodAx(I, 1) <> 0 Then TamPos = I : Exit Do
                        J = J + 1
                    Loop Until J > 99
                    If TamPos <> -1 Then Exit Do
                    I = I + 1
                Loop Until I > 11
                If TamPos <> -1 Then Call PrtOne_PrtTSAY(Sums, Total, Prt, Kins, Rs, UseRec, LastEcode, LastKapod)
                Rs.MoveNext()
                If Not Rs.EOF Then
                    ' After moving, the next row is compared with the stored values, so subtotals
                    ' are printed before a new group starts.
                    If LastKapod <> Rs.Fields(4).Value Or LastEcode <> Rs.Fields(0).Value Then Call PrtSums_PrtTSAY(Prt, Sums)
                End If
            Loop Until Rs.EOF
            ' The loop ends at EOF, so the cursor is moved back to read header data from the last
            ' row, which belongs to the last company in sort order.
            Rs.MoveLast()
            Call PrtSums_PrtTSAY(Prt, Sums)
            If UseRec Then
                Prt.FixTitles("ΚΑΤΑΣΤΑΣΗ ΕΙΣΦΟΡΩΝ ΚΑΙ ΣΥΝΕΙΣΦΟΡΩΝ", 0, False)
                ' Fields are addressed from the end: Count-10 through Count-1 are the ten Company
                ' columns in select order, so adding columns at the end of the select shifts every
                ' offset. Each value must fit its pad width, here 41.
                Ftd = "Επων.Επιχ:" & Rs.Fields(Rs.Fields.Count - 10).Value & New String(Chr(32), 41 - Len(Rs.Fields(Rs.Fields.Count - 10).Value))
                Ftd = Ftd & "Ειδος Επιχ:" & Rs.Fields(Rs.Fields.Count - 9).Value & New String(Chr(32), 51 - Len(Rs.Fields(Rs.Fields.Count - 9).Value))
                Ftd = Ftd & "Τηλ.:" & Rs.Fields(Rs.Fields.Count - 8).Value & New String(Chr(32), 13 - Len(Rs.Fields(Rs.Fields.Count - 8).Value))
                For K = 0 To 9
                    ' This column holds up to ten 24-character entries: a 4-character fund code
                    ' followed by a 20-character number. For K=2 the code is read from characters
                    ' 49–52 and the number from characters 53–72.
                    If EidTam.Text = Mid(Rs.Fields(Rs.Fields.Count - 7).Value, K * 24 + 1, 4) Then
                        Ftd = Ftd & "Αρ.Μητρ.Εργ.:" & Mid(Rs.Fields(Rs.Fields.Count - 7).Value, K * 24 + 5, 20)
                        Exit For
                    End If
                Next
                ' Every title line is padded to 222, the same width passed to Initprint.
                Ftd = Ftd & New String(Chr(32), 222 - Len(Ftd))
                Prt.FixTitles(Ftd, 1, False)
                Ftd = "Υπευθυνος:" & Trim(Rs.Fields(Rs.Fields.Count - 6).Value) & " " & Trim(Rs.Fields(Rs.Fields.Count - 5).Value)
                ' The name is cut to 50 characters and padded to 51, so the next label always
                ' starts at the same column.
                If Len(Ftd) > 50 Then Ftd = Microsoft.VisualBasic.Left(Ftd, 50)
                Ftd = Ftd & New String(Chr(32), 51 - Len(Ftd))
                Ftd = Ftd & "Διευθυνση :" & Rs.Fields(Rs.Fields.Count - 4).Value & New String(Chr(32), 51 - Len(Rs.Fields(Rs.Fields.Count - 4).Value))
                ' The city is cut to 13 characters before padding, which keeps the pad count from
                ' going negative.
                Ftd = Ftd & "Πολη:" & Microsoft.VisualBasic.Left(Rs.Fields(Rs.Fields.Count - 3).Value, 13) & New String(Chr(32), 13 - Len(Microsoft.VisualBasic.Left(Rs.Fields(Rs.Fields.Count - 3).Value, 13)))
                Ftd = Ftd & "Εδρα:" & Rs.Fields(Rs.Fields.Count - 2).Value & New String(Chr(32), 16 - Len(Rs.Fields(Rs.Fields.Count - 2).Value))
                Ftd = Ftd & "A.Φ.Μ.:" & Rs.Fields(Rs.Fields.Count - 1).Value
                Ftd = Ftd & New String(Chr(32), 222 - Len(Ftd))
                Prt.FixTitles(Ftd, 2, False)
                Ftd = New String(Chr(32), 83) & "Α Σ Φ Α Λ Ι Σ Μ Ε Ν Ο Ι  Μ Ε Χ Ρ Ι  31 / 12 / 1992" & New String(Chr(32), 18) & "Α Σ Φ Α Λ Ι Σ Μ Ε Ν Ο Ι  A Π Ο  01 / 01 / 1993"
                Ftd = Ftd & New String(Chr(32), 222 - Len(Ftd))
                Prt.FixTitles(Ftd, 3, False)
                Ftd = New String(Chr(32), 62) & "Αποδοχές  Χρονικό    Ασφάλιστρο Συντάξεως      Ασφάλιστρο Περίθαλψης      Κλ.Πρόνοιας  Ασφάλιστρο Συντάξεως      Ασφάλιστρο Περίθαλψης Κλ.Πρόνοιας"
                Ftd = Ftd & New String(Chr(32), 222 - Len(Ftd))
                Prt.FixTitles(Ftd, 4, False)
                Ftd = New String(Chr(32), 44) & "Eναρξη Εργ.  υπόχρεες  διάστημα  Μην.Εισφ.& Εργοδοτική Εισφορά    Εισφορά   Εργοδοτική Εισφορά Εισφ.Ασφ.  Στέγη   Εργοδότική Εισφορά    Εργοδότική Εισφορά"
                Ftd = Ftd & New String(Chr(32), 222 - Len(Ftd))
                Prt.FixTitles(Ftd, 5, False)
                Ftd = "Α/Α|Επώνυμο        |Ονομα  |Α.Μ.           |ΤΣΑΥ   Σχέση|σε κρατ. |αποδοχών |Εισφορά ΣΥ|Εισ.13,33%|Ασφ. 5%   |Ασφ.2,15%|Εισφ.4,30%|ΠΑΓΙΑ  |4% ή 6,67%|Υγ/κων |Εισ.13,33%|Ασφ. 2,55%|Εισφ.5,10%|Ασφ. 4%   |    Σύνολο|Παρ/σεις|"
                Ftd = Ftd & New String(Chr(32), 222 - Len(Ftd))
                Prt.FixTitles(Ftd, 6, True, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
                Prt.Initprint(222, 7, 0, 0, True, True, False, "", "", "")
                Prt.PictPages()
            End If
        End If
        ' This also covers an empty query result.
        If Not UseRec Then Call ErrMess(18, "", "", 0)
        Rs.Close()
        Rs = Nothing
    End Sub
End Class
