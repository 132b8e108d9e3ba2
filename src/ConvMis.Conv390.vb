' Upgrades the program's database by adding a fixed set of funds, after first taking a backup. For
' Access the backup is a file copy of MisAna.Mdb to MisAna.Ika; otherwise BackAna.BackupSql makes
' it. Each fund is then inserted over the shared MisCon connection as a Tam row plus its TamIst
' row(s), under consecutive codes from 9500. The Company.Ckad column is then redefined as 8
' characters and Appl.PrgVer is set to "3.91". All steps share one error handler, which uses the
' code counter q and the alterCol flag to decide whether to retry a statement with the next code,
' skip it, or stop. The backup must come first because the user can abort there, before anything
' is written.
Partial Module ConvMis
    ''' <summary>
    ''' Ends in one of three ways: a full pass that sets Appl.PrgVer; an early jump to convok when
    ''' the user declines to go on after a failed server backup; or, after error 75 and a No answer,
    ''' reconnecting and leaving, with PrgVer untouched in the last two cases.
    ''' </summary>
    Private Sub Conv390()
        ' Every runtime error until convok lands in converror1, and its Resume and Resume Next
        ' return into this same sequence, so the statements after a failure still run.
        On Error GoTo converror1

        ' AccSql False selects the Access file database, where the backup is a plain file copy;
        ' the other backend delegates the backup to BackAna.BackupSql.
        If Appl.AccSql = False Then
            ' The connection is closed before the file is touched so the copy is not taken while
            ' MisCon holds MisAna.Mdb open; Connect() below must reopen it because every later
            ' statement goes through MisCon.
            Disconnect()
            ' Dir$ returns an empty string when the file is absent, so Kill only runs on an
            ' existing MisAna.Ika and each run replaces the previous copy with a fresh one.
            If Dir$(My.Application.Info.DirectoryPath & "\MisAna.Ika") <> "" Then Kill(My.Application.Info.DirectoryPath & "\MisAna.Ika")
            ' A failure of Kill or FileCopy goes to converror1; if it arrives as error 75 the user
            ' is asked whether to continue without this copy.
            FileCopy(My.Application.Info.DirectoryPath & "\MisAna.Mdb", My.Application.Info.DirectoryPath & "\MisAna.Ika")
            Connect()
        Else
            ' On a False result the user is asked whether they already have a backup; No jumps
            ' straight to convok, so no fund is inserted, Ckad is not altered and PrgVer keeps its
            ' old value, while Yes carries on without a fresh backup.
            If Not BackAna.BackupSql() Then
                If MsgBox("Το backup της βάσης απέτυχε. Εχετε backup για να συνεχίσετε;", vbCritical + vbYesNo, "ΠΡΟΣΟΧΗ") = vbNo Then GoTo convok
            End If
        End If

        ' Code shared with the error handler: it is concatenated into every SQL string as quoted
        ' text, and each TamIst insert reads the same q as the Tam insert before it, so q must
        ' only advance between funds.
        Dim q As Short
        ' Stays False through the whole insert phase; the handler reads it to tell an insert
        ' failure from a failure of the column change.
        Dim alterCol As Boolean

        ' With no retries the 31 funds below take codes 9500 through 9530, one q += 1 between each
        ' pair.
        q = 9500

        ' If this Tam insert fails with the handled error, the handler raises q and re-runs it
        ' before the TamIst line executes, so both rows of the fund still share the new code.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΞΕΝΟΔ/ΛΗΛΩΝ(ΠΑΛ)',0,0,1,'0001',1,'023',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        ' In every TamIst row the A-prefixed columns repeat the I-prefixed values one for one;
        ' here Iplaf1/Iplaf2 554355 and Iposost1/Iposost2 2000 appear again as Aplaf1/Aplaf2 and
        ' Aposost1/Aposost2, so a change to one half needs the same change to the other.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,2000,2000,0,0,0,0,554355,554355,2000,2000)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        ' Tpaket '024' is reused by most of the (ΝΕΟΙ) funds below, so Tpaket is not unique per
        ' fund; only the ΑΝΑΒΑΤΩΝ and ΠΡΟΠΟΝΗΤ (ΝΕΟΙ) funds use '033' and '035' instead.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΞΕΝΟΔ/ΛΗΛΩΝ(ΝΕΟΙ)',0,0,1,'0001',1,'024',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        ' Most (ΝΕΟΙ) rows share this shape: Iplaf 554355, Iposost1 4000, Iposost2 0; the two
        ' ΕΘΝ.ΘΕΑΤ (ΝΕΟΙ) rows keep the Iposost values but use Iplaf 8804.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,4000,0,0,0,0,0,554355,554355,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        ' Unlike every other fund here this one has TallKin 0, and its TamIst row carries a value
        ' only in Iconst1/Aconst1 (29), with both Iposost columns 0.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΕΦΑΠΑΞ ΕΙΣΦΟΡΑ ΞΕΝΟΔ/ΛΗΛΩΝ',0,0,1,'0001',0,'025',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,29,0,554355,554355,0,0,0,0,29,0,554355,554355,0,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΕΜΠΟΡ/ΛΗΛΩΝ(ΠΑΛ)',0,0,1,'0001',1,'026',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,400,400,0,0,0,0,554355,554355,400,400)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΕΜΠΟΡ/ΛΗΛΩΝ(ΝΕΟΙ)',0,0,1,'0001',1,'024',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,4000,0,0,0,0,0,554355,554355,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΕΡΓ/ΛΩΝ ΜΕΤΑΛΛΟΥ(ΠΑΛ)',0,0,1,'0001',1,'027',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,1000,0,0,0,0,0,554355,554355,1000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΕΡΓ/ΛΩΝ ΜΕΤΑΛΛΟΥ(ΝΕΟΙ)',0,0,1,'0001',1,'024',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,4000,0,0,0,0,0,554355,554355,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΛΙΜΕΝΕΡΓΑΤΩΝΥ(ΠΑΛ)',0,0,1,'0001',1,'028',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,3000,4000,0,0,0,0,554355,554355,3000,4000)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΛΙΜΝΕΡΓΑΤΩΝ(ΝΕΟΙ)',0,0,1,'0001',1,'024',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,4000,0,0,0,0,0,554355,554355,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΜΟΝΙΜΩΝ ΟΛΠ(ΠΑΛ)',0,0,1,'0001',1,'029',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        ' Both ΟΛΠ (ΠΑΛ) funds, ΜΟΝΙΜΩΝ and ΣΥΜΒΑΣ., use Iposost1 6000 and Iposost2 3000; the
        ' (ΠΑΛ) rows differ from one another mostly in this Iposost pair.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,6000,3000,0,0,0,0,554355,554355,6000,3000)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΜΟΝΙΜΩΝ ΟΛΠ(ΝΕΟΙ)',0,0,1,'0001',1,'024',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,4000,0,0,0,0,0,554355,554355,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΣΥΜΒΑΣ. ΟΛΠ(ΠΑΛ)',0,0,1,'0001',1,'041',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,6000,3000,0,0,0,0,554355,554355,6000,3000)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΣΥΜΒΑΣ. ΟΛΠ(ΝΕΟΙ)',0,0,1,'0001',1,'024',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,4000,0,0,0,0,0,554355,554355,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΙΠΠΟΔΡΟΜΙΩΝ(ΠΑΛ)',0,0,1,'0001',1,'031',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,1000,1000,0,0,0,0,554355,554355,1000,1000)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΙΠΠΟΔΡΟΜΙΩΝ(ΝΕΟΙ)',0,0,1,'0001',1,'024',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,4000,0,0,0,0,0,554355,554355,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΑΝΑΒΑΤΩΝ ΙΠΠΟΔ.(ΠΑΛ)',0,0,1,'0001',1,'032',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,2250,0,0,0,0,0,554355,554355,2250,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΑΝΑΒΑΤΩΝ ΙΠΠΟΔ.(ΝΕΟΙ)',0,0,1,'0001',1,'033',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,4000,0,0,0,0,0,554355,554355,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΠΡΟΠΟΝΗΤ.ΙΠΠΟΔ.(ΠΑΛ)',0,0,1,'0001',1,'034',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,2250,0,0,0,0,0,554355,554355,2250,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΠΡΟΠΟΝΗΤ.ΙΠΠΟΔ.(ΝΕΟΙ)',0,0,1,'0001',1,'035',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,4000,0,0,0,0,0,554355,554355,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΤΣΙΜΕΝΤΟΥ(ΠΑΛ)',0,0,1,'0001',1,'036',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        ' This fund alone gets two TamIst rows under the same q, 2013/12 with Iplaf 25239 and
        ' 2014/7 with 25826, so its q += 1 comes only after the second row.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,25239,25239,1500,1500,0,0,0,0,25239,25239,1500,1500)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2014,7,0,0,0,0,25826,25826,1500,1500,0,0,0,0,25826,25826,1500,1500)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΤΣΙΜΕΝΤΟΥ(ΝΕΟΙ)',0,0,1,'0001',1,'024',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,4000,0,0,0,0,0,554355,554355,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΛΙΠΑΣΜΑΤΩΝ(ΠΑΛ)',0,0,1,'0001',1,'037',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,2000,1000,0,0,0,0,554355,554355,2000,1000)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΛΙΠΑΣΜΑΤΩΝ(ΝΕΟΙ)',0,0,1,'0001',1,'024',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,4000,0,0,0,0,0,554355,554355,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        ' ΜΟΝΙΜ.ΕΘΝ.ΘΕΑΤ(ΠΑΛ) and ΕΚΤΑΚ.ΕΘΝ.ΘΕΑΤ(ΠΑΛ) share Tpaket '038' and identical TamIst
        ' values (Iplaf 3522, Iposost 5000/3750), told apart only by code and name.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΜΟΝΙΜ.ΕΘΝ.ΘΕΑΤ(ΠΑΛ)',0,0,1,'0001',1,'038',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,3522,3522,5000,3750,0,0,0,0,3522,3522,5000,3750)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΜΟΝΙΜ.ΕΘΝ.ΘΕΑΤ.(ΝΕΟΙ)',0,0,1,'0001',1,'024',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,8804,8804,4000,0,0,0,0,0,8804,8804,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΕΚΤΑΚ.ΕΘΝ.ΘΕΑΤ(ΠΑΛ)',0,0,1,'0001',1,'038',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,3522,3522,5000,3750,0,0,0,0,3522,3522,5000,3750)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΕΚΤΑΚ.ΕΘΝ.ΘΕΑΤ.(ΝΕΟΙ)',0,0,1,'0001',1,'024',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,8804,8804,4000,0,0,0,0,0,8804,8804,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΛΙΜΕΝΑ ΘΕΣΣ.(ΠΑΛ)',0,0,1,'0001',1,'039',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,3000,3000,0,0,0,0,554355,554355,3000,3000)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΛΙΜΕΝΑ ΘΕΣΣ.(ΝΕΟΙ)',0,0,1,'0001',1,'024',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,4000,0,0,0,0,0,554355,554355,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΥΔΡΕΥΣΗ ΘΕΣΣ.(ΠΑΛ)',0,0,1,'0001',1,'042',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,3000,4500,0,0,0,0,554355,554355,3000,4500)", , ADODB.CommandTypeEnum.adCmdText)

        q += 1

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf) Values ('" & q & "','ΠΡΟΝΟΙΑ ΥΔΡΕΥΣΗ ΘΕΣΣ.(ΝΕΟΙ)',0,0,1,'0001',1,'024',1,0,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & q & "',2013,12,0,0,0,0,554355,554355,4000,0,0,0,0,0,554355,554355,4000,0)", , ADODB.CommandTypeEnum.adCmdText)

        ' Marks the end of the insert phase; from here on the handler no longer advances q,
        ' because a retry under a new code has no meaning for a column change.
        alterCol = True
        If Appl.AccSql = False Then
            ' Access DDL names the fixed-length string type text(8) while the server branch uses
            ' char(8); both leave Ckad 8 characters long.
            MisCon.Execute("ALTER TABLE Company Alter COLUMN Ckad text(8)", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Company Alter COLUMN Ckad char(8)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Reached after the inserts and the ALTER even when some statements were skipped by Resume
        ' Next, so the version is raised whenever the run was not stopped at a backup prompt.
        Appl.PrgVer = "3.91"
        ' Jumps over the handler code, which would otherwise be entered with no active error.
        GoTo convok

converror1:

        ' Errors reported with this number during the inserts re-run the failing statement with q
        ' one higher; during the column change the statement is skipped. The SQL
        ' string is rebuilt on retry, so that fund takes the next free code, and every later fund
        ' shifts up by one too.
        Select Case Err.Number
        ' During the inserts each occurrence adds one to q and retries, so one statement can climb
        ' several codes until it succeeds; with a single retry on the fourth fund it is stored as
        ' 9504 and the last fund ends at 9531 instead of 9530.
        Case -2147217900
            If alterCol Then Resume Next
            q = q + 1
            Resume
        ' The prompt treats this error as a failed backup copy: the error text is shown first,
        ' then the same question asked for a failed server backup.
        Case 75
            MsgBox(Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
            ' Yes resumes at the statement after the one that failed, so the conversion goes on
            ' without the copy.
            If MsgBox("Το backup της βάσης απέτυχε. Εχετε backup για να συνεχίσετε;", vbCritical + vbYesNo, "ΠΡΟΣΟΧΗ") = vbYes Then Resume Next
            ' In the Access branch Disconnect() ran before the file copy, so the connection is
            ' reopened here; control then drops through convok and the sub ends without the
            ' inserts, the ALTER or the new PrgVer.
            Connect()
        Case Else
            ' Any other error skips only the failing statement, so a rejected insert leaves that
            ' row missing while the remaining funds, the ALTER and the version update still run.
            Resume Next
        End Select
convok:
        ' Switches off the local handler; both the normal path and the error 75 No path arrive
        ' here before the sub ends.
        On Error GoTo 0

    End Sub
End Module
