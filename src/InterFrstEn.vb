' Drives an embedded browser through a web site for one employee row read from the database: it
' logs in with the stored credentials, opens the support-program page and fills its fields step by
' step. Load opens the recordset and starts navigation. After that, each page load re-enters
' WebView_LoadCompleted, which uses the counters YekaCod and FrstTm to pick the next step. Two
' stacked web controls share one rectangle, and Zord with FixOrder decides which is in front; the
' second control receives pages the site opens in new windows. Closing the form first logs out
' when the main view is not on a login page.
Option Strict Off
Option Explicit On

Imports ADODB
Imports EO.WebBrowser
Imports Microsoft.VisualBasic.Compatibility

Public Class InterFrstEn
    Inherits System.Windows.Forms.Form
    '-------------------------/-------------------------------
    Dim Rslt As New ADODB.Recordset
    ''' <summary>
    ''' Session token cut from the main view's address after login, reused to build the support-page
    ''' address.
    ''' </summary>
    Dim UniqeCon As String
    ''' <summary>
    ''' FrstTm counts support-page loads to pick the filling stage; Zord is 0 when the main view is
    ''' in front and 1 when the popup view is.
    ''' </summary>
    Dim FrstTm, Zord As Byte
    ''' <summary>
    ''' Login step counter: 0 before login, 1 after the login form is submitted, 2 after the support
    ''' page is requested, so each step runs at most once.
    ''' </summary>
    Dim YekaCod As Byte
    '----------------------------------------------------------
    Dim DispOk As Boolean
    '----------------------------------------------------------
    Private ElemArr() As EO.WebBrowser.DOM.Element
    ''' <summary>
    ''' Scratch DOM handles reused by each step; they are only valid for the page loaded at the
    ''' time.
    ''' </summary>
    Private Elem As EO.WebBrowser.DOM.Element
    '-------------------------/-----------------------------------
    Dim WebCtrl() As EO.WinForm.WebControl
    ''' <summary>
    ''' Index 0 is the main browser, index 1 the view that shows popup windows; the array entry 1 is
    ''' replaced by NewWindow.
    ''' </summary>
    Dim WebView() As EO.WebBrowser.WebView
    '-------------------------/-----------------------------------
    Private Sub InterFrstEn_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' With no matching employee there is nothing to automate, so the form asks to close
        ' itself.
        If Rslt.RecordCount <= 0 Then Call Exodos()
    End Sub
    Private Sub InterFrstEn_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Set once the logout has been started, so any close request raised again while logging
        ' out returns here without repeating the logout.
        If DispOk = True Then Exit Sub
        If Rslt.RecordCount <> 0 Then
            ' Logs out only when the main view is on neither form of the login page, i.e. a
            ' session is still open.
            If Not ((Microsoft.VisualBasic.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebView(0).Url, 13) = "))/login.aspx") Or (Microsoft.VisualBasic.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebView(0).Url, 27) = "))/login.aspx?ReturnUrl=%2f")) Then
                DispOk = True
                Elem = WebView(0).GetDOMWindow.Document.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If Elem IsNot Nothing Then Elem.InvokeFunction("click")
                ' Gives the logout click time to reach the site before the form is disposed.
                Call Delay(3)
            End If
        End If
        ' Only an open recordset is closed.
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing
        Call Me.Dispose()
    End Sub
    Private Sub Exodos()
        ' BeginInvoke queues Close on the message loop, so it runs after the current event handler
        ' returns rather than inside it.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Returning True for Escape marks the key as handled so it is not passed on to the browser
        ' controls.
        ProcessCmdKey = False
        If keyData = Keys.Escape Then
            ProcessCmdKey = True
            Exodos()
        End If
    End Function
    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        Zord = 0
        Call FixOrder()
    End Sub
    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        Zord = 1
        Call FixOrder()
    End Sub
    ''' <summary>
    ''' Printing is done only from the main view; FixOrder also disables this button while the popup
    ''' view is in front.
    ''' </summary>
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        If Zord = 0 Then
            WebView(0).Print()
        End If
    End Sub
    '----------------------------------------------------------------------------------
    Private Sub InterFrstEn_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        '------------------------------------/---------------------------
        If KeyCode = Keys.Escape Then
            eventArgs.Handled = True
            Call Me.Close()
        End If
    End Sub
    Private Sub InterFrstEn_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        FrstTm = 0 : YekaCod = 0 : DispOk = False
        '-----------------------/-----------------------------------------
        WebCtrl = New EO.WinForm.WebControl() {WebCtrl0, WebCtrl1}
        WebView = New EO.WebBrowser.WebView() {WebView0, WebView1}
        '-----------------------/-----------------------------------------
        Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Main.Width) * 4 / 5)
        Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Main.Height) * 4 / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        '-----------------------/---------------------------------------
        UniqeCon = ""
        ' Shows the main view first and enables printing before any page loads.
        Zord = 0 : Call FixOrder()
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = "Select Eafm,Ypo.Ypar,CikaCode,CikaPass,Lmemo,Eamk,Eepon,Eonoma,EonomPat,EonomMht,EhmGenDt,EtrapYpo,EtrapLog,Yafm From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo Where EypalOrom<=2 And Ergaz.Ccode=? And Ecode=?"
        ' The global code string is split by position: characters 1 to 10 are the company code and
        ' 11 to 20 the employee code.
        Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 10, Mid$(Gcode(11), 1, 10)))
        Cmd.Parameters.Append(Cmd.CreateParameter("Ecode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 10, Mid$(Gcode(11), 11, 10)))
        ' A keyset cursor gives a real RecordCount, which Activated and FormClosing rely on.
        Rslt.Open(Cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Rslt.MoveFirst()
            Call SendData()
        Else
            ' On no record only the error is shown; Activated then closes the form.
            ErrMess(18, "", "", 0)
        End If
    End Sub
    ''' <summary>
    ''' Both browser controls get the same rectangle, so only z-order decides which is visible.
    ''' </summary>
    Private Sub InterFrstEn_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If Not WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            With WebCtrl0
                .Top = 0
                .Left = 0
                .Width = Me.ClientRectangle.Width
                ' Height is the client height minus the button height and a 40-twip strip for the
                ' buttons.
                .Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
            End With
            '-------------------------/---------------------------------------
            With WebCtrl1
                .Top = 0
                .Left = 0
                .Width = Me.ClientRectangle.Width
                .Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
            End With
            '-------------------------/---------------------------------------
            PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
            PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
            NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
            '-------------------------/---------------------------------------
        End If
    End Sub
    Private Sub SendData()
        On Error GoTo Fault
        ' Only starts navigation; the rest of the flow is driven by LoadCompleted as the site
        ' redirects.
        WebView(0).LoadUrl("https://eservices.yeka.gr")
        Exit Sub
Fault:
        ' Any load failure is reported and the form closes, since no later step can run.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") : Me.Close() : Exit Sub
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Zord 0 puts the main view in front and allows printing; Zord 1 puts the popup view in front
    ''' and disables printing.
    ''' </summary>
    Private Sub FixOrder()
        Select Case Zord
            Case 0
                WebCtrl(0).BringToFront()
                WebCtrl(1).SendToBack()
                PrtBut.Enabled = True
            Case 1
                WebCtrl(0).SendToBack()
                WebCtrl(1).BringToFront()
                PrtBut.Enabled = False
        End Select
    End Sub
    Private Sub WebView_LoadCompleted(sender As Object, e As EO.WebBrowser.LoadCompletedEventArgs) Handles WebView1.LoadCompleted, WebView0.LoadCompleted
        Dim Sbj As String : Sbj = e.Url.ToString
        ' Loads of this placeholder address carry no page and are ignored.
        If Sbj = "javascript:false" Then Exit Sub
        On Error GoTo Fault
        ' Loads whose address contains PrintPDF are sent to the Fault label instead of the page
        ' checks below.
        If InStr(1, Sbj, "PrintPDF") Then GoTo Fault
        ' The checks below use the main view's address, not the event's, so a load in the popup
        ' view re-runs them against the main page.
        If Microsoft.VisualBasic.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebView(0).Url, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            If YekaCod = 1 Then Exit Sub
            YekaCod = YekaCod + 1
            ' The fixed prefix is 29 characters, so the token starts at character 30 and takes 24
            ' characters, ending just before the "))" that follows it.
            UniqeCon = Mid$(WebView(0).Url, 30, 24)
            ' Credentials come from fields 2 and 3, passed through JsEscape before being placed
            ' inside the quoted script string.
            WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName')[0].value = '" & JsEscape(Trim(Rslt.Fields(2).Value)) & "';")
            WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password')[0].value = '" & JsEscape(Trim(Rslt.Fields(3).Value)) & "';")
            ' The extra checkbox is clicked only when the second character of field 4 is 1.
            If Val(Mid(Rslt.Fields(4).Value, 2, 1)) = 1 Then
                ElemArr = WebView(0).GetDOMWindow.Document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox")
                If ElemArr.Length <> 0 Then
                    ElemArr(0).InvokeFunction("click")
                End If
            End If
            ElemArr = WebView(0).GetDOMWindow.Document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login")
            If ElemArr.Length <> 0 Then ElemArr(0).InvokeFunction("click")
        End If
        ' After a successful login the site lands on its default page; the support page is then
        ' requested with the saved session token.
        If Microsoft.VisualBasic.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebView(0).Url, 15) = "))/Default.aspx" Then
            If YekaCod = 2 Then Exit Sub
            YekaCod = YekaCod + 1
            WebView(0).LoadUrl("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Support/SupportEmploymentProgram.aspx")
        End If
        If Microsoft.VisualBasic.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(" And Mid$(WebView(0).Url, 54, 40) = "))/Support/SupportEmploymentProgram.aspx" Then
            ' Runs a stage only when the event's address matches the main view's in its first 83
            ' characters (prefix, token and page path), so loads in other frames or views do not
            ' advance FrstTm.
            If Microsoft.VisualBasic.Left(WebView(0).Url, 83) <> Microsoft.VisualBasic.Left(Sbj, 83) Then Exit Sub
            ' Each stage sets a value and fires onchange, which reloads the page; the next load
            ' then runs the next stage.
            Select Case FrstTm
                Case 0
                    ' Field 1 is converted with Val, so a value with leading digits such as "12A"
                    ' sends 12.
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$PararthmaSelection$PararthmaListEdit')[0].value = '" & Val(Trim(Rslt.Fields(1).Value)) & "';")
                    ElemArr = WebView(0).GetDOMWindow.Document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$PararthmaSelection$PararthmaListEdit")
                    If ElemArr.Length <> 0 Then ElemArr(0).InvokeFunction("onchange")
                Case 1
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$SKYpobolesList')[0].value = '" & 106 & "';")
                    ElemArr = WebView(0).GetDOMWindow.Document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$SKYpobolesList")
                    If ElemArr.Length <> 0 Then ElemArr(0).InvokeFunction("onchange")
                Case 2
                    ' Only the first 9 characters of field 0 are sent. Stage 2 fires no change
                    ' event, so stage 3 waits for the next load.
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$AfmErgazom')[0].value = '" & Microsoft.VisualBasic.Left(Rslt.Fields(0).Value, 9) & "';")
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$ProgrammaOAEDSelectionList')[0].value = '" & 86 & "';")
                Case 3
                    ' FrstTm is moved past stage 3 before DoEvents, so a load event handled during
                    ' DoEvents cannot run this stage again; with the increment below it ends at 5,
                    ' where no stage matches.
                    FrstTm = 4
                    System.Windows.Forms.Application.DoEvents()
                    '--------------------------------------------
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$AmkaEdit')[0].value = '" & Rslt.Fields(5).Value & "';")
                    FindViewFld(WebView(0), Rslt, "ctl00_ctl00_ContentHolder_ContentHolder_SupportEmploymentProgramControl_SupportEmploymentProgramView_EponimoBox", 8)
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$OnomaBox')[0].value = '" & JsEscape("" & Rslt.Fields(7).Value) & "';")
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$OnomaPateraBox')[0].value = '" & JsEscape("" & Rslt.Fields(8).Value) & "';")
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$OnomaMiterasBox')[0].value = '" & JsEscape("" & Rslt.Fields(9).Value) & "';")
                    '--------------------------------------------
                    WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportEmploymentProgramControl_SupportEmploymentProgramView_DateBirthEdit').value = '" & Mid(Rslt.Fields(10).Value, 1, 2) & "/" & Mid(Rslt.Fields(10).Value, 3, 2) & "/" & Mid(Rslt.Fields(10).Value, 5, 4) & "';")
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$DateBirthEdit')[0].value = '" & Mid(Rslt.Fields(10).Value, 1, 2) & "/" & Mid(Rslt.Fields(10).Value, 3, 2) & "/" & Mid(Rslt.Fields(10).Value, 5, 4) & "';")
                    WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_SupportEmploymentProgramControl_SupportEmploymentProgramView_DateBirthEdit_p').value = '" & Mid(Rslt.Fields(10).Value, 5, 4) & "-" & Mid(Rslt.Fields(10).Value, 3, 2) & "-" & Mid(Rslt.Fields(10).Value, 1, 2) & "-0-0-0-0';")
                    Elem = WebView(0).GetDOMWindow.Document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportEmploymentProgramControl_SupportEmploymentProgramView_DateBirthEdit")
                    ' Focusing the visible date box follows setting all three date values.
                    Elem.InvokeFunction("focus")
                    '--------------------------------------------
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$BankSelectionSelection$ParameterList')[0].value = '" & Trim(Rslt.Fields(11).Value) & "';")
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$BankSelectionSelection$ParameterHidden')[0].value = '" & Trim(Rslt.Fields(11).Value) & "';")
                    ElemArr = WebView(0).GetDOMWindow.Document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$BankSelectionSelection$ParameterList")
                    ' Focus and mouse-over are fired on the bank list after its visible and hidden
                    ' values are set to field 11.
                    If ElemArr.Length <> 0 Then ElemArr(0).InvokeFunction("focus") : ElemArr(0).InvokeFunction("onmouseover")
                    '--------------------------------------------
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$IBANBox')[0].value = '" & Trim(Rslt.Fields(12).Value) & "';")
                    '--------------------------------------------
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$CheckAfmProswpoyEdit')[0].value = '" & Trim(Rslt.Fields(13).Value) & "';")
                    ElemArr = WebView(0).GetDOMWindow.Document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$CheckAfmProswpoyButton")
                    If ElemArr.Length <> 0 Then
                        ' Clicking the check button sends the value from field 13; DoEvents lets
                        ' the click be processed before the handler returns.
                        ElemArr(0).InvokeFunction("click")
                        System.Windows.Forms.Application.DoEvents()
                    End If
                    '--------------------------------------------
            End Select
            ' Advances to the next stage for every matching load, including loads after the last
            ' stage.
            FrstTm = FrstTm + 1
        End If
        ' Landing on the plain login page, e.g. after logout, closes the form.
        If Microsoft.VisualBasic.Left(Sbj, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(Sbj, 13) = "))/login.aspx" Then Call Me.Close()
        Exit Sub
Fault:
        ' Any runtime error resumes at the statement after the one that failed, so one missing
        ' element does not stop the other steps.
        Resume Next : On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Handles only windows opened by the main view; they are shown in the second control.
    ''' </summary>
    Private Sub WebView_NewWindow(sender As Object, e As EO.WebBrowser.NewWindowEventArgs) Handles WebView0.NewWindow
        On Error GoTo Fault
        ' The second view is blanked and given time before its control is switched to the new
        ' window's view.
        WebView(1).LoadUrl("about:blank") : Call Delay(3)
        WebCtrl(1).WebView = e.WebView
        ' The array entry is replaced so later uses of WebView(1) reach the popup's view.
        WebView(1) = e.WebView()
        e.Accepted = True
        ' The popup is brought to the front, which also disables printing.
        Zord = 1 : Call FixOrder()
        Exit Sub
Fault:
        ' Errors while switching views are skipped and execution continues with the next
        ' statement.
        Resume Next : On Error GoTo 0
    End Sub
End Class
