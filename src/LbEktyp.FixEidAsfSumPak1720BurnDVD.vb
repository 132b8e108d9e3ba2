' Derives a two-digit code from a result row, sums three KinsApd totals for that row over a fixed
' five-month window, and writes the folder tree C:\Csl01 to the first disc recorder that succeeds.
' FixEidAsf and SumPak1720 both read the caller's open Recordset by position, some fields counted
' from the end, so they depend on its column layout. SumPak1720 adds to the caller's counters
' rather than resetting them. BurnDVD relies on its error handler to move on to the next recorder
' after a failed write.
Imports ADODB
Imports IMAPI2

Partial Module LbEktyp
    Private Sub FixEidAsf(ByRef RstRslt As Recordset, ByRef Eidasf As String, ByVal CodEid As String)

        ' Left-pads the trimmed value to two characters, e.g. "7" becomes "07"; a value already
        ' two characters long is kept as is.
        Eidasf = New String("0"c, 2 - Len(Trim(RstRslt.Fields(RstRslt.Fields.Count - 24).Value))) & Trim(RstRslt.Fields(RstRslt.Fields.Count - 24).Value)
        ' Each later rule overrides the earlier ones, so the order of these checks decides the
        ' final code.
        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "9139" And Trim(RstRslt.Fields(14).Value) = "125" Then Eidasf = "10"
        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "9139" And CodEid = "419000" And Trim(RstRslt.Fields(14).Value) = "103" Then
            ' Compares the year-month prefix as text, so prefixes "200708" through "200711" give
            ' "10" and any other prefix gives "09".
            If Left(RstRslt.Fields(RstRslt.Fields.Count - 31).Value, 6) >= "200708" And Left(RstRslt.Fields(RstRslt.Fields.Count - 31).Value, 6) <= "200711" Then Eidasf = "10" Else Eidasf = "09"
        End If
        If Appl.Quanetia Then
            If Eidasf = "41" And Trim(RstRslt.Fields(14).Value) <> "133" Then Eidasf = "00"
        End If
        If Eidasf = "40" Then Eidasf = "00"
        ' Checked last, so a field 14 value from "023" to "042" (compared as text) blanks the code
        ' whatever the earlier rules set.
        If Trim(RstRslt.Fields(14).Value) >= "023" And Trim(RstRslt.Fields(14).Value) <= "042" Then Eidasf = ""
    End Sub
    Private Sub SumPak1720(ByRef EapoDt As String, ByRef EeosDt As String, ByRef Eapod As Integer, ByRef EergazAx As Integer, ByRef EergodAx As Integer, ByRef RstRslt As Recordset)
        'Αναζήτηση για Πακέτο 17-20
        Dim RstPak As New ADODB.Recordset
        Dim CmdPak As New ADODB.Command
        ' These output date strings are fixed and do not depend on the row.
        EapoDt = "17092013" : EeosDt = "28022014"
        CmdPak.ActiveConnection = MisCon
        CmdPak.CommandText = "Select Sum(Aapod),Sum(AergazAx),Sum(AergodAx)" &
                    " From KinsApd" &
                    " Where Ccode=?" &
                    " And Ecode=?" &
                    " And ((Aetos=? And Amonth=1)" &
                    " Or (Aetos=? And Amonth>=9))"
        ' Parameters are bound by position, so they must be appended in the order of the ?
        ' placeholders.
        CmdPak.Parameters.Append(CmdPak.CreateParameter("Ccode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, RstRslt.Fields(0).Value))
        CmdPak.Parameters.Append(CmdPak.CreateParameter("Ecode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, RstRslt.Fields(1).Value))
        CmdPak.Parameters.Append(CmdPak.CreateParameter("Aetos1", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, , RstRslt.Fields(2).Value))
        ' With field 2 equal to 2014, the query covers September to December 2013 plus January
        ' 2014.
        CmdPak.Parameters.Append(CmdPak.CreateParameter("Aetos2", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, , RstRslt.Fields(2).Value - 1))
        RstPak.Open(CmdPak, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If RstPak.RecordCount > 0 Then
            ' An aggregate query returns one row even when nothing matches, but its sums are then
            ' null, so each is skipped and the counter keeps its value.
            If Not IsDBNull(RstPak.Fields(0).Value) Then _
                    Eapod = Eapod + RstPak.Fields(0).Value
            If Not IsDBNull(RstPak.Fields(1).Value) Then _
                     EergazAx = EergazAx + (RstPak.Fields(1).Value)
            If Not IsDBNull(RstPak.Fields(2).Value) Then _
                     EergodAx = EergodAx + (RstPak.Fields(2).Value)
        End If
        RstPak.Close() : RstPak = Nothing
        CmdPak = Nothing
    End Sub

    Private Sub BurnDVD()
        Dim DiscMaster As MsftDiscMaster2
        Dim DiscRecorder As MsftDiscRecorder2
        Dim DiscFormatData As MsftDiscFormat2Data
        Dim IFileSystemImage As IMAPI2FS.MsftFileSystemImage
        Dim Result As IMAPI2.IStream
        Dim Burned As Boolean
        Dim i As Byte
        On Error GoTo L1
        DiscMaster = CreateObject("IMAPI2.MsftDiscMaster2")
        If DiscMaster.Count <> 0 And DiscMaster.IsSupportedEnvironment Then
            i = 0
            Do
                ' Reset before each attempt; the error handler sets it to True, so it stays False
                ' only when the write finished without error.
                Burned = False
                'Recorder
                DiscRecorder = CreateObject("IMAPI2.MsftDiscRecorder2")
                DiscRecorder.InitializeDiscRecorder(DiscMaster.Item(i))
                'FileSystemImage
                IFileSystemImage = CreateObject("IMAPI2FS.MsftFileSystemImage")
                IFileSystemImage.ChooseImageDefaults(DiscRecorder.ActiveDiscRecorder)
                IFileSystemImage.Root.AddTree("C:\Csl01", False)
                Result = IFileSystemImage.CreateResultImage.ImageStream
                'FormatData
                DiscFormatData = CreateObject("IMAPI2.MsftDiscFormat2Data")
                DiscFormatData.Recorder = DiscRecorder
                DiscFormatData.ClientName = "APD"
                DiscFormatData.Write(Result)
                ' A successful write ends the loop; after a failure, execution resumes here with
                ' Burned True and moves on to the next recorder.
                If Burned = False Then Exit Do
                i = i + 1
            Loop While i <= DiscMaster.Count - 1
            ' Ejects from the recorder of the last attempt, which is the one whose write
            ' succeeded.
            DiscRecorder.EjectMedia()
            ErrMess(27, "", "", 0)
            DiscFormatData = Nothing : Result = Nothing : IFileSystemImage = Nothing : DiscRecorder = Nothing
        Else
            MsgBox("Δεν υπάρχουν μονάδες εγγραφής CD-DVD", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If
        GoTo L2
L1:
        ' Resume Next continues with the statement after the one that failed; when the failing
        ' recorder is the last one, the error text is shown and the loop is abandoned.
        Burned = True
        If i < DiscMaster.Count - 1 Then
            Resume Next
        End If
        MsgBox(Err.Description)
L2:
        DiscMaster = Nothing
        On Error GoTo 0
    End Sub

End Module
