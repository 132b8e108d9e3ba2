' Drives a form with two stacked web browsers that signs in to a remote e-services site, opens its
' support declaration page and enters one employee per database row. Load reads a company's
' employees into a read-only recordset and starts the first navigation. After that, the
' DocumentComplete handler works as a state machine: YekaCod tracks the login and landing pages,
' FrstTm tracks the steps on the support page, and SendOne picks the next row to type in. Zord and
' FixOrder choose which browser is in front. The first browser does the form work, and the second
' receives pop-up windows and PDF output. Closing the form clicks the page's logout link while
' still signed in, then closes the recordset.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Public Class IntAnastLeit
	
	Dim Erslt As New ADODB.Recordset
	Dim Dad As Integer
	Dim Lad(1) As Integer
	Dim AdApod(1) As Integer
	Dim EaApod(1) As Integer
	Dim Pros As String
	Dim Apox As String
	
	''' <summary>
	''' Rows from the query in Load. They are read by column index (0 to 11, in select-list order)
	''' in the DocumentComplete handler and SendOne, so reordering the select list changes what is
	''' typed into every web field.
	''' </summary>
	Dim Rslt As New ADODB.Recordset
	''' <summary>
	''' The 24 characters taken from the login address right after its 29-character prefix. They are
	''' reused to build the support page address.
	''' </summary>
	Dim UniqeCon As String
	''' <summary>
	''' Step counter for the support page. Values 0 and 1 set the two drop-downs, 2 only advances, 3
	''' fills the representative tab, 4 opens the add form, 5 enters the first row and 6 repeats
	''' once per row. Any other value does nothing.
	''' </summary>
	Dim FrstTm As Byte
	''' <summary>
	''' Which browser is in front: 0 for the first, 1 for the second. It is read by FixOrder and by
	''' the print button.
	''' </summary>
	Dim Zord As Byte
	''' <summary>
	''' Counts passes through the login page (up to 1) and the default page (up to 2), so each is
	''' acted on only once even if it loads again.
	''' </summary>
	Dim YekaCod As Byte
	''' <summary>
	''' One-based position of the current row. It is matched against the character at the same
	''' position in ScrStr to skip rows marked "1".
	''' </summary>
	Dim RowNo As Integer
	''' <summary>
	''' Set before clicking logout, so the later FormClosing run caused by the logout page returns
	''' at once instead of logging out again.
	''' </summary>
	Dim DispOk As Boolean
	''' <summary>
	''' Lets code address the two designer browsers by index. It is filled in Load before any
	''' navigation.
	''' </summary>
	Dim WebBr() As AxSHDocVw.AxWebBrowser
	
	
	Private Sub IntAnastLeit_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		
		' A form with no rows to send closes itself on activation. Activation follows Load, so the
		' empty case reported in Load ends here.
		If Rslt.RecordCount <= 0 Then
			Exodos()
		End If
		
	End Sub
	
    Private Sub IntAnastLeit_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim ap As String
        Dim aa As MSHTML.HTMLDocument
        Dim bb As MSHTML.HTMLAnchorElement

        ' Second pass after the logout, started from the DocumentComplete handler, stops here.
        If DispOk Then Exit Sub

        If Rslt.RecordCount <> 0 Then
            ' Either login-page address (with or without the return query) means the user is not
            ' signed in. The 13- and 27-character suffixes match those two endings exactly, and
            ' any other address is treated as signed in.
            If Not (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") And Not (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
                DispOk = True
                aa = WebBr(0).Document
                ' When Document is Nothing, bb stays Nothing and no click is made.
                If Not aa Is Nothing Then bb = aa.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If Not bb Is Nothing Then
                    bb.click()
                    Delay(3)
                End If
            End If
        End If

        ' The recordset is closed only if it is still open, before the base Dispose runs.
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing

        MyBase.Dispose()

    End Sub

	Private Sub Exodos()
		' BeginInvoke queues Close to run after the current handler returns, so the form is never
		' closed from inside Activated or key processing.
		Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
	End Sub
	
	Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
		
		If keyData = System.Windows.Forms.Keys.Escape Then
			' Returning True marks Escape as consumed, so it is not passed on to the focused
			' control.
			ProcessCmdKey = True
			
			Exodos()
		End If
		
	End Function
	
	Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
		
		' Shows the first browser and enables printing.
		Zord = 0
		
		FixOrder()
		
	End Sub
	
	Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
		
		' Shows the second browser, which holds pop-ups and PDF output, and disables printing.
		Zord = 1
		
		FixOrder()
		
	End Sub
	
	Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
		
		' Printing applies only to the first browser; FixOrder also disables the button whenever
		' the second browser is in front.
		If Zord = 0 Then
			With WebBr(0)
				.Document.Body.insertAdjacentHTML("BeforeEnd", "")
				.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, 1, 0, 0)
			End With
		End If
		
	End Sub
	
	Private Sub IntAnastLeit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Escape Then
			eventArgs.Handled = True
			
			Me.Close()
		End If
	End Sub
	
    Private Sub IntAnastLeit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=
        ' Main
        '-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=

        Dim MsgTxz(2) As String

        ' The login and page step counters start at zero and are advanced only by the
        ' DocumentComplete handler.
        FrstTm = 0
        YekaCod = 0
        DispOk = False

        ReDim WebBr(1)

        WebBr(0) = WebBr0
        WebBr(1) = WebBr1

        ' The form is four fifths of the Main form's size. The height adds the button row plus 40
        ' twips, matching the strip that Resize leaves under the browsers.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
        Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)

        ' Cleared so the token can only come from the login page address.
        UniqeCon = ""

        Zord = 0
        ' The first browser starts in front with printing enabled.
        FixOrder()

        ' Selects employees of the company code in AnastLeit.Ccode that have a non-blank EtamCod,
        ' EypalOrom up to 3, and at least one ErgDates row whose Dapol is blank or whose first six
        ' characters are not before Sdate formatted as yyyyMM. The two subqueries return Dapol and
        ' ApolTyp from the qualifying row with the largest Dpros, as index 10 and 11. Quotes in
        ' the company code are doubled so it stays one SQL literal. The static cursor gives a
        ' usable RecordCount.
        Rslt.Open("Select Eafm,Ypo.Ypar,Yafm,Eamk,Eepon,Eonoma,EhmGenDt,CikaCode,CikaPass,Lmemo, " & _
                   "(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode" & _
                   " And (Rtrim(Dapol)='' Or Left(Dapol,6)>='202003') Order By Dpros Desc) As Apol, " & _
                   "(Select Top 1 ApolTyp From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode" & _
                   " And (Rtrim(Dapol)='' Or Left(Dapol,6)>='202003') Order By Dpros Desc) As Typ" & _
                   " From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode)" & _
                   " Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo" & _
                   " Where Rtrim(EtamCod)<>'' And EypalOrom<=3 And Ergaz.Ccode='" & Replace(AnastLeit.Ccode.Text, "'", "''") & "'" & _
                   " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode" & _
                   " And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "'))" & _
                   " Order By Eepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        ' Navigation starts only when rows exist; otherwise ErrMess is called and Activated later
        ' closes the form.
        If Rslt.RecordCount > 0 Then
            Rslt.MoveFirst()
            SendData()
        Else
            ErrMess(99, "", "", 0)
        End If

    End Sub

    Private Sub IntAnastLeit_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

        ' Minimized forms have no client height, so the subtraction below would give a negative
        ' size.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        WebBr0.Top = 0
        WebBr0.Left = 0
        WebBr0.Width = Me.ClientRectangle.Width
        ' Both browsers cover the same area. Which one is visible depends only on the z-order set
        ' by FixOrder.
        WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        WebBr1.Top = 0
        WebBr1.Left = 0
        WebBr1.Width = Me.ClientRectangle.Width
        WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        ' All three buttons share one row 20 twips above the bottom edge, inside the strip left
        ' free under the browsers.
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)

    End Sub

    Sub SendData()

        On Error GoTo ErrSnd0

        ' From here on, the DocumentComplete handler drives the work as pages finish loading.
        ' Silent suppresses the browser's script error dialogs.
        WebBr(0).Navigate("https://eservices.yeka.gr")
        WebBr(0).Silent = True

        GoTo ErrSnd1

ErrSnd0:

        ' A failed navigation shows the error text and closes the form.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
        Exit Sub

ErrSnd1:
        On Error GoTo 0

    End Sub
    Private Sub FixOrder()
        ' Values other than 0 and 1 leave the z-order and the print button unchanged.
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
    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr1.DocumentComplete, WebBr0.DocumentComplete

        ' Handles both browsers. URL belongs to the document that finished, which can be a frame,
        ' while LocationURL is the address of the top page of the first browser.
        Dim URL As String = eventArgs.uRL.ToString
        Dim Rs As New ADODB.Recordset

        If URL = "javascript:false" Then Exit Sub

        ' With this handler, any failing statement, such as a lookup that finds no element, is
        ' skipped by Resume Next and the step carries on with the next line.
        On Error GoTo ErrWebB0

        ' PDF print pages are left to the second browser untouched.
        If InStr(1, URL, "SupportErgodotPrintPDF") <> 0 Then GoTo ErrWebB1

        Dim a0 As MSHTML.HTMLDocument
        Dim a1 As MSHTML.HTMLInputElement

        ' Login page with return query: types the user name from index 7 and the password from
        ' index 8, ticks the extra box when the second character of index 9 is 1, and clicks
        ' Login. The prefix is 29 characters long, so characters 30 to 53 form the token kept in
        ' UniqeCon.
        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            If YekaCod = 1 Then Exit Sub
            YekaCod = YekaCod + 1
            UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
            a0 = WebBr(0).Document
            a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields(7).Value)
            a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields(8).Value)
            If Val(Mid(Rslt.Fields(9).Value, 2, 1)) = 1 Then
                a1 = a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                a1.click()
            End If
            a1 = a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            a1.click()
        End If

        ' The default page after login is handled once, by moving to the support page on the same
        ' token.
        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx" Then
            If YekaCod = 2 Then Exit Sub
            YekaCod = YekaCod + 1
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Support/SupportErgodot.aspx")
        End If

        ' The token ends at character 53, so the page path starts at 54 and is 30 characters long.
        ' That makes 29 + 24 + 30 = 83 the full address up to the page name.
        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Mid(WebBr(0).LocationURL, 54, 30) = "))/Support/SupportErgodot.aspx" Then
            ' Ignores completions whose first 83 characters differ from the top page, such as
            ' frames, so each step runs once per page load.
            If Strings.Left(WebBr(0).LocationURL, 83) <> Strings.Left(URL, 83) Then Exit Sub
            Select Case FrstTm
                ' Each onchange below lets the page react; the following step runs on a later
                ' DocumentComplete of this page. Value 2 only advances the counter.
                Case 0 To 2
                    a0 = WebBr(0).Document
                    If FrstTm = 0 Then
                        a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$SupportErgodotView$PararthmaSelection$PararthmaListEdit").item(0).value = Val(Trim(Rslt.Fields(1).Value))
                        a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$SupportErgodotView$PararthmaSelection$PararthmaListEdit").item(0).fireevent("onchange")
                    End If
                    If FrstTm = 1 Then
                        a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$SupportErgodotView$SKYpobolesList").item(0).value = 104
                        a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$SupportErgodotView$SKYpobolesList").item(0).fireevent("onchange")
                    End If
                    FrstTm = FrstTm + 1
                Case 3
                    a0 = WebBr(0).Document
                    ' The counter moves on before any clicks, so a load processed during DoEvents
                    ' cannot repeat this step.
                    FrstTm = 4
                    a0.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_StoixeiaSupportErgodot_StoixeiaSupportErgodotView_DateEpanenarxisEdit").item(0).focus()
                    Application.DoEvents()
                    a0.getElementsByName("StoixeiaSupportErgodotEkproswpouTabId").item(0).click()
                    Application.DoEvents()
                    ' The representative number (first 9 characters of index 2) is typed in and
                    ' checked only when that field is not blank.
                    If Trim(Rslt.Fields(2).Value) <> "" Then
                        a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$StoixeiaSupportErgodotEkproswpou$StoixeiaSupportErgodotEkproswpouView$CheckAfmProswpoyEdit").item(0).value = Trim(Strings.Left(Rslt.Fields(2).Value, 9))
                        a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$StoixeiaSupportErgodotEkproswpou$StoixeiaSupportErgodotEkproswpouView$CheckAfmProswpoyEdit").item(0).focus()
                        a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$StoixeiaSupportErgodotEkproswpou$StoixeiaSupportErgodotEkproswpouView$CheckAfmProswpoyButton").item(0).click()
                        Application.DoEvents()
                    End If
                Case 4
                    ' An empty index 0 on the current row stops the handler before the add form is
                    ' opened.
                    If Rslt.Fields(0).Value = "" Then GoTo ErrWebB1
                    a0 = WebBr(0).Document
                    FrstTm = 5
                    a0.getElementsByName("ErgazomenoiSupportErgodotTabId").item(0).click()
                    Application.DoEvents()
                    a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$AddButton").item(0).click()
                    Application.DoEvents()
                Case 5
                    FrstTm = 6
                    SendOne()
                Case 6
                    a0 = WebBr(0).Document
                    ' An empty number box means no row is typed in yet, so SendOne picks one.
                    ' Otherwise the rest of the entry is completed and inserted.
                    If Trim(a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$AfmErgazomenosEdit").item(0).value) = "" Then
                        SendOne()
                    Else
                        ' AMKA, names and birth date are filled only when the page left AMKA
                        ' empty; values the page already shows are kept.
                        If Trim(a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$AMKAEdit").item(0).value) = "" Then
                            a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$AMKAEdit").item(0).value = Trim(Rslt.Fields(3).Value)
                            a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$AMKAEdit").item(0).focus()
                            a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$EponymoEdit").item(0).value = Rslt.Fields(4).Value
                            a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$EponymoEdit").item(0).focus()
                            a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$OnomaEdit").item(0).value = Rslt.Fields(5).Value
                            a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$OnomaEdit").item(0).focus()
                            If Trim(Rslt.Fields(6).Value) <> "" Then
                                ' Index 6 is read as DDMMYYYY (characters 1-2, 3-4, 5-8). The
                                ' visible and named inputs get DD/MM/YYYY, and the hidden _p input
                                ' gets YYYY-MM-DD followed by "-0-0-0-0".
                                a0.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_ErgazomenoiSupportErgodot_ErgazomenosSupportErgodot_ErgazomenosSupportErgodotView_BirthdateEdit").item(0).value = Mid(Rslt.Fields(6).Value, 1, 2) & "/" & Mid(Rslt.Fields(6).Value, 3, 2) & "/" & Mid(Rslt.Fields(6).Value, 5, 4)
                                a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$BirthdateEdit").item(0).value = Mid(Rslt.Fields(6).Value, 1, 2) & "/" & Mid(Rslt.Fields(6).Value, 3, 2) & "/" & Mid(Rslt.Fields(6).Value, 5, 4)
                                a0.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_ErgazomenoiSupportErgodot_ErgazomenosSupportErgodot_ErgazomenosSupportErgodotView_BirthdateEdit_p").item(0).value = Mid(Rslt.Fields(6).Value, 5, 4) & "-" & Mid(Rslt.Fields(6).Value, 3, 2) & "-" & Mid(Rslt.Fields(6).Value, 1, 2) & "-0-0-0-0"
                                a0.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_ErgazomenoiSupportErgodot_ErgazomenosSupportErgodot_ErgazomenosSupportErgodotView_BirthdateEdit").item(0).focus()
                                Application.DoEvents()
                            End If
                        End If
                        ' Index 11 of 0, 3, 4 or 5 gives Suspended, 1 gives Withdrawn and 2 gives
                        ' Dismissed. Any other value leaves the list as it is.
                        Select Case Rslt.Fields(11).Value
                            Case Is = 0, 3, 4, 5
                                a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$StatusList").item(0).value = "Suspended"
                            Case Is = 1
                                a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$StatusList").item(0).value = "Withdrawn"
                            Case Is = 2
                                a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$StatusList").item(0).value = "Dismissed"
                        End Select
                        ' Index 10 is read as YYYYMMDD, and its characters 5-6 are compared with
                        ' characters 4-5 of HmDat0 (DD/MM/YYYY). In the same month, the event date
                        ' is filled and the status and special case are forced. Any other non-zero
                        ' month forces Suspended. A blank index 10 gives Val 0, so the status from
                        ' index 11 stays.
                        If Val(Mid(Rslt.Fields(10).Value, 5, 2)) = Val(Mid(AnastLeit.HmDat0.Text, 4, 2)) Then
                            a0.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_ErgazomenoiSupportErgodot_ErgazomenosSupportErgodot_ErgazomenosSupportErgodotView_EventDateEdit").item(0).value = Mid(Rslt.Fields(10).Value, 7, 2) & "/" & Mid(Rslt.Fields(10).Value, 5, 2) & "/" & Mid(Rslt.Fields(10).Value, 1, 4)
                            a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$EventDateEdit").item(0).value = Mid(Rslt.Fields(10).Value, 7, 2) & "/" & Mid(Rslt.Fields(10).Value, 5, 2) & "/" & Mid(Rslt.Fields(10).Value, 1, 4)
                            a0.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_ErgazomenoiSupportErgodot_ErgazomenosSupportErgodot_ErgazomenosSupportErgodotView_EventDateEdit_p").item(0).value = Mid(Rslt.Fields(10).Value, 1, 4) & "-" & Mid(Rslt.Fields(10).Value, 5, 2) & "-" & Mid(Rslt.Fields(10).Value, 7, 2) & "-0-0-0-0"
                            a0.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_ErgazomenoiSupportErgodot_ErgazomenosSupportErgodot_ErgazomenosSupportErgodotView_EventDateEdit").item(0).focus()
                            a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$StatusList").item(0).value = "Suspended"
                            a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$SpecialCaseList").item(0).value = "LeftAfter0601"
                        ElseIf Val(Mid(Rslt.Fields(10).Value, 5, 2)) <> 0 Then
                            a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$StatusList").item(0).value = "Suspended"
                        End If
                        ' The revoke range comes from HmDat0 and HmDat1, each written to three
                        ' inputs the same way as the other dates. DoEvents after each focus lets
                        ' the page process the change.
                        a0.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_ErgazomenoiSupportErgodot_ErgazomenosSupportErgodot_ErgazomenosSupportErgodotView_RevokeFromDateEdit").item(0).value = AnastLeit.HmDat0.Text
                        a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$RevokeFromDateEdit").item(0).value = AnastLeit.HmDat0.Text
                        a0.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_ErgazomenoiSupportErgodot_ErgazomenosSupportErgodot_ErgazomenosSupportErgodotView_RevokeFromDateEdit_p").item(0).value = Mid(AnastLeit.HmDat0.Text, 7, 4) & "-" & Mid(AnastLeit.HmDat0.Text, 4, 2) & "-" & Mid(AnastLeit.HmDat0.Text, 1, 2) & "-0-0-0-0"
                        a0.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_ErgazomenoiSupportErgodot_ErgazomenosSupportErgodot_ErgazomenosSupportErgodotView_RevokeFromDateEdit").item(0).focus()
                        Application.DoEvents()
                        a0.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_ErgazomenoiSupportErgodot_ErgazomenosSupportErgodot_ErgazomenosSupportErgodotView_RevokeToDateEdit").item(0).value = AnastLeit.HmDat1.Text
                        a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$RevokeToDateEdit").item(0).value = AnastLeit.HmDat1.Text
                        a0.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_ErgazomenoiSupportErgodot_ErgazomenosSupportErgodot_ErgazomenosSupportErgodotView_RevokeToDateEdit_p").item(0).value = Mid(AnastLeit.HmDat1.Text, 7, 4) & "-" & Mid(AnastLeit.HmDat1.Text, 4, 2) & "-" & Mid(AnastLeit.HmDat1.Text, 1, 2) & "-0-0-0-0"
                        a0.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_ErgazomenoiSupportErgodot_ErgazomenosSupportErgodot_ErgazomenosSupportErgodotView_RevokeToDateEdit").item(0).focus()
                        Application.DoEvents()
                        a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$ParathrhseisBox").item(0).focus()
                        a0.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportErgodotControl$ErgazomenoiSupportErgodot$ErgazomenosSupportErgodot$ErgazomenosSupportErgodotView$InsertButton").item(0).click()
                        ' Moving on after Insert lets the next step-6 pass find an empty number
                        ' box and hand the following row to SendOne.
                        Rslt.MoveNext()
                    End If
                Case Else
            End Select
        End If

        ' The bare login address, without a query, is where the logout from FormClosing lands.
        ' Closing here re-enters FormClosing, which returns early because DispOk is set.
        If Strings.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(URL, 13) = "))/login.aspx" Then
            Close()
        End If

        GoTo ErrWebB1

ErrWebB0:
        ' Skips the failing statement and continues with the next one.
        Resume Next

ErrWebB1:
        On Error GoTo 0

    End Sub

    Private Sub SendOne()

        On Error GoTo ErrSndOne0

        Dim sdat As String
        Dim a0 As MSHTML.HTMLDocument


        ' Once every row is used, nothing more is typed and no further navigation starts.
        If Rslt.EOF Then Exit Sub

        ' Each pass raises RowNo, keeping it aligned with the recordset position. A row is taken
        ' when ScrStr is empty or its character at RowNo is not "1", and index 10 is blank or
        ' sorts after the fixed cutoff as a string. Positions past the end of ScrStr give "" and
        ' are never skipped by it. Example: with ScrStr "101" and valid dates, row 1 is skipped,
        ' row 2 is taken, and row 3 is skipped on the next call.
        Do
            RowNo = RowNo + 1
            If (Mid(ScrStr, RowNo, 1) <> "1" Or ScrStr = "") And (Rslt.Fields(10).Value > "20200315" Or Trim(Rslt.Fields(10).Value) = "") Then Exit Do
            Rslt.MoveNext()
        Loop Until Rslt.EOF

        ' Reaching the end of the recordset leaves the page as it is and stops the cycle.
        If Rslt.EOF Then GoTo ErrSndOne1

        a0 = WebBr(0).Document
        a0.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_ErgazomenoiSupportErgodot_ErgazomenosSupportErgodot_ErgazomenosSupportErgodotView_AfmErgazomenosEdit").item(0).focus()
        ' Only the first 9 characters of index 0, trimmed, are typed in.
        a0.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SupportErgodotControl_ErgazomenoiSupportErgodot_ErgazomenosSupportErgodot_ErgazomenosSupportErgodotView_AfmErgazomenosEdit").item(0).value = Trim(Strings.Left(Rslt.Fields(0).Value, 9))

        WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Support/SupportErgodot.aspx")

ErrSndOne1:

        On Error GoTo 0
        Exit Sub

ErrSndOne0:
        Resume Next
    End Sub

    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr1.BeforeNavigate2, WebBr0.BeforeNavigate2

        Dim URL As String

        URL = eventArgs.uRL.ToString

        ' InStr compares case-sensitively here, so "pdf" matches only lower case. Matching
        ' addresses bring the second browser forward and disable printing.
        If InStr(1, URL, "PrintPDF") <> 0 Or InStr(1, URL, "pdf") <> 0 Then
            Zord = 1
            FixOrder()
        End If

    End Sub

	Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
		
		On Error GoTo Webbr_NewWindow2_Error
		
		' Pop-ups from the first browser open inside the second one. It is loaded with
		' about:blank, and then its Application object is handed back as ppDisp.
		WebBr(1).Navigate("about:blank")
		Delay(5)
		
		eventArgs.ppDisp = WebBr(1).Application
		
        On Error GoTo 0
        Exit Sub

Webbr_NewWindow2_Error:
        Resume Next
    End Sub

	
	Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing
		
		' When a page closes its window, the first browser returns to the front and the second is
		' cleared.
		Zord = 0
		FixOrder()
		WebBr(1).Navigate("about:blank")
		
	End Sub
End Class
