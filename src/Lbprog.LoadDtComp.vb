' Loads company settings and employee lookup data from the database into the shared GlComp object
' and into Kinrec records passed by reference. Every loader builds its query through ParamCommand
' on the shared MisCon connection, opens a read-only keyset recordset, and copies columns by their
' position in the select list. A blank code skips the query, and a code with no matching row
' resets the target fields to empty strings, zeros or their stated defaults. The company query
' concatenates the Etos value directly into the SQL, while every code value travels as a
' positional parameter.
Partial Module Lbprog

    ''' <summary>
    ''' Appends each value as a positional input parameter in the order given, so the values must
    ''' match the order of the question marks in Sql. A Nothing value becomes an empty string
    ''' through the concatenation. The size is the text length with a floor of one, so an empty
    ''' string still gets a valid parameter size.
    ''' </summary>
    Private Function ParamCommand(ByVal Sql As String, ByVal ParamArray Values() As String) As ADODB.Command
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        For Each Value As String In Values
            Cmd.Parameters.Append(Cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(Value & ""), 1), Value & ""))
        Next
        Return Cmd
    End Function

    ''' <summary>
    ''' Fills GlComp for one company. The holiday column comes from a subquery filtered by the given
    ''' Etos, so it belongs to that year only.
    ''' </summary>
    Public Sub LoadDtComp(ByVal Ccode As String, ByVal Etos As Short)
        'Diavazei to Dtcmix gia sygkekrimeno Company
        'Gia ta IstDat kai Kadikous elegxei an prepei na diavasei toy Etoys
        Dim Ergat As New ADODB.Recordset
        ' A blank code leaves GlComp as it was, without even initializing it.
        If Trim(Ccode) = "" Then Exit Sub
        ' Resets GlComp before either branch, so fields the branches below do not assign keep
        ' whatever Initialize set.
        GlComp.Initialize()
        Ergat.Open(ParamCommand("Select Coikodom,CaytoDays,CypolYper," &
                         "(Select Cargies From Argies Where Argies.Ccode=Company.Ccode And Cetos=" & Etos & "),CxarOga,Cstrogg," &
                         "ClockEtos,ClockMon,Cactive,CuseKlash,CorMhn,CorEtos,Ckad,CdoroCalc,CsynApo,CsynEos,Cadia20," &
                         "CnomMorf From Company Left Outer Join CompRest On Company.Ccode=CompRest.Ccode Where Company.Ccode=?", Trim(Ccode)), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' A keyset cursor reports a real count, so zero here means no company row matched.
        If Ergat.RecordCount > 0 Then
            GlComp.Coikodom = Ergat.Fields(0).Value                                          'Kodikos Oikodomis =0 Coin, 1 Own
            GlComp.CaytoDays = Ergat.Fields(1).Value                                       'Cautomatic days reduction (for typu=3, Cfiris) of vasiki for Teriwn Yperorari=1 Ish meiwsh, 0 Analogh meiwsh
            GlComp.CypolYper = Ergat.Fields(2).Value                                       'Ipologismos Ypaxri omadon yperorias=1 analogia aytwn, 0 oute k an exoun ginei
            GlComp.Cxaroga = Ergat.Fields(4).Value
            GlComp.Cstrogg = Ergat.Fields(5).Value
            GlComp.ClockEtos = Ergat.Fields(6).Value
            GlComp.ClockMon = Ergat.Fields(7).Value
            GlComp.Cactive = Ergat.Fields(8).Value
            GlComp.CuseKlash = Ergat.Fields(9).Value                                      'Xrisimopoihsh Positios Evresis 1=Ai mera Argies sto Trexon Klash, 0 Oxi
            GlComp.CorMhn = Ergat.Fields(10).Value
            GlComp.CorEtos = Ergat.Fields(11).Value
            ' Field 12 holds two four-character codes side by side: characters one to four go to
            ' Ckad(0) and five to eight to Ckad(1), each trimmed.
            GlComp.Ckad(0) = Trim(Mid(Ergat.Fields(12).Value, 1, 4))
            GlComp.Ckad(1) = Trim(Mid(Ergat.Fields(12).Value, 5, 4))
            GlComp.CdoroCalc = Ergat.Fields(13).Value                                  'Kanona pliromis err Apost kai gif = 0 Antistoixa/ 1 Klishs/ 2 Argias
            GlComp.Cadia20 = Ergat.Fields(16).Value                                   'Argia 20 Ioynioy 0=Xrewstikh, 1=Wrario
            GlComp.CnomMorf = Ergat.Fields(Max4d40hDays).Value
            ' OADate zero stands for an unset date and is kept when the text columns below are
            ' null or blank.
            GlComp.CsynApo = Date.FromOADate(0)
            GlComp.CsynEos = Date.FromOADate(0)
            If IsDBNull(Ergat.Fields(14).Value) = False Then
                ' The eight-character text is split into two, two and four characters joined with
                ' slashes, so CDate reads it as day, month and year in the current culture's
                ' order.
                If Trim(Ergat.Fields(14).Value) <> "" Then GlComp.CsynApo = CDate(Mid(Ergat.Fields(14).Value, 1, 2) & "/" & Mid(Ergat.Fields(14).Value, 3, 2) & "/" & Mid(Ergat.Fields(14).Value, 5, 4))
            End If
            If IsDBNull(Ergat.Fields(15).Value) = False Then
                If Trim(Ergat.Fields(15).Value) <> "" Then GlComp.CsynEos = CDate(Mid(Ergat.Fields(15).Value, 1, 2) & "/" & Mid(Ergat.Fields(15).Value, 3, 2) & "/" & Mid(Ergat.Fields(15).Value, 5, 4))
            End If
            ' Thirty eight-character slots are packed into one string. Slot c starts at c*8+1, so
            ' slot 2 covers characters 17 to 24. A null column leaves the values from Initialize.
            If IsDBNull(Ergat.Fields(3).Value) = False Then
                For c As Byte = 0 To 29
                    GlComp.Cargies(c) = Trim(Mid(Ergat.Fields(3).Value, c * 8 + 1, 8))
                Next
            End If
        Else
            ' Without a company row, every listed field is set to zero or empty except Cadia20,
            ' which defaults to 1.
            GlComp.Coikodom = 0
            GlComp.CaytoDays = 0
            GlComp.CypolYper = 0
            GlComp.ClockEtos = 0
            GlComp.ClockMon = 0
            GlComp.Cactive = 0
            GlComp.CuseKlash = 0
            GlComp.CorMhn = 0
            GlComp.CorEtos = 0
            GlComp.Ckad(0) = ""
            GlComp.Ckad(1) = ""
            GlComp.CdoroCalc = 0
            GlComp.Cadia20 = 1
            For c As Byte = 0 To 29
                GlComp.Cargies(c) = ""
            Next
        End If
        Ergat.Close()
        Ergat = Nothing
    End Sub
    ''' <summary>
    ''' Loads the named work schedule into Kin. When Original is False, the existing Iores hours are
    ''' kept and only the description, the flag and the Odial data are refreshed.
    ''' </summary>
    Public Sub LoadKinOrario(ByRef Kin As Kinrec, Optional ByVal Original As Boolean = True)
        Dim Ergas As New ADODB.Recordset
        Dim Ior2 As Byte
        Dim Ior4 As Single
        ' A blank schedule code clears the hours and Odial data without querying. Is4d40h is left
        ' untouched here.
        If Trim(Kin.Iorario) = "" Then
            Kin.IorarioLekt = ""
            For c1 As Short = 0 To 6
                Kin.Iores(c1, 0) = ""
                Kin.Iores(c1, 1) = ""
                Kin.Iores(c1, 2) = ""
                Kin.Iores(c1, 3) = ""
                Kin.IdialOres(c1, 0) = "" : Kin.IdialOres(c1, 1) = ""
            Next
            Kin.Idial = "" : Kin.IdialIncl = False
        Else
            Ergas.Open(ParamCommand("Select Oper,Oores,Odial,OdialOres,OdialIncl From Orario Where Ocode=?", Kin.Iorario), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Ergas.RecordCount > 0 Then
                ' The last argument turns the numeric OdialIncl column into a Boolean by comparing
                ' it with 1.
                CntDaysHours(Ior2, Ior4, Ergas.Fields(1).Value, Kin.I45, Ergas.Fields(3).Value, Ergas.Fields(2).Value, Ergas.Fields(4).Value = 1)
                ' Is4d40h is true only when the day and hour counts left in Ior2 and Ior4 are
                ' exactly 4 and 40, and both Ifull and Iplhres equal 1.
                Kin.Is4d40h = (Ior2 = 4 And Ior4 = 40 And Kin.Ifull = 1 And Kin.Iplhres = 1)
                Kin.IorarioLekt = Ergas.Fields(0).Value
                If Original = True Then                          'Oi prwtoyses wres me xreosi
                    For c1 As Short = 0 To 6
                        ' Oores stores ten characters per weekday for c1 from 0 to 6, as two
                        ' five-character slots, with a second block 70 characters further on. For
                        ' c1 = 1 the reads are characters 11-15, 16-20, 81-85 and 86-90.
                        Kin.Iores(c1, 0) = Trim(Mid(Ergas.Fields(1).Value, c1 * 10 + 1, 5))
                        Kin.Iores(c1, 1) = Trim(Mid(Ergas.Fields(1).Value, c1 * 10 + 6, 5))
                        Kin.Iores(c1, 2) = Trim(Mid(Ergas.Fields(1).Value, c1 * 10 + 71, 5))
                        Kin.Iores(c1, 3) = Trim(Mid(Ergas.Fields(1).Value, c1 * 10 + 76, 5))
                    Next
                End If
                For c1 As Short = 0 To 6
                    ' OdialOres uses the same ten-characters-per-day layout as the first block of
                    ' Oores.
                    Kin.IdialOres(c1, 0) = Trim(Mid(Ergas.Fields(3).Value, c1 * 10 + 1, 5))
                    Kin.IdialOres(c1, 1) = Trim(Mid(Ergas.Fields(3).Value, c1 * 10 + 6, 5))
                Next
                Kin.Idial = Ergas.Fields(2).Value : Kin.IdialIncl = (Ergas.Fields(4).Value = 1)
            Else
                ' An unknown schedule code is erased, so later calls take the blank-code branch.
                Kin.Iorario = ""
                Kin.IorarioLekt = ""
                Kin.Is4d40h = False
                For c1 As Short = 0 To 6
                    Kin.Iores(c1, 0) = ""
                    Kin.Iores(c1, 1) = ""
                    Kin.Iores(c1, 2) = ""
                    Kin.Iores(c1, 3) = ""
                    Kin.IdialOres(c1, 0) = "" : Kin.IdialOres(c1, 1) = ""
                Next
                Kin.Idial = "" : Kin.IdialIncl = False
            End If
            Ergas.Close() : Ergas = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Index selects one slot in Kin's parallel arrays. IstDat chooses between the Iepid arrays,
    ''' which get only a description, and the Kep arrays, which get the full row.
    ''' </summary>
    Public Sub LoadKinEpi(ByRef Kin As Kinrec, ByVal Index As Short, Optional ByRef IstDat As Boolean = False)
        Dim Ergas As New ADODB.Recordset
        If IstDat = True Then
            If Trim(Kin.IepidCod(Index)) = "" Then
                Kin.IepidLekt(Index) = ""
                Kin.IepidAxia(Index) = 0 'Apotelesma ByVal
                Exit Sub
            Else
                ' Fills only the description. IepidAxia stays as the caller set it when the code
                ' is found.
                Ergas.Open(ParamCommand("Select Epper From Epi Where Epcode=?", Kin.IepidCod(Index)), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Ergas.RecordCount > 0 Then
                    Kin.IepidLekt(Index) = Ergas.Fields(0).Value
                Else
                    ' An unmatched code is cleared along with its value.
                    Kin.IepidCod(Index) = "" : Kin.IepidLekt(Index) = "" : Kin.IepidAxia(Index) = 0 'Ana8ewrisi apotelesmatos
                End If
            End If
        Else
            If Trim(Kin.KepidCod(Index)) = "" Then
                Kin.KepidLekt(Index) = ""
                Kin.KepAsf(Index) = 0
                Kin.KepFmy(Index) = 0
                Kin.KepTakt(Index) = 0
                Kin.KepEfap(Index) = 0
                Kin.KepYper(Index) = 0
                Kin.KepType(Index) = 0
                Kin.KepVar(Index) = ""
                Kin.KepEpi(Index) = ""
                Kin.KepPoso(Index) = 0
                Kin.KepEidos(Index) = 0
                Kin.KepPos(Index) = 0
                ' Slot Index maps to Ktakt(Index + 12), so slot 0 writes Ktakt(12). A blank code
                ' sets that entry to 1 rather than 0.
                Kin.Ktakt(Index + 12) = 1 'Takt se olon
                Kin.KepAll(Index) = 0
                Kin.KepMax(Index) = 0
                Kin.KepBebApod(Index) = 0
                Kin.KepThl(Index) = 0
                Exit Sub
            Else
                ' Select * makes every position below depend on the Epi column order. Positions 2,
                ' 17 and 18 are not read.
                Ergas.Open(ParamCommand("Select * From Epi Where Epcode=?", Kin.KepidCod(Index)), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Ergas.RecordCount > 0 Then
                    Kin.KepidLekt(Index) = Ergas.Fields(1).Value
                    Kin.KepAsf(Index) = Ergas.Fields(3).Value
                    Kin.KepFmy(Index) = Ergas.Fields(4).Value
                    Kin.KepTakt(Index) = Ergas.Fields(5).Value
                    Kin.KepEfap(Index) = Ergas.Fields(6).Value
                    Kin.KepYper(Index) = Ergas.Fields(7).Value
                    Kin.KepType(Index) = Ergas.Fields(8).Value
                    Kin.KepVar(Index) = Ergas.Fields(9).Value
                    Kin.KepEpi(Index) = Ergas.Fields(10).Value
                    Kin.KepPoso(Index) = Ergas.Fields(11).Value
                    Kin.KepPos(Index) = Ergas.Fields(12).Value
                    Kin.KepEidos(Index) = Ergas.Fields(13).Value
                    Kin.KepAll(Index) = Ergas.Fields(14).Value
                    Kin.KepMax(Index) = Ergas.Fields(15).Value
                    Kin.KepBebApod(Index) = Ergas.Fields(16).Value
                    Kin.KepThl(Index) = Ergas.Fields(19).Value
                    ' An IypalOrom of 6 forces the Ktakt entry to 1 whatever KepTakt holds.
                    If Kin.IypalOrom = 6 Then
                        Kin.Ktakt(Index + 12) = 1
                    Else
                        Kin.Ktakt(Index + 12) = Kin.KepTakt(Index)
                    End If
                Else              'Ana8ewrisi apotelesmatos
                    Kin.KepidCod(Index) = "" : Kin.KepidLekt(Index) = "" : Kin.KepAsf(Index) = 0 : Kin.KepFmy(Index) = 0 : Kin.KepTakt(Index) = 0
                    Kin.KepEfap(Index) = 0 : Kin.KepYper(Index) = 0 : Kin.KepType(Index) = 0 : Kin.KepVar(Index) = "" : Kin.KepEpi(Index) = ""
                    Kin.KepPoso(Index) = 0 : Kin.KepEidos(Index) = 0 : Kin.KepPos(Index) = 0 : Kin.Ktakt(Index + 12) = 1 : Kin.KepAll(Index) = 0
                    Kin.KepMax(Index) = 0 : Kin.KepBebApod(Index) = 0 : Kin.KepThl(Index) = 0
                End If
            End If
        End If
        Ergas.Close()
        Ergas = Nothing
    End Sub
    ''' <summary>
    ''' Sets the description for the pair of Ikad and IkadEid codes, and needs both codes to be
    ''' non-blank before it queries.
    ''' </summary>
    Public Sub LoadKinKadEid(ByRef Kin As Kinrec)
        Dim Ergas As New ADODB.Recordset
        If Trim(Kin.Ikad) = "" Or Trim(Kin.IkadEid) = "" Then
            Kin.IkadEidLekt = ""
        Else
            ' Both codes must match in KadEidRel, and the inner join also drops rows with no
            ' KadEid entry.
            Ergas.Open(ParamCommand("Select KadEidRel.*,KadEid.EidPer From KadEidRel Inner Join KadEid On KadEidRel.EidCode=KadEid.EidCode Where KadEidRel.Kadcode=? And KadEidRel.EidCode=?", Kin.Ikad, Kin.IkadEid), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Ergas.RecordCount > 0 Then
                ' Column 3 is taken by position from KadEidRel.* followed by EidPer, so it depends
                ' on the KadEidRel column layout.
                Kin.IkadEidLekt = Ergas.Fields(3).Value
            Else
                Kin.IkadEidLekt = ""
            End If
            Ergas.Close()
            Ergas = Nothing
        End If
    End Sub

End Module
