' Drives an embedded browser through the login and a report form of a remote e-services site,
' using credentials and codes read for one company record. Load queries the record and starts
' navigation. From then on WebView_LoadCompleted acts as a state machine keyed on the current URL:
' YekaCod guards the login and home-page steps, and FrstTm counts the postbacks of the report
' page. Popups opened by the main view are moved into the second browser control, and FixOrder
' uses Zord to choose which control is shown. Closing logs out first unless the view is still on a
' login page, and DispOk keeps the close raised by the logout page from repeating it.
Option Strict Off
Option Explicit On
Imports System.Diagnostics.Process
Imports Microsoft.VisualBasic.Compatibility
Imports EO.WebBrowser
Imports EO.WebBrowser.DOM
Imports EO.WebBrowser.ContextMenu
Imports EO.WebBrowser.WinFormControl

Public Class IntAnebol
    ''' <summary>
    ''' Rslt holds the single company row, and its fields are read by position: 0 user name, 1
    ''' password, 2 tax number, 3 branch code.
    ''' </summary>
    Dim Rslt As ADODB.Recordset = New ADODB.Recordset, Erslt As ADODB.Recordset = New ADODB.Recordset
    Dim CalcKin As Kinrec
    ''' <summary>
    ''' In VB.NET, FrstTm, Zord and YekaCod all take the trailing As Byte. Zord is 0 for the main
    ''' view and 1 for the popup view.
    ''' </summary>
    Dim UniqeCon As String, FrstTm, Zord, YekaCod As Byte
    ''' <summary>
    ''' DispOk is set once logout has been started, so a later FormClosing skips the logout step.
    ''' </summary>
    Dim DispOk As Boolean
    Dim ElemArr() As EO.WebBrowser.DOM.Element
    Dim Elem As EO.WebBrowser.DOM.Element
    ''' <summary>
    ''' These arrays alias the designer controls so code can index them by Zord. NewWindow replaces
    ''' only the slot at index 1.
    ''' </summary>
    Dim WebCtrl() As EO.WinForm.WebControl
    Dim WebView() As EO.WebBrowser.WebView

    Private Sub IntAnebol_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' With no matching company row, the form closes itself as soon as it is shown.
        If Rslt.RecordCount <= 0 Then Exodos() : Exit Sub

    End Sub

    Private Sub IntAnebol_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' DispOk is True when logout already ran, for example when the post-logout login page
        ' calls Close again.
        If DispOk = True Then Exit Sub
        If Rslt.RecordCount Then
            ' Either login-page URL form means no one is logged in, so no logout click is sent.
            If ((Strings.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(WebView(0).Url, 13) = "))/login.aspx")) _
             Or ((Strings.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(") _
             And (Strings.Right(WebView(0).Url, 27) = "))/login.aspx?ReturnUrl=%2f")) _
             Then
            Else
                ' DispOk is set before the click because the logout navigation reaches
                ' LoadCompleted, which calls Close again.
                DispOk = True
                Elem = WebView(0).GetDOMWindow.document.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If Not IsNothing(Elem) Then Elem.InvokeFunction("click")
                Delay(3)
            End If
        End If
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing : Call MyBase.Dispose()
    End Sub

    Private Sub Exodos()
        ' BeginInvoke defers Close until the current event handler has returned, which makes it
        ' usable from Activated and key handling.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Close))
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Escape
                ' Returning True marks Escape as consumed. The close itself runs later through
                ' Exodos.
                ProcessCmdKey = True
                Exodos()
        End Select
    End Function

    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        Zord = 0
        Call FixOrder()
    End Sub

    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        Zord = 1
        Call FixOrder()
    End Sub

    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        ' Printing applies only to the main view. FixOrder also disables the button while the
        ' popup is in front.
        If Zord = 0 Then WebView(0).Print()
    End Sub

    Private Sub IntAnebol_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Close()
        End Select
    End Sub

    Private Sub IntAnebol_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Resets the navigation counters so each opening of the form runs the whole login sequence
        ' from the start.
        FrstTm = 0 : YekaCod = 0 : DispOk = False
        WebCtrl = {WebCtrl0, WebCtrl1}
        WebView = {WebView0, WebView1}

        ' Sizes the form to four fifths of Main, converting through twips. The height adds room
        ' for the button row plus 40 twips.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
        Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)

        UniqeCon = ""
        Zord = 0
        Call FixOrder()
        ' EntRec supplies the company code in characters 1–10 and Ycode in characters 11–14.
        ' Single quotes are doubled so the values stay inside the SQL literals.
        Rslt.Open("Select CikaCode,CikaPass,Yafm,Ypar From Company " & _
                  "Inner Join Ypo On Company.Ccode=Ypo.Ccode " & _
                  "Where Company.Ccode='" & Replace(Trim(Mid(EntRec, 1, 10)), "'", "''") & "'" & _
                  " And Ycode='" & Replace(Trim(Mid(EntRec, 11, 4)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' A keyset cursor makes RecordCount available. The Activated and FormClosing
        ' handlers rely on it.
        If Rslt.RecordCount > 0 Then Rslt.MoveFirst() : Call SendData() Else Call ErrMess(18, "", "", 0)
    End Sub

    Private Sub IntAnebol_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then
            WebCtrl0.Top = 0
            WebCtrl0.Left = 0
            WebCtrl0.Width = Me.ClientRectangle.Width
            ' Each browser control fills the client area except for a band of the button height
            ' plus 40 twips. The buttons sit 20 twips up from the bottom, inside that band.
            WebCtrl0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
            WebCtrl1.Top = 0
            WebCtrl1.Left = 0
            WebCtrl1.Width = Me.ClientRectangle.Width
            WebCtrl1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
            PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
            PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
            NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        End If
    End Sub

    Private Sub SendData()
        On Error GoTo L0
        ' Only the first navigation starts here. Every later step happens in LoadCompleted as each
        ' page finishes loading.
        WebView(0).LoadUrl("https://eservices.yeka.gr")
        GoTo L1
' A navigation error shows its message and closes the form.
L0:     Dim EM As Object = MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Call Close()
        Exit Sub
L1:     On Error GoTo 0
    End Sub

    Private Sub FixOrder()
        Select Case Zord
            Case 0
                ' Both controls occupy the same rectangle, so z-order alone decides which one is
                ' visible.
                WebCtrl(0).BringToFront() : WebCtrl(1).SendToBack() : PrtBut.Enabled = True
            Case 1
                WebCtrl(0).SendToBack() : WebCtrl(1).BringToFront() : PrtBut.Enabled = False
        End Select
    End Sub

    Private Sub WebView_LoadCompleted(ByVal sender As Object, ByVal e As LoadCompletedEventArgs) Handles WebView0.LoadCompleted, WebView1.LoadCompleted
        Dim Adr As String = e.Url.ToString()
        ' Loads of this placeholder address carry no page and are ignored.
        If Adr = "javascript:false" Then Exit Sub
        ' Errors from missing page elements resume at the next statement, so one failed step does
        ' not end the handler.
        On Error GoTo L0
        ' PDF print pages skip all automation.
        If InStr(1, Adr, "PrintPDF") Then GoTo L1
        If ((Strings.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(") _
          And (Strings.Right(WebView(0).Url, 27) = "))/login.aspx?ReturnUrl=%2f")) _
          Then
            ' YekaCod lets the login step run once. A second load of the login page does not
            ' resubmit credentials.
            If YekaCod = 1 Then Exit Sub Else YekaCod = YekaCod + 1
            ' The URL begins with a 29-character prefix ending in "(S(", so the 24 characters from
            ' position 30 are the session token. It is reused to build the Rapid.aspx address.
            UniqeCon = Mid(WebView(0).Url, 30, 24)
            ' JsEscape is applied to values placed inside the single-quoted script literals.
            WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName')[0].value = '" & JsEscape(Trim(Rslt(0).Value)) & "';")
            WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password')[0].value = '" & JsEscape(Trim(Rslt(1).Value)) & "';")
            ElemArr = WebView(0).GetDOMWindow.document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login")
            ElemArr(0).InvokeFunction("click")
        End If
        If (Strings.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(WebView(0).Url, 15) = "))/Default.aspx") Then
            ' YekaCod moves from 1 to 2 here, so the redirect to Rapid.aspx happens once per
            ' session.
            If YekaCod = 2 Then Exit Sub Else YekaCod = YekaCod + 1
            WebView(0).LoadUrl("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Support/Rapid.aspx")
        End If
        If ((Strings.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(WebView(0).Url, 21) = "))/Support/Rapid.aspx")) And FrstTm < 5 Then
            ' Each step below changes a control whose postback reloads the page, so FrstTm
            ' advances once per load and each load runs the next step. FrstTm reaches 5 at most,
            ' because the step-3 branch stops advancing at 4.
            If FrstTm <= 2 Then
                If FrstTm = 0 Then
                    ' Val turns the stored branch code into a number. For example, " 02" becomes
                    ' 2. The onchange call then triggers the page's own postback.
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$RapidControl$RapidView$PararthmaSelection$PararthmaListEdit')[0].value = '" & Val(Trim(Rslt(3).Value)) & "';")
                    ElemArr = WebView(0).GetDOMWindow.document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$RapidControl$RapidView$PararthmaSelection$PararthmaListEdit")
                    ElemArr(0).InvokeFunction("onchange")
                End If
                If FrstTm = 1 Then
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$RapidControl$RapidView$SKYpobolesList')[0].value = '" & 146 & "';")
                    ElemArr = WebView(0).GetDOMWindow.document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$RapidControl$RapidView$SKYpobolesList")
                    ElemArr(0).InvokeFunction("onchange")
                End If
                If FrstTm = 2 Then
                    Elem = WebView(0).GetDOMWindow.document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_RapidControl_RapidView_DateFromToWeekFromEdit")
                    Elem.InvokeFunction("focus")
                    ' Weekday with Monday first runs 1–7. For a Wednesday, the value is 3, so From
                    ' is Sdate−9, the Monday of the previous week. To is Sdate−3, the Sunday just
                    ' past.
                    WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_RapidControl_RapidView_DateFromToWeekFromEdit').value = '" & Format(Sdate.AddDays(-Weekday(Sdate, FirstDayOfWeek.Monday) - 6), "dd/MM/yyyy") & "';")
                    ' Each date is written to three fields: the visible text box, its base
                    ' element, and a hidden _p field. The focus call comes before the writes.
                    WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_RapidControl_RapidView_DateFromToWeekFromEdit').value = '" & Format(Sdate.AddDays(-Weekday(Sdate, FirstDayOfWeek.Monday) - 6), "dd/MM/yyyy") & "';")
                    ' The hidden field takes year-month-day-0-0-0-0 with no zero padding. For
                    ' example, May 6 becomes "-5-6-".
                    WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_RapidControl_RapidView_DateFromToWeekFromEdit_p').value = '" & Year(Sdate.AddDays(-Weekday(Sdate, FirstDayOfWeek.Monday) - 6)) & "-" & Month(Sdate.AddDays(-Weekday(Sdate, FirstDayOfWeek.Monday) - 6)) & "-" & DateAndTime.Day(Sdate.AddDays(-Weekday(Sdate, FirstDayOfWeek.Monday) - 6)) & "-0-0-0-0';")
                    Application.DoEvents()
                    Elem = WebView(0).GetDOMWindow.document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_RapidControl_RapidView_DateFromToWeekToEdit")
                    Elem.InvokeFunction("focus")
                    WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_RapidControl_RapidView_DateFromToWeekToEdit').value = '" & Format(Sdate.AddDays(-Weekday(Sdate, FirstDayOfWeek.Monday)), "dd/MM/yyyy") & "';")
                    WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_RapidControl_RapidView_DateFromToWeekToEdit').value = '" & Format(Sdate.AddDays(-Weekday(Sdate, FirstDayOfWeek.Monday)), "dd/MM/yyyy") & "';")
                    WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_RapidControl_RapidView_DateFromToWeekToEdit_p').value = '" & Year(Sdate.AddDays(-Weekday(Sdate, FirstDayOfWeek.Monday))) & "-" & Month(Sdate.AddDays(-Weekday(Sdate, FirstDayOfWeek.Monday))) & "-" & DateAndTime.Day(Sdate.AddDays(-Weekday(Sdate, FirstDayOfWeek.Monday))) & "-0-0-0-0';")
                    Application.DoEvents()
                End If
                ' The GoTo skips the step-3 block and the login-page check for this load.
                FrstTm = FrstTm + 1
                GoTo L1
            Else
                If FrstTm = 3 Then
                    ' FrstTm is advanced before the tab lookup, so this step runs only once even
                    ' if the tab is missing.
                    FrstTm = FrstTm + 1
                    Elem = WebView(0).GetDOMWindow.document.getElementById("StoixeiaRapidEkproswpouTabId")
                    If IsNothing(Elem) Then Exit Sub
                    Elem.InvokeFunction("click")
                    Application.DoEvents()
                    If Trim(Rslt(2).Value) <> "" Then
                        ' Only the first 9 characters of the stored tax number are entered. The
                        ' check button then submits it.
                        WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_RapidControl_StoixeiaRapidEkproswpou_StoixeiaRapidEkproswpouView_CheckAfmProswpoyEdit').value = '" & Trim(Strings.Left(Rslt(2).Value, 9)) & "';")
                        Elem = WebView(0).GetDOMWindow.document.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_RapidControl_StoixeiaRapidEkproswpou_StoixeiaRapidEkproswpouView_CheckAfmProswpoyEdit")
                        Elem.InvokeFunction("focus")
                        ElemArr = WebView(0).GetDOMWindow.document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$RapidControl$StoixeiaRapidEkproswpou$StoixeiaRapidEkproswpouView$CheckAfmProswpoyButton")
                        ElemArr(0).InvokeFunction("click")
                        Application.DoEvents()
                    End If
                End If
            End If

        End If
        ' This uses the loaded address, not the main view's URL. A plain login page, such as the
        ' one shown after logout, closes the form.
        If ((Strings.Left(Adr, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(Adr, 13) = "))/login.aspx")) Then Call Close()
        GoTo L1
L0:
        ' Resume Next goes on after the failing statement and can still reach the close check and
        ' L1.
        Resume Next
L1:
        On Error GoTo 0
    End Sub

    Private Sub WebView_NewWindow(ByVal sender As Object, ByVal e As NewWindowEventArgs) Handles WebView0.NewWindow
        On Error GoTo L0
        ' The old contents of the second view are cleared before it is replaced.
        WebView(1).LoadUrl("about:blank")
        Delay(3)
        ' The popup's view is placed in the second control and in the array slot. The WebView1
        ' field keeps its original object, so the LoadCompleted wiring applies to that object.
        WebCtrl(1).WebView = e.WebView
        WebView(1) = e.WebView
        ' Accepting keeps the popup inside the form instead of a separate window. Zord 1 then
        ' brings it to the front and disables printing.
        e.Accepted = True
        Zord = 1
        Call FixOrder()
        On Error GoTo 0
        Exit Sub
L0:
        Resume Next
    End Sub

End Class
