' Writes one UTF-8 XML file of AnaggeliaE3 records for the company in Ccode. There is one record
' per employee who has an ErgDates row with Dpros inside the HmPros range and who is marked in
' Lbprog.ScrStr, or every such employee when ScrStr is empty. RstRslt lists the Ccode/Ecode pairs
' in Eepon order, and RstDat(0) loads one joined detail row per employee. RstDat(1) is reopened in
' turn for the Ergaz pay inputs, the ErgIst rate rows and the replacement lookup. File number 1 is
' opened on the first selected employee and released in the ExitSub block on every exit.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Public Class PrtMazYEKA
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Runs the whole export in one pass: one selection query, then a loop that, for each marked
    ''' row, opens the detail query, writes all of that employee's elements and closes the detail
    ''' recordset. The element order in the file is simply the order of the PrintLine calls between
    ''' &lt;AnaggeliaE3&gt; and &lt;/AnaggeliaE3&gt;, so a new field is added by placing its
    ''' PrintLine at the matching position.
    ''' </summary>
    Private Sub WrtAnagPros()

        'αναγγελλει προσληψεις
        Dim HmeA(1) As String
        ' hour is reused. It first holds the weekday index of the Pros date and then serves as the
        ' For loop counter over the seven day slots of Oores.
        Dim hour As Short
        ' KadYpo becomes True once the file is open and the root line is written. It gates the
        ' one-time header, and after the loop it gates the closing root tag, message 43 and the
        ' dialog.
        Dim KadYpo As Boolean
        ' RecCnt is the 1-based position of the current RstRslt row and picks that row's character
        ' from Lbprog.ScrStr.
        Dim RecCnt As Integer
        ' Tot is the pay figure read after GetApodoxes, and a zero value stops the export. It is
        ' never overwritten by the formulas, so the hourly block can reuse it after Apod has been
        ' changed.
        Dim Tot As Integer
        ' Apod starts as a copy of Tot. It is then replaced by the monthly formula of whichever
        ' EypalOrom case applies and printed divided by 100.
        Dim Apod As Integer
        ' SpPos is the position of the first space in Lepon, or one past its last character when
        ' Lepon has no space.
        Dim SpPos As Short
        ' TmpStr is scratch text shared by the formatted pay, the weekly schedule label and the
        ' break length in minutes. Each use overwrites it or resets it to empty first.
        Dim TmpStr As String
        ' WeekDays and WeekHours are read back after CntDH. WeekHours is printed to one decimal
        ' and multiplies the hourly rate in the monthly pay, and WeekDays = 6 rules out the 1.2
        ' divisor.
        Dim WeekDays As Byte
        Dim WeekHours As Single
        ' The hour and minute parts of Odial are held as Byte values, so each intermediate result
        ' must stay within 0-255.
        Dim HrApo, MnApo, HrEws, MnEws As Byte
        'πινακας ανοιγμενων πινακων
        Dim RstDat(1) As ADODB.Recordset

        ' RstErg becomes RstDat(0), the per-employee detail recordset built from ErgRest and its
        ' joins.
        Dim RstErg As New ADODB.Recordset

        ' RstHorAp becomes RstDat(1). It is reopened for each secondary lookup and closed right
        ' after, so only one of its queries is open at a time.
        Dim RstHorAp As New ADODB.Recordset

        ' ReDim must stay before the two assignments; placed after them, it would discard them.
        ReDim RstDat(1)

        ' RstDat(0) and RstErg refer to the same Recordset object, so opening or closing through
        ' either name affects both.
        RstDat(0) = RstErg

        ' RstDat(1) is the same object as RstHorAp. Every Open on it below is paired with a Close
        ' before the next Open, since an ADO Recordset that is already open cannot be opened
        ' again.
        RstDat(1) = RstHorAp

        'μηνας και ετος προς ερευνα
        HmeA(0) = Trim(Mid(HmPros(0).Text, 7, 4) & Mid(HmPros(0).Text, 4, 2) & Mid(HmPros(0).Text, 1, 2))
        ' Both bounds are compared as text against Dpros in the query. They therefore order
        ' correctly only when Dpros is stored in the same eight-digit year-month-day form and the
        ' boxes hold the full dd/mm/yyyy layout.
        HmeA(1) = Trim(Mid(HmPros(1).Text, 7, 4) & Mid(HmPros(1).Text, 4, 2) & Mid(HmPros(1).Text, 1, 2))

        ' Any runtime error shows its message and then falls into the ExitSub cleanup.
        On Error GoTo AvizeEn

        ' Eepon ordering fixes which row RecCnt points at, so the character positions in
        ' Lbprog.ScrStr are read against this order.
        Sql = "Select Ccode,Ecode " & "From Ergaz " & "Where Eoikodom=0 And EypalOrom<=2 And Ccode='" & SqlQuote(Trim(Ccode.Text)) & "' " & "And Exists (Select Ccode From ErgDates " & "Where Dpros>='" & SqlQuote(HmeA(0)) & "' And Dpros<='" & SqlQuote(HmeA(1)) & "' And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode) Order By Eepon"

        ' A static cursor is needed for RecordCount. A forward-only ADO cursor reports -1.
        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        ' With no matching rows the whole block is skipped, and the run reaches ExitSub without
        ' creating a file or showing a message.
        If RstRslt.RecordCount > 0 Then

            ' MoveFirst positions on the first employee in Eepon order, which is the row that
            ' RecCnt 1 refers to.
            RstRslt.MoveFirst()

            ' Mid counts from 1, so the first row reads character 1 of Lbprog.ScrStr.
            RecCnt = 1

            ' The loop is tested at its end. That works because RecordCount > 0 means MoveFirst
            ' has left a current row for the first pass.
            Do

                ' And binds tighter than Or, so this reads (character RecCnt is "1" And ScrStr is
                ' not empty) Or ScrStr is empty. An empty selection string therefore exports every
                ' row.
                If Mid(Lbprog.ScrStr, RecCnt, 1) = "1" And Lbprog.ScrStr <> "" Or Lbprog.ScrStr = "" Then

                    'αν δεν το εχω ανοίξει

                    If Not KadYpo Then

                        ' Every result row has the same Ccode because of the query filter, so one
                        ' file opened once per run holds all announcements.
                        FlExtName = "C:\" & Trim(RstRslt.Fields(0).Value) & ".xml"

                        ' When GetFile returns False, the run ends before anything is written.
                        If GetFile(Trim(RstRslt.Fields(0).Value), "") Then

                            ' OpenMode.Output creates the file or truncates an existing one of the
                            ' same name. OpenShare.LockWrite keeps other processes from writing to
                            ' it while the export runs.
                            FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

                            ' Nothing may be printed before this line: the three leading
                            ' characters and the declaration must open the file.
                            PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=""1.0"" encoding=""utf-8""?>")

                            ' The root carries the default namespace. Each AnaggeliaE3 child
                            ' resets it with an empty xmlns, so the records and their fields are
                            ' written without a namespace.
                            PrintLine(1, "<AnaggeliesE3 xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns=""http://www.yeka.gr/E3"">")

                            ' KadYpo is set only after the declaration and root line are written,
                            ' so the closing root tag after the loop always has a matching opening
                            ' tag.
                            KadYpo = True

                        Else

                            ' GetFile returning False leaves KadYpo False, and the ExitSub block
                            ' then does the cleanup with nothing written.
                            GoTo ExitSub

                        End If

                    End If


                    ' Columns after ErgRest.* are read by offset from the end, so Fields.Count - n
                    ' names the (57 - n)th item of the 56-column explicit list. For example, -56
                    ' OdialIncl, -55 YweekAp, -54 Orario.Ocode, -53 EapolTyp, -52 Lmemo, -51 E45,
                    ' -50 OaedCode, -49 SepeCode, -48 KoinCode, -47 EcalcType, -46 Eorism, -45
                    ' EamoibTekm, -44 Efull, -43 Eplhres, -42 Phmeres, -41 Eweek, -40 EypalOrom,
                    ' -13 Pros, -12 Odial, -11 Oores, -4 Lepon, -1 Yafm. Adding, removing or
                    ' reordering any column in that list shifts every one of these offsets.
                    ' ErgRest columns are read by ordinal from the front instead.
                    RstDat(0).Open("Select ErgRest.*,OdialIncl,YweekAp,Orario.Ocode,Ergaz.EapolTyp,Company.Lmemo,Ergaz.E45,Ypo.OaedCode,Ypo.SepeCode,Ypo.KoinCode,EcalcType," & "Eorism,EamoibTekm,Efull,Eplhres,Phmeres,Eweek,EypalOrom,EaaAlod,EdtAlod,EkadEid,EkladProyp,EgenProyp,Ethl1,Etk," & "Eodos,Earithm,EaaAnhl,Eamk,EariMhtr,Etekna,Eoikokat,Eepon,Eonoma+Eonoma1,EeponPat,EonomPat,EeponMht,EonomMht," & "EtoposGen,EhmgenDt,Egenos,Etaft,Eafm,(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Apox," & "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Pros,Orario.Odial,Orario.Oores,Ypo.Ypar," & "Ypo.YkadEfor,CkadEfor,CergOrg,CikaCode,CikaPass,Lepon,Lodos,Lafm,Yafm" & " From " &
                        "(((ErgRest " &
                        "Inner Join Ergaz On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) " &
                        "Inner Join Company On ErgRest.Ccode=Company.Ccode) " &
                        "Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode) " &
                        "Inner Join Orario On Ergaz.Eorario=Orario.Ocode " &
                        "Where ErgRest.Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "' And ErgRest.Ecode='" & SqlQuote(RstRslt.Fields(1).Value) & "'", _
                                    MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

                    ' No joined row ends the whole run through ErrMess 99.
                    If RstDat(0).RecordCount > 0 Then

                        ' IkaCode and IkaPass come from CikaCode and CikaPass, the sixth and fifth
                        ' columns from the end of the explicit list.
                        LbEktyp.IkaCode = RstDat(0).Fields(RstDat(0).Fields.Count - 6).Value

                        LbEktyp.IkaPass = RstDat(0).Fields(RstDat(0).Fields.Count - 5).Value

                        ' Only the second character of Lmemo is used. LbEktyp keeps the values of
                        ' the last exported employee.
                        LbEktyp.CodYeka = Val(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 52).Value, 2, 1))

                        ' Each employee gets its own AnaggeliaE3 element. It is opened here and
                        ' closed after the attachment elements near the end of this block.
                        PrintLine(1, "<AnaggeliaE3 xmlns="""">")

                        ' f_aa_pararthmatos takes Ypar, the tenth column from the end, from the
                        ' Ypo row that is joined on Ergaz.Eypo.
                        PrintLine(1, "<f_aa_pararthmatos>" & Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 10).Value) & "</f_aa_pararthmatos>")

                        ' ArProt(0) and ArProtDat(0) are form fields, so every record in the file
                        ' carries the same protocol pair. The number goes through ConvStrUtf,
                        ' while the date is written exactly as typed.
                        If Trim(ArProt(0).Text) <> "" Then
                            PrintLine(1, "<f_rel_protocol>" & ConvStrUtf(Trim(ArProt(0).Text)) & "</f_rel_protocol>")
                        Else
                            PrintLine(1, "<f_rel_protocol></f_rel_protocol>")
                        End If

                        ' A blank date writes an open and close pair rather than a self-closing
                        ' element, the same as the protocol number above.
                        If Trim(ArProtDat(0).Text) <> "" Then
                            PrintLine(1, "<f_rel_date>" & Trim(ArProtDat(0).Text) & "</f_rel_date>")
                        Else
                            PrintLine(1, "<f_rel_date></f_rel_date>")
                        End If

                        ' SepeCode (Count - 49) and OaedCode (Count - 50) are written trimmed with
                        ' no empty-element branch, so a blank value gives an empty pair.
                        PrintLine(1, "<f_ypiresia_sepe>" & Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 49).Value) & "</f_ypiresia_sepe>")

                        PrintLine(1, "<f_ypiresia_oaed>" & Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 50).Value) & "</f_ypiresia_oaed>")

                        ' CergOrg (Count - 7) goes through ConvStrUtf only when it is non-blank;
                        ' otherwise a self-closing element is sent.
                        If Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 7).Value) <> "" Then
                            'επειδη ετσι το θελει το yeka
                            PrintLine(1, "<f_ergodotikh_organwsh>" & ConvStrUtf(Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 7).Value)) & "</f_ergodotikh_organwsh>")
                        Else
                            PrintLine(1, "<f_ergodotikh_organwsh/>")
                        End If

                        ' CkadEfor holds fixed 12-character slots. Characters 1-2 and 4-5 are
                        ' joined, dropping the character at 3, so a value like 12.34 becomes 1234.
                        ' The two secondary codes sit at 13-17 and 25-29.
                        PrintLine(1, "<f_kad_kyria>" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 8).Value, 1, 2) & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 8).Value, 4, 2) & "</f_kad_kyria>")

                        ' The Trim test covers both halves of the slot, so the code is written
                        ' when either pair is non-blank. For example, characters 13-17 holding
                        ' 45.20 give 4520.
                        If Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 8).Value, 13, 2) & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 8).Value, 16, 2)) <> "" Then
                            PrintLine(1, "<f_kad_deyt_1>" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 8).Value, 13, 2) & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 8).Value, 16, 2) & "</f_kad_deyt_1>")
                        Else
                            PrintLine(1, "<f_kad_deyt_1/>")
                        End If

                        If Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 8).Value, 25, 2) & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 8).Value, 28, 2)) <> "" Then
                            PrintLine(1, "<f_kad_deyt_2>" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 8).Value, 25, 2) & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 8).Value, 28, 2) & "</f_kad_deyt_2>")
                        Else
                            PrintLine(1, "<f_kad_deyt_2/>")
                        End If

                        PrintLine(1, "<f_kad_deyt_3/>")

                        PrintLine(1, "<f_kad_deyt_4/>")

                        ' YkadEfor (Count - 9) uses the same layout of characters 1-2 plus 4-5 as
                        ' the main code, so 47.11 becomes 4711.
                        PrintLine(1, "<f_kad_pararthmatos>" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 9).Value, 1, 2) & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 9).Value, 4, 2) & "</f_kad_pararthmatos>")

                        ' KoinCode (Count - 48) is sent trimmed and unconverted.
                        PrintLine(1, "<f_kallikratis_pararthmatos>" & Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 48).Value) & "</f_kallikratis_pararthmatos>")

                        ' Eepon (Count - 25) and the joined Eonoma+Eonoma1 (Count - 24) are
                        ' written even when blank.
                        PrintLine(1, "<f_eponymo>" & ConvStrUtf(Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 25).Value)) & "</f_eponymo>")

                        PrintLine(1, "<f_onoma>" & ConvStrUtf(Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 24).Value)) & "</f_onoma>")

                        ' Optional surnames use a self-closing element when blank. The matching
                        ' first names below are written unconditionally as open and close pairs.
                        If Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 23).Value) <> "" Then
                            PrintLine(1, "<f_eponymo_patros>" & ConvStrUtf(Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 23).Value)) & "</f_eponymo_patros>")
                        Else
                            PrintLine(1, "<f_eponymo_patros/>")
                        End If

                        PrintLine(1, "<f_onoma_patros>" & ConvStrUtf(Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 22).Value)) & "</f_onoma_patros>")

                        If Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 21).Value) <> "" Then
                            PrintLine(1, "<f_eponymo_mitros>" & ConvStrUtf(Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 21).Value)) & "</f_eponymo_mitros>")
                        Else
                            PrintLine(1, "<f_eponymo_mitros/>")
                        End If

                        PrintLine(1, "<f_onoma_mitros>" & ConvStrUtf(Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 20).Value)) & "</f_onoma_mitros>")

                        ' EtoposGen (Count - 19) goes through ConvStrUtf when non-blank.
                        If Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 19).Value) <> "" Then
                            PrintLine(1, "<f_topos_gennhshs>" & ConvStrUtf(Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 19).Value)) & "</f_topos_gennhshs>")
                        Else
                            PrintLine(1, "<f_topos_gennhshs/>")
                        End If

                        ' Stored dates here are ddmmyyyy and become dd/mm/yyyy. Pros and Apox
                        ' below are yyyymmdd instead and are reordered differently.
                        PrintLine(1, "<f_birthdate>" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 18).Value, 1, 2) & "/" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 18).Value, 3, 2) & "/" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 18).Value, 5, 4) & "</f_birthdate>")

                        ' Egenos (Count - 17) is written without Trim or conversion, exactly as
                        ' stored.
                        PrintLine(1, "<f_sex>" & RstDat(0).Fields(RstDat(0).Fields.Count - 17).Value & "</f_sex>")

                        ' Fields(27) is read by ordinal from the ErgRest columns. Its meaning
                        ' depends on the ErgRest column order, not on the explicit list.
                        PrintLine(1, "<f_yphkoothta>" & Trim(RstDat(0).Fields(27).Value) & "</f_yphkoothta>")

                        ' Fields(2) is a packed flag string. Position 1 is a character code minus
                        ' 1, so the character with code 1 writes no element and codes 2-13 map to
                        ' the listed types. An empty Fields(2) makes Asc raise an error, which
                        ' ends the run through AvizeEn.
                        If Asc(Mid(RstDat(0).Fields(2).Value, 1, 1)) - 1 <> 0 Then

                            ' Character codes above 13 give values above 12. Those match no Case
                            ' and, like code 1, write nothing.
                            Select Case Asc(Mid(RstDat(0).Fields(2).Value, 1, 1)) - 1

                                Case 1

                                    ' The identity-type labels are constants, but they pass
                                    ' through ConvStrUtf like user text so they reach the file in
                                    ' the same encoding.
                                    PrintLine(1, "<f_typos_taytothtas>" & ConvStrUtf("ΑΔΠΑΕ") & "</f_typos_taytothtas>")

                                Case 2

                                    PrintLine(1, "<f_typos_taytothtas>" & ConvStrUtf("ΔAT") & "</f_typos_taytothtas>")

                                Case 3

                                    PrintLine(1, "<f_typos_taytothtas>" & ConvStrUtf("ΔΙΑ") & "</f_typos_taytothtas>")

                                Case 4

                                    PrintLine(1, "<f_typos_taytothtas>" & ConvStrUtf("ΕΔΤΟ") & "</f_typos_taytothtas>")

                                Case 5

                                    PrintLine(1, "<f_typos_taytothtas>" & ConvStrUtf("ΤΧΕΕ") & "</f_typos_taytothtas>")

                                Case 6

                                    PrintLine(1, "<f_typos_taytothtas>" & ConvStrUtf("ΒΕΕ") & "</f_typos_taytothtas>")

                                Case 7

                                    PrintLine(1, "<f_typos_taytothtas>" & ConvStrUtf("ΔΔΤΧ") & "</f_typos_taytothtas>")

                                Case 8

                                    PrintLine(1, "<f_typos_taytothtas>" & ConvStrUtf("ΔΕΕ") & "</f_typos_taytothtas>")

                                Case 9

                                    PrintLine(1, "<f_typos_taytothtas>" & ConvStrUtf("ΕΒΝΔ") & "</f_typos_taytothtas>")

                                Case 10

                                    PrintLine(1, "<f_typos_taytothtas>" & ConvStrUtf("ΑΔΑ") & "</f_typos_taytothtas>")

                                Case 11

                                    PrintLine(1, "<f_typos_taytothtas>" & ConvStrUtf("ΒΚΑΕΑΔ") & "</f_typos_taytothtas>")

                                Case 12

                                    PrintLine(1, "<f_typos_taytothtas>" & ConvStrUtf("ΔΑΑ") & "</f_typos_taytothtas>")

                            End Select

                        End If

                        ' Etaft (Count - 16) fills f_ar_taytothtas unconditionally, even when
                        ' blank.
                        PrintLine(1, "<f_ar_taytothtas>" & ConvStrUtf(Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 16).Value)) & "</f_ar_taytothtas>")

                        ' Fields(3) to Fields(19) used below are ErgRest columns read by ordinal.
                        ' The date-like ones are handled as ddmmyyyy text.
                        If Trim(RstDat(0).Fields(3).Value) <> "" Then
                            PrintLine(1, "<f_ekdousa_arxh>" & ConvStrUtf(Trim(RstDat(0).Fields(3).Value)) & "</f_ekdousa_arxh>")
                        Else
                            PrintLine(1, "<f_ekdousa_arxh/>")
                        End If

                        ' Characters 1-2, 3-4 and 5-8 become day/month/year, so eight digits
                        ' DDMMYYYY print as DD/MM/YYYY.
                        If Trim(RstDat(0).Fields(4).Value) <> "" Then
                            PrintLine(1, "<f_date_ekdosis>" & Mid(RstDat(0).Fields(4).Value, 1, 2) & "/" & Mid(RstDat(0).Fields(4).Value, 3, 2) & "/" & Mid(RstDat(0).Fields(4).Value, 5, 4) & "</f_date_ekdosis>")
                        Else
                            PrintLine(1, "<f_date_ekdosis/>")
                        End If

                        If Trim(RstDat(0).Fields(5).Value) <> "" Then
                            PrintLine(1, "<f_date_ekdosis_lixi>" & Mid(RstDat(0).Fields(5).Value, 1, 2) & "/" & Mid(RstDat(0).Fields(5).Value, 3, 2) & "/" & Mid(RstDat(0).Fields(5).Value, 5, 4) & "</f_date_ekdosis_lixi>")
                        Else
                            PrintLine(1, "<f_date_ekdosis_lixi/>")
                        End If


                        'θεση 8
                        PrintLine(1, "<f_res_permit_inst>" & IIf(Val(Mid(RstDat(0).Fields(2).Value, 2, 1)) = 1, "1", "0") & "</f_res_permit_inst>")

                        'θεση 9,10
                        Select Case Asc(Mid(RstDat(0).Fields(2).Value, 3, 1)) - 1

                            ' The character code minus 1 maps to an unordered set of output codes.
                            ' Anything outside 1-18 writes an empty element.
                            Case 1

                                ' For example, a third flag character with code 3 gives 2 after
                                ' the minus 1, and that is sent as 3.
                                PrintLine(1, "<f_res_permit_inst_type>1</f_res_permit_inst_type>")

                            Case 2

                                PrintLine(1, "<f_res_permit_inst_type>3</f_res_permit_inst_type>")

                            Case 3

                                PrintLine(1, "<f_res_permit_inst_type>12</f_res_permit_inst_type>")

                            Case 4

                                PrintLine(1, "<f_res_permit_inst_type>2</f_res_permit_inst_type>")

                            Case 5

                                PrintLine(1, "<f_res_permit_inst_type>10</f_res_permit_inst_type>")

                            Case 6

                                PrintLine(1, "<f_res_permit_inst_type>18</f_res_permit_inst_type>")

                            Case 7

                                PrintLine(1, "<f_res_permit_inst_type>15</f_res_permit_inst_type>")

                            Case 8

                                PrintLine(1, "<f_res_permit_inst_type>13</f_res_permit_inst_type>")

                            Case 9

                                PrintLine(1, "<f_res_permit_inst_type>8</f_res_permit_inst_type>")

                            Case 10

                                PrintLine(1, "<f_res_permit_inst_type>11</f_res_permit_inst_type>")

                            Case 11

                                PrintLine(1, "<f_res_permit_inst_type>17</f_res_permit_inst_type>")

                            Case 12

                                PrintLine(1, "<f_res_permit_inst_type>14</f_res_permit_inst_type>")

                            Case 13

                                PrintLine(1, "<f_res_permit_inst_type>16</f_res_permit_inst_type>")

                            Case 14

                                PrintLine(1, "<f_res_permit_inst_type>9</f_res_permit_inst_type>")

                            Case 15

                                PrintLine(1, "<f_res_permit_inst_type>22</f_res_permit_inst_type>")

                            Case 16

                                PrintLine(1, "<f_res_permit_inst_type>23</f_res_permit_inst_type>")

                            Case 17

                                PrintLine(1, "<f_res_permit_inst_type>20</f_res_permit_inst_type>")

                            Case 18

                                PrintLine(1, "<f_res_permit_inst_type>21</f_res_permit_inst_type>")

                            Case Else

                                ' Values of 0 or below and above 18 send a self-closing element
                                ' here. By contrast, the identity type above writes nothing for
                                ' unmapped values.
                                PrintLine(1, "<f_res_permit_inst_type/>")

                        End Select

                        ' EaaAlod (Count - 39) and EdtAlod (Count - 38) fill the two
                        ' f_res_permit_inst value elements, and EdtAlod is reformatted from
                        ' ddmmyyyy.
                        If Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 39).Value) <> "" Then
                            PrintLine(1, "<f_res_permit_inst_ar>" & ConvStrUtf(Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 39).Value)) & "</f_res_permit_inst_ar>")
                        Else
                            PrintLine(1, "<f_res_permit_inst_ar/>")
                        End If

                        If Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 38).Value) <> "" Then
                            PrintLine(1, "<f_res_permit_inst_lixi>" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 38).Value, 1, 2) & "/" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 38).Value, 3, 2) & "/" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 38).Value, 5, 4) & "</f_res_permit_inst_lixi>")
                        Else
                            PrintLine(1, "<f_res_permit_inst_lixi/>")
                        End If

                        'θεση 11
                        PrintLine(1, "<f_res_permit_ap>" & IIf(Val(Mid(RstDat(0).Fields(2).Value, 4, 1)) = 1, "1", "0") & "</f_res_permit_ap>")

                        'θεση 12
                        Select Case Val(Mid(RstDat(0).Fields(2).Value, 5, 1))

                            ' Digits 1 and 2 pass through unchanged, while 3 and 4 are swapped to
                            ' 4 and 3.
                            Case 1, 2

                                ' Mid returns the stored character itself, so the digit is copied
                                ' as text; a stored 2 prints 2.
                                PrintLine(1, "<f_res_permit_ap_type>" & Mid(RstDat(0).Fields(2).Value, 5, 1) & "</f_res_permit_ap_type>")

                            Case 3

                                PrintLine(1, "<f_res_permit_ap_type>4</f_res_permit_ap_type>")

                            Case 4

                                PrintLine(1, "<f_res_permit_ap_type>3</f_res_permit_ap_type>")

                            Case Else

                                ' Val of a blank or non-digit character is 0, which lands here and
                                ' writes a self-closing element.
                                PrintLine(1, "<f_res_permit_ap_type/>")

                        End Select

                        ' Fields(6) and Fields(7) are written whether or not the flag at position
                        ' 4 of Fields(2) is 1.
                        If Trim(RstDat(0).Fields(6).Value) <> "" Then
                            PrintLine(1, "<f_res_permit_ap_ar>" & ConvStrUtf(Trim(RstDat(0).Fields(6).Value)) & "</f_res_permit_ap_ar>")
                        Else
                            PrintLine(1, "<f_res_permit_ap_ar/>")
                        End If

                        If Trim(RstDat(0).Fields(7).Value) <> "" Then
                            PrintLine(1, "<f_res_permit_ap_lixi>" & Mid(RstDat(0).Fields(7).Value, 1, 2) & "/" & Mid(RstDat(0).Fields(7).Value, 3, 2) & "/" & Mid(RstDat(0).Fields(7).Value, 5, 4) & "</f_res_permit_ap_lixi>")
                        Else
                            PrintLine(1, "<f_res_permit_ap_lixi/>")
                        End If

                        'θεση 19
                        PrintLine(1, "<f_res_permit_visa>" & IIf(Val(Mid(RstDat(0).Fields(2).Value, 6, 1)) = 1, "1", "0") & "</f_res_permit_visa>")

                        'θεση 20
                        If Trim(RstDat(0).Fields(8).Value) <> "" Then
                            ' Fields(8) to Fields(10) fill the visa elements independently of the
                            ' flag at position 6.
                            PrintLine(1, "<f_res_permit_visa_ar>" & ConvStrUtf(Trim(RstDat(0).Fields(8).Value)) & "</f_res_permit_visa_ar>")
                        Else
                            PrintLine(1, "<f_res_permit_visa_ar/>")
                        End If

                        If Trim(RstDat(0).Fields(9).Value) <> "" Then
                            PrintLine(1, "<f_res_permit_visa_from>" & Mid(RstDat(0).Fields(9).Value, 1, 2) & "/" & Mid(RstDat(0).Fields(9).Value, 3, 2) & "/" & Mid(RstDat(0).Fields(9).Value, 5, 4) & "</f_res_permit_visa_from>")
                        Else
                            PrintLine(1, "<f_res_permit_visa_from/>")
                        End If

                        If Trim(RstDat(0).Fields(10).Value) <> "" Then
                            PrintLine(1, "<f_res_permit_visa_to>" & Mid(RstDat(0).Fields(10).Value, 1, 2) & "/" & Mid(RstDat(0).Fields(10).Value, 3, 2) & "/" & Mid(RstDat(0).Fields(10).Value, 5, 4) & "</f_res_permit_visa_to>")
                        Else
                            PrintLine(1, "<f_res_permit_visa_to/>")
                        End If

                        ' Values 0 and 1 are swapped. Any value outside 0-3 writes no
                        ' f_marital_status element at all.
                        Select Case RstDat(0).Fields(RstDat(0).Fields.Count - 26).Value

                            Case 0

                                ' Eoikokat (Count - 26) drives this Select.
                                PrintLine(1, "<f_marital_status>1</f_marital_status>")

                            Case 1

                                PrintLine(1, "<f_marital_status>0</f_marital_status>")

                            Case 2

                                'χηρος
                                PrintLine(1, "<f_marital_status>2</f_marital_status>")

                            Case 3

                                'χωρισμενος
                                PrintLine(1, "<f_marital_status>3</f_marital_status>")

                        End Select

                        'αριθμος παιδιων
                        PrintLine(1, "<f_arithmos_teknon>" & RstDat(0).Fields(RstDat(0).Fields.Count - 27).Value & "</f_arithmos_teknon>")

                        'afm
                        PrintLine(1, "<f_afm>" & Trim(Strings.Left(RstDat(0).Fields(RstDat(0).Fields.Count - 15).Value, 9)) & "</f_afm>")

                        'doy
                        PrintLine(1, "<f_doy></f_doy>")

                        'amika
                        If Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 28).Value, 1, 10)) <> "" Then
                            ' EariMhtr (Count - 28) is cut to its first 10 characters before
                            ' trimming, so anything stored beyond that is not sent.
                            PrintLine(1, "<f_amika>" & Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 28).Value, 1, 10)) & "</f_amika>")
                        Else
                            PrintLine(1, "<f_amika/>")
                        End If

                        'amka
                        PrintLine(1, "<f_amka>" & Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 29).Value) & "</f_amka>")

                        'code anergias
                        If Trim(RstDat(0).Fields(11).Value) <> "" Then
                            ' Fields(11) goes through ConvStrUtf. Etk and Ethl1 further down are
                            ' only trimmed.
                            PrintLine(1, "<f_code_anergias>" & ConvStrUtf(Trim(RstDat(0).Fields(11).Value)) & "</f_code_anergias>")
                        Else
                            PrintLine(1, "<f_code_anergias/>")
                        End If

                        'ar_vivliou_anilikou
                        If Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 30).Value) <> "" Then
                            ' EaaAnhl (Count - 30) goes through ConvStrUtf when non-blank.
                            PrintLine(1, "<f_ar_vivliou_anilikou>" & ConvStrUtf(Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 30).Value)) & "</f_ar_vivliou_anilikou>")
                        Else
                            PrintLine(1, "<f_ar_vivliou_anilikou/>")
                        End If

                        'h diefthinsi menei edw
                        If Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 32).Value) <> "" Then
                            ' Eodos (Count - 32) and Earithm (Count - 31) are joined with one
                            ' space. The element depends only on Eodos, so an Earithm without an
                            ' Eodos is not sent.
                            PrintLine(1, "<f_dieythinsi>" & ConvStrUtf(Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 32).Value) & " " & Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 31).Value)) & "</f_dieythinsi>")
                        Else
                            PrintLine(1, "<f_dieythinsi/>")
                        End If

                        'το καλλικρατη μηπως να τον στελνω οπως ελειψε
                        If Trim(RstDat(0).Fields(26).Value) <> "" Then
                            ' Fields(26) is an ErgRest ordinal, separate from KoinCode, which
                            ' filled f_kallikratis_pararthmatos earlier.
                            PrintLine(1, "<f_kallikratis>" & Trim(RstDat(0).Fields(26).Value) & "</f_kallikratis>")
                        Else
                            PrintLine(1, "<f_kallikratis/>")
                        End If


                        'τκ
                        If Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 33).Value) <> "" Then
                            ' Etk (Count - 33) and Ethl1 (Count - 34) are written trimmed but not
                            ' converted.
                            PrintLine(1, "<f_tk>" & Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 33).Value) & "</f_tk>")
                        Else
                            PrintLine(1, "<f_tk/>")
                        End If

                        'τηλ
                        If Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 34).Value) <> "" Then
                            PrintLine(1, "<f_til>" & Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 34).Value) & "</f_til>")
                        Else
                            PrintLine(1, "<f_til/>")
                        End If

                        'fax
                        If Trim(RstDat(0).Fields(12).Value) <> "" Then
                            ' Fields(12) and Fields(13) are ErgRest ordinals, and only the
                            ' Fields(13) value goes through ConvStrUtf.
                            PrintLine(1, "<f_fax>" & Trim(RstDat(0).Fields(12).Value) & "</f_fax>")
                        Else
                            PrintLine(1, "<f_fax/>")
                        End If

                        'email
                        If Trim(RstDat(0).Fields(13).Value) <> "" Then
                            PrintLine(1, "<f_email>" & ConvStrUtf(Trim(RstDat(0).Fields(13).Value)) & "</f_email>")
                        Else
                            PrintLine(1, "<f_email/>")
                        End If


                        'θεση 29
                        If Val(Mid(RstDat(0).Fields(2).Value, 8, 2)) = 0 Then

                        Else

                            ' Positions 8-9 hold a two-digit level. 0, blank or non-numeric text,
                            ' and any value above 17, write no f_epipedo_morfosis element at all.
                            Select Case Val(Mid(RstDat(0).Fields(2).Value, 8, 2))

                                Case 1

                                    ' For example, 01 at positions 8-9 gives Val 1 and is sent as
                                    ' 11.
                                    PrintLine(1, "<f_epipedo_morfosis>11</f_epipedo_morfosis>")

                                Case 2

                                    PrintLine(1, "<f_epipedo_morfosis>13</f_epipedo_morfosis>")

                                Case 3

                                    PrintLine(1, "<f_epipedo_morfosis>3</f_epipedo_morfosis>")

                                Case 4

                                    PrintLine(1, "<f_epipedo_morfosis>1</f_epipedo_morfosis>")

                                Case 5

                                    PrintLine(1, "<f_epipedo_morfosis>2</f_epipedo_morfosis>")

                                Case 6

                                    PrintLine(1, "<f_epipedo_morfosis>17</f_epipedo_morfosis>")

                                Case 7

                                    PrintLine(1, "<f_epipedo_morfosis>4</f_epipedo_morfosis>")

                                Case 8

                                    PrintLine(1, "<f_epipedo_morfosis>9</f_epipedo_morfosis>")

                                Case 9

                                    PrintLine(1, "<f_epipedo_morfosis>14</f_epipedo_morfosis>")

                                Case 10

                                    PrintLine(1, "<f_epipedo_morfosis>8</f_epipedo_morfosis>")

                                Case 11

                                    PrintLine(1, "<f_epipedo_morfosis>12</f_epipedo_morfosis>")

                                Case 12

                                    PrintLine(1, "<f_epipedo_morfosis>6</f_epipedo_morfosis>")

                                Case 13

                                    PrintLine(1, "<f_epipedo_morfosis>15</f_epipedo_morfosis>")

                                Case 14

                                    PrintLine(1, "<f_epipedo_morfosis>16</f_epipedo_morfosis>")

                                Case 15

                                    PrintLine(1, "<f_epipedo_morfosis>10</f_epipedo_morfosis>")

                                Case 16

                                    PrintLine(1, "<f_epipedo_morfosis>5</f_epipedo_morfosis>")

                                Case 17

                                    ' Case 17 is the last mapped value. Values from 18 to 99 leave
                                    ' the Select with no output.
                                    PrintLine(1, "<f_epipedo_morfosis>7</f_epipedo_morfosis>")

                            End Select

                        End If


                        'θεση 30
                        PrintLine(1, "<f_professional_education>" & IIf(Val(Mid(RstDat(0).Fields(2).Value, 10, 1)) = 1, "1", "0") & "</f_professional_education>")

                        'θεση 31
                        If Trim(RstDat(0).Fields(14).Value) <> "" Then
                            ' Fields(14) goes through ConvStrUtf when non-blank.
                            PrintLine(1, "<f_expertise_field>" & ConvStrUtf(Trim(RstDat(0).Fields(14).Value)) & "</f_expertise_field>")
                        Else
                            PrintLine(1, "<f_expertise_field/>")
                        End If

                        'θεση 32
                        Select Case Val(Mid(RstDat(0).Fields(2).Value, 11, 2))

                            ' Positions 11-12 of Fields(2) give a value from 1 to 10 that maps to
                            ' an output code. A value of 0 or above 10 sends a self-closing
                            ' element.
                            Case 1

                                PrintLine(1, "<f_subject_area>18</f_subject_area>")

                            Case 2

                                PrintLine(1, "<f_subject_area>14</f_subject_area>")

                            Case 3

                                PrintLine(1, "<f_subject_area>15</f_subject_area>")

                            Case 4

                                PrintLine(1, "<f_subject_area>10</f_subject_area>")

                            Case 5

                                PrintLine(1, "<f_subject_area>16</f_subject_area>")

                            Case 6

                                PrintLine(1, "<f_subject_area>12</f_subject_area>")

                            Case 7

                                PrintLine(1, "<f_subject_area>11</f_subject_area>")

                            Case 8

                                PrintLine(1, "<f_subject_area>19</f_subject_area>")

                            Case 9

                                PrintLine(1, "<f_subject_area>17</f_subject_area>")

                            Case 10

                                PrintLine(1, "<f_subject_area>13</f_subject_area>")

                            Case Else

                                PrintLine(1, "<f_subject_area/>")

                        End Select


                        'θεση 33
                        PrintLine(1, "<f_subject_group/>")

                        'θεση 34
                        If Val(Mid(RstDat(0).Fields(2).Value, 13, 2)) = 0 Then
                            ' Positions 13-14 that Val reads as 0, blanks included, give a
                            ' self-closing element.
                            PrintLine(1, "<f_education_agency/>")
                        Else
                            ' The two characters are sent as stored, leading zero included, for
                            ' example 05.
                            PrintLine(1, "<f_education_agency>" & Mid(RstDat(0).Fields(2).Value, 13, 2) & "</f_education_agency>")
                        End If

                        'θεση 35
                        If Trim(RstDat(0).Fields(15).Value) <> "" Then
                            ' Fields(15) and Fields(16) fill the from and to elements, each
                            ' reformatted from ddmmyyyy.
                            PrintLine(1, "<f_education_date_from>" & Mid(RstDat(0).Fields(15).Value, 1, 2) & "/" & Mid(RstDat(0).Fields(15).Value, 3, 2) & "/" & Mid(RstDat(0).Fields(15).Value, 5, 4) & "</f_education_date_from>")
                        Else
                            PrintLine(1, "<f_education_date_from/>")
                        End If

                        'θεση 36
                        If Trim(RstDat(0).Fields(16).Value) <> "" Then
                            PrintLine(1, "<f_education_date_to>" & Mid(RstDat(0).Fields(16).Value, 1, 2) & "/" & Mid(RstDat(0).Fields(16).Value, 3, 2) & "/" & Mid(RstDat(0).Fields(16).Value, 5, 4) & "</f_education_date_to>")
                        Else
                            PrintLine(1, "<f_education_date_to/>")
                        End If

                        'θεση 37
                        If RstDat(0).Fields(17).Value <> 0 Then
                            ' Format inserts the thousands separator of the current culture. For
                            ' example, 1200 prints as 1,200 or 1.200 depending on the machine's
                            ' settings.
                            PrintLine(1, "<f_duration>" & Format(RstDat(0).Fields(17).Value, "###,##0") & "</f_duration>")
                        Else
                            PrintLine(1, "<f_duration/>")
                        End If

                        'θεση 38
                        If RstDat(0).Fields(18).Value <> 0 Then
                            ' Fields(18) is written in its default string form with no formatting,
                            ' and 0 sends a self-closing element.
                            PrintLine(1, "<f_education_year>" & RstDat(0).Fields(18).Value & "</f_education_year>")
                        Else
                            PrintLine(1, "<f_education_year/>")
                        End If

                        'θεση 39
                        If Trim(RstDat(0).Fields(34).Value) <> "" Then
                            ' Fields(34) and Fields(35) fill f_fl1 and f_fl2 trimmed, while f_fl3
                            ' and f_fl4 are fixed empty elements.
                            PrintLine(1, "<f_fl1>" & Trim(RstDat(0).Fields(34).Value) & "</f_fl1>")
                        Else
                            PrintLine(1, "<f_fl1/>")
                        End If

                        'θεση 40
                        If Trim(RstDat(0).Fields(35).Value) <> "" Then
                            PrintLine(1, "<f_fl2>" & Trim(RstDat(0).Fields(35).Value) & "</f_fl2>")
                        Else
                            PrintLine(1, "<f_fl2/>")
                        End If

                        'θεση 41
                        PrintLine(1, "<f_fl3/>")

                        'θεση 42
                        PrintLine(1, "<f_fl4/>")

                        'θεση 43
                        PrintLine(1, "<f_pc>" & IIf(Val(Mid(RstDat(0).Fields(2).Value, 15, 1)) = 1, "1", "0") & "</f_pc>")

                        'θεση 44
                        If Trim(RstDat(0).Fields(19).Value) <> "" Then
                            ' Fields(19) is written independently of the flag at position 15 of
                            ' Fields(2).
                            PrintLine(1, "<f_pc_other>" & ConvStrUtf(Trim(RstDat(0).Fields(19).Value)) & "</f_pc_other>")
                        Else
                            PrintLine(1, "<f_pc_other/>")
                        End If

                        'ημερομηνια προσληψης
                        PrintLine(1, "<f_proslipsidate>" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 13).Value, 7, 2) & "/" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 13).Value, 5, 2) & "/" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 13).Value, 1, 4) & "</f_proslipsidate>")

                        'ωρα προσληψης
                        hour = Weekday(CDate(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 13).Value, 7, 2) & "/" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 13).Value, 5, 2) & "/" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 13).Value, 1, 4)), FirstDayOfWeek.Monday) - 1

                        ' hour holds a weekday index here, not an hour. Weekday with Monday as
                        ' first day, minus 1, gives 0 for Monday through 6 for Sunday.
                        PrintLine(1, "<f_proslipsitime>" & Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 11).Value, hour * 10 + 1, 5)) & "</f_proslipsitime>")

                        ' For a Pros date that falls on a Wednesday, hour is 2. The start time
                        ' then comes from characters 21-25 of Oores (Count - 11) and the end time
                        ' from 26-30, because each day owns a 10-character slot.
                        PrintLine(1, "<f_apoxwrisitime>" & Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 11).Value, hour * 10 + 6, 5)) & "</f_apoxwrisitime>")

                        'ωραριο
                        TmpStr = ""

                        ' Each day's second shift sits 70 characters after the first. Monday's
                        ' second shift is at 71-80 and Sunday's at 131-140, so Oores is read up to
                        ' 140 characters. Days with both slots blank add no label. The label order
                        ' matches the 0 = Monday index above.
                        For hour = 0 To 6

                            ' A day counts as worked when either its first 10-character slot or
                            ' the slot 70 characters later is non-blank.
                            If Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 11).Value, hour * 10 + 1, 10) & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 11).Value, hour * 10 + 71, 10)) <> "" Then

                                Select Case hour

                                    Case 0

                                        ' For example, a Monday with 09:00 and 17:00 in its first
                                        ' slot and a blank second slot adds ΔΕ 09:00-17:00
                                        ' followed by a space.
                                        TmpStr = TmpStr & "ΔΕ "

                                    Case 1

                                        TmpStr = TmpStr & "ΤΡ "

                                    Case 2

                                        TmpStr = TmpStr & "ΤΕ "

                                    Case 3

                                        TmpStr = TmpStr & "ΠΕ "

                                    Case 4

                                        TmpStr = TmpStr & "ΠΑ "

                                    Case 5

                                        TmpStr = TmpStr & "ΣΑ "

                                    Case 6

                                        TmpStr = TmpStr & "ΚΥ "

                                End Select

                                ' Only non-blank slots add their times, so a day with only a
                                ' second shift prints its label followed directly by that shift.
                                If Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 11).Value, hour * 10 + 1, 10)) <> "" Then

                                    ' The dash is added only when a start time exists, so an
                                    ' end-only slot prints just the end time.
                                    TmpStr = TmpStr & Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 11).Value, hour * 10 + 1, 5)) & IIf(Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 11).Value, hour * 10 + 1, 5)) <> "", "-", "")

                                    ' Each shift ends with a space, and the Trim at output removes
                                    ' the last one.
                                    TmpStr = TmpStr & Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 11).Value, hour * 10 + 6, 5)) & " "

                                End If

                                ' The second shift is read at hour*10+71 for the start and
                                ' hour*10+76 for the end.
                                If Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 11).Value, hour * 10 + 71, 10)) <> "" Then

                                    TmpStr = TmpStr & Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 11).Value, hour * 10 + 71, 5)) & IIf(Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 11).Value, hour * 10 + 71, 5)) <> "", "-", "")

                                    TmpStr = TmpStr & Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 11).Value, hour * 10 + 76, 5)) & " "

                                End If

                            End If

                        Next hour

                        ' The labels are non-ASCII text and go through ConvStrUtf. A schedule with
                        ' no worked day sends an empty element.
                        PrintLine(1, "<f_orario>" & ConvStrUtf(Trim(TmpStr)) & "</f_orario>")

                        'απαιτουμενες ημερες εργασιας τη μερα εφαρμογης

                        WeekDays = 0

                        WeekHours = 0

                        ' WeekDays and WeekHours are reset to 0 before the call, so an employee
                        ' whose call leaves them untouched gets 0, not the previous employee's
                        ' values.
                        Call CntDH(RstDat(0).Fields(RstDat(0).Fields.Count - 54).Value, WeekDays, WeekHours, RstDat(0).Fields(RstDat(0).Fields.Count - 51).Value)

                        'εργαζομενοι εκτος μονιμης κατοικιας

                        PrintLine(1, "<f_wresexternal>0</f_wresexternal>")

                        'ωρες εβδομαδας

                        PrintLine(1, "<f_week_hours>" & Format(RoundNum(WeekHours * 10, 0) / 10, "#0.0") & "</f_week_hours>")

                        'ωραριο αναμορφωμενο

                        If Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 12).Value) <> "" Then
                            ' Odial (Count - 12) is sent here as stored text, and the same value
                            ' is parsed into minutes for f_dialeimma_minutes further down. A blank
                            ' Odial sends a single dash.
                            PrintLine(1, "<f_orariodialeima>" & ConvStrUtf(Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 12).Value)) & "</f_orariodialeima>")
                        Else
                            PrintLine(1, "<f_orariodialeima>-</f_orariodialeima>")
                        End If

                        'ειδικοτητα

                        If Trim(RstDat(0).Fields(41).Value) <> "" Then
                            ' Fields(41) is written trimmed without conversion.
                            PrintLine(1, "<f_eidikothta>" & Trim(RstDat(0).Fields(41).Value) & "</f_eidikothta>")
                        Else
                            PrintLine(1, "<f_eidikothta/>")
                        End If

                        'προϋπηρεσία
                        PrintLine(1, "<f_proipiresia>" & RstDat(0).Fields(RstDat(0).Fields.Count - 36).Value \ 300 & "</f_proipiresia>")

                        'αποδοχες

                        RstDat(1).Open("Select * " & "From Ergaz " & "Where Ccode='" & SqlQuote(Trim(RstDat(0).Fields(0).Value)) & "' And Ecode='" & SqlQuote(Trim(RstDat(0).Fields(1).Value)) & "'", _
                                    MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)


                        ' GetApodoxes receives the open Ergaz recordset itself. Fields(58) is read
                        ' by ordinal from the Ergaz Select * layout.
                        If RstDat(1).RecordCount > 0 Then

                            ' Tot is passed by position together with Sdate's year and month and
                            ' Ergaz field 58. The later formulas treat it as hundredths: Tot/100
                            ' is printed with two decimals.
                            Call GetApodoxes(RstDat(1), Year(Sdate), 0, Month(Sdate), 0, RstDat(1).Fields(58).Value, "", "", 0, 0, 0, "", "", Tot)

                        End If

                        ' RstDat(1) is closed before the ErgIst query reuses it.
                        RstDat(1).Close()

                        ' A zero Tot aborts the whole export through ErrMess 19, not just this
                        ' employee.
                        If Tot <> 0 Then

                            ' Apod starts equal to Tot and is then replaced by the monthly amount
                            ' of the matching case.
                            Apod = Tot

                            ' The keyset cursor supports MoveLast and MovePrevious and gives a
                            ' usable RecordCount. Ccode and Ecode are fixed by the Where clause,
                            ' so the rows are in effect ordered by Ietos and then Imon.
                            RstDat(1).Open("Select * " & "From ErgIst " & "Where Ccode='" & SqlQuote(RstDat(0).Fields(0).Value) & "' And Ecode='" & SqlQuote(RstDat(0).Fields(1).Value) & "' And Ietos<=" & CStr(Year(Sdate)) & " Order By Ccode,Ecode,Ietos,Imon", _
                                     MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

                            ' The ErgIst rows are sorted by year and month. Walking back from the
                            ' last one finds the newest row not after Sdate's month. If no row
                            ' qualifies, no f_apodoxes element is written.
                            If RstDat(1).RecordCount > 0 Then

                                ' Starting from the newest row makes the first match the latest
                                ' row that is not after Sdate's month.
                                RstDat(1).MoveLast()

                                ' Fields(2) and Fields(3) of ErgIst are compared with Sdate's year
                                ' and month. Fields(5) supplies the divisor in every pay formula,
                                ' scaled by 1/1000.
                                Do

                                    ' And binds tighter than Or: (same year And Sdate month >= row
                                    ' month) Or earlier year. The query's Ietos <= year bound
                                    ' leaves only these two cases.
                                    If Year(Sdate) = RstDat(1).Fields(2).Value And Month(Sdate) >= RstDat(1).Fields(3).Value Or Year(Sdate) > RstDat(1).Fields(2).Value Then

                                        ' EypalOrom (Count - 40) picks the formula. The selection
                                        ' query keeps EypalOrom<=2, so a value below 0 is the only
                                        ' one that would match no case and write no f_apodoxes.
                                        Select Case RstDat(0).Fields(RstDat(0).Fields.Count - 40).Value

                                            Case 0

                                                ' The 1.2 divisor applies only when EcalcType = 0,
                                                ' EamoibTekm = 0, WeekDays <> 6, and either Eplhres
                                                ' = 0 or (Eplhres = 1, Efull = 0, Eweek <= 2). The
                                                ' f_hour_apodoxes block below repeats this test and
                                                ' must stay in step with it.
                                                If RstDat(0).Fields(RstDat(0).Fields.Count - 47).Value = 0 And RstDat(0).Fields(RstDat(0).Fields.Count - 45).Value = 0 And WeekDays <> 6 And (RstDat(0).Fields(RstDat(0).Fields.Count - 43).Value = 0 Or RstDat(0).Fields(RstDat(0).Fields.Count - 43).Value = 1 And RstDat(0).Fields(RstDat(0).Fields.Count - 44).Value = 0 And RstDat(0).Fields(RstDat(0).Fields.Count - 41).Value <= 2) Then

                                                    'θεση 40 ανεργιας
                                                    Apod = Format((Apod / ((RstDat(1).Fields(5).Value * 1.2) / 1000)) / 100, "###0.00") * Format(RoundNum(WeekHours * 10, 0) / 10, "#0.0") * 433.3

                                                    ' In this branch the divisor is Fields(5)*1.2/1000.
                                                    ' For example, Tot 96000 and Fields(5) 200000 give
                                                    ' 96000/240/100 = 4.00 per hour. At 40.0 week hours,
                                                    ' 4.00*40.0*433.3 = 69328, printed as 693.28.
                                                    TmpStr = Format(Apod / 100, "###,##0.00")

                                                    PrintLine(1, "<f_apodoxes>" & Trim(TmpStr) & "</f_apodoxes>")

                                                Else

                                                    ' 433.3 then /100 multiplies by 4.333 weeks. For
                                                    ' example, 40.00 per hour at 40.0 week hours gives
                                                    ' 40*40*433.3 = 693280, printed as 6,932.80.
                                                    Apod = Format((Apod / ((RstDat(1).Fields(5).Value) / 1000)) / 100, "###0.00") * Format(RoundNum(WeekHours * 10, 0) / 10, "#0.0") * 433.3

                                                    ' Format rounds the hourly rate to two decimals
                                                    ' before the multiplication, and Option Strict Off
                                                    ' lets that text convert back to a number.
                                                    TmpStr = Format(Apod / 100, "###,##0.00")

                                                    PrintLine(1, "<f_apodoxes>" & Trim(TmpStr) & "</f_apodoxes>")

                                                End If


                                            Case 1

                                                ' Eweek (Count - 41) must be non-zero because it
                                                ' divides 5, and Phmeres (Count - 42) must be under
                                                ' 2500 for the scaled formula to apply.
                                                If RstDat(0).Fields(RstDat(0).Fields.Count - 41).Value <> 0 And RstDat(0).Fields(RstDat(0).Fields.Count - 42).Value < 2500 Then

                                                    'θεση 40 ανεργιας

                                                    Apod = Format(((Apod * (5 / RstDat(0).Fields(RstDat(0).Fields.Count - 41).Value)) / (RstDat(1).Fields(5).Value / 1000)) / 100, "###0.00") * Format(RoundNum(WeekHours * 10, 0) / 10, "#0.0") * 416.6

                                                    ' For example, Tot 60000 with Eweek 6 scales to
                                                    ' 50000. With Fields(5) 100000 that is 50000/100/100
                                                    ' = 5.00 per hour, and 5.00*40.0*416.6 = 83320
                                                    ' prints as 833.20.
                                                    TmpStr = Format(Apod / 100, "###,##0.00")

                                                    PrintLine(1, "<f_apodoxes>" & Trim(TmpStr) & "</f_apodoxes>")

                                                Else

                                                    ' With Efull = 1 and Eplhres = 1, Apod stays equal
                                                    ' to Tot and is printed as Tot/100. For example, Tot
                                                    ' 95000 prints 950.00.
                                                    If RstDat(0).Fields(RstDat(0).Fields.Count - 44).Value <> 1 Or RstDat(0).Fields(RstDat(0).Fields.Count - 43).Value <> 1 Then
                                                        ' This branch uses the plain Fields(5) divisor with
                                                        ' the 416.6 factor and no Eweek scaling.
                                                        Apod = Format((Apod / (RstDat(1).Fields(5).Value / 1000)) / 100, "###0.00") * Format(RoundNum(WeekHours * 10, 0) / 10, "#0.0") * 416.6
                                                    End If

                                                    TmpStr = Format(Apod / 100, "###,##0.00")

                                                    PrintLine(1, "<f_apodoxes>" & Trim(TmpStr) & "</f_apodoxes>")

                                                End If


                                            Case 2

                                                ' EapolTyp (Count - 53) chooses the factor: 0 uses
                                                ' 416.6 and any other value uses 433.3.
                                                If RstDat(0).Fields(RstDat(0).Fields.Count - 53).Value = 0 Then

                                                    'θεση 40 ανεργιας

                                                    Apod = Format(Apod / 100, "###0.00") * Format(RoundNum(WeekHours * 10, 0) / 10, "#0.0") * 416.6

                                                Else

                                                    Apod = Format(Apod / 100, "###0.00") * Format(RoundNum(WeekHours * 10, 0) / 10, "#0.0") * 433.3

                                                End If


                                                ' In this case Tot/100 is already the hourly rate.
                                                ' For example, Tot 500 at 40.0 hours gives
                                                ' 5.00*40.0*416.6 = 83320, printed as 833.20.
                                                TmpStr = Format(Apod / 100, "###,##0.00")

                                                PrintLine(1, "<f_apodoxes>" & Trim(TmpStr) & "</f_apodoxes>")

                                        End Select

                                        ' Exit Do stops at the first qualifying row counted from
                                        ' the end, so older rows are not used.
                                        Exit Do

                                    End If

                                    ' MovePrevious past the first row sets BOF and ends the loop
                                    ' without output.
                                    RstDat(1).MovePrevious()

                                Loop Until RstDat(1).BOF

                            End If

                            ' RstDat(1) is closed whether or not a row qualified, which frees it
                            ' for the hourly search.
                            RstDat(1).Close()

                        Else

                            ' ErrMess 19 receives the employee's Ccode and Ecode.
                            ErrMess(19, RstDat(0).Fields(0).Value, RstDat(0).Fields(1).Value, 0)

                            GoTo ExitSub

                        End If

                        ' The same row search is repeated to print the hourly rate. Each branch
                        ' mirrors the monthly formula above without the week-hours factor, so
                        ' changes must be made in both blocks.
                        RstDat(1).Open("Select * " & "From ErgIst " & "Where Ccode='" & SqlQuote(RstDat(0).Fields(0).Value) & "' And Ecode='" & SqlQuote(RstDat(0).Fields(1).Value) & "' And Ietos<=" & CStr(Year(Sdate)) & " Order By Ccode,Ecode,Ietos,Imon", _
                                     MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

                        If RstDat(1).RecordCount > 0 Then

                            RstDat(1).MoveLast()

                            Do

                                If Year(Sdate) = RstDat(1).Fields(2).Value And Month(Sdate) >= RstDat(1).Fields(3).Value Or Year(Sdate) > RstDat(1).Fields(2).Value Then

                                    Select Case RstDat(0).Fields(RstDat(0).Fields.Count - 40).Value

                                        Case 0

                                            If RstDat(0).Fields(RstDat(0).Fields.Count - 47).Value = 0 And RstDat(0).Fields(RstDat(0).Fields.Count - 45).Value = 0 And WeekDays <> 6 And (RstDat(0).Fields(RstDat(0).Fields.Count - 43).Value = 0 Or RstDat(0).Fields(RstDat(0).Fields.Count - 43).Value = 1 And RstDat(0).Fields(RstDat(0).Fields.Count - 44).Value = 0 And RstDat(0).Fields(RstDat(0).Fields.Count - 41).Value <= 2) Then

                                                ' Tot is used here, not Apod, because Apod now holds
                                                ' the monthly figure. For example, Tot 96000 with
                                                ' Fields(5) 200000 prints 4.00.
                                                PrintLine(1, "<f_hour_apodoxes>" & Format((Tot / ((RstDat(1).Fields(5).Value * 1.2) / 1000)) / 100, "###0.00") & "</f_hour_apodoxes>")

                                            Else

                                                ' This is the same rate as the monthly branch before
                                                ' it is multiplied by the week hours.
                                                PrintLine(1, "<f_hour_apodoxes>" & Format((Tot / ((RstDat(1).Fields(5).Value) / 1000)) / 100, "###0.00") & "</f_hour_apodoxes>")

                                            End If


                                        Case 1

                                            If RstDat(0).Fields(RstDat(0).Fields.Count - 41).Value <> 0 And RstDat(0).Fields(RstDat(0).Fields.Count - 42).Value < 2500 Then

                                                ' This mirrors the Eweek-scaled branch, so Tot 60000
                                                ' with Eweek 6 and Fields(5) 100000 prints 5.00.
                                                PrintLine(1, "<f_hour_apodoxes>" & Format((((Tot * (5 / RstDat(0).Fields(RstDat(0).Fields.Count - 41).Value)) / (RstDat(1).Fields(5).Value / 1000)) / 100), "###0.00") & "</f_hour_apodoxes>")


                                            Else

                                                If RstDat(0).Fields(RstDat(0).Fields.Count - 44).Value = 1 And RstDat(0).Fields(RstDat(0).Fields.Count - 43).Value = 1 Then

                                                    ' This is the inverse of the monthly figure. For
                                                    ' example, Tot 83320 at 40.0 week hours gives
                                                    ' 83320/(40*416.6) = 5.00.
                                                    PrintLine(1, "<f_hour_apodoxes>" & Format(Tot / (RoundNum(WeekHours * 10, 0) / 10 * 416.6), "###0.00") & "</f_hour_apodoxes>")

                                                Else

                                                    ' When Efull and Eplhres are not both 1, the plain
                                                    ' Fields(5) divisor applies.
                                                    PrintLine(1, "<f_hour_apodoxes>" & Format((Tot / ((RstDat(1).Fields(5).Value) / 1000)) / 100, "###0.00") & "</f_hour_apodoxes>")

                                                End If


                                            End If


                                        Case 2

                                            ' Tot/100 is printed directly, so Tot 500 prints 5.00.
                                            PrintLine(1, "<f_hour_apodoxes>" & Format(Tot / 100, "###0.00") & "</f_hour_apodoxes>")

                                    End Select

                                    ' As in the monthly search, only the newest qualifying row is
                                    ' used.
                                    Exit Do

                                End If

                                RstDat(1).MovePrevious()

                            Loop Until RstDat(1).BOF

                        End If

                        ' RstDat(1) is closed here so the replacement lookup further down can
                        ' reopen it.
                        RstDat(1).Close()


                        'προτεραιότητα απασχόλησης
                        PrintLine(1, "<f_protiergasia>" & IIf(RstDat(0).Fields(RstDat(0).Fields.Count - 35).Value = 0, "1", "0") & "</f_protiergasia>")

                        'σχέσης απασχόλησης
                        If RstDat(0).Fields(RstDat(0).Fields.Count - 46).Value = 1 And Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 14).Value) <> "" And Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 13).Value) <> "" Then

                            ' The fixed-term dates are written only when Eorism = 1 and both Pros
                            ' and Apox are non-empty. Otherwise the relation is sent as 0 with
                            ' empty dates.
                            PrintLine(1, "<f_sxeshapasxolisis>1</f_sxeshapasxolisis>")

                            ' Pros (Count - 13) gives the start and Apox (Count - 14) the end,
                            ' both reordered from yyyymmdd to dd/mm/yyyy.
                            PrintLine(1, "<f_orismenou_apo>" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 13).Value, 7, 2) & "/" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 13).Value, 5, 2) & "/" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 13).Value, 1, 4) & "</f_orismenou_apo>")

                            PrintLine(1, "<f_orismenou_ews>" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 14).Value, 7, 2) & "/" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 14).Value, 5, 2) & "/" & Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 14).Value, 1, 4) & "</f_orismenou_ews>")

                        Else

                            PrintLine(1, "<f_sxeshapasxolisis>0</f_sxeshapasxolisis>")

                            PrintLine(1, "<f_orismenou_apo></f_orismenou_apo>")

                            PrintLine(1, "<f_orismenou_ews></f_orismenou_ews>")

                        End If


                        'καθεστωςαπασχόλησης
                        If RstDat(0).Fields(RstDat(0).Fields.Count - 44).Value = 1 And RstDat(0).Fields(RstDat(0).Fields.Count - 43).Value = 1 Then

                            ' When Efull and Eplhres both equal 1, 0 is sent; otherwise Eplhres
                            ' alone decides between 1 and 2.
                            PrintLine(1, "<f_kathestosapasxolisis>0</f_kathestosapasxolisis>")

                        Else

                            If RstDat(0).Fields(RstDat(0).Fields.Count - 43).Value = 0 Then

                                'ενεργος εργαζομενος
                                PrintLine(1, "<f_kathestosapasxolisis>1</f_kathestosapasxolisis>")

                            Else

                                'εφεδρος εργαζομενος
                                PrintLine(1, "<f_kathestosapasxolisis>2</f_kathestosapasxolisis>")

                            End If

                        End If

                        'χαρακτηρισμος

                        PrintLine(1, "<f_xaraktirismos>" & IIf(RstDat(0).Fields(RstDat(0).Fields.Count - 40).Value <> 0 And RstDat(0).Fields(RstDat(0).Fields.Count - 53).Value = 0, "1", "0") & "</f_xaraktirismos>")

                        'ειδική περίπτωση

                        If RstDat(0).Fields(22).Value <> 0 Then
                            ' Fields(22) is sent when non-zero, and zero sends an open and close
                            ' pair.
                            PrintLine(1, "<f_special_case>" & RstDat(0).Fields(22).Value & "</f_special_case>")
                        Else
                            PrintLine(1, "<f_special_case></f_special_case>")
                        End If

                        'θέση 48 απόσπαση περιοχή
                        PrintLine(1, "<f_apoalliperioxi>" & IIf(Val(Mid(RstDat(0).Fields(2).Value, 16, 1)) = 1, "1", "0") & "</f_apoalliperioxi>")

                        'θέση 49
                        If Trim(RstDat(0).Fields(28).Value) <> "" Then
                            ' Fields(28) and Fields(32) are ErgRest ordinals, written trimmed
                            ' without conversion.
                            PrintLine(1, "<f_nationalityalli>" & Trim(RstDat(0).Fields(28).Value) & "</f_nationalityalli>")
                        Else
                            PrintLine(1, "<f_nationalityalli></f_nationalityalli>")
                        End If

                        'θεση 50
                        If Trim(RstDat(0).Fields(32).Value) <> "" Then
                            PrintLine(1, "<f_kallikratisalli>" & Trim(RstDat(0).Fields(32).Value) & "</f_kallikratisalli>")
                        Else
                            PrintLine(1, "<f_kallikratisalli></f_kallikratisalli>")
                        End If


                        ' Fields(74) packs three one-character flags: position 1 is the
                        ' responsible-position flag ("0" is sent empty), 2 is digital organisation
                        ' and 3 is the working card.
                        PrintLine(1, "<f_responsible_position>" & IIf(Mid(RstDat(0).Fields(74).Value, 1, 1) = "0", "", Mid(RstDat(0).Fields(74).Value, 1, 1)) & "</f_responsible_position>")


                        ' Characters 2 and 3 of Fields(74) are copied as stored. A value too short
                        ' to reach them gives an empty element.
                        PrintLine(1, "<f_working_time_digital_organization>" & Mid(RstDat(0).Fields(74).Value, 2, 1) & "</f_working_time_digital_organization>")

                        ' Fields(76) is formatted with one decimal, so 40 prints 40.0.
                        PrintLine(1, "<f_full_employment_hours>" & Format(RstDat(0).Fields(76).Value, "#0.0") & "</f_full_employment_hours>")

                        ' YweekAp values other than 1 or 2 write no f_week_days element.
                        Select Case RstDat(0).Fields(RstDat(0).Fields.Count - 55).Value

                            ' YweekAp 1 sends 5 and YweekAp 2 sends 6.
                            Case 1

                                'ημερομισθιο
                                PrintLine(1, "<f_week_days>5</f_week_days>")

                            Case 2

                                'μηνιαιο
                                PrintLine(1, "<f_week_days>6</f_week_days>")

                        End Select

                        ' Fields(75) is written in its default string form.
                        PrintLine(1, "<f_euelikto_wrario_minutes>" & RstDat(0).Fields(75).Value & "</f_euelikto_wrario_minutes>")

                        PrintLine(1, "<f_working_card>" & Mid(RstDat(0).Fields(74).Value, 3, 1) & "</f_working_card>")

                        'ρυθμιση φορεα
                        TmpStr = ""

                        If Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 12).Value) <> "" Then

                            ' Odial is read as hh?mm?hh?mm at positions 1-2, 4-5, 7-8 and 10-11. A
                            ' start hour above the end hour is taken as crossing midnight. For
                            ' example, 23:30 to 00:15 gives (24-23)*60+15-30 = 45 minutes.
                            HrApo = CByte(Val(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 12).Value, 1, 2)))

                            ' Val turns blanks and non-digits into 0, so a partly filled Odial
                            ' still parses.
                            MnApo = CByte(Val(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 12).Value, 4, 2)))

                            HrEws = CByte(Val(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 12).Value, 7, 2)))

                            MnEws = CByte(Val(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 12).Value, 10, 2)))

                            ' HrApo, HrEws and the rest are Byte. Raising HrEws keeps HrEws -
                            ' HrApo from going below zero, which would raise an overflow error on
                            ' Byte arithmetic.
                            If HrApo > HrEws Then

                                ' Val of two characters is at most 99, so after adding 24 the
                                ' value stays well inside Byte range.
                                HrEws += 24

                            End If

                            ' The Integer product with 60 is formed first, and the minutes are
                            ' then added and subtracted left to right on Integers, so an MnEws
                            ' smaller than MnApo does not underflow a Byte. For example, 13:00 to
                            ' 13:30 gives 0*60+30-0 = 30, which is stored in TmpStr as text.
                            TmpStr = (HrEws - HrApo) * 60 + MnEws - MnApo

                        End If


                        ' TmpStr was reset just above, so it is empty only when Odial is blank,
                        ' and then 0 minutes are sent.
                        If TmpStr <> "" Then

                            PrintLine(1, "<f_dialeimma_minutes>" & TmpStr & "</f_dialeimma_minutes>")

                        Else

                            PrintLine(1, "<f_dialeimma_minutes>0</f_dialeimma_minutes>")

                        End If


                        ' OdialIncl is inverted: 0 sends 1 and 1 sends 0. Other values write no
                        ' element.
                        Select Case RstDat(0).Fields(RstDat(0).Fields.Count - 56).Value

                            Case 0

                                ' OdialIncl is the first item of the explicit list, 56 columns
                                ' from the end.
                                PrintLine(1, "<f_dialeimma_entos_wrariou>1</f_dialeimma_entos_wrariou>")

                            Case 1

                                PrintLine(1, "<f_dialeimma_entos_wrariou>0</f_dialeimma_entos_wrariou>")

                        End Select


                        'τοποθετηση σε εισοδηματικη πολιτικη
                        'θεση 7
                        PrintLine(1, "<f_topothetisiepistoli>" & IIf(Val(Mid(RstDat(0).Fields(2).Value, 17, 1)) = 1, "1", "0") & "</f_topothetisiepistoli>")

                        'τοποθετηση οαεδ
                        PrintLine(1, "<f_topothetisioaed>" & IIf(Val(Mid(RstDat(0).Fields(2).Value, 18, 1)) = 1, "1", "0") & "</f_topothetisioaed>")

                        ' Two-character codes are sent as they are. Longer codes are sent only if
                        ' listed below; any other length writes no f_programaoaed element.
                        If Trim(RstDat(0).Fields(36).Value) > "" Then

                            ' A trimmed value of length 2 is copied as it is, and other lengths go
                            ' through the Select.
                            If Len(Trim(RstDat(0).Fields(36).Value)) <> 2 Then

                                Select Case Trim(RstDat(0).Fields(36).Value)

                                    Case "363201-19"

                                        ' For example, 363201-19 sends 54.
                                        PrintLine(1, "<f_programaoaed>54</f_programaoaed>")


                                    Case "363222-113"

                                        PrintLine(1, "<f_programaoaed>53</f_programaoaed>")


                                    Case "363222-114"

                                        PrintLine(1, "<f_programaoaed>55</f_programaoaed>")


                                    Case "363222-115"

                                        PrintLine(1, "<f_programaoaed>56</f_programaoaed>")


                                    Case "363222-116"

                                        PrintLine(1, "<f_programaoaed>57</f_programaoaed>")


                                    Case "363222-121"


                                        PrintLine(1, "<f_programaoaed>58</f_programaoaed>")


                                End Select

                            Else

                                ' A stored 07 is sent as 07, with its leading zero kept.
                                PrintLine(1, "<f_programaoaed>" & Trim(RstDat(0).Fields(36).Value) & "</f_programaoaed>")

                            End If

                        Else

                            ' The > "" test treats any non-blank trimmed text as present.
                            PrintLine(1, "<f_programaoaed></f_programaoaed>")


                        End If

                        'παραμένει υποχρεωτικά στο πρόγραμμα

                        PrintLine(1, "<f_replaceprograma>" & IIf(Val(Mid(RstDat(0).Fields(2).Value, 20, 1)) = 1, "1", "0") & "</f_replaceprograma>")

                        'replaceafm & replaceamka

                        If Trim(RstDat(0).Fields(42).Value) <> "" Then

                            ' Fields(42) holds another employee's Ecode in the same company. That
                            ' row's Eafm and Eamk fill the two replacement elements.
                            RstDat(1).Open("Select Eafm,Eamk From Ergaz Where Ccode='" & SqlQuote(Trim(RstDat(0).Fields(0).Value)) & "' And Ecode='" & SqlQuote(Trim(RstDat(0).Fields(42).Value)) & "'", _
                                                    MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

                            ' If the replacement employee code is not found in the same company,
                            ' neither replacement element is written.
                            If RstDat(1).RecordCount > 0 Then

                                ' Eafm is cut to 9 characters and trimmed, in the same way as the
                                ' employee's own f_afm.
                                PrintLine(1, "<f_replaceprograma_afm>" & Trim(Strings.Left(RstDat(1).Fields(0).Value, 9)) & "</f_replaceprograma_afm>")

                                PrintLine(1, "<f_replaceprograma_amka>" & Trim(RstDat(1).Fields(1).Value) & "</f_replaceprograma_amka>")

                            End If

                            ' RstDat(1) is closed on both the found and the not-found paths.
                            RstDat(1).Close()

                        Else

                            PrintLine(1, "<f_replaceprograma_afm/>")

                            PrintLine(1, "<f_replaceprograma_amka/>")

                        End If


                        'περιγραφή θέσης
                        PrintLine(1, "<f_epidomaoaed>" & IIf(Val(Mid(RstDat(0).Fields(2).Value, 19, 1)) = 1, "1", "0") & "</f_epidomaoaed>")

                        'θέση 98 περιγραφή θέσης
                        If Trim(RstDat(0).Fields(33).Value) <> "" Then
                            ' Fields(33) is copied trimmed without conversion.
                            PrintLine(1, "<f_epidoma_ypiresia_oaed>" & Trim(RstDat(0).Fields(33).Value) & "</f_epidoma_ypiresia_oaed>")
                        Else
                            PrintLine(1, "<f_epidoma_ypiresia_oaed></f_epidoma_ypiresia_oaed>")
                        End If

                        'θεση σοχ αρ.πρωτοκολλου και ημερομηνια σοχ
                        If Trim(ArProt(1).Text) <> "" Then
                            ' ArProt(1) and ArProtDat(1) are the second pair of form fields,
                            ' shared by every record like the first pair.
                            PrintLine(1, "<f_sk_protocol>" & ConvStrUtf(Trim(ArProt(1).Text)) & "</f_sk_protocol>")
                        Else
                            PrintLine(1, "<f_sk_protocol></f_sk_protocol>")
                        End If


                        If Trim(ArProtDat(1).Text) <> "" Then
                            PrintLine(1, "<f_sk_date>" & Trim(ArProtDat(1).Text) & "</f_sk_date>")
                        Else
                            PrintLine(1, "<f_sk_date></f_sk_date>")
                        End If


                        PrintLine(1, "<f_comments/>")

                        ' Lepon is split at its first space, with the text before it as surname
                        ' and the text after it as first name. If there is no space, the whole
                        ' text is the surname and the first name is empty.
                        SpPos = InStr(1, RstDat(0).Fields(RstDat(0).Fields.Count - 4).Value, " ")

                        ' For example, Lepon ABC DEF gives SpPos 4, the surname ABC and the first
                        ' name DEF. Lepon ABC gives SpPos 4, the surname ABC and an empty first
                        ' name.
                        If SpPos = 0 Then SpPos = Len(RstDat(0).Fields(RstDat(0).Fields.Count - 4).Value) + 1

                        PrintLine(1, "<f_eponymo_idiotitas>" & ConvStrUtf(Trim(Strings.Left(RstDat(0).Fields(RstDat(0).Fields.Count - 4).Value, SpPos - 1))) & "</f_eponymo_idiotitas>")

                        ' Mid starts after the space. When there is no space, that start lies past
                        ' the end of the text and Mid returns an empty string.
                        PrintLine(1, "<f_onoma_idiotitas>" & ConvStrUtf(Trim(Mid(RstDat(0).Fields(RstDat(0).Fields.Count - 4).Value, SpPos + 1))) & "</f_onoma_idiotitas>")

                        ' The role text is a constant, the same in every record.
                        PrintLine(1, "<f_idiotita_idiotitas>" & ConvStrUtf("ΛΟΓΙΣΤΗΣ") & "</f_idiotita_idiotitas>")

                        ' Lodos, Lafm and Yafm are the last three columns of the list. The two tax
                        ' numbers are cut to 9 characters without Trim.
                        PrintLine(1, "<f_dieythinsi_idiotitas>" & ConvStrUtf(Trim(RstDat(0).Fields(RstDat(0).Fields.Count - 3).Value)) & "</f_dieythinsi_idiotitas>")

                        PrintLine(1, "<f_afm_idiotitas>" & Strings.Left(RstDat(0).Fields(RstDat(0).Fields.Count - 2).Value, 9) & "</f_afm_idiotitas>")

                        PrintLine(1, "<f_afm_proswpoy>" & Strings.Left(RstDat(0).Fields(RstDat(0).Fields.Count - 1).Value, 9) & "</f_afm_proswpoy>")



                        'κατάθεση εξουσιοδότησης

                        If Trim(RstDat(0).Fields(37).Value) <> "" Then

                            ' Fields(37), Fields(39) and Fields(40) are each passed to ConvBase64
                            ' only when non-blank; blank ones give self-closing elements.
                            PrintLine(1, "<f_file>" & ConvBase64(Trim(RstDat(0).Fields(37).Value)) & "</f_file>")

                        Else

                            PrintLine(1, "<f_file/>")

                        End If

                        If Trim(RstDat(0).Fields(39).Value) <> "" Then

                            PrintLine(1, "<f_foreign_file>" & ConvBase64(Trim(RstDat(0).Fields(39).Value)) & "</f_foreign_file>")

                        Else

                            PrintLine(1, "<f_foreign_file/>")

                        End If

                        If Trim(RstDat(0).Fields(40).Value) <> "" Then

                            PrintLine(1, "<f_young_file>" & ConvBase64(Trim(RstDat(0).Fields(40).Value)) & "</f_young_file>")

                        Else

                            PrintLine(1, "<f_young_file/>")

                        End If

                        ' The employee's element is closed before the detail recordset is
                        ' released.
                        PrintLine(1, "</AnaggeliaE3>")

                    Else

                        ' A detail query is reached only after the header code has opened the
                        ' file, so a file always exists to delete here.
                        ErrMess(99, "", "", 0)

                        ' FileClose releases file number 1 so that Kill can remove the file.
                        FileClose(1)
                        Kill(FlExtName)
                        GoTo ExitSub

                    End If

                    ' Closing the detail recordset here lets the next pass reopen RstDat(0).
                    RstDat(0).Close()

                End If

                ' RecCnt advances for every row, selected or not, so it stays aligned with this
                ' row's character in ScrStr.
                RecCnt += 1

                ' MoveNext after the last row sets EOF and ends the loop.
                RstRslt.MoveNext()

            Loop Until RstRslt.EOF

            ' If no row was selected, nothing was written and no message or dialog is shown.
            If KadYpo Then

                ' The root element is closed once, after the last record.
                PrintLine(1, "</AnaggeliesE3>")

                ' The file is closed before the message and dialog, so it is complete on disk
                ' while they are shown.
                FileClose(1)


                ErrMess(43, "", "", 0)

                InterMazYEKA.ShowDialog()

            End If

        End If

        ' Jumps over the error handler on the normal path.
        GoTo ExitSub

AvizeEn:

        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")

ExitSub:

        ' File number 1 and RstDat(0) are released on every exit path, normal or error.
        FileClose(1)

        ' RstDat(0) is still open only when the run stopped partway through a record, so its State
        ' is checked first.
        If RstDat(0).State = ADODB.ObjectStateEnum.adStateOpen Then RstDat(0).Close()


        ' RstRslt is open on any path that got past its Open, including a normal finish.
        If RstRslt.State = ADODB.ObjectStateEnum.adStateOpen Then RstRslt.Close()

        ' Only the array slot is cleared; RstErg still refers to the same object.
        RstDat(0) = Nothing

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Every text value spliced into the queries in WrtAnagPros passes through here, while the
    ''' numeric year is added with CStr instead.
    ''' </summary>
    Private Function SqlQuote(ByVal Value As Object) As String
        ' Doubling single quotes lets the value sit inside a '...' SQL literal, for example a'b
        ' becomes a''b. Appending "" turns Nothing into an empty string.
        Return Replace(Value & "", "'", "''")
    End Function
End Class
