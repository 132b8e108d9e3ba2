' Logs a company into the eservices.yeka.gr site in an embedded browser and then fills a form page
' there from one stored Company row. Load reads that row into Rslt for the code shown on CalcAdXen
' and, if it exists, SendData opens the site. Each DocumentComplete then matches the current URL
' and moves one step on, using YekaCod for the login steps and FrstTm for the form steps. PDF
' links and new windows are shown in the second browser, and Zord with FixOrder decides which
' browser is in front. When the form closes it first tries to log out of the site.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class InterAdXen
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Company row for the current code. Load opens it with a static cursor, Activated and
    ''' FormClosing test its RecordCount, and DocumentComplete reads it by field index, 0 to 5 in
    ''' the Select order.
    ''' </summary>
    Dim Rslt As New ADODB.Recordset
    ''' <summary>
    ''' Session token cut from the login URL, so that the form page is requested inside the same
    ''' (S(...)) session path.
    ''' </summary>
    Dim UniqeCon As String
    Dim RowNo As Long
    ''' <summary>
    ''' 0 puts WebBr(0) in front and enables printing; 1 puts WebBr(1) in front. FixOrder applies
    ''' the value.
    ''' </summary>
    Dim Zord As Byte
    ''' <summary>
    ''' Counts DocumentComplete events on the form page. At 0 it sets the list, up to 2 it only
    ''' counts, at 3 it fills the bank and representative fields, and at 4 it opens the employees
    ''' tab. From 5 on nothing more is done.
    ''' </summary>
    Dim FrstTm As Byte
    ''' <summary>
    ''' Login progress: 1 once the credentials are submitted and 2 once the form page is requested,
    ''' so each of these steps runs once.
    ''' </summary>
    Dim YekaCod As Byte
    ''' <summary>
    ''' Set when the logout is tried, so a later close request returns at once. One such request
    ''' comes from DocumentComplete when the logout lands on login.aspx.
    ''' </summary>
    Dim DispOk As Boolean
    Dim WebBr() As AxSHDocVw.AxWebBrowser


    ''' <summary>
    ''' Without a Company row the form closes itself as soon as it is shown.
    ''' </summary>
    Private Sub InterAdXen_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Rslt.RecordCount <= 0 Then Exodos()
    End Sub

    Private Sub InterAdXen_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim ISOLD As mshtml.HTMLDocument
        Dim CtrlObj As mshtml.HTMLAnchorElement

        If DispOk = True Then Exit Sub

        If Rslt.RecordCount <> 0 Then
            ' Logout is tried only when WebBr(0) is on neither form of the login URL. 29 is the
            ' length of the fixed prefix up to "(S(", and 13 and 27 are the lengths of the two
            ' endings.
            If Not (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") And Not (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
                DispOk = True
                ISOLD = WebBr(0).Document
                If ISOLD IsNot Nothing Then CtrlObj = ISOLD.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If CtrlObj IsNot Nothing Then
                    CtrlObj.click()
                    Delay(3)
                End If
            End If
        End If


        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing

        Me.Dispose()
    End Sub

    Private Sub Exodos()
        ' BeginInvoke posts Close, so it runs after the current Activated or key event has
        ' finished rather than inside it.
        BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub

    ''' <summary>
    ''' Escape closes the form through Exodos and returning True marks the key as handled. Every
    ''' other key returns False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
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
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        If Zord = 0 Then
            ' Only WebBr(0) is printed, and only while it is in front (Zord 0).
            WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End If
    End Sub

    Private Sub InterAdXen_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub InterAdXen_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        FrstTm = 0
        YekaCod = 0
        DispOk = False
        WebBr = New AxSHDocVw.AxWebBrowser() {WebBr0, WebBr1}
        ' The size is four fifths of the Main form, and the height also gets the button row plus
        ' 40 twips. For example, a Main height of 9000 twips gives 7200 twips plus the button.
        Me.Width = TwipsToPixelsX(4 * PixelsToTwipsX(CDbl(My.Forms.Main.Width)) / 5)
        Me.Height = TwipsToPixelsY((4 * PixelsToTwipsY(CDbl(My.Forms.Main.Height)) / 5) + PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = TwipsToPixelsY(150)
        Me.Left = TwipsToPixelsX(350)

        UniqeCon = ""
        Zord = 0
        ' Runs before the query, so WebBr(0) is already in front when navigation starts.
        FixOrder()
        ' Quotes are doubled so the company code stays one SQL literal. The static cursor is
        ' what makes RecordCount valid, and the recordset is read-only.
        Rslt.Open("Select CikaCode,CikaPass,Lmemo,Yafm,ClogTrap,Cmemo From Company Where Ccode='" & Replace(CalcAdXen.Ccode.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        ' Navigation starts only when the company exists; otherwise Activated closes the form.
        If Rslt.RecordCount > 0 Then
            SendData()
        End If

    End Sub

    Private Sub InterAdXen_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If Me.WindowState <> 1 Then
            With WebBr0
                .Top = 0
                .Left = 0
                .Width = Me.ClientRectangle.Width
                .Height = TwipsToPixelsY(PixelsToTwipsY(Me.ClientRectangle.Height) - PixelsToTwipsY(PrtBut.Height) - 40)
            End With
            With WebBr1
                .Top = 0
                .Left = 0
                .Width = Me.ClientRectangle.Width
                .Height = TwipsToPixelsY(PixelsToTwipsY(Me.ClientRectangle.Height) - PixelsToTwipsY(PrtBut.Height) - 40)
            End With
            PrtBut.Top = TwipsToPixelsY(PixelsToTwipsY(Me.ClientRectangle.Height) - PixelsToTwipsY(PrtBut.Height) - 20)
            PrevBut.Top = TwipsToPixelsY(PixelsToTwipsY(Me.ClientRectangle.Height) - PixelsToTwipsY(PrtBut.Height) - 20)
            NextBut.Top = TwipsToPixelsY(PixelsToTwipsY(Me.ClientRectangle.Height) - PixelsToTwipsY(PrtBut.Height) - 20)
        End If
    End Sub
    Private Sub SendData()

        On Error GoTo erdoz

        ' Only the site root is requested here. DocumentComplete drives everything after this by
        ' matching the URLs that follow.
        WebBr(0).Navigate("https://eservices.yeka.gr")

        ' Silent stops the browser from showing script error dialogs during the automated steps.
        WebBr(0).Silent = True
        Exit Sub

erdoz:
        ' Any failure to start is shown in a message box and the form is closed.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Call Me.Close()
    End Sub

    Private Sub FixOrder()
        Select Case Zord
            Case 0
                Me.WebBr(0).BringToFront()
                Me.WebBr(1).SendToBack()
                PrtBut.Enabled = True
            Case 1
                Me.WebBr(0).SendToBack()
                Me.WebBr(1).BringToFront()
                PrtBut.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Both browsers share this handler, but the page checks read WebBr(0).LocationURL. Because of
    ''' On Error with Resume Next, a missing element skips only that one statement.
    ''' </summary>
    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr1.DocumentComplete, WebBr0.DocumentComplete
        Dim WebTmp1 As New ADODB.Recordset
        Dim UrlNow As String = eventArgs.uRL.ToString
        Dim ISOLD As mshtml.HTMLDocument
        Dim CtrlObj As mshtml.HTMLAnchorElement
        Dim CtrlObjIn As mshtml.HTMLInputElement

        ' Events from frames loading "javascript:false" are ignored.
        If UrlNow = "javascript:false" Then
            Exit Sub
        End If

        On Error GoTo erd3
        ' The PDF print page jumps straight to the exit and skips all page matching.
        If InStr(1, UrlNow, "/ET/YearHolidayPrintPDF") <> 0 Then
            GoTo LOK3
        End If
        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            If YekaCod = 1 Then
                Exit Sub
            End If
            YekaCod = YekaCod + 1

            ' The token is the 24 characters right after the 29-character prefix, which are
            ' positions 30 to 53.
            UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)

            ISOLD = CType(WebBr(0).Document, mshtml.HTMLDocument)
            ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields(0).Value)

            ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields(1).Value)
            ' The extra box is ticked when the second character of field 2 is 1. For example, "01"
            ' ticks it and "00" does not.
            If Val(Mid(Rslt.Fields(2).Value, 2, 1)) = 1 Then
                CtrlObjIn = ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                CtrlObjIn.click()

            End If

            CtrlObjIn = ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            CtrlObjIn.click()
        End If

        ' Default.aspx follows a successful login, and the form page is then requested with the
        ' saved session token.
        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx" Then
            If YekaCod = 2 Then
                Exit Sub
            End If
            YekaCod = YekaCod + 1
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Support/ApozhmeiwshAdeias12.aspx")
        End If
        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And InStr(1, WebBr(0).LocationURL, "))/Support/ApozhmeiwshAdeias12.aspx") <> 0 Then
            ' Acts only on the event for WebBr(0)'s own top document, compared in full and again
            ' over its first 83 characters.
            If WebBr(0).LocationURL <> UrlNow Then Exit Sub
            If Strings.Left(WebBr(0).LocationURL, 83) <> Strings.Left(UrlNow, 83) Then Exit Sub
            ISOLD = CType(WebBr(0).Document, mshtml.HTMLDocument)
            ' The first event sets the list value and fires its OnChange. The next two events are
            ' only counted, while the page reloads.
            Select Case FrstTm
                Case 0 To 2
                    If FrstTm = 0 Then
                        ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ApozhmeiwshAdeias12Control$ApozhmeiwshAdeias12View$SKYpobolesList").item(0).value = 116
                        ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ApozhmeiwshAdeias12Control$ApozhmeiwshAdeias12View$SKYpobolesList").item(0).OnChange()
                    End If
                    FrstTm = FrstTm + 1
                    Exit Sub
                Case 3
                    FrstTm = 4

                    ' The bank code is the first three characters of field 5, written to both the
                    ' hidden and the visible list.
                    ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ApozhmeiwshAdeias12Control$StoixeiaApozhmeiwshAdeias12$StoixeiaApozhmeiwshAdeias12View$BankSelectionSelection$ParameterHidden").item(0).Value = Trim(Strings.Left(Rslt.Fields(5).Value, 3))
                    ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ApozhmeiwshAdeias12Control$StoixeiaApozhmeiwshAdeias12$StoixeiaApozhmeiwshAdeias12View$BankSelectionSelection$ParameterList").item(0).Value = Trim(Strings.Left(Rslt.Fields(5).Value, 3))
                    ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ApozhmeiwshAdeias12Control$StoixeiaApozhmeiwshAdeias12$StoixeiaApozhmeiwshAdeias12View$BankSelectionSelection$ParameterList").item(0).Focus()
                    ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ApozhmeiwshAdeias12Control$StoixeiaApozhmeiwshAdeias12$StoixeiaApozhmeiwshAdeias12View$BankSelectionSelection$ParameterList").item(0).onmouseover()

                    ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ApozhmeiwshAdeias12Control$StoixeiaApozhmeiwshAdeias12$StoixeiaApozhmeiwshAdeias12View$IBANBox").item(0).Focus()
                    ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ApozhmeiwshAdeias12Control$StoixeiaApozhmeiwshAdeias12$StoixeiaApozhmeiwshAdeias12View$IBANBox").item(0).Value = Rslt.Fields(4).Value
                    ' DoEvents lets the browser process the focus and value changes before the
                    ' next control is used.
                    Application.DoEvents()

                    CtrlObj = ISOLD.getElementsByName("StoixeiaApozhmeiwshAdeias12EkproswpouTabId").item(0)
                    CtrlObj.click()
                    Application.DoEvents()
                    ' The representative tab is filled only when field 3 is not blank, using its
                    ' first 9 characters.
                    If Trim(Rslt.Fields(3).Value) <> "" Then
                        ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ApozhmeiwshAdeias12Control$StoixeiaApozhmeiwshAdeias12Ekproswpou$StoixeiaApozhmeiwshAdeias12EkproswpouView$CheckAfmProswpoyEdit").item(0).Value = Trim(Strings.Left(Rslt.Fields(3).Value, 9))
                        ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ApozhmeiwshAdeias12Control$StoixeiaApozhmeiwshAdeias12Ekproswpou$StoixeiaApozhmeiwshAdeias12EkproswpouView$CheckAfmProswpoyEdit").item(0).Focus()
                        ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ApozhmeiwshAdeias12Control$StoixeiaApozhmeiwshAdeias12Ekproswpou$StoixeiaApozhmeiwshAdeias12EkproswpouView$CheckAfmProswpoyButton").item(0).Click()
                        Application.DoEvents()
                    End If
                Case 4
                    FrstTm = 5
                    ISOLD.getElementsByName("ErgazomenoiTabId").item(0).Click()
                    Application.DoEvents()

                    ISOLD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ApozhmeiwshAdeias12Control$ErgazomenoiApozhmeiwshAdeias12Tab$AddFromCurrentButton").item(0).Click()
                    Application.DoEvents()
            End Select
        End If

        ' Reaching the bare login.aspx, without ReturnUrl, closes the form, as happens after the
        ' logout.
        If Strings.Left(UrlNow, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(UrlNow, 13) = "))/login.aspx" Then
            Call Me.Close()
        End If
LOK3:
        Exit Sub
erd3:
        ' Each failing statement is skipped, and the handler carries on with the next one.
        Resume Next
    End Sub

    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr1.BeforeNavigate2, WebBr0.BeforeNavigate2
        Dim url As String = eventArgs.uRL.ToString
        ' InStr compares case by case here, so a URL with "PDF" in capitals matches only through
        ' "PrintPDF".
        If InStr(1, url, "PrintPDF") <> 0 Or InStr(1, url, "pdf") <> 0 Then
            Zord = 1
            FixOrder()
        End If
    End Sub


    ''' <summary>
    ''' A new window opened by WebBr(0) is sent into WebBr(1) by handing back WebBr(1)'s Application
    ''' object. WebBr(1) is first pointed at about:blank.
    ''' </summary>
    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
        On Error GoTo erdw
        WebBr(1).Navigate("about:blank")
        Call Delay(4)
        eventArgs.ppDisp = WebBr(1).Application
        Exit Sub
erdw:
        Resume Next
    End Sub

    ''' <summary>
    ''' When either browser closes a window, WebBr(0) comes back to the front and WebBr(1) is
    ''' cleared for the next popup.
    ''' </summary>
    Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing
        Zord = 0
        Call FixOrder()
        Me.WebBr(1).Navigate("about:blank")
    End Sub
End Class
