' Applies one fixed sequence of literal SQL statements over the shared connection MisCon to
' upgrade the fund-code tables Tam and TamIst, which are linked by the code value held in Tcode
' and Icode. Retired codes are deleted from both tables. Codes 9621 and 9622 get new descriptions
' and a mid-2019 TamIst row. Thirteen new codes, 9626 to 9638, are then added, each with its Tam
' row first and its dated TamIst rows after it. Only after the last insert is Appl.PrgVer written.
' The single handler Err_Renamed returns control to the statement after whichever one failed, so
' every statement is attempted once in the order shown.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Module ConvMis
	''' <summary>
	''' Upgrade step that drops retired fund codes, renames 9621 and 9622, adds codes 9626 to 9638
	''' with their yearly rows, and then sets Appl.PrgVer to "5.00". Every error resumes at the next
	''' statement, so the version is set whether or not each statement succeeded.
	''' </summary>
	Private Sub Conv499()
		' Because the handler always resumes, a failing statement is skipped and the next one
		' runs. No statement is retried and nothing done before the error is undone.
		On Error GoTo Err_Renamed
		
        ' Each retired code is removed from both Tam and TamIst, so no TamIst rows are left behind
        ' for a code whose Tam row is gone. A code that is already absent matches no rows, so
        ' running these deletes again raises no error.
        MisCon.Execute("Delete From Tam Where Tcode='9615'", , CommandTypeEnum.adCmdText)
        ' The deletes are paired code by code, Tam first and then TamIst. Because the handler
        ' resumes, a failed Tam delete does not stop the TamIst delete for the same code.
        MisCon.Execute("Delete From TamIst Where Icode='9615'", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From Tam Where Tcode='9616'", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From TamIst Where Icode='9616'", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From Tam Where Tcode='9617'", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From TamIst Where Icode='9617'", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From Tam Where Tcode='9618'", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From TamIst Where Icode='9618'", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From Tam Where Tcode='9619'", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From TamIst Where Icode='9619'", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From Tam Where Tcode='9620'", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From TamIst Where Icode='9620'", , CommandTypeEnum.adCmdText)
        ' The run skips from 9620 to 9623 because 9621 and 9622 are kept and updated below. Code
        ' 9625 is neither deleted nor added anywhere in this step.
        MisCon.Execute("Delete From Tam Where Tcode='9623'", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From TamIst Where Icode='9623'", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From Tam Where Tcode='9624'", , CommandTypeEnum.adCmdText)
        ' Once this delete has run, codes 9615 to 9620, 9623 and 9624 have no rows in either table
        ' unless a delete failed. In that case the handler's message is the only trace of the
        ' failure.
        MisCon.Execute("Delete From TamIst Where Icode='9624'", , CommandTypeEnum.adCmdText)
		
        ' Codes 9621 and 9622 keep their rows, and only the description changes. Descriptions are
        ' written into the SQL as literals, so a single quote in the text would break the
        ' statement.
        MisCon.Execute("Update Tam Set Tper='ΤΣΑΥ-ΕΤΑΑ ΙΑΤΡΟΙ-ΟΔΟΝΤ-ΦΑΡΜ+ΕΚ' Where Tcode='9621'", , CommandTypeEnum.adCmdText)
        ' The two new descriptions differ only in the '+ΕΚ' suffix on 9621. An Update that matches
        ' no row raises no error, so an absent code is silently left unchanged.
        MisCon.Execute("Update Tam Set Tper='ΤΣΑΥ-ΕΤΑΑ ΙΑΤΡΟΙ-ΟΔΟΝΤ-ΦΑΡΜ' Where Tcode='9622'", , CommandTypeEnum.adCmdText)
		
		
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9621',2019,6,0,0,0,0,586080,586080,197500,258100,0,0,0,0,586080,586080,197500,258100)", , CommandTypeEnum.adCmdText)
        ' This row matches the 9621 row except in Iposost2 and Aposost2, which are 248100 here
        ' against 258100. That is a gap of 10000, while Iposost1 is 197500 for both codes.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9622',2019,6,0,0,0,0,586080,586080,197500,248100,0,0,0,0,586080,586080,197500,248100)", , CommandTypeEnum.adCmdText)
		
		
        ' Each new code gets its Tam row first and its TamIst rows after it. If the Tam insert
        ' fails, the TamIst inserts for that code still run. All new codes share Ttameio '0001'
        ' and the same flag values. Only Tcode, Tper and Tpaket differ between them.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9626','ΕΤΑΜ-ΜΜΕ ΜΗ ΜΕΛΗ <3000 ΦΥΛΛΩΝ',0,0,0,'0001',1,'090',1,0,1,1)", , CommandTypeEnum.adCmdText)
		
		
        ' There is one row for each year from 2017 to 2020, each starting in month 1. Iplaf stays
        ' 586080 and Iposost1 stays fixed across the years. Only Iposost2 moves, by +14600, +14500
        ' and +14600 (195200, 209800, 224300, 238900). Codes 9627 to 9636 follow the same steps
        ' from their own 2017 value, e.g. 9627 goes 114700, 129300, 143800, 158400.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9626',2017,1,0,0,0,0,586080,586080,141700,195200,0,0,0,0,586080,586080,141700,195200)", , CommandTypeEnum.adCmdText)
        ' The four rows of a code differ only in Ietos and in the Iposost2/Aposost2 pair. For
        ' example, 209800 here is the 2017 value 195200 plus 14600.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9626',2018,1,0,0,0,0,586080,586080,141700,209800,0,0,0,0,586080,586080,141700,209800)", , CommandTypeEnum.adCmdText)
        ' 224300 = 209800 + 14500. This is the one step of the three that is 14500 rather than
        ' 14600.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9626',2019,1,0,0,0,0,586080,586080,141700,224300,0,0,0,0,586080,586080,141700,224300)", , CommandTypeEnum.adCmdText)
        ' 238900 = 224300 + 14600, which ends 43700 above the 2017 value. Every four-row code in
        ' this step shows the same total rise of 43700.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9626',2020,1,0,0,0,0,586080,586080,141700,238900,0,0,0,0,586080,586080,141700,238900)", , CommandTypeEnum.adCmdText)
		
		
        ' Code 9627 repeats 9626's Tam values except for its Tper text and Tpaket '091'. The Tper
        ' texts of 9626/9627 and 9628/9629 alternate between a version with 'ΜΗ' and one without
        ' it, and 9630/9631 do the same in the reverse order.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9627','ΕΤΑΜ-ΜΜΕ ΜΕΛΗ <3000 ΦΥΛΛΩΝ',0,0,0,'0001',1,'091',1,0,1,1)", , CommandTypeEnum.adCmdText)
		
		
        ' An Iposost1 of 81200 is 60500 below the 141700 used by 9626. Code 9629 uses 81200 as
        ' well.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9627',2017,1,0,0,0,0,586080,586080,81200,114700,0,0,0,0,586080,586080,81200,114700)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9627',2018,1,0,0,0,0,586080,586080,81200,129300,0,0,0,0,586080,586080,81200,129300)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9627',2019,1,0,0,0,0,586080,586080,81200,143800,0,0,0,0,586080,586080,81200,143800)", , CommandTypeEnum.adCmdText)
        ' 158400 closes the same +14600, +14500, +14600 progression, this time starting from
        ' 114700.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9627',2020,1,0,0,0,0,586080,586080,81200,158400,0,0,0,0,586080,586080,81200,158400)", , CommandTypeEnum.adCmdText)
		
		
        ' Code 9628 differs from 9626 only in Tper and Tpaket '092'. Its TamIst rows keep Iposost1
        ' at 141700 but start Iposost2 at 175200, which is 20000 below 9626's 195200.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9628','ΕΤΑΜ-ΜΜΕ ΜΗ ΜΕΛΗ >3000 ΦΥΛΛΩΝ',0,0,0,'0001',1,'092',1,0,1,1)", , CommandTypeEnum.adCmdText)
		
		
        ' The sequence 175200, 189800, 204300, 218900 is reused unchanged by 9634, 9635 and 9636,
        ' which differ from this code only in Iposost1.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9628',2017,1,0,0,0,0,586080,586080,141700,175200,0,0,0,0,586080,586080,141700,175200)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9628',2018,1,0,0,0,0,586080,586080,141700,189800,0,0,0,0,586080,586080,141700,189800)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9628',2019,1,0,0,0,0,586080,586080,141700,204300,0,0,0,0,586080,586080,141700,204300)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9628',2020,1,0,0,0,0,586080,586080,141700,218900,0,0,0,0,586080,586080,141700,218900)", , CommandTypeEnum.adCmdText)
		
		
        ' Code 9629 relates to 9628 as 9627 relates to 9626: its Tpaket is one higher ('093') and
        ' its Iposost1 is 81200 instead of 141700.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9629','ΕΤΑΜ-ΜΜΕ ΜΕΛΗ >3000 ΦΥΛΛΩΝ',0,0,0,'0001',1,'093',1,0,1,1)", , CommandTypeEnum.adCmdText)
		
		
        ' Iposost2 starts at 94700, which is 20000 below 9627's 114700. This mirrors the 20000 gap
        ' between 9628 and 9626.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9629',2017,1,0,0,0,0,586080,586080,81200,94700,0,0,0,0,586080,586080,81200,94700)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9629',2018,1,0,0,0,0,586080,586080,81200,109300,0,0,0,0,586080,586080,81200,109300)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9629',2019,1,0,0,0,0,586080,586080,81200,123800,0,0,0,0,586080,586080,81200,123800)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9629',2020,1,0,0,0,0,586080,586080,81200,138400,0,0,0,0,586080,586080,81200,138400)", , CommandTypeEnum.adCmdText)
		
		
        ' Codes 9630 and 9631 both use an Iposost1 of 141700. Their Iposost2 values differ by 5000
        ' in every year.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9630','ΕΤΑΜ-ΜΜΕ ΜΕΛΗ ΕΠΑΡΧΙΩΝ',0,0,0,'0001',1,'094',1,0,1,1)", , CommandTypeEnum.adCmdText)
		
		
        ' 180200 is 5000 above 9628's 175200 and then rises by 14600, 14500 and 14600 to 223900.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9630',2017,1,0,0,0,0,586080,586080,141700,180200,0,0,0,0,586080,586080,141700,180200)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9630',2018,1,0,0,0,0,586080,586080,141700,194800,0,0,0,0,586080,586080,141700,194800)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9630',2019,1,0,0,0,0,586080,586080,141700,209300,0,0,0,0,586080,586080,141700,209300)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9630',2020,1,0,0,0,0,586080,586080,141700,223900,0,0,0,0,586080,586080,141700,223900)", , CommandTypeEnum.adCmdText)
		
		
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9631','ΕΤΑΜ-ΜΜΕ ΜΗ ΜΕΛΗ ΕΠΑΡΧΙΩΝ',0,0,0,'0001',1,'095',1,0,1,1)", , CommandTypeEnum.adCmdText)
		
		
        ' The run from 185200 to 228900 stays exactly 5000 above 9630's row for each year.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9631',2017,1,0,0,0,0,586080,586080,141700,185200,0,0,0,0,586080,586080,141700,185200)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9631',2018,1,0,0,0,0,586080,586080,141700,199800,0,0,0,0,586080,586080,141700,199800)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9631',2019,1,0,0,0,0,586080,586080,141700,214300,0,0,0,0,586080,586080,141700,214300)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9631',2020,1,0,0,0,0,586080,586080,141700,228900,0,0,0,0,586080,586080,141700,228900)", , CommandTypeEnum.adCmdText)
		
		
        ' Codes 9632 and 9633 share every Iposost2 value year by year and differ only in Iposost1,
        ' which is 160000 here against 200000.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9632','ΕΤΑΜ-ΜΜΕ ΕΝΤΥΠ-ΠΕΡΙΟΔ ΠΑΛΑΙΟΙ',0,0,0,'0001',1,'096',1,0,1,1)", , CommandTypeEnum.adCmdText)
		
		
        ' 206900 is the highest 2017 Iposost2 among the new codes, and 250600 is the highest 2020
        ' value. Both are shared with 9633.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9632',2017,1,0,0,0,0,586080,586080,160000,206900,0,0,0,0,586080,586080,160000,206900)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9632',2018,1,0,0,0,0,586080,586080,160000,221500,0,0,0,0,586080,586080,160000,221500)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9632',2019,1,0,0,0,0,586080,586080,160000,236000,0,0,0,0,586080,586080,160000,236000)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9632',2020,1,0,0,0,0,586080,586080,160000,250600,0,0,0,0,586080,586080,160000,250600)", , CommandTypeEnum.adCmdText)
		
		
        ' Tpaket here is '074' instead of continuing the '090' to '097' run. Codes 9636, 9637 and
        ' 9638 use '075' to '077'.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9633','ΕΤΑΜ-ΜΜΕ ΕΝΤΥΠ-ΠΕΡΙΟΔ ΝΕΟΙ',0,0,0,'0001',1,'074',1,0,1,1)", , CommandTypeEnum.adCmdText)
        ' 200000 is the largest Iposost1 given to any new code, yet it stays below this code's
        ' Iposost2 in every year, starting from the 2017 value of 206900.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9633',2017,1,0,0,0,0,586080,586080,200000,206900,0,0,0,0,586080,586080,200000,206900)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9633',2018,1,0,0,0,0,586080,586080,200000,221500,0,0,0,0,586080,586080,200000,221500)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9633',2019,1,0,0,0,0,586080,586080,200000,236000,0,0,0,0,586080,586080,200000,236000)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9633',2020,1,0,0,0,0,586080,586080,200000,250600,0,0,0,0,586080,586080,200000,250600)", , CommandTypeEnum.adCmdText)
		
		
        ' Code 9634 goes back to the '09x' Tpaket range with '097', after 9633's '074'.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9634','ΕΤΑΜ-ΜΜΕ ΤΕΧΝΙΚΟΙ ΤΥΠΟΥ',0,0,0,'0001',1,'097',1,0,1,1)", , CommandTypeEnum.adCmdText)
		
		
        ' For this code Iposost1 (177700) is larger than the 2017 Iposost2 (175200), and Iposost2
        ' passes it from 2018 on. Code 9636 has the same pattern (181700 against 175200), so the
        ' two rate columns have no fixed order.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9634',2017,1,0,0,0,0,586080,586080,177700,175200,0,0,0,0,586080,586080,177700,175200)", , CommandTypeEnum.adCmdText)
        ' In 2018 Iposost2 (189800) is 12100 above the fixed Iposost1 (177700), whereas in 2017 it
        ' was 2500 below.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9634',2018,1,0,0,0,0,586080,586080,177700,189800,0,0,0,0,586080,586080,177700,189800)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9634',2019,1,0,0,0,0,586080,586080,177700,204300,0,0,0,0,586080,586080,177700,204300)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9634',2020,1,0,0,0,0,586080,586080,177700,218900,0,0,0,0,586080,586080,177700,218900)", , CommandTypeEnum.adCmdText)
		
		
        ' With Tpaket '098' and Iposost1 141700, the TamIst rows of code 9635 match those of 9628
        ' in every value except Icode.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9635','ΕΤΑΜ-ΜΜΕ ΠΡΑΚΤ-ΔΙΑΝΟΜΗ ΠΑΛΑΙΟΙ',0,0,0,'0001',1,'098',1,0,1,1)", , CommandTypeEnum.adCmdText)
		
		
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9635',2017,1,0,0,0,0,586080,586080,141700,175200,0,0,0,0,586080,586080,141700,175200)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9635',2018,1,0,0,0,0,586080,586080,141700,189800,0,0,0,0,586080,586080,141700,189800)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9635',2019,1,0,0,0,0,586080,586080,141700,204300,0,0,0,0,586080,586080,141700,204300)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9635',2020,1,0,0,0,0,586080,586080,141700,218900,0,0,0,0,586080,586080,141700,218900)", , CommandTypeEnum.adCmdText)
		
		
        ' '075' follows the '074' given to 9633, and the series continues with '076' and '077' for
        ' 9637 and 9638.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9636','ΕΤΑΜ-ΜΜΕ ΠΡΑΚΤ-ΔΙΑΝΟΜΗ ΝΕΟΙ',0,0,0,'0001',1,'075',1,0,1,1)", , CommandTypeEnum.adCmdText)
		
		
        ' In 2017 Iposost1 (181700) exceeds Iposost2 by 6500. From 2018 on, Iposost2 is the higher
        ' one, starting 8100 above it (189800 against 181700).
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9636',2017,1,0,0,0,0,586080,586080,181700,175200,0,0,0,0,586080,586080,181700,175200)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9636',2018,1,0,0,0,0,586080,586080,181700,189800,0,0,0,0,586080,586080,181700,189800)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9636',2019,1,0,0,0,0,586080,586080,181700,204300,0,0,0,0,586080,586080,181700,204300)", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9636',2020,1,0,0,0,0,586080,586080,181700,218900,0,0,0,0,586080,586080,181700,218900)", , CommandTypeEnum.adCmdText)
		
		
        ' Code 9637 keeps the same Ttameio and flag values as the other new codes. This step adds
        ' no 2018 to 2020 TamIst rows for 9637 or 9638.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9637','ΕΤΑΜ-ΜΜΕ ΠΡΟΝΟΙΑ ΠΑΛΑΙΩΝ',0,0,0,'0001',1,'076',1,0,1,1)", , CommandTypeEnum.adCmdText)
		
		
        ' Codes 9637 and 9638 get only a 2017 row. For 9637 both rate columns hold the same value,
        ' 20000.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9637',2017,1,0,0,0,0,586080,586080,20000,20000,0,0,0,0,586080,586080,20000,20000)", , CommandTypeEnum.adCmdText)
		
		
        ' Tpaket '077' is the last value in the '074' to '077' range used by this step.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9638','ΕΤΑΜ-ΜΜΕ ΠΡΟΝΟΙΑ ΝΕΩΝ',0,0,0,'0001',1,'077',1,0,1,1)", , CommandTypeEnum.adCmdText)
		
		
        ' The second rate columns are 0 here, unlike every other row added in this step.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9638',2017,1,0,0,0,0,586080,586080,40000,0,0,0,0,0,586080,586080,40000,0)", , CommandTypeEnum.adCmdText)

        ' Update Versio
        Appl.PrgVer = "5.00"
		
		' Leaves before the handler so the normal path never runs into it.
		Exit Sub
		
' Any failing statement above lands here. Err still holds that failure's number and description
' when the handler reads them.
Err_Renamed: 
		' Only this error number is passed over without a message.
		If Err.Number = - 2147217900 Then
			' Resume Next returns to the statement after the one that raised the error. The
			' remaining deletes and inserts, and the version assignment, therefore still run.
			Resume Next
		Else
            ' Any other error is shown with its number and description, and then the step carries
            ' on with the next statement. One run can therefore show several messages.
            MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
			' If the failure came from the version assignment itself, Resume Next lands on Exit
			' Sub. The step then ends without PrgVer being set, and nothing is retried.
			Resume Next
		End If
	End Sub
	
End Module
