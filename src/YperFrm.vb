' Shows one employee's overtime hour totals for a year, read from the Kins table and filtered by
' the company code, employee code, year and month held on KinDt. On load, the first eleven YperLbl
' labels get sums up to the chosen month and the next eleven get sums for the whole year. Escape
' or the exit button disposes the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class YperFrm
	Inherits System.Windows.Forms.Form
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Dispose()
	End Sub
	
	Private Sub YperFrm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Dispose()

        End If

    End Sub
	
	Private Sub YperFrm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim MRS As New ADODB.Recordset
		' Builds the period caption from the chosen month to December, e.g. month 3 and year 2022
		' give "3/2022   12/2022".
		Lbl(11).Text = New String(" ", 29) & KinDt.Kmonth.Text & "/" & KinDt.Ketos.Text & "   12/" & KinDt.Ketos.Text
		FixColors(Me)
		
		' And binds tighter than Or, so the relabel applies from 10/2021 onward, e.g. 9/2021 keeps
		' 1,80 and 1/2022 gets 2,20.
		If Val(KinDt.Ketos.Text) > 2021 Or Val(KinDt.Ketos.Text) = 2021 And Val(KinDt.Kmonth.Text) >= 10 Then
			Lbl(3).Text = "Υπερωρία 2,20"
		End If
		' Centres the form within the area given by MainClWid and MainClHei.
		Left = (MainClWid - Width) / 2
		Top = (MainClHei - Height) / 2
		' Kmonth<= limits this first column to the year up to the chosen month.
		MRS.Open("Select Sum(Khours01),Sum(Khours03),Sum(Khours04),Sum(Khours05),Sum(Khours06),Sum(Khours07),Sum(Khours08),Sum(Khours09),Sum(Khours10),Sum(Khours11),Sum(Khours12) From Kins" & " Where Ccode='" & Replace(KinDt.Ccode.Text, "'", "''") & "' And Ecode='" & Replace(KinDt.Ecode.Text, "'", "''") & "' And Ketos=" & Val(KinDt.Ketos.Text) & " And Kmonth<=" & Val(Trim(KinDt.Kmonth.Text)), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		Dim I As Short
		If MRS.RecordCount > 0 Then
			For I = 0 To 10
				YperLbl(I).Text = "0,00"
				' Stored hours are hundredths, so a sum of 350 becomes 3.50 before formatting, and
				' a NULL sum, from no matching rows, leaves 0,00.
				If Not IsDBNull(MRS.Fields(I).Value) Then YperLbl(I).Text = Format(MRS.Fields(I).Value / 100, "####0.00")
			Next I
		End If
		' The Recordset must be closed before it is reopened for the whole-year query.
		MRS.Close()
		MRS.Open("Select Sum(Khours01),Sum(Khours03),Sum(Khours04),Sum(Khours05),Sum(Khours06),Sum(Khours07),Sum(Khours08),Sum(Khours09),Sum(Khours10),Sum(Khours11),Sum(Khours12) From Kins" & " Where Ccode='" & Replace(KinDt.Ccode.Text, "'", "''") & "' And Ecode='" & Replace(KinDt.Ecode.Text, "'", "''") & "' And Ketos=" & Val(KinDt.Ketos.Text), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		If MRS.RecordCount > 0 Then
			For I = 11 To 21
				YperLbl(I).Text = "0,00"
				' Fields are offset by 11 so the whole-year column keeps the same row order as the
				' first.
				If Not IsDBNull(MRS.Fields(I - 11).Value) Then YperLbl(I).Text = Format(MRS.Fields(I - 11).Value / 100, "####0.00")
			Next I
		End If
		MRS.Close()
		MRS = Nothing
	End Sub
End Class
