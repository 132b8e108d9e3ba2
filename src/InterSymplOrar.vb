' The form reads one employee and company record from the database and then drives an embedded
' browser through the portal. It fills in and submits the login page, opens the employee page and
' pre-fills the employee tax number and branch. Rslt is opened in Load and read in
' DocumentComplete, where YekaCod records which stage has already run. Two browsers are stacked,
' and Zord picks the front one through FixOrder; pages the site opens as new windows, such as PDF
' prints, go to the second browser. Closing the form logs the session out and then releases the
' record set.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Public Class InterSymplOrar
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The static, read-only query result; fields are read by index in Select order (0 user, 1
    ''' password, 2 branch, 3 tax number, 4 memo flags).
    ''' </summary>
    Private Rslt As New ADODB.Recordset
    ''' <summary>
    ''' Holds the 24 characters that follow "(S(" in the location URL; later portal URLs are rebuilt
    ''' from it.
    ''' </summary>
    Private UniqeCon As String
    ''' <summary>
    ''' Set before the logout click, so the second FormClosing, raised when the login page then
    ''' calls Me.Close, returns at once.
    ''' </summary>
    Private DispOk As Boolean
    ''' <summary>
    ''' Stage counter: 1 after the login is submitted and 2 after the jump to the employee page.
    ''' Each stage runs once even though DocumentComplete fires many times.
    ''' </summary>
    Dim YekaCod As Byte
    ''' <summary>
    ''' 0 puts the first browser in front with printing enabled; 1 puts the second browser in front.
    ''' </summary>
    Dim Zord As Byte
    Dim WebBr() As AxSHDocVw.AxWebBrowser
    Private Sub InterSymplOrar_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DispOk Then Exit Sub
        If Rslt.RecordCount Then
            ' Logs out only when the browser is on neither form of the login page, that is, while
            ' a session is open.
            If Not (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") _
                        And Not (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
                DispOk = True
                Dim mHtmlDoc As MSHTML.HTMLDocument = WebBr(0).Document
                Dim Mhtmlelem2 As MSHTML.HTMLAnchorElement = Nothing
                If mHtmlDoc IsNot Nothing Then Mhtmlelem2 = mHtmlDoc.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If Mhtmlelem2 IsNot Nothing Then
                    Mhtmlelem2.click()
                    ' Gives the logout request three seconds before the record set and the form
                    ' are torn down.
                    Lbmodule.Delay(3)
                End If
            End If
        End If
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing
        Me.Dispose()
    End Sub

    Private Sub InterSymplOral_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' With no record, closing is deferred through Exodos rather than done inside the event.
        If Not (Rslt.RecordCount > 0) Then Exodos()
    End Sub

    Private Sub InterSymplOrar_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
        Exit Sub
    End Sub

    Private Sub Exodos()
        ' BeginInvoke posts Close to the message queue, so it runs after the current handler
        ' returns.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
    End Sub
    ''' <summary>
    ''' Catches Escape before the focused browser can take it; the function returns True for Escape,
    ''' and any other key leaves the default False result.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = System.Windows.Forms.Keys.Escape Then
            ProcessCmdKey = True
            Exodos()
        End If
    End Function

    Private Sub InterSymplOrar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        DispOk = False
        ReDim WebBr(0 To 1)
        WebBr(0) = WebBr0
        WebBr(1) = WebBr1
        ' The form is four fifths of the main window; for example, a main window 1000 px wide
        ' gives an 800 px form.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
        Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        UniqeCon = ""
        YekaCod = 0
        Zord = 0
        FixOrder()
        ' Gcode(11) carries the company code in characters 1–10 and the employee code in 11–20;
        ' single quotes are doubled inside the SQL literals.
        Rslt.Open("Select Company.CikaCode,Company.CikaPass,Ypo.Ypar,Ergaz.Eafm,Company.Lmemo From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode " _
                      & "Where Ergaz.Ccode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 1, 10)), "'", "''") & "' And Ergaz.Ecode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 11, 10)), "'", "''") & "'", _
                       Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            SendData()
        Else
            Lbmodule.ErrMess(99, "", "", 0)
        End If
    End Sub

    Private Sub InterSymplOrar_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        WebBr0.Top = 0
        WebBr0.Left = 0
        WebBr0.Width = Me.ClientRectangle.Width
        ' Each browser fills the client area except the button row: client height minus button
        ' height minus 40 twips.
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
        On Error GoTo ErrLoadForm
        ' Only starts navigation; every later step is run from DocumentComplete.
        WebBr(0).Navigate("https://eservices.yeka.gr")
        GoTo EventExitSub
ErrLoadForm:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
EventExitSub:
        On Error GoTo 0
    End Sub

    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete
        Dim URL As String = eventArgs.uRL.ToString
        ' Events raised by script placeholder frames are ignored.
        If URL = "javascript:false" Then Exit Sub
        On Error GoTo ErrLoadForm
        ' Completed PDF print documents need no action.
        If InStr(1, URL, "VoucherPracticesPrintPDF") Then GoTo EventExitSub
        If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            If YekaCod = 1 Then GoTo EventExitSub
            YekaCod = YekaCod + 1
            UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
            Dim mHtmlDoc As MSHTML.HTMLDocument = WebBr(0).Document
            Dim Mhtmlelem As MSHTML.HTMLInputElement
            mHtmlDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields(0).Value)
            mHtmlDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields(1).Value)
            ' When the second character of the memo field is "1", the branch option box is ticked
            ' before the login is submitted.
            If Val(Mid(Rslt.Fields(4).Value, 2, 1)) = 1 Then
                Mhtmlelem = mHtmlDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                Mhtmlelem.click()
            End If
            Mhtmlelem = mHtmlDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            Mhtmlelem.click()
        End If

        ' On the first default page after login, the browser moves once to the employee page,
        ' using the saved session part.
        If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx" Then
            If YekaCod = 2 Then GoTo EventExitSub
            YekaCod = YekaCod + 1
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/SK/SygkentrwtikhPararthmatosOne.aspx")
        End If
        ' Fills the fields each time this page completes: the tax number is cut to its first 9
        ' characters and the branch is passed as a number.
        If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 37) = "/SK/SygkentrwtikhPararthmatosOne.aspx" Then
            Dim mHtmlDoc As MSHTML.HTMLDocument = WebBr(0).Document
            mHtmlDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosOneControl$AfmErgazomenosEdit").item(0).value _
                                                = Trim(VB.Left(Rslt.Fields(3).Value, 9))
            mHtmlDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosOneControl$PararthmaSelection$PararthmaListEdit").item(0).value _
                                                = Val(Trim(Rslt.Fields(2).Value))
        End If
        ' Tests the event URL, not LocationURL. The bare login page appears only after logging
        ' out, so the form closes.
        If (VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(URL, 13) = "))/login.aspx") Then
            Me.Close()
        End If
        GoTo EventExitSub
ErrLoadForm:
        ' A failing statement, such as a missing element, is skipped and the handler goes on with
        ' the next line.
        Resume Next
EventExitSub:
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Applies Zord to the stacking of the two browsers; printing is enabled only when the first
    ''' browser is in front.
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

    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr0.BeforeNavigate2, WebBr1.BeforeNavigate2
        Dim URL As String = eventArgs.uRL.ToString
        Dim TargetFrameName As String = eventArgs.targetFrameName
        ' A PDF print navigation in either browser brings the second browser to the front before
        ' the page loads.
        If InStr(1, URL, "PrintPDF") Then
            Zord = 1
            FixOrder()
        End If
    End Sub
    ''' <summary>
    ''' A window the first browser tries to open is hosted in the second browser instead. It loads a
    ''' blank page and waits 4 seconds before handing its Application object back as the new window.
    ''' </summary>
    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
        On Error GoTo ErrLoadForm
        WebBr(1).Navigate("about:blank")
        Lbmodule.Delay(4)
        eventArgs.ppDisp = WebBr(1).Application
        On Error GoTo 0
        Exit Sub
ErrLoadForm:
        Resume Next
    End Sub

    ''' <summary>
    ''' When the page closes its window, the view returns to the first browser and the second
    ''' browser is blanked for the next use.
    ''' </summary>
    Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing
        Zord = 0
        FixOrder()
        WebBr(1).Navigate("about:blank")
    End Sub

    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        ' Printing acts only on the first browser and shows the print dialog (PROMPTUSER).
        If Zord = 0 Then
            WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Shows the first browser again.
    ''' </summary>
    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        Zord = 0
        FixOrder()
    End Sub

    ''' <summary>
    ''' Shows the second browser, for example a PDF that is already loaded.
    ''' </summary>
    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        Zord = 1
        FixOrder()
    End Sub
End Class
