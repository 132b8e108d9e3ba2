' Prints a report of special-surcharge refunds for employees whose Tsmede01 to Tsmede05 columns
' hold the month entered in Mon(0). PrtEpistTsmede reads fund codes with GetTameia and selects
' matching Ergaz rows sorted by surname. For each matching month column it loads two payroll
' records with LoadKinKin, and AddOne_PrtEpistTsmede adds their qualifying amounts into a running
' integer total in hundredths. Each employee with a nonzero total gets one fixed-width line, and
' titles and print setup are applied only after all lines are added.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    Private Sub PrtEpistTsmede()
        Dim Prtkin As Lbprog.Kinrec
        Dim Trs As ADODB.Recordset = New ADODB.Recordset
        Dim Lbprint As New Lbprint
        Dim M As Byte
        Dim D As Integer
        Dim Pstr As String
        Dim Tcod(99) As String, Teponim(99) As String
        Dim Bcod(99) As Byte, Bant(99) As Integer

        Prtkin.Initialize()
        On Error GoTo Error_Renamed

        ' Tcod is filled with the fund codes that AddOne_PrtEpistTsmede matches against each
        ' payroll record's fund slots.
        GetTameia(Tcod, Teponim, Bcod, Bant)

        Trs.Open("Select Ccode,Ecode,Eepon,Eonoma,Tsmede01,Tsmede02,Tsmede03,Tsmede04,Tsmede05 From Ergaz" _
          & " Where Tsmede01=" & Val(Mon(0).Text) _
          & " Or Tsmede02=" & Val(Mon(0).Text) _
          & " Or Tsmede03=" & Val(Mon(0).Text) _
          & " Or Tsmede04=" & Val(Mon(0).Text) _
          & " Or Tsmede05=" & Val(Mon(0).Text) _
          & " Order By Eepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If Trs.RecordCount > 0 Then
            Lbprint.MdiParent = Main
            Lbprint.Show()
            Lbprint.InitTitles("", "")


            Trs.MoveFirst()
            Do
                ' D is reset for each employee, so each printed amount covers only that row.
                D = 0
                ' Fields 4 to 8 are Tsmede01 to Tsmede05, and M - 3 turns them into months 1 to 5;
                ' for example, a match in Tsmede03 (field 6) loads month 3.
                For M = 4 To 8
                    If Trs.Fields(M).Value = Val(Mon(0).Text) Then

                        Prtkin.Ccode = Trs.Fields(0).Value : Prtkin.Ecode = Trs.Fields(1).Value
                        Prtkin.Ketos = 2016 : Prtkin.Kmonth = M - 3 : Prtkin.Kapod = 0
                        LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
                        If Prtkin.Kdays <> 0 Then AddOne_PrtEpistTsmede(Prtkin, D, Tcod)

                        ' The same employee and month are loaded a second time with Kapod 6, and
                        ' its amounts add into the same D.
                        Prtkin.Ccode = Trs.Fields(0).Value : Prtkin.Ecode = Trs.Fields(1).Value
                        Prtkin.Ketos = 2016 : Prtkin.Kmonth = M - 3 : Prtkin.Kapod = 6
                        LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
                        If Prtkin.Kdays <> 0 Then AddOne_PrtEpistTsmede(Prtkin, D, Tcod)

                    End If
                Next

                ' D holds hundredths, so 123456 prints as 1,234.56. The columns are padded to 11,
                ' 31 and 16 characters, and the amount is right-aligned in 10.
                If D <> 0 Then Pstr = Format(D / 100, "###,##0.00") : Lbprint.PutLine(Trs.Fields(1).Value _
                  & New String(" "c, 11 - Len(Trs.Fields(1).Value)) & Trs.Fields(2).Value & New String(" "c, 31 - Len(Trs.Fields(2).Value)) _
                  & Trs.Fields(3).Value & New String(" "c, 16 - Len(Trs.Fields(3).Value)) _
                  & New String(" "c, 10 - Len(Pstr)) & Pstr & "1    ", "")

                Trs.MoveNext()
            Loop Until Trs.EOF

            ' Titles and print setup come after every PutLine call.
            Lbprint.FixTitles("Επιστροφές Ειδικής Προσαύξησης " & Etos.Text & "/" & Mon(0).Text, 0, False, New Object() {})
            Lbprint.FixTitles("Κωδικός   |Επώνυμο                       |Ονομα          |      Ποσό|", 1, True, New Object() {0, 1})
            Lbprint.Initprint(69, 2, 0, 0, True, True, False, "", "Sample Company", "")
            Lbprint.PictPages()
        Else
            ' This branch runs when no employee has the month in any Tsmede column.
            ErrMess(18, "", "", 0)
        End If

CloseRs:
        On Error GoTo 0
        ' This is reached both at the normal end and through Resume CloseRs, so the recordset is
        ' closed on either path.
        If Trs.State <> ADODB.ObjectStateEnum.adStateClosed Then Trs.Close()
        Exit Sub
Error_Renamed:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "")
        ' Resume CloseRs ends the report after an error and closes the recordset.
        Resume CloseRs
    End Sub

    ''' <summary>
    ''' For each of the 12 fund slots, this adds the slot's four amounts to EpistSum when its code
    ''' is not blank, matches an entry of Tcod, and its KtamEpik is 2 or 5; slots whose four amounts
    ''' sum to zero add nothing.
    ''' </summary>
    Private Sub AddOne_PrtEpistTsmede(ByRef Prtkin As Lbprog.Kinrec, ByRef EpistSum As Integer, ByRef Tcod() As String)

        For I = 0 To 11
            For E As Byte = 0 To 99
                If Prtkin.KtamCod(I) = Tcod(E) And Trim(Prtkin.KtamCod(I)) <> "" And (Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1)) <> 0 Then
                    If Prtkin.KtamEpik(I) = 2 Or Prtkin.KtamEpik(I) = 5 Then EpistSum = EpistSum + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                End If
            Next
        Next

    End Sub
End Class
