' Loads one record from Ergaz, runs the pay calculation for the current period and displays the
' results. The user can then enter a target amount, and the form searches for the Kmisthos value
' that makes CalcKin.Splhr match it. ErgMikta_Load prepares CalcKin, FindMikta adjusts it, and
' LoadRslt copies its fields into the text boxes. Since FindMikta begins from whatever CalcKin
' currently holds, the load step has to run before any search.
Option Strict Off
Option Explicit On
Imports ADODB
Public Class ErgMikta
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' CalcKin is shared by the load, search and display steps, and its amounts are stored in
	''' hundredths.
	''' </summary>
	Dim CalcKin As Lbprog.Kinrec
	Dim I As Short
	Dim FldCnt As Short
	
	Private Sub CalcBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CalcBut.Click
		FindMikta()
	End Sub
	
    Private Sub ErgMikta_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim RsErg As ADODB.Recordset
        Dim CmdErg As ADODB.Command
        RsErg = New ADODB.Recordset
        ' Centres the form inside the main client area.
        Me.Left = CInt((MainClWid - Me.Width) / 2)
        Me.Top = CInt((MainClHei - Me.Height) / 2)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        CalcKin.Initialize()
        CalcKin.Ketos = CShort(Year(Sdate))
        CalcKin.Kmonth = CByte(Month(Sdate))
        CalcKin.Kapod = 0
        CmdErg = New ADODB.Command
        CmdErg.ActiveConnection = MisCon
        CmdErg.CommandText = "Select * From Ergaz Where Ccode=? And Ecode=?"
        ' Gcode(11) packs both keys into one string: characters 1–10 are Ccode and 11–20 are
        ' Ecode, and each is trimmed.
        CmdErg.Parameters.Append(CmdErg.CreateParameter("Ccode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 10, Trim(Mid(Gcode(11), 1, 10))))
        CmdErg.Parameters.Append(CmdErg.CreateParameter("Ecode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 10, Trim(Mid(Gcode(11), 11, 10))))
        RsErg.Open(CmdErg, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RsErg.RecordCount > 0 Then
            LoadKinErg(CalcKin, RsErg, True, False, False, False, False)
            ' And binds tighter than Or, so the test is true when either date's yyyymm prefix
            ' equals the period's year and month.
            If Val(Mid(CalcKin.Iproslipsi(0), 1, 4)) = CalcKin.Ketos And Val(Mid(CalcKin.Iproslipsi(0), 5, 2)) = CalcKin.Kmonth Or Val(Mid(CalcKin.Iapoxorisi(0), 1, 4)) = CalcKin.Ketos And Val(Mid(CalcKin.Iapoxorisi(0), 5, 2)) = CalcKin.Kmonth Then
                ' Characters 7–8 hold the day. The start date is set to day 01 and a non-blank end
                ' date to its month's last day.
                Mid(CalcKin.Iproslipsi(0), 7, 2) = "01"
                If Trim(CalcKin.Iapoxorisi(0)) <> "" Then
                    Mid(CalcKin.Iapoxorisi(0), 7, 2) = CStr(GetMaxMonthDay(CShort(Val(Mid(CalcKin.Iapoxorisi(0), 1, 4))), CShort(Val(Mid(CalcKin.Iapoxorisi(0), 5, 2)))))
                End If
                InitMisth(CalcKin, RsErg, True, True, False)
            End If
            ' For IcalcType 2, the days and hours are fixed at 25 and 167 instead of the loaded
            ' values.
            If CalcKin.IcalcType = 2 Then
                CalcKin.Khmeres = 25
                CalcKin.Khour = 167
            End If
            CalcMis(CalcKin, 1, False, True, False)
            ' Kprokat(0) and Kdaneio are added into Splhr once and then zeroed, so the displayed
            ' total includes them.
            CalcKin.Splhr = CalcKin.Splhr + CalcKin.Kprokat(0) + CalcKin.Kdaneio
            CalcKin.Kprokat(0) = 0
            CalcKin.Kdaneio = 0
            LoadRslt()
        End If
        RsErg.Close()
        RsErg = Nothing
    End Sub
	
	
	Private Sub ErgMikta_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
				FindMikta()
                Wkath_Enter(Wkath, New System.EventArgs())
			Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
				ExitBut_Click(ExitBut, New System.EventArgs())
		End Select
	End Sub
	
	Private Sub Wkath_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Wkath.Enter
		Wkath.SelectionStart = 0
		Wkath.SelectionLength = Wkath.MaxLength
	End Sub
	
	Private Sub Wkath_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Wkath.Leave
		FixNumTxt(Wkath, 2, True)
	End Sub
	
	Private Sub FindMikta()
		Do 
            ' Reformats the typed text to two decimals before CDbl reads it.
            Wkath_Leave(Wkath, New System.EventArgs())
			' Each pass moves Kmisthos by half the gap to the target. For example, with a target
			' of 1,000.00 (100000) and Splhr 98000, Kmisthos rises by 1000.
			CalcKin.Kmisthos = CInt(CalcKin.Kmisthos + ((CDbl(Wkath.Text) * 100) - CalcKin.Splhr) / 2)
			CalcMis(CalcKin, 0, False, False, False)
			' The loop stops when IergHours is zero or when Splhr is within 1 hundredth of the
			' target.
			If CalcKin.IergHours = 0 Then Exit Do
			If Math.Abs(CalcKin.Splhr - (CDbl(Wkath.Text) * 100)) <= 1 Then Exit Do
		Loop 
		LoadRslt()
	End Sub
	
	Private Sub LoadRslt()
		Wmikta.Text = Format(CalcKin.Sapod / 100, "###,##0.00")
        ' Twelve rows are filled, and their captions start at Lbl index 3.
        For I = 0 To 11
            Lbl(CShort(I + 3)).Text = CalcKin.KtamLekt(I)
            Wergaz(I).Text = Format(CalcKin.KergazAx(I, 0) / 100, "###,##0.00")
            Wergod(I).Text = Format(CalcKin.KergodAx(I, 0) / 100, "###,##0.00")
        Next I
        Wxart(0).Text = Format(CalcKin.KergazXart / 100, "###,##0.00")
        Wxart(1).Text = Format(CalcKin.KergodXart / 100, "###,##0.00")
        Woga(0).Text = Format(CalcKin.KergazOga / 100, "###,##0.00")
        Woga(1).Text = Format(CalcKin.KergodOga / 100, "###,##0.00")
        Wforos.Text = Format((CalcKin.Kfmy(0) + CalcKin.Kfmy(1)) / 100, "###,##0.00")
        WeisfAll.Text = Format(CalcKin.KeisfAll / 100, "###,##0.00")
        Weee.Text = Format(CalcKin.Keee / 100, "###,##0.00")
        Wmee.Text = Format(CalcKin.Kmee(0) / 100, "###,##0.00")
        Wplhr.Text = Format(CalcKin.Splhr / 100, "###,##0.00")
        ' After a search, Wkath is reset to the Splhr actually reached.
        Wkath.Text = Format(CalcKin.Splhr / 100, "###,##0.00")
        ' The cost adds Sapod, the KergodAx amounts of rows 0–7 only, KergodXart and KergodOga.
        Wkostos.Text = Format((CalcKin.Sapod + CalcKin.KergodAx(0, 0) + CalcKin.KergodAx(1, 0) + CalcKin.KergodAx(2, 0) + CalcKin.KergodAx(3, 0) + CalcKin.KergodAx(4, 0) + CalcKin.KergodAx(5, 0) + CalcKin.KergodAx(6, 0) + CalcKin.KergodAx(7, 0) + CalcKin.KergodXart + CalcKin.KergodOga) / 100, "###,##0.00")
    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Dispose()
    End Sub
End Class
