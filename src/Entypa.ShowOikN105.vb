Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the certificate for the employee on the current RstRslt1 row. It sums that row and
    ''' every following row with the same trimmed Fields(3), then leaves the cursor on that
    ''' employee's last row and draws onto a fresh copy of the template image.
    ''' </summary>
    Private Sub ShowOikN105()
        Dim Kdays As Byte = 0, Asfal% = 0, KrAsf% = 0
        Dim x$, x1$

        Dim PayrollKin As Lbprog.Kinrec
        Dim DateArray(1) As Date
        Dim j As Byte

        PayrollKin.Initialize()

        ' The loop below stops at the first row whose trimmed Fields(3) differs from x1. One
        ' employee's rows must therefore be consecutive in RstRslt1, or the totals will be split.
        x1 = Trim$(RstRslt1.Fields(3).Value)

        '-- πάρε απο την RstRslt1 τους κωδικούς για το κριτήριο εγγραφής
        PayrollKin.Ccode = RstRslt1.Fields(0).Value
        PayrollKin.Pcode = RstRslt1.Fields(1).Value
        PayrollKin.Jcode = RstRslt1.Fields(2).Value
        PayrollKin.Ecode = RstRslt1.Fields(3).Value

        '-- πάρε απο το πεδίο λίστα ετών
        PayrollKin.Ketos = Letos(0)
        '-- πάρε απο το πεδίο λίστα μηνών
        PayrollKin.Kmonth = Lapo

        '-- Temp arrayIndex
        PayrollKin.Kapod = 0

        '-- Φόρτωμα εγγραφής οικογενειακής κατάστασης
        Lbprog.LoadOikKin(PayrollKin, 0, False, True, False)

        '-- Συγκέντρωση απο τις επιμέρους αποδοχές του μήνα
        Call Lbprog.CalcKinSums(PayrollKin)

        '-- Βρες την μικρότερη ημ/νια για την οικογ. κατάσταση
        DateArray(0) = "01/01/2400"
        ' These are sentinels. Any real start date is earlier than 2400 and any real end date is
        ' later than 1900. If every Odiast slot is blank, the period printed is
        ' 01/01/2400-01/01/1900.
        DateArray(1) = "01/01/1900"
        ' Even Odiast slots hold start dates and odd slots hold end dates, as ddMMyyyy text, for
        ' example "15032021" becoming "15/03/2021". CDate reads this in the current culture, so
        ' day/month order depends on the machine's date settings. Non-blank text that is not a
        ' date makes CDate throw.
        For j = 0 To 6 Step 2
            If Trim$(PayrollKin.Odiast(j)) <> "" Then
                If CDate(Mid$(PayrollKin.Odiast(j), 1, 2) & "/" & _
                            Mid$(PayrollKin.Odiast(j), 3, 2) & "/" & _
                            Mid$(PayrollKin.Odiast(j), 5, 4)) < DateArray(0) Then
                    DateArray(0) = CDate(Mid$(PayrollKin.Odiast(j), 1, 2) & "/" & _
                            Mid$(PayrollKin.Odiast(j), 3, 2) & "/" & _
                            Mid$(PayrollKin.Odiast(j), 5, 4))
                End If
            End If
        Next

        '-- Βρες την μεγαλύτερη ημ/νια για την οικογεν. κατάσταση
        For j = 1 To 7 Step 2
            If Trim$(PayrollKin.Odiast(j)) <> "" Then
                If CDate(Mid$(PayrollKin.Odiast(j), 1, 2) & "/" & _
                            Mid$(PayrollKin.Odiast(j), 3, 2) & "/" & _
                            Mid$(PayrollKin.Odiast(j), 5, 4)) > DateArray(1) Then
                    DateArray(1) = CDate(Mid$(PayrollKin.Odiast(j), 1, 2) & "/" & _
                            Mid$(PayrollKin.Odiast(j), 3, 2) & "/" & _
                            Mid$(PayrollKin.Odiast(j), 5, 4))
                End If
            End If
        Next
        ' The first row's values seed the totals, and the loop adds the rest. Kdays is a Byte, so
        ' a total above 255 days overflows.
        Kdays = PayrollKin.Kdays
        Asfal = PayrollKin.Sapod
        KrAsf = PayrollKin.Skrat

        ' MoveNext comes first because the current row has already been added.
        Do
            RstRslt1.MoveNext()
            If Not RstRslt1.EOF Then
                If x1 <> Trim$(RstRslt1.Fields(3).Value) Then
                    Exit Do
                End If

                '-- πάρε απο την RstRslt1 τους κωδικούς για το κριτήριο εγγραφής
                PayrollKin.Ccode = RstRslt1.Fields(0).Value
                PayrollKin.Pcode = RstRslt1.Fields(1).Value
                PayrollKin.Jcode = RstRslt1.Fields(2).Value
                PayrollKin.Ecode = RstRslt1.Fields(3).Value

                '-- πάρε απο το πεδίο λίστα ετών
                PayrollKin.Ketos = Letos(0)
                '-- πάρε απο το πεδίο λίστα μηνών
                PayrollKin.Kmonth = Lapo

                '-- Temp arrayIndex
                PayrollKin.Kapod = 0

                '-- Φόρτωμα εγγραφής οικογενειακής κατάστασης
                Lbprog.LoadOikKin(PayrollKin, 0, False, True, False)

                '-- Συγκέντρωση απο τις επιμέρους αποδοχές του μήνα
                Call Lbprog.CalcKinSums(PayrollKin)

                '-- Βρες την μικρότερη ημ/νια για την οικογ. κατάσταση
                For j = 0 To 6 Step 2
                    If Trim$(PayrollKin.Odiast(j)) <> "" Then
                        If CDate(Mid$(PayrollKin.Odiast(j), 1, 2) & "/" & _
                                    Mid$(PayrollKin.Odiast(j), 3, 2) & "/" & _
                                    Mid$(PayrollKin.Odiast(j), 5, 4)) < DateArray(0) Then
                            DateArray(0) = CDate(Mid$(PayrollKin.Odiast(j), 1, 2) & "/" & _
                                    Mid$(PayrollKin.Odiast(j), 3, 2) & "/" & _
                                    Mid$(PayrollKin.Odiast(j), 5, 4))
                        End If
                    End If
                Next

                '-- Βρες την μεγαλύτερη ημ/νια για την οικογεν. κατάσταση
                For j = 1 To 7 Step 2
                    If Trim$(PayrollKin.Odiast(j)) <> "" Then
                        If CDate(Mid$(PayrollKin.Odiast(j), 1, 2) & "/" & _
                                    Mid$(PayrollKin.Odiast(j), 3, 2) & "/" & _
                                    Mid$(PayrollKin.Odiast(j), 5, 4)) > DateArray(1) Then
                            DateArray(1) = CDate(Mid$(PayrollKin.Odiast(j), 1, 2) & "/" & _
                                    Mid$(PayrollKin.Odiast(j), 3, 2) & "/" & _
                                    Mid$(PayrollKin.Odiast(j), 5, 4))
                        End If
                    End If
                Next
                Kdays += PayrollKin.Kdays
                Asfal += PayrollKin.Sapod
                KrAsf += PayrollKin.Skrat
            End If
        Loop Until RstRslt1.EOF

        ' Leaving on a code change puts the cursor one row past this employee, so it steps back.
        ' In both cases the fields drawn below come from this employee's last row. MovePrevious
        ' and MoveLast need a cursor type that can move backward.
        If RstRslt1.EOF Then
            RstRslt1.MoveLast()
        Else
            RstRslt1.MovePrevious()
        End If

        '-- πάρε την εικόνα από το Temp(0) στο Pict0
        Dim OldImage As Image = Pict0.Image
        Pict0.Image = CType(Temp(0).Image.Clone, Image)
        If OldImage IsNot Nothing Then OldImage.Dispose()

        ' A scroll bar's highest reachable Value is Maximum - LargeChange + 1. Adding LargeChange
        ' - 1 makes the reachable range exactly the overhang. For example, Pict0 1000 wide, Frame
        ' 600 and LargeChange 50 give Maximum 449 and a last Value of 400.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3) 'large

        ' The coordinates are fixed pixel positions that match the layout of the Temp(0) image.
        ' Moving a field on the template means changing these numbers.
        Using Gr As Graphics = Graphics.FromImage(Pict0.Image)
        CurrentY = 315 : CurrentX = 150
        Gr.DrawString(RstRslt1.Fields(12).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 315 : CurrentX = 540
        Gr.DrawString(RstRslt1.Fields(11).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 350 : CurrentX = 235
        Gr.DrawString(RstRslt1.Fields(15).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 385 : CurrentX = 235
        Gr.DrawString(RstRslt1.Fields(16).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 420 : CurrentX = 235
        ' Fields(17) is stored as ddMMyyyy and is shown as dd/MM/yyyy.
        Gr.DrawString(Mid$(RstRslt1.Fields(17).Value, 1, 2) & "/" & Mid$(RstRslt1.Fields(17).Value, 3, 2) & "/" & Mid$(RstRslt1.Fields(17).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 455 : CurrentX = 235
        Gr.DrawString(RstRslt1.Fields(18).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 490 : CurrentX = 235
        Gr.DrawString(RstRslt1.Fields(19).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 490 : CurrentX = 540
        Gr.DrawString(RstRslt1.Fields(20).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 525 : CurrentX = 185
        Gr.DrawString(RstRslt1.Fields(23).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 525 : CurrentX = 455
        Gr.DrawString(RstRslt1.Fields(21).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 525 : CurrentX = 675
        Gr.DrawString(RstRslt1.Fields(22).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 525 : CurrentX = 765
        Gr.DrawString(RstRslt1.Fields(24).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 662 : CurrentX = 85
        Gr.DrawString(Trim(RstRslt1.Fields(11).Value) & " " & Trim(RstRslt1.Fields(12).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 662 : CurrentX = 660
        Gr.DrawString((RstRslt1.Fields(14).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 662 : CurrentX = 480
        ' Only codes 0 to 3 print a marital status. Any other value leaves the box empty.
        Select Case RstRslt1.Fields(13).Value
            Case 0
                Gr.DrawString("Εγγαμος", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 1
                Gr.DrawString("Αγαμος", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 2
                Gr.DrawString("Διαζευγμενος", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 3
                Gr.DrawString("Χήρος", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End Select

        ' Amounts are in hundredths, and the average is per working day. For example, Asfal
        ' 1234500 and Kdays 25 give 1234500 / 25 / 100 = 493.8, shown as "  493.80". With no days,
        ' the fixed "0,00" is shown. Format$ uses the culture's decimal separator.
        x$ = "0,00"
        If Kdays <> 0 Then
            x$ = Format$(Asfal / Kdays / 100, "##0.00")
        End If
        ' This left-pads to 8 characters so the figures line up on the right. Values of 100000.00
        ' or more give 9 characters and are shown without padding.
        x$ = x$.PadLeft(8)
        CurrentY = 682 : CurrentX = 340
        Gr.DrawString(x$, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        x$ = "0,00"
        If Kdays <> 0 Then
            ' This is the same per-day average, after deductions are taken off the insured
            ' earnings.
            x$ = Format$((Asfal - KrAsf) / Kdays / 100, "##0.00")
        End If
        x$ = x$.PadLeft(8)
        CurrentY = 682 : CurrentX = 645
        Gr.DrawString(x$, Pict0.Font, Brushes.Black, CurrentX, CurrentY)


        CurrentY = 705 : CurrentX = 105
        Gr.DrawString(RstRslt1.Fields(4).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = 725 : CurrentX = 105
        Gr.DrawString(RstRslt1.Fields(5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = 748 : CurrentX = 215
        Gr.DrawString(Trim$(RstRslt1.Fields(6).Value) & " " & Trim$(RstRslt1.Fields(7).Value) & " του " & Trim$(RstRslt1.Fields(8).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 771 : CurrentX = 105
        Gr.DrawString(RstRslt1.Fields(9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 771 : CurrentX = 455
        Gr.DrawString(RstRslt1.Fields(10).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 771 : CurrentX = 725
        ' The earliest start and latest end across all of the employee's rows form the period
        ' covered.
        Gr.DrawString(Format$(DateArray(0), "dd/MM/yyyy") & "-" & Format$(DateArray(1), "dd/MM/yyyy"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = 798 : CurrentX = 47
        Gr.DrawString(Kdays, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        x$ = "0,00"
        ' The total is not divided by Kdays, so no zero check is needed here.
        x$ = Format$((Asfal - KrAsf) / 100, "##0.00")
        x$ = x$.PadLeft(8)
        CurrentY = 798 : CurrentX = 350
        Gr.DrawString(x$, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End Using

    End Sub

    ''' <summary>
    ''' Only the four arrow keys become input keys. All other keys keep their normal handling.
    ''' </summary>
    Private Sub Pict_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles Pict0.PreviewKeyDown, Pict1.PreviewKeyDown, Pict2.PreviewKeyDown, Pict3.PreviewKeyDown, Pict4.PreviewKeyDown, Pict5.PreviewKeyDown
        '---- Setting IsInputKey to true will embed the cursor keys so, we do not get system beep
        e.IsInputKey = (e.KeyValue = Keys.Down Or e.KeyValue = Keys.Up Or e.KeyValue = Keys.Right Or e.KeyValue = Keys.Left)

    End Sub

    Structure BebeRec
        Dim Sapod() As Integer  '-- Ασφαλ. αποδοχές προηγ.ετων
        Dim StamCod() As String '-- Κωδικός ταμείου επικ.
        Dim StamPer() As String '-- Περιγραφή ταμείου
        Dim StamEisf(,) As Integer '-- Κρατησεις ασφαλ. ταμειων
        Dim Sxart() As Integer '-- Κρατησεις χαρτοσημου
        Dim Soga() As Integer '-- Σύνολο ασφαλ. εισφεόων επικ.ετους
        Dim Sfmy() As Integer '-- Φομοι μισθωτων
        Dim SeisfAll As Integer '-- Συνολο κρατήσεων επικουριακου έτους
        Dim SepidCod() As String '-- Σύνολο
        Dim SepidPer() As String '-- Σύνολο
        Dim SepidAxia(,) As Integer '-- Σύνολο
        Dim SepidAsf() As Byte '-- Σύνολο
        Dim SepidEisf() As Integer '-- Σύνολο
        Dim SepidNomos() As String '-- Σύνολο
        Dim Speriod As String  '-- The period sum cover
        Dim Splhr As Integer    '-- The sum of days

        Dim Aapod() As Long '-- Ασφαλ. αποδοχές συν.ετους ΑΘΡΟΙΣΜΑΤΙΚΩΣ
        Dim AtamEisf(,) As Long '-- Ασφαλ. εισφορές συν.επικ.ετους ΑΘΡΟΙΣΜΑΤΙΚΩΣ
        '-- 0-> Ασφαλ. ΙΚΑ 10%
        '-- 1-> Ασφαλ. ΙΚΑ Εργολαβικο 15% (INTERIM)
        '-- 2-> Ασφαλ. ΙΚΑ ΕΤΕΑ 10%
        '-- 3-> Ασφαλ. ΔΗΜΟΣΙΩΝ 3% (ΟΓΑ ή ΕΛΠΕ)
        Dim Afmy() As Long  '--  Φόροι μισθωτών επικ.ετους ΑΘΡΟΙΣΜΑΤΙΚΑ
        Dim AeisfAll() As Long  '-- Συνολο κρατήσεων επικ. ετους ΑΘΡΟΙΣΜΑΤΙΚΑ
        Dim Aplhr() As Long '--Συνολο ημερωμίσθιων επικ.ετους ΑΘΡΟΙΣΜΑΤΙΚΑ
        Dim Aetos() As Integer '-- Έτη των αθρισματικών
        ''' <summary>
        ''' Array members of a structure are Nothing until ReDim, so Initialize must run before any
        ''' element is used. Arrays sized (6) hold seven yearly slots, 0 to 6. The first index of
        ''' AtamEisf, 0 to 3, follows the fund list above.
        ''' </summary>
        Public Sub Initialize()
            ReDim Sapod(1)      '-- Ασφαλ. αποδοχές προηγ.ετων
            ReDim StamCod(3)    '-- Κωδικός ταμείου επικ.
            ReDim StamPer(3)    '-- Περιγραφή ταμείου
            ReDim StamEisf(3, 1)  '-- Κρατησεις ασφαλ. ταμειων
            ReDim Sxart(1)      '-- Κρατησεις χαρτοσημου
            ReDim Soga(1)       '-- Σύνολο ασφαλ. εισφεόων επικ.ετους
            ReDim Sfmy(1)       '-- Φομοι μισθωτων '
            ReDim SepidCod(1)   '-- Σύνολο ΕΠΙΔΟΜΑΤΩΝ
            ReDim SepidPer(1)   '-- Σύνολο ΕΠΙΔΟΜΑΤΩΝ
            ReDim SepidAxia(1, 1) '-- Σύνολο ΕΠΙΔΟΜΑΤΩΝ
            ReDim SepidAsf(1)   '-- Σύνολο ΕΠΙΔΟΜΑΤΩΝ
            ReDim SepidEisf(1)  '-- Σύνολο ΕΠΙΔΟΜΑΤΩΝ
            ReDim SepidNomos(1) '-- Σύνολο ΕΠΙΔΟΜΑΤΩΝ

            ReDim Aapod(6)      '-- Ασφαλ. αποδοχές επικ.ετους
            ReDim AtamEisf(3, 6)  '-- Ασφαλ εισφέρες επικ.ετους '
            '-- 0-> Ασφαλ. ΙΚΑ 10%
            '-- 1-> Ασφαλ. ΙΚΑ Εργολαβικο 15% (INTERIM)
            '-- 2-> Ασφαλ. ΙΚΑ ΕΤΕΑ 10%
            '-- 3-> Ασφαλ. ΔΗΜΟΣΙΩΝ 3% (ΟΓΑ ή ΕΛΠΕ)
            ReDim Afmy(6)       '--  Φόροι μισθωτών επικ.ετους
            ReDim AeisfAll(6)   '-- Συνολο κρατήσεων επικ. ετους
            ReDim Aplhr(6)      '--Συνολο ημερωμίσθιων επικ.ετους
            ReDim Aetos(6)      '-- Έτη των αθρισματικών
        End Sub
    End Structure
    Structure Apodrec
        Dim BasSt() As String
        Dim BasMn(,) As Integer
        Dim BasDec() As Byte
        Dim ApodSt() As String
        Dim ApodMn() As Integer
        Dim KratSt() As String
        Dim KratMn() As Integer
        Dim Plhr1 As Integer
        Dim Plhr2 As Integer
        Dim DieHours As Long
        ''' <summary>
        ''' The arrays get 21, 35 and 26 slots (0 to 20, 0 to 34, 0 to 25). Plhr1, Plhr2 and
        ''' DieHours are not reset here.
        ''' </summary>
        Public Sub Initialize()
            ReDim BasSt(20)
            ReDim BasMn(20, 2)
            ReDim BasDec(20)
            ReDim ApodSt(34)
            ReDim ApodMn(34)
            ReDim KratSt(25)
            ReDim KratMn(25)
        End Sub
    End Structure

End Class
