' Transfer_Analyt2015 checks that a submission may proceed and fills shared module state
' (InterLink, FlExtName, TypSend, TypAfm, InterYear, InterMonth) from the row before the
' recordset's current position. It then shows InterOristRst modally. CalcAllPrev totals one
' employee's payroll figures for the year before Etos, scales them to ProPlhr, and adds them into
' the caller's Sums array.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.Office.Interop

Partial Module LbEktyp
    Private Sub Transfer_Analyt2015(ByRef RstRslt As Recordset, ByVal Etos As Integer, ByVal ErgEpil As Byte)
        ' With OristSel 2 the routine stops after error message 43, before any shared state is
        ' changed.
        If OristSel = 2 Then
            ErrMess(43, "", "", 0)
            Exit Sub
        End If
        If Trim(TaxisCode) = "" Or Trim(TaxisPass) = "" Then
            MsgBox("Ανύπαρκτα στοιχεία χρήστη για αποστολή οριστικής. (Εταιρεία:" & CompCode & ")", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Exit Sub
        End If
        InterLink = ErgEpil
        ' The suffix is added to the current value, so FlExtName must not already end in ".zip"
        ' when this runs.
        FlExtName = FlExtName & ".zip"
        TypSend = 1
        TypAfm = ""

        ' Reads the previous row, or the last row at EOF. The MoveNext at the end puts the cursor
        ' back where the caller left it.
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
        ' Fields are counted from the end of the field list, so columns added before them don't
        ' shift these offsets. TypSend stays 1 unless one of these rules sets it to 0 or 2.
        If Trim(RstRslt.Fields(RstRslt.Fields.Count - 13).Value) = Trim(RstRslt.Fields(RstRslt.Fields.Count - 19).Value) Then
            TypSend = 0
        Else
            If Left(RstRslt.Fields(RstRslt.Fields.Count - 20).Value, 1) = "1" Then TypSend = 2
        End If
        TypAfm = Trim(RstRslt.Fields(RstRslt.Fields.Count - 13).Value)

        InterYear = Etos
        InterMonth = 0

        ' ShowDialog blocks, so the cursor is moved back only after the dialog closes.
        InterOristRst.ShowDialog()
        RstRslt.MoveNext()
    End Sub
    Public Sub CalcAllPrev(ByVal Ccode As String, ByVal Eafm As String, ByVal Etos As Short, ByVal PosEkp As Integer, ByVal ProPlhr As Integer, ByRef Sums() As Integer)
        Dim RstInd As Recordset = New Recordset
        Dim Kin As Kinrec
        Dim I As Byte, Sql As String
        Dim KinSums(6), Soka As Integer

        KinSums(0) = 0 : KinSums(1) = 0 : KinSums(2) = 0 : KinSums(3) = 0 : KinSums(4) = 0 : KinSums(5) = 0 : KinSums(6) = 0
        Kin.Initialize()
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
        Sql = Sql & " From (Kins Inner Join KinsIst On (Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod)) Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) "
        ' Reads the year before Etos. Only the first nine characters of the stored Eafm are
        ' compared.
        Sql = Sql & " Where Kins.Kapod In (0,1,2,3,6,9) And (Ergaz.EypalOrom<=2 Or Ergaz.EypalOrom=4) And Ergaz.Efmy=1 And Kins.Ccode='" & Replace(Ccode, "'", "''") & "' And Left(Eafm,9)='" & Replace(Eafm, "'", "''") & "' And Kins.Ketos=" & Etos - 1
        ' A static cursor makes RecordCount known before the loop. With zero rows, zeros are added
        ' to Sums.
        RstInd.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If RstInd.RecordCount > 0 Then
            RstInd.MoveFirst()
            Do
                Kin.Ccode = RstInd.Fields(0).Value : Kin.Ecode = RstInd.Fields(1).Value : Kin.Ketos = RstInd.Fields(2).Value : Kin.Kmonth = RstInd.Fields(3).Value : Kin.Kapod = RstInd.Fields(4).Value
                LoadKinKin(Kin, False, False, True, False, False, False, False, False)
                CalcKinSums(Kin)
                ' Each row adds Sapod, less the first five KepidAxia slots whose KepFmy is 0.
                ' KinSums(1) collects both KergazAx columns for months whose KtamEpag is not 1.
                KinSums(0) = KinSums(0) + Kin.Sapod
                For I = 0 To 11
                    If I <= 4 Then If Kin.KepFmy(I) = 0 Then KinSums(0) = KinSums(0) - Kin.KepidAxia(I)
                    If Kin.KtamEpag(I) <> 1 Then KinSums(1) = KinSums(1) + Kin.KergazAx(I, 0) + Kin.KergazAx(I, 1)
                Next
                ' KinSums(1) also drops Keee, and both Kmee entries when Itsmede is 1.
                KinSums(1) = KinSums(1) - Kin.Keee - IIf(Kin.Itsmede = 1, Kin.Kmee(0) + Kin.Kmee(1), 0)
                KinSums(3) = KinSums(3) + Kin.Kfmy(0) + Kin.Kfmy(1)
                KinSums(4) = KinSums(4) + Kin.KeisfAll
                KinSums(5) = KinSums(5) + Kin.KergazXart
                KinSums(6) = KinSums(6) + Kin.KergazOga
                RstInd.MoveNext()
            Loop Until RstInd.EOF
            ' Soka is the net of all the totals. When it is 0, the totals are added unscaled.
            Soka = KinSums(0) - KinSums(1) - KinSums(3) - KinSums(4) - KinSums(5) - KinSums(6)
            If Soka <> 0 Then
                ' Scales each total to ProPlhr. For example, 2000 with Soka 1000 and ProPlhr 500
                ' gives 1000.
                KinSums(0) = RoundNum(KinSums(0) * (ProPlhr / Soka), 0)
                KinSums(1) = RoundNum(KinSums(1) * (ProPlhr / Soka), 0)
                ' PosEkp is in hundredths of a percent. For example, 94 with PosEkp 600 and a factor
                ' of 1 gives 94*100/94 = 100.
                KinSums(2) = RoundNum((KinSums(3) * 100) / (100 - PosEkp / 100) * (ProPlhr / Soka), 0)
                KinSums(3) = RoundNum(KinSums(3) * (ProPlhr / Soka), 0)
                ' Undoes rounding that pushed the share above PosEkp. For example, with KinSums(3)
                ' 94 and PosEkp 600, a KinSums(2) of 101 gives 693 > 600, so it becomes 100. A
                ' value of 100 gives exactly 600 and stays.
                If KinSums(2) <> 0 Then If CInt(((KinSums(2) - KinSums(3)) / KinSums(2)) * 10000) > PosEkp Then KinSums(2) = KinSums(2) - 1
                KinSums(4) = RoundNum(KinSums(4) * (ProPlhr / Soka), 0)
                KinSums(5) = RoundNum(KinSums(5) * (ProPlhr / Soka), 0)
                KinSums(6) = RoundNum(KinSums(6) * (ProPlhr / Soka), 0)
            End If
        End If
        RstInd.Close()
        RstInd = Nothing
        ' Adds to the caller's totals, so Sums needs at least seven entries. When no rows are
        ' found, zeros are added.
        Sums(0) = Sums(0) + KinSums(0)
        Sums(1) = Sums(1) + KinSums(1)
        Sums(2) = Sums(2) + KinSums(2)
        Sums(3) = Sums(3) + KinSums(3)
        Sums(4) = Sums(4) + KinSums(4)
        Sums(5) = Sums(5) + KinSums(5)
        Sums(6) = Sums(6) + KinSums(6)
    End Sub
End Module
