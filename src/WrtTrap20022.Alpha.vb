' Writes a pain.001.001.03 credit-transfer XML file for salary-type payments from the rows of
' RstRslt, through file number 1. The group header and the single payment-information block come
' first, built from form fields and the first row. Then the rows are walked in runs that share
' Fields(1), and each run whose summed amount is positive becomes one transaction. The caller's
' Serg and Splhr feed NbOfTxs and CtrlSum, and Splhr is then reused as the running total. So on
' return it holds the last run's sum, not the caller's value.
Imports Norneto.Lbmodule

Partial Public Class WrtTrap20022
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Amounts are in hundredths of euros. ExSub comes back True only when GetFile refuses; in that
    ''' case no file is opened.
    ''' </summary>
    Private Sub Alpha(ByRef ApodLekt As String, ByRef RstRslt As ADODB.Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef Serg As Integer, ByRef Splhr As Integer, ByRef Oerg As String, ByRef ExSub As Boolean)
        Dim x As Byte
        Dim k As String
        Dim Today As Date = CreateDt.Text
        If TrapTyp = 1 Then
            ' The left padding turns Faa into three digits, for example "7" becomes "007". A Faa
            ' longer than three characters makes the repeat count negative.
            FlExtName = "AMP" & Trim(PelCode.Text) & Trim(Kxp.Text) & Format(Sdate, "yyyyMMdd") & New String("0", 3 - Len(Trim(Faa.Text))) & Trim(Faa.Text) & "_pain001.Xml"
            CodeAnaf(0) = Format(Sdate, "ddMMyyyy") & New String("0", 3 - Len(Trim(Faa.Text))) & Trim(Faa.Text)
            CodeAnaf(1) = "AMP" & Trim(Kxp.Text) & Format(Sdate, "yyyyMMdd") & New String("0", 3 - Len(Trim(Faa.Text))) & Trim(Faa.Text)
        Else
            FlExtName = "AWB" & Format(Today, "yyyyMMdd") & "_pain001.Xml"
            ' For types other than 1, the message id is the prefix, a timestamp, "000" and the
            ' last 15 characters of the debtor IBAN. That IBAN comes from LogTrap when it is set,
            ' otherwise from the first row's Fields(5).
            CodeAnaf(0) = "AWB" & Format(Today, "yyyyMMddHHmmss") & "000" & IIf(LogTrap <> "", Microsoft.VisualBasic.Right(Trim(LogTrap), 15), Microsoft.VisualBasic.Right(Trim(RstRslt.Fields(5).Value), 15))
            CodeAnaf(1) = "AWB" & IIf(LogTrap <> "", Trim(LogTrap), Trim(RstRslt.Fields(5).Value))
        End If

        ' GetFile runs before FileOpen, so a refusal leaves nothing open.
        If GetFile("", "") = False Then
            ExSub = True
            Return
        End If

        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.Shared)

        ' The three leading characters are the UTF-8 byte-order mark bytes, written ahead of the
        ' XML declaration.
        PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""no""?>")
        PrintLine(1, "<Document xmlns=""urn:iso:std:iso:20022:tech:xsd:pain.001.001.03"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"">")
        PrintLine(1, "<CstmrCdtTrfInitn>")
        PrintLine(1, "<GrpHdr>")
        PrintLine(1, "<MsgId>" & CodeAnaf(0) & "</MsgId>")
        If TrapTyp = 1 Then
            PrintLine(1, "<CreDtTm>" & Format(Today, "yyyy-MM-ddTHH:mm:ss") & "</CreDtTm>")
        Else
            ' Only types other than 1 add milliseconds to the creation time.
            PrintLine(1, "<CreDtTm>" & Format(Today, "yyyy-MM-ddTHH:mm:ss") & ".000</CreDtTm>")
        End If
        ' NbOfTxs and CtrlSum take the caller's figures, not the loop below. Employees whose total
        ' is zero or negative are skipped there, so the caller's count must already leave them out.
        PrintLine(1, "<NbOfTxs>" & Serg & "</NbOfTxs>")
        ' Format follows the current culture and may give a comma. Mid overwrites the
        ' third-from-last character with a point, so 123456 becomes "1234,56" and then "1234.56".
        ' CtrlSum has to be written here, because the loop below resets Splhr.
        k = Format(Splhr / 100, "#######0.00")
        Mid(k, Len(k) - 2) = "."
        PrintLine(1, "<CtrlSum>" & k & "</CtrlSum>")
        PrintLine(1, "<InitgPty>")
        ' The initiating party's name comes from the first row. The cursor has not moved yet.
        PrintLine(1, "<Nm>" & ConvStrUtf(Trim(RstRslt.Fields(6).Value)) & "</Nm>")
        PrintLine(1, "<Id>")
        PrintLine(1, "<OrgId>")
        PrintLine(1, "<Othr>")
        If TrapTyp = 1 Then
            PrintLine(1, "<Id>AMP" & Trim(PelCode.Text) & "</Id>")
        Else
            PrintLine(1, "<Id>AWB</Id>")
        End If
        PrintLine(1, "<Issr>Alpha</Issr>")
        PrintLine(1, "</Othr>")
        PrintLine(1, "</OrgId>")
        PrintLine(1, "</Id>")
        PrintLine(1, "</InitgPty>")
        PrintLine(1, "</GrpHdr>")
        PrintLine(1, "<PmtInf>")
        PrintLine(1, "<PmtInfId>" & CodeAnaf(1) & "</PmtInfId>")
        PrintLine(1, "<PmtMtd>TRF</PmtMtd>")
        PrintLine(1, "<PmtTpInf>")
        PrintLine(1, "<SvcLvl>")
        PrintLine(1, "<Cd>SEPA</Cd>")
        PrintLine(1, "</SvcLvl>")
        PrintLine(1, "<LclInstrm>")
        ' The same text is used for LclInstrm, the debtor Issr, EndToEndId and Ustrd. It is
        ' ApodLekt for PopSelected 1, otherwise the fixed label with month and year.
        If PopSelected <> 1 Then
            k = "ΠΡΟΚΑΤΑΒΟΛΕΣ ΜΗΝΑ " & Trim(Mon.Text) & " " & Etos.Text
        Else
            k = ApodLekt
        End If
        PrintLine(1, "<Prtry>" & ConvStrUtf(k) & "</Prtry>")
        PrintLine(1, "</LclInstrm>")
        PrintLine(1, "<CtgyPurp>")
        PrintLine(1, "<Cd>SALA</Cd>")
        PrintLine(1, "</CtgyPurp>")
        PrintLine(1, "</PmtTpInf>")
        PrintLine(1, "<ReqdExctnDt>" & Format(CDate(PostDt.Text), "yyyy-MM-dd") & "</ReqdExctnDt>")
        PrintLine(1, "<Dbtr>")
        ' Only type 2 hides the debtor name. Every other type, not just 1, uses Fields(6).
        If TrapTyp = 2 Then
            PrintLine(1, "<Nm>NOTPROVIDED</Nm>")
        Else
            PrintLine(1, "<Nm>" & ConvStrUtf(Trim(RstRslt.Fields(6).Value)) & "</Nm>")
        End If
        PrintLine(1, "<Id>")
        PrintLine(1, "<OrgId>")
        PrintLine(1, "<Othr>")
        If TrapTyp = 1 Then
            ' Print leaves no line break, so Id and Issr share one line. This is still well-formed
            ' XML.
            Print(1, "<Id>AMP" & Trim(PelCode.Text) & "</Id>")
        Else
            Print(1, "<Id>AWB</Id>")
        End If
        If PopSelected <> 1 Then
            k = "ΠΡΟΚΑΤΑΒΟΛΕΣ ΜΗΝΑ " & Trim(Mon.Text) & " " & Etos.Text
        Else
            k = ApodLekt
        End If
        PrintLine(1, "<Issr>" & ConvStrUtf(k) & "</Issr>")
        PrintLine(1, "</Othr>")
        PrintLine(1, "</OrgId>")
        PrintLine(1, "</Id>")
        PrintLine(1, "</Dbtr>")
        PrintLine(1, "<DbtrAcct>")
        PrintLine(1, "<Id>")
        If LogTrap <> "" Then
            PrintLine(1, "<IBAN>" & LogTrap & "</IBAN>")
        Else
            PrintLine(1, "<IBAN>" & Trim(RstRslt.Fields(5).Value) & "</IBAN>")
        End If
        PrintLine(1, "</Id>")
        PrintLine(1, "</DbtrAcct>")
        PrintLine(1, "<DbtrAgt>")
        PrintLine(1, "<FinInstnId>")
        PrintLine(1, "<BIC>CRBAGRAA</BIC>")
        PrintLine(1, "</FinInstnId>")
        PrintLine(1, "</DbtrAgt>")


        ' Grouping works by a change in Fields(1), so rows must be ordered by it. Equal keys that
        ' are not next to each other become separate transactions.
        Oerg = RstRslt.Fields(1).Value
        Do
            Splhr = 0
            Do
                GetKin(Prtkin, RstRslt)
                Select Case PopSelected
                    Case 1
                        ' When unchecked, the net is Splhr minus KepidAxia for each of the five
                        ' slots, once per KepEidos flag and once per KepThl flag, then minus
                        ' KepidT. For example, 150000 with slot 0 flagged at 20000 and KepidT 5000
                        ' gives 125000. When checked, only the KepThl-flagged KepidAxia values are
                        ' summed.
                        If ThlEpil.CheckState = CheckState.Unchecked Then
                            Splhr = Splhr + Prtkin.Splhr
                            For x = 0 To 4
                                If Prtkin.KepEidos(x) = 1 Then Splhr = Splhr - Prtkin.KepidAxia(x)
                                If Prtkin.KepThl(x) = 1 Then Splhr = Splhr - Prtkin.KepidAxia(x)
                            Next
                            Splhr = Splhr - Prtkin.KepidT
                        Else
                            For x = 0 To 4
                                If Prtkin.KepThl(x) = 1 Then Splhr = Splhr + Prtkin.KepidAxia(x)
                            Next
                        End If
                    Case 2, 3, 4, 5
                        ' PopSelected 2 to 5 maps to Kprokat indexes 0 to 3. Any other value adds
                        ' nothing.
                        Splhr = Splhr + Prtkin.Kprokat(PopSelected - 2)
                End Select
                RstRslt.MoveNext()
                If RstRslt.EOF = True Then Exit Do
            Loop Until Oerg <> RstRslt.Fields(1).Value
            ' The inner loop stops one row past the run, or at EOF. Stepping back puts the cursor
            ' on the run's last row, so the creditor fields below come from that run.
            If RstRslt.EOF = True Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
            ' A zero or negative total is skipped: nothing is owed, and a transfer's amount may
            ' not be negative.
            If Splhr > 0 Then
                PrintLine(1, "<CdtTrfTxInf>")
                PrintLine(1, "<PmtId>")
                If PopSelected <> 1 Then
                    k = "ΠΡΟΚΑΤΑΒΟΛΕΣ ΜΗΝΑ " & Trim(Mon.Text) & " " & Etos.Text
                Else
                    k = ApodLekt
                End If
                PrintLine(1, "<EndToEndId>" & ConvStrUtf(k) & "</EndToEndId>")
                PrintLine(1, "</PmtId>")
                PrintLine(1, "<Amt>")
                k = Format(Splhr / 100, "#######0.00")
                Mid(k, Len(k) - 2) = "."
                PrintLine(1, "<InstdAmt Ccy=""EUR"">" & k & "</InstdAmt>")
                PrintLine(1, "</Amt>")
                PrintLine(1, "<CdtrAgt>")
                PrintLine(1, "<FinInstnId>")
                ' Only TrapNo 2 changes the creditor agent. The debtor agent above is fixed.
                If TrapNo = 2 Then
                    PrintLine(1, "<BIC>PIRBGRAA</BIC>")
                Else
                    PrintLine(1, "<BIC>CRBAGRAA</BIC>")
                End If
                PrintLine(1, "</FinInstnId>")
                PrintLine(1, "</CdtrAgt>")
                PrintLine(1, "<Cdtr>")
                ' The creditor name joins Fields(9) and Fields(10) with a single space.
                PrintLine(1, "<Nm>" & ConvStrUtf(Trim(RstRslt.Fields(9).Value) & " " & Trim(RstRslt.Fields(10).Value)) & "</Nm>")
                PrintLine(1, "</Cdtr>")
                PrintLine(1, "<CdtrAcct>")
                PrintLine(1, "<Id>")
                PrintLine(1, "<IBAN>" & Trim(RstRslt.Fields(7).Value) & "</IBAN>")
                PrintLine(1, "</Id>")
                PrintLine(1, "</CdtrAcct>")
                PrintLine(1, "<Purp>")
                PrintLine(1, "<Cd>SALA</Cd>")
                PrintLine(1, "</Purp>")
                PrintLine(1, "<RmtInf>")
                If PopSelected <> 1 Then
                    k = "ΠΡΟΚΑΤΑΒΟΛΕΣ ΜΗΝΑ " & Trim(Mon.Text) & " " & Etos.Text
                Else
                    k = ApodLekt
                End If
                PrintLine(1, "<Ustrd>" & ConvStrUtf(k) & "</Ustrd>")
                PrintLine(1, "</RmtInf>")
                PrintLine(1, "</CdtTrfTxInf>")
            End If
            ' This moves to the first row of the next run and captures its key. At EOF the outer
            ' loop ends and the block is closed.
            RstRslt.MoveNext()
            If RstRslt.EOF = False Then Oerg = RstRslt.Fields(1).Value
            If RstRslt.EOF Then Exit Do
        Loop

        PrintLine(1, "</PmtInf>")
        PrintLine(1, "</CstmrCdtTrfInitn>")
        PrintLine(1, "</Document>")

        ' File number 1 is fixed, so no other file may be open under that number while this runs.
        FileClose(1)
        ExSub = False
    End Sub

End Class
