' Computes Shmeres and Shour for a Kinrec by sending it, according to its Kapod value and year, to
' one of several calculation routines, and holds two helpers that build up an ApiKin record from
' the module's Api arrays. LoadDiff adds, for one Api row, the Kin value minus the stored Api
' value into the matching ApiKin row and also adds SumKrat into the module-level KinKrat totals.
' StrogTam then reads those KinKrat totals and moves any shortfall against the summed rows into
' the first row whose Etos is set.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module LbCalcMis

    ''' <summary>
    ''' Accumulates with += rather than assigning, so repeated calls for the same folded row add up;
    ''' ApiKin must start from the values the caller wants added to.
    ''' </summary>
    Private Sub LoadDiff(ByRef Kin As Lbprog.Kinrec, ByRef ApiKin As Lbprog.Kinrec, ByVal Cnt As Byte)

        Dim Ktr As Byte

        Ktr = Cnt
        ' Folds Cnt 18..35 onto rows 0..17, so Cnt 20 and Cnt 2 both write row 2; Api is still
        ' read at the unfolded Cnt.
        If Ktr >= 18 Then Ktr -= 18

        ' A Kapod of 6 is stored as 0; every other value is copied as is.
        ApiKin.Yapod(Ktr) = VB.IIf(Kin.Kapod = 6, 0, Kin.Kapod)
        ApiKin.Yetos(Ktr) = Api.Etos(Cnt)
        ApiKin.Ymonth(Ktr) = Api.Month(Cnt)
        ApiKin.Ymisthos(Ktr) += Kin.Kmisthos - Api.Misthos(Cnt)
        ' Prim and Isol are added only for Cnt 0..17, so a folded Cnt of 18 or more contributes
        ' only the salary difference.
        If Cnt <= 17 Then ApiKin.Ymisthos(Ktr) += Api.Prim(Cnt) + Api.Isol(Cnt)

        ApiKin.Yaxia3(Ktr) += Kin.Kaxia3 - Api.Axia3(Cnt)
        ApiKin.YprosDoro(Ktr) += Kin.KprosDoro - Api.ProsDoro(Cnt)
        ApiKin.Yeee(Ktr) += Kin.Keee - Api.Eee(Cnt)

        ' The test reads Kapod from ApiKin, not from Kin, so Fmy depends on the target record's
        ' type.
        If (Kin.Iepox = 1 And ApiKin.Kapod = 8) Then
            ApiKin.Yfmy(Ktr) += Kin.Kfmy(0) - Api.Fmy(Cnt)
        End If

        For J = 0 To 29
            If J <= 11 Then
                ApiKin.Yaxia(Ktr, J) += Kin.Kaxia(J) - Api.Axia(Cnt, J)
            End If
            If J <= 4 Then
                ApiKin.YepidAxia(Ktr, J) += Kin.KepidAxia(J) - Api.EpidAxia(Cnt, J)
            End If

            If J <= 11 Then

                ' Both columns 0 and 1 are netted into a single total per item.
                ApiKin.YergazAx(Ktr, J) += (Kin.KergazAx(J, 0) - Api.ErgazAx(Cnt, J, 0)) + (Kin.KergazAx(J, 1) - Api.ErgazAx(Cnt, J, 1))
                ApiKin.YergodAx(Ktr, J) += (Kin.KergodAx(J, 0) - Api.ErgodAx(Cnt, J, 0)) + (Kin.KergodAx(J, 1) - Api.ErgodAx(Cnt, J, 1))

                ' Do not place 2 inside 1 με το παλιό τρόπο !!
                KinKrat(J, 0) += SumKrat(J, 0)
                KinKrat(J, 1) += SumKrat(J, 1)

                ' ? 16-4-10 Δεν θυμάμαι γιατί συμπλήρωνα τα παρακάτω.
                ' Το ΚposΑxia προκύπτει ως άθροισμα των επί μέρους kposaxia
                ApiKin.KposAxia(J, 0) += Kin.KposAxia(J, 0) - Api.PosAxia(Cnt, J, 0)
                ApiKin.KposAxia(J, 1) += Kin.KposAxia(J, 1) - Api.PosAxia(Cnt, J, 1)
            End If
            ' Ysposo is the only value summed over all 30 items; the item arrays above stop at 12
            ' or 5 entries.
            ApiKin.Ysposo(Ktr) += Kin.Ksposo(J, 0) - Api.Sposo(Cnt, J, 0)
        Next J

        ' 12-3-2013
        If ApiKin.KposUsed(0) = 0 Then ApiKin.KposUsed(0) = Api.PosUsed(Cnt, 0)
        ' Only the first nonzero PosUsed seen across calls is kept; later rows never overwrite it.
        If ApiKin.KposUsed(1) = 0 Then ApiKin.KposUsed(1) = Api.PosUsed(Cnt, 1)

    End Sub
    ''' <summary>
    ''' Requires KinKrat to already hold the totals built by LoadDiff, because the comparison is
    ''' made against that shared array.
    ''' </summary>
    Private Sub StrogTam(ByRef ApiKin As Lbprog.Kinrec)

        Dim Delta(11, 1) As Integer
        'Αντικατάσταση του CalkSum για να μη χρησιμοποιεί ολικό

        For I = 0 To 11
            Delta(I, 0) = 0
            Delta(I, 1) = 0

            For J = 0 To 17
                ' Rows with Etos 0 are left out of the sum and can never receive the correction.
                If Api.Etos(J) <> 0 Then
                    Delta(I, 0) += ApiKin.YergazAx(J, I)
                    Delta(I, 1) += ApiKin.YergodAx(J, I)
                End If
            Next J

            ' When either column falls short, both columns get their own difference added. A
            ' column whose total already exceeds its rounded target is therefore reduced by the
            ' same step.
            If ((RoundNum(KinKrat(I, 0), 0) > Delta(I, 0)) Or (RoundNum(KinKrat(I, 1), 0) > Delta(I, 1))) Then

                'πως να ερθει δυναμα μεσα
                For J = 0 To 17
                    If Api.Etos(J) <> 0 Then
                        ' Example: KinKrat(I,0) = 10 and Delta(I,0) = 9 add 1 to the first row
                        ' with Etos set, and Exit For stops the correction at that row.
                        ApiKin.YergazAx(J, I) = ApiKin.YergazAx(J, I) + RoundNum(KinKrat(I, 0), 0) - Delta(I, 0)
                        ApiKin.YergodAx(J, I) = ApiKin.YergodAx(J, I) + RoundNum(KinKrat(I, 1), 0) - Delta(I, 1)
                        Exit For
                    End If
                Next J
            End If
        Next I

    End Sub
    Public Sub CalcDays(ByRef Kin As Lbprog.Kinrec, ByRef Shmeres As Integer, _
                        ByRef Shour As Integer, ByVal ShowMess As Boolean, _
                        ByVal Full As Boolean, ByVal Kinrequest As Boolean, _
                        ByVal AddMissing As Boolean, ByVal Force As Boolean, _
                        ByVal UpdKin1 As Boolean, ByVal UpdKin2 As Boolean, _
                        ByVal EidSkop As Boolean)

        ' -----------------------------   04/02/09
        ' 4-2-09 για απο-σώσιμο
        ' -----------------------------   04/02/09
        ' Αληθής τιμή της παραμέτρου
        ' KinRequest στη LoadMonthDetails
        ' Όταν παρασύρει ημέρες άδειας 
        ' -----------------------------   21/06/08
        ' -----------------------------   07/05/08
        ' -----------------------------   02/11/06

        On Error GoTo ErrorHandler

        '  ΤΡΑΠΕΖΑΚΙ ΠΛΗΡΟΦΟΡΙΩΝ
        Trace(0) = ""
        Trace(1) = ""
        Trace(2) = ""
        Trace(3) = ""
        Trace(4) = ""
        Trace(5) = ""
        Trace(6) = ""
        Trace(7) = ""
        Trace(8) = ""
        Trace(9) = ""
        Trace(10) = ""
        Trace(11) = ""
        Trace(12) = ""
        Trace(13) = ""
        Trace(14) = ""
        Trace(15) = ""
        Trace(16) = ""
        Trace(17) = ""
        Trace(18) = ""
        Trace(19) = ""
        Trace(20) = ""
        Trace(21) = ""
        Trace(22) = ""
        Trace(23) = ""
        Trace(24) = ""
        Trace(25) = ""

        ' Both outputs are zeroed first, so every early Exit Sub below returns 0 days and 0 hours.
        Shmeres = 0
        Shour = 0
        Dim IsOper As Boolean = False

        ' An IypalOrom of 3 or more skips all calculation.
        If Kin.IypalOrom >= 3 Then Exit Sub


        Select Case Kin.Kapod
            Case 1, 2, 10, 11

                ' Kapod 10 and 11 are treated as 1 and 2, with EidSkop forced True. The change to
                ' EidSkop is local, because it is passed ByVal.
                If (Kin.Kapod = 10 Or Kin.Kapod = 11) Then
                    IsOper = True
                    EidSkop = True
                    Kin.Kapod -= 9
                End If

                If (Kin.Kscode = "0121" Or Kin.Kscode = "0183" Or Kin.Kscode = "0186" Or Kin.Kscode = "0187" Or Kin.Kscode = "0190" Or Kin.Kscode = "0998") Then
                    ' Restores Kapod before the early exit, so the caller sees 10 or 11 again.
                    If IsOper Then Kin.Kapod += 9
                    Exit Sub
                End If

                ' Years up to 2016 use the old routine. A CdoroCalc of 0 also forces the old
                ' routine for any year.
                If Kin.Ketos <= 2016 Or GlComp.CdoroCalc = 0 Then
                    CalcOldDoro(Kin, Shmeres, Shour, _
                                 ShowMess, AddMissing, Force, _
                                 UpdKin1, EidSkop)
                Else

                    CalcNewDoro(Kin, Shmeres, Shour, _
                                    ShowMess, AddMissing, Force, _
                                    UpdKin1, EidSkop)

                End If

                ' Because the handler uses Resume Next, this restore still runs after an error
                ' inside the calculation.
                If IsOper Then Kin.Kapod += 9


            Case 3, 4, 6, 7
                ' The same Kscode exclusion applies here only when Kapod is 3.
                If ((Kin.Kscode = "0121" Or Kin.Kscode = "0183" Or Kin.Kscode = "0186" Or Kin.Kscode = "0187" Or Kin.Kscode = "0190" Or Kin.Kscode = "0998") And Kin.Kapod = 3) Then Exit Sub

                ' The cutover year for this case is 2017, one year later than the 2016 used in the
                ' case above.
                If Kin.Ketos <= 2017 Then
                    CalcOldAdeia(Kin, Shmeres, ShowMess, Full, Kinrequest, AddMissing, UpdKin1)
                Else
                    CalcNewAdeia(Kin, Shmeres, ShowMess, Full, Kinrequest, AddMissing, UpdKin1, UpdKin2, Force)
                End If

            Case 5
                CalcApoz(Kin, Shmeres, Shour, ShowMess)
        End Select

        On Error GoTo 0

        Exit Sub

ErrorHandler:
        ' Shows the error and then continues with the statement after the failing one. Shmeres and
        ' Shour may therefore be partly computed.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next

    End Sub

End Module
