' Sets the form's rate labels to match the period in the year and month boxes, and checks the date
' ranges typed on the form against those stored for the same record key. FixYperLbls reads only
' the Oetos and Omonth text and writes label text and one ReadOnly flag, so the labels follow a
' new period only after it is called again. ChkIdent collects four typed ranges and reads the four
' range fields of each matching Oik row through MisCon and the Kin key values. It returns False
' only when an overlap is found and the user declines to continue.
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB.DataTypeEnum
Imports VB = Microsoft.VisualBasic
Partial Public Class OikDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses label text by period: before August 2010 one set, from August 2010 another, and from
    ''' October 2021 the last label of that set changes. For example, year 2021 with month 9 gives
    ''' the 1,80 text, while month 10 gives 2,20. Labels 5-9 and 47-43 hold matching sets, filled in
    ''' opposite index order.
    ''' </summary>
    Private Sub FixYperLbls()
        If Val(Oetos.Text) > 2010 Or (Val(Oetos.Text) = 2010 And Val(Omonth.Text) >= 8) Then
            Lbl(5).Text = "Υπερεργασία 1,20:"
            Lbl(6).Text = "Υπερωρία 1,20:"
            Lbl(7).Text = "Υπερωρία 1,40:"
            Lbl(8).Text = "Υπερωρία 1,60:"
            Lbl(9).Text = "Υπερωρία 1,80:"
            Lbl(47).Text = "Υπερεργασία 1,20:"
            Lbl(46).Text = "Υπερωρία 1,20:"
            Lbl(45).Text = "Υπερωρία 1,40:"
            Lbl(44).Text = "Υπερωρία 1,60:"
            Lbl(43).Text = "Υπερωρία 1,80:"
            If Val(Oetos.Text) > 2021 Or (Val(Oetos.Text) = 2021 And Val(Omonth.Text) >= 10) Then
                Lbl(9).Text = "Υπερωρία 2,20:"
                Lbl(43).Text = "Υπερωρία 2,20:"
            End If
        Else
            Lbl(5).Text = "Υπερεργασία 1,25:"
            Lbl(6).Text = "Υπερωρία 1,25:"
            Lbl(7).Text = "Υπερωρία 1,50:"
            Lbl(8).Text = "Υπερωρία 1,75:"
            Lbl(9).Text = "Υπερωρία 2,00:"
            Lbl(47).Text = "Υπερεργασία 1,25:"
            Lbl(46).Text = "Υπερωρία 1,25:"
            Lbl(45).Text = "Υπερωρία 1,50:"
            Lbl(44).Text = "Υπερωρία 1,75:"
            Lbl(43).Text = "Υπερωρία 2,00:"
        End If
        ' Runs after the period choice so that, for 2015 onward, it overrides label 6 and makes
        ' the first hours box editable.
        If Val(Oetos.Text) >= 2015 Then
            Lbl(6).Text = "Επιπλέον Ωρες:"
            Ohours(1).ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True unless an overlap is found and the user answers No.
    ''' </summary>
    Private Function ChkIdent() As Boolean
        Dim Rs As New ADODB.Recordset
        Dim D01(,) As Date, D02(,) As Date
        Dim act1 As Byte, act2 As Byte, flgint As Boolean

        ReDim D01(3, 1), D02(3, 1)
        ChkIdent = True
        flgint = False
        ' Empty typed slots keep the OLE base date (30/12/1899) at both ends, while empty stored
        ' slots use 31/12/9999. As a result, two empty slots never overlap, because neither
        ' single-day range contains the other's date.
        D01(0, 0) = Date.FromOADate(0)
        D01(0, 1) = Date.FromOADate(0)
        D01(1, 0) = Date.FromOADate(0)
        D01(1, 1) = Date.FromOADate(0)
        D01(2, 0) = Date.FromOADate(0)
        D01(2, 1) = Date.FromOADate(0)
        D01(3, 0) = Date.FromOADate(0)
        D01(3, 1) = Date.FromOADate(0)
        ' Slot n pairs text boxes 2n and 2n+1 as its start and end. The slot is left at the base
        ' date only when both boxes are blank.
        If Trim(Odiast(0).Text & Odiast(1).Text) <> "" Then
            D01(0, 0) = CDate(Odiast(0).Text)
            D01(0, 1) = CDate(Odiast(1).Text)
        End If
        If Trim(Odiast(2).Text & Odiast(3).Text) <> "" Then
            D01(1, 0) = CDate(Odiast(2).Text)
            D01(1, 1) = CDate(Odiast(3).Text)
        End If
        If Trim(Odiast(4).Text & Odiast(5).Text) <> "" Then
            D01(2, 0) = CDate(Odiast(4).Text)
            D01(2, 1) = CDate(Odiast(5).Text)
        End If
        If Trim(Odiast(6).Text & Odiast(7).Text) <> "" Then
            D01(3, 0) = CDate(Odiast(6).Text)
            D01(3, 1) = CDate(Odiast(7).Text)
        End If
        ' Apostrophes in the codes are doubled so the values stay inside the SQL string literals,
        ' while year, month and Oapod are appended as bare numbers.
        Rs.Open("Select ODiast1,Odiast2,Odiast3,Odiast4 From Oik Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") _
        & "' And Oetos=" & Kin.Ketos & " And Omonth=" & Kin.Kmonth & " And Oapod=" & Kin.Kapod, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            Do
                ' Reset for every row so a blank field does not carry over the previous row's
                ' dates.
                D02(0, 0) = CDate("31/12/9999")
                D02(0, 1) = CDate("31/12/9999")
                D02(1, 0) = CDate("31/12/9999")
                D02(1, 1) = CDate("31/12/9999")
                D02(2, 0) = CDate("31/12/9999")
                D02(2, 1) = CDate("31/12/9999")
                D02(3, 0) = CDate("31/12/9999")
                D02(3, 1) = CDate("31/12/9999")
                If Trim(Rs(0).Value) <> "" Then
                    ' Characters 1-2, 3-4 and 5-8 of the stored field give the start's day, month
                    ' and year. Characters 9-16 give the end in the same layout.
                    D02(0, 0) = CDate(Mid(Rs(0).Value, 1, 2) & "/" & Mid(Rs(0).Value, 3, 2) & "/" & Mid(Rs(0).Value, 5, 4))
                    D02(0, 1) = CDate(Mid(Rs(0).Value, 9, 2) & "/" & Mid(Rs(0).Value, 11, 2) & "/" & Mid(Rs(0).Value, 13, 4))
                End If
                If Trim(Rs(1).Value) <> "" Then
                    D02(1, 0) = CDate(Mid(Rs(1).Value, 1, 2) & "/" & Mid(Rs(1).Value, 3, 2) & "/" & Mid(Rs(1).Value, 5, 4))
                    D02(1, 1) = CDate(Mid(Rs(1).Value, 9, 2) & "/" & Mid(Rs(1).Value, 11, 2) & "/" & Mid(Rs(1).Value, 13, 4))
                End If
                If Trim(Rs(2).Value) <> "" Then
                    D02(2, 0) = CDate(Mid(Rs(2).Value, 1, 2) & "/" & Mid(Rs(2).Value, 3, 2) & "/" & Mid(Rs(2).Value, 5, 4))
                    D02(2, 1) = CDate(Mid(Rs(2).Value, 9, 2) & "/" & Mid(Rs(2).Value, 11, 2) & "/" & Mid(Rs(2).Value, 13, 4))
                End If
                If Trim(Rs(3).Value) <> "" Then
                    D02(3, 0) = CDate(Mid(Rs(3).Value, 1, 2) & "/" & Mid(Rs(3).Value, 3, 2) & "/" & Mid(Rs(3).Value, 5, 4))
                    D02(3, 1) = CDate(Mid(Rs(3).Value, 9, 2) & "/" & Mid(Rs(3).Value, 11, 2) & "/" & Mid(Rs(3).Value, 13, 4))
                End If
                For act1 = 0 To 3
                    For act2 = 0 To 3
                        ' Two ranges overlap when an endpoint of either lies inside the other,
                        ' ends included, so ranges that share only a boundary day still count.
                        If (D01(act1, 0) >= D02(act2, 0) And D01(act1, 0) <= D02(act2, 1)) Or (D01(act1, 1) >= D02(act2, 0) And D01(act1, 1) <= D02(act2, 1)) _
                        Or (D02(act2, 0) >= D01(act1, 0) And D02(act2, 0) <= D01(act1, 1)) Or (D02(act2, 1) >= D01(act1, 0) And D02(act2, 1) <= D01(act1, 1)) Then
                            ' Only the first overlap is reported. The user's answer becomes the
                            ' result, and flgint then leaves both For loops and the row loop.
                            ChkIdent = (MsgBox("Υπάρχει επικάλυψη ημερομηνιών. Σενέχεια;", vbInformation + vbYesNo, "ΠΡΟΣΟΧΗ") = vbYes)
                            flgint = True
                            Exit For
                        End If
                    Next
                    If flgint Then Exit For
                Next
                If flgint Then Exit Do
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If
        Rs.Close()
    End Function
End Class
