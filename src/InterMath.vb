' Drives an embedded browser through a remote e-services site to fill in a new-hire form for one
' employee, using data read from the local database. Load reads one joined row for the company and
' employee held in Gcode(11), then SendData opens the site. From there WebBr_DocumentComplete
' reacts to each finished page: it logs in once, moves on to the form page, and fills that page
' over several page loads tracked by FrstTm. Tmr_Tick then fills the remaining lists. Pop-up
' windows and PDF links go to a second browser stacked under the first, and Zord with FixOrder
' chooses which browser is shown and whether printing is allowed.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Drawing.Printing
Imports MSHTML
Imports SHDocVw

Public Class InterMath
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' The single joined row for the employee, opened in Load and read by column position for the
	''' whole life of the form; its RecordCount decides whether the form stays open.
	''' </summary>
	Dim Rslt As New ADODB.Recordset
	''' <summary>
	''' Reused by stages 4 to 6 of the form filling for three lookup tables; each stage opens it and
	''' closes it again before the next stage reopens it.
	''' </summary>
	Dim Erslt As New ADODB.Recordset
	''' <summary>
	''' The session segment cut from the login page address and later used to build the form page
	''' address; empty until the login step runs.
	''' </summary>
	Dim UniqeCon As String
	''' <summary>
	''' Set just before the logout click in FormClosing; any later close request then returns at
	''' once instead of logging out and disposing again.
	''' </summary>
	Dim DispOk As Boolean
	''' <summary>
	''' 0 shows browser 0 and allows printing, 1 shows browser 1 with printing off; FixOrder applies
	''' it.
	''' </summary>
	Dim Zord As Byte
	''' <summary>
	''' Stage counter for the form page: 0 and 1 set the first fields, 2 the bulk, 3 to 6 the area
	''' lists; at 7 further loads of the form page are left alone.
	''' </summary>
	Dim FrstTm As Byte
	''' <summary>
	''' Counts the automated steps before the form page: it becomes 1 once the login is submitted
	''' and 2 once the form page is requested, so each step happens at most once per form.
	''' </summary>
	Dim YekaCod As Byte
	''' <summary>
	''' Index 0 is WebBr0 and index 1 is WebBr1, both set in Load; the handlers reach the browsers
	''' through this array.
	''' </summary>
	Dim WebBr() As AxSHDocVw.AxWebBrowser
	
	''' <summary>
	''' Logs out of the site when browser 0 is on a page other than one of the two login address
	''' forms, waits through Delay, then drops the recordsets and disposes the form.
	''' </summary>
	Private Sub InterMath_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim Celem As HTMLAnchorElement
		Dim Cx As HTMLDocument
		
		' Clicking logout can complete the plain login page, whose DocumentComplete calls Close
		' again; the flag set below makes that nested call, and any later one, return here.
		If DispOk Then Exit Sub
		' RecordCount is nonzero only when Load found the employee, which is also the only case in
		' which SendData was called and the site was opened.
		If Rslt.RecordCount Then
			' The address carries a session segment between a fixed prefix and suffix, so the
			' login page is recognised by its first 29 and last 13 or 27 characters rather than by
			' exact match; on either login form there is no session to end, so the empty branch
			' skips the logout.
			If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") _
				Or (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
			Else
				DispOk = True
				Cx = WebBr(0).Document
				' If the document or the logout element is missing, nothing is clicked and the
				' form still closes.
				If Not Cx Is Nothing Then Celem = Cx.getElementById("ctl00_ctl00_ContentHolder_Logout")
				If Not Celem Is Nothing Then Celem.click()
				' Delay gives the logout click time to be sent before the form and its browsers
				' are disposed.
				Delay(3)
			End If
		End If
		' ADO raises an error when Close is called on a recordset that is not open, hence the
		' state check.
		If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
		
		Rslt = Nothing
		Erslt = Nothing
		Me.Dispose()
	End Sub
	
	''' <summary>
	''' Runs each time the form gets focus; with no employee row the form closes itself, which is
	''' how the error path in Load ends.
	''' </summary>
	Private Sub InterMath_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Rslt.RecordCount <= 0 Then Exodos()
	End Sub
	
	''' <summary>
	''' Close is posted with BeginInvoke so it runs after the current event or key handler has
	''' returned, not inside it.
	''' </summary>
	Private Sub Exodos()
		Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
	End Sub
	
	''' <summary>
	''' Escape closes the form even while a browser control has focus; returning True marks the key
	''' as handled.
	''' </summary>
	Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
		If keyData = Windows.Forms.Keys.Escape Then
			ProcessCmdKey = True
			Exodos()
		End If
	End Function
	
	''' <summary>
	''' Brings browser 0 back to the front and re-enables printing.
	''' </summary>
	Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
		Zord = 0
		FixOrder()
	End Sub
	
	''' <summary>
	''' Shows browser 1, where pop-ups and PDFs open; printing is turned off while it is in front.
	''' </summary>
	Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
		Zord = 1
		FixOrder()
	End Sub
	
	''' <summary>
	''' Prints only browser 0's page and shows the print dialog; with browser 1 in front the button
	''' is disabled, and the Zord check stops the print as well.
	''' </summary>
	Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
		
		If Zord = 0 Then
			WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
			WebBr(0).ExecWB(OLECMDID.OLECMDID_PRINT, OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
		End If
	End Sub
	
	''' <summary>
	''' Handles Escape when the key reaches the form's KeyDown; Handled stops it from being
	''' processed further.
	''' </summary>
	Private Sub InterMath_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				Me.Close()
		End Select
	End Sub
	
	''' <summary>
	''' Resets the step counters, sizes the window relative to Main, and opens the employee row; it
	''' then either starts the site visit or reports error 99, after which Activated closes the
	''' form.
	''' </summary>
	Private Sub InterMath_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		FrstTm = 0
		YekaCod = 0
		DispOk = False
		' Two slots, 0 and 1, one for each browser.
		ReDim WebBr(1)
		
		WebBr(0) = WebBr0
		WebBr(1) = WebBr1
		
		' The window takes four fifths of Main's size, and its height also gains the button row
		' plus 40 twips; a Main 1000 pixels wide gives a form 800 pixels wide. The position is
		' fixed at 350 twips from the left and 150 twips from the top.
		Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
		Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(350)
		
		UniqeCon = ""
		' Zord starts at 0 so that browser 0 is on top before the first page loads.
		Zord = 0
		FixOrder()
		
		' Columns after ErgRest.* are read by offset from the end: Count-1 is CikaPass, Count-2
		' CikaCode, and so on back to Count-51 for Ocode. Adding, removing or reordering any
		' column in this list shifts every Count-N index below. Low indexes such as 2, 3, 11 or 23
		' to 27 are ErgRest columns by position, so they move if ErgRest's layout changes.
		' Gcode(11) holds the company code in characters 1-10 and the employee code in 11-20.
		' A static, read-only cursor gives a RecordCount that the rest of the form
		' relies on.
		Rslt.Open("Select ErgRest.*,Orario.Ocode,Orario.OdialOres,Company.Lmemo,Ergaz.E45,Ergaz.EcalcType,Ergaz.Eorism," & "(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Apox," & "Ergaz.EamoibTekm,Ergaz.Efull,Ergaz.Eplhres,Ergaz.Phmeres,Ergaz.Eweek,Ergaz.EypalOrom,Ergaz.EaaAlod,Ergaz.EdtAlod," & "Company.Lepon,Company.Lodos,Company.Lafm,Company.Yafm,(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Pros," & "Orario.Odial,Orario.Oores," & "Ergaz.EkadEid,Ergaz.EkladProyp,Ergaz.EgenProyp,Ergaz.Ethl1,Ergaz.Etk,Ergaz.Eodos,Ergaz.Earithm,Ergaz.EaaAnhl,Ergaz.Eamk,Ergaz.EariMhtr,Ergaz.Etekna,Ergaz.Eoikokat,Ergaz.Eepon,Ergaz.Eonoma+Ergaz.Eonoma1,Ergaz.EeponPat,Ergaz.EonomPat,Ergaz.EeponMht,Ergaz.EonomMht,Ergaz.EtoposGen,Ergaz.EhmgenDt,Ergaz.Egenos,Ergaz.Etaft,Ergaz.Eafm," & "Ypo.Ypar,Ypo.YkadEfor,Company.CkadEfor,Company.CergOrg,Company.CikaCode,Company.CikaPass" & " " & "From (((ErgRest Inner Join Ergaz On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) Inner Join Company On ErgRest.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode) Inner Join Orario On Ergaz.Eorario=Orario.Ocode Where ErgRest.Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And ErgRest.Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		' Without a row there is nothing to fill, so ErrMess reports it and the Activated handler
		' closes the form.
		If Rslt.RecordCount > 0 Then
			SendData()
		Else
			ErrMess(99,"","",0)
		End If
	End Sub
	
	''' <summary>
	''' Both browsers get the same rectangle, the client area minus the button strip, so only the
	''' z-order set by FixOrder decides which one is seen. At 15 twips per pixel, a 600-pixel client
	''' area and 25-pixel buttons give browsers about 572 pixels high and button tops at about 574.
	''' Resizing is skipped while minimized because the client height would then be zero.
	''' </summary>
	Private Sub InterMath_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		
		WebBr0.Top = 0
		WebBr0.Left = 0
		WebBr0.Width = Me.ClientRectangle.Width
		WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
		WebBr1.Top = 0
		WebBr1.Left = 0
		WebBr1.Width = Me.ClientRectangle.Width
		WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
		PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
		PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
		NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
		
	End Sub
	
	''' <summary>
	''' Fills the last list fields of the form page. It is started from DocumentComplete at stage 3
	''' or stage 6 with a 5000 ms interval, and it turns itself off first so it runs once per start.
	''' Resume Next means a missing element or a bad value skips only that statement, and the rest
	''' still runs.
	''' </summary>
	Private Sub Tmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tmr.Tick
        On Error GoTo L0
        Dim X As HTMLDocument
        Tmr.Enabled = False

        ' Field 27 holds a number stored as text. 999 is sent as a fixed value, and any other
        ' number is offset by 132, so 5 becomes 137. After a Delay, the list's onmouseover handler
        ' is called directly.
        If Trim(Rslt.Fields.Item(27).Value) <> "" Then
            X = WebBr(0).Document
            If Val(Rslt.Fields.Item(27).Value) <> 999 Then
                X.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_NationalitiesSelection_ParameterHidden").item(0).value = Val(Rslt.Fields.Item(27).Value) + 132
            Else
                X.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_NationalitiesSelection_ParameterHidden").item(0).value = 328
            End If
            Delay(3)
            X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$NationalitiesSelection$ParameterList").item(0).onmouseover()
            System.Windows.Forms.Application.DoEvents()
        End If

        ' The first character of field 2 is a one-character code: its character code minus one
        ' picks the identity list entry, and 0 leaves the list alone. A character with code 4
        ' gives 3, which selects index 9. Results above 12 match no case and only fire onchange.
        If Asc(Mid(Rslt.Fields.Item(2).Value, 1, 1)) - 1 <> 0 Then

            X = WebBr(0).Document
            ' Focus and a Delay come before the selection. Afterwards onchange is fired by hand,
            ' because setting selectedIndex from script raises no change event.
            X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).focus()
            Delay(3)

            Select Case Asc(Mid(Rslt.Fields.Item(2).Value, 1, 1)) - 1
                Case 1
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 2
                Case 2
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 6
                Case 3
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 9
                Case 4
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 11
                Case 5
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 12
                Case 6
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 3
                Case 7
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 7
                Case 8
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 8
                Case 9
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 10
                Case 10
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 1
                Case 11
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 4
                Case 12
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 5
            End Select
            X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).fireevent("onchange")
            System.Windows.Forms.Application.DoEvents()
        End If

        ' The third character of field 2 uses the same code-minus-one rule for the residence
        ' permit list, with 18 mapped results; a character with code 2 gives 1, which selects
        ' index 15.
        If Asc(Mid(Rslt.Fields.Item(2).Value, 3, 1)) - 1 <> 0 Then
            X = WebBr(0).Document
            X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).focus()
            Delay(3)

            Select Case Asc(Mid(Rslt.Fields.Item(2).Value, 3, 1)) - 1
                Case 1
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 15
                Case 2
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 18
                Case 3
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 2
                Case 4
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 19
                Case 5
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 1
                Case 6
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 3
                Case 7
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 9
                Case 8
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 10
                Case 9
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 14
                Case 10
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 4
                Case 11
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 5
                Case 12
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 6
                Case 13
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 7
                Case 14
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 8
                Case 15
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 11
                Case 16
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 12
                Case 17
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 16
                Case 18
                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 17
            End Select
            X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResidencePermitSelection$ParameterList").item(0).fireevent("onchange")
            System.Windows.Forms.Application.DoEvents()
        End If

        ' The seventh character of field 2 is a plain digit used directly as the list index, so
        ' "3" selects index 3; "0" or a non-digit leaves the list unchanged.
        If Val(Mid(Rslt.Fields.Item(2).Value, 7, 1)) <> 0 Then
            X = WebBr(0).Document
            X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$InsuranceAgencySelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields.Item(2).Value, 7, 1))
            X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$InsuranceAgencySelection$ParameterList").item(0).fireevent("onchange")
            System.Windows.Forms.Application.DoEvents()
        End If

        ' Count-33 is Company.Yafm in the query's column list; when it is present, it is typed
        ' into the check box and the check button is clicked.
        If Trim(Rslt.Fields.Item(Rslt.Fields.Count - 33).Value) <> "" Then
            X = WebBr(0).Document
            X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$CheckAfmProswpoyEdit").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 33).Value)
            X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$CheckAfmProswpoyEdit").item(0).focus()
            X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$CheckAfmProswpoyButton").item(0).click()
            System.Windows.Forms.Application.DoEvents()
        End If

        On Error GoTo 0
        Exit Sub

L0:
        Resume Next
    End Sub

	
	''' <summary>
	''' Starts the visit; every later step comes from DocumentComplete on the pages that follow.
	''' Silent mode keeps the control's script error dialogs from appearing. If either call fails,
	''' the message is shown and the form closes.
	''' </summary>
	Private Sub SendData()
        On Error GoTo L0
		WebBr(0).Navigate("https://eservices.yeka.gr")
		WebBr(0).Silent = True
        GoTo L1
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
L1:
        On Error GoTo 0
	End Sub
	
	''' <summary>
	''' The two browsers overlap exactly (see Resize), so bringing one to the front hides the other.
	''' A Zord other than 0 or 1 changes nothing.
	''' </summary>
	Private Sub FixOrder()
		
		Select Case Zord
			Case 0
				WebBr(0).BringToFront()
				WebBr(1).SendToBack()
				PrtBut.Enabled = True
			Case 1
				WebBr(0).SendToBack()
				WebBr(1).BringToFront()
				PrtBut.Enabled = False
				
		End Select
	End Sub
	
	''' <summary>
	''' Runs the whole visit as a state machine. Each completed page re-checks browser 0's address.
	''' The login page with a return address gets the credentials and is submitted once. The home
	''' page leads once to the form page. The form page is filled one stage at a time across
	''' successive completions while FrstTm is below 7. A completed plain login page closes the
	''' form. Errors resume at the next statement.
	''' </summary>
	Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete
		Dim URL As String
		Dim sum As Integer
		Dim Hours As Byte
		Dim Ilo As Single
		Dim Rslt1 As ADODB.Recordset
		Dim X As HTMLDocument
		Dim Celem As HTMLInputElement
		
		URL = CStr(eventArgs.URL)
		
		' A fresh recordset on every call; it is opened only in stage 2.
		Rslt1 = New ADODB.Recordset
		' Frames loaded as javascript:false raise their own completion event and are ignored.
		If URL = "javascript:false" Then
			Exit Sub
		End If
		On Error GoTo L0
		' Completion of the PDF print page is ignored; BeforeNavigate2 has already brought browser
		' 1 forward for it.
		If InStr(1, URL, "NoviciatesViewPrintPDF") Then
			Exit Sub
		End If
		
		' The checks below read browser 0's address, whichever browser or frame raised the event,
		' so a completion in browser 1 can also drive these steps.
		If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
			' YekaCod 1 means the login was already submitted; seeing the login page again stops
			' here rather than resubmitting the same credentials in a loop.
			If YekaCod = 1 Then Exit Sub
			YekaCod = YekaCod + 1
			' The session segment is the 24 characters after the 29-character prefix, the part
			' inside the parentheses; the form page address is later rebuilt from it.
			UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
			X = WebBr(0).Document
			X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 2).Value)
			X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 1).Value)
			' Count-49 is Company.Lmemo; a 1 in its second character ticks the branch box before
			' the login button is clicked.
			If Val(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 49).Value, 2, 1)) = 1 Then
				Celem = X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
				Celem.click()
			End If
			Celem = X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
			Celem.click()
		End If
		
		' Reaching the home page after login leads once to the form page under the same session
		' segment.
		If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx") Then
			If YekaCod = 2 Then Exit Sub
			YekaCod = YekaCod + 1
			WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/VO/Noviciates.aspx")
		End If
		
		' From stage 7 on, further loads of the form page are left untouched here.
		If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 21) = "))/VO/Noviciates.aspx") And FrstTm < 7 Then
			Select Case FrstTm
				' Stages 0 and 1 each run on their own completion of the form page, so stage 1
				' runs only if the page completes again after stage 0. Stage 1 repeats the same
				' two fields and also sets the branch list from Count-6, Ypo.Ypar. Count-7 is
				' Ergaz.Eafm, cut to 9 characters.
				Case 0, 1
					X = WebBr(0).Document
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$SKYpobolesList").item(0).value = 27
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$AfmErgazom").item(0).value = Trim(VB.Left(Rslt.Fields.Item(Rslt.Fields.Count - 7).Value, 9))
					
					If FrstTm = 1 Then
						X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$PararthmaSelection$PararthmaListEdit").item(0).value = Val(Trim(Rslt.Fields.Item(Rslt.Fields.Count - 6).Value))
					End If
					
					FrstTm = FrstTm + 1
					
				' Stage 2 fills most fields in one pass. Each value is followed by focus and
				' DoEvents, so the page's scripts for that field get messages processed before the
				' next field is set.
				Case 2
					X = WebBr(0).Document
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TaytotitaSelection$ParameterList").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$InsuranceAgencySelection$ParameterList").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					
					' Count-45 is the Apox subquery, stored as YYYYMMDD and written as DD/MM/YYYY.
					If Rslt.Fields.Item(Rslt.Fields.Count - 45).Value <> "" Then
						X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_ProslipsiOrismenouEwsEdit").item(0).value = Mid(Rslt.Fields.Item(Rslt.Fields.Count - 45).Value, 7, 2) & "/" & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 45).Value, 5, 2) & "/" & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 45).Value, 1, 4)
						X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_ProslipsiOrismenouEwsEdit").item(0).focus()
						System.Windows.Forms.Application.DoEvents()
					End If
					
					' Count-3 is Company.CergOrg.
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$OrganizationMerEdit").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 3).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$OrganizationMerEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					
					' Count-4, Company.CkadEfor, holds up to three 12-character blocks starting at
					' characters 1, 13 and 25. From each non-blank block, characters 1-2 and 4-5
					' are joined, so a block starting "ab.cd" gives "abcd".
					If Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 4).Value, 1, 12)) <> "" Then
						X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KOD1Selection$KodikosEdit").item(0).value = Mid(Rslt.Fields.Item(Rslt.Fields.Count - 4).Value, 1, 2) & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 4).Value, 4, 2)
						X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KOD1Selection$KodikosEdit").item(0).focus()
						System.Windows.Forms.Application.DoEvents()
					End If
					
					If Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 4).Value, 13, 12)) <> "" Then
						X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KOD2Selection$KodikosEdit").item(0).value = Mid(Rslt.Fields.Item(Rslt.Fields.Count - 4).Value, 13, 2) & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 4).Value, 16, 2)
						X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KOD2Selection$KodikosEdit").item(0).focus()
						System.Windows.Forms.Application.DoEvents()
					End If
					
					If Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 4).Value, 25, 12)) <> "" Then
						X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KOD3Selection$KodikosEdit").item(0).value = Mid(Rslt.Fields.Item(Rslt.Fields.Count - 4).Value, 25, 2) & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 4).Value, 28, 2)
						X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KOD3Selection$KodikosEdit").item(0).focus()
						System.Windows.Forms.Application.DoEvents()
					End If
					
					' Count-5 is Ypo.YkadEfor; when it is blank, the first block of CkadEfor is
					' used instead.
					If Trim(Rslt.Fields.Item(Rslt.Fields.Count - 5).Value) <> "" Then
						X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$StakodIdMpaSelection$KodikosEdit").item(0).value = Mid(Rslt.Fields.Item(Rslt.Fields.Count - 5).Value, 1, 2) & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 5).Value, 4, 2)
						X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
						System.Windows.Forms.Application.DoEvents()
					Else
						If Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 4).Value, 1, 12)) <> "" Then
							X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$StakodIdMpaSelection$KodikosEdit").item(0).value = Mid(Rslt.Fields.Item(Rslt.Fields.Count - 4).Value, 1, 2) & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 4).Value, 4, 2)
							X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
							System.Windows.Forms.Application.DoEvents()
						End If
					End If
					
					' FindWebFld is handed the browser and the whole recordset rather than a
					' value. The following boxes read Count-16 to Count-11, which are
					' Eonoma+Eonoma1, EeponPat, EonomPat, EeponMht, EonomMht and EtoposGen in that
					' order.
					FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$EponimoBox", 17)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$OnomaBox").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 16).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$OnomaBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$EponimoPateraBox").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 15).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$EponimoPateraBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$OnomaPateraBox").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 14).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$OnomaPateraBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$EponimoMiterasBox").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 13).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$EponimoMiterasBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$OnomaMiterasBox").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 12).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$OnomaMiterasBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$BirthCityBox").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 11).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$BirthCityBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					' Count-10 is Ergaz.EhmgenDt, stored as DDMMYYYY and split into DD/MM/YYYY,
					' unlike Apox and Pros, which are YYYYMMDD.
					If Trim(Rslt.Fields.Item(Rslt.Fields.Count - 10).Value) <> "" Then
						X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_DateBirthEdit").item(0).value = Mid(Rslt.Fields.Item(Rslt.Fields.Count - 10).Value, 1, 2) & "/" & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 10).Value, 3, 2) & "/" & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 10).Value, 5, 4)
						X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_DateBirthEdit").item(0).focus()
						System.Windows.Forms.Application.DoEvents()
					End If
					' Count-9 is Ergaz.Egenos: 0 gives Male and any other value gives Female.
					' Count-8 below is Ergaz.Etaft.
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$SexList").item(0).value = IIf(Rslt.Fields.Item(Rslt.Fields.Count - 9).Value = 0, "Male", "Female")
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$SexList").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ArTaytotitasBox").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 8).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ArTaytotitasBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					' Fields 3, 4 and 5, and later 11, 12 and 13, are ErgRest columns by position;
					' 4 and 5 are DDMMYYYY dates.
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$EkdousaBox").item(0).value = Trim(Rslt.Fields.Item(3).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$EkdousaBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					If Trim(Rslt.Fields.Item(4).Value) <> "" Then
						X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_DateEkdosisEdit").item(0).value = Mid(Rslt.Fields.Item(4).Value, 1, 2) & "/" & Mid(Rslt.Fields.Item(4).Value, 3, 2) & "/" & Mid(Rslt.Fields.Item(4).Value, 5, 4)
						X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_DateEkdosisEdit").item(0).focus()
						System.Windows.Forms.Application.DoEvents()
					End If
					If Trim(Rslt.Fields.Item(5).Value) <> "" Then
						X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_DateEkdosisLixiEdit").item(0).value = Mid(Rslt.Fields.Item(5).Value, 1, 2) & "/" & Mid(Rslt.Fields.Item(5).Value, 3, 2) & "/" & Mid(Rslt.Fields.Item(5).Value, 5, 4)
						X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_DateEkdosisLixiEdit").item(0).focus()
						System.Windows.Forms.Application.DoEvents()
					End If
					' A 1 in the second character of field 2 sets the permit list to True;
					' anything else, including blank, gives False. Count-38 and Count-37 are
					' EaaAlod and EdtAlod, the latter a DDMMYYYY date.
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResPermitList").item(0).value = IIf(Val(Mid(Rslt.Fields.Item(2).Value, 2, 1)) = 1, "True", "False")
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResPermitList").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResPermitArBox").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 38).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ResPermitArBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					If Trim(Rslt.Fields.Item(Rslt.Fields.Count - 37).Value) <> "" Then
						X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_ResPermitLixiEdit").item(0).value = Mid(Rslt.Fields.Item(Rslt.Fields.Count - 37).Value, 1, 2) & "/" & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 37).Value, 3, 2) & "/" & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 37).Value, 5, 4)
						X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_ResPermitLixiEdit").item(0).focus()
						System.Windows.Forms.Application.DoEvents()
					End If
					' Count-18 is Ergaz.Eoikokat; values outside 0 to 3 leave the list as the page
					' set it.
					Select Case Rslt.Fields.Item(Rslt.Fields.Count - 18).Value
						Case 0
							X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$MaritalStatusList").item(0).value = "Married"
						Case 1
							X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$MaritalStatusList").item(0).value = "NotMarried"
						Case 2
							X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$MaritalStatusList").item(0).value = "Divorced"
						Case 3
							X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$MaritalStatusList").item(0).value = "Widower"
					End Select
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$MaritalStatusList").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					' Count-19 is Ergaz.Etekna, and Count-20 is EariMhtr, cut to 10 characters.
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ArTeknonEdit1").item(0).value = Rslt.Fields.Item(Rslt.Fields.Count - 19).Value
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ArTeknonEdit1").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$AmIkaEdit").item(0).value = Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 20).Value, 1, 10))
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$AmIkaEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$AmkaEdit", 21)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$CodeAnergiasEdit").item(0).value = Trim(Rslt.Fields.Item(11).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$CodeAnergiasEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					' Count-22 is EaaAnhl. The address joins Count-24, Eodos, and Count-23,
					' Earithm, with a space. Count-25 is Etk and Count-26 is Ethl1.
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ArVivliouAnilikouEdit").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 22).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$ArVivliouAnilikouEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$DieythinsiBox").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 24).Value) & " " & Trim(Rslt.Fields.Item(Rslt.Fields.Count - 23).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$DieythinsiBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TKBox").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 25).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TKBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TilBox").item(0).value = Trim(Rslt.Fields.Item(Rslt.Fields.Count - 26).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$TilBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$FaxBox").item(0).value = Trim(Rslt.Fields.Item(12).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$FaxBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$EmailBox").item(0).value = Trim(Rslt.Fields.Item(13).Value)
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$EmailBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					' Count-32 is the Pros subquery, stored as YYYYMMDD and written as DD/MM/YYYY.
					If Trim(Rslt.Fields.Item(Rslt.Fields.Count - 32).Value) <> "" Then
						X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_ProslipsiDateProslipsisEdit").item(0).value = Mid(Rslt.Fields.Item(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 32).Value, 1, 4)
						X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_ProslipsiDateProslipsisEdit").item(0).focus()
						System.Windows.Forms.Application.DoEvents()
					End If
					Dim Mes As String
					Dim i As Byte
					' Count-30, Orario.Oores, is read as 10-character day slots, Monday first: one
					' set at 1, 11 … 61 and a second set at 71 … 131. Each slot is a 5-character
					' start followed by a 5-character end. The hire day's start comes from the
					' first set, else from the second; a Wednesday gives Weekday 3, so characters
					' 21-25, then 91-95. CDate parses DD/MM/YYYY in the current culture's order.
					' If Pros is blank, CDate fails and Mes stays empty.
					Mes = Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 30).Value, (Weekday(CDate(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 32).Value, 1, 4)), FirstDayOfWeek.Monday) - 1) * 10 + 1, 5))
					If Mes = "" Then
						Mes = Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 30).Value, (Weekday(CDate(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 32).Value, 1, 4)), FirstDayOfWeek.Monday) - 1) * 10 + 71, 5))
					End If
					If Mes <> "" Then
						X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_ProslipsiDateTimeProslipsisEdit").item(0).focus()
						X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_ProslipsiDateTimeProslipsisEdit").item(0).value = Mes
						System.Windows.Forms.Application.DoEvents()
					End If
					
					Mes = ""
					' The schedule text lists every day slot with anything in either set. Each
					' entry is the day label, then "start-end " for each non-blank half, with the
					' dash added only when a start exists. Slot 0 holding "08:00" and "16:00"
					' gives "ΔΕ 08:00-16:00 ".
					For i = 0 To 6
						If Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 30).Value, i * 10 + 1, 10) & Mid(Rslt.Fields.Item(Rslt.Fields.Count - 30).Value, i * 10 + 71, 10)) <> "" Then
							Select Case i
								Case 0
									Mes = Mes & "ΔΕ "
								Case 1
									Mes = Mes & "ΤΡ "
								Case 2
									Mes = Mes & "ΤΕ "
								Case 3
									Mes = Mes & "ΠΕ "
								Case 4
									Mes = Mes & "ΠΑ "
								Case 5
									Mes = Mes & "ΣΑ "
								Case 6
									Mes = Mes & "ΚΥ "
							End Select
							If Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 30).Value, i * 10 + 1, 10)) <> "" Then
								Mes = Mes & Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 30).Value, i * 10 + 1, 5)) & IIf(Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 30).Value, i * 10 + 1, 5)) <> "", "-", "")
								Mes = Mes & Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 30).Value, i * 10 + 6, 5)) & " "
							End If
							If Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 30).Value, i * 10 + 71, 10)) <> "" Then
								Mes = Mes & Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 30).Value, i * 10 + 71, 5)) & IIf(Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 30).Value, i * 10 + 71, 5)) <> "", "-", "")
								Mes = Mes & Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 30).Value, i * 10 + 76, 5)) & " "
							End If
						End If
					Next 
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$OrarioBox").item(0).value = Mes
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$OrarioBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					
					' CntDH receives the Ocode column (Count-51) and Ergaz.E45 (Count-48) and
					' fills Hours and Ilo by reference. Ilo is shown with one decimal: it is
					' scaled by 10, rounded through RoundNum and divided back, so 40 shows as
					' "40.0".
					CntDH(Rslt.Fields.Item(Rslt.Fields.Count - 51).Value, Hours, Ilo, CByte(Rslt.Fields.Item(Rslt.Fields.Count - 48).Value))
					X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_WeekHoursEdit").item(0).value = Format((RoundNum(Ilo * 10, 0) / 10), "#0.0")
					
					X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_WeekHoursEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					
					' Count-31, Orario.Odial, is used as given when not blank. Otherwise the text
					' is built from OdialOres (Count-50) in the same slot format, first set only.
					' An empty result is sent as "-".
					If Trim(Rslt.Fields.Item(Rslt.Fields.Count - 31).Value) <> "" Then
						Mes = Rslt.Fields.Item(Rslt.Fields.Count - 31).Value
					Else
						Mes = ""
						For i = 0 To 6
							If Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 50).Value, i * 10 + 1, 10)) <> "" Then
								Select Case i
									Case 0
										Mes = Mes & "ΔΕ "
									Case 1
										Mes = Mes & "ΤΡ "
									Case 2
										Mes = Mes & "ΤΕ "
									Case 3
										Mes = Mes & "ΠΕ "
									Case 4
										Mes = Mes & "ΠΑ "
									Case 5
										Mes = Mes & "ΣΑ "
									Case 6
										Mes = Mes & "ΚΥ "
								End Select
								Mes = Mes & Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 50).Value, i * 10 + 1, 5)) & IIf(Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 50).Value, i * 10 + 1, 5)) <> "", "-", "")
								Mes = Mes & Trim(Mid(Rslt.Fields.Item(Rslt.Fields.Count - 50).Value, i * 10 + 6, 5)) & " "
							End If
						Next 
					End If
					If Mes = "" Then Mes = "-"
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$OrarioDialeimaBox").item(0).value = Mes
					X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$OrarioDialeimaBox").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					
					' GetApodoxes adds into sum, which is kept in hundredths; a sum of 123456
					' shows as 1,234.56 under a culture with comma grouping and a decimal point.
					' Rslt1 holds the employee's full Ergaz row and is closed right after use.
					sum = 0
					Rslt1.Open("Select * From Ergaz Where Ccode='" & Replace(Trim(Rslt.Fields.Item(0).Value), "'", "''") & "' And Ecode='" & Replace(Trim(Rslt.Fields.Item(1).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
					If Rslt.RecordCount > 0 Then
						GetApodoxes(Rslt1, Year(Sdate), 0, Month(Sdate), 0, Rslt1.Fields.Item(58).Value, "", "", 0, 0, 0, "", "", sum)
					End If
					Rslt1.Close()
					X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_ProslipsiApodoxesEdit").item(0).value = Format(sum / 100, "###,##0.00")
					X.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_NoviciatesControl_NoviciatesView_ProslipsiApodoxesEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
					' After stage 2, the next completion of the form page runs stage 3.
					FrstTm = 3
				' Stages 3 to 6 fill the four-level area selection, with fields 23 to 26 holding
				' the codes from top to bottom. Each level fires onchange and leaves the next
				' level to the next completion of the page.
				Case 3
					If Trim(Rslt.Fields.Item(23).Value) <> "" Then
						X = WebBr(0).Document
                        X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).value = Val(Rslt.Fields.Item(23).Value)
						X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).focus()
						X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).fireevent("onchange")
					Else
						Tmr.Enabled = True
						Tmr.Interval = 5000
					End If
					FrstTm = 4
					System.Windows.Forms.Application.DoEvents()
				Case 4
					' The value written is the 1-based position of the matching row in KalPerEnot
					' ordered by KalSynd, then KalCode, so the site's option values must follow
					' that same order. A match on the third row writes 3. With no match, the loop
					' runs to EOF and the list is not set.
					If Trim(Rslt.Fields.Item(23).Value) <> "" And Trim(Rslt.Fields.Item(24).Value) <> "" Then
						Erslt.Open("Select KalCode,KalSynd From KalPerEnot Order By KalSynd,KalCode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
						If Erslt.RecordCount Then
							Erslt.MoveFirst()
							sum = 0
							Do 
								sum = sum + 1
								If Trim(Erslt.Fields.Item(0).Value) = Trim(Rslt.Fields.Item(24).Value) And Trim(Erslt.Fields.Item(1).Value) = Trim(Rslt.Fields.Item(23).Value) Then
									X = WebBr(0).Document
                                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).value = sum
									X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).focus()
									X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).fireevent("onchange")
									Exit Do 
								End If
								Erslt.MoveNext()
							Loop Until Erslt.EOF
						End If
						Erslt.Close()
					End If
					FrstTm = 5
					System.Windows.Forms.Application.DoEvents()
				Case 5
					' Same position rule over KalDimos, matching field 25 within the parent code
					' in field 24.
					If Trim(Rslt.Fields.Item(24).Value) <> "" And Trim(Rslt.Fields.Item(25).Value) <> "" Then
						Erslt.Open("Select DimCode,DimSynd From KalDimos Order By DimSynd,DimCode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
						If Erslt.RecordCount Then
							Erslt.MoveFirst()
							sum = 0
							Do 
								sum = sum + 1
								If Trim(Erslt.Fields.Item(0).Value) = Trim(Rslt.Fields.Item(25).Value) And Trim(Erslt.Fields.Item(1).Value) = Trim(Rslt.Fields.Item(24).Value) Then
									X = WebBr(0).Document
                                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).value = sum
									X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).focus()
									X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).fireevent("onchange")
									Exit Do 
								End If
								Erslt.MoveNext()
							Loop Until Erslt.EOF
						End If
						Erslt.Close()
					End If
					FrstTm = 6
					System.Windows.Forms.Application.DoEvents()
				Case 6
					' Same position rule over KalKoin, matching field 26 within field 25; this
					' last level is not followed by onchange.
					If Trim(Rslt.Fields.Item(25).Value) <> "" And Trim(Rslt.Fields.Item(26).Value) <> "" Then
						Erslt.Open("Select KoinCode,KoinSynd From KalKoin Order By KoinSynd,KoinCode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
						If Erslt.RecordCount Then
							Erslt.MoveFirst()
							sum = 0
							Do 
								sum = sum + 1
								If Trim(Erslt.Fields.Item(0).Value) = Trim(Rslt.Fields.Item(26).Value) And Trim(Erslt.Fields.Item(1).Value) = Trim(Rslt.Fields.Item(25).Value) Then
									X = WebBr(0).Document
                                    X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KallikratisSelectionApografikoErgodotiKallikratisId$KoinothtaList").item(0).value = sum
									X.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$NoviciatesControl$NoviciatesView$KallikratisSelectionApografikoErgodotiKallikratisId$KoinothtaList").item(0).focus()
									Exit Do 
								End If
								Erslt.MoveNext()
							Loop Until Erslt.EOF
						End If
						Erslt.Close()
					End If
					' Stage 7 ends the form page handling. The timer fills the remaining lists and
					' is started here only when a top-level area code exists, since stage 3
					' already started it otherwise.
					FrstTm = 7
					System.Windows.Forms.Application.DoEvents()
					If Trim(Rslt.Fields.Item(23).Value) <> "" Then
						Tmr.Enabled = True
						Tmr.Interval = 5000
					End If
			End Select
		End If
		
		' Uses the event's own address rather than browser 0's. Completing the plain login page
		' closes the form; the login page with a return address is handled above instead.
		If (VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(URL, 13) = "))/login.aspx") Then
			Me.Close()
		End If
		GoTo L1
		
L0: 
		Resume Next
L1:
		On Error GoTo 0
	End Sub
	
	''' <summary>
	''' Any address containing PrintPDF or pdf brings browser 1 to the front before it loads, so a
	''' document opened in the pop-up is visible; Zord 1 also disables printing.
	''' </summary>
	Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr0.BeforeNavigate2, WebBr1.BeforeNavigate2
		Dim URL As String
		
		URL = CStr(eventArgs.URL)
		
		If InStr(1, URL, "PrintPDF") Or InStr(1, URL, "pdf") Then
			Zord = 1
			FixOrder()
		End If
		
	End Sub
	
    ''' <summary>
    ''' Only browser 0's pop-ups are caught. Browser 1 is blanked, given time through Delay, and
    ''' handed back as the new window, so the pop-up opens inside this form. Errors skip to the next
    ''' statement.
    ''' </summary>
    Private Sub Webbr_NewWindow2(ByVal ppdisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
        On Error GoTo L0
        WebBr(1).Navigate("about:blank")
        Delay(4)
        eventArgs.ppDisp = WebBr(1).Application
        On Error GoTo 0
        Exit Sub

L0:
        Resume Next
    End Sub

	''' <summary>
	''' When a page in either browser closes its window, browser 0 returns to the front and browser
	''' 1 is blanked for the next pop-up.
	''' </summary>
	Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing
		Zord = 0
		FixOrder()
		WebBr(1).Navigate("about:blank")
	End Sub
End Class
