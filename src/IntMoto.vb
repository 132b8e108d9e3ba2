' A form with two overlapping web browser controls fills in a usage registration on the e-services
' site for one employee, using data from that employee's database record. Load reads the single
' row keyed by Gcode(11) into Rslt and points browser 0 at the site. Each DocumentComplete then
' advances a small state machine: YekaCod covers the login and landing pages, and FrstTm covers
' six steps on the usage page. Pop-up and PDF windows go to browser 1, and Zord with FixOrder
' decides which browser is in front. Closing clicks the site's logout link once before the form is
' disposed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class IntMoto
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Columns are read by position in DocumentComplete, so the SELECT order matters: 1 Eafm, 2
	''' Ypar, 3 CikaCode, 4 CikaPass, 5 Ores, 6 Lmemo, 7 Yafm, 8 Eepon, 9 Eonoma, 10 EonomPat, 11
	''' Emoto, 12 Eown.
	''' </summary>
	Private Rslt As New ADODB.Recordset
    Private Erslt As New ADODB.Recordset
	Private CalcKin As Lbprog.Kinrec
	''' <summary>
	''' Set True just before logout is attempted, so any later FormClosing returns at once and the
	''' logout steps run at most once.
	''' </summary>
	Private DispOk As Boolean
    ''' <summary>
    ''' Holds the 24 characters that follow the 29-character "(S(" prefix of the login URL. They are
    ''' reused to build the usage-page address inside the same session.
    ''' </summary>
    Private UniqeCon As String
    ''' <summary>
    ''' Step counter for the usage page, from 0 to 5. Each matching page completion runs one step
    ''' and adds 1, and once the counter reaches 6 the steps stop running.
    ''' </summary>
    Private FrstTm As Byte
    ''' <summary>
    ''' 0 puts browser 0 in front with printing enabled; 1 puts browser 1 in front with printing
    ''' disabled.
    ''' </summary>
    Private Zord As Byte
    ''' <summary>
    ''' Counts login stages: 1 after the credentials are submitted and 2 after moving on to the
    ''' usage page. This stops the same page from being handled twice when it completes again.
    ''' </summary>
    Private YekaCod As Byte

    ''' <summary>
    ''' Aliases for the designer controls WebBr0 and WebBr1, filled in Load, so code can pick a
    ''' browser by index.
    ''' </summary>
    Private WebBr() As AxSHDocVw.AxWebBrowser
    Private Sub IntMoto_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' A zero count means Load found no row, so the form closes itself as soon as it is shown.
        If Rslt.RecordCount <= 0 Then : Exodos() : End If
    End Sub

    ''' <summary>
    ''' Logout is skipped when there is no record or browser 0 is still on a login page, because no
    ''' session exists then.
    ''' </summary>
    Private Sub IntMoto_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DispOk Then Exit Sub
        Dim IDoc As MSHTML.HTMLDocument
        Dim ILgText As MSHTML.HTMLAnchorElement
        If Rslt.RecordCount = 0 Then GoTo Exx
        ' The first 29 characters match the fixed site prefix and the last 13 match the page name.
        ' The session text in between is not checked.
        If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") Then GoTo Exx
        If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then GoTo Exx
        DispOk = True
        IDoc = WebBr(0).Document()
        ILgText = IDoc.getElementById("ctl00_ctl00_ContentHolder_Logout") : If ILgText IsNot Nothing Then ILgText.click()
        ' The Delay call sits between the logout click and Dispose.
        Delay(3)
Exx:
        ' Runs on both paths, so the recordset is closed whether or not logout happened.
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing
        Me.Dispose()
    End Sub

    Private Sub Exodos()
        ' BeginInvoke queues Close to run after the current handler returns, instead of closing
        ' from inside Activated or the key handler.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Close))
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Escape is marked handled and closes the form. Any other key returns False, the Boolean
        ' default, and the base class is not called.
        If keyData = Keys.Escape Then ' Close Window on Escape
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

    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        ' Printing only targets browser 0, and FixOrder disables the button whenever Zord is 1.
        If Zord = 0 Then
            WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
            ' PROMPTUSER shows the print dialog instead of printing straight away.
            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End If
    End Sub

    Private Sub IntMoto_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then eventArgs.Handled = True : Me.Close()
    End Sub

    Private Sub IntMoto_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        FrstTm = 0 : YekaCod = 0 : DispOk = False
        ReDim WebBr(1)
        WebBr(0) = WebBr0 : WebBr(1) = WebBr1
        ' Width is 4/5 of Main's width, computed in twips. For example, Main at 15000 twips gives
        ' 12000 twips, which is 800 pixels at 15 twips per pixel.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(My.Forms.Main.Width) / 5)
        ' The extra button height plus 40 twips leaves room for the button row under the browsers.
        Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(My.Forms.Main.Height) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        UniqeCon = ""
        Zord = 0
        Call FixOrder()
        ' Characters 1–10 of Gcode(11) give Ccode and characters 11–20 give Ecode. Both are
        ' trimmed and have quotes doubled. The static cursor makes RecordCount usable by the
        ' checks in this form.
        Rslt.Open("Select Ecode,Eafm,Ypar,CikaCode,CikaPass,(Select Oores From Orario Where Orario.Ocode=Ergaz.Eorario) As Ores,Lmemo,Yafm,Eepon,Eonoma,EonomPat,Emoto,Eown From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode  Where Ergaz.Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ergaz.Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Rslt.MoveFirst()
            Call SendData()
        Else
            ' Only reports the error; the Activated handler then closes the form because
            ' RecordCount is 0.
            ErrMess(18, "", "", 0) : Exit Sub
        End If
    End Sub

    Private Sub IntMoto_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' Skipped when minimized, because the client height would be near zero and the browser
        ' heights negative.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' Both browsers fill the same area and differ only in z-order, leaving the button height
        ' plus 40 twips free at the bottom.
        WebBr0.Top = 0 : WebBr0.Left = 0 : WebBr0.Width = Me.ClientRectangle.Width : WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        WebBr1.Top = 0 : WebBr1.Left = 0 : WebBr1.Width = Me.ClientRectangle.Width : WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        ' Buttons sit 20 twips above the bottom edge, inside the 40-twip strip kept free under the
        ' browsers.
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
    End Sub

    ''' <summary>
    ''' Only starts navigation; all form filling happens later as pages complete in
    ''' WebBr_DocumentComplete.
    ''' </summary>
    Private Sub SendData()
        On Error GoTo Err_

        WebBr(0).Navigate("https://eservices.yeka.gr")
        WebBr(0).Silent = True

        Exit Sub

Err_:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") : Me.Close() : Exit Sub

    End Sub

    Private Sub FixOrder()
        ' Both browsers cover the same area, so z-order alone decides which one is visible.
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
    ''' Every page or frame load on either browser comes here. The URL checks and the counters
    ''' choose at most one action per completion, and with Resume Next any failing DOM step is
    ''' skipped so execution continues.
    ''' </summary>
    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete
        Dim Zwnhmenos As String
        Dim URL As String = eventArgs.uRL.ToString
        ' Frames loaded as "javascript:false" are ignored so that they do not advance any counter.
        If URL = "javascript:false" Then Exit Sub
        On Error GoTo Err_
        If Not (InStr(1, URL, "PrintPDF") = 0) Then GoTo Exx

        ' Login page: the user name comes from Fields(3) and the password from Fields(4). The
        ' branch box is ticked only when the second character of Fields(6) evaluates to 1.
        If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
            If YekaCod = 1 Then Exit Sub
            YekaCod += 1
            UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
            Dim DHTMLDoc As MSHTML.HTMLDocument = WebBr(0).Document()
            DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields(3).Value)
            DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields(4).Value)
            If Val(Mid(Rslt.Fields(6).Value, 2, 1)) = 1 Then
                Dim But1 As MSHTML.HTMLInputElement = DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                But1.click()
            End If
            Dim But As MSHTML.HTMLInputElement = DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            But.click()
        End If
        ' After login the landing page loads, and browser 0 is sent to the usage page inside the
        ' same session.
        If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx") Then
            If YekaCod = 2 Then Exit Sub
            YekaCod += 1
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Bikes/BikeUsage.aspx")
        End If
        If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 23) = "))/Bikes/BikeUsage.aspx") And FrstTm < 6 Then
            ' The completed URL must match browser 0's location in its first 76 characters, so
            ' completions from sub-frames do not consume a step.
            If Not (VB.Left(WebBr(0).LocationURL, 76) = VB.Left(URL, 76)) Then GoTo Exx
            Dim DHTMLDoc As MSHTML.HTMLDocument = WebBr(0).Document()
            Select Case FrstTm
                Case 0
                    ' Setting the list value and calling onchange posts back the page, and that
                    ' postback's completion triggers the next step.
                    DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageView$PararthmaSelection$PararthmaListEdit").item(0).value = Val(Trim(Rslt.Fields(2).Value))
                    DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageView$PararthmaSelection$PararthmaListEdit").item(0).onchange()
                    FrstTm += 1 : GoTo Exx
                Case 1
                    DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageView$SKYpobolesList").item(0).value = 111
                    DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageView$SKYpobolesList").item(0).onchange()
                    FrstTm += 1 : GoTo Exx
                Case 2
                    ' Does nothing except wait for one more page completion before the next step.
                    FrstTm += 1 : GoTo Exx
                Case 3
                    DHTMLDoc.getElementById("StoixeiaBikeUsageEkproswpouTabId").click()
                    DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$StoixeiaBikeUsageEkproswpou$StoixeiaBikeUsageEkproswpouView$CheckAfmProswpoyEdit").item(0).Value = Trim(Rslt.Fields(7).Value)
                    ' DoEvents lets the page react to the tab click and the typed value before the
                    ' check button is clicked.
                    System.Windows.Forms.Application.DoEvents()
                    DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$StoixeiaBikeUsageEkproswpou$StoixeiaBikeUsageEkproswpouView$CheckAfmProswpoyButton").item(0).Click()
                    FrstTm += 1 : GoTo Exx
                Case 4
                    DHTMLDoc.getElementById("BikeUsageRegisterTabId").click()
                    DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageRegister$AddButton").item(0).Click()
                    FrstTm += 1 : GoTo Exx
                Case 5
                    ' A value of 1 in Fields(12) fills the employee's tax number, using the first
                    ' 9 characters of Eafm, and the three name fields.
                    If Rslt.Fields(12).Value = 1 Then
                        DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageRegister$BikeUsageRegister$BikeUsageRegisterView$AfmErgazomenouEdit").item(0).Value = VB.Left(Rslt.Fields(1).Value, 9)
                        DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageRegister$BikeUsageRegister$BikeUsageRegisterView$EponimoErgazomenouEdit").item(0).Value = Trim(Rslt.Fields(8).Value)
                        DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageRegister$BikeUsageRegister$BikeUsageRegisterView$OnomaErgazomenouEdit").item(0).Value = Trim(Rslt.Fields(9).Value)
                        DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageRegister$BikeUsageRegister$BikeUsageRegisterView$OnomaPateraEdit").item(0).Value = Trim(Rslt.Fields(10).Value)
                    End If
                    DHTMLDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_BikeUsageControl_BikeUsageRegister_BikeUsageRegister_BikeUsageRegisterView_DateEnarxisEdit").Focus()
                    ' The same Sdate is written to three inputs of one date widget in two formats.
                    ' The "_p" input takes year-month-day without zero padding, followed by
                    ' "-0-0-0-0".
                    DHTMLDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_BikeUsageControl_BikeUsageRegister_BikeUsageRegister_BikeUsageRegisterView_DateEnarxisEdit").Value = Format(Sdate, "dd/MM/yyyy")
                    DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageRegister$BikeUsageRegister$BikeUsageRegisterView$DateEnarxisEdit").item(0).Value = Format(Sdate, "dd/MM/yyyy")
                    DHTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_BikeUsageControl_BikeUsageRegister_BikeUsageRegister_BikeUsageRegisterView_DateEnarxisEdit_p").item(0).Value = Year(Sdate) & "-" & Month(Sdate) & "-" & VB.Day(Sdate) & "-0-0-0-0"
                    ' Ores stores day slots 10 characters apart, indexed by a Monday-first
                    ' weekday. For a Wednesday, d=3, so the slot is characters 21–25, with a
                    ' fallback to characters 91–95, 70 characters further on.
                    If Not Trim(Mid(Rslt.Fields(5).Value, (Weekday(Sdate, FirstDayOfWeek.Monday) - 1) * 10 + 1, 5)) = "" Then
                        Zwnhmenos = Trim(Mid(Rslt.Fields(5).Value, (Weekday(Sdate, FirstDayOfWeek.Monday) - 1) * 10 + 1, 5))
                    End If
                    If Zwnhmenos = "" And Not Trim(Mid(Rslt.Fields(5).Value, (Weekday(Sdate, FirstDayOfWeek.Monday) - 1) * 10 + 71, 5)) = "" Then Zwnhmenos = Trim(Mid(Rslt.Fields(5).Value, (Weekday(Sdate, FirstDayOfWeek.Monday) - 1) * 10 + 71, 5))
                    DHTMLDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_BikeUsageControl_BikeUsageRegister_BikeUsageRegister_BikeUsageRegisterView_HourEnarxisEdit").Focus()
                    DHTMLDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_BikeUsageControl_BikeUsageRegister_BikeUsageRegister_BikeUsageRegisterView_HourEnarxisEdit").Value = Zwnhmenos
                    DHTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_BikeUsageControl_BikeUsageRegister_BikeUsageRegister_BikeUsageRegisterView_HourEnarxisEdit_p").item(0).Value = Zwnhmenos
                    ' The name-based input takes the time without its separator: "08:30" gives
                    ' "0830".
                    DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageRegister$BikeUsageRegister$BikeUsageRegisterView$HourEnarxisEdit").item(0).Value = VB.Left(Zwnhmenos, 2) & VB.Right(Zwnhmenos, 2)
                    DHTMLDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_BikeUsageControl_BikeUsageRegister_BikeUsageRegister_BikeUsageRegisterView_HourEnarxisEdit").mouseover()
                    System.Windows.Forms.Application.DoEvents()
                    DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageRegister$BikeUsageRegister$BikeUsageRegisterView$CommentsEdit").item(0).Focus()
                    DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageRegister$BikeUsageRegister$BikeUsageRegisterView$OwnerList").item(0).Focus()
                    ' Fields(12) chooses the owner option: 0 selects one value and anything else
                    ' selects the other.
                    If Rslt.Fields(12).Value = 0 Then
                        DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageRegister$BikeUsageRegister$BikeUsageRegisterView$OwnerList").item(0).Value = "Ergodotis"
                    Else
                        DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageRegister$BikeUsageRegister$BikeUsageRegisterView$OwnerList").item(0).Value = "Ergazomenos"
                    End If
                    DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageRegister$BikeUsageRegister$BikeUsageRegisterView$LicencePlateEdit").item(0).Focus()
                    DHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$BikeUsageControl$BikeUsageRegister$BikeUsageRegister$BikeUsageRegisterView$LicencePlateEdit").item(0).Value = Trim(Rslt.Fields(11).Value)
                    System.Windows.Forms.Application.DoEvents()
            End Select
        End If
        ' A plain login page with no ReturnUrl appears after the session ends, so the form closes.
        If (VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(URL, 13) = "))/login.aspx") Then
            Me.Close()
        End If
        GoTo Exx

Err_:
        ' Resumes at the statement after the one that failed, so one missing page element does not
        ' abort the remaining steps.
        Resume Next
Exx:
    End Sub

    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr0.BeforeNavigate2, WebBr1.BeforeNavigate2
        Dim URL As String = eventArgs.uRL.ToString
        ' Any URL containing "PrintPDF" or "pdf" brings browser 1 to the front and disables
        ' printing. InStr here matches case as written.
        If InStr(1, URL, "PrintPDF") <> 0 Or InStr(1, URL, "pdf") <> 0 Then
            Zord = 1 : Call FixOrder()
        End If
    End Sub

    ''' <summary>
    ''' Only browser 0's pop-ups are captured. Handing back browser 1's Application object makes the
    ''' new window open inside browser 1.
    ''' </summary>
    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
        On Error GoTo Err_
        ' Browser 1 is blanked first, and Delay(5) runs before its Application object is handed
        ' back.
        WebBr(1).Navigate("about:blank") : Call Delay(5)
        eventArgs.ppDisp = WebBr(1).Application
        Exit Sub
Err_:
        Resume Next
    End Sub

    Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing
        ' When a pop-up window closes, browser 0 comes back to the front and browser 1 is cleared
        ' for the next pop-up.
        Zord = 0 : Call FixOrder()
        WebBr(1).Navigate("about:blank")
    End Sub

End Class
