' Two upgrade steps bring the database forward by running fixed SQL statements over the shared
' MisCon connection and then advancing Appl.PrgVer. Conv762 stamps GenParam and adds a set of Tam
' records, each with two TamIst rows for 2022. Conv763 adds a CompRest column and the Kad, KadEid
' and KadEidRel lookup rows. Most KadEidRel Paketo values reuse the Tpaket codes that Conv762
' writes, and PrgVer moves from 7.63 to 7.64, so the steps are applied in that order. Both steps
' share one error-handling pattern, so a failing statement never stops the statements after it.
Partial Module ConvMis
    ''' <summary>
    ''' Each Tam insert is followed by its two TamIst rows, and every Tam row here sets Tpaket equal
    ''' to Tcode. Only 4161 sets Tbarea to 1, and TallKin is 1 only for 4169 and 4161.
    ''' </summary>
    Private Sub Conv762()
        ' From here on, any failing Execute jumps to ErrorHandler, which resumes at the next
        ' statement, so the rest of the step still runs.
        On Error GoTo ErrorHandler
        ' Right takes the last five characters of SerialNo, or the whole string if it is shorter,
        ' and that text is spliced into the SQL literal.
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf,KrKae,KrCode,Dpaket) Values ('4169','ΤΕΚΑ ΕΠΙΚΟΥΡΙΚΗ ΑΣΦΑΛΙΣΗ',2,0,1,'0001',1,'4169',1,0,1,1,'',0,'')", , ADODB.CommandTypeEnum.adCmdText)
        ' Each code gets one row for Imonth 1 and one for Imonth 6 of 2022, and in every row here
        ' the A-prefixed columns repeat the I-prefixed values. For example, 4169 carries 32500 in
        ' both Iposost columns from month 1 and 30000 from month 6.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4169',2022,1,0,0,0,0,650000,650000,32500,32500,0,0,0,0,650000,650000,32500,32500)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4169',2022,6,0,0,0,0,650000,650000,30000,30000,0,0,0,0,650000,650000,30000,30000)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf,KrKae,KrCode,Dpaket) Values ('4161','ΤΕΚΑ ΕΠΙΚΟΥΡΙΚΗ ΑΣΦΑΛΙΣΗ ΒΑΡΕΑ',2,1,1,'0001',1,'4161',1,0,1,1,'',0,'')", , ADODB.CommandTypeEnum.adCmdText)
        ' For 4161 the two Iposost columns differ, 45000 and 40000 in month 1, then 42500 and
        ' 37500 in month 6.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4161',2022,1,0,0,0,0,650000,650000,45000,40000,0,0,0,0,650000,650000,45000,40000)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4161',2022,6,0,0,0,0,650000,650000,42500,37500,0,0,0,0,650000,650000,42500,37500)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf,KrKae,KrCode,Dpaket) Values ('4163','ΤΕΚΑ ΕΜΙΣΘΟΙ ΔΙΚΗΓΟΡΟΙ 1η κατ.',2,0,1,'0001',0,'4163',1,0,1,1,'',0,'')", , ADODB.CommandTypeEnum.adCmdText)
        ' The lawyer and engineer codes put their amounts in Iconst/Aconst and leave the Iposost
        ' columns at 0, the reverse of 4169 and 4161. Codes 4163 and 4166 share one set of
        ' numbers, as do 4164 with 4167 and 4165 with 4168.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4163',2022,1,0,0,2100,2100,650000,650000,0,0,0,0,2100,2100,650000,650000,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4163',2022,6,0,0,1950,1950,650000,650000,0,0,0,0,1950,1950,650000,650000,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf,KrKae,KrCode,Dpaket) Values ('4164','ΤΕΚΑ ΕΜΙΣΘΟΙ ΔΙΚΗΓΟΡΟΙ 2η κατ.',2,0,1,'0001',0,'4164',1,0,1,1,'',0,'')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4164',2022,1,0,0,2550,2550,650000,650000,0,0,0,0,2550,2550,650000,650000,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4164',2022,6,0,0,2350,2350,650000,650000,0,0,0,0,2350,2350,650000,650000,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf,KrKae,KrCode,Dpaket) Values ('4165','ΤΕΚΑ ΕΜΙΣΘΟΙ ΔΙΚΗΓΟΡΟΙ 3η κατ.',2,0,1,'0001',0,'4165',1,0,1,1,'',0,'')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4165',2022,1,0,0,3050,3050,650000,650000,0,0,0,0,3050,3050,650000,650000,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4165',2022,6,0,0,2800,2800,650000,650000,0,0,0,0,2800,2800,650000,650000,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf,KrKae,KrCode,Dpaket) Values ('4166','ΤΕΚΑ ΕΜΙΣΘΟΙ ΜΗΧΑΝΙΚΟΙ 1η κατ.',2,0,1,'0001',0,'4166',1,0,1,1,'',0,'')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4166',2022,1,0,0,2100,2100,650000,650000,0,0,0,0,2100,2100,650000,650000,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4166',2022,6,0,0,1950,1950,650000,650000,0,0,0,0,1950,1950,650000,650000,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf,KrKae,KrCode,Dpaket) Values ('4167','ΤΕΚΑ ΕΜΙΣΘΟΙ ΜΗΧΑΝΙΚΟΙ 2η κατ.',2,0,1,'0001',0,'4167',1,0,1,1,'',0,'')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4167',2022,1,0,0,2550,2550,650000,650000,0,0,0,0,2550,2550,650000,650000,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4167',2022,6,0,0,2350,2350,650000,650000,0,0,0,0,2350,2350,650000,650000,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf,KrKae,KrCode,Dpaket) Values ('4168','ΤΕΚΑ ΕΜΙΣΘΟΙ ΜΗΧΑΝΙΚΟΙ 3η κατ.',2,0,1,'0001',0,'4168',1,0,1,1,'',0,'')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4168',2022,1,0,0,3050,3050,650000,650000,0,0,0,0,3050,3050,650000,650000,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('4168',2022,6,0,0,2800,2800,650000,650000,0,0,0,0,2800,2800,650000,650000,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        ' Reached even when some inserts failed, because the handler always resumes, so PrgVer
        ' advances regardless of how many statements succeeded.
        Appl.PrgVer = "7.63"
        ' Jumps over the handler so normal completion does not fall into its Resume statements.
        GoTo ExitHere
ErrorHandler:
        ' An error numbered &H80040E14 is passed over silently, and any other is first shown to
        ' the user. Both paths then continue with the statement after the one that failed.
        If Err.Number <> &H80040E14 Then
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
ExitHere:
        ' Turns the handler off before returning, so later errors in the caller are not routed
        ' here.
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Adds the Ctpte1 column and registers the new Kad and KadEid codes, then links each pair to a
    ''' Tam package code.
    ''' </summary>
    Private Sub Conv763()
        On Error GoTo ErrorHandler
        ' AccSql selects the DDL dialect. Zero uses the ADD COLUMN ... text(30) form and any other
        ' value uses ADD ... char(30), and both produce a 30-character Ctpte1 column.
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE CompRest ADD COLUMN Ctpte1 text(30)", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE CompRest ADD Ctpte1 char(30)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Two Kad codes are added, and 0083 is later linked to eight KadEid codes while 0084 is
        ' linked to one.
        MisCon.Execute("Insert Into Kad (KadCode,KadPer) Values ('0083','Ταμείο Επικουρικής Κεφαλαιοποιητικής Ασφάλισης(ΤΕΚΑ)')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into Kad (KadCode,KadPer) Values ('0084','ΤΕΚΑ - Οικοδομές')", , ADODB.CommandTypeEnum.adCmdText)
        ' The EidCode values are not inserted in numeric order, because 000708 comes last, but
        ' nothing here depends on insertion order.
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000706','Ασφαλισμένοι ΤΕΚΑ - Μισθωτοί Ιδιωτικού και Δημόσιου Τομέα')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000707','Ασφαλισμένοι ΤΕΚΑ - Μισθωτοί Ιδιωτικού και Δημόσιου Τομέα-Βαρέα')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000709','Ασφαλισμένοι ΤΕΚΑ - Εμμισθοι Δικηγόροι 1η Ασφαλιστική Κατηγορία')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000710','Ασφαλισμένοι ΤΕΚΑ - Εμμισθοι Δικηγόροι 2η Ασφαλιστική Κατηγορία')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000711','Ασφαλισμένοι ΤΕΚΑ - Εμμισθοι Δικηγόροι 3η Ασφαλιστική Κατηγορία')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000712','Ασφαλισμένοι ΤΕΚΑ - Μισθωτοί Μηχανικοί 1η Ασφαλιστική Κατηγορία')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000713','Ασφαλισμένοι ΤΕΚΑ - Μισθωτοί Μηχανικοί 2η Ασφαλιστική Κατηγορία')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000714','Ασφαλισμένοι ΤΕΚΑ - Μισθωτοί Μηχανικοί 3η Ασφαλιστική Κατηγορία')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000708','Ασφαλισμένοι ΤΕΚΑ - Οικοδομές')", , ADODB.CommandTypeEnum.adCmdText)
        ' Each Paketo value names a Tpaket code. The eight 0083 links map 000706 to 4169, 000707
        ' to 4161, and 000709 through 000714 to 4163 through 4168.
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('0083','000706','4169')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('0083','000707','4161')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('0083','000709','4163')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('0083','000710','4164')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('0083','000711','4165')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('0083','000712','4166')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('0083','000713','4167')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('0083','000714','4168')", , ADODB.CommandTypeEnum.adCmdText)
        ' The 0084/000708 pair is linked to package 4162, which is not among the codes Conv762
        ' inserts.
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('0084','000708','4162')", , ADODB.CommandTypeEnum.adCmdText)
        ' Gives every existing CompRest row an empty string in the new column instead of leaving
        ' it unset. This runs after the ALTER, so the column already exists when the update
        ' reaches it.
        MisCon.Execute("Update CompRest Set Ctpte1=''", , ADODB.CommandTypeEnum.adCmdText)
        ' Writes the same DbVer value and serial suffix as Conv762.
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        ' Marks this step as done. Being the last statement before the exit, it runs whatever
        ' happened to the earlier statements.
        Appl.PrgVer = "7.64"
        GoTo ExitHere
ErrorHandler:
        ' The same handler as in Conv762: errors numbered &H80040E14 are skipped silently, others
        ' are shown, and execution resumes after the failing statement either way.
        If Err.Number <> &H80040E14 Then
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
ExitHere:
        ' Clears the error handler before the step returns.
        On Error GoTo 0
    End Sub
End Module
