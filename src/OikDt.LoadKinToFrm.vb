' Moves one record between the Kin structure and this form's controls in both directions, and
' recalculates it when a day count is edited. LoadKinToFrm fills the controls from Kin, dividing
' stored integers by 100, 10 or 1000 for display, then calls ShowData and ShowLabels to format
' them. LoadFrmToKin does the reverse, multiplying the text back into integers. Ohmeres_Leave
' links them: a changed day value is saved into Kin, recalculated by CalcHmAsf and CalcMis, then
' loaded back. Both directions offset the three payment rows by KapdPage and the Osposo column by
' Ksymbpage, so these must not change between a load and the next save.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Public Class OikDt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Fills every data control from Kin and overwrites Kin.Odays, Kin.Ohmeres(4) and Kin.Khmeres
	''' along the way, so Kin is also changed by a load.
	''' </summary>
	Private Sub LoadKinToFrm()
		
		Dim j As Short
		Dim AsthPro(2) As Integer
		
		
		' Nine slots from KapdPage get Pika as their Aika when blank, unless their Atype is -1,
		' although only the first three are shown in the rows below.
		For j = 0 To 8
			If Trim(Kin.Aika(KapdPage + j)) = "" And Kin.Atype(KapdPage + j) <> -1 Then Kin.Aika(KapdPage + j) = Pika
		Next 
		
		'''''Pedio Genikwn pediou
		Oetos.Text = CStr(Kin.Ketos)
		Omonth.Text = CStr(Kin.Kmonth)
		
		' Only 0 selects the first entry. LoadFrmToKin writes 8 for the second, so any other
		' nonzero Kapod comes back as 8 after a save.
		If Kin.Kapod = 0 Then
			Oapod.SelectedIndex = 0
		Else
			Oapod.SelectedIndex = 1
		End If
		
		' Odays always restarts from Kdays, discarding any earlier Odays value.
		Kin.Odays = Kin.Kdays
		Odays.Text = CStr(Kin.Odays)
		
		Otriet.Text = CStr(Kin.Otriet)
		Oeidasf.Text = Kin.IeidAsf
		' Amounts are stored as integer hundredths, so a stored 123456 shows as 1234.56.
		Omisthos.Text = CStr(Kin.Kmisthos / 100#)
		Oepidoma.Text = CStr(Kin.Kepidoma / 100#)
		Oaxia3.Text = CStr(Kin.Kaxia3 / 100#)
		OergazXart.Text = CStr(Kin.KergazXart / 100#)
		OergodXart.Text = CStr(Kin.KergodXart / 100#)
		OergazOga.Text = CStr(Kin.KergazOga / 100#)
		OergodOga.Text = CStr(Kin.KergodOga / 100#)
		Ofmy(0).Text = CStr(Kin.Kfmy(0) / 100#)
		Ofmy(1).Text = CStr(Kin.Kfmy(1) / 100#)
		OeisfAll.Text = CStr(Kin.KeisfAll / 100#)
		Oanadrom.Text = CStr(Kin.Kanadrom / 100#)
		OanStEt.Text = CStr(Kin.KanEt(0))
		OanEndEt.Text = CStr(Kin.KanEt(1))
		OanStMon.Text = CStr(Kin.KanMon(0))
		OanEndMon.Text = CStr(Kin.KanMon(1))
		Olockrec.SelectedIndex = Kin.Klockrec
		OlockApd.SelectedIndex = Kin.KlockApd
		Okad.Text = Kin.Ikad
		OkadEid.Text = Kin.IkadEid
		OkadEidLekt.Text = Kin.IkadEidLekt
		
		'''''Pedio Genikon Pliroforion
		'a)
		OdtAsth(0).Text = CStr(Kin.KdtAsth(0) / 10#)
		OprAsth(0).Text = CStr(Kin.KprAsth(0) / 10#)
		OasthDt(0).Text = Kin.KasthDt(0)
		OasthDt(1).Text = Kin.KasthDt(1)
		OflAsth(0).CheckState = Kin.KflAsth(0)
		
		'b)
		OdtAsth(1).Text = CStr(Kin.KdtAsth(3) / 10#)
		OprAsth(1).Text = CStr(Kin.KprAsth(3) / 10#)
		OasthDt(2).Text = Kin.KasthDt(6)
		OasthDt(3).Text = Kin.KasthDt(7)
		OflAsth(1).CheckState = Kin.KflAsth(3)
		
		' One pass over 0 to 27, with each section guarded to its own row count: 8 hour rows, 4
		' overrun rows, 2 allowance rows, 28 amount rows and 3 payment rows.
		For j = 0 To 27
			
			'''''Pedio Xronou 'Wras
			If j <= 7 Then
				Ohours(j).Text = CStr(Kin.Khours(j) / 100#)
				Oaxia(j).Text = CStr(Kin.Kaxia(j) / 100#)
				Odiast(j).Text = Kin.Odiast(j)
				' Runs the field's Leave handler on each loaded date, as if focus had just left
				' it.
				Odiast_Leave(Odiast(j), New EventArgs())
			End If
			
			'''''Pedio Ypervasewn
			If j <= 3 Then Ohmeres(j).Text = CStr(Kin.Ohmeres(j) / 1000#)
			If j <= 3 Then
				Okyriak(j).Text = CStr(Kin.Okyriak(j))
				Oapol(j).Text = CStr(Kin.Oapol(j))
				Oprokat(j).Text = CStr(Kin.Kprokat(j) / 100#)
				Oprtpro(j).CheckState = Kin.Oprtpro(j)
			End If
			
			'''''Pedio Epidomatos
			If j <= 1 Then
				OepidCod(j).Text = Kin.KepidCod(j)
				OepidLekt(j).Text = Kin.KepidLekt(j)
				OepidAxia(j).Text = CStr(Kin.KepidAxia(j) / 100#)
				OtamLekt(j).Text = Kin.KtamLekt(j)
				OergazAx1(j).Text = CStr(Kin.KergazAx(j, 0) / 100#)
				OergazAx2(j).Text = CStr(Kin.KergazAx(j, 1) / 100#)
				OergodAx1(j).Text = CStr(Kin.KergodAx(j, 0) / 100#)
				OergodAx2(j).Text = CStr(Kin.KergodAx(j, 1) / 100#)
			End If
			
			'''''Pedio Apodoxwn 1
			If j <= 27 Then
				' The label array is read one position ahead, so row 0 shows KsymbEpiLekt(1).
				OsymbEpiLekt(j).Text = Kin.KsymbEpiLekt(j + 1)
				Osposo(j).Text = CStr(Kin.Ksposo(j, Ksymbpage) / 100#)
			End If
			
			''''APODOXES
			If j <= 2 Then
				
				' ConvKinApdType turns the stored type into a list index. LoadFrmToKin reverses it
				' with ConvFrmApdType.
				ApdType(j).SelectedIndex = ConvKinApdType(Kin.Atype(KapdPage + j))
				Adays(j).Text = CStr(Kin.Adays(KapdPage + j))
				Ahmer(j).Text = CStr(Kin.Ahmer(KapdPage + j) / 100#)
				Aapod(j).Text = CStr(Kin.Aapod(KapdPage + j) / 100#)
				AergazAx(j).Text = CStr(Kin.AergazAx(KapdPage + j) / 100#)
				AergodAx(j).Text = CStr(Kin.AergodAx(KapdPage + j) / 100#)
				Apaket(j).Text = Kin.Apaket(KapdPage + j)
				Aapo(j).Text = Kin.Aapo(KapdPage + j)
				Aeos(j).Text = Kin.Aeos(KapdPage + j)
				Aika(j).Text = Kin.Aika(KapdPage + j)
				' Called after Aika(j) is set, so LoadIka sees the row's current value.
				LoadIka(j)
				
			End If
		Next 
		
		'''''Pedio Telikis Apodoxis
		Oscode.Text = Kin.Kscode
		Ospin.Text = Kin.Kspin
		OsymbLekt.Text = Kin.KsymbLekt
		Osetos.Text = CStr(Kin.Ksetos)
		Osmon.Text = CStr(Kin.Ksmon)
		
		''''Oles oi mhres
		Kin.Ohmeres(4) = Kin.Ohmeres(0) + Kin.Ohmeres(1) + Kin.Ohmeres(2) + Kin.Ohmeres(3)
		Ohmeres(4).Text = CStr(Kin.Ohmeres(4) / 1000#)
		Kin.Khmeres = Kin.Ohmeres(4)
		
		'''PEDIO APODOXWN
		Oapodoxes.Text = CStr(Kin.Sapod / 100#)
		Okrathseis.Text = CStr(Kin.Skrat / 100#)
		Oplhroteo.Text = CStr(Kin.Splhr / 100#)
		
		
		' Checkboxes 0 to 7 map to Ktakt 0 to 7, and checkboxes 8, 9 and 10 map to Ktakt 12, 13
		' and 17. LoadFrmToKin uses the same mapping.
		For j = 0 To 7
			Otakt(j).CheckState = Kin.Ktakt(j)
		Next 
		Otakt(8).CheckState = Kin.Ktakt(12)
		Otakt(9).CheckState = Kin.Ktakt(13)
		Otakt(10).CheckState = Kin.Ktakt(17)
		
		' Formatting runs only after every text is filled. ShowLabels takes its sums from Kin, not
		' from the text boxes.
		ShowData()
		ShowLabels()
	End Sub
	
	
	
	''' <summary>
	''' Fields read with CDbl or CByte on raw text must hold a number, or the conversion throws.
	''' Fields read through Val fall back to 0. CInt rounds the scaled value, so 12.34 becomes 1234.
	''' </summary>
	Private Sub LoadFrmToKin()
		
		
		Kin.Pcode = Pcode.Text
		Kin.Jcode = Jcode.Text
		
		
		Kin.Ketos = CShort(Val(Oetos.Text))
		Kin.Kmonth = CByte(Val(Omonth.Text))
		
		' Index 0 stores 0 and any other selection stores 8.
		If Oapod.SelectedIndex = 0 Then
			Kin.Kapod = 0
		Else
			Kin.Kapod = 8
		End If
		
		Kin.Klockrec = CByte(Olockrec.SelectedIndex)
		Kin.KlockApd = CByte(OlockApd.SelectedIndex)
		Kin.Odays = CShort(Val(Odays.Text))
		Kin.Otriet = CByte(Val(Otriet.Text))
		Kin.IeidAsf = Oeidasf.Text
		Kin.Kmisthos = CInt(CDbl(Omisthos.Text) * 100#)
		Kin.Kepidoma = CInt(CDbl(Oepidoma.Text) * 100#)
		Kin.Kaxia3 = CInt(CDbl(Oaxia3.Text) * 100#)
		Kin.KergazXart = CInt(CDbl(OergazXart.Text) * 100#)
		Kin.KergodXart = CInt(CDbl(OergodXart.Text) * 100#)
		Kin.KergazOga = CInt(CDbl(OergazOga.Text) * 100#)
		Kin.KergodOga = CInt(CDbl(OergodOga.Text) * 100#)
		Kin.Kfmy(0) = CInt(CDbl(Ofmy(0).Text) * 100#)
		Kin.Kfmy(1) = CInt(CDbl(Ofmy(1).Text) * 100#)
		Kin.KeisfAll = CInt(CDbl(OeisfAll.Text) * 100#)
		Kin.Kanadrom = CInt(CDbl(Oanadrom.Text) * 100#)
		Kin.KanEt(0) = CShort(Val(OanStEt.Text))
		Kin.KanEt(1) = CShort(Val(OanEndEt.Text))
		Kin.KanMon(0) = CByte(Val(OanStMon.Text))
		Kin.KanMon(1) = CByte(Val(OanEndMon.Text))
		Kin.Ikad = Okad.Text
		Kin.IkadEid = OkadEid.Text
		Kin.IkadEidLekt = OkadEidLekt.Text
		
		''''''''  ASTHENEIES
		Kin.KdtAsth(0) = CInt(CDbl(OdtAsth(0).Text) * 10#)
		Kin.KprAsth(0) = CInt(CDbl(OprAsth(0).Text) * 10#)
		Kin.KflAsth(0) = OflAsth(0).CheckState
		' Keeps characters 1-2, 4-5 and 7-10 and drops the separators at positions 3 and 6, so a
		' ten-character date becomes eight digits. A blank box yields an empty string.
		Kin.KasthDt(0) = Mid(OasthDt(0).Text, 1, 2) & Mid(OasthDt(0).Text, 4, 2) & Mid(OasthDt(0).Text, 7, 4)
		Kin.KasthDt(1) = Mid(OasthDt(1).Text, 1, 2) & Mid(OasthDt(1).Text, 4, 2) & Mid(OasthDt(1).Text, 7, 4)
		
		' The second group goes back to Kin slot 3 and dates 6 and 7, mirroring the load.
		Kin.KdtAsth(3) = CInt(CDbl(OdtAsth(1).Text) * 10#)
		Kin.KprAsth(3) = CInt(CDbl(OprAsth(1).Text) * 10#)
		Kin.KflAsth(3) = OflAsth(1).CheckState
		Kin.KasthDt(6) = Mid(OasthDt(2).Text, 1, 2) & Mid(OasthDt(2).Text, 4, 2) & Mid(OasthDt(2).Text, 7, 4)
		Kin.KasthDt(7) = Mid(OasthDt(3).Text, 1, 2) & Mid(OasthDt(3).Text, 4, 2) & Mid(OasthDt(3).Text, 7, 4)
		
		Kin.Ktakt(12) = CByte(Otakt(8).CheckState)
		Kin.Ktakt(13) = CByte(Otakt(9).CheckState)
		Kin.Ktakt(17) = CByte(Otakt(10).CheckState)
		
		''''WRES
		For i As Short = 0 To 27
			
			If i <= 7 Then Kin.Ktakt(i) = CByte(Otakt(i).CheckState)
			
			
			If i <= 7 Then
				Kin.Khours(i) = CInt(CDbl(Ohours(i).Text) * 100#)
				Kin.Kaxia(i) = CInt(CDbl(Oaxia(i).Text) * 100#)
				Kin.Odiast(i) = Mid(Odiast(i).Text, 1, 2) & Mid(Odiast(i).Text, 4, 2) & Mid(Odiast(i).Text, 7, 4)
			End If
			
			
			''''Ypervaseis
			If i <= 3 Then
				' Converted back to thousandths, so 1.5 is stored as 1500.
				Kin.Ohmeres(i) = CInt(CDbl(Ohmeres(i).Text) * 1000#)
				Kin.Okyriak(i) = CByte(Val(Okyriak(i).Text))
				Kin.Oapol(i) = CByte(Val(Oapol(i).Text))
				Kin.Kprokat(i) = CInt(CDbl(Oprokat(i).Text) * 100#)
				Kin.Oprtpro(i) = CByte(Oprtpro(i).CheckState)
			End If
			
			If i <= 1 Then
				''Πεδίο Επιδόματος
				Kin.KepidCod(i) = OepidCod(i).Text
				Kin.KepidAxia(i) = CInt(CDbl(OepidAxia(i).Text) * 100#)
				Kin.KergazAx(i, 0) = CInt(CDbl(OergazAx1(i).Text) * 100#)
				Kin.KergazAx(i, 1) = CInt(CDbl(OergazAx2(i).Text) * 100#)
				Kin.KergodAx(i, 0) = CInt(CDbl(OergodAx1(i).Text) * 100#)
				Kin.KergodAx(i, 1) = CInt(CDbl(OergodAx2(i).Text) * 100#)
			End If
			
			''''APODOXES
			If i <= 27 Then Kin.Ksposo(i, Ksymbpage) = CInt(CDbl(Osposo(i).Text) * 100#)
			
			If i <= 2 Then
				Kin.Atype(KapdPage + i) = ConvFrmApdType(CShort(ApdType(i).SelectedIndex))
				' CByte on the raw text throws for a blank box or a value above 255.
				Kin.Adays(KapdPage + i) = CByte(Adays(i).Text)
				' Akyriak for payment row i is taken from the Okyriak box with the same index.
				Kin.Akyriak(KapdPage + i) = CByte(Okyriak(i).Text)
				
				Kin.Ahmer(KapdPage + i) = CInt(CDbl(Ahmer(i).Text) * 100#)
				Kin.Aapod(KapdPage + i) = CInt(CDbl(Aapod(i).Text) * 100#)
				Kin.AergazAx(KapdPage + i) = CInt(CDbl(AergazAx(i).Text) * 100#)
				Kin.AergodAx(KapdPage + i) = CInt(CDbl(AergodAx(i).Text) * 100#)
				Kin.Apaket(KapdPage + i) = Apaket(i).Text
				Kin.Aapo(KapdPage + i) = Mid(Aapo(i).Text, 1, 2) & Mid(Aapo(i).Text, 4, 2) & Mid(Aapo(i).Text, 7, 4)
				Kin.Aeos(KapdPage + i) = Mid(Aeos(i).Text, 1, 2) & Mid(Aeos(i).Text, 4, 2) & Mid(Aeos(i).Text, 7, 4)
				Kin.Aika(KapdPage + i) = Aika(i).Text
				
			End If
			
			
		Next 
		
		''Πεδίο Τελικής Απόδοσης
		Kin.Kscode = Oscode.Text
		Kin.Kspin = Ospin.Text
		Kin.Ksetos = CShort(Val(Osetos.Text))
		Kin.Ksmon = CByte(Val(Osmon.Text))
		
		''''----------------------------------------------------------------------
		''' Πεδιά Ώρες Εργασίας
		Kin.Ohmeres(4) = Kin.Ohmeres(0) + Kin.Ohmeres(1) + Kin.Ohmeres(2) + Kin.Ohmeres(3)
		Kin.Khmeres = Kin.Ohmeres(4)
		
	End Sub
	
	''' <summary>
	''' Reformats the loaded texts in place. The loop runs to 29, so it touches Osposo 0 to 29, and
	''' Ohmeres 0 to 4 including the total box.
	''' </summary>
	Private Sub ShowData()
		
		'''''Emfanish se katallhlh morfh tou keimenou
		For i As Short = 0 To 29
			
			Call FixNumTxt(Osposo(i), 2, True)
			If i <= 4 Then Call FixNumTxt(Ohmeres(i), 3, True)
			
			
			If i <= 7 Then
				Call FixNumTxt(Ohours(i), 1, False)
				Call FixNumTxt(Oaxia(i), 2, True)
				Dim TmpS As String
				
				TmpS = Trim(Odiast(i).Text)
				' A blank date stays blank. Nonblank text that FixDate does not accept is cleared.
				If TmpS <> "" And Not FixDate(TmpS) Then TmpS = ""
				Odiast(i).Text = TmpS
			End If
			
			If i <= 1 Then
				Call FixNumTxt(OergazAx1(i), 2, True)
				Call FixNumTxt(OergazAx2(i), 2, True)
				Call FixNumTxt(OergodAx1(i), 2, True)
				Call FixNumTxt(OergodAx2(i), 2, True)
				Call FixNumTxt(OepidAxia(i), 2, True)
				' Sick-leave boxes use one decimal, matching the tenths scaling used for storage.
				Call FixNumTxt(OdtAsth(i), 1, False)
				Call FixNumTxt(OprAsth(i), 1, False)
			End If
			
			If i <= 3 Then
				Dim TmpS As String
				
				
				TmpS = Trim(OasthDt(i).Text)
				If TmpS <> "" And Not FixDate(TmpS) Then TmpS = ""
				OasthDt(i).Text = TmpS
				
				Call FixNumTxt(Okyriak(i), 0, False)
				Call FixNumTxt(Oapol(i), 0, True)
				Call FixNumTxt(Oprokat(i), 2, True)
			End If
			
			If i <= 2 Then
				Call FixNumTxt(Adays(i), 0, False)
				Call FixNumTxt(Ahmer(i), 2, False)
				
				Call FixNumTxt(Aapod(i), 2, True)
				Call FixNumTxt(AergazAx(i), 2, True)
				Call FixNumTxt(AergodAx(i), 2, True)
				
				Dim TmpS As String
				
				TmpS = Trim(Aapo(i).Text)
				If TmpS <> "" And Not FixDate(TmpS) Then TmpS = ""
				Aapo(i).Text = TmpS
				
				
				TmpS = Trim(Aeos(i).Text)
				If TmpS <> "" And Not FixDate(TmpS) Then TmpS = ""
				Aeos(i).Text = TmpS
			End If
		Next 
		
		Call FixNumTxt(Odays, 0, False)
		Call FixNumTxt(Oepidoma, 2, True)
		Call FixNumTxt(Oanadrom, 2, True)
		Call FixNumTxt(OanStEt, 0, False)
		Call FixNumTxt(OanStMon, 0, False)
		Call FixNumTxt(OanEndEt, 0, False)
		Call FixNumTxt(OanEndMon, 0, False)
		
		Call FixNumTxt(Omisthos, 2, True)
		Call FixNumTxt(Oaxia3, 2, True)
		Call FixNumTxt(OergazXart, 2, True)
		Call FixNumTxt(OergodXart, 2, True)
		Call FixNumTxt(OergazOga, 2, True)
		Call FixNumTxt(OergodOga, 2, True)
		Call FixNumTxt(Ofmy(0), 2, True)
		Call FixNumTxt(Ofmy(1), 2, True)
		Call FixNumTxt(OeisfAll, 2, True)
		Call FixNumTxt(Osetos, 0, False)
		Call FixNumTxt(Osmon, 0, False)
		
	End Sub
	
	''' <summary>
	''' Builds the summed labels from Kin's integer parts. KergazAx(i,0)=1000 plus KergazAx(i,1)=250
	''' gives 12.5 before formatting.
	''' </summary>
	Private Sub ShowLabels()
		
		
		'''PEdio asfaleias
		For i As Short = 0 To 1
			OergazAx(i).Text = CStr((Kin.KergazAx(i, 0) + Kin.KergazAx(i, 1)) / 100#)
			Call FixNumLbl(OergazAx(i), 2, 10, True)
			OergodAx(i).Text = CStr((Kin.KergodAx(i, 0) + Kin.KergodAx(i, 1)) / 100#)
			Call FixNumLbl(OergodAx(i), 2, 10, True)
		Next 
		
		
		Osfmy.Text = CStr((Kin.Kfmy(0) + Kin.Kfmy(1)) / 100#)
		Call FixNumLbl(Osfmy, 2, 10, True)
		
		''Απόδοχες
		Call FixNumLbl(Oapodoxes, 2, 10, True)
		Call FixNumLbl(Okrathseis, 2, 10, True)
		Call FixNumLbl(Oplhroteo, 2, 10, True)
		
	End Sub
	
	''' <summary>
	''' Selects the whole text on entry, so typing replaces the old value.
	''' </summary>
	Private Sub Ohmeres_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ohmeres.Enter
		Dim Index As Short = Ohmeres.GetIndex(eventSender)
		
		Ohmeres(Index).SelectionStart = 0
		Ohmeres(Index).SelectionLength = Ohmeres(Index).MaxLength
	End Sub
	
	Private Sub Ohmeres_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ohmeres.Leave
		Dim Index As Short = Ohmeres.GetIndex(eventSender)
		
		Call FixNumTxt(Ohmeres(Index), 3, False)
		
		' Recalculation runs only when the rounded thousandths differ from Kin. Typing 2.5 gives
		' 2500, which triggers it if Kin holds 2000, while an unchanged value skips it.
		If RoundNum(CDbl(Ohmeres(Index).Text) * 1000, 0) <> Kin.Ohmeres(Index) Then
			
			' The order matters: the form is saved into Kin first, then CalcHmAsf runs, Odays is
			' refreshed from Kdays, CalcMis runs, and the reload shows the results.
			Call LoadFrmToKin()
			
			Call CalcHmAsf(Kin)
			Kin.Odays = Kin.Kdays
			
			Call CalcMis(Kin, 1, False, True, True)
			Call LoadKinToFrm()
			
		End If
		
	End Sub
End Class
