' Builds a pipe-separated pick list from the database and shows it in Lbscroll, centred in the
' main client area. When both Ccode boxes hold the same non-blank code, Ergaz rows of that code
' are listed. Otherwise every Company Cepon is listed.
Partial Public Class PrtReport
    Inherits System.Windows.Forms.Form

    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilBut.Click
        Dim Rs As New ADODB.Recordset
        Dim Epln As String
        Dim x, y As Short
        Dim Onoma As String
        Epln = ""
        ' Boxes holding only spaces count as different, so two blank boxes fall through to the
        ' company list.
        If Trim(Ccode(0).Text) = Trim(Ccode(1).Text) And Trim(Ccode(0).Text) <> "" Then
            Onoma = "Επιλογή Εργαζομένων"
            ' Quotes in the code are doubled so the literal stays intact, and a checked OikEpil
            ' selects Eoikodom=1, otherwise 0.
            Rs.Open("Select Eepon,Eonoma From Ergaz Where " & IIf(OikEpil.CheckState = CheckState.Checked, "Eoikodom=1 And", "Eoikodom=0 And") & " Ccode='" & Replace(Ccode(0).Text, "'", "''") & "'" & " Order By Eepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                Do While Not Rs.EOF
                    ' Each entry ends with "|", so 12 and ABC give "12 ABC|".
                    Epln = Epln & Trim(Rs.Fields(0).Value) & " " & Trim(Rs.Fields(1).Value) & "|"
                    Rs.MoveNext()
                Loop
            End If
        Else
            Onoma = "Επιλογή Εταιρειών"
            Rs.Open("Select Cepon From Company Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                Do While Not Rs.EOF
                    Epln = Epln & Trim(Rs.Fields(0).Value) & "|"
                    Rs.MoveNext()
                Loop
            End If
        End If
        Rs.Close()
        ' An empty result shows nothing, but KeyPr is still set below.
        If Epln <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            ' With width 800 and form width 300, x is 250, and odd halves are rounded on
            ' conversion to Short.
            x = (MainClWid - Lbscroll.Width) / 2
            y = (MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(x, y, Onoma, Epln, True)
        End If
        KeyPr = System.Windows.Forms.Keys.F4
        Rs = Nothing
    End Sub

End Class
