' Builds a fixed-width text file for one company and month from one recordset row plus totals
' passed in by the caller, then closes it and hands it on for sending. PutFrstPg_OikApd opens file
' number 1 at the path in FlExtName and writes one 613-character record. PutLastPg_OikApd appends
' "EOF", closes that same file number and, if its checks pass, shows one of two dialogs. The first
' must run before the second, since only the first opens the file.
Partial Module LbOik
    Private Sub PutFrstPg_OikApd(ByVal RstRslt As ADODB.Recordset, ByVal Etos As Short, ByVal Month As Byte, ByVal Eidos As Short, ByRef PageNo As Short, ByVal Sums() As Integer, ByVal Oproj As String)

        ' The page counter goes up before GetFile is checked, so it advances even when the method
        ' exits early.
        PageNo = PageNo + 1
        FlExtName = "C:\CSC01"
        If GetFile(OikCcode, Oproj) = False Then Exit Sub

        ' File number 1 stays open when this method returns; PutLastPg_OikApd writes the trailer
        ' and closes it.
        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
        ' Eidos 0 gives "1" and any other value gives Eidos+2, so Eidos 1 gives "3". The last
        ' three characters of field 24 and the last field's value follow, and padding to 70 fixes
        ' where the name block starts.
        Lin = "10101CSC01   010" & IIf(Eidos = 0, CStr(Eidos + 1), CStr(Eidos + 2)) & Microsoft.VisualBasic.Right(RstRslt.Fields(24).Value, 3) &
        RstRslt.Fields(RstRslt.Fields.Count - 1).Value
        Lin = Lin & New String(" ", 70 - Microsoft.VisualBasic.Len(Lin))

        ' A non-blank field 29 selects fields 29 to 31. Otherwise fields counted back from the end
        ' are used, so their positions depend on the field count staying fixed.
        If Trim(RstRslt.Fields(29).Value) <> "" Then
            Lin = Lin & RstRslt.Fields(29).Value & New String(" ", 80 - Microsoft.VisualBasic.Len(RstRslt.Fields(29).Value))
            Lin = Lin & RstRslt.Fields(30).Value & New String(" ", 30 - Microsoft.VisualBasic.Len(RstRslt.Fields(30).Value))
            Lin = Lin & RstRslt.Fields(31).Value & New String(" ", 30 - Microsoft.VisualBasic.Len(RstRslt.Fields(31).Value))
        Else
            ' A blank or "ΑΤΟΜΙΚΗ" field Count-5 takes three parts, 80, 30 and 30 wide; any other
            ' value takes only field Count-11, 80 wide.
            If Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) = "" Or
            Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) = "ΑΤΟΜΙΚΗ" Then

                Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 10).Value & New String(" ", 80 - Microsoft.VisualBasic.Len(RstRslt.Fields(RstRslt.Fields.Count - 10).Value))
                Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 9).Value & New String(" ", 30 - Microsoft.VisualBasic.Len(RstRslt.Fields(RstRslt.Fields.Count - 9).Value))
                Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 8).Value & New String(" ", 30 - Microsoft.VisualBasic.Len(RstRslt.Fields(RstRslt.Fields.Count - 8).Value))

            Else
                Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 11).Value & New String(" ", 80 - Microsoft.VisualBasic.Len(RstRslt.Fields(RstRslt.Fields.Count - 11).Value))
            End If
        End If
        ' Each value must fit its width, because a longer one gives New String a negative count,
        ' which throws. This pad starts the next block at column 211.
        Lin = Lin & New String(" ", 210 - Microsoft.VisualBasic.Len(Lin))

        If Trim(RstRslt.Fields(29).Value) <> "" Then
            Wstr = Trim(RstRslt.Fields(32).Value)
        Else
            Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 4).Value)
        End If

        For I = Len(Wstr) To 1 Step -1
            If Mid(Wstr, I, 1) >= "0" And Mid(Wstr, I, 1) <= "9" Then
                For J = I To 1 Step -1
                    If Mid(Wstr, J, 1) < "0" Or Mid(Wstr, J, 1) > "9" Then
                        Lin = Lin & Mid(Wstr, 1, J) & New String(" ", 50 - J) & Mid(Wstr, J + 1, I - J + 1) : Exit For
                    End If
                Next
                Exit For
            Else
                Lin = Lin & Wstr & New String(" ", 30 - Microsoft.VisualBasic.Len(Wstr)) : Exit For
            End If
        Next

        Lin = Lin & New String(" ", 270 - Microsoft.VisualBasic.Len(Lin))

        If Trim(RstRslt.Fields(29).Value) <> "" Then
            ' Zero-pads to five digits, so "42" becomes "00042".
            Lin = Lin & New String("0", 5 - Microsoft.VisualBasic.Len(Trim(RstRslt.Fields(33).Value))) & Trim(RstRslt.Fields(33).Value)
            Lin = Lin & RstRslt.Fields(34).Value & New String(" ", 30 - Microsoft.VisualBasic.Len(RstRslt.Fields(34).Value))
        Else
            Lin = Lin & New String("0", 5 - Microsoft.VisualBasic.Len(Trim(RstRslt.Fields(RstRslt.Fields.Count - 2).Value))) & Trim(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)
            Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 3).Value & New String(" ", 30 - Microsoft.VisualBasic.Len(RstRslt.Fields(RstRslt.Fields.Count - 3).Value))
        End If

        'Προσθήκη εισαγωγέα ΑΦΜ
        Lin = Lin & RstRslt.Fields(21).Value & New String(" ", 50 - Microsoft.VisualBasic.Len(RstRslt.Fields(21).Value))
        'Προσθήκη εισαγωγέα ΕΠΩΝΥΜΙΑ
        Lin = Lin & RstRslt.Fields(22).Value & New String(" ", 50 - Microsoft.VisualBasic.Len(RstRslt.Fields(22).Value))

        If Trim(RstRslt.Fields(29).Value) <> "" Then
            Lin = Lin & New String("0", 10 - Microsoft.VisualBasic.Len(Trim(RstRslt.Fields(35).Value))) & Trim(RstRslt.Fields(35).Value)
        Else
            ' Takes characters 5 to 14 of field Count-6, trims them and zero-pads the result to
            ' ten.
            Lin = Lin & New String("0", 10 - Microsoft.VisualBasic.Len(Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 5, 10)))) &
                                 Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 5, 10))
        End If

        Lin = Lin & New String("0", 10 - Microsoft.VisualBasic.Len(Trim(RstRslt.Fields(23).Value))) & Trim(RstRslt.Fields(23).Value)
        If Trim(RstRslt.Fields(29).Value) <> "" Then
            ' Keeps only the first nine characters before zero-padding to nine.
            Lin = Lin & New String("0", 9 - Microsoft.VisualBasic.Len(Trim(Mid(RstRslt.Fields(36).Value, 1, 9)))) &
                        Trim(Mid(RstRslt.Fields(36).Value, 1, 9))
        Else
            Lin = Lin & New String("0", 9 - Microsoft.VisualBasic.Len(Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 1, 9)))) &
                        Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 1, 9))
        End If
        Wstr = Trim(RstRslt.Fields(26).Value)
        ' Same split as above, applied to field 26.
        For I = Len(Wstr) To 1 Step -1
            If Mid(Wstr, I, 1) >= "0" And Mid(Wstr, I, 1) <= "9" Then
                For J = I To 1 Step -1
                    If Mid(Wstr, J, 1) < "0" Or Mid(Wstr, J, 1) > "9" Then
                        Lin = Lin & Mid(Wstr, 1, J) & New String(" ", 50 - J) & Mid(Wstr, J + 1, I - J + 1) : Exit For
                    End If
                Next
                Exit For
            Else
                Lin = Lin & Wstr & New String(" ", 30 - Microsoft.VisualBasic.Len(Wstr)) : Exit For
            End If
        Next

        ' Whatever the split wrote, this pad places the next fields at column 495.
        Lin = Lin & New String(" ", 494 - Microsoft.VisualBasic.Len(Lin))

        Lin = Lin & New String("0", 5 - Microsoft.VisualBasic.Len(Trim(RstRslt.Fields(27).Value))) & Trim(RstRslt.Fields(27).Value)
        Lin = Lin & Trim(RstRslt.Fields(28).Value) & New String(" ", 30 - Microsoft.VisualBasic.Len(Trim(RstRslt.Fields(28).Value)))

        ' Month 3 becomes "03", followed by Etos as CStr writes it.
        Lin = Lin & IIf(Month <= 9, "0" & Month, CStr(Month)) & CStr(Etos)

        ' Totals go in the order Sums(1), Sums(0), Sums(2) at widths 12, 8 and 12; a Sums(1) of
        ' 1500 becomes "000000001500".
        Wstr = Sums(1)
        Lin = Lin & New String("0", 12 - Microsoft.VisualBasic.Len(Wstr)) & Wstr

        Wstr = Sums(0)
        Lin = Lin & New String("0", 8 - Microsoft.VisualBasic.Len(Wstr)) & Wstr

        Wstr = Sums(2)
        Lin = Lin & New String("0", 12 - Microsoft.VisualBasic.Len(Wstr)) & Wstr

        Lin = Lin & Format(Sdate, "ddMMyyyy")
        ' Pads the record to 613 characters before it is written as one line.
        Lin = Lin & New String(" ", 613 - Microsoft.VisualBasic.Len(Lin))
        PrintLine(1, Lin)

    End Sub

    ''' <summary>
    ''' Must follow PutFrstPg_OikApd, because it writes to and closes file number 1.
    ''' </summary>
    Private Sub PutLastPg_OikApd(ByVal PrtTeka As Boolean)
        PrintLine(1, "EOF")
        FileClose(1)

        ' When ApdOikSel is 2, only message 43 is shown and no dialog opens.
        If ApdOikSel = 2 Then
            ErrMess(43, "", "", 0)
        Else
            Dim Blnvar As Boolean = True
            ' Both checks run, so a missing user code or password and a missing or empty file each
            ' show their own message before sending is refused.
            If Trim(OikIcode) = "" Or Trim(OikIpass) = "" Then
                MsgBox("Ανύπαρκτα στοιχεία χρήστη για αποστολή ΑΠΔ. (Εταιρεία:" & OikCcode & ")", vbCritical, "ΠΡΟΣΟΧΗ")
                Blnvar = False
            End If

            If Dir(FlExtName) = "" Or FileLen(FlExtName) = 0 Then
                MsgBox("To αρχείο ΑΠΔ δεν υπάρχει. (Εταιρεία:" & OikCcode & ")", vbCritical, "ΠΡΟΣΟΧΗ")
                Blnvar = False
            End If

            If Blnvar = True Then
                ' PrtTeka picks the dialog; ShowDialog is modal, so this method returns only after
                ' the dialog closes.
                If PrtTeka = False Then
                    InterOikApd.ShowDialog()
                Else
                    InterOikTeka.ShowDialog()
                End If
            End If
        End If
    End Sub
End Module
