' Prints a voluntary-resignation declaration for one or more employees of one company. It runs one
' query joining Ergaz to Company, for the company code and a packed list of employee codes. It
' writes each returned employee's declaration to a Lbprint form as fixed 80-column lines. It then
' sets titles and paginates. If no row matches, it shows ErrMess(18) instead of opening the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module LbEktyp
    ''' <summary>
    ''' Ecode holds employee codes packed in 10-character slots. Each slot is trimmed and becomes
    ''' one Ergaz.Ecode alternative in the Where clause.
    ''' </summary>
    Public Sub PrtOikApox(ByVal Ccode As String, ByVal Ecode As String)
        Dim lbpr As New Lbprint
        Dim RsPr As ADODB.Recordset
        Dim rdSql As String
        Dim i As Integer
        Dim aString As String
        RsPr = New ADODB.Recordset
        ' Doubling single quotes keeps a code containing an apostrophe inside its SQL literal.
        ' Field positions in this select list are used by index below: 8 to 12 are the company
        ' fields, 13 and 14 are the two codes, 15 and 16 are the identity number and tax number.
        rdSql = "Select Eepon,Eonoma,EonomPat,Eodos,Earithm,Epolh,Etk,Egenos," & "Cepon,CeidComp,Codos,Cpolh,Ctk,Ergaz.Ccode,Ergaz.Ecode,Etaft,Eafm" & " From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode" & " Where Ergaz.Ccode='" & Replace(Trim(Ccode), "'", "''") & "' And ("
        i = 1
        ' The condition is tested after the body, so an empty Ecode still adds one clause,
        ' comparing against an empty code. For a 25-character Ecode, i takes 1, 11 and 21, giving
        ' three clauses, the last from a 5-character slot.
        Do
            rdSql = rdSql & "Ergaz.Ecode='" & Replace(Trim(Mid(Ecode, i, 10)), "'", "''") & "' Or "
            i = i + 10
        Loop While i <= Len(Ecode)
        ' Removes the trailing " Or " (four characters) left by the last pass, before the group is
        ' closed.
        rdSql = Left(rdSql, Len(rdSql) - 4)
        rdSql = rdSql & ")"
        ' A static cursor makes RecordCount report the real row count, which the test below
        ' depends on.
        RsPr.Open(rdSql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RsPr.RecordCount > 0 Then
            lbpr.MdiParent = Main
            lbpr.Show()
            lbpr.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
            ' One declaration is written per returned row; the loop runs at least once, which is
            ' safe because RecordCount was already checked.
            Do
                'HEADER
                aString = "ΣΤΟΙΧΕΙΑ ΕΡΓΟΔΟΤΟΥ" & New String(" ", 62)
                lbpr.PutLine(aString & "1    ", "")
                aString = "Επωνυμία    :" & Trim(RsPr.Fields(8).Value)
                ' Each body line is padded to exactly 80 columns before the "1    " suffix, so its
                ' text must not exceed 80 characters; a negative count makes New String throw.
                aString = aString & New String(" ", 80 - Len(aString))
                ' The second argument pads Ccode to 47 columns, then Ccode again to 10 and Ecode
                ' to 10. For Ccode "A1" and Ecode "E5" that is "A1", 45 spaces, "A1", 8 spaces,
                ' "E5", 8 spaces. Blank and fixed-text lines pass an empty string instead.
                lbpr.PutLine(aString & "1    ", RsPr.Fields(13).Value & New String(" ", 47 - Len(RsPr.Fields(13).Value)) & RsPr.Fields(13).Value & New String(" ", 10 - Len(RsPr.Fields(13).Value)) & RsPr.Fields(14).Value & New String(" ", 10 - Len(RsPr.Fields(14).Value)))
                aString = "Αντικείμενο :" & Trim(RsPr.Fields(9).Value)
                aString = aString & New String(" ", 80 - Len(aString))
                lbpr.PutLine(aString & "1    ", RsPr.Fields(13).Value & New String(" ", 47 - Len(RsPr.Fields(13).Value)) & RsPr.Fields(13).Value & New String(" ", 10 - Len(RsPr.Fields(13).Value)) & RsPr.Fields(14).Value & New String(" ", 10 - Len(RsPr.Fields(14).Value)))
                aString = "Διεύθυνση   :" & Trim(RsPr.Fields(10).Value) & " " & Trim(RsPr.Fields(11).Value) & " " & Trim(RsPr.Fields(12).Value)
                aString = aString & New String(" ", 80 - Len(aString))
                lbpr.PutLine(aString & "1    ", RsPr.Fields(13).Value & New String(" ", 47 - Len(RsPr.Fields(13).Value)) & RsPr.Fields(13).Value & New String(" ", 10 - Len(RsPr.Fields(13).Value)) & RsPr.Fields(14).Value & New String(" ", 10 - Len(RsPr.Fields(14).Value)))
                aString = New String(" ", 80)
                lbpr.PutLine(aString & "1    ", "")
                aString = "ΣΤΟΙΧΕΙΑ ΕΡΓΑΖΟΜΕΝΟΥ" & New String(" ", 60)
                lbpr.PutLine(aString & "1    ", "")
                aString = Trim(RsPr.Fields(0).Value) & " " & Trim(RsPr.Fields(1).Value) & " " & Trim(RsPr.Fields(2).Value)
                aString = aString & New String(" ", 80 - Len(aString))
                lbpr.PutLine(aString & "1    ", RsPr.Fields(13).Value & New String(" ", 47 - Len(RsPr.Fields(13).Value)) & RsPr.Fields(13).Value & New String(" ", 10 - Len(RsPr.Fields(13).Value)) & RsPr.Fields(14).Value & New String(" ", 10 - Len(RsPr.Fields(14).Value)))
                aString = Trim(RsPr.Fields(3).Value) & " " & Trim(RsPr.Fields(4).Value) & " " & Trim(RsPr.Fields(5).Value) & " " & Trim(RsPr.Fields(6).Value)
                aString = aString & New String(" ", 80 - Len(aString))
                lbpr.PutLine(aString & "1    ", RsPr.Fields(13).Value & New String(" ", 47 - Len(RsPr.Fields(13).Value)) & RsPr.Fields(13).Value & New String(" ", 10 - Len(RsPr.Fields(13).Value)) & RsPr.Fields(14).Value & New String(" ", 10 - Len(RsPr.Fields(14).Value)))
                aString = "Α.Φ.Μ.:" & Trim(RsPr.Fields(16).Value) & " Αριθμός Ταυτότητας:" & Trim(RsPr.Fields(15).Value)
                aString = aString & New String(" ", 80 - Len(aString))
                lbpr.PutLine(aString & "1    ", RsPr.Fields(13).Value & New String(" ", 47 - Len(RsPr.Fields(13).Value)) & RsPr.Fields(13).Value & New String(" ", 10 - Len(RsPr.Fields(13).Value)) & RsPr.Fields(14).Value & New String(" ", 10 - Len(RsPr.Fields(14).Value)))
                aString = New String(" ", 80)
                lbpr.PutLine(aString & "1    ", "")
                ' Field 7 equal to 0 selects the masculine wording; any other value selects the
                ' feminine wording, and the same choice is repeated for the signature label.
                If RsPr.Fields(7).Value = 0 Then
                    aString = "O κάτωθι υπογεγραμμένος συνδεόμενος "
                Else
                    aString = "H κάτωθι  υπογεγραμμένη  συνδεόμενη "
                End If
                aString = aString & "με την ανωτέρω  Εταιρεία  με  εργασιακή"
                aString = aString & New String(" ", 80 - Len(aString))
                lbpr.PutLine(aString & "1    ", "")
                aString = "σχέση αορίστου ή ορισμένου χρόνου δηλώνω υπεύθυνα ότι:"
                aString = aString & New String(" ", 80 - Len(aString))
                lbpr.PutLine(aString & "1    ", "")
                aString = New String(" ", 80)
                lbpr.PutLine(aString & "1    ", "")
                aString = "Αποχωρώ  οικειοθελώς για  προσωπικούς  λόγους  από την εργασία  μου και δεν"
                aString = aString & New String(" ", 80 - Len(aString))
                lbpr.PutLine(aString & "1    ", "")
                aString = "διατηρώ  ή  επιφυλάσσω καμμία  αξίωση ή απαίτηση  από την  Εταιρεία εκ  της"
                aString = aString & New String(" ", 80 - Len(aString))
                lbpr.PutLine(aString & "1    ", "")
                aString = "εργασιακής μας σχέσης , διότι ικανοποιήθηκαν όλες οι από τον  Νομο αξιώσεις"
                aString = aString & New String(" ", 80 - Len(aString))
                lbpr.PutLine(aString & "1    ", "")
                aString = "μου  , δηλαδή   Κανονικές  Αποδοχές , Υπερωρίες , Αδειες , Επιδόματα , Δώρα"
                aString = aString & New String(" ", 80 - Len(aString))
                lbpr.PutLine(aString & "1    ", "")
                aString = "Χριστουγέννων και Πάσχα κ.λ.π. και μου καταβλήθηκαν όλα τα αντίστοιχα ποσά."
                aString = aString & New String(" ", 80 - Len(aString))
                lbpr.PutLine(aString & "1    ", "")
                aString = New String(" ", 80)
                lbpr.PutLine(aString & "1    ", "")
                ' The date comes from sDate, not from the record, so every declaration in one run
                ' carries the same date.
                aString = New String(" ", 30) & Format(sDate, "dd/MM/yyyy") & New String(" ", 10)
                If RsPr.Fields(7).Value = 0 Then
                    aString = aString & "O Δηλών"
                Else
                    aString = aString & "H Δηλούσα"
                End If
                aString = aString & New String(" ", 80 - Len(aString))
                ' This closing line uses the suffix "1#   " instead of "1    ", which sets each
                ' declaration's last line apart from the others.
                lbpr.PutLine(aString & "1#   ", "")
                RsPr.MoveNext()
            Loop Until RsPr.EOF
            'EKTYPOSH
            lbpr.FixTitles("Δήλωση Οικειοθελούς Αποχώρησης", 0, False)
            ' The title calls and Initprint run only after all rows are written. PictPages comes
            ' last, working from the lines already put.
            lbpr.FixTitles(New String(" ", 80) & "|", 1, True)
            lbpr.Initprint(80, 2)
            lbpr.PictPages()
        Else
            ErrMess(18)
        End If
        ' Close runs whether or not rows were found, so the recordset is released on both
        ' branches.
        RsPr.Close()
        RsPr = Nothing
    End Sub
End Module
