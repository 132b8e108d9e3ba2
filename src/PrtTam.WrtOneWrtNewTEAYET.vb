' Writes one insured person's data as XML elements to the open file number 1, and later closes
' that XML. WrtOne_WrtNewTEAYET reads the current record of RstRslt together with Prtkin and two
' per-category arrays. It writes the identity, personal, address, employment, insurance, salary
' and stated-income blocks, then resets the arrays and moves the cursor forward.
' Transfer_WrtNewTEAYET writes the closing tags and closes file 1, so it must run only after every
' record has been written. Cent amounts are formatted with a decimal point that the code forces
' into place.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RstRslt arrives positioned one past the record to write, or at EOF. The sub steps back,
    ''' writes, and then calls MoveNext, so the caller's cursor ends where it started. Days and
    ''' Apods are indexed by income category and need at least 24 entries. M is used as a loop
    ''' counter and is left at 24.
    ''' </summary>
    Private Sub WrtOne_WrtNewTEAYET(ByRef ArMhtr As String, ByRef Days() As Short, ByRef Apods() As Integer, ByRef M As Byte, ByRef RstRslt As ADODB.Recordset, ByRef ErgFnd As Boolean, ByRef Prtkin As Lbprog.Kinrec, ByRef Rslt As ADODB.Recordset, ByRef Barea As Byte)

        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        ErgFnd = False
        PrintLine(1, "<Insured>")
        PrintLine(1, "<Month>" & RstRslt.Fields(3).Value & "</Month>")
        PrintLine(1, "<Year>" & RstRslt.Fields(2).Value & "</Year>")
        PrintLine(1, "<InsuredId>")
        ' Only the first 10 characters of field 12 are kept, and trimmed.
        PrintLine(1, "<AMA>" & Trim(Mid(RstRslt.Fields(12).Value, 1, 10)) & "</AMA>")
        PrintLine(1, "<AM>" & ArMhtr & "</AM>")
        PrintLine(1, "<ADT>" & ConvStrUtf(Trim(RstRslt.Fields(13).Value)) & "</ADT>")
        PrintLine(1, "<AFM>" & Trim(RstRslt.Fields(14).Value) & "</AFM>")
        PrintLine(1, "<AMKA>" & Trim(RstRslt.Fields(15).Value) & "</AMKA>")
        PrintLine(1, "<PassportNr></PassportNr>")
        PrintLine(1, "</InsuredId>")
        PrintLine(1, "<InsuredInfo>")
        PrintLine(1, "<Surname>" & ConvStrUtf(Trim(RstRslt.Fields(9).Value)) & "</Surname>")
        PrintLine(1, "<Name>" & ConvStrUtf(Trim(RstRslt.Fields(10).Value)) & "</Name>")
        ' Field 16 is sliced as DDMMYYYY text, so "25031980" is written as 25/03/1980.
        PrintLine(1, "<DOB>" & Mid(RstRslt.Fields(16).Value, 1, 2) & "/" & Mid(RstRslt.Fields(16).Value, 3, 2) & "/" & Mid(RstRslt.Fields(16).Value, 5, 4) & "</DOB>")
        ' A zero in field 17 gives M, and any other value gives F.
        PrintLine(1, "<Gender>" & IIf(RstRslt.Fields(17).Value = 0, "M", "F") & "</Gender>")
        PrintLine(1, "<FathersSurname>" & ConvStrUtf(Trim(RstRslt.Fields(25).Value)) & "</FathersSurname>")
        PrintLine(1, "<FathersName>" & ConvStrUtf(Trim(RstRslt.Fields(11).Value)) & "</FathersName>")
        PrintLine(1, "<MothersSurname>" & ConvStrUtf(Trim(RstRslt.Fields(26).Value)) & "</MothersSurname>")
        PrintLine(1, "<MothersName>" & ConvStrUtf(Trim(RstRslt.Fields(18).Value)) & "</MothersName>")
        ' Values other than 0 to 3 write no MaritalStatus element at all.
        Select Case RstRslt.Fields(24).Value
            Case 0
                PrintLine(1, "<MaritalStatus>E</MaritalStatus>")
            Case 1
                PrintLine(1, "<MaritalStatus>A</MaritalStatus>")
            Case 2
                PrintLine(1, "<MaritalStatus>D</MaritalStatus>")
            Case 3
                PrintLine(1, "<MaritalStatus>X</MaritalStatus>")
        End Select
        PrintLine(1, "</InsuredInfo>")
        PrintLine(1, "<Address>")
        PrintLine(1, "<Address>" & ConvStrUtf(Trim(RstRslt.Fields(19).Value)) & "</Address>")
        PrintLine(1, "<Nr>" & ConvStrUtf(Trim(RstRslt.Fields(20).Value)) & "</Nr>")
        PrintLine(1, "<Area>" & ConvStrUtf(Trim(RstRslt.Fields(21).Value)) & "</Area>")
        PrintLine(1, "<TK>" & Trim(RstRslt.Fields(22).Value) & "</TK>")
        PrintLine(1, "</Address>")
        PrintLine(1, "<Contact>")
        PrintLine(1, "<Tel>" & Trim(RstRslt.Fields(23).Value) & "</Tel>")
        PrintLine(1, "</Contact>")
        PrintLine(1, "<Employment>")
        ' Iproslipsi(0) is read as YYYYMMDD and reordered to day first, so "20200115" becomes
        ' 15/01/2020. The EndDate below uses the same slicing.
        PrintLine(1, "<StartDate>" & Mid(Prtkin.Iproslipsi(0), 7, 2) & "/" & Mid(Prtkin.Iproslipsi(0), 5, 2) & "/" & Mid(Prtkin.Iproslipsi(0), 1, 4) & "</StartDate>")
        ' The end date and termination reason are written only when Iapoxorisi(0) is not blank.
        If Trim(Prtkin.Iapoxorisi(0)) <> "" Then
            PrintLine(1, "<EndDate>" & Mid(Prtkin.Iapoxorisi(0), 7, 2) & "/" & Mid(Prtkin.Iapoxorisi(0), 5, 2) & "/" & Mid(Prtkin.Iapoxorisi(0), 1, 4) & "</EndDate>")
            ' Counts Kins rows for this record's Ccode and Ecode (fields 0 and 1) with Kapod=5 in
            ' the record's year and month. Single quotes are doubled so the values stay inside
            ' their SQL literals. Rslt must be closed on entry because it is opened here and
            ' closed again below.
            Rslt.Open("Select Count(*) From Kins Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(RstRslt.Fields(1).Value & "", "'", "''") & "' And Kapod=5 And Ketos=" & RstRslt.Fields(2).Value & " And Kmonth=" & RstRslt.Fields(3).Value, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            ' Any matching row gives reason A, and none gives P.
            If Rslt.Fields(0).Value <> 0 Then
                PrintLine(1, "<EmplTerminationReason>A</EmplTerminationReason>")
            Else
                PrintLine(1, "<EmplTerminationReason>P</EmplTerminationReason>")
            End If
            Rslt.Close()
        End If
        ' Iplhres=1 wins over everything else. Otherwise IypalOrom=2 gives HR, and anything else
        ' gives PT plus the hours, with hours above 8 reduced by 8. For example, Ihours 12 gives
        ' PT4 and Ihours 6 gives PT6.
        If Prtkin.Iplhres = 1 Then
            PrintLine(1, "<EmploymentType>FT</EmploymentType>")
        Else
            If Prtkin.IypalOrom = 2 Then
                PrintLine(1, "<EmploymentType>HR</EmploymentType>")
            Else
                PrintLine(1, "<EmploymentType>PT" & IIf(Prtkin.Ihours <= 8, CStr(Prtkin.Ihours), CStr(Prtkin.Ihours - 8)) & "</EmploymentType>")
            End If
        End If
        PrintLine(1, "<ProfessionCode>" & Trim(Prtkin.IkadEid) & "</ProfessionCode>")
        ' A Barea of 1 gives B and any other value gives A. The income stamp types below follow
        ' the same rule.
        PrintLine(1, "<StampType>" & IIf(Barea = 1, "B", "A") & "</StampType>")
        PrintLine(1, "</Employment>")
        PrintLine(1, "<Insurance>")
        PrintLine(1, "<MainInsOrg>IKA</MainInsOrg>")
        PrintLine(1, "<InsuranceRegime>" & IIf(Prtkin.IorioAsf = 1, "OLD", "NEW") & "</InsuranceRegime>")
        PrintLine(1, "</Insurance>")
        PrintLine(1, "<Salary>")
        ' Sapod is in cents. After dividing by 100, the third character from the end is
        ' overwritten with a point, so a locale that formats a decimal comma still yields a point.
        ' For example, 123456 gives "1234,56", which becomes "1234.56".
        Wstr = Format(Prtkin.Sapod / 100, "######0.00")
        Mid(Wstr, Len(Wstr) - 2, 1) = "."
        PrintLine(1, "<TotalSalary>" & Wstr & "</TotalSalary>")
        ' The scale code element is left out when field 27 is zero.
        If RstRslt.Fields(27).Value <> 0 Then
            PrintLine(1, "<SalaryScaleCode>" & RstRslt.Fields(27).Value & "</SalaryScaleCode>")
        End If
        PrintLine(1, "</Salary>")
        PrintLine(1, "<StatedIncome>")
        ' Indexes 0 to 23 are scanned, but 9, 10 and 11 are skipped here because they are written
        ' after the loop with their own types and stamp types. A zero amount writes no Income
        ' element.
        M = 0
        Do
            If M <> 9 And M <> 10 And M <> 11 Then
                'M=10 είναι το Δώρο 
                If Apods(M) <> 0 Then
                    PrintLine(1, "<Income>")
                    Select Case M
                        Case 0
                            PrintLine(1, "<Type>SALARY</Type>")
                        Case 1
                            PrintLine(1, "<Type>LATEPAY</Type>")
                        Case 2
                            PrintLine(1, "<Type>CHR</Type>")
                        Case 3
                            PrintLine(1, "<Type>EASTER</Type>")
                        Case 4
                            PrintLine(1, "<Type>LEAVE</Type>")
                        Case 5
                            PrintLine(1, "<Type>SICK</Type>")
                        Case 6
                            PrintLine(1, "<Type>BONUS</Type>")
                        Case 7
                            PrintLine(1, "<Type>OVERTIME</Type>")
                        Case 8
                            PrintLine(1, "<Type>BALBONUS</Type>")
                        Case 12
                            Print(1, "<Type>COVID-19-EP1-SALARY</Type>") 'Μισθος
                        Case 13
                            Print(1, "<Type>LATEPAY</Type>") 'Υστερ.
                        Case 14
                            Print(1, "<Type>COVID-19-EP1-CHR</Type>") 'Χ.Ρ
                        Case 15
                            Print(1, "<Type>COVID-19-EP1-EASTER</Type>") 'Πασχ
                        Case 16
                            Print(1, "<Type>COVID-19-EP1-LEAVE</Type>") 'Αδεια
                        Case 17
                            Print(1, "<Type>COVID-19-EP1-SICK</Type>") 'Αρρ
                        Case 18
                            Print(1, "<Type>COVID-19-EP1-BONUS</Type>") 'Αργ
                        Case 19
                            Print(1, "<Type>COVID-19-EP1-OVERTIME</Type>") 'Υπερ
                        Case 20
                            Print(1, "<Type>BALBONUS</Type>") 'Επιδ
                    End Select
                    Wstr = Format(Apods(M) / 100, "######0.00")
                    Mid(Wstr, Len(Wstr) - 2, 1) = "."
                    PrintLine(1, "<Amount>" & Wstr & "</Amount>")
                    ' Within the loop M is never 9 to 11, so indexes 0 to 8 get plain A or B and
                    ' indexes 12 and above get the CNTE1 prefix.
                    If M <= 11 Then
                        Print(1, "<WagesStampType>" & IIf(Barea = 1, "B", "A") & "</WagesStampType>")
                    Else
                        Print(1, "<WagesStampType>" & IIf(Barea = 1, "CNTE1-B", "CNTE1-A") & "</WagesStampType>")
                    End If
                    PrintLine(1, "<Wages>" & Days(M) & "</Wages>")
                    PrintLine(1, "</Income>")
                End If
            End If
            M = M + 1
        Loop Until M = 24
        'Covid-19
        If Apods(9) <> 0 Then
            ' Index 9 always uses stamp type C and its own day count.
            PrintLine(1, "<Income>")
            PrintLine(1, "<Type>COVID-19</Type>")
            Wstr = Format(Apods(9) / 100, "######0.00")
            Mid(Wstr, Len(Wstr) - 2, 1) = "."
            PrintLine(1, "<Amount>" & Wstr & "</Amount>")
            PrintLine(1, "<WagesStampType>C</WagesStampType>")
            PrintLine(1, "<Wages>" & Days(9) & "</Wages>")
            PrintLine(1, "</Income>")
        End If
        If Apods(10) <> 0 Then
            ' Indexes 10 and 11 always write zero wages, whatever Days holds for them.
            PrintLine(1, "<Income>")
            PrintLine(1, "<Type>COVID-19-EP2-CHR</Type>")
            Wstr = Format(Apods(10) / 100, "######0.00")
            Mid(Wstr, Len(Wstr) - 2, 1) = "."
            PrintLine(1, "<Amount>" & Wstr & "</Amount>")
            PrintLine(1, "<WagesStampType>" & IIf(Barea = 1, "CNTE2-B", "CNTE2-A") & "</WagesStampType>")
            PrintLine(1, "<Wages>0</Wages>")
            PrintLine(1, "</Income>")
        End If
        If Apods(11) <> 0 Then
            PrintLine(1, "<Income>")
            PrintLine(1, "<Type>COVID-19-EP3-EASTER</Type>")
            Wstr = Format(Apods(11) / 100, "######0.00")
            Mid(Wstr, Len(Wstr) - 2, 1) = "."
            PrintLine(1, "<Amount>" & Wstr & "</Amount>")
            PrintLine(1, "<WagesStampType>" & IIf(Barea = 1, "CNTE3-B", "CNTE3-A") & "</WagesStampType>")
            PrintLine(1, "<Wages>0</Wages>")
            PrintLine(1, "</Income>")
        End If

        PrintLine(1, "</StatedIncome>")
        PrintLine(1, "</Insured>")
        ' Both arrays are cleared so the caller can accumulate the next person's amounts from
        ' zero.
        For I = 0 To 23
            Days(I) = 0
            Apods(I) = 0
        Next I
        ' Returns the cursor to the position it had on entry, which is EOF again if it started
        ' there.
        RstRslt.MoveNext()
    End Sub

    ''' <summary>
    ''' Closes the InsuredList and ROOT elements and then file 1, so nothing more can be written to
    ''' it. It clears ComFnd and calls ErrMess with code 43.
    ''' </summary>
    Private Sub Transfer_WrtNewTEAYET(ByRef ComFnd As Boolean)
        PrintLine(1, "</InsuredList>")
        PrintLine(1, "</ROOT>")
        FileClose(1)
        ComFnd = False
        ErrMess(43, "", "", 0)
    End Sub
End Class
