' Edits one month of daily attendance for the record held on KinDt. On load it copies KinDt's
' flags and hour totals into this form and labels the 31 day slots from the month and year. It
' restores each day's check state and four hour fields from Lbprog.Whmer and Lbprog.Wores, and
' counts Monday to Friday days into WorkDays. Each edit to a day re-runs CalcErg(False) unless
' FrmLoad is set. Saving stores the grid back into Lbprog and runs CalcErg(True); SaveDataKin then
' recomputes KinDt's day totals and, through SaveAsthKin and SaveKin, turns runs of checked days
' with no hours into up to six sickness periods on KinDt.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class KinsHmer1
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Entry selects the whole value so typing replaces it; every Enter handler in this form uses
    ''' the same pattern.
    ''' </summary>
    Private Sub Xypererg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XyperErg.Enter
        With XyperErg
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    
    Private Sub Xypererg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XyperErg.Leave
        ' On leaving, the value goes through Lbmodule.FixNumTxt with 1 and False, as for each of
        ' the hour total fields below.
        Call Lbmodule.FixNumTxt(XyperErg, 1, False)
    End Sub
    
    Private Sub Xepipl_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xepipl.Enter
        With Xepipl
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    
    Private Sub Xepipl_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xepipl.Leave
        Call Lbmodule.FixNumTxt(Xepipl, 1, False)
    End Sub
    
    Private Sub Xyper_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xyper.Enter
        With Xyper
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    
    Private Sub Xyper_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xyper.Leave
        Call Lbmodule.FixNumTxt(Xyper, 1, False)
    End Sub
    
    Private Sub Xnyxt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xnyxt.Enter
        With Xnyxt
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    
    Private Sub Xnyxt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xnyxt.Leave
        Call Lbmodule.FixNumTxt(Xnyxt, 1, False)
    End Sub
    
    Private Sub Xargies_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xargies.Enter
        With Xargies
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    
    Private Sub Xargies_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xargies.Leave
        Call Lbmodule.FixNumTxt(Xargies, 1, False)
    End Sub
    
    Private Sub XnyxtArg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XnyxtArg.Enter
        With XnyxtArg
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    
    Private Sub XnyxtArg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XnyxtArg.Leave
        Call Lbmodule.FixNumTxt(XnyxtArg, 1, False)
    End Sub
    
    Private Sub Xapus_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xapus.Enter
        With Xapus
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    
    Private Sub Xapus_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xapus.Leave
        Call Lbmodule.FixNumTxt(Xapus, 1, False)
    End Sub
    
    Private Sub LoadDataKin()
			
        ' The checkbox states are cast straight from the list indexes, so index 0 gives Unchecked
        ' and 1 gives Checked; SaveDataKin writes them back the same way.
        Full.CheckState = CType(KinDt.Ifull.SelectedIndex, System.Windows.Forms.CheckState)
        Plhres.CheckState = CType(KinDt.Iplhres.SelectedIndex, System.Windows.Forms.CheckState)
        ' Penth is checked when both flags are set, or when only Plhres is set and Iweek is 3 or
        ' more, but never when IypalOrom is at index 2.
        If ((KinDt.Ifull.SelectedIndex = 1 And KinDt.Iplhres.SelectedIndex = 1) Or (KinDt.Ifull.SelectedIndex = 0 And KinDt.Iplhres.SelectedIndex = 1 And KinDt.Iweek.SelectedIndex >= 3)) And Not KinDt.IypalOrom.SelectedIndex = 2 Then 'ΣΤΑ KINHTA ΠΑΝΤΑ ΤΣΕΚΑΡΕΤΟ
            Penth.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            Penth.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        ' At IypalOrom index 2 the Xapus total cannot be edited and Khours(1) is not copied;
        ' SaveDataKin skips both on the way back as well.
        Xapus.Enabled = Not KinDt.IypalOrom.SelectedIndex = 2
        Week.Text = CStr(KinDt.Iweek.SelectedIndex)
        XyperErg.Text = KinDt.Khours(0).Text
        If Not KinDt.IypalOrom.SelectedIndex = 2 Then
            Xepipl.Text = KinDt.Khours(1).Text
        End If
        Xyper.Text = KinDt.Khours(2).Text
        Xnyxt.Text = KinDt.Khours(5).Text
        Xargies.Text = KinDt.Khours(6).Text
        XnyxtArg.Text = KinDt.Khours(7).Text
        If Not KinDt.IypalOrom.SelectedIndex = 2 Then
            ' The last character of Khour is dropped here and SaveDataKin appends "0" again, so
            ' "12,500" shows as "12,50" and is saved as "12,500".
            Xapus.Text = VB.Left(KinDt.Khour.Text, Len(KinDt.Khour.Text) - 1)
        Else
            Xapus.Text = "0,00"
        End If
    End Sub
    
    ''' <summary>
    ''' Rebuilds KinDt's day totals (Kdays, Khmeres) and sickness slots from Xdays, Xores and
    ''' WorkDays, then writes the edited flags and hour totals back to KinDt.
    ''' </summary>
    Private Sub SaveDataKin()
        Dim i As Byte
			
        ' All six sickness slots and their twelve date fields are cleared first, because SaveKin
        ' fills the first slot whose day value reads as zero; leftover values would push new
        ' periods into later slots or drop them.
        For i = 0 To 11
            If i <= 5 Then
                KinDt.KdtAsth(i).Text = "0,0"
                KinDt.KhrAsth(i).Text = "0,0"
                KinDt.KflAsth(i).CheckState = System.Windows.Forms.CheckState.Unchecked
                KinDt.KprAsth(i).Text = "0,0"
            End If
            KinDt.KasthDt(i).Text = ""
        Next
        ' At most one of the three branches below runs: both flags checked, only Plhres checked,
        ' or Plhres unchecked or IypalOrom at index 2.
        If Full.CheckState = System.Windows.Forms.CheckState.Checked And Plhres.CheckState = System.Windows.Forms.CheckState.Checked And Not KinDt.IypalOrom.SelectedIndex = 2 Then
            If KinDt.IypalOrom.SelectedIndex = 1 Then
                If Xdays(0) + Xdays(1) < WorkDays Then
                    ' Example: WorkDays 22, Xdays(0) 18 and Xdays(1) 2 give (250 - 2*12 - 2*12) /
                    ' 10 = 20,200; once Xdays(0) + Xdays(1) reaches WorkDays only Xdays(1) is
                    ' subtracted.
                    KinDt.Khmeres.Text = Format((250 - ((WorkDays - Xdays(0)) - Xdays(1)) * 12 - Xdays(1) * 12) / 10, "###0.000")
                Else
                    KinDt.Khmeres.Text = Format((250 - Xdays(1) * 12) / 10, "###0.000")
                End If
            Else
                ' Outside index 1 the value is Xdays(0) scaled by 1.2, so 20 gives 24,000.
                KinDt.Khmeres.Text = Format(Xdays(0) * 1.2, "###0.000")
            End If
            ' A nonzero Xdays(1) converts to True, so runs are split into sickness periods only
            ' when it is nonzero.
            If Xdays(1) Then
                SaveAsthKin(True)
            End If
            ' Kdays adds the rounded Khmeres to each rounded slot value SaveKin just wrote; CDbl
            ' reads these texts with the current culture, so the "0,0" resets parse as zero where
            ' comma is the decimal separator.
            KinDt.Kdays.Text = Format(RoundNum(CDbl(KinDt.Khmeres.Text), 0) + RoundNum(CDbl(KinDt.KdtAsth(0).Text), 0) + RoundNum(CDbl(KinDt.KdtAsth(1).Text), 0) + RoundNum(CDbl(KinDt.KdtAsth(2).Text), 0) + RoundNum(CDbl(KinDt.KdtAsth(3).Text), 0) + RoundNum(CDbl(KinDt.KdtAsth(4).Text), 0) + RoundNum(CDbl(KinDt.KdtAsth(5).Text), 0), "##")
        End If
			
        If Full.CheckState = System.Windows.Forms.CheckState.Unchecked And Plhres.CheckState = System.Windows.Forms.CheckState.Checked And Not KinDt.IypalOrom.SelectedIndex = 2 Then 'nera eefk 2004
            ' With Week at 3 or more both totals are scaled by 1.2: 15 + 2 days give Kdays 20
            ' (from 20.4) and Khmeres 18,000.
            If Val(Week.Text) >= 3 Then
                KinDt.Kdays.Text = Format((Xdays(0) + Xdays(1)) * 1.2, "##0")
                KinDt.Khmeres.Text = Format(Xdays(0) * 1.2, "###0.000")
            Else
                KinDt.Kdays.Text = Format(Xdays(0) + Xdays(1), "##0")
                KinDt.Khmeres.Text = Format(Xdays(0), "###0.000")
            End If
            If Xdays(1) Then
                SaveAsthKin(True)
            End If
        End If
			
        If Plhres.CheckState = System.Windows.Forms.CheckState.Unchecked Or KinDt.IypalOrom.SelectedIndex = 2 Then 'nera eefk 2004
            ' No scaling applies here, and SaveAsthKin gets False so SaveKin stores run lengths
            ' unscaled.
            KinDt.Kdays.Text = Format(Xdays(0) + Xdays(1), "##0")
            KinDt.Khmeres.Text = Format(Xdays(0), "###0.000")
            If Xdays(1) Then
                SaveAsthKin(False)
            End If
        End If
			
        Dim OraAsth As Single
        If KinDt.IypalOrom.SelectedIndex = 2 Then
            If Xdays(0) Then
                ' The per-day rate stays 0 when Xdays(0) is zero, avoiding a division by zero.
                ' Example: Xores(1) 16000 and Xdays(0) 20 give a rate of 8, Khour 160,000, and a
                ' 3-day slot gets 24,0 hours.
                OraAsth = Xores(1) / (Xdays(0) * 100)
            End If
            KinDt.Khour.Text = Format(Xores(1) / 100, "##0.000")
            For i = 0 To 5
                ' CDbl of a nonzero value converts to True, so only filled slots get hours.
                If CDbl(KinDt.KdtAsth(i).Text) Then
                    KinDt.KhrAsth(i).Text = Format(CDbl(KinDt.KdtAsth(i).Text) * OraAsth, "##0.0")
                End If
            Next
        End If
			
        ' At IypalOrom index 1 only Kdays is capped, at 25; otherwise Khmeres and Kdays are both
        ' capped at 27.
        If KinDt.IypalOrom.SelectedIndex = 1 Then
            If Val(KinDt.Kdays.Text) > 25 Then
                KinDt.Kdays.Text = "25"
            End If
        Else
            If CDbl(KinDt.Khmeres.Text) > 27 Then
                KinDt.Khmeres.Text = "27,000"
            End If
            If Val(KinDt.Kdays.Text) > 27 Then
                KinDt.Kdays.Text = "27"
            End If
        End If
        ' CheckState values go back as list indexes, the inverse of the cast in LoadDataKin.
        KinDt.Ifull.SelectedIndex = Full.CheckState
        KinDt.Iplhres.SelectedIndex = Plhres.CheckState
        If Full.CheckState = System.Windows.Forms.CheckState.Checked And Plhres.CheckState = System.Windows.Forms.CheckState.Checked Then
            KinDt.Ihours.SelectedIndex = 8
        End If
        ' Week values of 5 or more leave Iweek unchanged.
        If Val(Week.Text) < 5 Then
            KinDt.Iweek.SelectedIndex = Val(Week.Text)
        End If
        KinDt.Khours(0).Text = XyperErg.Text
        If Not KinDt.IypalOrom.SelectedIndex = 2 Then
            KinDt.Khours(1).Text = Xepipl.Text
        End If
        KinDt.Khours(2).Text = Xyper.Text
        KinDt.Khours(5).Text = Xnyxt.Text
        KinDt.Khours(6).Text = Xargies.Text
        KinDt.Khours(7).Text = XnyxtArg.Text
        If Not KinDt.IypalOrom.SelectedIndex = 2 Then
            KinDt.Khour.Text = Xapus.Text & "0"
        End If
    End Sub
    
    ''' <summary>
    ''' Walks the 31 day slots from the first of the month and groups consecutive checked days whose
    ''' four hour fields are empty into runs. Each run's start date, end date and length go to
    ''' SaveKin, with Penth passed through unchanged.
    ''' </summary>
    Private Sub SaveAsthKin(ByVal Penth As Boolean)
        Dim Acnt As String
        Dim Adate(1) As String
        Dim i As Byte
        Dim Atmp As Date
			
        ' The month is zero-padded, so "3" gives "01/03/" followed by Ketos; the string becomes a
        ' Date under the current culture's day and month order.
        Atmp = "01/" & New String("0", 2 - Len(Trim(KinDt.Kmonth.Text))) & Trim(KinDt.Kmonth.Text) & "/" & KinDt.Ketos.Text
					
        ' Acnt holds the run length as text and is converted with CDbl at each use.
        Acnt = "0"
        Adate(0) = ""
        Adate(1) = ""
			
        For i = 0 To 30
            ' A checked day whose hour fields join to an empty string extends the current run;
            ' only the first such day sets the start date.
            If Xhmer(i).CheckState = System.Windows.Forms.CheckState.Checked And Xora1(i).Text & Xora2(i).Text & Xora3(i).Text & Xora4(i).Text = "" Then
                Acnt = CStr(CDbl(Acnt) + 1)
                If Not Adate(0) = "" Then
                Else
                    Adate(0) = Format(Atmp, "dd/MM/yyyy")
                End If
            End If
            ' A day with hours, or an unchecked day, closes an open run, and its end date is the
            ' day before Atmp. Empty checked slots 4 to 6 followed by a slot with hours give a run
            ' of 3 from the 5th to the 7th.
            If ((Xhmer(i).CheckState = System.Windows.Forms.CheckState.Checked And Xora1(i).Text & Xora2(i).Text & Xora3(i).Text & Xora4(i).Text <> "") Or Xhmer(i).CheckState = System.Windows.Forms.CheckState.Unchecked) And Not CDbl(Acnt) = 0 Then
                Adate(1) = Format(Date.FromOADate(Atmp.ToOADate - 1), "dd/MM/yyyy")
                Call SaveKin(Adate, Acnt, Penth)
                Acnt = "0"
                Adate(0) = ""
                Adate(1) = ""
            End If
            ' Atmp moves one day per slot through its OLE automation value, so slot i is day i+1
            ' of the month.
            Atmp = Date.FromOADate(Atmp.ToOADate + 1)
        Next
        ' A run still open after the last slot is saved with an empty end date, which SaveKin
        ' replaces with the month's last day.
        If Not CDbl(Acnt) = 0 Then
            Call SaveKin(Adate, Acnt, Penth)
        End If
    End Sub
    
    ''' <summary>
    ''' Places one run into KinDt's sickness slots. Runs longer than 3 days go to the first empty
    ''' slot among 0 to 2, and shorter runs to slots 3 to 5. Slot n keeps its dates in KasthDt(2n)
    ''' and KasthDt(2n+1). When all three slots of a group are taken, the run is not stored.
    ''' </summary>
    Private Sub SaveKin(ByRef Adate() As String, ByRef Acnt As String, ByVal Penth As Boolean)
			
        ' Adate is passed ByRef, so this filled-in end date also lands in the caller's array,
        ' which the caller resets or leaves unused.
        If Adate(1) = "" Then
            Adate(1) = GetMaxMonthDay(CShort(Val(KinDt.Ketos.Text)), CShort(Val(KinDt.Kmonth.Text))) & "/" & New String("0", 2 - Len(Trim(KinDt.Kmonth.Text))) & Trim(KinDt.Kmonth.Text) & "/" & KinDt.Ketos.Text
        End If
			
        ' A run of exactly 3 days counts as short.
        If CDbl(Acnt) > 3 Then
            If CDbl(KinDt.KdtAsth(0).Text) = 0 Then
                ' The day value is the run length times 1.2 when Penth is True, otherwise the
                ' plain length; the nested IIf here gives the same result as the single one in the
                ' other slots. Acnt "4" with Penth gives "4,8".
                KinDt.KdtAsth(0).Text = Format(Acnt * IIf(Penth, IIf(Penth, 1.2, 1), 1), "##0.0")
                KinDt.KasthDt(0).Text = Adate(0)
                KinDt.KasthDt(1).Text = Adate(1)
            Else
                If CDbl(KinDt.KdtAsth(1).Text) = 0 Then
                    KinDt.KdtAsth(1).Text = Format(Acnt * IIf(Penth, 1.2, 1), "##0.0")
                    KinDt.KasthDt(2).Text = Adate(0)
                    KinDt.KasthDt(3).Text = Adate(1)
                Else
                    If CDbl(KinDt.KdtAsth(2).Text) = 0 Then
                        KinDt.KdtAsth(2).Text = Format(Acnt * IIf(Penth, 1.2, 1), "##0.0")
                        KinDt.KasthDt(4).Text = Adate(0)
                        KinDt.KasthDt(5).Text = Adate(1)
                    End If
                End If
            End If
        Else
            If CDbl(KinDt.KdtAsth(3).Text) = 0 Then
                KinDt.KdtAsth(3).Text = Format(Acnt * IIf(Penth, 1.2, 1), "##0.0")
                KinDt.KasthDt(6).Text = Adate(0)
                KinDt.KasthDt(7).Text = Adate(1)
            Else
                If CDbl(KinDt.KdtAsth(4).Text) = 0 Then
                    KinDt.KdtAsth(4).Text = Format(Acnt * IIf(Penth, 1.2, 1), "##0.0")
                    KinDt.KasthDt(8).Text = Adate(0)
                    KinDt.KasthDt(9).Text = Adate(1)
                Else
                    If CDbl(KinDt.KdtAsth(5).Text) = 0 Then
                        KinDt.KdtAsth(5).Text = Format(Acnt * IIf(Penth, 1.2, 1), "##0.0")
                        KinDt.KasthDt(10).Text = Adate(0)
                        KinDt.KasthDt(11).Text = Adate(1)
                    End If
                End If
            End If
        End If
			
    End Sub
    
    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim i As Byte
			
        For i = 0 To 30
            ' The question is asked at most once. No abandons the save with nothing written, and
            ' Yes ends the scan. The message warns that such days will count as sickness days,
            ' which is how SaveAsthKin treats them.
            If Xhmer(i).CheckState = System.Windows.Forms.CheckState.Checked And Trim(Xora1(i).Text & Xora2(i).Text & Xora3(i).Text & Xora4(i).Text) = "" Then
                If MsgBox("Υπάρχουν ημέρες παρουσίας χωρίς ωρες. Αυτές οι ημέρες θα θεωρηθούν ημέρες ασθενειας. Συνέχεια; ", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then
                    Exit Sub
                Else
                    Exit For
                End If
            End If
        Next
        ' Whmer is rebuilt as one digit per day slot, 31 in all, from each CheckState value;
        ' KinsHmer1_Load reads it back by position.
        Lbprog.Whmer = ""
        For i = 0 To 30
            Lbprog.Whmer = Lbprog.Whmer & CStr(Xhmer(i).CheckState)
            Lbprog.Wores(i, 0) = Xora1(i).Text
            Lbprog.Wores(i, 1) = Xora2(i).Text
            Lbprog.Wores(i, 2) = Xora3(i).Text
            Lbprog.Wores(i, 3) = Xora4(i).Text
        Next
        ' CalcErg(True) runs before SaveDataKin, and the form is disposed only after both.
        Call CalcErg(True)
        Call SaveDataKin()
			
        Me.Dispose()
			
    End Sub
    
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
			
        ' This handler copies nothing to Lbprog or KinDt before the form is disposed.
        Me.Dispose()
			
    End Sub
    
    Private Sub KinsHmer1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
			
        Dim CurrDate As Date
        Dim i As Byte
			
        ' FrmLoad stays True while the day grid is filled, so restoring check states does not
        ' trigger CalcErg from Xhmer_CheckStateChanged; one CalcErg(False) runs at the end.
        FrmLoad = True
        Lbprog.WopenWin = False
			
        Me.Text = Me.Text + KinDt.Kmonth.Text & "/" & KinDt.Ketos.Text
        DetLbl.Text = Trim(KinDt.Eepon.Text) & " " & Trim(KinDt.Eonoma.Text) & " - " & KinDt.Kmonth.Text & "/" & KinDt.Ketos.Text

        Call FixColors(CType(Me, System.Windows.Forms.Form))
        Call CountCtrls(CType(Me, System.Windows.Forms.Form), FldCnt)
			
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
			
        CurrDate = "01/" & New String("0", 2 - Len(Trim(KinDt.Kmonth.Text))) & Trim(KinDt.Kmonth.Text) & "/" & KinDt.Ketos.Text
        ' WorkDays restarts at zero because the loop below adds to it, and SaveDataKin uses it in
        ' the index 1 formula.
        WorkDays = 0
        Call LoadDataKin()
			
        For i = 0 To 30
            If DateAndTime.Month(CurrDate) = Val(KinDt.Kmonth.Text) Then
                If WorkingDay(CurrDate) Then
                    ' Working days get a label made of the first three characters of Hmera plus
                    ' day/month, and their hours from Lbprog.Wores; other days of the month are
                    ' disabled but still get their check state.
                    Xhmer(i).Text = VB.Left(Hmera(CurrDate), 3) & " " & CStr(DateAndTime.Day(CurrDate)) & "/" & CStr(DateAndTime.Month(CurrDate))
                    Xora1(i).Text = Trim(Lbprog.Wores(i, 0))
                    Xora2(i).Text = Trim(Lbprog.Wores(i, 1))
                    Xora3(i).Text = Trim(Lbprog.Wores(i, 2))
                    Xora4(i).Text = Trim(Lbprog.Wores(i, 3))
                Else
                    Xhmer(i).Enabled = False
                End If
                ' WorkDays counts Monday to Friday (Weekday 2 to 6 with Sunday as day 1), whether
                ' or not WorkingDay accepts the date.
                If DateAndTime.Weekday(CurrDate, FirstDayOfWeek.Sunday) >= 2 And DateAndTime.Weekday(CurrDate, FirstDayOfWeek.Sunday) <= 6 Then
                    WorkDays = WorkDays + 1
                End If
            Else
                ' Slots past the month's last day are disabled, so a 29-day month disables slots
                ' 29 and 30.
                Xhmer(i).Enabled = False
            End If
            ' Each slot takes its state from the matching character of Whmer; a missing character
            ' gives Val("") = 0, which is Unchecked.
            Xhmer(i).CheckState = CInt(Val(VB.Mid(Lbprog.Whmer, i + 1, 1)))
					
            CurrDate = Date.FromOADate(CurrDate.ToOADate + 1)
        Next
        FrmLoad = False
        Call CalcErg(False)
    End Sub
    
    ''' <summary>
    ''' Return and Down move focus forward and Up moves it back, both through Lbmodule with the
    ''' FldCnt set by CountCtrls; Escape acts like the exit button.
    ''' </summary>
    Private Sub KinsHmer1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
			
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return
                eventArgs.Handled = True
                Call Lbmodule.KeyDown(CType(Me, Form), FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                Call Lbmodule.KeyDown(CType(Me, Form), FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                Call Lbmodule.KeyUp(CType(Me, Form), FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
        End Select
    End Sub
    
    Private Sub Xhmer_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xhmer.CheckStateChanged
        Dim Index As Short = Xhmer.GetIndex(eventSender)
			
        ' Unchecking a day clears its four hour fields so it cannot keep hours; recalculation is
        ' skipped while the form loads.
        If Xhmer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Xora1(Index).Text = ""
            Xora2(Index).Text = ""
            Xora3(Index).Text = ""
            Xora4(Index).Text = ""
        End If
        If Not FrmLoad Then
            Call CalcErg(False)
        End If
			
    End Sub
    
    Private Sub Xora1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora1.Enter
        Dim Index As Short = Xora1.GetIndex(eventSender)
			
        With Xora1(Index)
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    
    Private Sub Xora1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora1.Leave
			
        Dim Index As Short = Xora1.GetIndex(eventSender)
			
        ' On leaving, an hour field of an unchecked day is emptied before FixOra and CalcErg run;
        ' Xora1 and Xora3 pass True to FixOra, while Xora2 passes False.
        If Xhmer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Xora1(Index).Text = ""
        End If
        Call Lbmodule.FixOra(Xora1(Index), True)
        Call CalcErg(False)
    End Sub
    
    Private Sub Xora2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora2.Enter
        Dim Index As Short = Xora2.GetIndex(eventSender)
			
        With Xora2(Index)
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    
    Private Sub Xora2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora2.Leave
			
        Dim Index As Short = Xora2.GetIndex(eventSender)
			
        If Xhmer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Xora2(Index).Text = ""
        End If
        Call Lbmodule.FixOra(Xora2(Index), False)
        Call CalcErg(False)
    End Sub
    
    Private Sub Xora3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora3.Enter
        Dim Index As Short = Xora3.GetIndex(eventSender)
			
        With Xora3(Index)
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    
    Private Sub Xora3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora3.Leave
			
        Dim Index As Short = Xora3.GetIndex(eventSender)
			
        If Xhmer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Xora3(Index).Text = ""
        End If
        Call Lbmodule.FixOra(Xora3(Index), True)
        Call CalcErg(False)
			
    End Sub
End Class
