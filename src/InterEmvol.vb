' Drives an embedded browser through the login and one declaration form of a remote e-services
' site, using values read from the database for one employee. Load sizes the form, reads one row
' and two dates, then starts navigation in the first browser. From then on, each DocumentComplete
' advances a state machine keyed on the page address: YekaCod tracks the login steps and FrstTm
' tracks the form fields. Pop-up print pages are routed into the second browser, and Zord with
' FixOrder decides which browser is in front. Closing the form clicks the site's logout link
' unless the page is still a login page.
Option Strict Off
Option Explicit On
#Region "Imports"
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Imports MSHTML
Imports SHDocVw
Imports Norneto.Lbmodule
Imports Norneto.Lbprog
Imports EO.WebBrowser
#End Region

Partial Public Class InterEmvol
	Inherits System.Windows.Forms.Form
#Region "Declarations"
    ''' <summary>
    ''' Opened static and read-only in Load, and read by index in DocumentComplete: 0 is Eafm, 1 is
    ''' Ypar, 2 is CikaCode, 3 is CikaPass and 4 is Lmemo, in the order of the Select list.
    ''' </summary>
    Dim Rslt As Recordset = New Recordset

	''' <summary>
	''' Session token cut out of the login address and reused to build the form address once login
	''' has succeeded.
	''' </summary>
	Dim UniqeCon As String
	''' <summary>
	''' Counts form-page completions: values 0 to 2 fill one field each, 3 fills a date, and 4 makes
	''' later completions do nothing.
	''' </summary>
	Dim FrstTm As Byte
	''' <summary>
	''' 0 puts WebBr0 in front with printing enabled; 1 puts WebBr1 in front with printing disabled.
	''' </summary>
	Dim Zord As Byte
	''' <summary>
	''' Login stage: 1 after the credentials are submitted, 2 after the jump to the form. Repeated
	''' completions of the same page exit instead of redoing that stage.
	''' </summary>
	Dim YekaCod As Byte
    Dim I As Byte
    ''' <summary>
    ''' Read as yyyymmdd strings: characters 1-4, 5-6 and 7-8 become year, month and day when a date
    ''' is filled in.
    ''' </summary>
    Dim Apenerg, Energ As String
	''' <summary>
	''' Set once logout starts, so a second FormClosing returns at once and does not click logout or
	''' close the recordset again.
	''' </summary>
	Dim DispOk As Boolean
    ''' <summary>
    ''' Gives index access to WebBr0 and WebBr1. It is filled in Load, so every handler that indexes
    ''' it depends on Load having run first.
    ''' </summary>
    Private WebBr() As AxSHDocVw.AxWebBrowser
#End Region

    Private Sub InterEmvol_Unload(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DispOk = True Then Exit Sub
        ' A nonzero RecordCount means Load found a row and a login may have happened; with no row
        ' the logout is skipped.
        If Rslt.RecordCount Then
            ' Both login-page forms, with and without ReturnUrl, mean no session is open, so there
            ' is nothing to log out of.
            If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") And (VB.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") Or (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") And (VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
            Else
                DispOk = True
                Dim htmlDoc As MSHTML.HTMLDocument = TryCast(WebBr(0).Document, MSHTML.HTMLDocument)
                Dim htmlElement As MSHTML.HTMLAnchorElement = Nothing
                If htmlDoc IsNot Nothing Then htmlElement = CType(htmlDoc.getElementById("ctl00_ctl00_ContentHolder_Logout"), MSHTML.HTMLAnchorElement)
                If htmlElement IsNot Nothing Then htmlElement.click()
                ' Delay is called before the teardown below, so the logout click is issued while
                ' the browser still exists.
                Delay(3)
            End If
        End If
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing

        MyBase.Dispose()

    End Sub
	Private Sub Exodos()
		' BeginInvoke defers Close until key processing has finished, instead of closing the form
		' from inside ProcessCmdKey.
		BeginInvoke(New MethodInvoker(AddressOf Me.Close))
	End Sub

	''' <summary>
	''' Catches Escape here, before the browser control can consume it. Any other key returns False
	''' without calling the base.
	''' </summary>
	Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
		If (keyData = Keys.Escape) Then
			ProcessCmdKey = True
			Exodos()
		End If
		Return ProcessCmdKey
	End Function

    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        Zord = 0
        FixOrder()
    End Sub
    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        Zord = 1
        FixOrder()
    End Sub

	Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click

        If Zord = 0 Then WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
        ' PrtBut is enabled only while Zord is 0, so printing normally targets WebBr0.
        WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)

	End Sub

    ''' <summary>
    ''' A second Escape path. Unlike Exodos, it closes the form synchronously.
    ''' </summary>
    Private Sub InterEmvol_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(eventArgs.KeyCode)
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub InterEmvol_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        FrstTm = 0
        YekaCod = 0
        ' The form takes four fifths of Main's size, plus the button height and 40 twips for the
        ' button row. For example, Main 1000 px wide gives 800 px.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
        Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        ' This must come before FixOrder and SendData, which both index WebBr.
        WebBr = New AxSHDocVw.AxWebBrowser() {WebBr0, WebBr1}
        UniqeCon = ""
        PopSelected = 0
        DispOk = False
        Zord = 0
        FixOrder()
        ' Gcode(11) holds two 10-character keys: characters 1-10 match Ccode and 11-20 match
        ' Ecode. Single quotes are doubled before being placed in the SQL.
        Rslt.Open("Select Eafm,Ypo.Ypar,CikaCode,CikaPass,Lmemo From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo Where EypalOrom<=2 And Ergaz.Ccode='" & Replace(Mid(Gcode(11), 1, 10), "'", "''") & "' And Ecode='" & Replace(Mid(Gcode(11), 11, 10), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            ' Fills Apenerg and Energ from the year and month of Sdate. This runs, and navigation
            ' starts, only when a row was found.
            LoadEmvolDates(Mid(Gcode(11), 1, 10), Mid(Gcode(11), 11, 10), VB.Year(Sdate), VB.Month(Sdate), Apenerg, Energ, False, I)
            SendData()
        Else
            ' With no row, only the message is shown and both browsers stay empty.
            ErrMess(18, "", "", 0)
        End If
    End Sub

    Private Sub InterEmvol_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' A minimized form has an empty client area, so the height arithmetic below would go
        ' negative.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        WebBr0.Top = 0
        WebBr0.Left = 0
        WebBr0.Width = Me.ClientRectangle.Width
        ' Both browsers cover the same area above the buttons, and FixOrder's z-order decides
        ' which one is visible. The buttons sit 20 twips above the bottom edge.
        WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        WebBr1.Top = 0
        WebBr1.Left = 0
        WebBr1.Width = Me.ClientRectangle.Width
        WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
    End Sub

    Private Sub SendData()
        On Error GoTo bgl
        ' Only the first request is made here; every later step happens in Webbr_DocumentComplete.
        WebBr(0).Navigate("https://eservices.yeka.gr")
        WebBr(0).Silent = True
        GoTo Xclose
bgl:
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ")
        Me.Close()
Xclose:
    End Sub

    ''' <summary>
    ''' A Zord value other than 0 or 1 leaves the order unchanged.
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
    ''' Fires for frames and for both browsers. The state checks read WebBr(0).LocationURL, while
    ''' URL is the document that just completed. With Resume Next, a missing element only skips the
    ''' failing statement.
    ''' </summary>
    Private Sub Webbr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete
        Dim URL As String
        URL = eventArgs.uRL.ToString
        On Error GoTo XResum
        ' Completions of print-PDF documents are ignored.
        If InStr(1, URL, "AnaggeliesPrintPDF") Then GoTo Xexit
        If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") And (VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then 'Πρώτη είσοδος login
            If YekaCod = 1 Then Exit Sub
            YekaCod = (YekaCod + 1)
            ' After the 29-character prefix, characters 30-53 are taken as the token, so ")) /" at
            ' position 54 matches the Mid(…, 54, 40) test on the form page.
            UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
            With CType(WebBr(0).Document, HTMLDocument)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields(2).Value)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields(3).Value)
                Dim htmlElement As MSHTML.HTMLInputElement
                ' When the second character of Lmemo is 1, the branch checkbox is ticked before
                ' logging in.
                If Val(Mid(Rslt.Fields(4).Value, 2, 1)) = 1 Then
                    htmlElement = .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                    htmlElement.click()
                End If
                htmlElement = .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
                htmlElement.click()
            End With
        End If
        If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") And (VB.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx") Then 'Πρώτο μετά το login
            If YekaCod = 2 Then Exit Sub
            YekaCod = (YekaCod + 1)
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Support/DhlwshMhParoxhsErgasias.aspx")
        End If
        If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") And (Mid(WebBr(0).LocationURL, 54, 40) = "))/Support/DhlwshMhParoxhsErgasias.aspx") Then 'Στην φόρμα αιτήσεων
            ' Ignores completions whose first 83 characters differ from the top page's address,
            ' such as sub-frames.
            If VB.Left(WebBr(0).LocationURL, 83) <> VB.Left(URL, 83) Then Exit Sub
            With CType(WebBr(0).Document, HTMLDocument)
                ' In cases 0 and 1 the code fires onchange. The page reloads in response, and that
                ' reload produces the next DocumentComplete, which fills the next field.
                Select Case FrstTm
                    Case 0 To 2
                        Select Case FrstTm
                            Case 0
                                .getElementById("ctl00_ctl00_ContentHolder_ContentHolder_DhlwshMhParoxhsErgasiasControl_DhlwshMhParoxhsErgasiasView_PararthmaSelection_PararthmaListEdit").value = Val(Trim(Rslt.Fields(1).Value))
                                .getElementById("ctl00_ctl00_ContentHolder_ContentHolder_DhlwshMhParoxhsErgasiasControl_DhlwshMhParoxhsErgasiasView_PararthmaSelection_PararthmaListEdit").fireevent("onchange")
                            Case 1
                                ' CheckSel 1 selects 143 and anything else selects 144. The same
                                ' flag picks which date case 3 fills.
                                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$DhlwshMhParoxhsErgasiasControl$DhlwshMhParoxhsErgasiasView$SKYpobolesList").item(0).value = IIf(CheckSel = 1, 143, 144) 'ΕΜΒΟΛΙΟ  144 ΑΠΑ
                                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$DhlwshMhParoxhsErgasiasControl$DhlwshMhParoxhsErgasiasView$SKYpobolesList").item(0).fireevent("onchange")
                            Case 2
                                ' Only the first 9 characters of Eafm are entered.
                                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$DhlwshMhParoxhsErgasiasControl$DhlwshMhParoxhsErgasiasView$AfmErgazom").item(0).value = VB.Left(Rslt.Fields(0).Value, 9)
                        End Select
                        FrstTm = (FrstTm + 1)
                        GoTo Xexit
                    Case 3
                        ' Set before filling, so an error or a reload during the fill cannot
                        ' repeat this step.
                        FrstTm = 4
                        If CheckSel = 1 Then
                            If Trim(Apenerg) <> "" Then
                                ' The date goes into the visible box, the posted field and the _p
                                ' hidden field. For example, YYYYMMDD becomes DD/MM/YYYY, and
                                ' YYYY-MM-DD-0-0-0-0 in the hidden field.
                                CType(WebBr(0).Document, MSHTML.HTMLDocument).getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_DhlwshMhParoxhsErgasiasControl_DhlwshMhParoxhsErgasiasView_InclusionDateEdit").value = Mid(Apenerg, 7, 2) & "/" & Mid(Apenerg, 5, 2) & "/" & Mid(Apenerg, 1, 4)
                                CType(WebBr(0).Document, MSHTML.HTMLDocument).getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$DhlwshMhParoxhsErgasiasControl$DhlwshMhParoxhsErgasiasView$InclusionDateEdit").item(0).value = Mid(Apenerg, 7, 2) & "/" & Mid(Apenerg, 5, 2) & "/" & Mid(Apenerg, 1, 4)
                                CType(WebBr(0).Document, MSHTML.HTMLDocument).getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_DhlwshMhParoxhsErgasiasControl_DhlwshMhParoxhsErgasiasView_InclusionDateEdit_p").item(0).value = Mid(Apenerg, 1, 4) & "-" & Mid(Apenerg, 5, 2) & "-" & Mid(Apenerg, 7, 2) & "-0-0-0-0"
                                ' Focusing the editor and pumping messages lets the page's date
                                ' control react before focus moves on.
                                CType(WebBr(0).Document, MSHTML.HTMLDocument).getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_DhlwshMhParoxhsErgasiasControl_DhlwshMhParoxhsErgasiasView_InclusionDateEdit").item(0).focus()
                                Windows.Forms.Application.DoEvents()
                            End If
                        Else
                            If Trim(Energ) <> "" Then
                                CType(WebBr(0).Document, MSHTML.HTMLDocument).getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_DhlwshMhParoxhsErgasiasControl_DhlwshMhParoxhsErgasiasView_DisengagementDateEdit").value = Mid(Energ, 7, 2) & "/" & Mid(Energ, 5, 2) & "/" & Mid(Energ, 1, 4)
                                CType(WebBr(0).Document, MSHTML.HTMLDocument).getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$DhlwshMhParoxhsErgasiasControl$DhlwshMhParoxhsErgasiasView$DisengagementDateEdit").item(0).value = Mid(Energ, 7, 2) & "/" & Mid(Energ, 5, 2) & "/" & Mid(Energ, 1, 4)
                                CType(WebBr(0).Document, MSHTML.HTMLDocument).getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_DhlwshMhParoxhsErgasiasControl_DhlwshMhParoxhsErgasiasView_DisengagementDateEdit_p").item(0).value = Mid(Energ, 1, 4) & "-" & Mid(Energ, 5, 2) & "-" & Mid(Energ, 7, 2) & "-0-0-0-0"
                                CType(WebBr(0).Document, MSHTML.HTMLDocument).getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_DhlwshMhParoxhsErgasiasControl_DhlwshMhParoxhsErgasiasView_DisengagementDateEdit").item(0).focus()
                                Windows.Forms.Application.DoEvents()
                            End If
                        End If
                        ' Moves focus off the date editor, for both date choices and even when no
                        ' date was filled.
                        CType(WebBr(0).Document, MSHTML.HTMLDocument).getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$DhlwshMhParoxhsErgasiasControl$DhlwshMhParoxhsErgasiasView$CommentsBox").item(0).focus()
                End Select
            End With
        End If
        ' A completed plain login page, as reached after logout, closes the form.
        If (VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(") And (VB.Right(URL, 13) = "))/login.aspx") Then
            Me.Close()
        End If
        GoTo Xexit
XResum:
        Resume Next
Xexit:
    End Sub

    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr0.BeforeNavigate2, WebBr1.BeforeNavigate2
        Dim URL As String
        URL = eventArgs.uRL.ToString
        ' Any address containing PrintPDF brings WebBr1 to the front before the page loads.
        If InStr(1, URL, "PrintPDF") Then
            Zord = 1
            FixOrder()
        End If
    End Sub

    ''' <summary>
    ''' Only WebBr0's pop-ups are handled. WebBr1 is blanked, and after Delay its Application is
    ''' returned as ppDisp, so the pop-up opens inside WebBr1.
    ''' </summary>
    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
        On Error GoTo XResum
        WebBr(1).Navigate("about:blank")
        Delay(4)
        eventArgs.ppDisp = WebBr(1).Application
        GoTo Xexit
XResum:
        Resume Next
Xexit:
    End Sub

    ''' <summary>
    ''' When the pop-up closes itself, WebBr0 returns to the front and WebBr1 is blanked for the
    ''' next pop-up.
    ''' </summary>
    Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr1.WindowClosing
        Zord = 0
        FixOrder()
        WebBr(1).Navigate("about:blank")
    End Sub

End Class
