' Declares the module's fixed-size record structures and two routines that fill or copy them. The
' array-bearing structures have no arrays until their Initialize method runs, so callers must call
' it before indexing. The ReDim bounds set the valid index ranges. LoadDeyarExcell resets the
' module's Deyar record and fills it from the first worksheet of a fixed workbook, keeping only
' rows whose column K ends with the passed text. CopyKinData gives a Kinrec backup its own copies
' of the source's arrays, so later edits to one record do not show through in the other.
Imports System.IO.Ports
Imports System.Math
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Object

Partial Module Lbmodule


    ''' <summary>
    ''' Row slots 0–999 match sheet rows 2–1001 by position, and each row has seven numeric columns.
    ''' All arrays are Nothing until Initialize runs.
    ''' </summary>
    Public Structure DeyarRec
        Public Etos() As Short
        Public Eafm() As String
        Public Eapod(,) As Integer
        Public Eperiod() As Byte

        Public Sub Initialize()

            ' An upper bound of 6 gives seven elements, one per sheet column C through I. Eapod is
            ' therefore 1000 by 7.
            ReDim Etos(6)
            ReDim Eafm(999)
            ReDim Eapod(999, 6)
            ReDim Eperiod(999)

        End Sub

    End Structure
    ''' <summary>
    ''' Resets Deyar, reads the seven header values from row 1, then scans data rows from row 2. It
    ''' stops at the first blank column B or after row 999. A row whose column K does not end with
    ''' Etos leaves its slot empty, so filled slots can have gaps between them.
    ''' </summary>
    Public Sub LoadDeyarExcell(ByVal Etos As String)

        ' Any failure, including a missing file or a failed Excel start, jumps to ErrorH, which
        ' reports the error and closes Excel.
        On Error GoTo ErrorH

        ' ReDim discards whatever the record held before, so data from an earlier call never
        ' survives.
        Deyar.Initialize()
        Dim Ea As Application
        Dim wb As Workbook
        Dim Ws As Worksheet

        Dim ri As Integer

        ' ReDim leaves the Eafm slots as Nothing, and this loop turns each one into an empty
        ' string. Etos and Eperiod are only touched for indices 0–6, because Etos has just seven
        ' elements.
        For i1 As Short = 0 To 999
            If i1 <= 6 Then
                Deyar.Etos(i1) = 0
                Deyar.Eperiod(i1) = 0
            End If
            Deyar.Eafm(i1) = ""
            Deyar.Eapod(i1, 0) = 0
            Deyar.Eapod(i1, 1) = 0
            Deyar.Eapod(i1, 2) = 0
            Deyar.Eapod(i1, 3) = 0
            Deyar.Eapod(i1, 4) = 0
            Deyar.Eapod(i1, 5) = 0
            Deyar.Eapod(i1, 6) = 0
        Next i1

        ' Starts a separate Excel instance through late binding. Every exit path must close the
        ' workbook and quit this instance, or the process stays running.
        Ea = CreateObject("Excel.Application")
        wb = Ea.Workbooks.Open("c:\deyakomothnhs.xlsx")
        Ws = Ea.Worksheets(1)
        ri = 2
        Wafm = ""
        ' Header row 1, columns C to I, supplies the seven Etos values. Val turns non-numeric or
        ' empty text into 0.
        For i1 As Short = 0 To 6
            Deyar.Etos(i1) = Val(Trim(Ws.Cells(1, i1 + 3).value))
        Next i1
        Do
            ' A blank name in column B marks the end of the data, so a gap in that column cuts the
            ' scan short.
            If Trim(Ws.Cells(ri, 2).value) = "" Then Exit Do
            ' Column K is matched on its last four characters and supplies a period from its first
            ' two. For example, "07/1234" matches Etos "1234", and Val("07") gives an Eperiod of
            ' 7.
            If Microsoft.VisualBasic.Right(Trim(Ws.Cells(ri, 11).value), 4) = Etos Then

                ' The slot index is the sheet row minus 2, so row 2 fills index 0.
                Deyar.Eafm(ri - 2) = Trim(Ws.Cells(ri, 2).value)
                For i1 As Short = 0 To 6
                    ' Values are stored as whole hundredths, so 2.5 becomes 250. Any digits beyond
                    ' two decimals are rounded away by the conversion to Integer.
                    Deyar.Eapod(ri - 2, i1) = Ws.Cells(ri, i1 + 3).value * 100
                Next i1
                Deyar.Eperiod(ri - 2) = Val(Microsoft.VisualBasic.Left(Trim(Ws.Cells(ri, 11).value), 2))
            End If
            ri = ri + 1
            ' The last row read is 999, which fills index 997. Slots 998 and 999 therefore stay
            ' empty.
            If ri > 999 Then Exit Do
        Loop While True

        ' The workbook is closed without saving, so the source file is never changed.
        wb.Close(SaveChanges:=False)
        Ea.Application.Quit()
        Exit Sub
ErrorH:
        MsgBox(Err.Description, MsgBoxStyle.Critical)

        ' GoTo -1 ends the handled error, so On Error Resume Next can skip a failing close.
        On Error GoTo -1
        On Error Resume Next
        If wb IsNot Nothing Then wb.Close(SaveChanges:=False)
        If Ea IsNot Nothing Then Ea.Application.Quit()
        Ws = Nothing
        Ea = Nothing
        Exit Sub

    End Sub

    ''' <summary>
    ''' Assigning one structure to another copies its scalar fields but leaves every array field
    ''' pointing at Kin's arrays. Each Clone below replaces one of those references with a separate
    ''' shallow copy. A Kinrec array field that is not reassigned here is still shared by both
    ''' records.
    ''' </summary>
    Public Sub CopyKinData(ByVal Kin As Kinrec, ByRef BckKin As Kinrec)

        With Kin

            ' This whole-record copy comes first so that scalar fields carry over. The clones that
            ' follow then detach the arrays one by one.
            BckKin = Kin
            ' Clone throws if the source array is Nothing, so every array listed here must already
            ' be allocated in Kin.
            BckKin.Khours = CType(Kin.Khours.Clone, Integer())
            BckKin.KhoursSyn = CType(Kin.KhoursSyn.Clone, Short())
            BckKin.Ktakt = CType(Kin.Ktakt.Clone, Byte())
            BckKin.KepidCod = CType(Kin.KepidCod.Clone, String())
            BckKin.KepidLekt = CType(Kin.KepidLekt.Clone, String())
            BckKin.KepAsf = CType(Kin.KepAsf.Clone, Byte())
            BckKin.KepFmy = CType(Kin.KepFmy.Clone, Byte())
            BckKin.KepTakt = CType(Kin.KepTakt.Clone, Byte())
            BckKin.KepEfap = CType(Kin.KepEfap.Clone, Byte())
            BckKin.KepYper = CType(Kin.KepYper.Clone, Byte())
            BckKin.KepType = CType(Kin.KepType.Clone, Byte())
            BckKin.KepVar = CType(Kin.KepVar.Clone, String())
            BckKin.KepEpi = CType(Kin.KepEpi.Clone, String())
            BckKin.KepPoso = CType(Kin.KepPoso.Clone, Integer())
            BckKin.KepPos = CType(Kin.KepPos.Clone, Short())
            BckKin.KepEidos = CType(Kin.KepEidos.Clone, Byte())
            BckKin.KepAll = CType(Kin.KepAll.Clone, Byte())
            BckKin.KepMax = CType(Kin.KepMax.Clone, Byte())
            BckKin.KepBebApod = CType(Kin.KepBebApod.Clone, Byte())
            BckKin.KtamCod = CType(Kin.KtamCod.Clone, String())
            BckKin.KtamLekt = CType(Kin.KtamLekt.Clone, String())
            BckKin.KtamEpag = CType(Kin.KtamEpag.Clone, Byte())
            BckKin.KtamEpik = CType(Kin.KtamEpik.Clone, Byte())
            BckKin.Ktameio = CType(Kin.Ktameio.Clone, String())
            BckKin.KallKin = CType(Kin.KallKin.Clone, Byte())
            BckKin.Ktekm = CType(Kin.Ktekm.Clone, Byte())
            BckKin.Kcalc = CType(Kin.Kcalc.Clone, Byte())
            BckKin.Kplafon = CType(Kin.Kplafon.Clone, Byte())
            BckKin.Kasf = CType(Kin.Kasf.Clone, Byte())
            BckKin.Kpaket = CType(Kin.Kpaket.Clone, String())
            ' Clone keeps the rank and bounds of a two-dimensional array, so the cast to
            ' Integer(,) holds.
            BckKin.Keisf = CType(Kin.Keisf.Clone, Integer(,))
            BckKin.Kconst = CType(Kin.Kconst.Clone, Integer(,))
            BckKin.Kplaf = CType(Kin.Kplaf.Clone, Integer(,))
            BckKin.Kposost = CType(Kin.Kposost.Clone, Integer(,))
            BckKin.Kbarea = CType(Kin.Kbarea.Clone, Byte())
            BckKin.Dpaket = CType(Kin.Dpaket.Clone, String())
            ' These two fields are cast to String rather than String(), so each holds a single
            ' string, not an array. Strings are immutable, so sharing one is harmless.
            BckKin.Kepid = CType(Kin.Kepid.Clone, String)
            BckKin.KepiLekt = CType(Kin.KepiLekt.Clone, String)
            BckKin.Ket = CType(Kin.Ket.Clone, Short())
            BckKin.Kmon = CType(Kin.Kmon.Clone, Byte())
            BckKin.KposEpid = CType(Kin.KposEpid.Clone, Short(,))
            ' Date is a value type, so the cloned array's elements are independent of Kin's.
            BckKin.Kprog = CType(Kin.Kprog.Clone, Date())
            BckKin.KposUsed = CType(Kin.KposUsed.Clone, Byte())
            BckKin.KposAxia = CType(Kin.KposAxia.Clone, Integer(,))
            BckKin.Ksepidomata = CType(Kin.Ksepidomata.Clone, Integer())
            BckKin.KsymbEpiLekt = CType(Kin.KsymbEpiLekt.Clone, String())
            BckKin.KdtAsth = CType(Kin.KdtAsth.Clone, Integer())
            BckKin.KhrAsth = CType(Kin.KhrAsth.Clone, Integer())
            BckKin.KprAsth = CType(Kin.KprAsth.Clone, Integer())
            BckKin.KasthDt = CType(Kin.KasthDt.Clone, String())
            BckKin.KflAsth = CType(Kin.KflAsth.Clone, Byte())
            BckKin.Khmerol = CType(Kin.Khmerol.Clone, Byte())
            BckKin.Ohmerol = CType(Kin.Ohmerol.Clone, Byte())
            BckKin.KhmLekt = CType(Kin.KhmLekt.Clone, String())
            BckKin.Kefap = CType(Kin.Kefap.Clone, String())
            BckKin.Kaxia = CType(Kin.Kaxia.Clone, Integer())
            BckKin.KepidAxia = CType(Kin.KepidAxia.Clone, Integer())
            BckKin.Kprokat = CType(Kin.Kprokat.Clone, Integer())
            BckKin.KanEt = CType(Kin.KanEt.Clone, Short())
            BckKin.KanMon = CType(Kin.KanMon.Clone, Byte())
            BckKin.KprEt = CType(Kin.KprEt.Clone, Short())
            BckKin.KprMon = CType(Kin.KprMon.Clone, Byte())
            BckKin.KisEt = CType(Kin.KisEt.Clone, Short())
            BckKin.KisMon = CType(Kin.KisMon.Clone, Byte())
            BckKin.KergazAx = CType(Kin.KergazAx.Clone, Integer(,))
            BckKin.KergodAx = CType(Kin.KergodAx.Clone, Integer(,))
            BckKin.Kfmy = CType(Kin.Kfmy.Clone, Integer())
            BckKin.Kmee = CType(Kin.Kmee.Clone, Integer())
            BckKin.Kadeia = CType(Kin.Kadeia.Clone, String())
            BckKin.Ksposo = CType(Kin.Ksposo.Clone, Integer(,))
            BckKin.Yapod = CType(Kin.Yapod.Clone, Byte())
            BckKin.Yetos = CType(Kin.Yetos.Clone, Short())
            BckKin.Ymonth = CType(Kin.Ymonth.Clone, Byte())
            BckKin.Ymisthos = CType(Kin.Ymisthos.Clone, Integer())
            BckKin.Ymisthos = CType(Kin.Ymisthos.Clone, Integer())
            BckKin.YepidAxia = CType(Kin.YepidAxia.Clone, Integer(,))
            BckKin.Yaxia3 = CType(Kin.Yaxia3.Clone, Integer())
            BckKin.YprosDoro = CType(Kin.YprosDoro.Clone, Integer())
            BckKin.YergazAx = CType(Kin.YergazAx.Clone, Integer(,))
            BckKin.YergodAx = CType(Kin.YergodAx.Clone, Integer(,))
            BckKin.Yeee = CType(Kin.Yeee.Clone, Integer())
            BckKin.Ysposo = CType(Kin.Ysposo.Clone, Integer())
            BckKin.Yfmy = CType(Kin.Yfmy.Clone, Integer())
            BckKin.Imk = CType(Kin.Imk.Clone, Byte())
            BckKin.IepidCod = CType(Kin.IepidCod.Clone, String())
            BckKin.IepidLekt = CType(Kin.IepidLekt.Clone, String())
            BckKin.IepidAxia = CType(Kin.IepidAxia.Clone, Integer())
            BckKin.Iores = CType(Kin.Iores.Clone, String(,))
            BckKin.IdialOres = CType(Kin.IdialOres.Clone, String(,))
            BckKin.Atype = CType(Kin.Atype.Clone, Short())
            BckKin.Adays = CType(Kin.Adays.Clone, Byte())
            BckKin.Ahmer = CType(Kin.Ahmer.Clone, Integer())
            BckKin.Aapod = CType(Kin.Aapod.Clone, Integer())
            BckKin.AergazAx = CType(Kin.AergazAx.Clone, Integer())
            BckKin.AergodAx = CType(Kin.AergodAx.Clone, Integer())
            BckKin.Aeee = CType(Kin.Aeee.Clone, Integer())
            BckKin.Amee = CType(Kin.Amee.Clone, Integer())
            BckKin.Akyriak = CType(Kin.Akyriak.Clone, Byte())
            BckKin.Apaket = CType(Kin.Apaket.Clone, String())
            BckKin.Aepik = CType(Kin.Aepik.Clone, Byte())
            BckKin.Aapo = CType(Kin.Aapo.Clone, String())
            BckKin.Aeos = CType(Kin.Aeos.Clone, String())
            BckKin.Apos = CType(Kin.Apos.Clone, Byte())
            BckKin.Aika = CType(Kin.Aika.Clone, String())
            BckKin.Kexodo = CType(Kin.Kexodo.Clone, Integer())
            BckKin.Iproslipsi = CType(Kin.Iproslipsi.Clone, String())
            BckKin.Iapoxorisi = CType(Kin.Iapoxorisi.Clone, String())
            BckKin.Iproidop = CType(Kin.Iproidop.Clone, String())
            BckKin.Idays = CType(Kin.Idays.Clone, Byte())
            BckKin.Hmerol = CType(Kin.Hmerol.Clone, Byte())
            BckKin.Apods = CType(Kin.Apods.Clone, Integer())
            BckKin.ErgazAx = CType(Kin.ErgazAx.Clone, Integer())
            BckKin.ErgodAx = CType(Kin.ErgodAx.Clone, Integer())
            BckKin.Ohmeres = CType(Kin.Ohmeres.Clone, Integer())
            BckKin.Okyriak = CType(Kin.Okyriak.Clone, Byte())
            BckKin.Oapol = CType(Kin.Oapol.Clone, Byte())
            BckKin.Odiast = CType(Kin.Odiast.Clone, String())
            BckKin.Oprtpro = CType(Kin.Oprtpro.Clone, Byte())
            BckKin.Ytypes = CType(Kin.Ytypes.Clone, Byte())
            BckKin.Yday = CType(Kin.Yday.Clone, Byte())
            BckKin.Yapo = CType(Kin.Yapo.Clone, String())
            BckKin.Yeos = CType(Kin.Yeos.Clone, String())
            BckKin.Oapo = CType(Kin.Oapo.Clone, String())
            BckKin.Oeos = CType(Kin.Oeos.Clone, String())
            BckKin.Repo = CType(Kin.Repo.Clone, String())
            BckKin.Xores = CType(Kin.Xores.Clone, String(,))
            BckKin.XlstWeekHours = CType(Kin.XlstWeekHours.Clone, Integer())
            BckKin.DaysYear = CType(Kin.DaysYear.Clone, Integer())
        End With

        Exit Sub

    End Sub

    ''' <summary>
    ''' FldStart, FldLen, FldType and FldDec run in parallel over 14 fields (0–13). As Bytes, each
    ''' entry is limited to 0–255.
    ''' </summary>
    Public Structure Pinakas

        Public Ctitle As String
        Public Ltitle As String
        Public FldStart() As Byte
        Public FldLen() As Byte
        Public FldType() As Byte
        Public FldDec() As Byte

        Public Sub Initialize()

            ReDim FldStart(13)
            ReDim FldLen(13)
            ReDim FldType(13)
            ReDim FldDec(13)

        End Sub
    End Structure


    ''' <summary>
    ''' Up to ten titles (0–9), each with 30 attribute and field slots (0–29). VerLin has 31
    ''' entries.
    ''' </summary>
    Public Structure Titles

        Public Tit() As String
        Public Ekt() As Boolean
        Public Attr(,) As Byte
        Public FldStart(,) As Byte
        Public FldLen(,) As Byte
        Public VerLin() As Byte

        Public Sub Initialize()

            ReDim Tit(9)
            ReDim Ekt(9)
            ReDim Attr(9, 29)
            ReDim FldStart(9, 29)
            ReDim FldLen(9, 29)
            ReDim VerLin(30)

        End Sub


    End Structure


    ''' <summary>
    ''' MnuJobs is indexed 0–8 by 0–999, which comes to 9 × 1000 entries.
    ''' </summary>
    Public Structure ParamRec

        Public Colors() As Integer
        Public PassWrd() As String
        Public MnuJobs(,) As Byte
        Public KinUpd() As Byte
        Public Filler As String

        ''' <summary>
        ''' Colors gets 15 entries, PassWrd 10 and KinUpd 10.
        ''' </summary>
        Public Sub Initialize()

            ReDim Colors(14)
            ReDim PassWrd(9)
            ReDim MnuJobs(8, 999)
            ReDim KinUpd(9)

        End Sub

    End Structure

    ''' <summary>
    ''' Holds the same core fields as ApplRec, without the Oikodom, Kyliom, Quanetia, Roloi and
    ''' QuanetiaNo members.
    ''' </summary>
    Public Structure EsoApplRec

        Public SerialNo As String
        Public Demo As Boolean
        Public Multi As Boolean
        Public RunCod As Boolean
        Public PrgUsed As Short
        Public LastDate As DateTime
        Public PrgVer As String
        Public UseNo As Byte
        Public UseFree As Short
        Public AccSql As Byte

        Public IpAddr1 As String
        Public SqlUser As String
        Public SqlPass As String
        Public SqlPath As String
        Public IpAddr2 As String

        Public MnuToolTip() As String
        Public MnuIndex() As Short
        Public InterEnable As Byte

        ''' <summary>
        ''' Both menu arrays get 13 entries (0–12), paired by index.
        ''' </summary>
        Public Sub Initialize()

            ReDim MnuToolTip(12)
            ReDim MnuIndex(12)

        End Sub

    End Structure


    ''' <summary>
    ''' Its Initialize allocates the same 13 paired menu entries as EsoApplRec.
    ''' </summary>
    Public Structure ApplRec

        Public SerialNo As String
        Public Demo As Boolean
        Public Multi As Boolean
        Public RunCod As Boolean
        Public PrgUsed As Short
        Public LastDate As DateTime
        Public PrgVer As String
        Public UseNo As Byte
        Public UseFree As Short
        Public AccSql As Byte

        Public IpAddr1 As String
        Public SqlUser As String
        Public SqlPass As String
        Public Oikodom As Boolean
        Public Kyliom As Boolean
        Public SqlPath As String
        Public IpAddr2 As String
        Public Quanetia As Boolean
        Public Roloi As Boolean
        Public QuanetiaNo As Byte

        Public MnuToolTip() As String
        Public MnuIndex() As Short
        Public InterEnable As Byte

        Public Sub Initialize()

            ReDim MnuToolTip(12)
            ReDim MnuIndex(12)

        End Sub

    End Structure

    ''' <summary>
    ''' Has no array fields, so it needs no Initialize. Dim inside a Structure declares public
    ''' fields.
    ''' </summary>
    Public Structure Scrools
        Dim X As Short
        Dim Y As Short
        Dim Title As String
        Dim Menus As String
    End Structure


End Module
