' Converts the database reached through MisCon by running one private Sub per version step, each
' issuing plain SQL on that shared ADODB connection. The steps insert or replace rows in Tam,
' TamIst, KadEid and KadEidRel, add columns to ErgRest and Ypo with syntax picked by Appl.AccSql,
' and delete June 2022 TamIst rows for some packages. Order matters: Conv781 deletes and reinserts
' the TamIst rows Conv780 created for four codes, and Conv782 replaces two of them again. Each
' step ends by writing DbVer and PrSerNo to GenParam and setting Appl.PrgVer to the next step's
' number (Conv780 sets 7.81). Each Sub's handler resumes at the next statement, so a failed
' statement never stops the rest of its step.
Partial Module ConvMis

    Private Sub Conv780()
        ' V.7.80 (in0)      Μικρές αλλαγές στο ΙΚΑ
        Dim Opt As New ADODB.Recordset
        Dim OptIst As New ADODB.Recordset

        ' Any failure jumps to Er1, which resumes at the statement after the failing one, so later
        ' inserts and the GenParam update still run.
        On Error GoTo Er1

        ' Each Tam code added here gets its TamIst rows right after it; in every TamIst row the I*
        ' and A* columns carry the same values.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf," _
                     & "Tasf,KrKae,KrCode,Dpaket) Values ('3178','ΜΑΘΗΤΕΙΑ ΜΙΚΤΑ ΧΩΡΙΣ ΕΠΙΚ/ΚΟ',0,0,1,'0001',1,'3178',1,0,1,1,'',0,'')")
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1," _
                     & "Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values " _
                     & "('3178',2022,1,0,0,0,0,650000,650000,37000,312600,0,0,0,0,650000,650000,37000,312600)")
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf," _
                     & "Tasf,KrKae,KrCode,Dpaket) Values ('3179','ΜΑΘΗΤ.ΜΙΚΤΑ+ΕΠ.ΚΙΝ.ΧΩΡΙΣ ΕΠΙΚ.',0,0,1,'0001',1,'3179',1,0,1,1,'',0,'')")
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1," _
                     & "Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values " _
                     & "('3179',2022,1,0,0,0,0,650000,650000,37000,322600,0,0,0,0,650000,650000,37000,322600)")
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf," _
                     & "Tasf,KrKae,KrCode,Dpaket) Values ('3182','ΜΑΘΗΤΕΙΑ ΒΑΡΕΑ ΧΩΡΙΣ ΕΠΙΚ.',0,1,1,'0001',1,'3182',1,0,1,1,'',0,'')")
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1," _
                     & "Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values " _
                     & "('3182',2022,1,0,0,0,0,650000,650000,37000,348600,0,0,0,0,650000,650000,37000,348600)")

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf," _
                     & "Tasf,KrKae,KrCode,Dpaket) Values ('3338','ΜΑΘΗΤ.ΒΑΡΕΑ+ΕΠ.ΚΙΝ.ΧΩΡΙΣ ΕΠΙΚ.',0,1,1,'0001',1,'3338',1,0,1,1,'',0,'')")
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1," _
                     & "Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values " _
                     & "('3338',2022,1,0,0,0,0,650000,650000,37000,358600,0,0,0,0,650000,650000,37000,358600)")


        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf," _
                     & "Tasf,KrKae,KrCode,Dpaket) Values ('1218','ΜΑΘΗΤΕΙΑ ΤΕΚΑ',2,0,1,'0001',1,'1218',1,0,1,1,'',0,'')")
        ' Code 1218 gets two TamIst rows for 2022, month 1 and month 6, so the June row overrides
        ' January (Iposost2 65000 becomes 60000); 1219 follows the same pattern with 85000 and
        ' 80000.
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2," _
                     & "Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values " _
                     & "('1218',2022,1,0,0,0,0,650000,650000,0,65000,0,0,0,0,650000,650000,0,65000)")
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2," _
                     & "Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values " _
                     & "('1218',2022,6,0,0,0,0,650000,650000,0,60000,0,0,0,0,650000,650000,0,60000)")

        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf," _
                     & "Tasf,KrKae,KrCode,Dpaket) Values ('1219','ΜΑΘΗΤΕΙΑ ΒΑΡΕΑ ΤΕΚΑ',2,1,1,'0001',1,'1219',1,0,1,1,'',0,'')")
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2," _
                     & "Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values " _
                     & "('1219',2022,1,0,0,0,0,650000,650000,0,85000,0,0,0,0,650000,650000,0,85000)")
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2," _
                     & "Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values " _
                     & "('1219',2022,6,0,0,0,0,650000,650000,0,80000,0,0,0,0,650000,650000,0,80000)")


        ' The two KadEid codes are linked below to KadCode '0083', each with a Paketo equal to one
        ' of the Tam codes 1218 and 1219 inserted above.
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000744','Ασφαλισμένοι ΤΕΚΑ - Σπουδαστές σε Πρόγραμμα Μαθητείας')")
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000745','Ασφαλισμένοι ΤΕΚΑ - Σπουδαστές σε Πρόγραμμα Μαθητείας (Βαρέα)')")
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('0083','000744','1218')")
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('0083','000745','1219')")

        ' A keyset cursor gives a real RecordCount; a forward-only cursor would report -1
        ' and skip the loop.
        Opt.Open("Select Tcode From Tam Where Tpaket='781'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' With no Tam rows for package '781' the loop is skipped and only the version update
        ' follows.
        If Opt.RecordCount > 0 Then
            Opt.MoveFirst()
            Do While Not Opt.EOF
                ' The & "" turns a Null value into an empty string before Replace, and doubling
                ' single quotes keeps a quote inside the code from ending the SQL literal.
                OptIst.Open("Select * From TamIst Where Icode='" & Replace(Opt(0).Value & "", "'", "''") & "' And Ietos=2022 And Imonth=6", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                ' If a June 2022 row already exists for this code it is updated in place;
                ' otherwise one is inserted with the same figures, so either way the code ends
                ' with exactly those values for that month.
                If OptIst.RecordCount > 0 Then
                    MisCon.Execute("Update TamIst Set Iposost1=173200,Aposost1=173200,Iposost2=580520,Aposost2=580520 Where Icode='" & Replace(OptIst(0).Value & "", "'", "''") & "' And Ietos=2022 And Imonth=6")
                Else
                    ' OptIst is closed on every pass before the next code is read, since the same
                    ' Recordset object is reopened each time.
                    MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Replace(Opt(0).Value & "", "'", "''") & "',2022,6,0,0,0,0,650000,650000,173200,580520,0,0,0,0,650000,650000,173200,580520)")
                End If
                OptIst.Close()
                Opt.MoveNext()
            Loop
        End If
        Opt.Close()
        ' PrSerNo keeps the last five characters of Appl.SerialNo (serial "AB1234567" stores
        ' "34567"); DbVer is written as '7.94' by every step here, while Appl.PrgVer moves one
        ' step forward.
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Microsoft.VisualBasic.Right(Appl.SerialNo, 5), "'", "''") & "'")
        Appl.PrgVer = "7.81"
        GoTo Final1
Er1:
        ' Both branches resume at the next statement; the one error number only decides whether a
        ' message box is shown first.
        If Err.Number <> -2147217900 Then
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        Else
            Resume Next
        End If
Final1:
        On Error GoTo 0

    End Sub

    Private Sub Conv781()

        On Error GoTo Er1

        ' Clears TtamEpik for the four codes Conv780 inserted, leaving the rest of their Tam rows
        ' unchanged.
        MisCon.Execute("Update Tam Set TtamEpik=0 Where Tcode In ('3178','3179','3182','3338')")
        ' Deletes every year and month of TamIst for these codes before reinserting, so reruns
        ' don't pile up duplicates; for example 3178 goes from Iposost1 37000 to 20700 and
        ' Iposost2 312600 to 289900.
        MisCon.Execute("Delete From TamIst Where Icode In ('3178','3179','3182','3338')")
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values " _
                     & "('3178',2022,1,0,0,0,0,650000,650000,20700,289900,0,0,0,0,650000,650000,20700,289900)")
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values " _
                     & "('3179',2022,1,0,0,0,0,650000,650000,20700,299900,0,0,0,0,650000,650000,20700,299900)")
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values " _
                     & "('3182',2022,1,0,0,0,0,650000,650000,20700,345900,0,0,0,0,650000,650000,20700,345900)")
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values " _
                     & "('3338',2022,1,0,0,0,0,650000,650000,20700,355900,0,0,0,0,650000,650000,20700,355900)")


        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Microsoft.VisualBasic.Right(Appl.SerialNo, 5), "'", "''") & "'")
        Appl.PrgVer = "7.82"
        GoTo Final1
Er1:
        ' As in Conv780, errors never abort the step; the message box is only skipped for the one
        ' listed error number.
        If Err.Number <> -2147217900 Then
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΧΟΣΗ")
            Resume Next
        Else
            Resume Next
        End If
Final1:
        On Error GoTo 0

    End Sub

    Private Sub Conv782()
        ' V.7.82 (06/12/2021)
        On Error GoTo Er1

        ' Only 3182 and 3338 are replaced again, lowering Iposost2 by 20000 each (345900 to
        ' 325900, 355900 to 335900); 3178 and 3179 keep the Conv781 values.
        MisCon.Execute("Delete From TamIst Where Icode In ('3182','3338')")

        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('3182',2022,1,0,0,0,0,650000,650000,20700,325900,0,0,0,0,650000,650000,20700,325900)")
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('3338',2022,1,0,0,0,0,650000,650000,20700,335900,0,0,0,0,650000,650000,20700,335900)")

        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Microsoft.VisualBasic.Right(Appl.SerialNo, 5), "'", "''") & "'")
        Appl.PrgVer = "7.83"
        GoTo Final1
Er1:
        If Err.Number <> -2147217900 Then
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΧΟΣΗ")
            Resume Next
        Else
            Resume Next
        End If
Final1:
        On Error GoTo 0

    End Sub

    Private Sub Conv783()
        ' V.7.83 '

        On Error GoTo Er1

        ' Appl.AccSql = 0 selects the Access form of ALTER TABLE (Add COLUMN, text and byte
        ' types); other values use the char and tinyint form.
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE ErgRest Add COLUMN Enflags text(3),EprosTm byte,EsymbOr Byte")
        Else
            MisCon.Execute("ALTER TABLE ErgRest Add Enflags char(3),EprosTm tinyint,EsymbOr tinyint")
        End If
        ' New columns start as Null on existing rows, so they are filled with defaults; if the
        ' ALTER fails because the columns already exist, execution resumes here and still resets
        ' every row's values.
        MisCon.Execute("Update ErgRest Set Enflags='000',EprosTm=0,EsymbOr=0")

        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Microsoft.VisualBasic.Right(Appl.SerialNo, 5), "'", "''") & "'")
        Appl.PrgVer = "7.84"
        GoTo Final1
Er1:
        If Err.Number <> -2147217900 Then
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΧΟΣΗ")
            Resume Next
        Else
            Resume Next
        End If
Final1:
        On Error GoTo 0

    End Sub


    Private Sub Conv785()
        ' V.7.85 '

        On Error GoTo Er1

        ' Same split as Conv783: Access syntax with a byte column when Appl.AccSql is 0, tinyint
        ' otherwise.
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Ypo Add COLUMN YweekAp byte")
        Else
            MisCon.Execute("ALTER TABLE Ypo Add YweekAp tinyint")
        End If
        ' Gives every existing Ypo row YweekAp = 0 instead of Null.
        MisCon.Execute("Update Ypo Set YweekAp=0")

        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Microsoft.VisualBasic.Right(Appl.SerialNo, 5), "'", "''") & "'")
        Appl.PrgVer = "7.86"
        GoTo Final1
Er1:
        If Err.Number <> -2147217900 Then
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        Else
            Resume Next
        End If
Final1:
        On Error GoTo 0

    End Sub


    Private Sub Conv786()
        ' V.7.86 '
        ' Διορθώσεις στο Πλαφόν των Ατόμων για αποφυγή λάθους στην Υπ.Ουσία στην Νέα Τροπολογία.

        On Error GoTo Er1

        Dim Opt As New ADODB.Recordset
        ' The join returns one row per TamIst row, so a code with several year/month rows appears
        ' several times; repeats of the delete below then match no rows.
        Opt.Open("Select Icode From Tamist Inner Join Tam On TamIst.Icode=Tam.Tcode Where Tpaket In ('103','104','107','108','111','112','113','114') ", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Opt.RecordCount > 0 Then
            Opt.MoveFirst()
            Do While Not Opt.EOF
                ' Removes only the June 2022 row for each matching code, so that code's earlier
                ' months are left to apply from then on.
                MisCon.Execute("Delete From TamIst Where Icode='" & Replace(Opt(0).Value & "", "'", "''") & "' And Ietos=2022 And Imonth=6")
                Opt.MoveNext()
            Loop
        End If
        Opt.Close()
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Microsoft.VisualBasic.Right(Appl.SerialNo, 5), "'", "''") & "'")
        Appl.PrgVer = "7.87"
        GoTo Final1
Er1:
        ' A failed delete is reported unless it has the listed number, and the loop goes on with
        ' the next code.
        If Err.Number <> -2147217900 Then
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        Else
            Resume Next
        End If
Final1:
        On Error GoTo 0

    End Sub


End Module
