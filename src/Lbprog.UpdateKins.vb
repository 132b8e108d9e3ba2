' Writes one employee's monthly record (Kinrec) back to the Kins table as three UPDATE statements
' run through MisCon, each keyed by Ccode, Ecode, Ketos, Kmonth and Kapod so that all three hit
' the same row. It first packs several of the record's arrays into fixed-layout strings: card
' codes, work-centre and fund codes, sickness and leave date pairs, and a 31-entry schedule. Each
' packed string then fits one text column. The first statement writes hours, codes, dates and the
' KergazAx/KergodAx grids. The second writes amounts, ranges and the update time, and the third
' writes the 60 Ksposo columns. Each statement is executed on its own and none is wrapped in a
' transaction here, so an error in a later one leaves the earlier ones applied.
Partial Module Lbprog
''' <summary>
''' Kin is only read in this method; nothing is assigned back to it.
''' </summary>
Public Sub UpdateKins(ByRef Kin As Kinrec)
' * Εγγραφή στοιχείων καρτέλας εργαζόμενου  
' * Written at 25/05/2018
' * Needs Modules : 	
' ***************** Modifications Log *****************************
' ******************************************************************
Dim Takt As String  'Συμβολοσειρά επεξεργασίας ταχ.καρτών
Dim Kep As String   'String επεξεργασίας κέντρων εργασίας
Dim Ktam As String  'String επεξεργασίας ταμείων
Dim Dates(5) As String  'Συμβολοσειρά επεξεργασίας ημ.ασθενειών
Dim ADates(2) As String  'Συμβολοσειρά επεξεργασίας ημ.αδειών
Dim ApAsth As String 'Συμβολοσειρά επεξεργασίας αποζημ.ασθενειών
Dim Hmer As String  'Συμβολοσειρά επεξεργασίας εβδομ.προγρ.
Dim Xtime As String
Dim CJ As Byte
Dim Cdate2 As String
Takt = "" : Kep = "" : Ktam = "" : ApAsth = "" : Hmer = ""	 'Init Variables
' One loop from 0 to 30 fills every packed string, and each branch limits itself to its array's
' range. Ktakt uses 0-19, KepidCod 0-4, KtamCod 0-11, the sickness pairs 0-5 and the leave pairs
' 0-2, while Khmerol uses all 31 entries.
For CJ = 0 To 30
	If CJ <= 19 Then
		Takt = Takt & Kin.Ktakt(CJ)	 'Συμβολοσειρά ταχ.καρ.εργαζομένου
	End If
	If CJ <= 4 Then
        ' Each code is trimmed and right-padded to exactly 4 characters so that code n always
        ' starts at position 4n+1; for example "12" becomes "12  ". A trimmed code longer than 4
        ' characters makes the pad count negative, and New String then throws.
        Kep = Kep & Trim$(Kin.KepidCod(CJ)) & New String(" "c, 4 - Len(Trim$(Kin.KepidCod(CJ))))
	End If
	If CJ <= 11 Then
        Ktam = Ktam & Trim$(Kin.KtamCod(CJ)) & New String(" "c, 4 - Len(Trim$(Kin.KtamCod(CJ)))) 'Συμβολοσειρά ταμείων εργαζόμενου
	End If
	If CJ <= 5 Then
    	ApAsth = ApAsth & Kin.KflAsth(CJ)
	    ' Sickness period CJ takes KasthDt(2·CJ) as its start and KasthDt(2·CJ+1) as its end. A
	    ' blank date becomes 8 spaces, and any other date is rebuilt from characters 1-2, 3-4 and
	    ' 5-8, which keeps its first 8 characters in order. Each Dates entry is therefore 16
	    ' characters, and IIf evaluates both branches even for a blank date.
	    Dates(CJ) = IIf(Trim$(Kin.KasthDt(CJ * 2)) = "", New String(" "c, 8), Mid$(Kin.KasthDt(CJ * 2), 1, 2) & Mid$(Kin.KasthDt(CJ * 2), 3, 2) & Mid$(Kin.KasthDt(CJ * 2), 5, 4)) _
            & IIf(Trim$(Kin.KasthDt(CJ * 2 + 1)) = "", New String(" "c, 8), Mid$(Kin.KasthDt(CJ * 2 + 1), 1, 2) & Mid$(Kin.KasthDt(CJ * 2 + 1), 3, 2) & Mid$(Kin.KasthDt(CJ * 2 + 1), 5, 4))
	End If
	If CJ <= 2 Then
		' Leave periods follow the same pair rule as the sickness dates, with Kadeia(0..5) giving
		' three 16-character start/end entries.
		ADates(CJ) = IIf(Trim$(Kin.Kadeia(CJ * 2)) = "", New String(" "c, 8), Mid$(Kin.Kadeia(CJ * 2), 1, 2) & _
		   	Mid$(Kin.Kadeia(CJ * 2), 3, 2) & Mid$(Kin.Kadeia(CJ * 2), 5, 4)) & IIf(Trim$(Kin.Kadeia(CJ * 2 + 1)) = "", _
			New String(" "c, 8), Mid$(Kin.Kadeia(CJ * 2 + 1), 1, 2) & Mid$(Kin.Kadeia(CJ * 2 + 1), 3, 2) & Mid$(Kin.Kadeia(CJ * 2 + 1), 5, 4))
	End If
	' Schedule entries are appended without trimming or padding, so the width of Hmer depends on
	' the length of each Khmerol element.
	Hmer = Hmer & Kin.Khmerol(CJ)
Next CJ
' Kefap(0) and Kefap(1) are packed into one 16-character start/end field with the same
' blank-to-spaces rule.
Cdate2 = IIf(Trim$(Kin.Kefap(0)) = "", New String(" "c, 8), Mid$(Kin.Kefap(0), 1, 2) & Mid$(Kin.Kefap(0), 3, 2) & Mid$(Kin.Kefap(0), 5, 4)) _
      & IIf(Trim$(Kin.Kefap(1)) = "", New String(" "c, 8), Mid$(Kin.Kefap(1), 1, 2) & Mid$(Kin.Kefap(1), 3, 2) & Mid$(Kin.Kefap(1), 5, 4))
' Numeric fields are concatenated into the SQL as text, so they appear in VB's default string form
' for the current culture. Text fields have each single quote doubled. An empty Kepid, Kscode,
' Kspin or Kparat is written as one space rather than an empty string, and Kused is always reset
' to 0.
Xtime = "Update Kins Set Khmeres=" & Kin.Khmeres & ",Khour=" & Kin.Khour & ",Kdays=" & Kin.Kdays & ",Kkyriak=" & Kin.Kkyriak _
	  & ",Khours01=" & Kin.Khours(0) & ",Khours02=" & Kin.Khours(1) & ",Khours03=" & Kin.Khours(2) & ",Khours04=" & Kin.Khours(3) _
	  & ",Khours05=" & Kin.Khours(4) & ",Khours06=" & Kin.Khours(5) & ",Khours07=" & Kin.Khours(6) & ",Khours08=" & Kin.Khours(7) _
	  & ",Khours09=" & Kin.Khours(8) & ",Khours10=" & Kin.Khours(9) & ",Khours11=" & Kin.Khours(10) & ",Khours12=" & Kin.Khours(11) & _
	",Ktakt='" & Replace(Takt, "'", "''") & "',KhoursSyn1=" & Kin.KhoursSyn(0) & ",KhoursSyn2=" & Kin.KhoursSyn(1) & ",KhoursSyn3=" & Kin.KhoursSyn(2) & _
	",KhoursSyn4=" & Kin.KhoursSyn(3) & ",KepidCod='" & Replace(Kep, "'", "''") & "',KtamCod='" & Replace(Ktam, "'", "''") & "',Kypo='" & Replace(Kin.Kypo, "'", "''") & "',Kepid='" & IIf(Kin.Kepid <> "", Replace(Kin.Kepid, "'", "''"), " ") & _
	"',KepidAx=" & Kin.KepidAx & ",Kscode='" & IIf(Kin.Kscode <> "", Replace(Kin.Kscode, "'", "''"), " ") & _
	"',Kspin='" & IIf(Kin.Kspin <> "", Replace(Kin.Kspin, "'", "''"), " ") & "',Ksepid='" & Replace(Kin.Ksepid, "'", "''") & "',Ksypol='" & Replace(Kin.Ksypol, "'", "''") & _
	"',Ksetos=" & Kin.Ksetos & ",Ksmon=" & Kin.Ksmon & ",KdtAsth1=" & Kin.KdtAsth(0) & _
	",KdtAsth2=" & Kin.KdtAsth(1) & ",KdtAsth3=" & Kin.KdtAsth(2) & ",KdtAsth4=" & Kin.KdtAsth(3) & ",KdtAsth5=" & Kin.KdtAsth(4) & _
	",KdtAsth6=" & Kin.KdtAsth(5) & ",KhrAsth1=" & Kin.KhrAsth(0) & ",KhrAsth2=" & Kin.KhrAsth(1) & ",KhrAsth3=" & Kin.KhrAsth(2) & _
	",KhrAsth4=" & Kin.KhrAsth(3) & ",KhrAsth5=" & Kin.KhrAsth(4) & ",KhrAsth6=" & Kin.KhrAsth(5) & ",KprAsth1=" & Kin.KprAsth(0) & _
	",KprAsth2=" & Kin.KprAsth(1) & ",KprAsth3=" & Kin.KprAsth(2) & ",KprAsth4=" & Kin.KprAsth(3) & ",KprAsth5=" & Kin.KprAsth(4) & _
	",KprAsth6=" & Kin.KprAsth(5) & ",KasthDt1='" & Replace(Dates(0), "'", "''") & "',KasthDt2='" & Replace(Dates(1), "'", "''") & "',KasthDt3='" & Replace(Dates(2), "'", "''") & _
	"',KasthDt4='" & Replace(Dates(3), "'", "''") & "',KasthDt5='" & Replace(Dates(4), "'", "''") & "',KasthDt6='" & Replace(Dates(5), "'", "''") & "',KflAsth='" & Replace(ApAsth, "'", "''") & _
	"',KeggHm=" & Kin.KeggHm & ",KeggHours=" & Kin.KeggHours & ",Khmerol='" & Replace(Hmer, "'", "''") & "',Kefap='" & Replace(Cdate2, "'", "''") & "',Kparat='" & IIf(Kin.Kparat <> "", Replace(Kin.Kparat, "'", "''"), " ") & "',Kkyliom=" & _
	Kin.Kkyliom & ",Koikodom=" & Kin.Koikodom & ",Kflag=" & Kin.Kflag & ",KergazAx11=" & Kin.KergazAx(0, 0) & _
	",KergazAx12=" & Kin.KergazAx(1, 0) & ",KergazAx13=" & Kin.KergazAx(2, 0) & ",KergazAx14=" & Kin.KergazAx(3, 0) & _
	",KergazAx15=" & Kin.KergazAx(4, 0) & ",KergazAx16=" & Kin.KergazAx(5, 0) & ",KergazAx17=" & Kin.KergazAx(6, 0) & _
	",KergazAx18=" & Kin.KergazAx(7, 0) & ",KergazAx21=" & Kin.KergazAx(0, 1) & ",KergazAx22=" & Kin.KergazAx(1, 1) & _
	",KergazAx23=" & Kin.KergazAx(2, 1) & ",KergazAx24=" & Kin.KergazAx(3, 1) & ",KergazAx25=" & Kin.KergazAx(4, 1) & _
	",KergazAx26=" & Kin.KergazAx(5, 1) & ",KergazAx27=" & Kin.KergazAx(6, 1) & ",KergazAx28=" & Kin.KergazAx(7, 1) & _
	",KergodAx11=" & Kin.KergodAx(0, 0) & ",KergodAx12=" & Kin.KergodAx(1, 0) & ",KergodAx13=" & Kin.KergodAx(2, 0) & _
	",KergodAx14=" & Kin.KergodAx(3, 0) & ",KergodAx15=" & Kin.KergodAx(4, 0) & ",KergodAx16=" & Kin.KergodAx(5, 0) & _
	",KergodAx17=" & Kin.KergodAx(6, 0) & ",KergodAx18=" & Kin.KergodAx(7, 0) & ",KergodAx21=" & Kin.KergodAx(0, 1) & _
	",KergodAx22=" & Kin.KergodAx(1, 1) & ",KergodAx23=" & Kin.KergodAx(2, 1) & ",KergodAx24=" & Kin.KergodAx(3, 1) & _
	",KergodAx25=" & Kin.KergodAx(4, 1) & ",KergodAx26=" & Kin.KergodAx(5, 1) & ",KergodAx27=" & Kin.KergodAx(6, 1) & _
	",KergodAx28=" & Kin.KergodAx(7, 1) & ",Kadeia1='" & Replace(ADates(0), "'", "''") & "',Kadeia2='" & Replace(ADates(1), "'", "''") & "',Kadeia3='" & Replace(ADates(2), "'", "''") & _
	"',Kused=0" & ",KergazAx19=" & Kin.KergazAx(8, 0) & _
	  ",KergazAx110=" & Kin.KergazAx(9, 0) & ",KergazAx111=" & Kin.KergazAx(10, 0) & ",KergazAx112=" & Kin.KergazAx(11, 0) & _
	  ",KergazAx29=" & Kin.KergazAx(8, 1) & _
	  ",KergazAx210=" & Kin.KergazAx(9, 1) & ",KergazAx211=" & Kin.KergazAx(10, 1) & ",KergazAx212=" & Kin.KergazAx(11, 1) & _
	  ",KergodAx19=" & Kin.KergodAx(8, 0) & _
	  ",KergodAx110=" & Kin.KergodAx(9, 0) & ",KergodAx111=" & Kin.KergodAx(10, 0) & ",KergodAx112=" & Kin.KergodAx(11, 0) & _
	  ",KergodAx29=" & Kin.KergodAx(8, 1) & _
	  ",KergodAx210=" & Kin.KergodAx(9, 1) & ",KergodAx211=" & Kin.KergodAx(10, 1) & ",KergodAx212=" & Kin.KergodAx(11, 1) & _
	" Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kmonth=" & Kin.Kmonth & " And Kapod=" & Kin.Kapod
' The affected-row count is not checked, so if no row matches the key
' nothing is written and no error is raised.
MisCon.Execute(Xtime, , ADODB.CommandTypeEnum.adCmdText)
' The second statement writes salary amounts, the from/to year and month ranges, and the lock
' flags. LastUpd gets Now converted to text with the current culture's date format. Kcovid's three
' elements are joined into a single quoted column.
Xtime = "Update Kins Set Kmisthos=" & Kin.Kmisthos & ",Kaxia01=" & Kin.Kaxia(0) & ",Kaxia02=" & Kin.Kaxia(1) & _
 ",Kaxia03=" & Kin.Kaxia(2) & ",Kaxia04=" & Kin.Kaxia(3) & ",Kaxia05=" & Kin.Kaxia(4) & _
 ",Kaxia06=" & Kin.Kaxia(5) & ",Kaxia07=" & Kin.Kaxia(6) & ",Kaxia08=" & Kin.Kaxia(7) & _
 ",Kaxia09=" & Kin.Kaxia(8) & ",Kaxia10=" & Kin.Kaxia(9) & ",Kaxia11=" & Kin.Kaxia(10) & ",Kaxia12=" & Kin.Kaxia(11) & _
 ",Kaxia3=" & Kin.Kaxia3 & ",Kepidoma=" & Kin.Kepidoma & ",KepidAxia1=" & Kin.KepidAxia(0) & ",KepidAxia2=" & Kin.KepidAxia(1) & _
 ",KepidAxia3=" & Kin.KepidAxia(2) & ",KepidAxia4=" & Kin.KepidAxia(3) & ",KepidAxia5=" & Kin.KepidAxia(4) & ",Kprokat1=" & Kin.Kprokat(0) & _
 ",Kprokat2=" & Kin.Kprokat(1) & ",Kprokat3=" & Kin.Kprokat(2) & ",Kprokat4=" & Kin.Kprokat(3) & ",KanNoEisf=" & Kin.KanNoEisf & _
 ",Kanadrom=" & Kin.Kanadrom & ",KanStEt=" & Kin.KanEt(0) & ",KanEndEt=" & Kin.KanEt(1) & ",KanStMon=" & Kin.KanMon(0) & _
 ",KanEndMon=" & Kin.KanMon(1) & ",Kprim=" & Kin.Kprim & ",KprStEt=" & Kin.KprEt(0) & ",KprEndEt=" & Kin.KprEt(1) & _
 ",KprStMon=" & Kin.KprMon(0) & ",KprEndMon=" & Kin.KprMon(1) & ",Kisol=" & Kin.Kisol & ",KisStEt=" & Kin.KisEt(0) & _
 ",KisEndEt=" & Kin.KisEt(1) & ",KisStMon=" & Kin.KisMon(0) & ",KisEndMon=" & Kin.KisMon(1) & ",Kdaneio=" & Kin.Kdaneio & _
 ",KprosDoro=" & Kin.KprosDoro & ",KergazXart=" & Kin.KergazXart & ",KergodXart=" & Kin.KergodXart & ",KergazOga=" & Kin.KergazOga & _
 ",KergodOga=" & Kin.KergodOga & ",Kfmy1=" & Kin.Kfmy(0) & ",Kfmy2=" & Kin.Kfmy(1) & ",Keee=" & Kin.Keee & _
 ",Kmee1=" & Kin.Kmee(0) & ",Kmee2=" & Kin.Kmee(1) & ",Korom=" & Kin.Korom & ",KmoMisth=" & Kin.KmoMisth & ",KlockRec=" & Kin.Klockrec & _
 ",KlockApd=" & Kin.KlockApd & ",LastUpd='" & Now & "',KdieHours=" & Kin.KdieHours & ",KapodTakt=" & Kin.KapodTakt & ",KapodEk=" & Kin.KapodEk & ",Ksyntax=" & Kin.Ksyntax & _
 ",KanaTyp=" & Kin.KanaTyp & ",KepidT=" & Kin.KepidT & ",Ksympl=" & Kin.Ksympl & ",Kpetos=" & Kin.Kpetos & ",Kpmon=" & Kin.Kpmon & _
 ",KeisfAll=" & Kin.KeisfAll & ",OthPrg=" & Kin.OthPrg & ",KposDec=" & Kin.KposDec & ",KposMon=" & Kin.KposMon & _
 ",Kcovid='" & Replace(Kin.Kcovid(0) & Kin.Kcovid(1) & Kin.Kcovid(2), "'", "''") & "'" & _
 " Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kmonth=" & Kin.Kmonth & " And Kapod=" & Kin.Kapod
' This runs with the same five-part key as the first statement, so a row missing for one is
' missing for both.
MisCon.Execute(Xtime, , ADODB.CommandTypeEnum.adCmdText)
' The third statement is built in a loop because its 60 column names follow a numbered pattern.
Xtime = "Update Kins Set "
For CJ = 1 To 30
    ' Column Ksposo1NN takes Ksposo(NN-1, 0). Numbers 1-9 get a leading zero, so CJ=5 gives
    ' "Ksposo105=" and CJ=12 gives "Ksposo112=".
    Xtime = Xtime & "Ksposo1" & IIf(CJ <= 9, "0" & CJ, CJ) & "=" & Kin.Ksposo(CJ - 1, 0) & ","
Next CJ
For CJ = 1 To 30
    ' The second column of Ksposo fills Ksposo201 to Ksposo230 with the same two-digit numbering.
    Xtime = Xtime & "Ksposo2" & IIf(CJ <= 9, "0" & CJ, CJ) & "=" & Kin.Ksposo(CJ - 1, 1) & ","
Next CJ
' Every loop pass appends a comma, so the last one is removed before the WHERE clause is added.
Xtime = Left(Xtime, Len(Xtime) - 1)
' This is the same key as the other two statements, with the same quote doubling on Ccode and
' Ecode.
Xtime = Xtime & " Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kmonth=" & Kin.Kmonth & " And Kapod=" & Kin.Kapod
MisCon.Execute(Xtime, , ADODB.CommandTypeEnum.adCmdText)
End Sub
End Module
