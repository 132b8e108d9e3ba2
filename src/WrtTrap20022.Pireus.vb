' Writes a Piraeus Bank salary payment order as an ISO 20022 pain.001.001.03 XML file, then may
' pass that file to an external program. The Pireus routine reads form fields and a recordset
' already sorted so that rows for the same key in Fields(1) are adjacent. It writes the group
' header, one payment block for the debtor, and one credit transfer for each group whose summed
' amount in cents is positive. Serg and the incoming Splhr supply the header counts, and both
' Splhr and Oerg are overwritten while the groups are walked.
Imports MSHTML
Imports ADODB
Imports System.Data.OleDb
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop
Imports System.Windows.Forms

Partial Public Class WrtTrap20022
	Inherits System.Windows.Forms.Form


#Region "Create Bank Order Pireus"
    ''' <summary>
    ''' ExSub comes back True only when GetFile fails. It is set to False after the file is written
    ''' and the optional program step has run.
    ''' </summary>
    Private Sub Pireus(ByRef ApodLekt As String, ByRef RstRslt As ADODB.Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef Serg As Integer, _
                       ByRef Oerg As String, ByRef Splhr As Integer, ByRef ExSub As Boolean)

        Dim Pr As String
        Dim i As Byte
        Dim CrdDate As Date = CreateDt.Text
        Dim RstData As ADODB.Recordset

        ' The three-digit sequence is Faa left-padded with zeros, so "7" becomes "007" in both the
        ' file name and the two message ids.
        FlExtName = "PRS_" & Trim(PelCode.Text) & "_" & Format(Sdate, "yyMMdd") & New String("0", 3 - Len(Trim(Faa.Text))) & Trim(Faa.Text) & ".Xml"

        CodeAnaf(0) = Format(Sdate, "ddMMyyyy") & New String("0", 3 - Len(Trim(Faa.Text))) & Trim(Faa.Text)
        CodeAnaf(1) = Format(Sdate, "yyyyMMdd") & New String("0", 3 - Len(Trim(Faa.Text))) & Trim(Faa.Text)

        ' Nothing is opened or written unless GetFile succeeds.
        If GetFile("", "") = False Then ExSub = True : Exit Sub

        ' The routine writes through fixed file number 1, so no other file may hold that number
        ' while it runs.
        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.Shared)

        ' The three leading characters form the UTF-8 byte order mark, written before the XML
        ' declaration.
        PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""no""?>")
        PrintLine(1, "<Document xmlns=""urn:iso:std:iso:20022:tech:xsd:pain.001.001.03"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"">")

        PrintLine(1, "<CstmrCdtTrfInitn>")
        PrintLine(1, "<GrpHdr>")
        PrintLine(1, "<MsgId>" & CodeAnaf(0) & "</MsgId>")
        PrintLine(1, "<CreDtTm>" & Format(CrdDate, "yyyy-MM-ddTHH:mm:ss") & ".000+02:00</CreDtTm>")
        ' NbOfTxs and CtrlSum come from the caller's Serg and Splhr, not from the transactions
        ' written below. Groups skipped for a non-positive total are therefore still counted in
        ' them.
        PrintLine(1, "<NbOfTxs>" & Serg & "</NbOfTxs>")
        ' Amounts are kept in cents. For 123456 the format gives "1234,56" under a comma locale,
        ' and Mid then overwrites the third-from-last character so the text becomes "1234.56"
        ' whatever the locale.
        Pr = Format(Splhr / 100, "#######0.00")
        Mid(Pr, Len(Pr) - 2) = "."
        PrintLine(1, "<CtrlSum>" & Pr & "</CtrlSum>")
        PrintLine(1, "<InitgPty>")
        PrintLine(1, "<Nm>" & ConvStrUtf(Trim(RstRslt.Fields(6).Value)) & "</Nm>")
        PrintLine(1, "<Id>")
        PrintLine(1, "<OrgId>")
        PrintLine(1, "<Othr>")
        PrintLine(1, "<Id>" & Trim(Kxp.Text) & "</Id>")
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
        PrintLine(1, "<Prtry>SALA</Prtry>")
        PrintLine(1, "</LclInstrm>")

        PrintLine(1, "</PmtTpInf>")

        PrintLine(1, "<ReqdExctnDt>" & Format(CDate(PostDt.Text), "yyyy-MM-dd") & "</ReqdExctnDt>")

        PrintLine(1, "<Dbtr>")
        PrintLine(1, "<Id>")
        PrintLine(1, "<OrgId>")
        PrintLine(1, "<Othr>")
        PrintLine(1, "<Id>" & Trim(Kxp.Text) & "</Id>")
        PrintLine(1, "</Othr>")
        PrintLine(1, "</OrgId>")
        PrintLine(1, "</Id>")
        PrintLine(1, "</Dbtr>")

        PrintLine(1, "<DbtrAcct>")
        PrintLine(1, "<Id>")

        ' A non-empty LogTrap replaces the debtor IBAN stored in Fields(5).
        If LogTrap <> "" Then
            PrintLine(1, "<IBAN>" & LogTrap & "</IBAN>")
        Else
            PrintLine(1, "<IBAN>" & Trim(RstRslt.Fields(5).Value) & "</IBAN>")
        End If

        PrintLine(1, "</Id>")
        PrintLine(1, "</DbtrAcct>")

        PrintLine(1, "<DbtrAgt>")
        PrintLine(1, "<FinInstnId>")
        PrintLine(1, "<BIC>PIRBGRAA</BIC>")
        PrintLine(1, "</FinInstnId>")
        PrintLine(1, "</DbtrAgt>")

        ' Oerg holds the key of the group being summed.
        Oerg = RstRslt.Fields(1).Value

        Do

            Splhr = 0

            ' Adds up one group, moving forward until Fields(1) changes or the recordset ends.
            Do
                GetKin(Prtkin, RstRslt)
                Select Case PopSelected
                    Case 1
                        ' In mode 1 with ThlEpil unchecked, the net starts from Prtkin.Splhr. Each
                        ' of the five KepidAxia amounts is subtracted once per flag set in
                        ' KepEidos or KepThl, so an amount with both flags is subtracted twice,
                        ' and then KepidT is subtracted. With ThlEpil checked, only the KepidAxia
                        ' amounts flagged in KepThl are added.
                        If ThlEpil.CheckState = CheckState.Unchecked Then
                            Splhr += Prtkin.Splhr
                            For i = 0 To 4
                                If Prtkin.KepEidos(i) = 1 Then
                                    Splhr -= Prtkin.KepidAxia(i)
                                End If
                                If Prtkin.KepThl(i) = 1 Then
                                    Splhr -= Prtkin.KepidAxia(i)
                                End If
                            Next i
                            Splhr -= Prtkin.KepidT
                        Else
                            For i = 0 To 4
                                If Prtkin.KepThl(i) = 1 Then
                                    Splhr += Prtkin.KepidAxia(i)
                                End If
                            Next i
                        End If
                    ' Modes 2 to 5 add Kprokat entries 0 to 3.
                    Case 2 To 5
                        Splhr += Prtkin.Kprokat(PopSelected - 2)
                End Select
                RstRslt.MoveNext()
                If RstRslt.EOF = True Then Exit Do
            Loop Until Oerg <> RstRslt.Fields(1).Value

            ' Steps back onto the group's last row so that the name and IBAN below come from that
            ' group rather than the next one.
            If RstRslt.EOF = True Then RstRslt.MoveLast() Else RstRslt.MovePrevious()

            ' Employees whose total is zero or negative get no transaction.
            If Splhr > 0 Then

                PrintLine(1, "<CdtTrfTxInf>")
                PrintLine(1, "<PmtId>")
                PrintLine(1, "<EndToEndId>NOTPROVIDED</EndToEndId>")
                PrintLine(1, "</PmtId>")

                PrintLine(1, "<Amt>")
                Pr = Format(Splhr / 100, "#######0.00")
                Mid(Pr, Len(Pr) - 2) = "."
                PrintLine(1, "<InstdAmt Ccy=""EUR"">" & Pr & "</InstdAmt>")
                PrintLine(1, "</Amt>")

                PrintLine(1, "<CdtrAgt>")
                PrintLine(1, "<FinInstnId>")
                PrintLine(1, "<BIC>PIRBGRAA</BIC>")
                PrintLine(1, "</FinInstnId>")
                PrintLine(1, "</CdtrAgt>")

                PrintLine(1, "<Cdtr>")
                PrintLine(1, "<Nm>" & ConvStrUtf(Trim(RstRslt.Fields(9).Value) & " " & Trim(RstRslt.Fields(10).Value)) & "</Nm>")
                PrintLine(1, "</Cdtr>")

                PrintLine(1, "<CdtrAcct>")
                PrintLine(1, "<Id>")
                PrintLine(1, "<IBAN>" & Trim(RstRslt.Fields(7).Value) & "</IBAN>")
                PrintLine(1, "</Id>")
                PrintLine(1, "</CdtrAcct>")

                PrintLine(1, "<RmtInf>")
                ' Mode 1 uses the caller's remittance text, and other modes build it from the
                ' month and year fields.
                If PopSelected = 1 Then
                    Pr = ApodLekt
                Else
                    Pr = "ΠΡΟΚΑΤΑΒΟΛΕΣ ΜΗΝΑ " & Trim(Mon.Text) & "/" & Etos.Text
                End If
                PrintLine(1, "<Ustrd>" & ConvStrUtf(Pr) & "</Ustrd>")
                PrintLine(1, "</RmtInf>")
                PrintLine(1, "</CdtTrfTxInf>")

            End If

            ' Moves to the first row of the next group. Oerg is refreshed only when a row exists.
            RstRslt.MoveNext()

            If Not RstRslt.EOF Then Oerg = RstRslt.Fields(1).Value

        Loop While RstRslt.EOF = False

        PrintLine(1, "</PmtInf>")
        PrintLine(1, "</CstmrCdtTrfInitn>")
        PrintLine(1, "</Document>")

        FileClose(1)

        ' Fields(12) holds five 20-character slots, each a 4-character code followed by a
        ' 16-character value. The value from the slot whose code equals Trap.Text is passed with
        ' /K to the program named in TkryptExe, along with the file name.
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveLast()
            RstData = New ADODB.Recordset
            RstData.Open("Select TkryptExe From Trap Where Trap.Tcode='" & Replace(Trim(Trap.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            If RstData.RecordCount > 0 Then
                Dim Ldat As String
                For i = 0 To 4
                    If Mid(RstRslt.Fields(12).Value, 20 * i + 1, 4) = Trim(Trap.Text) Then Ldat = Trim(Mid(RstRslt.Fields(12).Value, 20 * i + 5, 16)) : Exit For
                Next
                ' When no slot matches, Ldat stays unassigned and compares equal to "", so no
                ' program is started.
                If Ldat <> "" Then
                    Shell("""" & Trim(RstData.Fields(0).Value) & """ /T:XML /S:""" & FlExtName & """ /K:" & Ldat, AppWinStyle.NormalFocus)
                End If
            End If
            RstData.Close()
        End If

        RstData = Nothing
        ExSub = False

    End Sub
#End Region


End Class
