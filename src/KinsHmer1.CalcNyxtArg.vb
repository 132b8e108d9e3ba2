' Adds one date's night and holiday hours onto the form's totals, decides whether a date falls
' inside any employment period, and prints the form. CalcNyxtArg works in tenths of an hour over
' two shifts, each given as start and end hour and minute arrays, where an end hour past 24 runs
' into the next day. Night time between 22 and 24, and before 6, is charged to the shift's own
' date; time after 24 is charged to the following date. A date counts as a holiday if it is a
' Sunday or if its ddMM form matches the first four characters of an entry in
' Lbprog.GlComp.Cargies.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class KinsHmer1
    Inherits System.Windows.Forms.Form

    Private Sub CalcNyxtArg(ByRef Wdate As Date, ByRef Wo1() As Short, ByRef Wo2() As Short, ByRef Wm1() As Short, ByRef Wm2() As Short)
        Dim i, k As Byte
        ' Slot 0 holds ordinary night tenths, slot 1 holiday tenths, and slot 2 night tenths on a
        ' holiday date; the index k below picks slot 0 or 2 according to the date the time falls
        ' on.
        Dim kydika(2) As Single
        Dim sabato, neos_Kyr As Boolean

        kydika(0) = 0
        kydika(1) = 0
        kydika(2) = 0
        For i = 0 To 1
            sabato = Weekday(Wdate) = vbSunday
            neos_Kyr = Weekday(Date.FromOADate(Wdate.ToOADate + 1)) = vbSunday
            If Not sabato Then
                For k = 0 To 19 'ayksimeni kyriaki
                    If Format(Wdate, "ddMM") = Mid(Lbprog.GlComp.Cargies(k), 1, 4) Then
                        sabato = True
                        Exit For
                    End If
                Next k
            End If
            If Not neos_Kyr Then
                For k = 0 To 19 'ayksimeni kyriaki
                    If Format(Date.FromOADate(Wdate.ToOADate + 1), "ddMM") = Mid(Lbprog.GlComp.Cargies(k), 1, 4) Then neos_Kyr = True
                Next k
            End If
            ' On a holiday date the whole shift length is counted here first, and the night parts
            ' are subtracted from it at the end.
            If sabato Then kydika(1) += (CShort(Wo2(i) - Wo1(i)) + CShort(Wm2(i) - Wm1(i)) / 60) * 10
            ' Example: a shift from 20:00 to 26:30 on an ordinary date before an ordinary date
            ' adds 20 here for 22 to 24, then 25 in the next-day branch, giving 45 tenths or 4.5
            ' hours.
            If Wo2(i) >= 22 Then 'nyxtery ergasia
                If Not sabato Then k = 0 Else k = 2
                If Wo2(i) < 24 Then 'synexomenh parameno wra mexri to teleiwma toy onomastikou oraria
                    If Wo1(i) >= 22 Then
                        kydika(k) += (CShort(Wo2(i) - Wo1(i)) - Wm1(i) / 60) * 10
                    Else
                        kydika(k) += (Wo2(i) - 22) * 10
                    End If
                    kydika(k) += (Wm2(i) / 60) * 10
                Else
                    If Wo1(i) >= 22 Then
                        kydika(k) += (24 - Wo1(i) - Wm1(i) / 60) * 10
                    Else
                        kydika(k) += 20
                    End If
                    If Not neos_Kyr Then k = 0 Else k = 2
                    If Wo2(i) = 24 Then kydika(k) += (Wm2(i) / 60) * 10
                End If
            End If
            If Wo2(i) > 24 Then 'nyxtery ergasia Kyriaki
                If Not neos_Kyr Then k = 0 Else k = 2
                ' Next-day night time stops at 06:00, so this adds at most 60 tenths.
                If Wo2(i) < 30 Then kydika(k) += (Wo2(i) - 24 + Wm2(i) / 60) * 10 Else kydika(k) += 60
            End If
            If Wo1(i) < 6 Then 'nyxtery ergasia prohn
                If Not sabato Then k = 0 Else k = 2
                If Wo2(i) >= 6 Then
                    kydika(k) += (6 - Wo1(i)) * 10
                Else
                    kydika(k) += (CShort(Wo2(i) - Wo1(i)) + Wm2(i) / 60) * 10
                End If
                ' The start minutes are taken off once here, because both branches above count
                ' from the whole start hour.
                kydika(k) -= Wm1(i) / 60 * 10
            End If
        Next i
        ' The result is clamped at zero, because the night tenths from both slots can exceed the
        ' holiday total.
        kydika(1) = kydika(1) - kydika(0) - kydika(2)
        If kydika(1) < 0 Then kydika(1) = 0
        ' The new tenths are added onto the value already shown, so each call for a further date
        ' accumulates; the text must parse as a number.
        Xnyxt.Text = Format((CDbl(Xnyxt.Text) * 10 + kydika(0)) / 10, "##0.0")
        Xargies.Text = Format((CDbl(Xargies.Text) * 10 + kydika(1)) / 10, "##0.0")
        XnyxtArg.Text = Format((CDbl(XnyxtArg.Text) * 10 + kydika(2)) / 10, "##0.0")
        Xapus.Text = "0,0"
    End Sub
    Private Function WorkingDay(ByRef Wdate As Date) As Boolean

        Dim i As Byte
        Dim wmin_max(1) As Date

        WorkingDay = False
        ' Each of the ten hire/leave pairs with any text defines a period that defaults to the
        ' first and last day of the month shown in KinDt. Either end is replaced by a yyyyMMdd
        ' string read by position. The first period that contains Wdate returns True; a date in no
        ' period returns False.
        For i = 0 To 9
            If Trim(Lbprog.Wproslipsi(i)) & Trim(Lbprog.Wapoxorisi(i)) <> "" Then
                wmin_max(0) = CDate("01" & "/" & KinDt.Kmonth.Text & "/" & KinDt.Ketos.Text) 'first day of month
                wmin_max(1) = CDate(Lbmodule.GetMaxMonthDay(CShort(Val(KinDt.Ketos.Text)), CShort(Val(KinDt.Kmonth.Text))) & "/" & KinDt.Kmonth.Text & "/" & KinDt.Ketos.Text) 'last day of month
                If Trim(Lbprog.Wproslipsi(i)) <> "" Then wmin_max(0) = CDate(Mid(Lbprog.Wproslipsi(i), 7, 2) & "/" & Mid(Lbprog.Wproslipsi(i), 5, 2) & "/" & Mid(Lbprog.Wproslipsi(i), 1, 4))
                If Trim(Lbprog.Wapoxorisi(i)) <> "" Then wmin_max(1) = CDate(Mid(Lbprog.Wapoxorisi(i), 7, 2) & "/" & Mid(Lbprog.Wapoxorisi(i), 5, 2) & "/" & Mid(Lbprog.Wapoxorisi(i), 1, 4))
                If Wdate >= wmin_max(0) And Wdate <= wmin_max(1) Then
                    WorkingDay = True
                    Exit For
                End If
            End If
        Next i

    End Function
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click

        On Error GoTo ErrLabel

        ' The buttons are hidden while printing so the printed client area leaves them out, and
        ' they are shown again both after printing and in the error handler.
        ComDlg.PrinterSettings.DefaultPageSettings.Landscape = True
        If ComDlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            MsgBox("Η ενέργεια ακυρώθηκε.", MsgBoxStyle.Critical, "Πρόβλημα Εκτύπωσης")
            Exit Sub
        End If
        PrintForm1.PrinterSettings = ComDlg.PrinterSettings
        PrtBut.Visible = False
        ExitBut.Visible = False
        Zerobut.Visible = False
        SaveBut.Visible = False
        PrintForm1.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.CompatibleModeClientAreaOnly)
        PrtBut.Visible = True
        ExitBut.Visible = True
        Zerobut.Visible = True
        SaveBut.Visible = True

        Exit Sub
ErrLabel:
        PrtBut.Visible = True
        ExitBut.Visible = True
        Zerobut.Visible = True
        SaveBut.Visible = True
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        On Error GoTo 0
    End Sub
End Class
