' Moves report column settings between five on-screen rows and the DtRep arrays, checks filter and
' parameter codes against the database, and keeps the page caption and help launch. Each page owns
' five consecutive array slots, so SaveDets must run for the current PageNo before the page
' changes. A filter or parameter code is accepted only when its stored file matches the file
' chosen in Rfile.
Partial Public Class RepYpDt
    Inherits System.Windows.Forms.Form

    Private Sub SaveDets()
        For I = 0 To 4
            ' Every slot is cleared first, so a row whose field box was emptied leaves no stale
            ' settings behind.
            DtRep.RfileNo(PageNo * 5 + I) = 0 : DtRep.RfldNo(PageNo * 5 + I) = 0
            DtRep.RfldTit(PageNo * 5 + I) = "" : DtRep.RfldLen(PageNo * 5 + I) = 0
            DtRep.RfldRep(PageNo * 5 + I) = 0 : DtRep.RfldFilt(PageNo * 5 + I) = ""
            DtRep.RfldPars(PageNo * 5 + I) = "" : DtRep.RfldTot(PageNo * 5 + I) = 0
            DtRep.RfldAttr(PageNo * 5 + I) = 0 : DtRep.RfldDec(PageNo * 5 + I) = 0
            If Trim(Fflds(I).Text) <> "" Then
                FindFld(Fflds(I).Text, FileNo, FldNo)
                ' File and field numbers are stored one higher than FindFld returns them, so a
                ' stored zero marks an unused slot.
                DtRep.RfileNo(PageNo * 5 + I) = FileNo + 1 : DtRep.RfldNo(PageNo * 5 + I) = FldNo + 1
                DtRep.RfldTit(PageNo * 5 + I) = Trim(Ftit(I).Text)
                DtRep.RfldLen(PageNo * 5 + I) = Val(Trim(Flen(I).Text))
                DtRep.RfldDec(PageNo * 5 + I) = Val(Trim(Fdec(I).Text))
                DtRep.RfldRep(PageNo * 5 + I) = Val(Trim(Frep(I).Text))
                DtRep.RfldFilt(PageNo * 5 + I) = Trim(Ffilt(I).Text)
                DtRep.RfldPars(PageNo * 5 + I) = Trim(Fpars(I).Text)
                ' CheckState stores 0 for unchecked, 1 for checked and 2 for indeterminate.
                DtRep.RfldTot(PageNo * 5 + I) = Ftot(I).CheckState
                DtRep.RfldAttr(PageNo * 5 + I) = Fattr(I).SelectedIndex
            End If
        Next
    End Sub

    Private Sub LoadFilt(ByVal Fcode As TextBox, ByVal Flekt As Label)
        Dim Rs As New ADODB.Recordset
        If Trim(Fcode.Text) = "" Then
            Flekt.Text = ""
        Else
            ' Quotes are doubled to keep the code inside the SQL literal. A keyset, read-only
            ' cursor means RecordCount holds the real count.
            Rs.Open("Select Fper,Ffile From RepFilt Where Fcode='" & Replace(Fcode.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                ' A code defined for a different file is rejected, and both the code and its
                ' description are cleared.
                If Rs.Fields(1).Value = Rfile.SelectedIndex Then
                    Flekt.Text = Rs.Fields(0).Value
                Else
                    Fcode.Text = "" : Flekt.Text = ""
                End If
            Else
                Fcode.Text = "" : Flekt.Text = ""
            End If
            Rs.Close() : Rs = Nothing
        End If
    End Sub

    Private Sub LoadPars(ByVal Fcode As TextBox, ByVal Flekt As Label)
        Dim Rs As New ADODB.Recordset
        If Trim(Fcode.Text) = "" Then
            Flekt.Text = ""
        Else
            Rs.Open("Select Pper,Pfile From RepPars Where Pcode='" & Replace(Fcode.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                ' Same file check as in LoadFilt: a parameter code belonging to another file is
                ' wiped.
                If Rs.Fields(1).Value = Rfile.SelectedIndex Then
                    Flekt.Text = Rs.Fields(0).Value
                Else
                    Fcode.Text = "" : Flekt.Text = ""
                End If
            Else
                Fcode.Text = "" : Flekt.Text = ""
            End If
            Rs.Close() : Rs = Nothing
        End If
    End Sub

    Private Sub FixFrm()
        ' The first 21 characters of the caption are kept, and PageNo counts from zero, so page 0
        ' shows as 1/6.
        FldFrm.Text = Strings.Left(FldFrm.Text, 21) & New String(" "c, 54) & " Σελίδα " & PageNo + 1 & "/6"
    End Sub

    Private Sub LoadHelp()
        HlpFlName = "RepYpDt"
        HlpScrName = "Διαχείριση Υπολογιστικών Reports"
        ' MasterCode decides whether HelpEdit or HelpShow opens, both as children of Main.
        If MasterCode Then
            HelpEdit.MdiParent = Main : HelpEdit.Show()
        Else
            HelpShow.MdiParent = Main : HelpShow.Show()
        End If
    End Sub
End Class
