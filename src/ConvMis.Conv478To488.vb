' Schema and data upgrade steps for the database reached through MisCon. Each private Sub runs its
' SQL and then moves Appl.PrgVer one step past the version in its name. Steps that change the
' schema choose Access-style or SQL Server-style DDL from Appl.AccSql, where 0 picks the Access
' form. Every step uses the same error pattern: a failing statement is skipped and execution
' resumes at the next one, so later statements and the version update still run. The Tam/TamIst
' steps build on each other: Conv484 adds codes 9600–9605, Conv487 adds 9606–9611 and renames the
' first six, and Conv488 edits rows from both batches.
Partial Module ConvMis
    Private Sub Conv478()
        ' Errors jump to label 1, which resumes at the next statement instead of leaving the Sub.
        On Error GoTo 1
        If Appl.AccSql = 0 Then
            MisCon.Execute("CREATE TABLE Ypoxr (Ccode Text(10) NOT NULL ,Yafm Text(14) NOT NULL ,Yepon Text(30) NOT NULL ,Ytekna byte ,Yamka Text(11) ,YeidApod byte ,Yposo long)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON Ypoxr (Ccode ASC,Yafm ASC)", , ADODB.CommandTypeEnum.adCmdText)
        Else
            ' The SQL Server form uses char, tinyint and int where the Access form above uses
            ' Text, byte and long.
            MisCon.Execute("CREATE TABLE Ypoxr (Ccode char(10) NOT NULL ,Yafm char(14) NOT NULL ,Yepon char(30) NOT NULL ,Ytekna tinyint ,Yamka char(11) ,YeidApod tinyint ,Yposo int)", , ADODB.CommandTypeEnum.adCmdText)
            ' The unique index on (Ccode, Yafm) lets each pair appear only once, so that pair acts
            ' as the key of Ypoxr.
            MisCon.Execute("CREATE UNIQUE INDEX [IX_Ypoxr] On [Ypoxr] (Ccode,Yafm) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' This is reached even if a statement above failed, because the handler resumes rather
        ' than exits.
        Appl.PrgVer = "4.79"
        ' Jumps past the handler so normal flow does not fall into it.
        GoTo 2
1:      If Err.Number <> -2147217900 Then MsgBox(Err.Number & "/" & Err.Description, vbCritical, "ΠΡΟΣΟΧΗ") : Resume Next
        ' Reached only for error -2147217900, which is passed over with no message.
        Resume Next
2:      On Error GoTo 0
    End Sub
    Private Sub Conv480()
        On Error GoTo 1
        If Appl.AccSql = 0 Then
            ' The Access form needs ADD COLUMN before the list, while the SQL Server form below
            ' uses plain ADD.
            MisCon.Execute("ALTER TABLE CompRest ADD COLUMN CdoroCalc byte,TrapPelCod text(120),TrapKxp text(20),TrapAA1 long,TrapAA2 long,TrapAA3 long,TrapAA4 long", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE CompRest ADD CdoroCalc tinyint,TrapPelCod char(120),TrapKxp char(20),TrapAA1 int,TrapAA2 int,TrapAA3 int,TrapAA4 int", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Fills the new columns on every existing row, so they hold 0 or empty text instead of
        ' NULL. This runs even when the ALTER failed, since the handler resumes at this line.
        MisCon.Execute("Update CompRest Set CdoroCalc=0,TrapPelCod='',TrapKxp='',TrapAa1=0,TrapAa2=0,TrapAa3=0,TrapAa4=0", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "4.81"
        GoTo 2
1:      If Err.Number <> -2147217900 Then MsgBox(Err.Number & "/" & Err.Description, vbCritical, "ΠΡΟΣΟΧΗ") : Resume Next
        Resume Next
2:      On Error GoTo 0
    End Sub
    Private Sub Conv481()
        On Error GoTo 1
        ' There is no Where clause, so every Ergaz row gets Eekath=2.
        MisCon.Execute("Update Ergaz Set Eekath=2", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "4.82"
        GoTo 2
1:      If Err.Number <> -2147217900 Then MsgBox(Err.Number & "/" & Err.Description, vbCritical, "ΠΡΟΣΟΧΗ") : Resume Next
        Resume Next
2:      On Error GoTo 0
    End Sub
    Private Sub Conv484()
        Dim Quart As Short
        On Error GoTo 1
        ' Multiplies the existing rate columns by ten, so 1272 becomes 12720. It runs before the
        ' inserts below because their rates are already written at the new scale and must not be
        ' multiplied. The scaling is applied again on each call.
        MisCon.Execute("Update TamIst Set Iposost1=Iposost1*10,Iposost2=Iposost2*10,Aposost1=Aposost1*10,Aposost2=Aposost2*10", , ADODB.CommandTypeEnum.adCmdText)
        ' Quart is concatenated into the SQL as quoted text, so the codes are stored as '9600'
        ' through '9605', one per Tam/TamIst pair.
        Quart = 9600
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('" & Quart & "','ΤΑΜΕΙΟ ΔΙΚΗΓΟΡΩΝ(ΠΑΛ)',0,0,0,'0001',1,'',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        ' Each Tam row gets a TamIst row with the same code in Icode for year 2017, month 1. The
        ' A-columns repeat the values of the I-columns.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Quart & "',2017,1,0,0,0,0,586080,586080,127200,213800,0,0,0,0,586080,586080,127200,213800)", , ADODB.CommandTypeEnum.adCmdText)
        Quart = Quart + 1
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('" & Quart & "','ΤΑΜΕΙΟ ΔΙΚΗΓΟΡΩΝ(ΝΕΟΙ)',0,0,0,'0001',1,'',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Quart & "',2017,1,0,0,0,0,586080,586080,167200,213800,0,0,0,0,586080,586080,167200,213800)", , ADODB.CommandTypeEnum.adCmdText)
        Quart = Quart + 1
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('" & Quart & "','ΤΑΜΕΙΟ ΜΕΛΏΝ Δ.Σ.',0,0,0,'0001',1,'',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Quart & "',2017,1,0,0,0,0,586080,586080,127200,213800,0,0,0,0,586080,586080,127200,213800)", , ADODB.CommandTypeEnum.adCmdText)
        Quart = Quart + 1
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('" & Quart & "','ΤΑΜΕΙΟ ΕΛΕΥΘΕΡΩΝ ΕΠΑΓΓ/ΤΙΩΝ',0,0,0,'0001',1,'',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Quart & "',2017,1,0,0,0,0,586080,586080,127200,213800,0,0,0,0,586080,586080,127200,213800)", , ADODB.CommandTypeEnum.adCmdText)
        Quart = Quart + 1
        ' This entry is the only one in the batch with Tbarea set to 1.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('" & Quart & "','ΤΑΜΕΙΟ ΟΓΑ (ΒΑΡΕΑ)',0,1,0,'0001',1,'',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Quart & "',2017,1,0,0,0,0,586080,586080,125350,261750,0,0,0,0,586080,586080,125350,261750)", , ADODB.CommandTypeEnum.adCmdText)
        Quart = Quart + 1
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('" & Quart & "','ΤΑΜΕΙΟ ΟΓΑ (ΜΙΚΤΑ)',0,0,0,'0001',1,'',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Quart & "',2017,1,0,0,0,0,586080,586080,77350,240250,0,0,0,0,586080,586080,77350,240250)", , ADODB.CommandTypeEnum.adCmdText)

        ' The version is set even if some of the inserts failed.
        Appl.PrgVer = "4.85"
        GoTo 2
1:      If Err.Number <> -2147217900 Then MsgBox(Err.Number & "/" & Err.Description, vbCritical, "ΠΡΟΣΟΧΗ") : Resume Next
        Resume Next
2:      On Error GoTo 0
    End Sub
    Private Sub Conv487()
        Dim Quart As Short
        On Error GoTo 1
        ' Numbering continues after Conv484 in the same order of funds, so code 9606 pairs with
        ' 9600, 9607 with 9601, and so on up to 9611 with 9605.
        Quart = 9606
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('" & Quart & "','ΤΑΜΕΙΟ ΔΙΚΗΓ.(ΠΑΛ)-Χωρις Επικ.',0,0,0,'0001',1,'',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Quart & "',2017,1,0,0,0,0,586080,586080,92200,178800,0,0,0,0,586080,586080,92200,178800)", , ADODB.CommandTypeEnum.adCmdText)
        Quart = Quart + 1
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('" & Quart & "','ΤΑΜΕΙΟ ΔΙΚΗΓ.(ΝΕΟΙ)-Χωρις Επικ',0,0,0,'0001',1,'',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Quart & "',2017,1,0,0,0,0,586080,586080,132200,178800,0,0,0,0,586080,586080,132200,178800)", , ADODB.CommandTypeEnum.adCmdText)
        Quart = Quart + 1
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('" & Quart & "','ΤΑΜΕΙΟ ΜΕΛΏΝ Δ.Σ.-Χωρις Επικ.',0,0,0,'0001',1,'',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Quart & "',2017,1,0,0,0,0,586080,586080,92200,178800,0,0,0,0,586080,586080,92200,178800)", , ADODB.CommandTypeEnum.adCmdText)
        Quart = Quart + 1
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('" & Quart & "','ΤΑΜΕΙΟ ΕΛΕΥΘ.ΕΠΑΓ.-Χωρις Επικ.',0,0,0,'0001',1,'',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Quart & "',2017,1,0,0,0,0,586080,586080,92200,178800,0,0,0,0,586080,586080,92200,178800)", , ADODB.CommandTypeEnum.adCmdText)
        Quart = Quart + 1
        ' As in Conv484, only this entry sets Tbarea to 1.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('" & Quart & "','ΤΑΜΕΙΟ ΟΓΑ (ΒΑΡΕΑ)-Χωρις Επικ.',0,1,0,'0001',1,'',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Quart & "',2017,1,0,0,0,0,586080,586080,77850,219250,0,0,0,0,586080,586080,77850,219250)", , ADODB.CommandTypeEnum.adCmdText)
        Quart = Quart + 1
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('" & Quart & "','ΤΑΜΕΙΟ ΟΓΑ (ΜΙΚΤΑ)-Χωρις Επικ.',0,0,0,'0001',1,'',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Quart & "',2017,1,0,0,0,0,586080,586080,42350,205250,0,0,0,0,586080,586080,42350,205250)", , ADODB.CommandTypeEnum.adCmdText)
        ' Renames the six Conv484 rows by code so the two batches differ by suffix. A code with no
        ' row matches nothing and raises no error.
        MisCon.Execute("Update Tam Set Tper='ΤΑΜΕΙΟ ΔΙΚΗΓ.(ΠΑΛ)-με Επικ.' Where Tcode='9600'", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Tam Set Tper='ΤΑΜΕΙΟ ΔΙΚΗΓ.(ΝΕΟΙ)-με Επικ.' Where Tcode='9601'", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Tam Set Tper='ΤΑΜΕΙΟ ΜΕΛΏΝ Δ.Σ.-με Επικ.' Where Tcode='9602'", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Tam Set Tper='ΤΑΜΕΙΟ ΕΛΕΥΘ.ΕΠΑΓΓ.-με Επικ.' Where Tcode='9603'", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Tam Set Tper='ΤΑΜΕΙΟ ΟΓΑ (ΒΑΡΕΑ)-με Επικ.' Where Tcode='9604'", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Tam Set Tper='ΤΑΜΕΙΟ ΟΓΑ (ΜΙΚΤΑ)-με Επικ.' Where Tcode='9605'", , ADODB.CommandTypeEnum.adCmdText)

        Appl.PrgVer = "4.88"
        GoTo 2
1:      If Err.Number <> -2147217900 Then MsgBox(Err.Number & "/" & Err.Description, vbCritical, "ΠΡΟΣΟΧΗ") : Resume Next
        Resume Next
2:      On Error GoTo 0
    End Sub
    Private Sub Conv488()
        On Error GoTo 1
        ' 9602 and 9608 are the third entry of the Conv484 and Conv487 batches, so both variants
        ' of that fund get the same Tpaket.
        MisCon.Execute("Update Tam Set Tpaket='071' Where Tcode='9602'", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Tam Set Tpaket='071' Where Tcode='9608'", , ADODB.CommandTypeEnum.adCmdText)
        ' Changes every Ergaz row with EypalOrom=4, not only rows created by earlier steps.
        MisCon.Execute("Update Ergaz Set Ekad='0620',EkadEid='000401' Where EypalOrom=4", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "4.89"
        GoTo 2
1:      If Err.Number <> -2147217900 Then MsgBox(Err.Number & "/" & Err.Description, vbCritical, "ΠΡΟΣΟΧΗ") : Resume Next
        Resume Next
2:      On Error GoTo 0
    End Sub

End Module
