' Upgrades stored data through the MisCon ADODB connection by running fixed SQL against Tam and
' its per-year, per-month rate rows in TamIst, then setting Appl.PrgVer. Conv490 removes codes
' 9604 and 9605, renames and re-packages 9610 and 9611, and adds their 2018–2020 rates. Conv491
' adds codes 9612 and 9613, each with two rate periods. Both routines report a failing statement
' and move on to the next one, so a partial failure never stops the version from being set.
Partial Module ConvMis

    Private Sub Conv490()
        On Error GoTo ErrProc

        ' Each removed code is deleted from both Tam and TamIst, so no rate rows are left without
        ' a parent row; deleting a code that is absent affects nothing.
        MisCon.Execute("Delete From Tam Where Tcode='9604'", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From TamIst Where Icode='9604'", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From Tam Where Tcode='9605'", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From TamIst Where Icode='9605'", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Update Tam Set Tper='ΜΙΣΘΩΤΟΙ ΑΝΕΙΔΙΚ.ΕΡΓΑΤ.(ΟΓΑ)',Tpaket='050' Where Tcode='9610'", , ADODB.CommandTypeEnum.adCmdText) 'ΜΙΣΘ.ΕΡΓ.
        MisCon.Execute("Update Tam Set Tper='ΜΕΤΑΚΛΗΤΟΙ ΤΡΙΤΩΝ ΧΩΡΏΝ(ΟΓΑ)',Tpaket='060' Where Tcode='9611'", , ADODB.CommandTypeEnum.adCmdText) 'ΜΕΤΑΚΛ.ΤΡΙΤΩΝ

        MisCon.Execute("Update TamIst Set Iposost1=75000,Iposost2=220600,Aposost1=75000,Aposost2=220600 Where Icode='9610' And Ietos=2017 And Imonth=1", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update TamIst Set Iposost1=42200,Iposost2=183800,Aposost1=42200,Aposost2=183800 Where Icode='9611' And Ietos=2017 And Imonth=1", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9610',2018,1,0,0,0,0,586080,586080,91700,219000,0,0,0,0,586080,586080,91700,219000)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9610',2019,1,0,0,0,0,586080,586080,108300,217300,0,0,0,0,586080,586080,108300,217300)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9610',2020,1,0,0,0,0,586080,586080,125000,215600,0,0,0,0,586080,586080,125000,215600)", , ADODB.CommandTypeEnum.adCmdText)

        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9611',2018,1,0,0,0,0,586080,586080,58900,182200,0,0,0,0,586080,586080,58900,182200)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9611',2019,1,0,0,0,0,586080,586080,75500,180500,0,0,0,0,586080,586080,75500,180500)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9611',2020,1,0,0,0,0,586080,586080,92200,178800,0,0,0,0,586080,586080,92200,178800)", , ADODB.CommandTypeEnum.adCmdText)

        ' This line is reached even when earlier statements failed, because the handler resumes at
        ' the next statement.
        Appl.PrgVer = "4.91"
        GoTo EndProc
ErrProc:
        ' Error -2147217900 is passed over silently, and any other error is shown with its number
        ' and description. Resume Next then continues after the failing Execute.
        If Err.Number <> -2147217900 Then MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next
EndProc:
        ' Switches the local handler off again before the routine returns.
        On Error GoTo 0
    End Sub

    Private Sub Conv491()
        'ΕΦΚΑ

        On Error GoTo ErrProc

        ' The Tam row is inserted before its TamIst rows, so the rates always follow an existing
        ' code.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9612','ΤΑΜΕΙΟ ΕΦΚΑ-ΤΣΜΕΔΕ',0,0,0,'0001',1,'045',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9612',2017,1,0,0,0,0,586080,586080,200000,250600,0,0,0,0,586080,586080,200000,250600)", , ADODB.CommandTypeEnum.adCmdText)
        ' The second row starts at 2019 month 6, which gives 9612 two periods: 200000/250600 from
        ' 2017 and 197500/248100 from mid-2019.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9612',2019,6,0,0,0,0,586080,586080,197500,248100,0,0,0,0,586080,586080,197500,248100)", , ADODB.CommandTypeEnum.adCmdText)

        ' 9613 matches 9612 except for Tpaket '046' and an Iposost2 that is 10000 higher in both
        ' periods, for example 260600 against 250600.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf) Values ('9613','ΤΑΜΕΙΟ ΕΦΚΑ-ΤΣΜΕΔΕ-ΕΠΑΓΓ.ΚΥΝΔ.',0,0,0,'0001',1,'046',1,0,1,1)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9613',2017,1,0,0,0,0,586080,586080,200000,260600,0,0,0,0,586080,586080,200000,260600)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('9613',2019,6,0,0,0,0,586080,586080,197500,258100,0,0,0,0,586080,586080,197500,258100)", , ADODB.CommandTypeEnum.adCmdText)

        ' Conv491 advances the version from the 4.91 that Conv490 sets to 4.92.
        Appl.PrgVer = "4.92"
        GoTo EndProc
ErrProc:
        If Err.Number <> -2147217900 Then MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next
EndProc:
        On Error GoTo 0
    End Sub

End Module
