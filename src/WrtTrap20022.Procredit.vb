Imports ADODB

Partial Public Class WrtTrap20022
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the pain.001 file for ProCredit (bank 5 of the WrtFile menu), in the shape of the other
    ''' bank writers. RstRslt must be non-empty, on its first row and grouped by field 1. Serg and
    ''' Splhr come in as the transfer count and total in cents; Splhr is then reused per employee.
    ''' ExSub returns True only when GetFile declines. No bank BIC is known to the program, so the
    ''' agent is written as NOTPROVIDED.
    ''' </summary>
    Private Sub Procredit(ByRef ApodLekt As String, ByRef RstRslt As Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef Serg As Integer, ByRef Splhr As Integer, ByRef Oerg As String, ByRef ExSub As Boolean)
        Dim I As Byte
        Dim Amt As String, Lekt As String
        Dim Credt As Date = CreateDt.Text

        ' Same file name as the Eurobank writer: month, year and 1 or P1-P4 for the payment type.
        FlExtName = IIf(Val(Mon.Text) <= 9, "0" & Val(Mon.Text), CStr(Val(Mon.Text))) & CStr(Val(Etos.Text))
        If PopSelected = 1 Then FlExtName = FlExtName & "1" Else FlExtName = FlExtName & "P" & CStr(PopSelected - 1)
        FlExtName = "C:\" & FlExtName & ".xml"
        ' Faa is left-padded to three digits, as in the Pireus, Alpha and Ethnikh writers.
        CodeAnaf(0) = Format(Sdate, "ddMMyyyy") & New String("0", 3 - Len(Trim(Faa.Text))) & Trim(Faa.Text)
        CodeAnaf(1) = Format(Sdate, "yyyyMMdd") & New String("0", 3 - Len(Trim(Faa.Text))) & Trim(Faa.Text)
        If PopSelected <> 1 Then
            Lekt = "ΠΡΟΚΑΤΑΒΟΛΕΣ ΜΗΝΑ " & Trim(Mon.Text) & " " & Etos.Text
        Else
            Lekt = ApodLekt
        End If

        If GetFile("", "") = False Then
            ExSub = True
            Exit Sub
        End If
        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.Shared)

        PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""no""?>")
        PrintLine(1, "<Document xmlns=""urn:iso:std:iso:20022:tech:xsd:pain.001.001.03"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"">")
        PrintLine(1, "<CstmrCdtTrfInitn>")
        PrintLine(1, "<GrpHdr>")
        PrintLine(1, "<MsgId>" & CodeAnaf(0) & "</MsgId>")
        PrintLine(1, "<CreDtTm>" & Format(Credt, "yyyy-MM-ddTHH:mm:ss") & "</CreDtTm>")
        PrintLine(1, "<NbOfTxs>" & Serg & "</NbOfTxs>")
        ' Cents to text with a dot, whatever the culture's decimal separator.
        Amt = Format(Splhr / 100, "#######0.00")
        Mid(Amt, Len(Amt) - 2) = "."
        PrintLine(1, "<CtrlSum>" & Amt & "</CtrlSum>")
        PrintLine(1, "<InitgPty>")
        PrintLine(1, "<Nm>" & ConvStrUtf(Trim(RstRslt.Fields(6).Value)) & "</Nm>")
        PrintLine(1, "</InitgPty>")
        PrintLine(1, "</GrpHdr>")
        PrintLine(1, "<PmtInf>")
        PrintLine(1, "<PmtInfId>" & CodeAnaf(1) & "</PmtInfId>")
        PrintLine(1, "<PmtMtd>TRF</PmtMtd>")
        PrintLine(1, "<PmtTpInf>")
        PrintLine(1, "<SvcLvl>")
        PrintLine(1, "<Cd>SEPA</Cd>")
        PrintLine(1, "</SvcLvl>")
        PrintLine(1, "<CtgyPurp>")
        PrintLine(1, "<Cd>SALA</Cd>")
        PrintLine(1, "</CtgyPurp>")
        PrintLine(1, "</PmtTpInf>")
        PrintLine(1, "<ReqdExctnDt>" & Format(CDate(PostDt.Text), "yyyy-MM-dd") & "</ReqdExctnDt>")
        PrintLine(1, "<Dbtr>")
        PrintLine(1, "<Nm>" & ConvStrUtf(Trim(RstRslt.Fields(6).Value)) & "</Nm>")
        PrintLine(1, "<Id>")
        PrintLine(1, "<OrgId>")
        PrintLine(1, "<Othr>")
        PrintLine(1, "<Id>" & Trim(PelCode.Text) & "</Id>")
        PrintLine(1, "</Othr>")
        PrintLine(1, "</OrgId>")
        PrintLine(1, "</Id>")
        PrintLine(1, "</Dbtr>")
        PrintLine(1, "<DbtrAcct>")
        PrintLine(1, "<Id>")
        ' LogTrap, when set, replaces the company's debtor IBAN (field 5).
        If LogTrap <> "" Then
            PrintLine(1, "<IBAN>" & LogTrap & "</IBAN>")
        Else
            PrintLine(1, "<IBAN>" & Trim(RstRslt.Fields(5).Value) & "</IBAN>")
        End If
        PrintLine(1, "</Id>")
        PrintLine(1, "</DbtrAcct>")
        PrintLine(1, "<DbtrAgt>")
        PrintLine(1, "<FinInstnId>")
        PrintLine(1, "<Othr>")
        PrintLine(1, "<Id>NOTPROVIDED</Id>")
        PrintLine(1, "</Othr>")
        PrintLine(1, "</FinInstnId>")
        PrintLine(1, "</DbtrAgt>")
        PrintLine(1, "<ChrgBr>SLEV</ChrgBr>")

        Oerg = RstRslt.Fields(1).Value
        Do
            ' One transfer per employee: the rows of one employee are summed, as in WrtFile.
            Splhr = 0
            Do
                GetKin(Prtkin, RstRslt)
                Select Case PopSelected
                    Case 1
                        If ThlEpil.CheckState = CheckState.Unchecked Then
                            Splhr = Splhr + Prtkin.Splhr
                            For I = 0 To 4
                                If Prtkin.KepEidos(I) = 1 Then Splhr = Splhr - Prtkin.KepidAxia(I)
                                If Prtkin.KepThl(I) = 1 Then Splhr = Splhr - Prtkin.KepidAxia(I)
                            Next
                            Splhr = Splhr - Prtkin.KepidT
                        Else
                            For I = 0 To 4
                                If Prtkin.KepThl(I) = 1 Then Splhr = Splhr + Prtkin.KepidAxia(I)
                            Next
                        End If
                    Case 2, 3, 4, 5
                        Splhr = Splhr + Prtkin.Kprokat(PopSelected - 2)
                End Select
                RstRslt.MoveNext()
                If RstRslt.EOF Then Exit Do
            Loop Until Oerg <> RstRslt.Fields(1).Value
            ' Back onto the employee's last row for the name and IBAN fields.
            If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
            If Splhr > 0 Then
                PrintLine(1, "<CdtTrfTxInf>")
                PrintLine(1, "<PmtId>")
                PrintLine(1, "<EndToEndId>" & ConvStrUtf(Lekt) & "</EndToEndId>")
                PrintLine(1, "</PmtId>")
                PrintLine(1, "<Amt>")
                Amt = Format(Splhr / 100, "#######0.00")
                Mid(Amt, Len(Amt) - 2) = "."
                PrintLine(1, "<InstdAmt Ccy=""EUR"">" & Amt & "</InstdAmt>")
                PrintLine(1, "</Amt>")
                PrintLine(1, "<Cdtr>")
                PrintLine(1, "<Nm>" & ConvStrUtf(Trim(RstRslt.Fields(9).Value) & " " & Trim(RstRslt.Fields(10).Value)) & "</Nm>")
                PrintLine(1, "</Cdtr>")
                PrintLine(1, "<CdtrAcct>")
                PrintLine(1, "<Id>")
                PrintLine(1, "<IBAN>" & Trim(RstRslt.Fields(7).Value) & "</IBAN>")
                PrintLine(1, "</Id>")
                PrintLine(1, "</CdtrAcct>")
                PrintLine(1, "<RmtInf>")
                PrintLine(1, "<Ustrd>" & ConvStrUtf(Lekt) & "</Ustrd>")
                PrintLine(1, "</RmtInf>")
                PrintLine(1, "</CdtTrfTxInf>")
            End If
            RstRslt.MoveNext()
            If RstRslt.EOF Then Exit Do
            Oerg = RstRslt.Fields(1).Value
        Loop
        PrintLine(1, "</PmtInf>")
        PrintLine(1, "</CstmrCdtTrfInitn>")
        PrintLine(1, "</Document>")
        FileClose(1)
        ExSub = False
    End Sub

End Class
