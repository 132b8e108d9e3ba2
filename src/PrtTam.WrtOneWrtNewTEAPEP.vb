' Builds XML for one employee row of an ADODB recordset and appends it to two string buffers:
' salary-and-contribution records for categories 0 to 6 go to Buffer(0), and income analysis
' records go to Buffer(1). Amounts arrive as integer hundredths in the caller's ByRef arrays, and
' the year and month come from the form's Etos and Mon(0) text boxes. The routine steps the cursor
' back one row, writes every record, then zeroes all the accumulators and steps forward, so the
' caller can start totalling the next employee from clean arrays.
Imports ADODB
Imports MsgBoxResult = Microsoft.VisualBasic.MsgBoxResult
Imports Microsoft.Office.Interop

Imports Microsoft.VisualBasic.Compatibility
Imports LBPROG.Prog

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Every argument is ByRef and is changed. The amount arrays are reset to zero, and M is left
    ''' at 7 on return. The arrays must reach at least index 6 (Days, Sapod, Aapod, Eisf, EisTyp),
    ''' index 3 (ApoEt, ApoMon) and index 14 (Aeisf).
    ''' </summary>
    Private Sub WrtOne_WrtNewTEAPEP(ByRef Buffer() As String, ByRef EisTyp() As Byte, ByRef Yper As Integer, ByRef YpApod() As Integer, ByRef Sapod() As Integer, ByRef AsApod As Integer, ByRef Eisf(,) As Integer, ByRef Aapod() As Integer, ByRef ApoEt() As Short, ByRef ApoMon() As Byte, ByRef Aeisf(,) As Integer,
                                    ByRef TaApod As Integer, ByRef RstRslt As ADODB.Recordset, ByRef M As Byte, ByRef Days() As Short, ByRef CarMhtr As String, ByRef Prtkin As Lbprog.Kinrec)
        Dim Wstr As String
        ' Fields 6 and 7 are read from the row before the cursor's entry position. At EOF there is
        ' no current row, so MoveLast lands on the final row instead of stepping back from it.
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        WrtErg_WrtNewTEAPEP(Buffer, RstRslt, Prtkin)
        ' M indexes the category arrays and selects both the SalaryType code and the contribution
        ' period written for each record.
        M = 0
        Do
            Lin = ""
            ' And binds tighter than Or, so this reads M <> 5 Or (M = 5 And Sapod(5) <> 0).
            ' Category 5 is written here only when it has a salary. When it has contributions but
            ' no salary, the per-slot loop after this one writes it instead.
            If (Eisf(M, 0) + Eisf(M, 1)) <> 0 And (M <> 5 Or M = 5 And Sapod(5) <> 0) Then
                Buffer(0) = Buffer(0) & "<SalaryContributionRecord>" & vbCrLf
                Buffer(0) = Buffer(0) & "<CompanyRegNo>" & Trim(CarMhtr) & "</CompanyRegNo>" & vbCrLf
                Buffer(0) = Buffer(0) & "<SocialSecurityNo>" & Trim(RstRslt.Fields(7).Value) & "</SocialSecurityNo>" & vbCrLf
                Buffer(0) = Buffer(0) & "<TaxRegNo>" & Trim(Microsoft.VisualBasic.Left(RstRslt.Fields(6).Value, 9)) & "</TaxRegNo>" & vbCrLf

                ' Category index to SalaryType code: 0→1, 1→3, 2→4, 3→5, 4→6, 5→9, 6→10.
                Select Case M
                    Case 0 : Buffer(0) = Buffer(0) & "<SalaryType>1</SalaryType>" & vbCrLf
                    Case 1 : Buffer(0) = Buffer(0) & "<SalaryType>3</SalaryType>" & vbCrLf
                    Case 2 : Buffer(0) = Buffer(0) & "<SalaryType>4</SalaryType>" & vbCrLf
                    Case 3 : Buffer(0) = Buffer(0) & "<SalaryType>5</SalaryType>" & vbCrLf
                    Case 4 : Buffer(0) = Buffer(0) & "<SalaryType>6</SalaryType>" & vbCrLf
                    Case 5 : Buffer(0) = Buffer(0) & "<SalaryType>9</SalaryType>" & vbCrLf
                    Case 6 : Buffer(0) = Buffer(0) & "<SalaryType>10</SalaryType>" & vbCrLf
                End Select
                ' The month is zero-padded by hand. For example, Mon(0).Text "3" gives Val 3 and
                ' then "03", while "11" stays 11, so Etos "2020" produces "2020-03".
                Buffer(0) = Buffer(0) & "<SalaryYearMonth>" & Etos.Text & "-" & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Val(Mon(0).Text)) & "</SalaryYearMonth>" & Chr(13) & Chr(10)
                Select Case M
                    Case 0, 1, 2, 3, 4
                        ' Categories 0 to 4 use the salary month itself as both the start and the
                        ' end of the contribution period.
                        Buffer(0) = Buffer(0) & "<ContributionYearMonthStart>" & Etos.Text & "-" & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Val(Mon(0).Text)) & "</ContributionYearMonthStart>" & Chr(13) & Chr(10)
                        Buffer(0) = Buffer(0) & "<ContributionYearMonthEnd>" & Etos.Text & "-" & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Val(Mon(0).Text)) & "</ContributionYearMonthEnd>" & Chr(13) & Chr(10)
                    ' Category 5 takes its period from slots 2 (start) and 3 (end) of ApoEt and
                    ' ApoMon, with the months padded the same way.
                    Case 5
                        Buffer(0) = Buffer(0) & "<ContributionYearMonthStart>" & ApoEt(2) & "-" & IIf(ApoMon(2) <= 9, "0" & ApoMon(2), ApoMon(2)) & "</ContributionYearMonthStart>" & Chr(13) & Chr(10)
                        Buffer(0) = Buffer(0) & "<ContributionYearMonthEnd>" & ApoEt(3) & "-" & IIf(ApoMon(3) <= 9, "0" & ApoMon(3), ApoMon(3)) & "</ContributionYearMonthEnd>" & Chr(13) & Chr(10)
                    ' Category 6 takes its period from slots 0 (start) and 1 (end) of ApoEt and
                    ' ApoMon.
                    Case 6
                        Buffer(0) = Buffer(0) & "<ContributionYearMonthStart>" & ApoEt(0) & "-" & IIf(ApoMon(0) <= 9, "0" & ApoMon(0), ApoMon(0)) & "</ContributionYearMonthStart>" & Chr(13) & Chr(10)
                        Buffer(0) = Buffer(0) & "<ContributionYearMonthEnd>" & ApoEt(1) & "-" & IIf(ApoMon(1) <= 9, "0" & ApoMon(1), ApoMon(1)) & "</ContributionYearMonthEnd>" & Chr(13) & Chr(10)
                End Select
                ' Only category 0 carries work days and overtime. Every other category writes 0
                ' for both.
                Wstr = "0"
                If M = 0 Then Wstr = Format(Days(M), "#0")
                Buffer(0) = Buffer(0) & "<WorkDays>" & Wstr & "</WorkDays>" & vbCrLf
                Buffer(0) = Buffer(0) & "<StampType>" & EisTyp(M) & "</StampType>" & vbCrLf
                Wstr = "0"
                If M = 0 Then Wstr = Format(Yper, "##0")
                Buffer(0) = Buffer(0) & "<OvertimeHours>" & Wstr & "</OvertimeHours>" & vbCrLf
                ' Amounts are stored in hundredths. For example, Sapod(M) = 123456 divides to
                ' 1234.56 and formats as "1234.56", and 5 becomes "0.05" because of the fixed 0.00
                ' tail.
                Wstr = Format(Sapod(M) / 100, "######0.00")
                Buffer(0) = Buffer(0) & "<TotalSalary>" & Wstr & "</TotalSalary>" & vbCrLf
                Wstr = Format(Aapod(M) / 100, "######0.00")
                Buffer(0) = Buffer(0) & "<InsuredSalary>" & Wstr & "</InsuredSalary>" & vbCrLf
                ' Column 1 of Eisf is the employer share and column 0 is the employee share. These
                ' two columns are the same ones whose sum gates the record above.
                Wstr = Format(Eisf(M, 1) / 100, "#######0.00")
                Buffer(0) = Buffer(0) & "<EmployerContribution>" & Wstr & "</EmployerContribution>" & vbCrLf
                Wstr = Format(Eisf(M, 0) / 100, "#######0.00")
                Buffer(0) = Buffer(0) & "<EmployeeContribution>" & Wstr & "</EmployeeContribution>" & vbCrLf
                Buffer(0) = Buffer(0) & "<Comments />" & vbCrLf
                Buffer(0) = Buffer(0) & "</SalaryContributionRecord>" & vbCrLf
                ' Income analysis records are written only once per employee, alongside category
                ' 0. They are written only when category 0 itself passed the contribution test, so
                ' a nonzero income with zero category 0 contributions produces no analysis record.
                If M = 0 Then
                    ' An Integer used as a condition is True for any nonzero value, so each income
                    ' amount gets a record only when it is nonzero. The IncomeType codes are 1
                    ' here, 2 for AsApod, 3 for YpApod(0) and 7 for YpApod(1).
                    If TaApod Then
                        Buffer(1) = Buffer(1) & "<SalaryAnalysisRecord>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<CompanyRegNo>" & Trim(CarMhtr) & "</CompanyRegNo>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<SocialSecurityNo>" & Trim(RstRslt.Fields(7).Value) & "</SocialSecurityNo>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<TaxRegNo>" & Trim(Microsoft.VisualBasic.Left(RstRslt.Fields(6).Value, 9)) & "</TaxRegNo>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<SalaryType>1</SalaryType>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<SalaryYearMonth>" & Etos.Text & "-" & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Val(Mon(0).Text)) & "</SalaryYearMonth>" & Chr(13) & Chr(10)
                        Buffer(1) = Buffer(1) & "<IncomeType>1</IncomeType>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<IncomeTypeDescription></IncomeTypeDescription>" & vbCrLf
                        Wstr = Format(TaApod / 100, "######0.00")
                        Buffer(1) = Buffer(1) & "<Income>" & Wstr & "</Income>" & vbCrLf
                        Buffer(1) = Buffer(1) & "</SalaryAnalysisRecord>" & vbCrLf
                    End If
                    If AsApod Then
                        Buffer(1) = Buffer(1) & "<SalaryAnalysisRecord>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<CompanyRegNo>" & Trim(CarMhtr) & "</CompanyRegNo>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<SocialSecurityNo>" & Trim(RstRslt.Fields(7).Value) & "</SocialSecurityNo>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<TaxRegNo>" & Trim(Microsoft.VisualBasic.Left(RstRslt.Fields(6).Value, 9)) & "</TaxRegNo>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<SalaryType>1</SalaryType>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<SalaryYearMonth>" & Etos.Text & "-" & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Val(Mon(0).Text)) & "</SalaryYearMonth>" & Chr(13) & Chr(10)
                        Buffer(1) = Buffer(1) & "<IncomeType>2</IncomeType>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<IncomeTypeDescription></IncomeTypeDescription>" & vbCrLf
                        Wstr = Format(AsApod / 100, "######0.00")
                        Buffer(1) = Buffer(1) & "<Income>" & Wstr & "</Income>" & vbCrLf
                        Buffer(1) = Buffer(1) & "</SalaryAnalysisRecord>" & vbCrLf
                    End If

                    ' YpApod holds two separate income amounts, each with its own record and
                    ' IncomeType.
                    If YpApod(0) Then
                        Buffer(1) = Buffer(1) & "<SalaryAnalysisRecord>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<CompanyRegNo>" & Trim(CarMhtr) & "</CompanyRegNo>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<SocialSecurityNo>" & Trim(RstRslt.Fields(7).Value) & "</SocialSecurityNo>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<TaxRegNo>" & Trim(Microsoft.VisualBasic.Left(RstRslt.Fields(6).Value, 9)) & "</TaxRegNo>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<SalaryType>1</SalaryType>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<SalaryYearMonth>" & Etos.Text & "-" & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Val(Mon(0).Text)) & "</SalaryYearMonth>" & Chr(13) & Chr(10)
                        Buffer(1) = Buffer(1) & "<IncomeType>3</IncomeType>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<IncomeTypeDescription></IncomeTypeDescription>" & vbCrLf
                        Wstr = Format(YpApod(0) / 100, "######0.00")
                        Buffer(1) = Buffer(1) & "<Income>" & Wstr & "</Income>" & vbCrLf
                        Buffer(1) = Buffer(1) & "</SalaryAnalysisRecord>" & vbCrLf
                    End If
                    If YpApod(1) Then
                        Buffer(1) = Buffer(1) & "<SalaryAnalysisRecord>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<CompanyRegNo>" & Trim(CarMhtr) & "</CompanyRegNo>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<SocialSecurityNo>" & Trim(RstRslt.Fields(7).Value) & "</SocialSecurityNo>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<TaxRegNo>" & Trim(Microsoft.VisualBasic.Left(RstRslt.Fields(6).Value, 9)) & "</TaxRegNo>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<SalaryType>1</SalaryType>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<SalaryYearMonth>" & Etos.Text & "-" & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Val(Mon(0).Text)) & "</SalaryYearMonth>" & Chr(13) & Chr(10)
                        Buffer(1) = Buffer(1) & "<IncomeType>7</IncomeType>" & vbCrLf
                        Buffer(1) = Buffer(1) & "<IncomeTypeDescription></IncomeTypeDescription>" & vbCrLf
                        Wstr = Format(YpApod(1) / 100, "######0.00")
                        Buffer(1) = Buffer(1) & "<Income>" & Wstr & "</Income>" & vbCrLf
                        Buffer(1) = Buffer(1) & "</SalaryAnalysisRecord>" & vbCrLf
                    End If

                End If

            End If
            ' Post-test loop: the body runs for M = 0 through 6, and M exits at 7.
            M = M + 1
        Loop While M <= 6
        ' This is the complement of the category 5 case skipped in the main loop: contributions
        ' exist but Sapod(5) is zero. The totals are then written from the 15 Aeisf slots instead
        ' of from Eisf(5, ·).
        If Sapod(5) = 0 And (Eisf(5, 0) + Eisf(5, 1)) <> 0 Then
            For I = 0 To 14
                ' The slot is written when its employee and employer shares sum to nonzero.
                If Aeisf(I, 0) + Aeisf(I, 1) Then
                    Buffer(0) = Buffer(0) & "<SalaryContributionRecord>" & vbCrLf
                    Buffer(0) = Buffer(0) & "<CompanyRegNo>" & Trim(CarMhtr) & "</CompanyRegNo>" & vbCrLf
                    Buffer(0) = Buffer(0) & "<SocialSecurityNo>" & Trim(RstRslt.Fields(7).Value) & "</SocialSecurityNo>" & vbCrLf
                    Buffer(0) = Buffer(0) & "<TaxRegNo>" & Trim(Microsoft.VisualBasic.Left(RstRslt.Fields(6).Value, 9)) & "</TaxRegNo>" & vbCrLf
                    Buffer(0) = Buffer(0) & "<SalaryType>9</SalaryType>" & vbCrLf
                    Buffer(0) = Buffer(0) & "<SalaryYearMonth>" & Etos.Text & "-" & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Val(Mon(0).Text)) & "</SalaryYearMonth>" & Chr(13) & Chr(10)
                    ' Slots 0 to 11 map to months 1 to 12. For example, I = 2 gives month 3,
                    ' padded to "03". The start year comes from ApoEt(2) and the end year from
                    ' ApoEt(3).
                    If I <= 11 Then
                        Buffer(0) = Buffer(0) & "<ContributionYearMonthStart>" & ApoEt(2) & "-" & IIf(I + 1 <= 9, "0" & I + 1, I + 1) & "</ContributionYearMonthStart>" & Chr(13) & Chr(10)
                        Buffer(0) = Buffer(0) & "<ContributionYearMonthEnd>" & ApoEt(3) & "-" & IIf(I + 1 <= 9, "0" & I + 1, I + 1) & "</ContributionYearMonthEnd>" & Chr(13) & Chr(10)
                    End If
                    ' Slots 12, 13 and 14 map to the fixed months 04, 12 and 07.
                    If I = 12 Then
                        Buffer(0) = Buffer(0) & "<ContributionYearMonthStart>" & ApoEt(2) & "-04</ContributionYearMonthStart>" & vbCrLf
                        Buffer(0) = Buffer(0) & "<ContributionYearMonthEnd>" & ApoEt(3) & "-04</ContributionYearMonthEnd>" & vbCrLf
                    End If
                    If I = 13 Then
                        Buffer(0) = Buffer(0) & "<ContributionYearMonthStart>" & ApoEt(2) & "-12</ContributionYearMonthStart>" & vbCrLf
                        Buffer(0) = Buffer(0) & "<ContributionYearMonthEnd>" & ApoEt(3) & "-12</ContributionYearMonthEnd>" & vbCrLf
                    End If
                    If I = 14 Then
                        Buffer(0) = Buffer(0) & "<ContributionYearMonthStart>" & ApoEt(2) & "-07</ContributionYearMonthStart>" & vbCrLf
                        Buffer(0) = Buffer(0) & "<ContributionYearMonthEnd>" & ApoEt(3) & "-07</ContributionYearMonthEnd>" & vbCrLf
                    End If
                    ' These records carry no days, overtime or salary. The zero amounts are
                    ' written as "0" rather than "0.00", and unlike the main loop no Comments
                    ' element is emitted.
                    Buffer(0) = Buffer(0) & "<WorkDays>0</WorkDays>" & vbCrLf
                    ' The stamp type is taken from category 5 for every slot.
                    Buffer(0) = Buffer(0) & "<StampType>" & EisTyp(5) & "</StampType>" & vbCrLf
                    Buffer(0) = Buffer(0) & "<OvertimeHours>0</OvertimeHours>" & vbCrLf
                    Buffer(0) = Buffer(0) & "<TotalSalary>0</TotalSalary>" & vbCrLf
                    Buffer(0) = Buffer(0) & "<InsuredSalary>0</InsuredSalary>" & vbCrLf
                    Wstr = Format(Aeisf(I, 1) / 100, "#######0.00")
                    Buffer(0) = Buffer(0) & "<EmployerContribution>" & Wstr & "</EmployerContribution>" & vbCrLf
                    Wstr = Format(Aeisf(I, 0) / 100, "#######0.00")
                    Buffer(0) = Buffer(0) & "<EmployeeContribution>" & Wstr & "</EmployeeContribution>" & vbCrLf
                    Buffer(0) = Buffer(0) & "</SalaryContributionRecord>" & vbCrLf
                End If
            Next
        End If
        ' One loop clears all three array sizes: indices 0–6 of the category arrays, 0–3 of the
        ' period arrays, and all 15 Aeisf slots. Without this reset, the next employee's amounts
        ' would be added onto this one's.
        For I = 0 To 14
            If I <= 6 Then
                Days(I) = 0
                Sapod(I) = 0
                Aapod(I) = 0
                Eisf(I, 0) = 0
                Eisf(I, 1) = 0
                EisTyp(I) = 0
            End If
            If I <= 3 Then
                ApoEt(I) = 0
                ApoMon(I) = 0
            End If
            Aeisf(I, 0) = 0
            Aeisf(I, 1) = 0
        Next
        ' The scalar income and overtime totals are cleared as well, so the income analysis checks
        ' start from zero for the next row.
        TaApod = 0
        AsApod = 0
        Yper = 0
        YpApod(0) = 0
        YpApod(1) = 0
        ' Undoes the earlier step back: from MovePrevious it returns to the entry row, and from
        ' MoveLast it returns to EOF, provided nothing in between moved the cursor.
        RstRslt.MoveNext()
    End Sub
End Class
