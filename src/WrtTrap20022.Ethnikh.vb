' Writes an ISO 20022 pain.001.001.03 credit-transfer XML file that pays one transfer per employee
' group in the recordset, then may launch an external program on that file. The caller passes the
' recordset positioned at its first row, the transaction count in Serg and the total in cents in
' Splhr. The group and payment headers are written from those values before the loop reuses Splhr
' as a per-employee sum. Debtor data come from the row current at entry. Creditor data come from
' the last row of each group.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Public Class WrtTrap20022
	Inherits System.Windows.Forms.Form

	Private Sub Ethnikh(ByRef ApodLekt As String, ByRef RstRslt As Recordset,
					   ByRef Prtkin As Lbprog.Kinrec, ByRef Serg As Integer, ByRef Splhr As Integer,
					   ByRef Oerg As String, ByRef ExSub As Boolean)
		Dim I As Byte, J As String
		Dim Affm As String
		Dim RxnKw As ADODB.Recordset
		Dim Cmd As ADODB.Command
		Dim CrDt As Date
		CrDt = CreateDt.Text
		' For example, Faa "7" is left-padded with zeros to "007", giving CUS2BANK + PelCode +
		' "00" + yyyyMMdd of the creation date + "007.Fti".
		FlExtName = "CUS2BANK" & VB.Trim$(PelCode.Text) & "00" & VB.Format$(CrDt, "yyyyMMdd") &
			New String("0", 3 - VB.Len(VB.Trim(Faa.Text))) & VB.Trim$(Faa.Text) & ".Fti"

		' CodeAnaf(0) is day-first and is used as MsgId and as every InstrId. CodeAnaf(1) is
		' year-first and is used as PmtInfId.
		CodeAnaf(0) = VB.Format(Sdate, "ddMMyyyy") & New String("0", 3 - VB.Len(VB.Trim(Faa.Text))) & VB.Trim$(Faa.Text)
		CodeAnaf(1) = VB.Format(Sdate, "yyyyMMdd") & New String("0", 3 - VB.Len(VB.Trim(Faa.Text))) & VB.Trim$(Faa.Text)

		' When GetFile fails, the routine returns with ExSub set before any file is opened.
		If GetFile("", "") = False Then
			ExSub = True
			Exit Sub
		End If
		FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.Shared)

		PrintLine(1, "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""no""?>")
		PrintLine(1, "<Document xmlns=""urn:iso:std:iso:20022:tech:xsd:pain.001.001.03"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"">")
		PrintLine(1, "<CstmrCdtTrfInitn>")
		PrintLine(1, "<GrpHdr>")
		PrintLine(1, "<MsgId>" & CodeAnaf(0) & "</MsgId>")
		PrintLine(1, "<CreDtTm>" & VB.Format$(CrDt, "yyyy-MM-ddTHH:mm:ss") & "</CreDtTm>")
		PrintLine(1, "<NbOfTxs>" & Serg & "</NbOfTxs>")
		' Amounts are held in cents. For example, 123456 formats as 1234.56 with the locale's
		' separator, and Mid overwrites the third-from-last character so the separator is always a
		' dot.
		J = VB.Format(Splhr / 100, "#######0.00")
		Mid(J, VB.Len(J) - 2) = "."
		PrintLine(1, "<CtrlSum>" & J & "</CtrlSum>")
		PrintLine(1, "<InitgPty>")
		PrintLine(1, "<Nm>" & ConvStrUtf(VB.Trim$(RstRslt.Fields(6).Value)) & "</Nm>")
		PrintLine(1, "</InitgPty>")
		PrintLine(1, "</GrpHdr>")
		PrintLine(1, "<PmtInf>")
		PrintLine(1, "<PmtInfId>" & CodeAnaf(1) & "</PmtInfId>")
		PrintLine(1, "<PmtMtd>TRF</PmtMtd>")
		PrintLine(1, "<NbOfTxs>" & Serg & "</NbOfTxs>")
		J = VB.Format(Splhr / 100, "#######0.00")
		Mid(J, VB.Len(J) - 2) = "."
		PrintLine(1, "<CtrlSum>" & J & "</CtrlSum>")
		PrintLine(1, "<PmtTpInf>")
		PrintLine(1, "<SvcLvl>")
		PrintLine(1, "<Cd>SEPA</Cd>")
		PrintLine(1, "</SvcLvl>")
		PrintLine(1, "<LclInstrm>")
		PrintLine(1, "<Prtry>ECR</Prtry>")
		PrintLine(1, "</LclInstrm>")
		PrintLine(1, "<CtgyPurp>")
		PrintLine(1, "<Cd>SALA</Cd>")
		PrintLine(1, "</CtgyPurp>")
		PrintLine(1, "</PmtTpInf>")

		PrintLine(1, "<ReqdExctnDt>" & VB.Format$(CDate(PostDt.Text), "yyyy-MM-dd") & "</ReqdExctnDt>")

		PrintLine(1, "<Dbtr>")
		PrintLine(1, "<Nm>" & ConvStrUtf(VB.Trim$(RstRslt.Fields(6).Value)) & "</Nm>")
		PrintLine(1, "<Id>")
		PrintLine(1, "<OrgId>")
		PrintLine(1, "<Othr>")
		PrintLine(1, "<Id>" & VB.Trim$(PelCode.Text) & "</Id>")
		PrintLine(1, "</Othr>")
		PrintLine(1, "</OrgId>")
		PrintLine(1, "</Id>")
		PrintLine(1, "</Dbtr>")
		PrintLine(1, "<DbtrAcct>")
		PrintLine(1, "<Id>")
		' A non-empty LogTrap overrides the debtor IBAN taken from column 5.
		If LogTrap <> "" Then
			PrintLine(1, "<IBAN>" & LogTrap & "</IBAN>")
		Else
			PrintLine(1, "<IBAN>" & VB.Trim$(RstRslt.Fields(5).Value) & "</IBAN>")
		End If
		PrintLine(1, "</Id>")
		PrintLine(1, "</DbtrAcct>")
		PrintLine(1, "<DbtrAgt>")
		PrintLine(1, "<FinInstnId>")
		PrintLine(1, "<BIC>ETHNGRAA</BIC>")
		PrintLine(1, "</FinInstnId>")
		PrintLine(1, "</DbtrAgt>")
		PrintLine(1, "<ChrgBr>SLEV</ChrgBr>")
		' Oerg holds the column-1 key of the group being summed. The inner loop runs until that
		' key changes, so rows must arrive grouped by it.
		Oerg = RstRslt.Fields(1).Value
		Do
			' Splhr is ByRef, so the caller's total is overwritten here by each group's sum.
			Splhr = 0
			Do
				GetKin(Prtkin, RstRslt)
				' Mode 1 with the box unchecked pays Splhr less the flagged KepidAxia slots and
				' KepidT. With the box checked it pays only the KepidAxia slots flagged by KepThl.
				' Modes 2 to 5 pay Kprokat(0) to Kprokat(3).
				Select Case PopSelected
					Case 1
						If ThlEpil.CheckState = CheckState.Unchecked Then
							Splhr = Splhr + Prtkin.Splhr
							For I = 0 To 4
								If Prtkin.KepEidos(I) = 1 Then
									Splhr = Splhr - Prtkin.KepidAxia(I)
								End If
								If Prtkin.KepThl(I) = 1 Then
									Splhr = Splhr - Prtkin.KepidAxia(I)
								End If
							Next
							Splhr = Splhr - Prtkin.KepidT
						Else
							For I = 0 To 4
								If Prtkin.KepThl(I) = 1 Then
									Splhr = Splhr + Prtkin.KepidAxia(I)
								End If
							Next
						End If
					Case 2, 3, 4, 5
						Splhr = Splhr + Prtkin.Kprokat(PopSelected - 2)
				End Select
				RstRslt.MoveNext()
				If RstRslt.EOF Then Exit Do
			Loop Until Oerg <> RstRslt.Fields(1).Value
			' The cursor steps back one row so it sits on the group's last row, which fills the
			' creditor fields. The MoveNext at Efelk then lands on the next group's first row.
			If RstRslt.EOF Then
				RstRslt.MoveLast()
			Else
				RstRslt.MovePrevious()
			End If
			' An employee whose total is zero or negative gets no transfer element.
			If Splhr <= 0 Then GoTo Efelk
			PrintLine(1, "<CdtTrfTxInf>")
			PrintLine(1, "<PmtId>")
			PrintLine(1, "<InstrId>" & CodeAnaf(0) & "</InstrId>")
			PrintLine(1, "<EndToEndId>NOTPROVIDED</EndToEndId>")
			PrintLine(1, "</PmtId>")
			PrintLine(1, "<Amt>")
			J = VB.Format(Splhr / 100, "#######0.00")
			Mid(J, VB.Len(J) - 2) = "."
			PrintLine(1, "<InstdAmt Ccy=""EUR"">" & J & "</InstdAmt>")
			PrintLine(1, "</Amt>")
			PrintLine(1, "<CdtrAgt>")
			PrintLine(1, "<FinInstnId>")
			PrintLine(1, "<BIC>ETHNGRAA</BIC>")
			PrintLine(1, "</FinInstnId>")
			PrintLine(1, "</CdtrAgt>")
			PrintLine(1, "<Cdtr>")

			PrintLine(1, "<Nm>" & ConvStrUtf(VB.Trim$(RstRslt.Fields(9).Value) & " " & VB.Trim$(RstRslt.Fields(10).Value)) & "</Nm>")

			PrintLine(1, "</Cdtr>")
			PrintLine(1, "<CdtrAcct>")
			PrintLine(1, "<Id>")
			PrintLine(1, "<IBAN>" & VB.Trim$(RstRslt.Fields(7).Value) & "</IBAN>")
			PrintLine(1, "</Id>")
			PrintLine(1, "</CdtrAcct>")

			PrintLine(1, "<RmtInf>")
			' Mode 1 uses the caller's remittance text. Other modes build a Greek text from the
			' month and year fields, which ConvToEng then transliterates.
			If PopSelected = 1 Then
				J = ApodLekt
			Else
				J = "ΠΡΟΚΑΤΑΒΟΛΕΣ ΜΗΝΑ " & VB.Trim$(Mon.Text) & " " & Etos.Text
			End If

			PrintLine(1, "<Ustrd>" & ConvStrUtf(ConvToEng(J)) & "</Ustrd>")
			PrintLine(1, "</RmtInf>")
			PrintLine(1, "</CdtTrfTxInf>")
Efelk:
			RstRslt.MoveNext()
			If RstRslt.EOF Then Exit Do
			Oerg = RstRslt.Fields(1).Value
		Loop
		PrintLine(1, "</PmtInf>")
		PrintLine(1, "</CstmrCdtTrfInitn>")
		PrintLine(1, "</Document>")

		FileClose(1)
		' After the file is closed, the executable path is looked up in Trap using column 11 of
		' the last row.
		If RstRslt.RecordCount > 0 Then
			RstRslt.MoveLast()
			RxnKw = New ADODB.Recordset
			Cmd = New ADODB.Command
			Cmd.ActiveConnection = MisCon
			Cmd.CommandText = "Select TkryptExe From Trap Where Trap.Tcode=?"
			Cmd.Parameters.Append(Cmd.CreateParameter("Tcode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, RstRslt.Fields(11).Value))
			RxnKw.Open(Cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
			If RxnKw.RecordCount > 0 Then
				For I = 0 To 4
					' Column 12 holds five 20-character slots, each a 4-character code followed by
					' a 16-character value. The value of the first slot whose code matches column
					' 11 becomes the /K: argument.
					If Mid$(RstRslt.Fields(12).Value, I * 20 + 1, 4) = RstRslt.Fields(11).Value Then
						Affm = VB.Trim$(Mid$(RstRslt.Fields(12).Value, I * 20 + 5, 16))
						Exit For
					End If
				Next
				If Affm <> "" Then
					' Shell returns without waiting, so the program runs on the finished file
					' while this routine completes.
					Shell("""" & VB.Trim$(RxnKw.Fields(0).Value) & """" & " /T:XML /S:" & FlExtName & " /K:" & Affm,
						  AppWinStyle.NormalFocus)
				End If
			End If
			RxnKw.Close()
			Cmd = Nothing
		End If
		RxnKw = Nothing
		ExSub = False
	End Sub
End Class
