' Automates filling in an online contract form for a company's employees, using rows read from the
' local database. On load the form queries one company's employees into a read-only static
' recordset, then navigates the main browser to the portal. Each DocumentComplete moves a small
' state machine forward: it logs in with the company's credentials, opens the contract page, fills
' the contract header, and fills the first employee. Every later employee is filled by the Send
' button through SendOne, which moves the recordset forward one row at a time. A second browser
' receives PDFs and pop-up windows, and FixOrder switches which browser is on top. On closing, the
' form logs out of the portal first, if it is still signed in.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports MSHTML
Imports ADODB
Friend Class InterAnagMer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Static cursor, so RecordCount is a real count and the closing handler can test it as a
    ''' Boolean. Field positions used throughout follow the SELECT order built in Load, with 0 as
    ''' Eamk and 19 as Lmemo.
    ''' </summary>
    Dim Rslt As Recordset = New Recordset
    ''' <summary>
    ''' Session token cut from the portal URL between "(S(" and "))". Needed to build the contract
    ''' page address, because the session lives in the path.
    ''' </summary>
    Dim UniqeCon As String
    ''' <summary>
    ''' Zord is 0 when WebBr(0) is on top and 1 when WebBr(1) is on top. FrstTm counts
    ''' DocumentComplete events on the contract page, from 0 up to 6. YekaCod counts the login step
    ''' (to 1) and the home page step (to 2), so each runs only once.
    ''' </summary>
    Dim Zord, FrstTm, YekaCod As Byte
    ''' <summary>
    ''' Set once logout has been started, so the FormClosing raised again when the login page
    ''' reloads returns at once.
    ''' </summary>
    Dim DispOk As Boolean
    ''' <summary>
    ''' Index 0 is the portal browser and index 1 shows PDFs and pop-ups. The array is filled in
    ''' Load from the two designer controls.
    ''' </summary>
    Dim WebBr() As AxSHDocVw.AxWebBrowser
    Private Sub InterAnagMer_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The logout click below ends on the login page, and DocumentComplete then calls Close
        ' again. That second call takes this early exit and skips a second Dispose.
        If DispOk Then Exit Sub
        If Rslt.RecordCount Then
            ' Logs out only when the main browser is not already on either login URL. The
            ' 29-character prefix is followed by the session token, and the two suffixes match the
            ' plain login page and the one with a return address.
            If Not (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") And Not (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
                DispOk = True
                Dim apeuth As MSHTML.HTMLDocument = WebBr(0).Document
                Dim ApLnk As HTMLAnchorElement = apeuth.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If ApLnk IsNot Nothing Then ApLnk.click()
                ' Gives the logout request time to go out before the recordset is closed and the
                ' form is disposed.
                Delay(3)
            End If
        End If
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing
        Me.Dispose()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Escape is caught here before any child control, such as the browser, can take it.
        ' Returning True marks the key as handled. Any other key falls through with the default
        ' False.
        If keyData = Keys.Escape Then
            ProcessCmdKey = True
            ' Close is posted rather than called directly, so it runs only after key processing
            ' has finished.
            Exodos()
        End If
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
        ' Prints only the portal page. When the PDF browser is on top, Zord is 1 and this button
        ' is also disabled by FixOrder.
        If Zord = 0 Then
            WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
            ' Opens the print dialog and lets the user choose the printer instead of printing at
            ' once.
            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End If
    End Sub
    Private Sub InterAnagMer_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub
    Private Sub Exodos()
        ' BeginInvoke queues Close on the message loop, so the form is not torn down while it is
        ' still inside ProcessCmdKey.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
    End Sub
    Private Sub InterAnagMer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Prog As String
        FrstTm = 0
        YekaCod = 0
        DispOk = False
        ' Size is 4/5 of the Main form, converted through twips. The height adds room for the
        ' button row plus 40 twips, which matches the margin Resize takes off the browsers.
        Me.Width = (VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Main.Width) * 4 / 5))
        Me.Height = (VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Main.Height) * 4 / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40))
        Me.Top = (VB6.TwipsToPixelsY(150))
        Me.Left = (VB6.TwipsToPixelsX(350))
        UniqeCon = ""
        ' The array must be built before FixOrder and before any browser event handler indexes
        ' WebBr.
        WebBr = New AxSHDocVw.AxWebBrowser() {WebBr0, WebBr1}
        Zord = 0
        FixOrder()
        ' The two subqueries both take the ErgDates row with the latest Dpros. Column 5 is that
        ' row's Dpros and column 17 is its Dapol. The company code is the trimmed first 10
        ' characters of Gcode(11), with single quotes doubled for SQL.
        Prog = "Select Ergaz.Eamk,Ergaz.EariMhtr,Ergaz.Eepon,Ergaz.Eonoma+Ergaz.Eonoma1,Ergaz.Eafm," & _
            "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Pros," & _
            "Ergaz.Eorario,Ypo.Ypar,Ypo.YkadEfor,Company.Yafm,Company.CkadEfor,Company.CikaCode,Company.CikaPass," & _
            "Ergaz.EergStart,Ergaz.Eorism,Ergaz.EypalOrom,Ergaz.Eaitia,(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Apox," & _
            "Ergaz.E45,Company.Lmemo From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode Where Ergaz.Ccode='" & Replace(VB.Trim(VB.Mid(Gcode(11), 1, 10)), "'", "''") & "'"
        ' EntRst holds employee codes packed in 10-character slots, and each slot becomes one OR
        ' term. For example, 20 characters run the loop with Bern at 1 and then 11, then stop at
        ' 21, giving two codes. Ten characters give one code.
        If VB.Trim(EntRst) <> "" Then
            Dim Bern As Integer
            Prog = Prog & " And ("
            Bern = 1
            Do
                Prog = Prog & "Ergaz.Ecode='" & Replace(VB.Trim(VB.Mid(EntRst, Bern, 10)), "'", "''") & "' Or "
                Bern = Bern + 10
            Loop Until Bern >= VB.Len(EntRst)
            ' Each term ends in "' Or ", which is 5 characters. Cutting 5 removes the last quote
            ' as well, so "')" puts the quote back and closes the bracket.
            Prog = VB.Left(Prog, Len(Prog) - 5) & "')"
        End If
        Rslt.Open(Prog, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        ' Navigation starts only when at least one employee matched. Otherwise ErrMess reports it
        ' and the browsers stay idle.
        If Rslt.RecordCount > 0 Then Rslt.MoveFirst() : SendData() Else ErrMess(18, "", "", 0)
    End Sub
    Private Sub InterAnagMer_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        WebBr0.Top = 0
        WebBr0.Left = 0
        WebBr0.Width = Me.ClientRectangle.Width
        ' Both browsers are stacked on the same rectangle, and FixOrder only changes their
        ' z-order. Each fills the width, and its height leaves the button row plus 40 twips at the
        ' bottom.
        WebBr0.Height = (VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40))
        WebBr1.Top = 0
        WebBr1.Left = 0
        WebBr1.Width = Me.ClientRectangle.Width
        WebBr1.Height = (VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40))
        ' The buttons sit 20 twips above the bottom edge, which leaves 20 twips between them and
        ' the browsers.
        PrtBut.Top = (VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20))
        PrevBut.Top = (VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20))
        NextBut.Top = (VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20))
        SendBut.Top = (VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20))
    End Sub
    Private Sub SendData()
        ' Any error while starting navigation is shown and closes the form, since nothing else can
        ' proceed without the portal.
        On Error GoTo FinVar
        WebBr(0).Navigate("https://eservices.yeka.gr")
        ' Suppresses script error dialogs from the portal pages.
        WebBr(0).Silent = True
        Exit Sub
FinVar:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
        On Error GoTo 0
    End Sub
    Private Sub FixOrder()
        ' Only 0 and 1 are handled. Any other Zord value leaves the order and the print button
        ' unchanged.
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
    Private Sub SendBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendBut.Click
        SendOne()
    End Sub
    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete
        Dim CrLink As String
        CrLink = eventArgs.uRL.ToString
        ' Frame loads report "javascript:false", and these are ignored so they do not advance the
        ' counters.
        If CrLink = "javascript:false" Then Exit Sub
        ' From here on, any failing DOM call, such as a missing element, skips just that statement
        ' through Resume Next. The sequence then goes on with the next field.
        On Error GoTo FinVar
        ' Loads of the contract PDF must not drive the form-filling steps.
        If InStr(1, CrLink, "/CO/ContractPrintPDF") Then Exit Sub
        ' The page checks read WebBr(0).LocationURL whichever browser raised the event, so a
        ' completion in WebBr(1) can also move the portal steps forward.
        If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            If YekaCod = 1 Then Exit Sub
            YekaCod = YekaCod + 1
            ' Characters 30 to 53 of the URL are the token, after the 29-character prefix. This
            ' assumes the token is exactly 24 characters long.
            UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
            Dim apeuth As MSHTML.HTMLDocument = WebBr(0).Document
            Dim ApInpt As HTMLInputElement
            ' Fields 11 and 12 (CikaCode and CikaPass) fill the login user and password inputs.
            apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields(11).Value)
            apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields(12).Value)
            ' Ticks the branch login box when the second character of Lmemo (field 19) is 1.
            If Val(Mid(Rslt.Fields(19).Value, 2, 1)) = 1 Then
                ApInpt = apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                ApInpt.click()
            End If
            ApInpt = apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            ApInpt.click()
        End If
        ' After login the portal lands on Default.aspx. From there it is sent once to the contract
        ' page, using the session token saved at login.
        If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx" Then
            If YekaCod = 2 Then Exit Sub
            YekaCod = YekaCod + 1
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/CO/Contract.aspx")
        End If
        If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 19) = "))/CO/Contract.aspx" Then
            ' Each completion on the contract page does one step, because each step posts the page
            ' back. Step 0 sets the branch list from Ypar (field 7), step 1 sets the submissions
            ' list to 18, and step 2 only counts. Step 3 fills the header, step 4 opens the
            ' employees tab and adds a row, and step 5 fills the first employee. From 6 onward
            ' nothing is done.
            Select Case FrstTm
                Case 0 To 2
                    Dim apeuth As MSHTML.HTMLDocument = WebBr(0).Document
                    If FrstTm = 0 Then apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ContractView$PararthmaSelection$PararthmaListEdit").item(0).value = Val(Trim(Rslt.Fields(7).Value))
                    If FrstTm = 1 Then apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ContractView$SKYpobolesList").item(0).value = 18
                    FrstTm = FrstTm + 1
                Case 3
                    FrstTm = 4
                    Dim apeuth As MSHTML.HTMLDocument = WebBr(0).Document
                    Dim ApLnk As HTMLAnchorElement
                    ' CkadEfor (field 10) holds three 12-character slots, starting at 1, 13 and
                    ' 25. From each non-blank slot, characters 1 to 2 and 4 to 5 are joined, so a
                    ' slot starting "ab.cd" gives "abcd".
                    If Trim(Mid(Rslt.Fields(10).Value, 1, 12)) <> "" Then
                        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$StoixeiaContract$StoixeiaContractView$KOD1Selection$KodikosEdit").item(0).value = Mid$(Rslt.Fields(10).Value, 1, 2) & Mid$(Rslt.Fields(10).Value, 4, 2)
                        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$StoixeiaContract$StoixeiaContractView$KOD1Selection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    If Trim(Mid(Rslt.Fields(10).Value, 13, 12)) <> "" Then
                        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$StoixeiaContract$StoixeiaContractView$KOD2Selection$KodikosEdit").item(0).value = Mid$(Rslt.Fields(10).Value, 13, 2) & Mid$(Rslt.Fields(10).Value, 16, 2)
                        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$StoixeiaContract$StoixeiaContractView$KOD2Selection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    If Trim(Mid(Rslt.Fields(10).Value, 25, 12)) <> "" Then
                        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$StoixeiaContract$StoixeiaContractView$KOD3Selection$KodikosEdit").item(0).value = Mid$(Rslt.Fields(10).Value, 25, 2) & Mid$(Rslt.Fields(10).Value, 28, 2)
                        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$StoixeiaContract$StoixeiaContractView$KOD3Selection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    ' YkadEfor (field 8) uses the same pattern as the first slot: characters 1 to
                    ' 2 and 4 to 5.
                    If Trim(Rslt.Fields(8).Value) <> "" Then
                        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$StoixeiaContract$StoixeiaContractView$StakodIdMpaSelection$KodikosEdit").item(0).value = Mid$(Rslt.Fields(8).Value, 1, 2) & Mid$(Rslt.Fields(8).Value, 4, 2)
                        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$StoixeiaContract$StoixeiaContractView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    ' The representative tab must be open before its tax number box and check
                    ' button can be used.
                    ApLnk = apeuth.getElementsByName("StoixeiaContractEkprosoposTabId").item(0)
                    ApLnk.click()
                    Application.DoEvents()
                    ' The company's tax number, Yafm (field 9), is entered and checked only when
                    ' it is not blank.
                    If Trim(Rslt.Fields(9).Value) <> "" Then
                        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$StoixeiaContractEkprosopos$StoixeiaContractEkprosoposView$CheckAfmProswpoyEdit").item(0).value = Trim(Rslt.Fields(9).Value)
                        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$StoixeiaContractEkprosopos$StoixeiaContractEkprosoposView$CheckAfmProswpoyEdit").item(0).focus()
                        Dim ApInpt As HTMLInputElement = apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$StoixeiaContractEkprosopos$StoixeiaContractEkprosoposView$CheckAfmProswpoyButton").item(0)
                        ApInpt.click()
                        Application.DoEvents()
                    End If
                Case 4
                    FrstTm = 5
                    Dim apeuth As MSHTML.HTMLDocument = WebBr(0).Document
                    Dim ApLnk As HTMLAnchorElement = apeuth.getElementsByName("ErgazomenoiTabId").item(0)
                    ApLnk.click()
                    Application.DoEvents()
                    Dim ApInpt As HTMLInputElement = apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$AddButton").item(0)
                    ApInpt.click()
                    Application.DoEvents()
                ' The first employee is filled automatically. Later ones wait for the Send button.
                Case 5
                    FrstTm = 6
                    SendOne()
            End Select
        End If
        ' This check uses the URL of the page that just loaded, without a return address. That is
        ' where the logout started in FormClosing ends, so the form closes then.
        If VB.Left(CrLink, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(CrLink, 13) = "))/login.aspx" Then
            Me.Close()
        End If
        On Error GoTo 0
        Exit Sub
FinVar:
        Resume Next
    End Sub
    ''' <summary>
    ''' Fills the employee form from the current row, then moves to the next row. Errors on single
    ''' statements are skipped through Resume Next.
    ''' </summary>
    Private Sub SendOne()
        On Error GoTo FinVar
        ' Once every row has been used, the Send button is disabled and nothing is written.
        If Rslt.EOF Then SendBut.Enabled = False : Exit Sub
        Dim EmffVl As Byte
        Dim LikVal As Single
        Dim DHStr As String
        Dim apeuth As MSHTML.HTMLDocument = WebBr(0).Document
        ' Refuses to run while the tax number box already holds a value, so an employee who has
        ' not been saved yet is not overwritten.
        If Trim(apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$AfmErgazomenosEdit").item(0).value) <> "" Then MsgBox("Το πεδίο ΑΦΜ δεν ειναι κενο.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") : Exit Sub
        ' Only the first 9 characters of Eafm (field 4) are sent.
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$AfmErgazomenosEdit").item(0).value = Trim(VB.Left(Rslt.Fields(4).Value, 9))
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$AfmErgazomenosEdit").item(0).focus()
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$AMKAEdit").item(0).value = Trim(Rslt.Fields(0).Value)
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$AMKAEdit").item(0).focus()
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$AmikaEdit").item(0).value = Trim(VB.Mid(CStr(Rslt.Fields(1).Value), 1, 10))
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$AmikaEdit").item(0).focus()
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$EponymoEdit").item(0).value = Trim(Rslt.Fields(2).Value)
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$EponymoEdit").item(0).focus()
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$OnomaEdit").item(0).value = Trim(Rslt.Fields(3).Value)
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$OnomaEdit").item(0).focus()
        ' A fixed-term relation is chosen only when Eorism (field 14) is 1 and both the latest
        ' Dpros (field 5) and its Dapol (field 17) are present. Otherwise the relation is
        ' open-ended.
        If Rslt.Fields(14).Value = 1 And Trim(Rslt.Fields(5).Value) <> "" And Trim(Rslt.Fields(17).Value) <> "" Then
            apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$LaborRelationList").item(0).value = "Orismenou"
        Else
            apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$LaborRelationList").item(0).value = "Aoristou"
        End If
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$LaborRelationList").item(0).focus()
        Application.DoEvents()
        ' A non-zero EypalOrom (field 15) selects the first option, and zero selects the second.
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$XarakthrismosList").item(0).value = IIf(Rslt.Fields(15).Value <> 0, "Ypallhlos", "Ergatis")
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$XarakthrismosList").item(0).focus()
        ' Eaitia (field 16) values 1 to 7 each pick one change type. Any other value leaves the
        ' list as it is.
        Select Case Rslt.Fields(16).Value
            Case 1
                apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$ChangeTypeList").item(0).value = "MerikiApasxolisi"
            Case 2
                apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$ChangeTypeList").item(0).value = "EkPeritropis"
            Case 3
                apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$ChangeTypeList").item(0).value = "TropopoiitikiPliriSeMeriki"
            Case 4
                apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$ChangeTypeList").item(0).value = "TropopoiitikiPliriSeEkPeritropisWithAggreement"
            Case 5
                apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$ChangeTypeList").item(0).value = "TropopoiitikiPliriSeEkPeritropisWithoutAggreement"
            Case 6
                apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$ChangeTypeList").item(0).value = "TropopoiisiOrwnMerikis"
            Case 7
                apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$ChangeTypeList").item(0).value = "TropopoiisiOrwnEkPeritropis"
        End Select
        ' Field 5 is read as characters yyyymmdd. Input ABCDEFGH is written as GH/EF/ABCD to the
        ' two text inputs, and as ABCD-EF-GH-0-0-0-0 to the "_p" element of the same date control.
        If Trim(Rslt.Fields(5).Value) <> "" Then
            apeuth.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_ContractControl_ErgazomenoiContract_ErgazomenosContract_ErgazomenosContractView_HiringDateEdit").item(0).focus()
            apeuth.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_ContractControl_ErgazomenoiContract_ErgazomenosContract_ErgazomenosContractView_HiringDateEdit").item(0).value = Mid(Rslt.Fields(5).Value, 7, 2) & "/" & Mid(Rslt.Fields(5).Value, 5, 2) & "/" & Mid(Rslt.Fields(5).Value, 1, 4)
            apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$HiringDateEdit").item(0).value = Mid(Rslt.Fields(5).Value, 7, 2) & "/" & Mid(Rslt.Fields(5).Value, 5, 2) & "/" & Mid(Rslt.Fields(5).Value, 1, 4)
            apeuth.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_ContractControl_ErgazomenoiContract_ErgazomenosContract_ErgazomenosContractView_HiringDateEdit_p").item(0).value = Mid(Rslt.Fields(5).Value, 1, 4) & "-" & Mid(Rslt.Fields(5).Value, 5, 2) & "-" & Mid(Rslt.Fields(5).Value, 7, 2) & "-0-0-0-0"
            Application.DoEvents()
        End If
        ' EntDates(0), in dd/mm/yyyy form, takes priority over EergStart. Input AB/CD/EFGH becomes
        ' EFGH-CD-AB-0-0-0-0 for the "_p" element.
        If EntDates(0) <> "" Then
            apeuth.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_ContractControl_ErgazomenoiContract_ErgazomenosContract_ErgazomenosContractView_ModificationDateEdit").item(0).focus()
            apeuth.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_ContractControl_ErgazomenoiContract_ErgazomenosContract_ErgazomenosContractView_ModificationDateEdit").item(0).value = EntDates(0)
            apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$ModificationDateEdit").item(0).value = EntDates(0)
            apeuth.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_ContractControl_ErgazomenoiContract_ErgazomenosContract_ErgazomenosContractView_ModificationDateEdit_p").item(0).value = Mid(EntDates(0), 7, 4) & "-" & Mid(EntDates(0), 4, 2) & "-" & Mid(EntDates(0), 1, 2) & "-0-0-0-0"
        ElseIf Trim(Rslt.Fields(13).Value) <> "" Then
            apeuth.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_ContractControl_ErgazomenoiContract_ErgazomenosContract_ErgazomenosContractView_ModificationDateEdit").item(0).focus()
            apeuth.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_ContractControl_ErgazomenoiContract_ErgazomenosContract_ErgazomenosContractView_ModificationDateEdit").item(0).value = Mid(Rslt.Fields(13).Value, 1, 2) & "/" & Mid(Rslt.Fields(13).Value, 3, 2) & "/" & Mid(Rslt.Fields(13).Value, 5, 4)
            apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$ModificationDateEdit").item(0).value = Mid(Rslt.Fields(13).Value, 1, 2) & "/" & Mid(Rslt.Fields(13).Value, 3, 2) & "/" & Mid(Rslt.Fields(13).Value, 5, 4)
            apeuth.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_ContractControl_ErgazomenoiContract_ErgazomenosContract_ErgazomenosContractView_ModificationDateEdit_p").item(0).value = Mid(Rslt.Fields(13).Value, 5, 4) & "-" & Mid(Rslt.Fields(13).Value, 3, 2) & "-" & Mid(Rslt.Fields(13).Value, 1, 2) & "-0-0-0-0"
            Application.DoEvents()
        End If
        If Not IsDBNull(Rslt.Fields(6).Value) Then
            ' LikVal is reset before CntDH, which receives Eorario (field 6) and E45 (field 18).
            ' Its value afterwards is written as the total hours.
            EmffVl = 0 : LikVal = 0
            CntDH(CStr(Rslt.Fields(6).Value), EmffVl, LikVal, Rslt.Fields(18).Value)
            apeuth.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_ContractControl_ErgazomenoiContract_ErgazomenosContract_ErgazomenosContractView_TotalHoursEdit").item(0).focus()
            apeuth.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_ContractControl_ErgazomenoiContract_ErgazomenosContract_ErgazomenosContractView_TotalHoursEdit").item(0).value = CStr(LikVal)
            apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$TotalHoursEdit").item(0).value = CStr(LikVal)
            DHStr = Format(LikVal, "#0.0")
            ' The "_p" element needs a period as the decimal separator. Under a comma locale, 37.5
            ' formats as "37,5" and becomes "37.5". If the text has no comma, InStr gives 0, and
            ' the Mid$ error is skipped so the text is sent unchanged.
            Mid$(DHStr, InStr(1, DHStr, ","), 1) = "."
            apeuth.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_ContractControl_ErgazomenoiContract_ErgazomenosContract_ErgazomenosContractView_TotalHoursEdit_p").item(0).value = DHStr
            Application.DoEvents()
        End If
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$DiataxeisBox").item(0).focus()
        ' The five EntPar entries are joined with no separator into the provisions box.
        apeuth.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ContractControl$ErgazomenoiContract$ErgazomenosContract$ErgazomenosContractView$DiataxeisBox").item(0).VALUE = EntPar(0) & EntPar(1) & EntPar(2) & EntPar(3) & EntPar(4)
        ' Moving forward here means each press of Send fills the next employee. The row is
        ' consumed even if some fields failed to fill.
        Rslt.MoveNext()
        If Rslt.EOF Then SendBut.Enabled = False
        On Error GoTo 0
        Exit Sub
FinVar:
        Resume Next
    End Sub
    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr0.BeforeNavigate2, WebBr1.BeforeNavigate2
        Dim Url As String
        Url = eventArgs.uRL.ToString
        ' Any URL containing "PDF" or "pdf" brings the second browser to the front before it
        ' loads. The check is case-sensitive, so only these two spellings match.
        If InStr(1, Url, "PDF") <> 0 Or InStr(1, Url, "pdf") <> 0 Then Zord = 1 : FixOrder()
    End Sub
    Private Sub Webbr_NewWindow2(ByVal ppDisp As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
        On Error GoTo SifVar
        ' Pop-ups from the portal open inside WebBr(1) instead of a separate window. WebBr(1) is
        ' first reset to a blank page, given time through Delay(5), and then handed back as the
        ' new window.
        WebBr(1).Navigate("about:blank")
        Delay(5)
        eventArgs.ppDisp = WebBr(1).Application
        On Error GoTo 0
        Exit Sub
SifVar:
        Resume Next
    End Sub
    Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing
        ' When a page closes its window by script, the portal browser comes back to the front and
        ' WebBr(1) is cleared for the next pop-up.
        Zord = 0
        FixOrder()
        WebBr(1).Navigate("about:blank")
    End Sub
End Class
