Imports ADODB
Partial Public Class QuanetiaKat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; every string
    ''' spliced into the statements below passes through it.
    ''' </summary>
    Private Function SqlText(ByVal Value As Object) As String
        Return Replace(Convert.ToString(Value), "'", "''")
    End Function

    Private Sub SaveOne()
        Dim S1Val As String
        Dim S2Val As String
        Dim S3Val As String
        Dim S4Val As String
        Dim S5Val As String
        Dim S6Val As String
        Dim S7Val As String
        Dim S8Val As String
        ' FixSums runs first to refresh NumExist, which decides below whether an insert is needed
        ' when no row was loaded.
        FixSums()
        S1Val = ""
        S2Val = ""
        S3Val = ""
        S4Val = ""
        S5Val = ""
        S6Val = ""
        S7Val = ""
        S8Val = ""
        I = 0
        Do
            S1Val = S1Val & IIf(Len(Trim(L1(I).Text)) = 2, L1(I).Text, IIf(Len(Trim(L1(I).Text)) = 0, "  ", " " & Trim(L1(I).Text)))
            S2Val = S2Val & IIf(Len(Trim(L2(I).Text)) = 2, L2(I).Text, IIf(Len(Trim(L2(I).Text)) = 0, "  ", " " & Trim(L2(I).Text)))
            S3Val = S3Val & IIf(Len(Trim(L3(I).Text)) = 2, L3(I).Text, IIf(Len(Trim(L3(I).Text)) = 0, "  ", " " & Trim(L3(I).Text)))
            S4Val = S4Val & IIf(Len(Trim(L4(I).Text)) = 2, L4(I).Text, IIf(Len(Trim(L4(I).Text)) = 0, "  ", " " & Trim(L4(I).Text)))
            S5Val = S5Val & IIf(Len(Trim(L5(I).Text)) = 2, L5(I).Text, IIf(Len(Trim(L5(I).Text)) = 0, "  ", " " & Trim(L5(I).Text)))
            S6Val = S6Val & IIf(Len(Trim(L6(I).Text)) = 2, L6(I).Text, IIf(Len(Trim(L6(I).Text)) = 0, "  ", " " & Trim(L6(I).Text)))
            ' L7 and L8 keep only single-character marks, right-aligned as " *"; empty or longer
            ' text is stored as two spaces.
            S7Val = S7Val & IIf(Len(Trim(L7(I).Text)) = 1, " " & L7(I).Text, "  ")
            S8Val = S8Val & IIf(Len(Trim(L8(I).Text)) = 1, " " & L8(I).Text, "  ")
            I = I + 1
        Loop Until I > 30
        ' An existing row found by LoadOne is overwritten; otherwise a row is inserted only when
        ' FixSums saw a nonzero total or a star, so an all-empty month writes nothing.
        If OneFnd Then
            MisCon.Execute("Update Quanetia Set L1='" + SqlText(S1Val) + "',L2='" + SqlText(S2Val) + "',L3='" + SqlText(S3Val) + "',L4='" + SqlText(S4Val) + "',L5='" + SqlText(S5Val) + "',L6='" + SqlText(S6Val) + "',L7='" + SqlText(S7Val) + "',L8='" + SqlText(S8Val) + "'" & " Where Ccode='" + SqlText(Trim(Ccode.Text)) + "' And Ecode='" & SqlText(RstRslt.Fields(0).Value) & "'" & " And Dyear=" & Year(Sdate) & " And Dmon=" & Month(Sdate), , CommandTypeEnum.adCmdText)
        ElseIf NumExist Then
            MisCon.Execute("Insert Into Quanetia (Ccode,Ecode,Dyear,Dmon,L1,L2,L3,L4,L5,L6,L7,L8)" & " Values ('" + SqlText(Ccode.Text) + "','" + SqlText(Ecode.Text) + "'," & Year(Sdate) & "," & Month(Sdate) & ",'" + SqlText(S1Val) + "','" & SqlText(S2Val) + "','" & SqlText(S3Val) + "','" & SqlText(S4Val) + "','" & SqlText(S5Val) + "','" & SqlText(S6Val) + "','" & SqlText(S7Val) + "','" & SqlText(S8Val) + "')", , CommandTypeEnum.adCmdText)
        End If
        Ecode.Enabled = True
    End Sub

    Private Sub LoadOne()
        Dim RstRslt1 As New Recordset
        Dim S7 As String
        Dim S8 As String
        Dim S9 As String
        Dim StartDay As Byte
        Dim EndDay As Byte
        Ecode.Text = RstRslt.Fields(0).Value
        Eepon.Text = Trim(RstRslt.Fields(1).Value) + " " + Trim(RstRslt.Fields(2).Value)
        ' Clears every cell and resets enabled state before loading, so a month with no stored row
        ' shows zeros and blank marks.
        FixLocks(True)
        OneFnd = False
        RstRslt1.Open("Select L1,L2,L3,L4,L5,L6,L7,L8 From Quanetia" & " Where Ccode='" + SqlText(Trim(Ccode.Text)) + "' And Ecode='" & SqlText(RstRslt.Fields(0).Value) & "'" & " And Dyear=" & Year(Sdate) & " And Dmon=" & Month(Sdate), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt1.RecordCount > 0 Then
            OneFnd = True
            I = 0
            Do
                L1(I).Text = Trim(Mid(RstRslt1.Fields(0).Value, I * 2 + 1, 2))
                L2(I).Text = Trim(Mid(RstRslt1.Fields(1).Value, I * 2 + 1, 2))
                L3(I).Text = Trim(Mid(RstRslt1.Fields(2).Value, I * 2 + 1, 2))
                L4(I).Text = Trim(Mid(RstRslt1.Fields(3).Value, I * 2 + 1, 2))
                L5(I).Text = Trim(Mid(RstRslt1.Fields(4).Value, I * 2 + 1, 2))
                L6(I).Text = Trim(Mid(RstRslt1.Fields(5).Value, I * 2 + 1, 2))
                L7(I).Text = Trim(Mid(RstRslt1.Fields(6).Value, I * 2 + 1, 2))
                L8(I).Text = Trim(Mid(RstRslt1.Fields(7).Value, I * 2 + 1, 2))
                I = I + 1
            Loop Until I > 30
        End If
        RstRslt1.Close()
        ' Delete is offered only when a stored row exists for this month.
        DelBut.Enabled = OneFnd
        FixSums()
        ' S7 and S8 are parsed below as yyyymmdd text: characters 1-4 give the year, 5-6 the month
        ' and 7-8 the day.
        LoadOneDates(Ccode.Text, RstRslt.Fields(0).Value, Year(Sdate), Month(Sdate), S7, S8, S9)
        ' Locks the days before the start day only when it falls in the shown month. With start
        ' day 5, StartDay is 3 and indexes 0 to 3 (days 1 to 4) are disabled; start day 1 locks
        ' nothing.
        If Val(Mid(S7, 5, 2)) = Month(Sdate) And Val(Mid(S7, 1, 4)) = Year(Sdate) And Val(Mid(S7, 7, 2)) > 1 Then
            StartDay = Val(Mid(S7, 7, 2)) - 2
            For I = 0 To StartDay
                L1(I).Enabled = False
                L2(I).Enabled = False
                L3(I).Enabled = False
                L4(I).Enabled = False
                L5(I).Enabled = False
                L6(I).Enabled = False
                L7(I).Enabled = False
                L8(I).Enabled = False
            Next I
        End If
        ' Locks the days after the end day in the shown month. With end day 20, indexes 20 to 30
        ' (days 21 to 31) are disabled, and end day 31 locks none. Loaded values stay visible in
        ' locked cells.
        If Val(Mid(S8, 5, 2)) = Month(Sdate) And Val(Mid(S8, 1, 4)) = Year(Sdate) Then
            EndDay = Val(Mid(S8, 7, 2))
            For I = EndDay To 30
                L1(I).Enabled = False
                L2(I).Enabled = False
                L3(I).Enabled = False
                L4(I).Enabled = False
                L5(I).Enabled = False
                L6(I).Enabled = False
                L7(I).Enabled = False
                L8(I).Enabled = False
            Next I
        End If
        RstRslt1 = Nothing
    End Sub

    ''' <summary>
    ''' Totals columns L1 to L6 over all 31 days into S1 to S6 with Val, so non-numeric text counts
    ''' as 0. It sets NumExist when any total is nonzero or any L7 or L8 cell holds a star.
    ''' </summary>
    Private Sub FixSums()
        Dim TmpSN(5) As Short
        TmpSN(0) = 0
        TmpSN(1) = 0
        TmpSN(2) = 0
        TmpSN(3) = 0
        TmpSN(4) = 0
        TmpSN(5) = 0
        NumExist = False
        I = 0
        Do
            If Trim(L1(I).Text) <> "*" Then
                TmpSN(0) = TmpSN(0) + Val(L1(I).Text)
            End If
            TmpSN(1) = TmpSN(1) + Val(L2(I).Text)
            TmpSN(2) = TmpSN(2) + Val(L3(I).Text)
            TmpSN(3) = TmpSN(3) + Val(L4(I).Text)
            TmpSN(4) = TmpSN(4) + Val(L5(I).Text)
            TmpSN(5) = TmpSN(5) + Val(L6(I).Text)
            NumExist = NumExist Or Trim(L7(I).Text) = "*" Or Trim(L8(I).Text) = "*"
            I = I + 1
        Loop Until I > 30
        NumExist = TmpSN(0) + TmpSN(1) + TmpSN(2) + TmpSN(3) + TmpSN(4) + TmpSN(5) <> 0 Or NumExist
        S1.Text = TmpSN(0)
        S2.Text = TmpSN(1)
        S3.Text = TmpSN(2)
        S4.Text = TmpSN(3)
        S5.Text = TmpSN(4)
        S6.Text = TmpSN(5)
    End Sub

    ''' <summary>
    ''' Resets all 31 days to "0" in L1-L6 and blank in L7-L8. Days with an index below MaxDay take
    ''' EnableAll, and later days are always disabled.
    ''' </summary>
    Private Sub FixLocks(ByVal EnableAll As Boolean)
        For I = 0 To 30
            L1(I).Text = "0"
            L2(I).Text = "0"
            L3(I).Text = "0"
            L4(I).Text = "0"
            L5(I).Text = "0"
            L6(I).Text = "0"
            L7(I).Text = ""
            L8(I).Text = ""
            If I < MaxDay Then
                L1(I).Enabled = EnableAll
                L2(I).Enabled = EnableAll
                L3(I).Enabled = EnableAll
                L4(I).Enabled = EnableAll
                L5(I).Enabled = EnableAll
                L6(I).Enabled = EnableAll
                ' L7 also stays disabled when its back colour, compared as an OLE colour value,
                ' matches either of two specific values.
                L7(I).Enabled = EnableAll And Not (System.Drawing.ColorTranslator.ToOle(L7(I).BackColor) = &H80FFFF Or System.Drawing.ColorTranslator.ToOle(L7(I).BackColor) = &H8080FF)
                L8(I).Enabled = EnableAll
            Else
                L1(I).Enabled = False
                L2(I).Enabled = False
                L3(I).Enabled = False
                L4(I).Enabled = False
                L5(I).Enabled = False
                L6(I).Enabled = False
                L7(I).Enabled = False
                L8(I).Enabled = False
            End If
        Next I
    End Sub

    ''' <summary>
    ''' When a day's L1 holds a star, sets that day's L2 to L6 to "0", so those columns add nothing
    ''' to the totals for that day.
    ''' </summary>
    Private Sub CheckStars(ByVal Index As Short)
        If Trim(L1(Index).Text) = "*" Then
            L2(Index).Text = "0"
            L3(Index).Text = "0"
            L4(Index).Text = "0"
            L5(Index).Text = "0"
            L6(Index).Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Sets the help file name and screen title, then opens help as an MDI child of Main: HelpEdit
    ''' when MasterCode is set, otherwise HelpShow.
    ''' </summary>
    Private Sub LoadHelp()
        HlpFlName = "QuanetiaDt"
        HlpScrName = "Πρόγραμμα Ωρών Εργασίας"
        If MasterCode Then
            HelpEdit.MdiParent = Main
            HelpEdit.Show()
        Else
            HelpShow.MdiParent = Main
            HelpShow.Show()
        End If
    End Sub

End Class
