' Logs in to the e-services site in an embedded browser and fills one employee's practice-voucher
' form from a single database row. Load reads that row into Rslt and sends WebBr(0) to the site's
' home page. Each page load then reaches WebBr_DocumentComplete, which uses the URL and the
' YekaCod and FrstTm counters as a state machine: fill and submit the login, jump to the voucher
' page, then fill fields in stages. After most stages it returns so the page can post back and
' raise DocumentComplete again. Tmr_Tick sets the remaining drop-down lists after a delay,
' WebBr(1) takes pop-ups and PDF pages, and closing the form first clicks logout if a session is
' open.
Option Strict Off
Option Explicit On
Imports SHDocVw
Imports System
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
''' <summary>
''' Form that hosts two stacked browser controls and the print, previous and next buttons; all of
''' its state is the per-session fields below.
''' </summary>
Friend Class InterPractice1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the one row for the employee picked by Gcode(11). Its columns are read both by
    ''' absolute index and by Fields.Count - k, so the select list in Load must keep its order.
    ''' </summary>
    Dim Rslt As New ADODB.Recordset
    ''' <summary>
    ''' Scratch recordset for the lookup tables in filling stages 4 to 6; each stage opens and
    ''' closes it, so it is never open between page loads.
    ''' </summary>
    Dim Erslt As New ADODB.Recordset
    ''' <summary>
    ''' Session token cut out of the login URL; it is used to build the voucher page URL after the
    ''' login succeeds.
    ''' </summary>
    Dim UniqeCon As String
    ''' <summary>
    ''' Zord picks the front browser (0 main, 1 pop-up/PDF). FrstTm is the voucher-page stage
    ''' counter (0 to 7). YekaCod counts the login and redirect steps (0 to 2). All three are Byte.
    ''' </summary>
    Dim Zord, FrstTm, YekaCod As Byte
    ''' <summary>
    ''' Set once a logout click has been sent, so a later FormClosing pass skips the logout and
    ''' cleanup block.
    ''' </summary>
    Dim DispOk As Boolean
    ''' <summary>
    ''' Two-element array {WebBr0, WebBr1} built in Load, so other code can pick a browser by index.
    ''' </summary>
    Dim WebBr() As AxSHDocVw.AxWebBrowser

    ''' <summary>
    ''' Before the form goes away, ends any open session on the site and releases the recordsets.
    ''' </summary>
    Private Sub InterPractice1_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim doc2 As MSHTML.HTMLDocument
        Dim link2 As MSHTML.HTMLAnchorElement

        ' A second close, such as the one raised at the end of DocumentComplete after logout
        ' returns to the login page, returns here at once.
        If DispOk Then Exit Sub
        ' There is only a session to end if the employee row was found, because SendData only ran
        ' in that case.
        If Rslt.RecordCount <> 0 Then
            ' A location that starts with the 29-character session prefix and ends in either
            ' login-page suffix means the user is not logged in. Any other page is treated as
            ' logged in, so the logout link is clicked.
            If Not ((VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") _
                And (VB.Right(WebBr(0).LocationURL, 13) = "))/login.aspx")) _
                And Not ((VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") _
                    And (VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f")) Then
                DispOk = True
                doc2 = WebBr(0).Document
                link2 = doc2.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If link2 IsNot Nothing Then link2.click()
                ' Gives the logout request time to reach the server before the browser is torn
                ' down.
                Delay(3)
            End If
        End If
        ' Only an open recordset can be closed; Rslt may be closed if the query failed.
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing
        Erslt = Nothing
        MyBase.Dispose()

    End Sub
    ''' <summary>
    ''' Closes the form as soon as it is shown when Load found no matching employee row.
    ''' </summary>
    Private Sub InterPractice1_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Rslt.RecordCount <= 0 Then Exodos()
    End Sub
    ''' <summary>
    ''' Closes through BeginInvoke, so the close runs from the message loop after the current event
    ''' handler has returned, not inside it.
    ''' </summary>
    Private Sub Exodos()
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub
    ''' <summary>
    ''' Treats Escape as a form-wide shortcut. It is consumed here, whichever control has focus, and
    ''' routed through the deferred close.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Exodos()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Brings the main site browser back to the front.
    ''' </summary>
    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        Zord = 0
        FixOrder()
    End Sub
    ''' <summary>
    ''' Brings the pop-up/PDF browser to the front.
    ''' </summary>
    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        Zord = 1
        FixOrder()
    End Sub
    ''' <summary>
    ''' Printing is only allowed while the main browser is in front (Zord = 0); FixOrder keeps the
    ''' button disabled otherwise. The print dialog is shown so the user picks the printer.
    ''' </summary>
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click

        If Zord = 0 Then
            WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End If

    End Sub
    ''' <summary>
    ''' Escape also closes the form from the form's own key event; here the close is direct, not
    ''' deferred.
    ''' </summary>
    Private Sub InterPractice1_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.Escape Then eventArgs.Handled = True : Me.Close()

    End Sub

    ''' <summary>
    ''' Sizes the form, runs the query for the selected employee and, if a row comes back, starts
    ''' the browser session.
    ''' </summary>
    Private Sub InterPractice1_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Cmd As New ADODB.Command

        ' Both counters start at zero so the login and voucher stages in DocumentComplete begin
        ' from their first step.
        FrstTm = 0 : YekaCod = 0
        WebBr = New AxSHDocVw.AxWebBrowser() {WebBr0, WebBr1}
        ' Width and height are four fifths of Main's size, worked in twips. The height gets extra
        ' room for the button row: PrtBut's height plus 40 twips, the same amount Resize takes off
        ' the browsers.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX((Main.Width)) / 5)
        Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY((Main.Height)) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)

        UniqeCon = ""

        ' Starts with the main browser in front and printing enabled.
        Zord = 0 : FixOrder()

        Cmd.ActiveConnection = MisCon
        ' The 52 columns after ErgRest.* are read from the end of the row: Fields.Count - 1 is
        ' CikaPass, - 2 CikaCode, - 6 Ypar, - 7 Eafm, - 30 Oores, - 32 Pros, - 48 CafmTayf, - 52
        ' Ocode. Inserting or reordering columns here shifts every one of those offsets.
        Cmd.CommandText = "Select ErgRest.*,Orario.Ocode,Orario.OdialOres,Company.Lmemo,Ergaz.E45,Company.CafmTayf," _
    & "Ergaz.EcalcType,Ergaz.Eorism,(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Apox," _
    & "Ergaz.EamoibTekm,Ergaz.Efull,Ergaz.Eplhres,Ergaz.Phmeres,Ergaz.Eweek,Ergaz.EypalOrom,Ergaz.EaaAlod,Ergaz.EdtAlod,Company.Lepon,Company.Lodos,Company.Lafm,Company.Yafm," _
    & "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Pros," _
    & "Orario.Odial,Orario.Oores,Ergaz.EkadEid,Ergaz.EkladProyp,Ergaz.EgenProyp,Ergaz.Ethl1,Ergaz.Etk,Ergaz.Eodos,Ergaz.Earithm,Ergaz.EaaAnhl,Ergaz.Eamk,Ergaz.EariMhtr," _
    & "Ergaz.Etekna,Ergaz.Eoikokat,Ergaz.Eepon,Ergaz.Eonoma+Ergaz.Eonoma1,Ergaz.EeponPat,Ergaz.EonomPat,Ergaz.EeponMht,Ergaz.EonomMht,Ergaz.EtoposGen,Ergaz.EhmgenDt,Ergaz.Egenos," _
    & "Ergaz.Etaft,Ergaz.Eafm,Ypo.Ypar,Ypo.YkadEfor,Company.CkadEfor,Company.CergOrg,Company.CikaCode,Company.CikaPass" _
    & " From (((ErgRest Inner Join Ergaz On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) Inner Join Company On ErgRest.Ccode=Company.Ccode)" _
    & " Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode) Inner Join Orario On Ergaz.Eorario=Orario.Ocode" _
    & " Where ErgRest.Ccode=? And ErgRest.Ecode=?"
        ' Gcode(11) carries both keys side by side: characters 1 to 10 are the company code and 11
        ' to 20 the employee code, each trimmed before binding.
        Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 10, Trim(Mid(Gcode(11), 1, 10))))
        Cmd.Parameters.Append(Cmd.CreateParameter("Ecode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 10, Trim(Mid(Gcode(11), 11, 10))))
        ' A keyset cursor is opened so RecordCount returns a real count, which Activated,
        ' FormClosing and the check below rely on.
        Rslt.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

        ' The browser session only starts when the employee row exists; otherwise ErrMess is
        ' called, and Activated will then close the form.
        If Rslt.RecordCount > 0 Then
            SendData()
        Else
            ErrMess(99, "", "", 0)
        End If

    End Sub
    ''' <summary>
    ''' Lays out both browsers over the same area so only z-order decides which one shows; skipped
    ''' while minimized, when the client size is not usable.
    ''' </summary>
    Private Sub InterPractice1_Resize(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If

        With WebBr0
            .Top = 0
            .Left = 0
            .Width = Me.ClientRectangle.Width
            ' Each browser gets the full client height minus the button height minus 40 twips,
            ' leaving a strip for the buttons at the bottom.
            .Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY((Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        End With
        With WebBr1
            .Top = 0
            .Left = 0
            .Width = Me.ClientRectangle.Width
            .Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY((Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        End With
        ' All three buttons share one top edge, set 20 twips above the room the button needs, so
        ' they sit inside the 40-twip strip.
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY((Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY((Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY((Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)

    End Sub
    ''' <summary>
    ''' Fills the drop-down lists that the page only accepts after its earlier post-backs have
    ''' finished; DocumentComplete starts it after stage 3 or stage 6.
    ''' </summary>
    Private Sub Tmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tmr.Tick
        ' Any failing step, such as a missing element or an empty field, is skipped and the next
        ' statement runs, so one bad value does not stop the rest.
        On Error GoTo ErrHnd

        ' Disabled first so each enabling gives exactly one pass.
        Tmr.Enabled = False

        With CType(WebBr0.Document, MSHTML.HTMLDocument)

            ' Fields(45) is a packed code string. Character 1 is an option index for the
            ' practical-education list, character 2 a True/False flag for the voucher list, and
            ' characters 3 and 4 an option index for the parameter list. A zero index leaves that
            ' list untouched.
            If Val(Mid$(Rslt.Fields(45).Value, 1, 1)) <> 0 Then
                ' The pattern used for each list: focus it, wait, set selectedindex, then fire
                ' onchange so the page's own script reacts as if the user had picked the option.
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$PracticalEducationList").item(0).focus()
                Delay(3)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$PracticalEducationList").item(0).selectedindex = Val(Mid$(Rslt.Fields(45).Value, 1, 1))
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$PracticalEducationList").item(0).fireevent("onchange")
                System.Windows.Forms.Application.DoEvents()
            End If

            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$VoucherList").item(0).value = IIf(Val(Mid$(Rslt.Fields(45).Value, 2, 1)) = 1, "True", "False")

            If Val(Mid$(Rslt.Fields(45).Value, 3, 2)) <> 0 Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$PracticalEducationSelection$ParameterList").item(0).focus()
                Delay(3)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$PracticalEducationSelection$ParameterList").item(0).selectedindex = Val(Mid$(Rslt.Fields(45).Value, 3, 2))
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$PracticalEducationSelection$ParameterList").item(0).fireevent("onchange")
                System.Windows.Forms.Application.DoEvents()
            End If

            ' The nationality is written into a hidden input as a number. A stored code other than
            ' 999 is shifted by 132 (code 5 gives 137), and 999 gives the fixed value 328.
            If Trim$(Rslt.Fields(27).Value) <> "" Then
                If Val(Rslt.Fields(27).Value) <> 999 Then
                    .getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_NationalitiesSelection_ParameterHidden").item(0).value = Val(Rslt.Fields(27).Value) + 132
                Else
                    .getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_NationalitiesSelection_ParameterHidden").item(0).value = 328
                End If
                Delay(3)
                ' Calls the visible list's onmouseover handler so the page script picks up the
                ' hidden value just written.
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$NationalitiesSelection$ParameterList").item(0).onmouseover()
                System.Windows.Forms.Application.DoEvents()
            End If

            ' Character 1 of Fields(2) holds a raw character code, not a digit. Asc minus 1 is
            ' tested as a Boolean, so Chr(1) (giving 0) skips the block and anything else selects
            ' an option.
            If Asc(Mid$(Rslt.Fields(2).Value, 1, 1)) - 1 Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).focus()
                Delay(3)
                ' Codes map to option indexes through this fixed table; for example Chr(2) gives 1
                ' and selects index 2. Values outside 1 to 12 leave the list as it was but still
                ' fire onchange.
                Select Case Asc(Mid$(Rslt.Fields(2).Value, 1, 1)) - 1
                    Case 1
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).selectedindex = 2
                    Case 2
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).selectedindex = 6
                    Case 3
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).selectedindex = 9
                    Case 4
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).selectedindex = 11
                    Case 5
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).selectedindex = 12
                    Case 6
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).selectedindex = 3
                    Case 7
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).selectedindex = 7
                    Case 8
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).selectedindex = 8
                    Case 9
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).selectedindex = 10
                    Case 10
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).selectedindex = 1
                    Case 11
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).selectedindex = 4
                    Case 12
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).selectedindex = 5
                End Select
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).fireevent("onchange")
                System.Windows.Forms.Application.DoEvents()
            End If

            ' Character 3 of Fields(2) uses the same raw-character scheme for the residence-permit
            ' list, with 18 mapped values; Chr(4) gives 3 and selects index 2.
            If Asc(Mid$(Rslt.Fields(2).Value, 3, 1)) - 1 Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).focus()
                Delay(3)
                Select Case Asc(Mid$(Rslt.Fields(2).Value, 3, 1)) - 1
                    Case 1
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 15
                    Case 2
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 18
                    Case 3
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 2
                    Case 4
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 19
                    Case 5
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 1
                    Case 6
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 3
                    Case 7
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 9
                    Case 8
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 10
                    Case 9
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 14
                    Case 10
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 4
                    Case 11
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 5
                    Case 12
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 6
                    Case 13
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 7
                    Case 14
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 8
                    Case 15
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 11
                    Case 16
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 12
                    Case 17
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 16
                    Case 18
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 17
                End Select
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResidencePermitSelection$ParameterList").item(0).fireevent("onchange")
                System.Windows.Forms.Application.DoEvents()
            End If

            ' Character 7 of Fields(2) is used directly as the option index; this list is set
            ' without the focus-and-wait step.
            If Val(Mid$(Rslt.Fields(2).Value, 7, 1)) <> 0 Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$InsuranceAgencySelection$ParameterList").item(0).selectedindex = Val(Mid$(Rslt.Fields(2).Value, 7, 1))
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$InsuranceAgencySelection$ParameterList").item(0).fireevent("onchange")
                System.Windows.Forms.Application.DoEvents()
            End If

            ' Characters 8 and 9 of Fields(2) hold a two-digit option index for the
            ' education-level list.
            If Val(Mid$(Rslt.Fields(2).Value, 8, 2)) <> 0 Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EpipedoMorfosisSelection$ParameterList").item(0).focus()
                Delay(3)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EpipedoMorfosisSelection$ParameterList").item(0).selectedindex = Val(Mid$(Rslt.Fields(2).Value, 8, 2))
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EpipedoMorfosisSelection$ParameterList").item(0).fireevent("onchange")
                System.Windows.Forms.Application.DoEvents()
            End If

            ' Fields.Count - 48 is CafmTayf. It is typed into the check box and the check button
            ' clicked, then the longer wait lets the server answer.
            If Trim$(Rslt.Fields(Rslt.Fields.Count - 48).Value) <> "" Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$CheckAfmTheoryEdit").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 48).Value)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$CheckAfmTheoryEdit").item(0).focus()
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$CheckAfmTheoryButton").item(0).click()
                Delay(5)
                System.Windows.Forms.Application.DoEvents()
            End If
            ' Fields.Count - 6 is Ypar, written as a number into both the hidden "_p" input and
            ' the visible edit before its check button is clicked.
            If Trim$(Rslt.Fields(Rslt.Fields.Count - 6).Value) <> "" Then
                .getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_CheckAATheoryEdit_p").item(0).value = Val(Trim$(Rslt.Fields(Rslt.Fields.Count - 6).Value))
                .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_CheckAATheoryEdit").item(0).value = Val(Trim$(Rslt.Fields(Rslt.Fields.Count - 6).Value))
                .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_CheckAATheoryEdit").item(0).focus()
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$CheckAATheoryButton").item(0).click()
                Delay(5)
                System.Windows.Forms.Application.DoEvents()
            End If

            ' Fields.Count - 33 is Yafm, checked through the person-check button the same way.
            If Trim$(Rslt.Fields(Rslt.Fields.Count - 33).Value) <> "" Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$CheckAfmProswpoyEdit").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 33).Value)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$CheckAfmProswpoyEdit").item(0).focus()
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$CheckAfmProswpoyButton").item(0).click()
                System.Windows.Forms.Application.DoEvents()
            End If

        End With

        Exit Sub
ErrHnd:
        Resume Next

    End Sub
    ''' <summary>
    ''' Starts the session by loading the site's home page in the main browser; every later step is
    ''' driven by DocumentComplete.
    ''' </summary>
    Private Sub SendData()

        On Error GoTo ErrHnd

        WebBr(0).Navigate("https://eservices.yeka.gr")
        ' Silent stops the browser from showing its own dialog boxes, such as script errors, while
        ' the form is filled automatically.
        WebBr(0).Silent = True

        Exit Sub
' A navigation failure is reported and the form closes, since nothing else can happen without the
' page.
ErrHnd:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()

    End Sub
    ''' <summary>
    ''' Swaps which of the two stacked browsers is visible, and allows printing only for the main
    ''' one. Values of Zord other than 0 and 1 change nothing.
    ''' </summary>
    Private Sub FixOrder()
        Select Case Zord
            Case 0 'Αναγγελίες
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
    ''' Page-load state machine for both browsers. It tests WebBr(0)'s current location, not the URL
    ''' in the event, so a load in WebBr(1) re-runs whatever stage the main browser is on; the
    ''' counters guard against repeats.
    ''' </summary>
    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr1.DocumentComplete, WebBr0.DocumentComplete
        Dim WebSite As String
        Dim i As Byte
        Dim Cnt As Integer
        Dim Sector As Single
        Dim DayCnt As Byte
        Dim DateLin As String
        Dim RsltTmp As New ADODB.Recordset

        WebSite = eventArgs.URL.ToString()

        ' Errors skip the failing statement, so a missing element or empty column leaves that one
        ' form field unset and the rest still run.
        On Error GoTo ErrHnd

        ' PDF print pages load in the second browser and need no filling.
        If InStr(1, WebSite, "VoucherPracticesPrintPDF") Then
            Exit Sub
        End If

        ' Login page. The 24 characters after the 29-character prefix are the session token; for
        ' example, if the prefix is followed by a 24-character token and
        ' "))/login.aspx?ReturnUrl=%2f", Mid(..., 30, 24) returns just the token.
        If ((VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") _
            And (VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f")) Then
            ' The login form is filled and submitted once. A later load of the login page, such as
            ' after a failed login, stops here instead of retrying.
            If YekaCod = 1 Then Exit Sub
            YekaCod = YekaCod + 1
            UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
            With CType(WebBr0.Document, MSHTML.HTMLDocument)
                ' Fields.Count - 2 (CikaCode) is the user name and Fields.Count - 1 (CikaPass) the
                ' password.
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 2).Value)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 1).Value)
                ' Character 2 of Fields.Count - 50 (Lmemo) being 1 ticks the UsePararthmaBox
                ' checkbox before the login button is clicked.
                If Val(Mid$(Rslt.Fields(Rslt.Fields.Count - 50).Value, 2, 1)) = 1 Then
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0).click()
                End If
                With CType(.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0), MSHTML.HTMLInputElement)
                    .click()
                End With
            End With
        End If

        ' After login the site lands on its default page; this jumps once to the voucher page,
        ' rebuilding its URL with the saved session token. YekaCod = 2 stops a second jump.
        If ((VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") _
            And (VB.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx")) Then
            If YekaCod = 2 Then Exit Sub
            YekaCod = YekaCod + 1
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/VAP/VoucherPractices.aspx")
        End If

        ' Voucher page stages. FrstTm counts page loads: 0 and 1 set the first selectors, 2 fills
        ' the bulk of the form and falls straight into 3, then 3 to 6 each set one level of the
        ' cascading area lists. From 7 on the page is left alone.
        If ((VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") _
            And (VB.Right(WebBr(0).LocationURL, 28) = "))/VAP/VoucherPractices.aspx")) And FrstTm < 7 Then
            ' The first two loads each set the SKYpobolesList (fixed 29) and the PararthmaListEdit
            ' (Ypar). The second load also sets the employee AFM from the first 9 characters of
            ' Eafm (Fields.Count - 7). Returning lets the page post back and reload.
            If FrstTm <= 1 Then
                With CType(WebBr0.Document, MSHTML.HTMLDocument)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$SKYpobolesList").item(0).value = 29
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$PararthmaSelection$PararthmaListEdit").item(0).value = Val(Trim$(Rslt.Fields(Rslt.Fields.Count - 6).Value))
                    If FrstTm = 1 Then .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$AfmErgazom").item(0).value = Trim$(VB.Left(Rslt.Fields(Rslt.Fields.Count - 7).Value, 9))
                End With
                FrstTm = FrstTm + 1
                Exit Sub
            End If
            ' Bulk fill. Each field is set, focused and followed by DoEvents so the page's own
            ' scripts react before the next field is touched.
            If FrstTm = 2 Then
                With CType(WebBr(0).Document, MSHTML.HTMLDocument)
                    ' Focusing these three lists in turn, with DoEvents after each, lets the
                    ' page's focus handlers run before any values are entered.
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TaytotitaSelection$ParameterList").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$InsuranceAgencySelection$ParameterList").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EpipedoMorfosisSelection$ParameterList").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EopepCodeBox").item(0).value = Trim$(Rslt.Fields(44).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EopepCodeBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$KayasBox").item(0).value = Trim$(Rslt.Fields(46).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$KayasBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    ' Fields(56) and Fields(57) are stored as 8 characters and split 2/2/4 with
                    ' slashes: "abcdefgh" becomes "ab/cd/efgh".
                    If Rslt.Fields(56).Value <> "" Then
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_ProslipsiOrismenouApoEdit").item(0).value = Mid$(Rslt.Fields(56).Value, 1, 2) & "/" & Mid$(Rslt.Fields(56).Value, 3, 2) & "/" & Mid$(Rslt.Fields(56).Value, 5, 4)
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_ProslipsiOrismenouApoEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    End If
                    If Rslt.Fields(57).Value <> "" Then
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_ProslipsiOrismenouEwsEdit").item(0).value = Mid$(Rslt.Fields(57).Value, 1, 2) & "/" & Mid$(Rslt.Fields(57).Value, 3, 2) & "/" & Mid$(Rslt.Fields(57).Value, 5, 4)
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_ProslipsiOrismenouEwsEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    End If
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$OrganizationMerEdit").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 3).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$OrganizationMerEdit").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    ' Fields.Count - 4 (CkadEfor) holds up to three codes in 12-character slots
                    ' starting at 1, 13 and 25. Each code is sent as its characters 1-2 and 4-5,
                    ' skipping the 3rd: a slot starting "12x34" is sent as "1234".
                    If Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 12)) <> "" Then
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$KOD1Selection$KodikosEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 2) & Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 4, 2)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$KOD1Selection$KodikosEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    End If
                    If Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 13, 12)) <> "" Then
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$KOD2Selection$KodikosEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 13, 2) & Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 16, 2)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$KOD2Selection$KodikosEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    End If
                    If Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 25, 12)) <> "" Then
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$KOD3Selection$KodikosEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 25, 2) & Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 28, 2)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$KOD3Selection$KodikosEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    End If
                    ' Fields.Count - 5 (YkadEfor) goes into StakodIdMpa when present. Otherwise
                    ' the first CkadEfor code is used, in the same 2+2 character form.
                    If Trim$(Rslt.Fields(Rslt.Fields.Count - 5).Value) <> "" Then
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$StakodIdMpaSelection$KodikosEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 5).Value, 1, 2) & Mid$(Rslt.Fields(Rslt.Fields.Count - 5).Value, 4, 2)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    ElseIf Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 12)) <> "" Then
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$StakodIdMpaSelection$KodikosEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 2) & Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 4, 2)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    End If
                    ' FindWebFld is given 17. Counted from the end of the select list,
                    ' Fields.Count - 17 is Eepon.
                    FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EponimoBox", 17)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$OnomaBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 16).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$OnomaBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EponimoPateraBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 15).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EponimoPateraBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$OnomaPateraBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 14).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$OnomaPateraBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EponimoMiterasBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 13).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EponimoMiterasBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$OnomaMiterasBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 12).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$OnomaMiterasBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$BirthCityBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 11).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$BirthCityBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    If Trim$(Rslt.Fields(Rslt.Fields.Count - 10).Value) <> "" Then
                        ' Birth date (Fields.Count - 10, EhmgenDt) is stored as 8 characters and
                        ' split 2/2/4 with slashes.
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_DateBirthEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 10).Value, 1, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 10).Value, 3, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 10).Value, 5, 4)
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_DateBirthEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    ' Egenos (Fields.Count - 9) of 0 picks "Male"; every other value picks
                    ' "Female".
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$DropDownList1").item(0).value = IIf(Rslt.Fields(Rslt.Fields.Count - 9).Value = 0, "Male", "Female")
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$DropDownList1").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ArTaytotitasBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 8).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ArTaytotitasBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EkdousaBox").item(0).value = Trim$(Rslt.Fields(3).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EkdousaBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    If Trim$(Rslt.Fields(4).Value) <> "" Then
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_DateEkdosisEdit").item(0).value = Mid$(Rslt.Fields(4).Value, 1, 2) & "/" & Mid$(Rslt.Fields(4).Value, 3, 2) & "/" & Mid$(Rslt.Fields(4).Value, 5, 4)
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_DateEkdosisEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    If Trim$(Rslt.Fields(5).Value) <> "" Then
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_DateEkdosisLixiEdit").item(0).value = Mid$(Rslt.Fields(5).Value, 1, 2) & "/" & Mid$(Rslt.Fields(5).Value, 3, 2) & "/" & Mid$(Rslt.Fields(5).Value, 5, 4)
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_DateEkdosisLixiEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    ' Character 2 of Fields(2) being 1 sets the residence-permit list to "True";
                    ' anything else sets "False".
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResPermitList").item(0).value = IIf(Val(Mid$(Rslt.Fields(2).Value, 2, 1)) = 1, "True", "False")
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResPermitList").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResPermitArBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 38).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ResPermitArBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    If Trim$(Rslt.Fields(Rslt.Fields.Count - 37).Value) <> "" Then
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_ResPermitLixiEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 37).Value, 1, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 37).Value, 3, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 37).Value, 5, 4)
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_ResPermitLixiEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    ' Eoikokat (Fields.Count - 18) 0 to 3 maps to the page's option values. Any
                    ' other value leaves the list as the page had it, though it is still focused.
                    Select Case Rslt.Fields(Rslt.Fields.Count - 18).Value
                        Case 0
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$MaritalStatusList").item(0).value = "Married"
                        Case 1
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$MaritalStatusList").item(0).value = "NotMarried"
                        Case 2
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$MaritalStatusList").item(0).value = "Divorced"
                        Case 3
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$MaritalStatusList").item(0).value = "Widower"
                    End Select
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$MaritalStatusList").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ArTeknonEdit1").item(0).value = Rslt.Fields(Rslt.Fields.Count - 19).Value
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ArTeknonEdit1").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    ' Only the first 10 characters of EariMhtr (Fields.Count - 20) are sent.
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$AmIkaEdit").item(0).value = Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 20).Value, 1, 10))
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$AmIkaEdit").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$AmkaEdit", 21)

                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$CodeAnergiasEdit").item(0).value = Trim$(Rslt.Fields(11).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$CodeAnergiasEdit").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ArVivliouAnilikouEdit").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 22).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ArVivliouAnilikouEdit").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    ' The address box gets Eodos and Earithm (Fields.Count - 24 and - 23) joined
                    ' by one space.
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$DieythinsiBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 24).Value) & " " & Trim$(Rslt.Fields(Rslt.Fields.Count - 23).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$DieythinsiBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TKBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 25).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TKBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TilBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 26).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TilBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$FaxBox").item(0).value = Trim$(Rslt.Fields(12).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$FaxBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EmailBox").item(0).value = Trim$(Rslt.Fields(13).Value)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$EmailBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    ' Pros (Fields.Count - 32) is stored year first, so the pieces are reordered:
                    ' "abcdefgh" becomes "gh/ef/abcd".
                    If Trim$(Rslt.Fields(Rslt.Fields.Count - 32).Value) <> "" Then
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_ProslipsiDateProslipsisEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_ProslipsiDateProslipsisEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    ' Oores (Fields.Count - 30) holds 7 slots of 10 characters for the first shift
                    ' (start at 1) and 7 more from character 71 for the second. Each slot is a
                    ' 5-character start then a 5-character end, and Weekday counted from Monday
                    ' picks the slot. A hire date on a Wednesday gives 3, so characters 21 to 25
                    ' are read.
                    DateLin = Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, (Weekday(CDate(Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)), FirstDayOfWeek.Monday) - 1) * 10 + 1, 5))
                    ' If that weekday has no first-shift start time, the second-shift start at the
                    ' same day's slot, 70 characters further on, is used.
                    If DateLin = "" Then DateLin = Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, (Weekday(CDate(Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)), FirstDayOfWeek.Monday) - 1) * 10 + 71, 5))
                    If DateLin <> "" Then
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_ProslipsiDateTimeProslipsisEdit").item(0).focus()
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_ProslipsiDateTimeProslipsisEdit").item(0).value = DateLin
                        System.Windows.Forms.Application.DoEvents()
                    End If
                    ' Builds the weekly schedule text over the 7 day slots, Monday first. A day
                    ' with any time gets its two-letter label, then each non-empty shift as
                    ' start-end. A first-shift slot "09:0017:00" adds "ΔΕ 09:00-17:00 ".
                    DateLin = "" : i = 0
                    Do
                        If Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 1, 10) & Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 71, 10)) <> "" Then
                            Select Case i
                                Case 0 : DateLin = DateLin & "ΔΕ "
                                Case 1 : DateLin = DateLin & "ΤΡ "
                                Case 2 : DateLin = DateLin & "ΤΕ "
                                Case 3 : DateLin = DateLin & "ΠΕ "
                                Case 4 : DateLin = DateLin & "ΠΑ "
                                Case 5 : DateLin = DateLin & "ΣΑ "
                                Case 6 : DateLin = DateLin & "ΚΥ "
                            End Select
                            If Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 1, 10)) <> "" Then
                                ' The dash is added only after a non-empty start time, so a slot
                                ' with only an end time gives just that time.
                                DateLin = DateLin & Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 1, 5)) & IIf(Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 1, 5)) <> "", "-", "")
                                DateLin = DateLin & Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 6, 5)) & " "
                            End If
                            If Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 71, 10)) <> "" Then
                                DateLin = DateLin & Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 71, 5)) & IIf(Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 71, 5)) <> "", "-", "")
                                DateLin = DateLin & Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 76, 5)) & " "
                            End If
                        End If
                        i = i + 1
                    Loop Until i > 6
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$OrarioBox").item(0).value = DateLin
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$OrarioBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    ' CntDH is called with Ocode (Fields.Count - 52) and E45 (Fields.Count - 49),
                    ' and leaves the weekly-hours figure in Sector, which is written to
                    ' WeekHoursEdit below.
                    Call CntDH(Rslt.Fields(Rslt.Fields.Count - 52).Value, DayCnt, Sector, Rslt.Fields(Rslt.Fields.Count - 49).Value)

                    ' Sector is rounded to one decimal by scaling by 10, rounding to a whole
                    ' number and dividing back. If RoundNum(374.6, 0) gives 375, the box shows
                    ' 37.5.
                    .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_WeekHoursEdit").item(0).value = Format(RoundNum(Sector * 10, 0) / 10, "#0.0")
                    .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_WeekHoursEdit").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    ' The break schedule uses Odial (Fields.Count - 31) as typed when it is not
                    ' blank. Otherwise it is built from OdialOres (Fields.Count - 51), which has
                    ' one 10-character slot per day and no second block.
                    If Trim$(Rslt.Fields(Rslt.Fields.Count - 31).Value) <> "" Then
                        DateLin = Rslt.Fields(Rslt.Fields.Count - 31).Value
                    Else
                        DateLin = "" : i = 0
                        Do
                            If Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 51).Value, i * 10 + 1, 10)) <> "" Then
                                Select Case i
                                    Case 0 : DateLin = DateLin & "ΔΕ "
                                    Case 1 : DateLin = DateLin & "ΤΡ "
                                    Case 2 : DateLin = DateLin & "ΤΕ "
                                    Case 3 : DateLin = DateLin & "ΠΕ "
                                    Case 4 : DateLin = DateLin & "ΠΑ "
                                    Case 5 : DateLin = DateLin & "ΣΑ "
                                    Case 6 : DateLin = DateLin & "ΚΥ "
                                End Select
                                DateLin = DateLin & Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 51).Value, i * 10 + 1, 5)) & IIf(Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 51).Value, i * 10 + 1, 5)) <> "", "-", "")
                                DateLin = DateLin & Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 51).Value, i * 10 + 6, 5)) & " "
                            End If
                            i = i + 1
                        Loop Until i > 6
                    End If
                    ' An empty break schedule is sent as "-" rather than left blank.
                    If DateLin = "" Then DateLin = "-"
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$OrarioDialeimaBox").item(0).value = DateLin
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$OrarioDialeimaBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    If Trim$(Rslt.Fields(41).Value) <> "" Then
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ProslipsiStep92Selection$KodikosEdit").item(0).value = Rslt.Fields(41).Value
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$ProslipsiStep92Selection$KodikosEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    End If
                    ' When Eorism (Fields.Count - 46) is 1 and both Apox (- 45) and Pros (- 32)
                    ' are set, the fixed-term dates are overwritten. They become Pros to Apox,
                    ' both stored year first, replacing any values taken from Fields(56) and
                    ' Fields(57) earlier.
                    If Rslt.Fields(Rslt.Fields.Count - 46).Value = 1 And Trim$(Rslt.Fields(Rslt.Fields.Count - 45).Value) <> "" And (Trim$(Rslt.Fields(Rslt.Fields.Count - 32).Value) <> "") Then
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_ProslipsiOrismenouApoEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_ProslipsiOrismenouApoEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_ProslipsiOrismenouEwsEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 45).Value, 7, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 45).Value, 5, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 45).Value, 1, 4)
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherPracticesControl_VoucherPracticesView_ProslipsiOrismenouEwsEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    ' The bulk fill is done. Without an Exit Sub, the same call goes straight on
                    ' to stage 3.
                    FrstTm = 3
                End With
            End If

            ' Stage 3 sets the top area list from Fields(23) and fires onchange, which posts back
            ' and loads the next list. With no value there, the timer is started now instead,
            ' since the later stages will do nothing.
            If FrstTm = 3 Then
                If Trim$(Rslt.Fields(23).Value) <> "" Then
                    With CType(WebBr(0).Document, MSHTML.HTMLDocument)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TheoryKallikratisSelection$PerifereiaList").item(0).value = Val(Rslt.Fields(23).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TheoryKallikratisSelection$PerifereiaList").item(0).focus()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TheoryKallikratisSelection$PerifereiaList").item(0).fireevent("onchange")
                    End With
                Else
                    Tmr.Enabled = True
                    Tmr.Interval = 5000
                End If
                FrstTm = 4
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If

            ' Stage 4 finds the second-level list value by position. Cnt is the 1-based row number
            ' in KalPerEnot ordered by KalSynd then KalCode, so if the row matching Fields(24)
            ' under parent Fields(23) is the fifth read, "5" is sent.
            If FrstTm = 4 Then
                If Trim$(Rslt.Fields(23).Value) <> "" And (Trim$(Rslt.Fields(24).Value) <> "") Then
                    With Erslt
                        Cnt = 0
                        ' This position match only holds if the page lists its options in the same
                        ' order and count as this table.
                        .Open("Select KalCode,KalSynd From KalPerEnot Order By KalSynd,KalCode", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                        If .RecordCount > 0 Then
                            .MoveFirst()
                            Do
                                Cnt = Cnt + 1
                                If Trim$(.Fields(0).Value) = Trim$(Rslt.Fields(24).Value) And Trim$(.Fields(1).Value) = Trim$(Rslt.Fields(23).Value) Then
                                    With CType(WebBr(0).Document, MSHTML.HTMLDocument)
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TheoryKallikratisSelection$NomosList").item(0).value = CStr(Cnt)
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TheoryKallikratisSelection$NomosList").item(0).focus()
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TheoryKallikratisSelection$NomosList").item(0).fireevent("onchange")
                                        Exit Do
                                    End With
                                End If
                                .MoveNext()
                            Loop Until .EOF
                        End If
                        .Close()
                    End With
                End If
                FrstTm = 5
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If
            ' Stage 5 does the same for the third level, matching Fields(25) under parent
            ' Fields(24) by its row number in KalDimos.
            If FrstTm = 5 Then
                If Trim$(Rslt.Fields(24).Value) <> "" And (Trim$(Rslt.Fields(25).Value) <> "") Then
                    With Erslt
                        Cnt = 0
                        .Open("Select DimCode,DimSynd From KalDimos Order By DimSynd,DimCode", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                        If .RecordCount > 0 Then
                            .MoveFirst()
                            Do
                                Cnt = Cnt + 1
                                If Trim$(.Fields(0).Value) = Trim$(Rslt.Fields(25).Value) And Trim$(.Fields(1).Value) = Trim$(Rslt.Fields(24).Value) Then
                                    With CType(WebBr(0).Document, MSHTML.HTMLDocument)
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TheoryKallikratisSelection$DhmosList").item(0).value = CStr(Cnt)
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TheoryKallikratisSelection$DhmosList").item(0).focus()
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TheoryKallikratisSelection$DhmosList").item(0).fireevent("onchange")
                                        Exit Do
                                    End With
                                End If
                                .MoveNext()
                            Loop Until .EOF
                        End If
                        .Close()
                    End With
                End If
                FrstTm = 6
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If
            ' Stage 6 sets the last level from KalKoin, matching Fields(26) under parent
            ' Fields(25). No onchange is fired because nothing depends on this list.
            If FrstTm = 6 Then
                If Trim$(Rslt.Fields(25).Value) <> "" And (Trim$(Rslt.Fields(26).Value) <> "") Then
                    With Erslt
                        Cnt = 0
                        .Open("Select KoinCode,KoinSynd From KalKoin Order By KoinSynd,KoinCode", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                        If .RecordCount > 0 Then
                            .MoveFirst()
                            Do
                                Cnt = Cnt + 1
                                If Trim$(.Fields(0).Value) = Trim$(Rslt.Fields(26).Value) And Trim$(.Fields(1).Value) = Trim$(Rslt.Fields(25).Value) Then
                                    With CType(WebBr(0).Document, MSHTML.HTMLDocument)
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TheoryKallikratisSelection$KoinothtaList").item(0).value = CStr(Cnt)
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherPracticesControl$VoucherPracticesView$TheoryKallikratisSelection$KoinothtaList").item(0).focus()
                                        Exit Do
                                    End With
                                End If
                                .MoveNext()
                            Loop Until .EOF
                        End If
                        .Close()
                    End With
                End If
                ' After the last stage the timer gives the page 7 seconds to settle before
                ' Tmr_Tick sets the remaining lists. When Fields(23) was empty, the timer was
                ' already started in stage 3.
                FrstTm = 7
                System.Windows.Forms.Application.DoEvents()
                If Trim$(Rslt.Fields(23).Value) <> "" Then
                    Tmr.Enabled = True
                    Tmr.Interval = 7000
                End If
            End If
        End If
        ' Reaching the plain login page (without ReturnUrl) after the session has ended, for
        ' example after the logout link, closes the form.
        If VB.Left(WebSite, 29) = "https://eservices.yeka.gr/(S(" And (VB.Right(WebSite, 13) = "))/login.aspx") Then Me.Close()

        Exit Sub
ErrHnd:
        Resume Next

    End Sub

    ''' <summary>
    ''' Any navigation whose URL contains "PDF" or "pdf" brings the second browser to the front,
    ''' where pop-ups and printouts are shown.
    ''' </summary>
    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr1.BeforeNavigate2, WebBr0.BeforeNavigate2
        Dim WebSite, TargetUrl As String

        WebSite = eventArgs.URL.ToString()

        TargetUrl = CStr(eventArgs.targetFrameName)

        If InStr(1, WebSite, "PDF") <> 0 Or InStr(1, WebSite, "pdf") <> 0 Then
            Zord = 1 : FixOrder()

        End If

    End Sub
    ''' <summary>
    ''' Sends any new window opened by the main page into WebBr(1) instead of a separate browser
    ''' window.
    ''' </summary>
    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2

        On Error GoTo ErrHnd

        ' The second browser is first pointed at a blank page and given time to load, so its
        ' Application object can be handed back as the new window.
        WebBr(1).Navigate("about:blank")

        Delay(4)

        ' Assigning ppDisp makes the opened page load inside WebBr(1).
        eventArgs.ppDisp = WebBr(1).Application

        Exit Sub
ErrHnd:
        Resume Next

    End Sub

    ''' <summary>
    ''' When page script closes a window, the main browser comes back to the front and the second
    ''' browser is cleared for the next pop-up.
    ''' </summary>
    Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr1.WindowClosing, WebBr0.WindowClosing
        Zord = 0 : FixOrder()
        WebBr(1).Navigate("about:blank")

    End Sub
End Class
