' Drives an embedded browser through the eservices portal for one employee. On load it reads the
' employee's login codes, address, ID number and weekly hours from the database and opens the
' portal. Each DocumentComplete then advances a step sequence that logs in, opens the
' MoveCertificate page and fills its fields one postback at a time; the counters YekaCod and
' FrstTm, kept across events, make each stage run once and in order. A second browser takes pop-up
' windows and PDF pages, and Zord with FixOrder picks which browser is shown. Closing the form
' clicks the portal's logout link unless a login page is showing.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.Compatibility

Imports mshtml
Imports SHDocVw

Public Class IntKykl
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Single employee row read in Load; every later step reads its fields by position (0 Ecode, 1
	''' Eafm, 2 Ypar, 3 CikaCode, 4 CikaPass, 5 Ores, 6 Lmemo, 7 Eodos, 8 Epolh, 9 Etk, 10 Etaft, 11
	''' Earithm), so the SELECT column order must not change.
	''' </summary>
	Dim Rslt As New ADODB.Recordset
	Dim Erslt As New ADODB.Recordset

	Dim CalcKin As Lbprog.Kinrec
    ''' <summary>
    ''' The 24-character segment taken from the portal URL after the 29-character "(S(" prefix,
    ''' reused to build the MoveCertificate URL within the same session.
    ''' </summary>
    Dim UniqeCon As String
    ''' <summary>
    ''' Counts the MoveCertificate page loads already handled: values 0 to 3 each set one field, 4
    ''' fills the rest, and 5 stops further filling.
    ''' </summary>
    Dim FrstTm As Byte
    ''' <summary>
    ''' 0 shows the first browser and enables printing; 1 shows the second browser and disables
    ''' printing.
    ''' </summary>
    Dim Zord As Byte
    ''' <summary>
    ''' 0 before login, 1 after the login form is submitted, 2 after navigating to MoveCertificate;
    ''' each guard stops its stage repeating on later loads.
    ''' </summary>
    Dim YekaCod As Byte
    Dim WebBr() As AxSHDocVw.AxWebBrowser
    ''' <summary>
    ''' Set once logout has been attempted so a second FormClosing skips the logout and cleanup.
    ''' </summary>
    Dim DispOk As Boolean


    Private Sub IntKykl_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Load leaves Rslt empty when no employee matched, so the form closes as soon as it is
        ' shown.
        If (Rslt.RecordCount <= 0) Then Exodos()
    End Sub

    Private Sub IntKykl_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim hDoc As MSHTML.HTMLDocument
        Dim hlog As HTMLAnchorElement


        If DispOk Then Exit Sub
        If Rslt.RecordCount Then
            ' The logout link is only looked for when the first browser is on neither login page
            ' variant, that is, when a session appears to be open.
            If ((Not ((Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(WebBr(0).LocationURL, 13) = "))/login.aspx")) And (Not ((Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f"))))) Then
                DispOk = True

                hDoc = WebBr(0).Document
                If Not hDoc Is Nothing Then hlog = hDoc.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If Not hlog Is Nothing Then
                    hlog.click()
                    ' Delay is called after the click, before the recordset is closed and the form
                    ' disposed.
                    Delay(3)
                End If
            End If
        End If

        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing
        MyBase.Dispose()
    End Sub

    Private Sub Exodos()
        ' Posts Close to the message queue so it runs after the current handler returns, which
        ' lets Activated and key handling request a close without closing mid-event.
        BeginInvoke(New MethodInvoker(AddressOf Close))
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            ' Escape is reported as handled; for any other key the function returns its default
            ' False.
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
        Select Case Zord
            Case 0
                ' Printing acts only on the first browser; while Zord is 1 the button is disabled
                ' by FixOrder.
                WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
                WebBr(0).ExecWB( _
                    SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End Select
    End Sub

    Private Sub IntKykl_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub IntKykl_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Notesh is declared but never read.
        Dim Notesh(2) As String

        FrstTm = 0
        YekaCod = 0
        DispOk = False

        ' Index 0 is the portal browser and index 1 the pop-up/PDF browser; all handlers go
        ' through this array.
        WebBr = New AxSHDocVw.AxWebBrowser() {WebBr0, WebBr1}

        ' Width is four fifths of the Main form's width, computed in twips and converted back to
        ' pixels.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5) ' ( X1/X2=4/5)

        ' Height is four fifths of Main's height plus room for the button row and a 40-twip
        ' margin, matching the space Resize leaves below the browsers.
        Me.Height = VB6.TwipsToPixelsY((4 * VB6.PixelsToTwipsY(Main.Height) / 5) + VB6.PixelsToTwipsY(PrtBut.Height) + 40) ' ( Y1/Y2=4/5 )

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)

        UniqeCon = ""

        Zord = 0
        Call FixOrder()

        ' Gcode(11) packs two 10-character codes: characters 1–10 give Ccode and 11–20 give Ecode;
        ' single quotes are doubled. A static, read-only cursor is used so RecordCount holds the
        ' real row count checked below and in Activated.
        Rslt.Open("Select Ecode,Eafm,Ypar,CikaCode,CikaPass,(Select Oores From Orario Where Orario.Ocode=Ergaz.Eorario) As Ores,Lmemo,Eodos,Epolh,Etk,Etaft,Earithm From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode " & _
            " Where Ergaz.Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ergaz.Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If Rslt.RecordCount > 0 Then
            Rslt.MoveFirst()
            Call SendData()
        Else
            ' No navigation happens in this case; Activated then closes the form.
            ErrMess(18, "", "", 0)
        End If
    End Sub

    Private Sub IntKykl_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        WebBr0.Top = 0
        WebBr0.Left = 0

        WebBr0.Width = Me.ClientRectangle.Width
        ' Both browsers fill the same area and overlap; FixOrder decides which one is on top.
        WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        WebBr1.Top = 0
        WebBr1.Left = 0

        WebBr1.Width = Me.ClientRectangle.Width
        WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        ' Buttons sit 20 twips above the bottom edge, inside the 40-twip band left under the
        ' browsers.
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)

    End Sub

    Private Sub SendData()
        On Error GoTo L0

        WebBr(0).Navigate("https://eservices.yeka.gr")
        ' Silent suppresses the browser's script error dialogs so the automated steps are not
        ' interrupted.
        WebBr(0).Silent = True

        GoTo L1
L0:
        ' A navigation error is shown and the form closes.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
L1:
        On Error GoTo 0
    End Sub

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

    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete

        Dim hDoc As MSHTML.HTMLDocument
        Dim helem As MSHTML.HTMLInputElement
        Dim OraApo As String, OraEos As String
        Dim DatEos As Date

        Dim URL As String = eventArgs.uRL.ToString

        ' Frames loading "javascript:false" fire their own DocumentComplete and are ignored.
        If URL = "javascript:false" Then Exit Sub

        ' From here any failing statement, such as a missing element, is skipped by Resume Next
        ' and the handler continues with the next line.
        On Error GoTo L0

        ' PDF documents shown in the second browser need no form filling.
        If InStr(1, URL, "PrintPDF") Then GoTo L1

        ' Stage 1: the login page with the ReturnUrl suffix. CikaCode and CikaPass fill the user
        ' name and password, and the second character of Lmemo equal to 1 also ticks the branch
        ' checkbox before Login is clicked.
        If (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
            If YekaCod = 1 Then Exit Sub
            YekaCod += 1
            UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
            hDoc = WebBr(0).Document
            hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields(3).Value)
            hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields(4).Value)
            If Val(Mid(Rslt.Fields(6).Value, 2, 1)) = 1 Then
                helem = hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                helem.click()
            End If
            helem = hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            helem.click()
        End If

        ' Stage 2: after login lands on Default.aspx, the session segment is reused to open
        ' MoveCertificate directly.
        If (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx") Then
            If YekaCod = 2 Then Exit Sub
            YekaCod += 1
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Support/MoveCertificate.aspx")
        End If

        ' Stage 3: each page load of MoveCertificate handles exactly one FrstTm value and then
        ' jumps to L1, so field values that trigger postbacks are set on successive loads.
        If (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(WebBr(0).LocationURL, 31) = "))/Support/MoveCertificate.aspx") And FrstTm < 5 Then
            If FrstTm <= 3 Then
                hDoc = WebBr(0).Document
                If FrstTm = 0 Then hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$MoveCertificateControl$MoveCertificateView$PararthmaSelection$PararthmaListEdit").item(0).value = Val(Trim(Rslt.Fields(2).Value))
                If FrstTm = 1 Then
                    ' SKYpobolesList is set to 107 and its onchange handler is run explicitly,
                    ' since assigning value from script does not raise it.
                    hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$MoveCertificateControl$MoveCertificateView$SKYpobolesList").item(0).value = 107
                    hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$MoveCertificateControl$MoveCertificateView$SKYpobolesList").item(0).onchange()
                End If
                ' The AFM box gets the first 9 characters of Eafm unless the list now holds 108.
                If FrstTm = 2 And hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$MoveCertificateControl$MoveCertificateView$SKYpobolesList").item(0).value <> 108 Then
                    hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$MoveCertificateControl$MoveCertificateView$AfmErgazom").item(0).value = Trim(Strings.Left(Rslt.Fields(1).Value, 9))
                End If
                FrstTm += 1
                GoTo L1
            End If

            If FrstTm = 4 Then
                hDoc = WebBr(0).Document
                FrstTm += 1

                ' Etaft is written only when the page's ID-number box holds a different value.
                If hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$MoveCertificateControl$MoveCertificateView$ArTaytotitasBox").item(0).Value <> Rslt.Fields(10).Value Then
                    hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$MoveCertificateControl$MoveCertificateView$ArTaytotitasBox").item(0).Value = Rslt.Fields(10).Value
                End If
                hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$MoveCertificateControl$MoveCertificateView$AddressHomeBox").item(0).Value = Trim(Rslt.Fields(7).Value) & " " & Trim(Rslt.Fields(11).Value) & " " & Trim(Rslt.Fields(8).Value)
                hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$MoveCertificateControl$MoveCertificateView$AddressHomeTKBox").item(0).Value = Trim(Rslt.Fields(9).Value)

                ' Ores holds 10 characters per weekday, start time then end time, Monday first
                ' (Weekday with 2). For a Wednesday, Weekday gives 3, so the start is read at
                ' position 21 and the end at 26.
                If Trim(Mid(Rslt.Fields(5).Value, (Weekday(Sdate, 2) - 1) * 10 + 1, 5)) <> "" Then OraApo = Trim(Mid(Rslt.Fields(5).Value, (Weekday(Sdate, 2) - 1) * 10 + 1, 5))
                If Trim(Mid(Rslt.Fields(5).Value, (Weekday(Sdate, 2) - 1) * 10 + 6, 5)) <> "" Then OraEos = Trim(Mid(Rslt.Fields(5).Value, (Weekday(Sdate, 2) - 1) * 10 + 6, 5))

                ' A second 70-character week follows; its start time is used only when the first
                ' week's is blank, while a non-blank second-week end time always replaces the
                ' first.
                If OraApo = "" Then If (Trim(Mid(Rslt.Fields(5).Value, (Weekday(Sdate, 2) - 1) * 10 + 1 + 70, 5)) <> "") Then OraApo = Trim(Mid(Rslt.Fields(5).Value, (Weekday(Sdate, 2) - 1) * 10 + 1 + 70, 5))
                If Trim(Mid(Rslt.Fields(5).Value, (Weekday(Sdate, 2) - 1) * 10 + 6 + 70, 5)) <> "" Then OraEos = Trim(Mid(Rslt.Fields(5).Value, (Weekday(Sdate, 2) - 1) * 10 + 6 + 70, 5))

                hDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_MoveCertificateControl_MoveCertificateView_DateFromEdit").Focus()

                ' Each date is written to the visible editor, the named input and the "_p" hidden
                ' field, the last as year-month-day-0-0-0-0 without zero padding; DoEvents lets
                ' the page react between fields.
                hDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_MoveCertificateControl_MoveCertificateView_DateFromEdit").Value = Format(Sdate, "dd/MM/yyyy")
                hDoc.getElementById("ctl00$ctl00$ContentHolder$ContentHolder$MoveCertificateControl$MoveCertificateView$DateFromEdit").Value = Format(Sdate, "dd/MM/yyyy")

                hDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_MoveCertificateControl_MoveCertificateView_DateFromEdit_p").item(0).Value = Year(Sdate) & "-" & Month(Sdate) & "-" & DateAndTime.Day(Sdate) & "-0-0-0-0"
                System.Windows.Forms.Application.DoEvents()

                ' The end date is 14 days after Sdate, but kept inside Sdate's month: if adding 14
                ' days crosses into the next month, it is rebuilt from GetMaxMonthDay and Sdate's
                ' month and year.
                DatEos = Sdate.AddDays(14)

                If Month(DatEos) <> Month(Sdate) Then DatEos = GetMaxMonthDay(Year(Sdate), Month(Sdate)) & "/" & Format(Sdate, "MM/yyyy")

                hDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_MoveCertificateControl_MoveCertificateView_RevokeToDateEdit").Focus()
                hDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_MoveCertificateControl_MoveCertificateView_RevokeToDateEdit").Value = Format(DatEos, "dd/MM/yyyy")
                hDoc.getElementById("ctl00$ctl00$ContentHolder$ContentHolder$MoveCertificateControl$MoveCertificateView$RevokeToDateEdit").Value = Format(DatEos, "dd/MM/yyyy")

                hDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_MoveCertificateControl_MoveCertificateView_RevokeToDateEdit_p").item(0).Value = Year(DatEos) & "-" & Month(DatEos) & "-" & DateAndTime.Day(DatEos) & "-0-0-0-0"
                System.Windows.Forms.Application.DoEvents()

                hDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_MoveCertificateControl_MoveCertificateView_TimeFromEdit").focus()
                hDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_MoveCertificateControl_MoveCertificateView_TimeFromEdit").value = OraApo
                hDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_MoveCertificateControl_MoveCertificateView_TimeFromEdit_p").item(0).value = OraApo
                ' The named field takes the time without its middle character: a five-character
                ' value such as 08:30 becomes 0830.
                hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$MoveCertificateControl$MoveCertificateView$TimeFromEdit").item(0).value = Strings.Left(OraApo, 2) & Strings.Right(OraApo, 2)
                hDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_MoveCertificateControl_MoveCertificateView_TimeFromEdit").mouseover()
                System.Windows.Forms.Application.DoEvents()

                hDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_MoveCertificateControl_MoveCertificateView_TimeToEdit").focus()
                hDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_MoveCertificateControl_MoveCertificateView_TimeToEdit").value = OraEos
                hDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_MoveCertificateControl_MoveCertificateView_TimeToEdit_p").item(0).value = OraEos
                hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$MoveCertificateControl$MoveCertificateView$TimeToEdit").item(0).value = Strings.Left(OraEos, 2) & Strings.Right(OraEos, 2)
                hDoc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_MoveCertificateControl_MoveCertificateView_TimeToEdit").mouseover()

                hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$MoveCertificateControl$MoveCertificateView$CommentsBox").item(0).focus()

                System.Windows.Forms.Application.DoEvents()
            End If
        End If

        ' A finished load of the plain login page, without ReturnUrl, closes the form.
        If (Strings.Left(URL, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(URL, 13) = "))/login.aspx") Then
            Me.Close()
        End If
        GoTo L1

L0:
        Resume Next
L1:
        On Error GoTo 0
    End Sub

    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr0.BeforeNavigate2, WebBr1.BeforeNavigate2
        Dim URL As String = eventArgs.uRL.ToString

        ' InStr returns a position, so any nonzero match switches to the second browser before the
        ' PDF loads.
        If (InStr(1, URL, "PrintPDF") Or InStr(1, URL, "pdf")) Then
            Zord = 1
            FixOrder()
        End If
    End Sub

    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2

        On Error GoTo L0

        ' The second browser is given a blank document first so it can host the new window.
        WebBr(1).Navigate("about:blank")

        Delay(5)

        ' Returning the second browser's Application as ppDisp makes the pop-up open inside it
        ' instead of a separate window.
        eventArgs.ppDisp = WebBr(1).Application
        On Error GoTo 0

        Exit Sub

L0:
        Resume Next

    End Sub

    Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing

        ' When either browser's window closes, the first browser is shown again and the second is
        ' blanked for the next pop-up.
        Zord = 0
        Call FixOrder()
        WebBr(1).Navigate("about:blank")


    End Sub


End Class
