' Builds XML text of salary contribution records and writes it out. Each call to WrtOne_WrtTEA
' reads one recordset row and the caller's per-employee arrays of days, salaries and
' contributions, which it hands to CatKin1 first. It appends one SalaryContributionRecord element
' per non-zero entry to a shared string buffer, then zeroes those arrays for the next row. The
' step back at its start is matched by a MoveNext at its end. Transfer_WrtTEA closes the root
' element and writes the whole buffer to file number 1.
Imports ADODB
Imports VB = Microsoft.VisualBasic
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Record fields are read by position from the end (count-2, -3, -4), so the query's trailing
    ''' column order must stay fixed. M, K and N are ByRef loop counters, so the caller's variables
    ''' hold their last loop values afterwards.
    ''' </summary>
    Private Sub WrtOne_WrtTEA(ByRef Buffer As String, ByRef RstRslt As ADODB.Recordset, ByRef M As Byte, ByRef K As Byte, ByRef Eisf As Integer(,,), ByRef CarMhtr As String, ByRef N As Byte, ByRef Sapod As Integer(,), ByRef Aapod As Integer(,), ByRef Aeisf As Integer(,,), ByRef EisTyp As Byte(), ByRef AeisTyp As Byte(,), ByRef AsApod As Integer(,), ByRef Aaapod As Integer(,), ByRef Days As Short(,), ByRef Prtkin As Lbprog.Kinrec)

        Dim W As Integer

        ' Reads the row before the cursor, or the last row once EOF is reached.
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
        ' Prtkin, Days, Sapod and Eisf go to CatKin1 before any record is written, so whatever it
        ' leaves in them is what the loops below emit.
        CatKin1(Prtkin, Days, Sapod, Eisf, W, True)

        ' With no row-0 column-0 contribution at index 0 but one at index 5, index 0 takes its
        ' type from index 5; EisTyp(0) is later copied into EisTyp(12).
        If Eisf(0, 0, 0) = 0 And Eisf(0, 5, 0) <> 0 Then EisTyp(0) = EisTyp(5)

        For K = 0 To 1
            ' The Integer sum is used as a Boolean, so any non-zero total folds index 0 into index
            ' 5 for that row; a sum such as -3 + 3 = 0 skips it. Index 0 keeps its own values.
            If (Eisf(K, 5, 0) + Eisf(K, 5, 1)) Then

                Days(K, 5) = Days(K, 5) + Days(K, 0)
                Sapod(K, 5) = Sapod(K, 5) + Sapod(K, 0)
                Eisf(K, 5, 0) = Eisf(K, 5, 0) + Eisf(K, 0, 0)
                Eisf(K, 5, 1) = Eisf(K, 5, 1) + Eisf(K, 0, 1)

            End If
        Next K

        For M = 0 To 23

            Lin = ""
            For K = 0 To 1
                ' Only row 0 of Eisf is tested here; a null third field forces a record even when
                ' every amount is zero.
                If (Eisf(0, M, K) <> 0 Or IsDBNull(RstRslt.Fields(2).Value)) Then

                    Buffer = Buffer & "<SalaryContributionRecord>" & vbCrLf
                    Buffer = Buffer & "<CompanyRegNo>" & Trim(CarMhtr) & "</CompanyRegNo>" & vbCrLf
                    Buffer = Buffer & "<SocialSecurityNo>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 2).Value) & "</SocialSecurityNo>" & vbCrLf
                    ' Only the first 9 characters of the tax field are kept before trimming.
                    Buffer = Buffer & "<TaxRegNo>" & Trim(Microsoft.VisualBasic.Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9)) & "</TaxRegNo>" & vbCrLf


                    If Not IsDBNull(RstRslt.Fields(2).Value) Then
                        ' Indices 5–8 and 16–23 have no Case and emit a record without a
                        ' SalaryType element. Cases 12–15 take their contribution type from
                        ' indices 0–3.
                        Select Case M
                            Case 0
                                Buffer = Buffer & "<SalaryType>01</SalaryType>" & vbCrLf
                            Case 1
                                Buffer = Buffer & "<SalaryType>04</SalaryType>" & vbCrLf
                            Case 2
                                Buffer = Buffer & "<SalaryType>03</SalaryType>" & vbCrLf
                            Case 3
                                Buffer = Buffer & "<SalaryType>05</SalaryType>" & vbCrLf
                            Case 4
                                Buffer = Buffer & "<SalaryType>60</SalaryType>" & vbCrLf
                            Case 9
                                Buffer = Buffer & "<SalaryType>23</SalaryType>" & vbCrLf
                            Case 10
                                Buffer = Buffer & "<SalaryType>25</SalaryType>" & vbCrLf
                            Case 11
                                Buffer = Buffer & "<SalaryType>26</SalaryType>" & vbCrLf
                            Case 12
                                Buffer = Buffer & "<SalaryType>24</SalaryType>" & vbCrLf
                                EisTyp(M) = EisTyp(0)
                            Case 13
                                Buffer = Buffer & "<SalaryType>29</SalaryType>" & vbCrLf
                                EisTyp(M) = EisTyp(1)
                            Case 14
                                Buffer = Buffer & "<SalaryType>28</SalaryType>" & vbCrLf
                                EisTyp(M) = EisTyp(2)
                            Case 15
                                Buffer = Buffer & "<SalaryType>30</SalaryType>" & vbCrLf
                                EisTyp(M) = EisTyp(3)
                        End Select

                        ' The month from Mon(0) is zero-padded: "3" gives "-03", "11" gives "-11".
                        Buffer = Buffer & "<ContributionYearMonth>" & Etos.Text & "-" & IIf(Val(Me.Mon(0).Text) <= 9, "0" & Val(Me.Mon(0).Text), CStr(Val(Me.Mon(0).Text))) & "</ContributionYearMonth>" & vbCrLf
                        Buffer = Buffer & "<SalaryYearMonth>" & Etos.Text & "-" & IIf(Val(Me.Mon(0).Text) <= 9, "0" & Val(Me.Mon(0).Text), CStr(Val(Me.Mon(0).Text))) & "</SalaryYearMonth>" & vbCrLf

                        If K = 0 Then
                            ' + binds tighter than &, so the type is added numerically: EisTyp(M)
                            ' = 1 gives "3" for column 0 and "1" for column 1.
                            Buffer = Buffer & "<ContributionType>" & EisTyp(M) + 2 & "</ContributionType>" & vbCrLf
                        Else
                            Buffer = Buffer & "<ContributionType>" & EisTyp(M) & "</ContributionType>" & vbCrLf
                        End If

                        Wstr = "0"
                        ' Work days are reported only for column 0 at indices 0, 9 and 12; every
                        ' other record gets "0".
                        If K = 0 And (M = 0 Or M = 9 Or M = 12) Then Wstr = Format(Days(0, M), "#0")
                        Buffer = Buffer & "<WorkDays>" & Wstr & "</WorkDays>" & vbCrLf

                        ' Amounts are held in hundredths: 123456 formats as "1234.56".
                        Wstr = Format(Sapod(0, M) / 100, "######0.00")

                        Buffer = Buffer & "<TotalSalary>" & Wstr & "</TotalSalary>" & vbCrLf


                        ' Wstr still holds the total unless the insurable cap is lower, so insured
                        ' salary is the smaller of the two: Sapod 500000 and Aapod 450000 give
                        ' "4500.00".
                        If Sapod(0, M) > Aapod(0, M) Then Wstr = Format(Aapod(0, M) / 100, "######0.00")
                        Buffer = Buffer & "<InsuredSalary>" & Wstr & "</InsuredSalary>" & vbCrLf

                        Wstr = Format(Eisf(0, M, K) / 100, "#######0.00")
                        Buffer = Buffer & "<Contribution>" & Wstr & "</Contribution>" & vbCrLf


                        Buffer = Buffer & "<Comments />" & vbCrLf
                        Buffer = Buffer & "</SalaryContributionRecord>" & vbCrLf
                    Else
                        ' With the third field null, a single zero-valued record of type 22 is
                        ' written in place of the per-index records.
                        Buffer = Buffer & "<SalaryType>22</SalaryType>" & vbCrLf
                        Buffer = Buffer & "<ContributionYearMonth>" & Etos.Text & "-" & IIf(Val(Me.Mon(0).Text) <= 9, "0" & Val(Me.Mon(0).Text), CStr(Val(Me.Mon(0).Text))) & "</ContributionYearMonth>" & vbCrLf
                        Buffer = Buffer & "<SalaryYearMonth>" & Etos.Text & "-" & IIf(Val(Me.Mon(0).Text) <= 9, "0" & Val(Me.Mon(0).Text), CStr(Val(Me.Mon(0).Text))) & "</SalaryYearMonth>" & vbCrLf

                        ' Contribution type is "6" when the fourth-from-last field is 0, otherwise
                        ' "5".
                        Buffer = Buffer & "<ContributionType>" & IIf(RstRslt.Fields(RstRslt.Fields.Count - 4).Value = 0, "6", "5") & "</ContributionType>" & vbCrLf
                        Buffer = Buffer & "<WorkDays>0</WorkDays>" & vbCrLf
                        Buffer = Buffer & "<TotalSalary>0</TotalSalary>" & vbCrLf
                        Buffer = Buffer & "<InsuredSalary>0</InsuredSalary>" & vbCrLf


                        Buffer = Buffer & "<Contribution>0</Contribution>" & vbCrLf


                        Buffer = Buffer & "<Comments />" & vbCrLf
                        Buffer = Buffer & "</SalaryContributionRecord>" & vbCrLf

                    End If
                    ' Stops after that one record; the check after the K loop also ends the M
                    ' loop.
                    If IsDBNull(RstRslt.Fields(2).Value) Then Exit For
                End If


            Next K
            If IsDBNull(RstRslt.Fields(2).Value) Then Exit For

        Next M

        ' Second group: Aeisf rows 0 and 1, indices 0–14, each with two contribution columns.
        For N = 0 To 1

            For M = 0 To 14

                Lin = ""
                For K = 0 To 1

                    If (Aeisf(N, M, K) <> 0) Then

                        Buffer = Buffer & "<SalaryContributionRecord>" & vbCrLf
                        Buffer = Buffer & "<CompanyRegNo>" & Trim(CarMhtr) & "</CompanyRegNo>" & vbCrLf

                        Buffer = Buffer & "<SocialSecurityNo>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 2).Value) & "</SocialSecurityNo>" & vbCrLf
                        Buffer = Buffer & "<TaxRegNo>" & Trim(Microsoft.VisualBasic.Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9)) & "</TaxRegNo>" & vbCrLf

                        ' Row 0 is always type 10. Row 1 maps indices 12, 13 and 14 to 04, 03 and
                        ' 05, and all other indices to 09.
                        If N = 0 Then
                            Buffer = Buffer & "<SalaryType>10</SalaryType>" & vbCrLf
                        Else

                            Select Case M
                                Case 12
                                    Buffer = Buffer & "<SalaryType>04</SalaryType>" & vbCrLf
                                Case 13
                                    Buffer = Buffer & "<SalaryType>03</SalaryType>" & vbCrLf
                                Case 14
                                    Buffer = Buffer & "<SalaryType>05</SalaryType>" & vbCrLf
                                Case Else
                                    Buffer = Buffer & "<SalaryType>09</SalaryType>" & vbCrLf
                            End Select

                        End If

                        ' Indices 12–14 use fixed months 04, 12 and 08. Other indices use the
                        ' index itself as the month, so M = 7 gives "-07".
                        Select Case M
                            Case 12
                                Buffer = Buffer & "<ContributionYearMonth>" & Etos.Text & "-04</ContributionYearMonth>" & vbCrLf
                            Case 13
                                Buffer = Buffer & "<ContributionYearMonth>" & Etos.Text & "-12" & "</ContributionYearMonth>" & vbCrLf
                            Case 14
                                Buffer = Buffer & "<ContributionYearMonth>" & Etos.Text & "-08" & "</ContributionYearMonth>" & vbCrLf
                            Case Else
                                Buffer = Buffer & "<ContributionYearMonth>" & Etos.Text & "-" & IIf(M <= 9, "0" & M, CStr(M)) & "</ContributionYearMonth>" & vbCrLf
                        End Select

                        Buffer = Buffer & "<SalaryYearMonth>" & Etos.Text & "-" & IIf(Val(Me.Mon(0).Text) <= 9, "0" & Val(Me.Mon(0).Text), CStr(Val(Me.Mon(0).Text))) & "</SalaryYearMonth>" & vbCrLf

                        If K = 0 Then
                            Buffer = Buffer & "<ContributionType>" & AeisTyp(N, M) + 2 & "</ContributionType>" & vbCrLf
                        Else
                            Buffer = Buffer & "<ContributionType>" & AeisTyp(N, M) & "</ContributionType>" & vbCrLf
                        End If

                        Wstr = "0"

                        ' Work days are always 0 in this group; the "0" set in Wstr above is
                        ' overwritten before it is used.
                        Buffer = Buffer & "<WorkDays>0</WorkDays>" & vbCrLf

                        Wstr = Format(AsApod(N, M) / 100, "######0.00")
                        Buffer = Buffer & "<TotalSalary>" & Wstr & "</TotalSalary>" & vbCrLf

                        Wstr = Format(Aaapod(N, M) / 100, "######0.00")
                        Buffer = Buffer & "<InsuredSalary>" & Wstr & "</InsuredSalary>" & vbCrLf

                        Wstr = Format(Aeisf(N, M, K) / 100, "#######0.00")
                        Buffer = Buffer & "<Contribution>" & Wstr & "</Contribution>" & vbCrLf

                        Buffer = Buffer & "<Comments />" & vbCrLf
                        Buffer = Buffer & "</SalaryContributionRecord>" & vbCrLf


                    End If


                Next K

            Next M
        Next N

        ' Third group: row 1, column 0 of Eisf for indices 0–3 only, each written with
        ' contribution type 7.
        For M = 0 To 3

            Lin = ""
            If Eisf(1, M, 0) <> 0 Then

                Buffer = Buffer & "<SalaryContributionRecord>" & vbCrLf
                Buffer = Buffer & "<CompanyRegNo>" & Trim(CarMhtr) & "</CompanyRegNo>" & vbCrLf
                Buffer = Buffer & "<SocialSecurityNo>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 2).Value) & "</SocialSecurityNo>" & vbCrLf
                Buffer = Buffer & "<TaxRegNo>" & Trim(Microsoft.VisualBasic.Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9)) & "</TaxRegNo>" & vbCrLf

                Select Case M
                    Case 0
                        Buffer = Buffer & "<SalaryType>01</SalaryType>" & vbCrLf
                    Case 1
                        Buffer = Buffer & "<SalaryType>03</SalaryType>" & vbCrLf
                    Case 2
                        Buffer = Buffer & "<SalaryType>04</SalaryType>" & vbCrLf
                    Case 3
                        Buffer = Buffer & "<SalaryType>05</SalaryType>" & vbCrLf
                End Select

                Buffer = Buffer & "<ContributionYearMonth>" & Etos.Text & "-" & IIf(Val(Me.Mon(0).Text) <= 9, "0" & Val(Me.Mon(0).Text), CStr(Val(Me.Mon(0).Text))) & "</ContributionYearMonth>" & vbCrLf
                Buffer = Buffer & "<SalaryYearMonth>" & Etos.Text & "-" & IIf(Val(Me.Mon(0).Text) <= 9, "0" & Val(Me.Mon(0).Text), CStr(Val(Me.Mon(0).Text))) & "</SalaryYearMonth>" & vbCrLf

                Buffer = Buffer & "<ContributionType>7</ContributionType>" & vbCrLf

                Buffer = Buffer & "<WorkDays>0</WorkDays>" & vbCrLf

                ' Total salary here is the raw amount halved, not divided by 100. An Eisf value of
                ' 500 gives "250.00" here and "5.00" as the contribution below.
                Wstr = Format(Eisf(1, M, 0) / 2, "######0.00")

                Buffer = Buffer & "<TotalSalary>" & Wstr & "</TotalSalary>" & vbCrLf
                Buffer = Buffer & "<InsuredSalary>0</InsuredSalary>" & vbCrLf
                Wstr = Format(Eisf(1, M, 0) / 100, "#######0.00")
                Buffer = Buffer & "<Contribution>" & Wstr & "</Contribution>" & vbCrLf
                ' Unlike the other records, this one carries Prtkin.Kparat as its comment text.
                Buffer = Buffer & "<Comments>" & Trim(Prtkin.Kparat) & "</Comments>" & vbCrLf
                Buffer = Buffer & "</SalaryContributionRecord>" & vbCrLf

            End If


        Next M

        ' The arrays belong to the caller and are reused for the next row, so each one is cleared
        ' here. Eisf, Days, Sapod, Aapod and EisTyp need indices up to 23; the A-arrays need
        ' indices up to 14.
        For I = 0 To 23

            Days(0, I) = 0
            Sapod(0, I) = 0
            Aapod(0, I) = 0
            Eisf(0, I, 0) = 0
            Eisf(0, I, 1) = 0
            EisTyp(I) = 0

            Days(1, I) = 0
            Sapod(1, I) = 0
            Aapod(1, I) = 0
            Eisf(1, I, 0) = 0
            Eisf(1, I, 1) = 0
            EisTyp(I) = 0

            If I <= 14 Then
                AsApod(0, I) = 0
                Aaapod(0, I) = 0
                AeisTyp(0, I) = 0
                Aeisf(0, I, 0) = 0
                Aeisf(0, I, 1) = 0

                AsApod(1, I) = 0
                Aaapod(1, I) = 0
                AeisTyp(1, I) = 0
                Aeisf(1, I, 0) = 0
                Aeisf(1, I, 1) = 0
            End If

        Next I
        ' Undoes the step back taken at the start.
        RstRslt.MoveNext()

    End Sub
    ''' <summary>
    ''' Appends the closing root tag, then writes the buffer out and closes the file.
    ''' </summary>
    Private Sub Transfer_WrtTEA(ByRef Buffer As String, ByRef ComFnd As Boolean)
        Buffer = Buffer & "</SalaryContributions>" & vbCrLf
        ' File number 1 must already be open, because it is written and closed here without being
        ' opened.
        FilePut(1, Buffer)
        FileClose(1)
        ' Cleared after the file is closed, so the caller's flag reads False once the output is
        ' finished.
        ComFnd = False
        ErrMess(43, "", "", 0)
    End Sub

End Class
