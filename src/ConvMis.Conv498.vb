' Applies a fixed one-off data change to the database open on MisCon. First it repoints two
' existing Tam codes to new Tper and Tpaket values. Next it inserts fourteen new Tam codes, each
' paired with one TamIst row for year 2017, month 1. Last, it selects Tam codes by Tpaket and
' passes them to Fixone with a value pair for each year from 2017 to 2020. One shared error
' handler lets every statement run even after a failure, and the routine ends by setting
' Appl.PrgVer to "4.99".
Partial Module ConvMis

    ''' <summary>
    ''' Takes no arguments and returns nothing; it needs MisCon to be open before it is called,
    ''' because every statement, including each RsTemp.Open, uses that connection directly.
    ''' </summary>
    Private Sub Conv498()
        ' One recordset object is reused for every Tpaket query below, so each block must Close it
        ' before the next Open on the same object.
        Dim RsTemp As New ADODB.Recordset
        ' Declared with upper bound 1, so it has exactly two elements, Tmodi(0) and Tmodi(1);
        ' every Fixone call below sets both elements just before the call.
        Dim Tmodi(1) As Integer

        ' Sends any runtime error to Erro1, which always resumes at the statement after the
        ' failing one, so a failed insert or query never stops the remaining steps.
        On Error GoTo Erro1

        ' These two updates change existing rows by Tcode and insert nothing; if no row has Tcode
        ' '9603' or '9609', the update affects zero rows without raising an error.
        MisCon.Execute("Update Tam Set Tper='ΑΣΦΑΛ.ΔΠΥ ΣΥΝΤ.ΑΣΘΕΝ.ΕΠΙΚ.',Tpaket='080' Where Tcode='9603'", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Tam Set Tper='ΑΣΦΑΛ.ΔΠΥ ΣΥΝΤ.ΑΣΘΕΝ.',Tpaket='083' Where Tcode='9609'", , ADODB.CommandTypeEnum.adCmdText)
        ' From here on, each new code is written as a pair: a Tam row with Tcode, then a TamIst
        ' row whose Icode is the same code. Every Tam insert uses the same values for TtamEpag,
        ' Tbarea, TtamEpik, Ttameio, TallKin, Ttekm, Tcalc, Tplaf and Tasf, and differs only in
        ' Tcode, Tper and Tpaket.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9604','ΑΣΦΑΛ.ΔΠΥ ΣΥΝΤ.ΑΣΘ.ΕΠΙΚ.ΠΡΟΝ.',0,0,0,'0001',1,'081',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9604',2017,1,0,0,0,0,586080,586080,167200,213800,0,0,0,0,586080,586080,167200,213800)", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9605','ΑΣΦΑΛ.ΔΠΥ ΣΥΝΤ.ΑΣΘΕΝ.ΠΡΟΝΟΙΑ',0,0,0,'0001',1,'082',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9605',2017,1,0,0,0,0,586080,586080,132200,178800,0,0,0,0,586080,586080,132200,178800)", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9614','ΔΙΕΥΘΥΝΤΕΣ(ΣΧΕΣΗ ΕΞ/ΜΕΝΗΣ ΕΡΓ)',0,0,0,'0001',1,'070',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9614',2017,1,0,0,0,0,586080,586080,160000,250600,0,0,0,0,586080,586080,160000,250600)", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9615','ΤΣΑΥ ΙΑΤΡΟΙ-ΟΔΟΝΤ.ΝΕΟΙ <5ΕΤΙΑΣ',0,0,0,'0001',1,'055',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9615',2017,1,0,0,0,0,586080,586080,139975,254725,0,0,0,0,586080,586080,139975,254725)", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9616','ΤΣΑΥ ΙΑΤΡΟΙ-ΟΔΟΝΤ.ΝΕΟΙ >5ΕΤΙΑΣ',0,0,0,'0001',1,'054',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9616',2017,1,0,0,0,0,586080,586080,160000,254725,0,0,0,0,586080,586080,160000,254725)", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9617','ΤΣΑΥ ΙΑΤΡΟΙ-ΟΔΟΝΤ.ΠΑΛΑΙΟΙ',0,0,0,'0001',1,'053',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9617',2017,1,0,0,0,0,586080,586080,157000,248725,0,0,0,0,586080,586080,157000,248725)", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9618','ΤΣΑΥ ΦΑΡΜΑΚΟΠΟΙΟΙ ΝΕΟΙ <5ΕΤΙΑΣ',0,0,0,'0001',1,'058',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9618',2017,1,0,0,0,0,586080,586080,104975,219725,0,0,0,0,586080,586080,104975,219725)", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9619','ΤΣΑΥ ΦΑΡΜΑΚΟΠΟΙΟΙ ΝΕΟΙ >5ΕΤΙΑΣ',0,0,0,'0001',1,'057',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9619',2017,1,0,0,0,0,586080,586080,125000,219725,0,0,0,0,586080,586080,125000,219725)", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9620','ΤΣΑΥ ΦΑΡΜΑΚΟΠΟΙΟΙ ΠΑΛΑΙΟΙ',0,0,0,'0001',1,'056',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9620',2017,1,0,0,0,0,586080,586080,157000,248725,0,0,0,0,586080,586080,157000,248725)", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9621','ΤΣΑΥ-ΕΤΑΑ ΙΑΤΡΟΙ-ΟΔΟΝΤ-ΦΑΡΜ+ΕΚ',0,0,0,'0001',1,'078',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9621',2017,1,0,0,0,0,586080,586080,200000,260600,0,0,0,0,586080,586080,200000,260600)", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9622','ΤΣΑΥ-ΕΤΑΑ ΙΑΤΡΟΙ-ΟΔΟΝΤ-ΦΑΡΜ',0,0,0,'0001',1,'048',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9622',2017,1,0,0,0,0,586080,586080,200000,250600,0,0,0,0,586080,586080,200000,250600)", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9623','ΤΣΑΥ-ΕΤΑΑ ΦΑΡΜΑΚ.ΠΑΛΑΙΟΙ/ΝΕΟΙ',0,0,0,'0001',1,'049',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9623',2017,1,0,0,0,0,586080,586080,165000,215600,0,0,0,0,586080,586080,165000,215600)", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9624','ΤΣΑΥ-ΕΤΑΑ ΦΑΡΜ.ΠΑΛΑΙΟΙ/ΝΕΟΙ+ΕΚ',0,0,0,'0001',1,'079',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9624',2017,1,0,0,0,0,586080,586080,165000,225600,0,0,0,0,586080,586080,165000,225600)", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9625','ΤΣΑΥ-ΕΤΑΑ ΣΤΕΓΗ ΥΓΕΙΟΝΟΜΙΚΩΝ',0,0,0,'0001',1,'047',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        ' Unlike the other thirteen TamIst inserts, '9625' sets Iconst1 and Aconst1 to 200 and
        ' leaves all four posost columns at 0, while keeping the same plaf values.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9625',2017,1,0,0,200,0,586080,586080,0,0,0,0,200,0,586080,586080,0,0)", , ADODB.CommandTypeEnum.adCmdText)

        'ΕΛΤΑ
        RsTemp.Open("Select Tcode From Tam Where Tpaket='015'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' The recordset is opened with a keyset cursor, so RecordCount reports the real number of
        ' matching rows, and the calls run only when at least one Tam row has Tpaket '015'. None
        ' of the Tpaket values given to the codes inserted above appears in any of the queries
        ' below, so this section does not reach those new codes.
        If RsTemp.RecordCount > 0 Then
            ' This block calls Fixone four times with the same recordset and does not call
            ' MoveNext itself, unlike the two multi-value Tpaket blocks further down. For 2017 the
            ' pair is 82900 and 177000; by 2020 it is 66700 and 133300.
            Tmodi(0) = 82900 : Tmodi(1) = 177000 : Call Fixone(RsTemp, Tmodi, 2017)
            Tmodi(0) = 77500 : Tmodi(1) = 162500 : Call Fixone(RsTemp, Tmodi, 2018)
            Tmodi(0) = 72200 : Tmodi(1) = 147900 : Call Fixone(RsTemp, Tmodi, 2019)
            Tmodi(0) = 66700 : Tmodi(1) = 133300 : Call Fixone(RsTemp, Tmodi, 2020)
        End If
        RsTemp.Close()

        RsTemp.Open("Select Tcode From Tam Where Tpaket='016'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTemp.RecordCount > 0 Then
            ' This block uses the same Tmodi(0) values as '015' for each year, but a different
            ' Tmodi(1) series: 173300, 159900, 146700, then 133300.
            Tmodi(0) = 82900 : Tmodi(1) = 173300 : Call Fixone(RsTemp, Tmodi, 2017)
            Tmodi(0) = 77500 : Tmodi(1) = 159900 : Call Fixone(RsTemp, Tmodi, 2018)
            Tmodi(0) = 72200 : Tmodi(1) = 146700 : Call Fixone(RsTemp, Tmodi, 2019)
            Tmodi(0) = 66700 : Tmodi(1) = 133300 : Call Fixone(RsTemp, Tmodi, 2020)
        End If
        RsTemp.Close()

        RsTemp.Open("Select Tcode From Tam Where Tpaket='022'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTemp.RecordCount > 0 Then
            ' In this block Tmodi(0) stays at 66700 for all four years, and only Tmodi(1) changes
            ' from year to year.
            Tmodi(0) = 66700 : Tmodi(1) = 173300 : Call Fixone(RsTemp, Tmodi, 2017)
            Tmodi(0) = 66700 : Tmodi(1) = 159900 : Call Fixone(RsTemp, Tmodi, 2018)
            Tmodi(0) = 66700 : Tmodi(1) = 146700 : Call Fixone(RsTemp, Tmodi, 2019)
            Tmodi(0) = 66700 : Tmodi(1) = 133300 : Call Fixone(RsTemp, Tmodi, 2020)
        End If
        RsTemp.Close()

        RsTemp.Open("Select Tcode From Tam Where Tpaket='017'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTemp.RecordCount > 0 Then
            ' This block repeats the exact year-by-year pairs used for '015'.
            Tmodi(0) = 82900 : Tmodi(1) = 177000 : Call Fixone(RsTemp, Tmodi, 2017)
            Tmodi(0) = 77500 : Tmodi(1) = 162500 : Call Fixone(RsTemp, Tmodi, 2018)
            Tmodi(0) = 72200 : Tmodi(1) = 147900 : Call Fixone(RsTemp, Tmodi, 2019)
            Tmodi(0) = 66700 : Tmodi(1) = 133300 : Call Fixone(RsTemp, Tmodi, 2020)
        End If
        RsTemp.Close()

        RsTemp.Open("Select Tcode From Tam Where Tpaket='018'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTemp.RecordCount > 0 Then
            ' Like '022', this block keeps Tmodi(0) fixed at 66700, with Tmodi(1) falling from
            ' 158300 in 2017 to 133300 in 2020.
            Tmodi(0) = 66700 : Tmodi(1) = 158300 : Call Fixone(RsTemp, Tmodi, 2017)
            Tmodi(0) = 66700 : Tmodi(1) = 150000 : Call Fixone(RsTemp, Tmodi, 2018)
            Tmodi(0) = 66700 : Tmodi(1) = 141600 : Call Fixone(RsTemp, Tmodi, 2019)
            Tmodi(0) = 66700 : Tmodi(1) = 133300 : Call Fixone(RsTemp, Tmodi, 2020)
        End If
        RsTemp.Close()

        RsTemp.Open("Select Tcode From Tam Where Tpaket='020'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTemp.RecordCount > 0 Then
            Tmodi(0) = 82900 : Tmodi(1) = 182700 : Call Fixone(RsTemp, Tmodi, 2017)
            Tmodi(0) = 77500 : Tmodi(1) = 166600 : Call Fixone(RsTemp, Tmodi, 2018)
            Tmodi(0) = 72200 : Tmodi(1) = 149800 : Call Fixone(RsTemp, Tmodi, 2019)
            Tmodi(0) = 66700 : Tmodi(1) = 133300 : Call Fixone(RsTemp, Tmodi, 2020)
        End If
        RsTemp.Close()

        RsTemp.Open("Select Tcode From Tam Where Tpaket='021'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTemp.RecordCount > 0 Then
            Tmodi(0) = 82900 : Tmodi(1) = 180800 : Call Fixone(RsTemp, Tmodi, 2017)
            Tmodi(0) = 77500 : Tmodi(1) = 165000 : Call Fixone(RsTemp, Tmodi, 2018)
            Tmodi(0) = 72200 : Tmodi(1) = 149000 : Call Fixone(RsTemp, Tmodi, 2019)
            Tmodi(0) = 66700 : Tmodi(1) = 133300 : Call Fixone(RsTemp, Tmodi, 2020)
        End If
        RsTemp.Close()

        RsTemp.Open("Select Tcode From Tam Where Tpaket='013'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTemp.RecordCount > 0 Then
            ' Blocks '013' and '1013' pass identical pairs for each year. In every block of this
            ' section, the 2020 pair is 66700 and 133300.
            Tmodi(0) = 76700 : Tmodi(1) = 145800 : Call Fixone(RsTemp, Tmodi, 2017)
            Tmodi(0) = 73400 : Tmodi(1) = 141700 : Call Fixone(RsTemp, Tmodi, 2018)
            Tmodi(0) = 70000 : Tmodi(1) = 137500 : Call Fixone(RsTemp, Tmodi, 2019)
            Tmodi(0) = 66700 : Tmodi(1) = 133300 : Call Fixone(RsTemp, Tmodi, 2020)
        End If
        RsTemp.Close()

        RsTemp.Open("Select Tcode From Tam Where Tpaket='1013'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTemp.RecordCount > 0 Then
            Tmodi(0) = 76700 : Tmodi(1) = 145800 : Call Fixone(RsTemp, Tmodi, 2017)
            Tmodi(0) = 73400 : Tmodi(1) = 141700 : Call Fixone(RsTemp, Tmodi, 2018)
            Tmodi(0) = 70000 : Tmodi(1) = 137500 : Call Fixone(RsTemp, Tmodi, 2019)
            Tmodi(0) = 66700 : Tmodi(1) = 133300 : Call Fixone(RsTemp, Tmodi, 2020)
        End If
        RsTemp.Close()

        ' This query matches many Tpaket values at once, so this block walks the whole result
        ' itself. The RecordCount check is needed because Do...Loop Until tests EOF only after the
        ' body runs; without it, an empty result would reach Fixone and MoveNext with no current
        ' row.
        RsTemp.Open("Select Tcode From Tam Where Tpaket In ('446','447','448','449','407','416','1401','1404','1407','1408','1413','1416','1417','1422','1423','4408')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTemp.RecordCount > 0 Then
            Do
                ' Each row gets the same four calls, one per year, before MoveNext. With three
                ' matching rows, for example, Fixone is called twelve times.
                Tmodi(0) = 99000 : Tmodi(1) = 153600 : Call Fixone(RsTemp, Tmodi, 2017)
                Tmodi(0) = 88300 : Tmodi(1) = 146900 : Call Fixone(RsTemp, Tmodi, 2018)
                Tmodi(0) = 77500 : Tmodi(1) = 140100 : Call Fixone(RsTemp, Tmodi, 2019)
                Tmodi(0) = 66700 : Tmodi(1) = 133300 : Call Fixone(RsTemp, Tmodi, 2020)
                RsTemp.MoveNext()
            Loop Until RsTemp.EOF
        End If
        RsTemp.Close()

        ' This block has the same loop shape as the one above, with a different Tpaket list and a
        ' series of pairs that falls from 83200 and 143800 in 2017 to 66700 and 133300 in 2020.
        RsTemp.Open("Select Tcode From Tam Where Tpaket In ('480','461','462','463','474','1474','1475')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTemp.RecordCount > 0 Then
            Do
                Tmodi(0) = 83200 : Tmodi(1) = 143800 : Call Fixone(RsTemp, Tmodi, 2017)
                Tmodi(0) = 77700 : Tmodi(1) = 140300 : Call Fixone(RsTemp, Tmodi, 2018)
                Tmodi(0) = 72200 : Tmodi(1) = 136800 : Call Fixone(RsTemp, Tmodi, 2019)
                Tmodi(0) = 66700 : Tmodi(1) = 133300 : Call Fixone(RsTemp, Tmodi, 2020)
                RsTemp.MoveNext()
            Loop Until RsTemp.EOF
        End If
        RsTemp.Close()

        ' Because the handler resumes after every error, this assignment is reached even if some
        ' earlier statements failed.
        Appl.PrgVer = "4.99"

        ' Releases the recordset object now that its last use, the Close above, has run.
        RsTemp = Nothing

        ' Exits before the handler label; without this, normal completion would fall through into
        ' Erro1 and execute Resume Next with no active error.
        Exit Sub
Erro1:


        ' This one error number is ignored without any message; execution simply continues with
        ' the next statement.
        If Err.Number = -2147217900 Then Resume Next

        ' Any other error is shown as its number and description in a critical message box.
        ' Execution still continues afterwards, so the routine runs to the end after reporting.
        MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next

    End Sub

End Module
