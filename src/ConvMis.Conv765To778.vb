' Database upgrade steps, each bringing the schema or its reference data one step forward by
' running SQL through the shared MisCon connection. Each step ends the same way: it writes DbVer
' '7.94' and the last five characters of Appl.SerialNo into GenParam, then sets Appl.PrgVer to the
' value after its own number (Conv765 sets "7.66", Conv778 sets "7.79"). Each step has its own
' error handler, which resumes at the statement after the one that failed. Because of this, a
' failed insert, ALTER or open does not stop the rest of the step. One error number is skipped
' without a message; every other error is shown in a message box first.
Partial Module ConvMis

    ''' <summary>
    ''' Adds fund '4162' with two 2022 TamIst rows, then sets TamIst rows for 2020 month 6 and 2021
    ''' month 1 for every fund in fund group '0001' whose trimmed Tpaket is '103' or '107'. A
    ''' missing row is inserted; an existing row has only its four percentage-style fields
    ''' overwritten.
    ''' </summary>
    Private Sub Conv765()
        Dim Tl As New ADODB.Recordset
        Dim Tp As New ADODB.Recordset
        On Error GoTo ConvErr

        ' If fund '4162' already exists, this insert and the TamIst inserts fail, and the handler
        ' moves on to the next statement.
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf,KrKae,KrCode,Dpaket) " &
                       "Values ('4162','ΤΕΚΑ ΟΙΚΟΔΟΜΟΤΕΧΝΙΚΩΝ ΕΡΓΩΝ',2,0,1,'0001',0,'4162',1,0,1,1,'',0,'')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) " &
                   "Values ('4162',2022,1,0,0,0,0,650000,650000,45000,50020,0,0,0,0,650000,650000,45000,50020)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) " &
                       "Values ('4162',2022,6,0,0,0,0,650000,650000,42500,46900,0,0,0,0,650000,650000,42500,46900)", , ADODB.CommandTypeEnum.adCmdText)
        ' The keyset cursor gives a real RecordCount, so the > 0 test keeps MoveFirst and the loop
        ' away from an empty result.
        Tl.Open("Select Tcode From Tam Where Ttameio='0001' And Rtrim(Tpaket)='103'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Tl.RecordCount > 0 Then
            Tl.MoveFirst()
            Do
                ' Appending "" turns a Null code into an empty string. Doubling single quotes
                ' keeps the code from ending the SQL literals built from it below.
                Dim SqlCode As String = Replace(Tl.Fields(0).Value & "", "'", "''")
                Tp.Open("Select * From TamIst Where Icode='" & SqlCode & "' And Ietos=2020 And Imonth=6", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                ' Works as an upsert. The insert gives the row zero contributions and constants,
                ' 650000 ceilings and the 2020 percentages. The update leaves every field except
                ' the percentages untouched.
                If Tp.RecordCount <= 0 Then
                    MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) " &
                                   "Values ('" & SqlCode & "',2020,6,0,0,0,0,650000,650000,120800,210800,0,0,0,0,650000,650000,120800,210800)", , ADODB.CommandTypeEnum.adCmdText)
                Else
                    MisCon.Execute("Update TamIst Set Iposost1=120800,Iposost2=210800,Aposost1=120800,Aposost2=210800 Where Icode='" & SqlCode & "' And Ietos=2020 And Imonth=6", , ADODB.CommandTypeEnum.adCmdText)
                End If
                ' Tp is reused for each lookup and must be closed before it is opened again.
                Tp.Close()
                Tp.Open("Select * From TamIst Where Icode='" & SqlCode & "' And Ietos=2021 And Imonth=1", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Tp.RecordCount <= 0 Then
                    MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) " &
                                   "Values ('" & SqlCode & "',2021,1,0,0,0,0,650000,650000,108700,192900,0,0,0,0,650000,650000,108700,192900)", , ADODB.CommandTypeEnum.adCmdText)
                Else
                    MisCon.Execute("Update TamIst Set Iposost1=108700,Iposost2=192900,Aposost1=108700,Aposost2=192900 Where Icode='" & SqlCode & "' And Ietos=2021 And Imonth=1", , ADODB.CommandTypeEnum.adCmdText)
                End If
                Tp.Close()
                Tl.MoveNext()
            Loop Until Tl.EOF = True
        End If
        Tl.Close()

        ' Same pass as for package '103', with higher percentage pairs: 142800/224800 for 2020 and
        ' 130700/206900 for 2021.
        Tl.Open("Select Tcode From Tam Where Ttameio='0001' And Rtrim(Tpaket)='107'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Tl.RecordCount > 0 Then
            Tl.MoveFirst()
            Do
                Dim SqlCode As String = Replace(Tl.Fields(0).Value & "", "'", "''")
                Tp.Open("Select * From TamIst Where Icode='" & SqlCode & "' And Ietos=2020 And Imonth=6", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Tp.RecordCount <= 0 Then
                    MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) " &
                                   "Values ('" & SqlCode & "',2020,6,0,0,0,0,650000,650000,142800,224800,0,0,0,0,650000,650000,142800,224800)", , ADODB.CommandTypeEnum.adCmdText)
                Else
                    MisCon.Execute("Update TamIst Set Iposost1=142800,Iposost2=224800,Aposost1=142800,Aposost2=224800 Where Icode='" & SqlCode & "' And Ietos=2020 And Imonth=6", , ADODB.CommandTypeEnum.adCmdText)
                End If
                Tp.Close()
                Tp.Open("Select * From TamIst Where Icode='" & SqlCode & "' And Ietos=2021 And Imonth=1", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Tp.RecordCount <= 0 Then
                    MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) " &
                                   "Values ('" & SqlCode & "',2021,1,0,0,0,0,650000,650000,130700,206900,0,0,0,0,650000,650000,130700,206900)", , ADODB.CommandTypeEnum.adCmdText)
                Else
                    MisCon.Execute("Update TamIst Set Iposost1=130700,Iposost2=206900,Aposost1=130700,Aposost2=206900 Where Icode='" & SqlCode & "' And Ietos=2021 And Imonth=1", , ADODB.CommandTypeEnum.adCmdText)
                End If
                Tp.Close()
                Tl.MoveNext()
            Loop Until Tl.EOF = True
        End If
        Tl.Close()
        ' Every step writes this same DbVer.
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "7.66"
        ' Jumps past the handler so the normal path also ends with On Error GoTo 0.
        GoTo PrgEnd
ConvErr:
        ' This one number falls through to the Resume Next below without a message. Any other
        ' error is shown first, then resumes after the failing statement.
        If Err.Number = -2147217900 Then
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
PrgEnd:
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Adds the EpThl column to Epi and sets it to 0 on every existing row.
    ''' </summary>
    Private Sub Conv770()
        On Error GoTo ConvErr
        ' Jet and the other engine need different DDL syntax and type names for the same one-byte
        ' column.
        If Appl.AccSql = AccessType.msJet Then
            MisCon.Execute("ALTER TABLE Epi ADD COLUMN EpThl byte", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Epi ADD EpThl tinyint", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Runs even if the ALTER failed, for example because the column already exists, since the
        ' handler resumes here.
        MisCon.Execute("Update Epi Set EpThl=0", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "7.71"
        GoTo PrgEnd
ConvErr:
        If Err.Number = -2147217900 Then
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
PrgEnd:
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' For every company, appends a fixed eight-character string to its 2022 Cargies text and pads
    ''' the result with spaces to 240 characters.
    ''' </summary>
    Private Sub Conv773()
        Dim Tl As New ADODB.Recordset
        Dim Tp As New ADODB.Recordset
        On Error GoTo ConvErr

        Tl.Open("Select Ccode From Company", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Tl.RecordCount > 0 Then
            Tl.MoveFirst()
            Do
                Dim SqlCode As String = Replace(Tl.Fields(0).Value & "", "'", "''")
                ' Companies with no 2022 Argies row are skipped.
                Tp.Open("Select Ccode,Cargies From Argies Where Ccode='" & SqlCode & "' And Cetos=2022", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Tp.RecordCount > 0 Then
                    ' Example: a stored value of "ABC " trims to "ABC", becomes the 11-character
                    ' "ABC02052022", and then gets 229 spaces to reach 240.
                    Dim Ergsub As String = Trim(Tp.Fields(1).Value) & "02052022"
                    ' If the trimmed text is already longer than 232 characters, the pad count
                    ' goes negative and New String raises an error. The handler then resumes past
                    ' this update, so that company keeps its old value.
                    MisCon.Execute("Update Argies Set Cargies='" & Replace(Ergsub & New String(CChar(" "), 240 - Len(Ergsub)), "'", "''") & "' Where Ccode='" & SqlCode & "' And Cetos=2022", , ADODB.CommandTypeEnum.adCmdText)
                End If
                Tp.Close()
                Tl.MoveNext()
            Loop Until Tl.EOF = True
        End If
        Tl.Close()
        Tl = Nothing
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "7.74"
        GoTo PrgEnd
ConvErr:
        If Err.Number = -2147217900 Then
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
PrgEnd:
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Adds fund '1144' and its 2022 TamIst row, six KadEid job entries 000738 to 000743, and links
    ''' each of them to KadCode '4512' under package '1144'.
    ''' </summary>
    Private Sub Conv775()
        On Error GoTo ConvErr
        MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf,KrKae,KrCode,Dpaket) " &
                       "Values ('1144','ΟΙΚΟΔ.ΧΩΡΙΣ ΕΠΙΚ/ΚΉ ΑΣΦΑΛΙΣΗ',0,1,0,'0001',1,'1144',1,0,1,1,'',0,'')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) " &
                   "Values ('1144',2022,1,0,0,0,0,650000,650000,130700,533620,0,0,0,0,650000,650000,130700,533620)", , ADODB.CommandTypeEnum.adCmdText)
        ' The KadEid rows go in before the KadEidRel rows that refer to the same EidCode values.
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000738','Τεχνίτες ανασκαφών, συντηρητές αρχαιοτήτων. απασχολούμενοι στην ύπαιθρο')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000739','Βοηθοί τεχνιτών ανασκαφών, συντηρητές αρχαιοτήτων. απασχολούμενοι στην ύπαιθρο')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000740','Εργάτες ανασκαφών, συντηρητές αρχαιοτήτων. απασχολούμενοι στην ύπαιθρο')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000741','Τεχνίτης οικοδομοτεχνικών έργων')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000742','Βοηθός τεχνιτών οικοδομοτεχνικών έργων')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('000743','Εργάτης οικοδομοτεχνικών έργων')", , ADODB.CommandTypeEnum.adCmdText)
        ' Every link uses the same KadCode and package; only EidCode differs.
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('4512','000738','1144')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('4512','000739','1144')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('4512','000740','1144')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('4512','000741','1144')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('4512','000742','1144')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('4512','000743','1144')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "7.76"
        GoTo PrgEnd
ConvErr:
        If Err.Number = -2147217900 Then
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
PrgEnd:
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Sets the six EEE values and EEEmon on the Params row for 2022. If no such row exists,
    ''' nothing changes and no error is raised.
    ''' </summary>
    Private Sub Conv776()
        On Error GoTo ConvErr
        ' EEE4 to EEE6 and EEE10 to EEE12 receive the same three values, 4756, 212 and 32.
        MisCon.Execute("Update Params Set EEE4=4756,EEE5=212,EEE6=32,EEE10=4756,EEE11=212,EEE12=32,EEEmon=5 Where Etos=2022", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "7.77"
        GoTo PrgEnd
ConvErr:
        If Err.Number = -2147217900 Then
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
PrgEnd:
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Adds an eight-character EpidDat text column to ErgDates and blanks it on all existing rows.
    ''' </summary>
    Private Sub Conv778()
        On Error GoTo ConvErr

        ' Jet takes text(8) with the COLUMN keyword; the other engine takes char(8) without it.
        If Appl.AccSql = AccessType.msJet Then
            MisCon.Execute("ALTER TABLE ErgDates Add COLUMN EpidDat text(8)", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE ErgDates Add EpidDat char(8)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Setting '' gives every existing row a value rather than Null.
        MisCon.Execute("Update ErgDates Set EpidDat=''", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "7.79"
        GoTo PrgEnd
ConvErr:
        If Err.Number = -2147217900 Then
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
PrgEnd:
        On Error GoTo 0
    End Sub

End Module
