' Builds one XML file of E7 announcements for the company in Ccode. Each AnaggeliaE7 element
' covers one employee who passes the Ergaz filters and has an ErgDates Dapol inside the period
' typed in HmPros. A list query picks the employees, and Lbprog.ScrStr can narrow that list by row
' position. For each chosen row, a details query supplies the employee, company, branch, schedule
' and latest-date values, and a direct Ergaz read feeds Lbprog.GetApodoxes for the earnings
' element. Output goes through file number 1, which opens only when the first row is chosen, so
' the header, the elements and the closing root are written in that order. One exit block closes
' the file and every recordset on each path, the error path included.
Imports ADODB
Partial Public Class PrtMazYEKA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no parameters. It reads Ccode, HmPros(0), HmPros(1), ArProt(0) and ArProtDat(0) from
    ''' the form and writes C:\&lt;company code&gt;.xml. Each written row also overwrites
    ''' LbEktyp.IkaCode, IkaPass and CodYeka, so after a run they hold the values of the last row
    ''' written.
    ''' </summary>
    Private Sub WrtApolOrismErg()

        ' Stays False until the first chosen row opens the output file. Later it decides whether
        ' the closing root tag, the final message and the InterMazYEKA dialog happen at all.
        Dim WrtTag As Boolean
        ' Printed after dividing by 100, so it holds the amount in hundredths. It is declared once
        ' for the whole run, so it is not cleared between employees.
        Dim MyYr As Integer
        Dim MyRecAp As New Recordset
        Dim MyRecLM As New Recordset
        Dim MyRecSt(1) As Recordset
        Dim I As Integer
        Dim DtAx(1) As String

        ' Replaces the array of two empty slots from the Dim. Slot 0 becomes MyRecAp for the
        ' details query and slot 1 becomes MyRecLM for the Ergaz row. The exit block reads State
        ' on both slots, which needs real Recordset objects there even if no query ran.
        MyRecSt = New Recordset() {MyRecAp, MyRecLM}

        ' Rearranges a dd/mm/yyyy text into yyyymmdd by fixed character positions: characters
        ' 7-10, then 4-5, then 1-2. That makes the string comparison on Dapol in the SQL follow
        ' calendar order. Text shorter than ten characters yields a shorter string, not an error.
        DtAx(0) = Trim(Mid$(HmPros(0).Text, 7, 4) & Mid$(HmPros(0).Text, 4, 2) & Mid$(HmPros(0).Text, 1, 2))
        DtAx(1) = Trim(Mid$(HmPros(1).Text, 7, 4) & Mid$(HmPros(1).Text, 4, 2) & Mid$(HmPros(1).Text, 1, 2))

        ' From here on, any runtime error jumps to WrtApolOrismErr. That handler shows the message
        ' and then falls into the shared cleanup.
        On Error GoTo WrtApolOrismErr

        Sql = "Select Ccode,Ecode From Ergaz Where Eorism=1 And Eoikodom=0 And EypalOrom<=2 And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Exists (Select Ccode From ErgDates Where Dapol>='" & Replace(DtAx(0), "'", "''") & "' And Dapol<='" & Replace(DtAx(1), "'", "''") & "' And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode) Order By Eepon"
        ' Opened with a static cursor so RecordCount gives a real count; a forward-only ADO cursor
        ' reports -1 instead. RstRslt is not declared here, and the exit block closes it if it is
        ' still open.
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If RstRslt.RecordCount > 0 Then

            RstRslt.MoveFirst()

            I = 1
            Do

                ' And binds tighter than Or. An empty ScrStr selects every row; otherwise a row is
                ' chosen only when its character is "1". For example, with ScrStr "101", rows 1
                ' and 3 are written and row 2 is skipped.
                If Mid$(Lbprog.ScrStr, I, 1) = "1" And Lbprog.ScrStr <> "" Or Lbprog.ScrStr = "" Then

                    If WrtTag = False Then
                        ' The file is named after the company code from the first chosen row and
                        ' placed at the root of C:. If Lbmodule.GetFile returns False, the run
                        ' ends before any file is opened, so nothing is written.
                        FlExtName = "C:\" & Trim$(RstRslt.Fields(0).Value) & ".xml"
                        If Lbmodule.GetFile(Trim$(RstRslt.Fields(0).Value), "") = False Then
                            GoTo WrtApolOrismErxEx
                        End If
                        ' File number 1 is fixed. Every PrintLine below and the FileClose in the
                        ' exit block use it. Output mode replaces an existing file of the same
                        ' name, and LockWrite stops others writing to it while it is open.
                        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                        ' The three characters Chr(239), Chr(187) and Chr(191) are written on the
                        ' same line, just before the XML declaration.
                        PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & "?>")
                        ' The root element opens once per file. It is closed only after the loop,
                        ' at the success branch below.
                        PrintLine(1, "<AnaggeliesE7 xmlns:xs=" & Chr(34) & "http://www.w3.org/2001/XMLSchema" & Chr(34) & " xmlns=" & Chr(34) & "http://www.yeka.gr/E7" & Chr(34) & ">")
                        WrtTag = True
                    End If

                    ' The 52 columns after ErgRest.* come in a fixed order. The three Top 1
                    ' subqueries all take the ErgDates row with the highest Dpros: Symv is its
                    ' SymvDat, Apox its Dapol and Pros its Dpros. These can come from a different
                    ' row than the one that matched the date range. Inner joins mean a missing
                    ' Company, Ypo or Orario row returns no record, which the Else branch below
                    ' handles.
                    MyRecSt(0).Open("Select ErgRest.*,Company.Lmemo,(Select Top 1 SymvDat From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Symv,Ypo.OaedCode,Ypo.SepeCode,Ypo.KoinCode,EcalcType,Eorism,EamoibTekm,Efull,Eplhres,Phmeres,Eweek,EypalOrom,EaaAlod,EdtAlod,EkadEid,EkladProyp,EgenProyp,Ethl1,Etk,Eodos,Earithm,EaaAnhl,Eamk,EariMhtr,Etekna,Eoikokat,Eepon,Eonoma+Eonoma1,EeponPat,EonomPat,EeponMht,EonomMht,EtoposGen,EhmgenDt,Egenos,Etaft,Eafm,(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Apox,(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Pros,Orario.Odial,Orario.Oores,Ypo.Ypar,Ypo.YkadEfor,CkadEfor,CergOrg,CikaCode,CikaPass,Lepon,Lodos,Lafm,Yafm From (((ErgRest Inner Join Ergaz On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) Inner Join Company On ErgRest.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode) Inner Join Orario On Ergaz.Eorario=Orario.Ocode Where ErgRest.Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And ErgRest.Ecode='" & Replace(RstRslt.Fields(1).Value & "", "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

                    ' Offsets such as .Fields.Count - k count back from the end of the trailing
                    ' list, so they do not depend on how many columns ErgRest has. Count - 1 is
                    ' Yafm and Count - 52 is Company.Lmemo. Small fixed indexes are positions
                    ' inside ErgRest.*. Adding or moving a column in the trailing list shifts
                    ' every negative offset.
                    With MyRecSt(0)
                        If .RecordCount > 0 Then

                            ' Count - 6 and Count - 5 are CikaCode and CikaPass. CodYeka is the
                            ' second character of Company.Lmemo passed through Val, so a non-digit
                            ' there gives "0".
                            LbEktyp.IkaCode = .Fields(.Fields.Count - 6).Value
                            LbEktyp.IkaPass = .Fields(.Fields.Count - 5).Value
                            LbEktyp.CodYeka = CStr(Val(Mid$(.Fields(.Fields.Count - 52).Value, 2, 1)))

                            ' The empty xmlns puts the child elements in no namespace instead of
                            ' the root's default namespace.
                            PrintLine(1, "<AnaggeliaE7 xmlns=" & Chr(34) & Chr(34) & ">")
                            ' Count - 10 is Ypo.Ypar.
                            PrintLine(1, "<f_aa_pararthmatos>" & Trim(.Fields(.Fields.Count - 10).Value) & "</f_aa_pararthmatos>")
                            ' The protocol number and date come from the form, so every element in
                            ' the file gets the same values.
                            If Trim(ArProt(0).Text) <> "" Then
                                PrintLine(1, "<f_rel_protocol>" & Lbmodule.ConvStrUtf(Trim(ArProt(0).Text)) & "</f_rel_protocol>")
                            Else
                                PrintLine(1, "<f_rel_protocol/>")
                            End If
                            If Trim(ArProtDat(0).Text) <> "" Then
                                PrintLine(1, "<f_rel_date>" & Trim(ArProtDat(0).Text) & "</f_rel_date>")
                            Else
                                PrintLine(1, "<f_rel_date/>")
                            End If

                            ' Count - 49 is Ypo.SepeCode and Count - 50 is Ypo.OaedCode.
                            PrintLine(1, "<f_ypiresia_sepe>" & Trim(.Fields(.Fields.Count - 49).Value) & "</f_ypiresia_sepe>")
                            PrintLine(1, "<f_ypiresia_oaed>" & Trim(.Fields(.Fields.Count - 50).Value) & "</f_ypiresia_oaed>")
                            ' Count - 7 is CergOrg. Free text goes through ConvStrUtf, while code
                            ' fields elsewhere are written as they are.
                            If Trim$(.Fields(.Fields.Count - 7).Value) <> "" Then
                                PrintLine(1, "<f_ergodotikh_organwsh>" & Lbmodule.ConvStrUtf(Trim(.Fields(.Fields.Count - 7).Value)) & "</f_ergodotikh_organwsh>")
                            Else
                                PrintLine(1, "<f_ergodotikh_organwsh/>")
                            End If

                            ' Count - 8 is CkadEfor. Characters 1-2 and 4-5 are joined and
                            ' character 3 is dropped, so a stored "12.34" gives "1234". The
                            ' secondary codes are read the same way from positions 13-17 and
                            ' 25-29, so the string holds codes in 12-character slots, and a blank
                            ' slot gives an empty tag. Only two secondary slots are read, and
                            ' f_kad_deyt_3 and f_kad_deyt_4 are always empty.
                            PrintLine(1, "<f_kad_kyria>" & Mid$(.Fields(.Fields.Count - 8).Value, 1, 2) & Mid$(.Fields(.Fields.Count - 8).Value, 4, 2) & "</f_kad_kyria>")
                            If Trim(Mid$(.Fields(.Fields.Count - 8).Value, 13, 2) & Mid$(.Fields(.Fields.Count - 8).Value, 16, 2)) <> "" Then
                                PrintLine(1, "<f_kad_deyt_1>" & Mid$(.Fields(.Fields.Count - 8).Value, 13, 2) & Mid$(.Fields(.Fields.Count - 8).Value, 16, 2) & "</f_kad_deyt_1>")
                            Else
                                PrintLine(1, "<f_kad_deyt_1/>")
                            End If
                            If Trim(Mid$(.Fields(.Fields.Count - 8).Value, 25, 2) & Mid$(.Fields(.Fields.Count - 8).Value, 28, 2)) <> "" Then
                                PrintLine(1, "<f_kad_deyt_2>" & Mid$(.Fields(.Fields.Count - 8).Value, 25, 2) & Mid$(.Fields(.Fields.Count - 8).Value, 28, 2) & "</f_kad_deyt_2>")
                            Else
                                PrintLine(1, "<f_kad_deyt_2/>")
                            End If
                            PrintLine(1, "<f_kad_deyt_3/>")
                            PrintLine(1, "<f_kad_deyt_4/>")
                            ' Count - 9 is Ypo.YkadEfor, sliced the same way as CkadEfor.
                            PrintLine(1, "<f_kad_pararthmatos>" & Mid$(.Fields(.Fields.Count - 9).Value, 1, 2) & Mid$(.Fields(.Fields.Count - 9).Value, 4, 2) & "</f_kad_pararthmatos>")
                            ' Count - 48 is Ypo.KoinCode.
                            PrintLine(1, "<f_kallikratis_pararthmatos>" & Trim(.Fields(.Fields.Count - 48).Value) & "</f_kallikratis_pararthmatos>")
                            ' Count - 25 is Eepon. Count - 24 is the SQL expression
                            ' Eonoma+Eonoma1, so the two name columns arrive already joined.
                            PrintLine(1, "<f_eponymo>" & Lbmodule.ConvStrUtf(Trim(.Fields(.Fields.Count - 25).Value)) & "</f_eponymo>")
                            PrintLine(1, "<f_onoma>" & Lbmodule.ConvStrUtf(Trim(.Fields(.Fields.Count - 24).Value)) & "</f_onoma>")
                            ' Optional text that is blank becomes a self-closing tag, so the
                            ' element is still present in its fixed position.
                            If Trim(.Fields(.Fields.Count - 23).Value) <> "" Then
                                PrintLine(1, "<f_eponymo_patros>" & Lbmodule.ConvStrUtf(Trim(.Fields(.Fields.Count - 23).Value)) & "</f_eponymo_patros>")
                            Else
                                PrintLine(1, "<f_eponymo_patros/>")
                            End If

                            PrintLine(1, "<f_onoma_patros>" & Lbmodule.ConvStrUtf(Trim(.Fields(.Fields.Count - 22).Value)) & "</f_onoma_patros>")
                            If Trim(.Fields(.Fields.Count - 21).Value) <> "" Then
                                PrintLine(1, "<f_eponymo_mitros>" & Lbmodule.ConvStrUtf(Trim(.Fields(.Fields.Count - 21).Value)) & "</f_eponymo_mitros>")
                            Else
                                PrintLine(1, "<f_eponymo_mitros/>")
                            End If

                            PrintLine(1, "<f_onoma_mitros>" & Lbmodule.ConvStrUtf(Trim(.Fields(.Fields.Count - 20).Value)) & "</f_onoma_mitros>")
                            If Trim(.Fields(.Fields.Count - 19).Value) <> "" Then
                                PrintLine(1, "<f_topos_gennhshs>" & Lbmodule.ConvStrUtf(Trim(.Fields(.Fields.Count - 19).Value)) & "</f_topos_gennhshs>")
                            Else
                                PrintLine(1, "<f_topos_gennhshs/>")
                            End If

                            ' EhmgenDt is stored as eight digits day-month-year with no
                            ' separators. A stored DDMMYYYY becomes DD/MM/YYYY. ErgRest fields 4,
                            ' 5, 7, 9, 10, 15, 16 and EdtAlod use the same layout and slicing.
                            PrintLine(1, "<f_birthdate>" & Mid$(.Fields(.Fields.Count - 18).Value, 1, 2) & "/" & Mid$(.Fields(.Fields.Count - 18).Value, 3, 2) & "/" & Mid$(.Fields(.Fields.Count - 18).Value, 5, 4) & "</f_birthdate>")
                            PrintLine(1, "<f_sex>" & .Fields(.Fields.Count - 17).Value & "</f_sex>")
                            ' Fields(27) is a position inside ErgRest.*, not an offset from the
                            ' end.
                            PrintLine(1, "<f_yphkoothta>" & Trim(.Fields(27).Value()) & "</f_yphkoothta>")

                            ' The first character of Fields(2) is turned into a number by its
                            ' character code minus one; a character with code 4 selects Case 3.
                            ' There is no Case Else, so codes outside 1-12 write no
                            ' f_typos_taytothtas element at all. An empty Fields(2) makes Asc
                            ' raise an error, which jumps to the handler.
                            Select Case Asc(Mid(.Fields(2).Value, 1, 1)) - 1

                                Case 1
                                    PrintLine(1, "<f_typos_taytothtas>" & Lbmodule.ConvStrUtf("ΑΔΠΑΕ") & "</f_typos_taytothtas>")

                                Case 2
                                    PrintLine(1, "<f_typos_taytothtas>" & Lbmodule.ConvStrUtf("ΔAT") & "</f_typos_taytothtas>")

                                Case 3
                                    PrintLine(1, "<f_typos_taytothtas>" & Lbmodule.ConvStrUtf("ΔΙΑ") & "</f_typos_taytothtas>")

                                Case 4
                                    PrintLine(1, "<f_typos_taytothtas>" & Lbmodule.ConvStrUtf("ΕΔΤΟ") & "</f_typos_taytothtas>")

                                Case 5
                                    PrintLine(1, "<f_typos_taytothtas>" & Lbmodule.ConvStrUtf("ΤΧΕΕ") & "</f_typos_taytothtas>")

                                Case 6
                                    PrintLine(1, "<f_typos_taytothtas>" & Lbmodule.ConvStrUtf("ΒΕΕ") & "</f_typos_taytothtas>")

                                Case 7
                                    PrintLine(1, "<f_typos_taytothtas>" & Lbmodule.ConvStrUtf("ΔΔΤΧ") & "</f_typos_taytothtas>")

                                Case 8
                                    PrintLine(1, "<f_typos_taytothtas>" & Lbmodule.ConvStrUtf("ΔΕΕ") & "</f_typos_taytothtas>")

                                Case 9
                                    PrintLine(1, "<f_typos_taytothtas>" & Lbmodule.ConvStrUtf("ΕΒΝΔ") & "</f_typos_taytothtas>")

                                Case 10
                                    PrintLine(1, "<f_typos_taytothtas>" & Lbmodule.ConvStrUtf("ΑΔΑ") & "</f_typos_taytothtas>")

                                Case 11
                                    PrintLine(1, "<f_typos_taytothtas>" & Lbmodule.ConvStrUtf("ΒΚΑΕΑΔ") & "</f_typos_taytothtas>")

                                Case 12
                                    PrintLine(1, "<f_typos_taytothtas>" & Lbmodule.ConvStrUtf("ΔΑΑ") & "</f_typos_taytothtas>")

                            End Select

                            ' Count - 16 is Etaft.
                            PrintLine(1, "<f_ar_taytothtas>" & Lbmodule.ConvStrUtf(Trim(.Fields(.Fields.Count - 16).Value)) & "</f_ar_taytothtas>")
                            If Trim(.Fields(3).Value) <> "" Then
                                PrintLine(1, "<f_ekdousa_arxh>" & Lbmodule.ConvStrUtf(Trim(.Fields(3).Value)) & "</f_ekdousa_arxh>")
                            Else
                                PrintLine(1, "<f_ekdousa_arxh/>")
                            End If

                            ' Fields(3) to Fields(19) are successive ErgRest positions. Each one
                            ' is written only when non-blank, or when non-zero for the numeric
                            ' ones.
                            If Trim(.Fields(4).Value) <> "" Then 'date_ekdosis
                                PrintLine(1, "<f_date_ekdosis>" & Mid$(.Fields(4).Value, 1, 2) & "/" & Mid$(.Fields(4).Value, 3, 2) & "/" & Mid$(.Fields(4).Value, 5, 4) & "</f_date_ekdosis>")
                            Else
                                PrintLine(1, "<f_date_ekdosis/>")
                            End If
                            If Trim(.Fields(5).Value) <> "" Then 'date_ekdosis_lixi
                                PrintLine(1, "<f_date_ekdosis_lixi>" & Mid$(.Fields(5).Value, 1, 2) & "/" & Mid$(.Fields(5).Value, 3, 2) & "/" & Mid$(.Fields(5).Value, 5, 4) & "</f_date_ekdosis_lixi>")
                            Else
                                PrintLine(1, "<f_date_ekdosis_lixi/>")
                            End If

                            ' Fields(2) is a packed string read by position. Position 2 is this
                            ' flag, 3 the permit type, 4 and 5 the second permit flag and type, 6
                            ' the visa flag, 8-9 the education level, 10 professional education,
                            ' 11-12 subject area, 13-14 agency, and 15 the pc flag. Val of "1"
                            ' gives "1"; any other character gives "0".
                            PrintLine(1, "<f_res_permit_inst>" & IIf(Val(Mid$(.Fields(2).Value, 2, 1)) = 1, "1", "0") & "</f_res_permit_inst>")
                            ' Uses the same character-code-minus-one scheme as the identity type,
                            ' translated to a different numbering. Unlike that select, a Case Else
                            ' writes an empty tag here.
                            Select Case Asc(Mid(.Fields(2).Value, 3, 1)) - 1

                                Case 1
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
                                    PrintLine(1, "<f_res_permit_inst_type/>")

                            End Select

                            ' Count - 39 is EaaAlod and Count - 38 is EdtAlod, the latter in the
                            ' eight-digit day-first layout.
                            If Trim(.Fields(.Fields.Count - 39).Value) <> "" Then
                                PrintLine(1, "<f_res_permit_inst_ar>" & Lbmodule.ConvStrUtf(Trim(.Fields(.Fields.Count - 39).Value)) & "</f_res_permit_inst_ar>")
                            Else
                                PrintLine(1, "<f_res_permit_inst_ar/>")
                            End If

                            If Trim(.Fields(.Fields.Count - 38).Value) <> "" Then
                                PrintLine(1, "<f_res_permit_inst_lixi>" & Mid$(.Fields(.Fields.Count - 38).Value, 1, 2) & "/" & Mid$(.Fields(.Fields.Count - 38).Value, 3, 2) & "/" & Mid$(.Fields(.Fields.Count - 38).Value, 5, 4) & "</f_res_permit_inst_lixi>")
                            Else
                                PrintLine(1, "<f_res_permit_inst_lixi/>")
                            End If

                            PrintLine(1, "<f_res_permit_ap>" & IIf(Val(Mid$(.Fields(2).Value, 4, 1)) = 1, "1", "0") & "</f_res_permit_ap>")
                            ' Digits 1 and 2 pass through unchanged, while 3 and 4 swap into 4 and
                            ' 3. Any other character, including a non-digit that Val turns into 0,
                            ' gives an empty tag.
                            Select Case Val(Mid$(.Fields(2).Value, 5, 1))
                                Case 1, 2
                                    PrintLine(1, "<f_res_permit_ap_type>" & Mid$(.Fields(2).Value, 5, 1) & "</f_res_permit_ap_type>")
                                Case 3
                                    PrintLine(1, "<f_res_permit_ap_type>4</f_res_permit_ap_type>")
                                Case 4
                                    PrintLine(1, "<f_res_permit_ap_type>3</f_res_permit_ap_type>")
                                Case Else
                                    PrintLine(1, "<f_res_permit_ap_type/>")
                            End Select

                            If Trim(.Fields(6).Value) <> "" Then
                                PrintLine(1, "<f_res_permit_ap_ar>" & Lbmodule.ConvStrUtf(Trim(.Fields(6).Value)) & "</f_res_permit_ap_ar>")
                            Else
                                PrintLine(1, "<f_res_permit_ap_ar/>")
                            End If

                            If Trim(.Fields(7).Value) <> "" Then
                                PrintLine(1, "<f_res_permit_ap_lixi>" & Mid$(.Fields(7).Value, 1, 2) & "/" & Mid$(.Fields(7).Value, 3, 2) & "/" & Mid$(.Fields(7).Value, 5, 4) & "</f_res_permit_ap_lixi>")
                            Else
                                PrintLine(1, "<f_res_permit_ap_lixi/>")
                            End If

                            PrintLine(1, "<f_res_permit_visa>" & IIf(Val(Mid$(.Fields(2).Value, 6, 1)) = 1, "1", "0") & "</f_res_permit_visa>")

                            If Trim(.Fields(8).Value) <> "" Then
                                PrintLine(1, "<f_res_permit_visa_ar>" & Lbmodule.ConvStrUtf(Trim(.Fields(8).Value)) & "</f_res_permit_visa_ar>")
                            Else
                                PrintLine(1, "<f_res_permit_visa_ar/>")
                            End If

                            If Trim(.Fields(9).Value) <> "" Then
                                PrintLine(1, "<f_res_permit_visa_from>" & Mid$(.Fields(9).Value, 1, 2) & "/" & Mid$(.Fields(9).Value, 3, 2) & "/" & Mid$(.Fields(9).Value, 5, 4) & "</f_res_permit_visa_from>")
                            Else
                                PrintLine(1, "<f_res_permit_visa_from/>")
                            End If

                            If Trim(.Fields(10).Value) <> "" Then
                                PrintLine(1, "<f_res_permit_visa_to>" & Mid$(.Fields(10).Value, 1, 2) & "/" & Mid$(.Fields(10).Value, 3, 2) & "/" & Mid$(.Fields(10).Value, 5, 4) & "</f_res_permit_visa_to>")
                            Else
                                PrintLine(1, "<f_res_permit_visa_to/>")
                            End If

                            ' Count - 26 is Eoikokat. 0 and 1 swap, and 2 and 3 stay the same. Any
                            ' other value writes no f_marital_status element.
                            Select Case .Fields(.Fields.Count - 26).Value
                                Case 0
                                    PrintLine(1, "<f_marital_status>1</f_marital_status>")
                                Case 1
                                    PrintLine(1, "<f_marital_status>0</f_marital_status>")
                                Case 2
                                    PrintLine(1, "<f_marital_status>2</f_marital_status>")
                                Case 3
                                    PrintLine(1, "<f_marital_status>3</f_marital_status>")
                            End Select

                            ' Count - 27 is Etekna, written without trimming or formatting.
                            PrintLine(1, "<f_arithmos_teknon>" & .Fields(.Fields.Count - 27).Value & "</f_arithmos_teknon>")
                            ' Count - 15 is Eafm, cut to its first nine characters before
                            ' trimming.
                            PrintLine(1, "<f_afm>" & Trim(Strings.Left(.Fields(.Fields.Count - 15).Value, 9)) & "</f_afm>")
                            PrintLine(1, "<f_doy/>")

                            ' Count - 28 is EariMhtr. Only its first ten characters are used, both
                            ' for the blank test and for the output.
                            If Trim(Mid$(.Fields(.Fields.Count - 28).Value, 1, 10)) <> "" Then
                                PrintLine(1, "<f_amika>" & Trim(Mid$(.Fields(.Fields.Count - 28).Value, 1, 10)) & "</f_amika>")
                            Else
                                PrintLine(1, "<f_amika/>")
                            End If

                            ' Count - 29 is Eamk. It is written even when blank, giving an element
                            ' with empty content rather than a self-closing tag.
                            PrintLine(1, "<f_amka>" & Trim(.Fields(.Fields.Count - 29).Value) & "</f_amka>")
                            If Trim(.Fields(11).Value) <> "" Then
                                PrintLine(1, "<f_code_anergias>" & Lbmodule.ConvStrUtf(Trim(.Fields(11).Value)) & "</f_code_anergias>")
                            Else
                                PrintLine(1, "<f_code_anergias/>")
                            End If

                            ' Count - 30 is EaaAnhl.
                            If Trim(.Fields(.Fields.Count - 30).Value) <> "" Then
                                PrintLine(1, "<f_ar_vivliou_anilikou>" & Lbmodule.ConvStrUtf(Trim(.Fields(.Fields.Count - 30).Value)) & "</f_ar_vivliou_anilikou>")
                            Else
                                PrintLine(1, "<f_ar_vivliou_anilikou/>")
                            End If

                            ' Count - 32 is Eodos and Count - 31 is Earithm, joined with a space.
                            ' Only Eodos is tested, so a number with no street gives an empty tag.
                            If Trim(.Fields(.Fields.Count - 32).Value) <> "" Then
                                PrintLine(1, "<f_dieythinsi>" & Lbmodule.ConvStrUtf(Trim(.Fields(.Fields.Count - 32).Value) & " " & Trim(.Fields(.Fields.Count - 31).Value)) & "</f_dieythinsi>")
                            Else
                                PrintLine(1, "<f_dieythinsi/>")
                            End If

                            If Trim(.Fields(26).Value) <> "" Then
                                PrintLine(1, "<f_kallikratis>" & Trim(.Fields(26).Value) & "</f_kallikratis>")
                            Else
                                PrintLine(1, "<f_kallikratis/>")
                            End If

                            ' Count - 33 is Etk and Count - 34 is Ethl1.
                            If Trim(.Fields(.Fields.Count - 33).Value) <> "" Then
                                PrintLine(1, "<f_tk>" & Trim(.Fields(.Fields.Count - 33).Value) & "</f_tk>")
                            Else
                                PrintLine(1, "<f_tk/>")
                            End If
                            If Trim(.Fields(.Fields.Count - 34).Value) <> "" Then
                                PrintLine(1, "<f_til>" & Trim(.Fields(.Fields.Count - 34).Value) & "</f_til>")
                            Else
                                PrintLine(1, "<f_til/>")
                            End If
                            If Trim(.Fields(12).Value) <> "" Then
                                PrintLine(1, "<f_fax>" & Trim(.Fields(12).Value) & "</f_fax>")
                            Else
                                PrintLine(1, "<f_fax/>")
                            End If

                            If Trim(.Fields(13).Value) <> "" Then
                                PrintLine(1, "<f_email>" & Lbmodule.ConvStrUtf(Trim(.Fields(13).Value)) & "</f_email>")
                            Else
                                PrintLine(1, "<f_email/>")
                            End If

                            ' Positions 8-9 are read as a two-digit number. A value of 0 skips the
                            ' element entirely. 1-17 are translated, and 18 or higher also writes
                            ' nothing.
                            If Val(Mid$(.Fields(2).Value, 8, 2)) <> 0 Then
                                Select Case Val(Mid$(.Fields(2).Value, 8, 2)) 'EpipedoMorfosis

                                    Case 1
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
                                        PrintLine(1, "<f_epipedo_morfosis>7</f_epipedo_morfosis>")

                                End Select
                            End If

                            PrintLine(1, "<f_professional_education>" & IIf(Val(Mid$(.Fields(2).Value, 10, 1)) = 1, "1", "0") & "</f_professional_education>")
                            If Trim(.Fields(14).Value) <> "" Then
                                PrintLine(1, "<f_expertise_field>" & Lbmodule.ConvStrUtf(Trim(.Fields(14).Value)) & "</f_expertise_field>")
                            Else
                                PrintLine(1, "<f_expertise_field/>")
                            End If

                            ' Positions 11-12 map 1-10 to other codes; any other value, 0
                            ' included, gives an empty tag.
                            Select Case Val(Mid$(.Fields(2).Value, 11, 2))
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

                            PrintLine(1, "<f_subject_group/>")

                            ' The test uses Val, but the output is the raw two characters, so "07"
                            ' is written with its leading zero.
                            If Val(Mid$(.Fields(2).Value, 13, 2)) <> 0 Then
                                PrintLine(1, "<f_education_agency>" & Mid$(.Fields(2).Value, 13, 2) & "</f_education_agency>")
                            Else
                                PrintLine(1, "<f_education_agency/>")
                            End If
                            If Trim(.Fields(15).Value) <> "" Then
                                PrintLine(1, "<f_education_date_from>" & Mid$(.Fields(15).Value, 1, 2) & "/" & Mid$(.Fields(15).Value, 3, 2) & "/" & Mid$(.Fields(15).Value, 5, 4) & "</f_education_date_from>")
                            Else
                                PrintLine(1, "<f_education_date_from/>")
                            End If

                            If Trim(.Fields(16).Value) <> "" Then
                                PrintLine(1, "<f_education_date_to>" & Mid$(.Fields(16).Value, 1, 2) & "/" & Mid$(.Fields(16).Value, 3, 2) & "/" & Mid$(.Fields(16).Value, 5, 4) & "</f_education_date_to>")
                            Else
                                PrintLine(1, "<f_education_date_to/>")
                            End If

                            ' Format adds group separators from the current culture. 1500 becomes
                            ' "1,500" where the comma is the group separator.
                            If .Fields(17).Value <> 0 Then
                                PrintLine(1, "<f_duration>" & Format(.Fields(17).Value, "###,##0") & "</f_duration>")
                            Else
                                PrintLine(1, "<f_duration/>")
                            End If

                            If .Fields(18).Value <> 0 Then
                                PrintLine(1, "<f_education_year>" & .Fields(18).Value & "</f_education_year>")
                            Else
                                PrintLine(1, "<f_education_year/>")
                            End If

                            ' ErgRest positions 34 and 35 fill f_fl1 and f_fl2; f_fl3 and f_fl4
                            ' are always empty.
                            If Trim(.Fields(34).Value) <> "" Then
                                PrintLine(1, "<f_fl1>" & Trim(.Fields(34).Value) & "</f_fl1>")
                            Else
                                PrintLine(1, "<f_fl1/>")
                            End If
                            If Trim(.Fields(35).Value) <> "" Then
                                PrintLine(1, "<f_fl2>" & Trim(.Fields(35).Value) & "</f_fl2>")
                            Else
                                PrintLine(1, "<f_fl2/>")
                            End If
                            PrintLine(1, "<f_fl3/>")
                            PrintLine(1, "<f_fl4/>")

                            PrintLine(1, "<f_pc>" & IIf(Val(Mid$(.Fields(2).Value, 15, 1)) = 1, "1", "0") & "</f_pc>")
                            If Trim(.Fields(19).Value) <> "" Then
                                PrintLine(1, "<f_pc_other>" & Lbmodule.ConvStrUtf(Trim(.Fields(19).Value)) & "</f_pc_other>")
                            Else
                                PrintLine(1, "<f_pc_other/>")
                            End If

                            ' Count - 40 is EypalOrom. Any non-zero value writes 1, which for rows
                            ' passing the list filter means 1 or 2.
                            PrintLine(1, "<f_xaraktirismos>" & IIf(.Fields(.Fields.Count - 40).Value <> 0, "1", "0") & "</f_xaraktirismos>")
                            PrintLine(1, "<f_sxeshapasxolisis>1</f_sxeshapasxolisis>")
                            ' Count - 44 is Efull and Count - 43 is Eplhres. Both 1 gives 0.
                            ' Eplhres 0 gives 1 whatever Efull is. Anything else gives 2, for
                            ' example Efull 0 with Eplhres 1.
                            If .Fields(.Fields.Count - 44).Value = 1 And .Fields(.Fields.Count - 43).Value = 1 Then
                                PrintLine(1, "<f_kathestosapasxolisis>0</f_kathestosapasxolisis>")
                            Else
                                If .Fields(.Fields.Count - 43).Value = 0 Then
                                    PrintLine(1, "<f_kathestosapasxolisis>1</f_kathestosapasxolisis>")
                                Else
                                    PrintLine(1, "<f_kathestosapasxolisis>2</f_kathestosapasxolisis>")
                                End If

                            End If
                            PrintLine(1, "<f_oros>1</f_oros>")

                            If Trim(.Fields(41).Value) <> "" Then
                                PrintLine(1, "<f_eidikothta>" & Trim(.Fields(41).Value) & "</f_eidikothta>")
                            Else
                                PrintLine(1, "<f_eidikothta/>")
                            End If

                            ' Re-reads the full Ergaz row, using the first two ErgRest columns as
                            ' company and employee codes. Its Fields(58) is then passed by
                            ' position to GetApodoxes.
                            MyRecSt(1).Open("Select * From Ergaz Where Ccode='" & Replace(Trim(.Fields(0).Value), "'", "''") & "' And Ecode='" & Replace(Trim(.Fields(1).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                            If MyRecSt(1).RecordCount > 0 Then
                                ' Called with the year and month of Sdate. MyYr is the last
                                ' argument and is read straight after the call.
                                Lbprog.GetApodoxes(MyRecSt(1), Year(Sdate), 0, Month(Sdate), 0, MyRecSt(1).Fields(58).Value, "", "", 0, 0, 0, "", "", MyYr)
                            End If
                            ' Closed on every pass so the same Recordset object can be reopened
                            ' for the next employee.
                            MyRecSt(1).Close()

                            ' A zero amount reports an error with the company and employee codes
                            ' and ends the whole run. The remaining rows and the closing root tag
                            ' are never written.
                            If MyYr <> 0 Then
                                ' With the value in hundredths, 123456 is written as "1,234.56",
                                ' the separators following the current culture.
                                PrintLine(1, "<f_apodoxes>" & Trim(Format(MyYr / 100, "###,##0.00")) & "</f_apodoxes>")
                            Else
                                Lbmodule.ErrMess(19, .Fields(0).Value, .Fields(1).Value, 0)
                                GoTo WrtApolOrismErxEx
                            End If

                            ' Count - 13 is Pros, which uses a different layout from the day-first
                            ' fields: eight digits year-month-day. Characters 7-8, 5-6 and 1-4
                            ' give day/month/year, so YYYYMMDD becomes DD/MM/YYYY.
                            PrintLine(1, "<f_proslipsidate>" & Mid$(.Fields(.Fields.Count - 13).Value, 7, 2) & "/" & Mid$(.Fields(.Fields.Count - 13).Value, 5, 2) & "/" & Mid$(.Fields(.Fields.Count - 13).Value, 1, 4) & "</f_proslipsidate>")
                            ' Count - 51 is Symv. When it is blank, the end date falls back to
                            ' Apox (Count - 14), the same value used for f_apolysisdate.
                            If Trim(.Fields(.Fields.Count - 51).Value) <> "" Then
                                PrintLine(1, "<f_lixisymbashdate>" & Mid$(.Fields(.Fields.Count - 51).Value, 7, 2) & "/" & Mid$(.Fields(.Fields.Count - 51).Value, 5, 2) & "/" & Mid$(.Fields(.Fields.Count - 51).Value, 1, 4) & "</f_lixisymbashdate>")
                            Else
                                PrintLine(1, "<f_lixisymbashdate>" & Mid$(.Fields(.Fields.Count - 14).Value, 7, 2) & "/" & Mid$(.Fields(.Fields.Count - 14).Value, 5, 2) & "/" & Mid$(.Fields(.Fields.Count - 14).Value, 1, 4) & "</f_lixisymbashdate>")
                            End If
                            PrintLine(1, "<f_apolysisdate>" & Mid$(.Fields(.Fields.Count - 14).Value, 7, 2) & "/" & Mid$(.Fields(.Fields.Count - 14).Value, 5, 2) & "/" & Mid$(.Fields(.Fields.Count - 14).Value, 1, 4) & "</f_apolysisdate>")
                            PrintLine(1, "<f_comments/>")

                            PrintLine(1, "<f_logosperatosis>0</f_logosperatosis>")
                            PrintLine(1, "<f_logosperatosiscomments/>")

                            ' Count - 1 is Yafm. Its first nine characters are written untrimmed.
                            PrintLine(1, "<f_afm_proswpoy>" & Strings.Left(.Fields(.Fields.Count - 1).Value, 9) & "</f_afm_proswpoy>")

                            ' ErgRest positions 38-40 go through Lbmodule.ConvBase64, and its
                            ' result becomes the element text.
                            If Trim(.Fields(38).Value) <> "" Then
                                PrintLine(1, "<f_file>" & Lbmodule.ConvBase64(Trim(.Fields(38).Value)) & "</f_file>")
                            Else
                                PrintLine(1, "<f_file/>")
                            End If

                            If Trim(.Fields(39).Value) <> "" Then
                                PrintLine(1, "<f_foreign_file>" & Lbmodule.ConvBase64(Trim(.Fields(39).Value)) & "</f_foreign_file>")
                            Else
                                PrintLine(1, "<f_foreign_file/>")
                            End If

                            If Trim(.Fields(40).Value) <> "" Then
                                PrintLine(1, "<f_young_file>" & Lbmodule.ConvBase64(Trim(.Fields(40).Value)) & "</f_young_file>")
                            Else
                                PrintLine(1, "<f_young_file/>")
                            End If

                            PrintLine(1, "</AnaggeliaE7>")

                        Else
                            ' Reached when the details query returns no row, for example when a
                            ' joined table has no match. The file is closed and deleted, so
                            ' earlier elements of this run are lost too and no file remains.
                            Lbmodule.ErrMess(99)
                            FileClose(1)
                            Kill(FlExtName)
                            GoTo WrtApolOrismErxEx
                        End If

                        ' Closes the details recordset before the next row reopens the same
                        ' object.
                        .Close()
                    End With
                End If

                I = I + 1
                RstRslt.MoveNext()

            Loop Until RstRslt.EOF

            ' Only when at least one row was chosen and the file was opened. With no chosen rows,
            ' no file, message or dialog appears.
            If WrtTag = True Then
                PrintLine(1, "</AnaggeliesE7>")
                FileClose(1)
                Lbmodule.ErrMess(43)
                ' The dialog opens only after the file is closed, so the finished file is complete
                ' by then.
                InterMazYEKA.ShowDialog()
            End If

        End If

        ' The normal path jumps past the message box straight to cleanup.
        GoTo WrtApolOrismErxEx
WrtApolOrismErr:
        ' Shows the runtime error text. Execution then continues into the cleanup below with the
        ' file and recordsets in whatever state the error left them.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")

' Shared exit for success, every early abort and the error path. Each jump above ends here.
WrtApolOrismErxEx:
        ' Runs even when the file was already closed above, and also on paths where it was never
        ' opened.
        FileClose(1)

        ' A jump out of the loop can leave the details or Ergaz recordset open. Each one is closed
        ' only if its State says it is open.
        If MyRecSt(0).State = ADODB.ObjectStateEnum.adStateOpen Then
            MyRecSt(0).Close()
        End If

        If RstRslt.State = ADODB.ObjectStateEnum.adStateOpen Then
            RstRslt.Close()
        End If
        If MyRecSt(1).State = ADODB.ObjectStateEnum.adStateOpen Then
            MyRecSt(1).Close()
        End If
        ' Slot 1 is released after its last use. RstRslt only needs closing, since it is not
        ' declared in this method.
        MyRecSt(1) = Nothing

        ' Turns off the error handler before returning.
        On Error GoTo 0

    End Sub

End Class
