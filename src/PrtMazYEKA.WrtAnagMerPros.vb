' Exports one company's employees, hired within a date range, into an XML file of contract and
' employee elements, writing it line by line through file number 1. WrtAnagMerPros selects the
' employees and filters them by ScrStr. For each selected employee it loads a detail row. On the
' first such row it calls FlHeader, which opens the file and writes the contract header from that
' row. Each employee then becomes one element, and the outer elements are closed at the end.
' LoadFile picks the attachment whose path FlHeader later writes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Public Class PrtMazYEKA
    Inherits System.Windows.Forms.Form

    Private Sub WrtAnagMerPros()
        Dim OneFnd As Boolean
CD1:    Dim Rslt1, RsRslt As Recordset
        Dim Rslt(1) As Recordset
        Dim Cnt, Cnt1 As Integer
        Dim ProsDat(1) As String
        Rslt1 = New Recordset
        RsRslt = New Recordset
        Rslt(0) = Rslt1
        Rslt(1) = RsRslt
BL0:
        'ΑΝΑΛΥΣΗ ΗΜΕΡΩΝ ΠΡΟΣΛΗΨΗΣ
        ProsDat(0) = Trim(VB.Mid(HmPros(0).Text, 7, 4) & VB.Mid(HmPros(0).Text, 4, 2) & VB.Mid(HmPros(0).Text, 1, 2))
        ' Each bound is turned from dd/mm/yyyy text into yyyymmdd by joining positions 7-10, 4-5
        ' and 1-2, so that Dpros can be compared as a plain string in the query.
        ProsDat(1) = Trim(VB.Mid(HmPros(1).Text, 7, 4) & VB.Mid(HmPros(1).Text, 4, 2) & VB.Mid(HmPros(1).Text, 1, 2))
        'ΣΤΑΤΙΣΤΙΚΗ ΕΡΩΤΗΣΗ
        On Error GoTo Error_Renamed
        ' Keeps employees of this company that have at least one ErgDates hiring date within the
        ' bounds and EypalOrom at most 2, ordered by Eepon. Single quotes in the typed values are
        ' doubled.
        Sql = "Select Ccode,Ecode From Ergaz Where Eoikodom=0 And (Eplhres=0 Or Efull=0) And EypalOrom<=2 And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'" & " And Exists (Select Ccode From ErgDates Where Dpros>='" & Replace(ProsDat(0), "'", "''") & "' And Dpros<='" & Replace(ProsDat(1), "'", "''") & "' And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode) Order By Eepon"
        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        ' The static cursor makes RecordCount known. An empty result skips everything, so no file
        ' is created.
        If RstRslt.RecordCount > 0 Then
            'ΑΡΧΗ ΕΙΣΑΓΩΓΗΣ
            RstRslt.MoveFirst()
            ' Cnt1 is the 1-based position of the current RstRslt row and indexes ScrStr. Cnt only
            ' counts employees actually written and numbers them in f_aa.
            Cnt1 = 1
            Cnt = 0
            Do
                ' An empty ScrStr selects every row. Otherwise only rows whose character is "1"
                ' are written; for example "101" writes the first and third rows.
                If (VB.Mid(ScrStr, Cnt1, 1) = "1" And ScrStr <> "") Or ScrStr = "" Then
                    ' ErgRest.* comes first and its width is not fixed, so every later read counts
                    ' back from Fields.Count. Yafm is Count-1, Eafm Count-15, Pros Count-13 and
                    ' Ocode Count-55. Adding or reordering columns after ErgRest.* shifts all of
                    ' these offsets.
                    Rslt(0).Open("Select ErgRest.*,Orario.Ocode,Ergaz.EergStart,Ergaz.Eaitia,Company.Lmemo,Ergaz.E45,Ypo.OaedCode,Ypo.SepeCode,Ypo.KoinCode," & "EcalcType,Eorism,EamoibTekm,Efull,Eplhres,Phmeres,Eweek,EypalOrom,EaaAlod,EdtAlod,EkadEid,EkladProyp,EgenProyp,Ethl1,Etk,Eodos,Earithm,EaaAnhl,Eamk,EariMhtr,Etekna,Eoikokat,Eepon,Eonoma+Eonoma1,EeponPat,EonomPat,EeponMht,EonomMht,EtoposGen,EhmgenDt,Egenos,Etaft,Eafm," & "(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Apox," & "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Pros,Orario.Odial,Orario.Oores,Ypo.Ypar,Ypo.YkadEfor,CkadEfor,CergOrg,CikaCode,CikaPass," & "Lepon,Lodos,Lafm,Yafm From (((ErgRest Inner Join Ergaz On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) Inner Join Company On ErgRest.Ccode=Company.Ccode) " & "Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode) Inner Join Orario On Ergaz.Eorario=Orario.Ocode " & "Where ErgRest.Ccode='" & RstRslt.Fields(0).Value & "' And ErgRest.Ecode='" & RstRslt.Fields(1).Value & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                    If Rslt(0).RecordCount > 0 Then
                        ' The header takes company and branch data from the first matched
                        ' employee, so it is written once. If FlHeader exits early, OneFnd stays
                        ' False and the export ends without output.
                        If Not OneFnd Then
                            FlHeader(Rslt, OneFnd)
                            If Not OneFnd Then GoTo EndHere
                        End If
                        ' Count-6 and Count-5 are CikaCode and CikaPass. Count-52 is Lmemo, whose
                        ' second character becomes CodYeka through Val, so a non-digit gives 0.
                        IkaCode = Rslt(0).Fields(Rslt(0).Fields.Count - 6).Value
                        IkaPass = Rslt(0).Fields(Rslt(0).Fields.Count - 5).Value
                        CodYeka = VB.Val(VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 52).Value, 2, 1))
                        PrintLine(1, "<ErgazomenoiE9>")
                        Cnt = Cnt + 1
                        PrintLine(1, "<f_aa>" & Cnt & "</f_aa>")
                        PrintLine(1, "<f_afm>" & Trim(VB.Left(Rslt(0).Fields(Rslt(0).Fields.Count - 15).Value, 9)) & "</f_afm>")
                        ' Count-29 is Eamk. Count-28 is EariMhtr, cut to 10 characters; when it is
                        ' blank the element is written self-closed.
                        PrintLine(1, "<f_amka>" & Trim(Rslt(0).Fields(Rslt(0).Fields.Count - 29).Value) & "</f_amka>")
                        If Trim(VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 28).Value, 1, 10)) <> "" Then
                            PrintLine(1, "<f_amika>" & Trim(VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 28).Value, 1, 10)) & "</f_amika>")
                        Else
                            PrintLine(1, "<f_amika/>")
                        End If
                        PrintLine(1, "<f_eponymo>" & ConvStrUtf(Trim(Rslt(0).Fields(Rslt(0).Fields.Count - 25).Value)) & "</f_eponymo>")
                        PrintLine(1, "<f_onoma>" & ConvStrUtf(Trim(Rslt(0).Fields(Rslt(0).Fields.Count - 24).Value)) & "</f_onoma>")
                        ' Pros is the latest Dpros, stored as yyyymmdd, and is rearranged to
                        ' dd/mm/yyyy.
                        PrintLine(1, "<f_hiring_date>" & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 13).Value, 7, 2) & "/" & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 13).Value, 5, 2) & "/" & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 13).Value, 1, 4) & "</f_hiring_date>")
                        If Trim(Rslt(0).Fields(Rslt(0).Fields.Count - 54).Value) <> "" Then
                            ' EergStart (Count-54) is read as ddmmyyyy and gets slashes inserted.
                            PrintLine(1, "<f_modification_date>" & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 54).Value, 1, 2) & "/" & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 54).Value, 3, 2) & "/" & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 54).Value, 5, 4) & "</f_modification_date>")
                        Else
                            PrintLine(1, "<f_modification_date/>")
                        End If
                        ' The value is 1 only when Eorism (Count-46) is 1 and both the latest Apox
                        ' and Pros are non-blank; otherwise it is 0.
                        If Rslt(0).Fields(Rslt(0).Fields.Count - 46).Value = 1 And Trim(Rslt(0).Fields(Rslt(0).Fields.Count - 14).Value) <> "" And Trim(Rslt(0).Fields(Rslt(0).Fields.Count - 13).Value) <> "" Then
                            PrintLine(1, "<f_labor_relation>1</f_labor_relation>")
                        Else
                            PrintLine(1, "<f_labor_relation>0</f_labor_relation>")
                        End If
                        ' Eaitia (Count-53) is written as is when nonzero, and as an empty element
                        ' when zero.
                        If Rslt(0).Fields(Rslt(0).Fields.Count - 53).Value <> 0 Then
                            PrintLine(1, "<f_type_of_change>" & Rslt(0).Fields(Rslt(0).Fields.Count - 53).Value & "</f_type_of_change>")
                        Else
                            PrintLine(1, "<f_type_of_change/>")
                        End If
                        Dim WeekDy As Byte = 0
                        Dim WeekHrs As Single = 0
                        ' CntDH fills WeekDy and WeekHrs by reference from Ocode (Count-55) and
                        ' E45 (Count-51). Only the hours are written: they are multiplied by 10,
                        ' passed to RoundNum with 0 places and divided back, giving one decimal;
                        ' for example 37.46 becomes 37.5 if RoundNum rounds to nearest.
                        CntDH(Rslt(0).Fields(Rslt(0).Fields.Count - 55).Value, WeekDy, WeekHrs, Rslt(0).Fields(Rslt(0).Fields.Count - 51).Value)
                        PrintLine(1, "<f_week_hours>" & VB.Format(RoundNum(WeekHrs * 10, 0) / 10, "#0.0") & "</f_week_hours>")
                        ' Any nonzero EypalOrom (Count-40) is written as 1.
                        PrintLine(1, "<f_xaraktirismos>" & VB.IIf(Rslt(0).Fields(Rslt(0).Fields.Count - 40).Value <> 0, "1", "0") & "</f_xaraktirismos>")
                        PrintLine(1, "<f_comments>" & ConvStrUtf(Trim(Parat.Text)) & "</f_comments>")
                        PrintLine(1, "</ErgazomenoiE9>")
                    Else : ErrMess(99, "", "", 0)
                        If OneFnd Then
                            FileClose(1)
                            Kill(FlExtName)
                        End If
                        GoTo EndHere
                    End If
                    ' Closed on every pass so the same recordset can be opened again for the next
                    ' employee.
                    Rslt(0).Close()
                End If
                Cnt1 = Cnt1 + 1
                RstRslt.MoveNext()
            Loop Until RstRslt.EOF
            ' The closing tags mirror the elements opened in FlHeader and are written only when
            ' the header exists.
            If OneFnd Then
                PrintLine(1, "</Ergazomenoi>")
                PrintLine(1, "</ContractE9>")
                PrintLine(1, "</ContractsE9>")
                FileClose(1)
                ErrMess(43, "", "", 0)
                InterMazYEKA.ShowDialog()
            End If
        End If
        GoTo EndHere
' A runtime error shows its message and then falls into the same cleanup.
Error_Renamed:  MsgBox(VB.Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
EndHere:
        ' Every path ends here, closing file number 1 and any recordset still open.
        FileClose(1)
        If Rslt(0).State = ADODB.ObjectStateEnum.adStateOpen Then Rslt(0).Close()
        If RstRslt.State = ADODB.ObjectStateEnum.adStateOpen Then RstRslt.Close()
        Erase Rslt
        On Error GoTo 0
    End Sub

    Private Sub FlHeader(ByRef Rslt() As Recordset, ByRef OneFnd As Boolean)
        ' The path is C:\ plus the trimmed company code of the current RstRslt row; for example,
        ' code 0123 gives C:\0123.xml.
        FlExtName = "C:\" & Trim(RstRslt.Fields(0).Value) & ".xml"
        ' When GetFile returns False nothing is opened and OneFnd is left unset, which makes the
        ' caller stop.
        If Not GetFile(Trim(RstRslt.Fields(0).Value), "") Then Exit Sub
        'UNICODE
        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
        ' The file is opened for output with writes locked to other processes. Three characters
        ' are written ahead of the XML declaration.
        PrintLine(1, VB.Chr(239) & VB.Chr(187) & VB.Chr(191) & "<?xml version=""1.0"" encoding=""utf-8""?>")
        PrintLine(1, "<ContractsE9 xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns=""http://www.yeka.gr/E9"">")
        ' The inner element resets the default namespace to empty, so its children carry no
        ' namespace.
        PrintLine(1, "<ContractE9 xmlns="""">")
        ' Count-10 is Ypar.
        PrintLine(1, "<f_aa_pararthmatos>" & Trim(Rslt(0).Fields(Rslt(0).Fields.Count - 10).Value) & "</f_aa_pararthmatos>")
        If Trim(ArProt(0).Text) <> "" Then
            PrintLine(1, "<f_rel_protocol>" & ConvStrUtf(Trim(ArProt(0).Text)) & "</f_rel_protocol>")
        Else
            PrintLine(1, "<f_rel_protocol></f_rel_protocol>")
        End If

        If Trim(ArProtDat(0).Text) <> "" Then
            PrintLine(1, "<f_rel_date>" & Trim(ArProtDat(0).Text) & "</f_rel_date>")
        Else
            PrintLine(1, "<f_rel_date></f_rel_date>")
        End If

        PrintLine(1, "<f_ypiresia_sepe>" & Trim(Rslt(0).Fields(Rslt(0).Fields.Count - 49).Value) & "</f_ypiresia_sepe>")
        If Trim(Rslt(0).Fields(Rslt(0).Fields.Count - 7).Value) <> "" Then
            PrintLine(1, "<f_ergodotikh_organwsh>" & ConvStrUtf(Trim(Rslt(0).Fields(Rslt(0).Fields.Count - 7).Value)) & "</f_ergodotikh_organwsh>")
        Else
            PrintLine(1, "<f_ergodotikh_organwsh/>")
        End If
        ' CkadEfor (Count-8) holds fixed-width slots 12 characters apart, each read as positions
        ' 1-2 and 4-5 with position 3 skipped; for example "12x34" gives "1234". The second and
        ' third slots start at 13 and 25, and a blank slot gives an empty element.
        PrintLine(1, "<f_kad_kyria>" & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 8).Value, 1, 2) & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 8).Value, 4, 2) & "</f_kad_kyria>")
        If Trim(VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 8).Value, 13, 2) & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 8).Value, 16, 2)) <> "" Then
            PrintLine(1, "<f_kad_deyt_1>" & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 8).Value, 13, 2) & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 8).Value, 16, 2) & "</f_kad_deyt_1>")
        Else
            PrintLine(1, "<f_kad_deyt_1/>")
        End If
        If Trim(VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 8).Value, 25, 2) & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 8).Value, 28, 2)) <> "" Then
            PrintLine(1, "<f_kad_deyt_2>" & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 8).Value, 25, 2) & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 8).Value, 28, 2) & "</f_kad_deyt_2>")
        Else
            PrintLine(1, "<f_kad_deyt_2/>")
        End If
        ' The third and fourth secondary codes are always written empty.
        PrintLine(1, "<f_kad_deyt_3/>")
        PrintLine(1, "<f_kad_deyt_4/>")
        ' YkadEfor (Count-9) uses the same two-plus-two layout as the main code.
        PrintLine(1, "<f_kad_pararthmatos>" & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 9).Value, 1, 2) & VB.Mid(Rslt(0).Fields(Rslt(0).Fields.Count - 9).Value, 4, 2) & "</f_kad_pararthmatos>")
        PrintLine(1, "<f_kallikratis_pararthmatos>" & Trim(Rslt(0).Fields(Rslt(0).Fields.Count - 48).Value) & "</f_kallikratis_pararthmatos>")
        PrintLine(1, "<f_comments/>")
        ' Count-1 is Yafm, cut to 9 characters.
        PrintLine(1, "<f_afm_proswpoy>" & VB.Left(Rslt(0).Fields(Rslt(0).Fields.Count - 1).Value, 9) & "</f_afm_proswpoy>")
        ' The path chosen in LoadFile is passed through ConvBase64.
        If Trim(FlName.Text) <> "" Then
            PrintLine(1, "<f_file>" & ConvBase64(Trim(FlName.Text)) & "</f_file>")
        Else
            PrintLine(1, "<f_file/>")
        End If
        PrintLine(1, "<Ergazomenoi>")
        ' OneFnd is set only here, after Ergazomenoi is opened, to tell the caller the header is
        ' complete.
        OneFnd = True
    End Sub

    Private Sub LoadFile()
        On Error GoTo Error_Renamed
        ComDlgOpen.FileName = ""
        ComDlgOpen.Filter = "Κείμενα (Txt, Rtf, Pdf, Doc, Xls)|*.txt;*.rtf;*.pdf;*.doc;*.xls;*.docx;*.xlsx"
        ComDlgOpen.FilterIndex = 1
        If ComDlgOpen.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then GoTo EndHere
        ' A path longer than 50 characters is rejected with message 15, and FlName is kept
        ' unchanged, as it is on cancel.
        If VB.Len(ComDlgOpen.FileName) > 50 Then
            ErrMess(15, "", "", 0)
        Else
            FlName.Text = ComDlgOpen.FileName
        End If
        GoTo EndHere
Error_Renamed:  MsgBox(VB.Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
EndHere:
        On Error GoTo 0
    End Sub
End Class
