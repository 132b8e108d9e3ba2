' Loads one employee's record with a single joined query, signs in to a web portal inside an
' embedded browser with the company's stored credentials, and types the record into the portal's
' voucher form field by field. The work is event driven: Load runs the query and starts
' navigation. Later DocumentComplete events move it forward, keyed on the page address and on the
' counters YekaCod and FrstTm. Tmr then finishes the remaining drop-down choices once the last
' stage has run. The second browser control receives pop-up windows and PDF output, and Zord with
' FixOrder decide which browser is in front. Closing the form first logs out of the portal unless
' the browser already shows the login page.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class InterTheorKat
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the single row returned by the Load query, and almost every handler reads it by column
    ''' position. Low fixed indexes count from the start of the select list, so they depend on
    ''' ErgRest's column order. Fields.Count - k counts back from the end, so Count - 1 is
    ''' Company.CikaPass, Count - 2 is Company.CikaCode and Count - 51 is Orario.Ocode. Adding,
    ''' removing or moving a column in the select list shifts every one of these references.
    ''' </summary>
    Dim Rslt As New ADODB.Recordset
    ''' <summary>
    ''' Reused for the three lookup queries in stages 4 to 6. Each stage opens it and closes it
    ''' before the event returns, so it is closed whenever another stage needs it.
    ''' </summary>
    Dim Erslt As New ADODB.Recordset
    ''' <summary>
    ''' The 24-character session segment cut out of the login page address. It is empty until that
    ''' page is seen, and it is later used to build the voucher page address.
    ''' </summary>
    Dim UniqeCon As String
    ''' <summary>
    ''' Zord is 0 when the main browser is in front and 1 when the secondary one is. FrstTm counts
    ''' the form-filling stages 0 to 7 on the voucher page. YekaCod counts the login steps 0 to 2 so
    ''' that each step runs once. DispOk is set once logout has started, so a later close request
    ''' skips the logout.
    ''' </summary>
    Dim Zord As Byte, FrstTm As Byte, YekaCod As Byte, DispOk As Boolean
    ''' <summary>
    ''' Lets the two designer browser controls be reached by index. Load fills it before any
    ''' navigation starts, and every handler below depends on it being set.
    ''' </summary>
    Dim WebBr() As AxSHDocVw.AxWebBrowser

    ''' <summary>
    ''' Logs out of the portal before the form goes away. DispOk makes any later call to Close, such
    ''' as the one DocumentComplete makes when the login page loads after logout, return at once.
    ''' Without it, the logout would be attempted a second time.
    ''' </summary>
    Private Sub InterTheorKat_FormClosing(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DispOk Then Exit Sub
        ' A record is the only case in which SendData was called, so with no record the portal was
        ' never opened and there is nothing to log out of.
        If Rslt.RecordCount <> 0 Then
            ' Matches the login page with and without the ReturnUrl tail by checking the
            ' 29-character prefix and the 13- or 27-character suffix, which lets the session
            ' segment between them vary. On the login page the user is already signed out, so the
            ' Then branch is empty.
            If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") Or (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
            Else
                DispOk = True
                ' Both the document and the logout anchor may be missing, for example while a page
                ' is still loading. Each is checked for Nothing, so a missing one skips the click
                ' instead of raising an error.
                Dim Doc As MSHTML.HTMLDocument = WebBr(0).Document
                Dim Lbt As MSHTML.HTMLAnchorElement = Nothing
                If Doc IsNot Nothing Then Lbt = Doc.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If Lbt IsNot Nothing Then Lbt.click()
                ' Gives the logout request time before the recordsets are released and the form is
                ' disposed.
                Call Delay(3)
            End If
        End If
        ' Close raises an error on a recordset that is not open, so the state is checked first.
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing
        Erslt = Nothing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Runs on every activation. When Load found no row it has already reported the error through
    ''' ErrMess, and this closes the form.
    ''' </summary>
    Private Sub InterTheorKat_Activated(eventSender As System.Object, eventArgs As System.EventArgs) Handles Me.Activated
        If Rslt.RecordCount <= 0 Then Call Exodos()
    End Sub
    ''' <summary>
    ''' BeginInvoke queues Close to run after the current handler returns, so the form is not closed
    ''' from inside Activated or key processing.
    ''' </summary>
    Private Sub Exodos()
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub
    ''' <summary>
    ''' Escape is consumed here and closes the form. For any other key the function returns its
    ''' default value, False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            ProcessCmdKey = True
            Call Exodos()
        End If
    End Function
    ''' <summary>
    ''' Brings the main browser to the front and enables printing.
    ''' </summary>
    Private Sub PrevBut_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles PrevBut.Click
        Zord = 0
        Call FixOrder()
    End Sub

    ''' <summary>
    ''' Brings the secondary browser, which shows pop-ups and PDFs, to the front and disables
    ''' printing.
    ''' </summary>
    Private Sub NextBut_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles NextBut.Click
        Zord = 1
        Call FixOrder()
    End Sub

    ''' <summary>
    ''' Prints only while the main browser is in front. FixOrder also disables the button in the
    ''' other case. PROMPTUSER shows the print dialog rather than printing directly.
    ''' </summary>
    Private Sub PrtBut_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles PrtBut.Click
        If Zord = 0 Then
            WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Closes the form on Escape whenever the key reaches the form's KeyDown event.
    ''' </summary>
    Private Sub InterTheorKat_KeyDown(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Call Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Resets the stage counters and the logout flag so that the login and form-filling steps start
    ''' from their first state.
    ''' </summary>
    Private Sub InterTheorKat_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        FrstTm = 0
        YekaCod = 0
        DispOk = False
        ' ReDim with upper bound 1 gives the two slots, 0 and 1, that hold the designer controls.
        ReDim WebBr(1)
        WebBr(0) = WebBr0
        WebBr(1) = WebBr1
        ' The form takes four fifths of Main's size, with the arithmetic done in twips and
        ' converted back; a Main window 1000 pixels wide gives 800 pixels. The height also adds
        ' the print button's height plus 40 twips for the button row that Resize lays out.
        Me.Width = VB6.TwipsToPixelsX((4 * VB6.PixelsToTwipsX(Main.Width)) / 5)
        Me.Height = VB6.TwipsToPixelsY((4 * VB6.PixelsToTwipsY(Main.Height)) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        ' Top and Left are given in twips and converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        UniqeCon = ""
        ' Starts with the main browser in front and printing enabled, before any page has loaded.
        Zord = 0
        FixOrder()
        Dim Cmd As New ADODB.Command
        ' The query must be in place before SendData, since the login step reads the credentials
        ' from this record.
        Cmd.ActiveConnection = MisCon
        ' Returns one row for the Ccode and Ecode pair. The inner joins drop the row if the
        ' employee, company, Ypo or Orario row is missing, which leads to the error branch below.
        ' Apox and Pros both come from the ErgDates row with the latest Dpros. The order of this
        ' select list fixes every Fields(Count - k) position used later.
        Cmd.CommandText = "Select ErgRest.*,Orario.Ocode,Orario.OdialOres," & _
            "Company.Lmemo,Ergaz.E45,Ergaz.EcalcType,Ergaz.Eorism," & _
            "(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Apox," & _
            "Ergaz.EamoibTekm,Ergaz.Efull,Ergaz.Eplhres,Ergaz.Phmeres,Ergaz.Eweek,Ergaz.EypalOrom,Ergaz.EaaAlod,Ergaz.EdtAlod," & _
            "Company.Lepon,Company.Lodos,Company.Lafm,Company.Yafm," & _
            "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Pros," & _
            "Orario.Odial,Orario.Oores," & _
            "Ergaz.EkadEid,Ergaz.EkladProyp,Ergaz.EgenProyp,Ergaz.Ethl1,Ergaz.Etk,Ergaz.Eodos,Ergaz.Earithm,Ergaz.EaaAnhl,Ergaz.Eamk,Ergaz.EariMhtr,Ergaz.Etekna,Ergaz.Eoikokat," & _
            "Ergaz.Eepon,Ergaz.Eonoma+Ergaz.Eonoma1,Ergaz.EeponPat,Ergaz.EonomPat,Ergaz.EeponMht,Ergaz.EonomMht,Ergaz.EtoposGen,Ergaz.EhmgenDt,Ergaz.Egenos,Ergaz.Etaft,Ergaz.Eafm," & _
            "Ypo.Ypar,Ypo.YkadEfor," & _
            "Company.CkadEfor,Company.CergOrg,Company.CikaCode,Company.CikaPass" & _
            " From (((ErgRest Inner Join Ergaz On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) Inner Join Company On ErgRest.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode) Inner Join Orario On Ergaz.Eorario=Orario.Ocode" & _
            " Where ErgRest.Ccode=?" & _
            " And ErgRest.Ecode=?"
        ' ADODB binds parameters by position, so Ccode must be appended before Ecode to match the
        ' order of the placeholders. Gcode(11) holds 20 characters: characters 1 to 10 are trimmed
        ' into Ccode and characters 11 to 20 into Ecode. For example, "AB" padded to ten places
        ' followed by "C7" padded to ten places gives "AB" and "C7".
        Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 10, Trim(Mid(Gcode(11), 1, 10))))
        Cmd.Parameters.Append(Cmd.CreateParameter("Ecode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 10, Trim(Mid(Gcode(11), 11, 10))))
        ' A static cursor is needed because
        ' RecordCount is checked in several places.
        Rslt.Open(Cmd, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        ' Portal work starts only when the employee row exists. Otherwise the error is reported,
        ' and Activated then closes the form.
        If Rslt.RecordCount > 0 Then
            Call SendData()
        Else
            Call ErrMess(99, "", "", 0)
        End If
    End Sub

    ''' <summary>
    ''' A minimized form has a client height near zero, and the formulas below would then give
    ''' negative heights.
    ''' </summary>
    Private Sub InterTheorKat_Resize(eventSender As System.Object, eventArgs As System.EventArgs) Handles Me.Resize
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        WebBr0.Top = 0
        WebBr0.Left = 0
        ' Both browsers fill the same area, and only the z-order set by FixOrder decides which one
        ' is visible. Their height is the client height minus the button height minus 40 twips.
        WebBr0.Width = Me.ClientRectangle.Width
        WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(CDbl(Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(CDbl(PrtBut.Height)) - 40)
        WebBr1.Top = 0
        WebBr1.Left = 0
        WebBr1.Width = Me.ClientRectangle.Width
        WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(CDbl(Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(CDbl(PrtBut.Height)) - 40)
        ' The buttons sit at the client height minus their height minus 20 twips. This leaves 20
        ' twips between the browsers and the buttons and 20 twips below the buttons.
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(CDbl(Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(CDbl(PrtBut.Height)) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(CDbl(Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(CDbl(PrtBut.Height)) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(CDbl(Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(CDbl(PrtBut.Height)) - 20)
    End Sub
    ''' <summary>
    ''' Makes the drop-down choices that depend on lists loaded by the earlier stages. It is started
    ''' with a 5000 ms interval from stage 3 or stage 6 of DocumentComplete. Disabling the timer
    ''' first makes each start run it only once. Any failing statement, such as a missing element,
    ''' is skipped through Resume Next.
    ''' </summary>
    Private Sub Tmr_Tick(eventSender As System.Object, eventArgs As System.EventArgs) Handles Tmr.Tick
        On Error GoTo L0
        Tmr.Enabled = False
        ' Field 45 is a string of digits, one per position. Position 1 is the agency index, 2 the
        ' voucher flag, 3 to 4 the practical index, 5 the theory index, 6 the "after" index and 7
        ' the "before" index. A zero digit leaves its list unchanged. For example, "2103401"
        ' selects 2, sets "True", selects 3 and 4, skips position 6 and selects 1.
        If Val(Mid(Rslt.Fields(45).Value, 1, 1)) <> 0 Then
            With CType(WebBr(0).Document, MSHTML.HTMLDocument)
                ' Each list is focused and a delay passes before selectedIndex is set. The
                ' onchange event is then fired so the page's own script reacts as if the user had
                ' chosen, and DoEvents lets pending messages run.
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EducationAgencyCategorySelection$ParameterList").item(0).focus()
                Call Delay(3)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EducationAgencyCategorySelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(45).Value, 1, 1))
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EducationAgencyCategorySelection$ParameterList").item(0).fireevent("onchange")
                Application.DoEvents()
            End With
        End If
        With CType(WebBr(0).Document, MSHTML.HTMLDocument)
            ' A digit of 1 at position 2 writes "True", and any other value writes "False".
            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$VoucherList").item(0).value = IIf(Val(Mid(Rslt.Fields(45).Value, 2, 1)) = 1, "True", "False")
            If Val(Mid(Rslt.Fields(45).Value, 3, 2)) <> 0 Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticalEducationSelection$ParameterList").item(0).focus()
                Call Delay(3)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticalEducationSelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(45).Value, 3, 2))
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticalEducationSelection$ParameterList").item(0).fireevent("onchange")
                Application.DoEvents()
            End If
            If Val(Mid(Rslt.Fields(45).Value, 5, 1)) <> 0 Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TheoryEducationSelection$ParameterList").item(0).focus()
                Call Delay(3)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TheoryEducationSelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(45).Value, 5, 1))
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TheoryEducationSelection$ParameterList").item(0).fireevent("onchange")
                Application.DoEvents()
            End If
            If Val(Mid(Rslt.Fields(45).Value, 6, 1)) <> 0 Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$BenefiterStatusAfterSelection$ParameterList").item(0).focus()
                Call Delay(3)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$BenefiterStatusAfterSelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(45).Value, 6, 1))
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$BenefiterStatusAfterSelection$ParameterList").item(0).fireevent("onchange")
                Application.DoEvents()
            End If
            If Val(Mid(Rslt.Fields(45).Value, 7, 1)) <> 0 Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$BenefiterStatusBeforeSelection$ParameterList").item(0).focus()
                Call Delay(3)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$BenefiterStatusBeforeSelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(45).Value, 7, 1))
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$BenefiterStatusBeforeSelection$ParameterList").item(0).fireevent("onchange")
                Application.DoEvents()
            End If
            ' A blank field 27 leaves the nationality untouched. The value 999 maps to 328, and
            ' any other number is offset by 132, so "5" becomes 137. The visible list's
            ' onmouseover handler then runs after the delay.
            If Trim(Rslt.Fields(27).Value) <> "" Then
                If Val(Rslt.Fields(27).Value) <> 999 Then
                    .getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_NationalitiesSelection_ParameterHidden").item(0).value = Val(Rslt.Fields(27).Value) + 132
                Else
                    .getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_NationalitiesSelection_ParameterHidden").item(0).value = 328
                End If
                Call Delay(3)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$NationalitiesSelection$ParameterList").item(0).onmouseover()
                Application.DoEvents()
            End If
            ' The character code minus one serves as the condition, so a character with code 1
            ' gives 0 and skips the list. Codes 2 to 13 map through the Case table; Chr(3), for
            ' example, gives 2 and selects index 6. A code with no matching Case still focuses the
            ' list and fires onchange without changing the selection.
            If Asc(Mid(Rslt.Fields(2).Value, 1, 1)) - 1 Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).focus()
                Call Delay(3)
                Select Case (Asc(Mid(Rslt.Fields(2).Value, 1, 1)) - 1)
                    Case 1 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 2
                    Case 2 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 6
                    Case 3 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 9
                    Case 4 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 11
                    Case 5 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 12
                    Case 6 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 3
                    Case 7 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 7
                    Case 8 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 8
                    Case 9 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 10
                    Case 10 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 1
                    Case 11 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 4
                    Case 12 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 5
                End Select
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).fireevent("onchange")
                Application.DoEvents()
            End If
            ' The third character of field 2 is read as a character code in the same way, with
            ' cases 1 to 18 mapped to their list indexes.
            If Asc(Mid(Rslt.Fields(2).Value, 3, 1)) - 1 Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).focus()
                Call Delay(3)
                Select Case (Asc(Mid(Rslt.Fields(2).Value, 3, 1)) - 1)
                    Case 1 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 15
                    Case 2 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 18
                    Case 3 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 2
                    Case 4 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 19
                    Case 5 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 1
                    Case 6 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 3
                    Case 7 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 9
                    Case 8 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 10
                    Case 9 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 14
                    Case 10 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 4
                    Case 11 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 5
                    Case 12 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 6
                    Case 13 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 7
                    Case 14 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 8
                    Case 15 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 11
                    Case 16 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 12
                    Case 17 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 16
                    Case 18 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).selectedIndex = 17
                End Select
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResidencePermitSelection$ParameterList").item(0).fireevent("onchange")
                Application.DoEvents()
            End If
            ' Position 7 of field 2 is read as a digit, not a character code. This list is set
            ' without the focus and delay that the others get.
            If Val(Mid(Rslt.Fields(2).Value, 7, 1)) <> 0 Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$InsuranceAgencySelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 7, 1))
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$InsuranceAgencySelection$ParameterList").item(0).fireevent("onchange")
                Application.DoEvents()
            End If
            ' Positions 8 and 9 of field 2 form a two-digit index, so "03" selects index 3 and
            ' "00" skips the list.
            If Val(Mid(Rslt.Fields(2).Value, 8, 2)) <> 0 Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EpipedoMorfosisSelection$ParameterList").item(0).focus()
                Call Delay(3)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EpipedoMorfosisSelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 8, 2))
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EpipedoMorfosisSelection$ParameterList").item(0).fireevent("onchange")
                Application.DoEvents()
            End If
            ' Fields 59, 61 and 60 go to theory hours, practice hours and insurance days, in that
            ' order. Each box is focused before its value is written, and focus returns to theory
            ' hours at the end so the last box loses focus.
            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_TotalHoursTheoryEdit").item(0).focus()
            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_TotalHoursTheoryEdit").item(0).value = CStr(Rslt.Fields(59).Value)
            Application.DoEvents()
            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_TotalHoursPracticeEdit").item(0).focus()
            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_TotalHoursPracticeEdit").item(0).value = CStr(Rslt.Fields(61).Value)
            Application.DoEvents()
            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_TotalInsuranceDaysEdit").item(0).focus()
            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_TotalInsuranceDaysEdit").item(0).value = CStr(Rslt.Fields(60).Value)
            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_TotalHoursTheoryEdit").item(0).focus()
            Application.DoEvents()
            ' Fields.Count - 33 is Company.Yafm. When it is not blank, the value is entered, the
            ' box is focused and the check button is clicked.
            If Trim(Rslt.Fields(Rslt.Fields.Count - 33).Value) <> "" Then
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$CheckAfmProswpoyEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 33).Value)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$CheckAfmProswpoyEdit").item(0).focus()
                DirectCast(.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$CheckAfmProswpoyButton").item(0), MSHTML.HTMLButtonElement).click()
                Application.DoEvents()
            End If
        End With
        On Error GoTo 0
        Exit Sub
' Resume Next continues with the statement after the one that failed.
L0:
        Resume Next
    End Sub

    ''' <summary>
    ''' Starts the whole portal sequence, and the login page that loads next is handled by
    ''' DocumentComplete. Silent suppresses the browser's script error dialogs.
    ''' </summary>
    Private Sub SendData()
        On Error GoTo exitSub
        WebBr(0).Navigate("https://eservices.yeka.gr")
        WebBr(0).Silent = True
        Exit Sub
' A navigation error is shown to the user and the form closes.
exitSub:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shows one browser in front of the other according to Zord and enables printing only for the
    ''' main one. Any value other than 0 or 1 leaves the order and the button as they were.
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
    ''' Drives the portal session as a stage machine on each completed page. Apart from the first
    ''' two checks and the final login check, the tests read WebBr(0).LocationURL rather than the
    ''' event's URL, so an event from either browser re-checks the main browser's address. Any
    ''' failing statement is skipped through Resume Next, and every exit passes L1.
    ''' </summary>
    Private Sub WebBr_DocumentComplete(eventSender As System.Object, eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete
        Dim Dys As Byte, Hrs As Single, OutKat As String
        Dim URL As String = eventArgs.uRL.ToString
        Dim TmpRs As New ADODB.Recordset
        ' Frames loaded as javascript:false carry no content to act on.
        If URL = "javascript:false" Then Exit Sub
        On Error GoTo L0
        ' PDF output pages skip all form work.
        If InStr(1, URL, "VoucherTheoriesTheoriesPrintPDF") Then GoTo L1
        Dim i As Byte
        Dim Cnt As Integer
        ' The login page with a ReturnUrl tail is where the credentials go. YekaCod moves from 0
        ' to 1, and a repeat visit exits at once, so the credentials are submitted only once.
        If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
            If YekaCod = 1 Then Exit Sub
            YekaCod = YekaCod + 1
            ' The session segment begins right after the 29-character prefix, at position 30, and
            ' is taken as exactly 24 characters.
            UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
            With CType(WebBr(0).Document, MSHTML.HTMLDocument)
                ' The user name comes from Company.CikaCode at Count - 2 and the password from
                ' Company.CikaPass at Count - 1.
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 2).Value)
                .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 1).Value)
                ' Company.Lmemo, at Count - 49, is checked at its second character; a "1" ticks
                ' the branch checkbox before the login button is pressed.
                If Val(Mid(Rslt.Fields(Rslt.Fields.Count - 49).Value, 2, 1)) = 1 Then DirectCast(.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0), MSHTML.HTMLInputElement).click()
                DirectCast(.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0), MSHTML.HTMLInputElement).click()
            End With
        End If
        ' The default page appears after a successful login. YekaCod moves from 1 to 2 and the
        ' browser goes to the voucher page inside the same session. Later visits to the default
        ' page are ignored.
        If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx") Then
            If YekaCod = 2 Then Exit Sub
            YekaCod = YekaCod + 1
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/VAT/VoucherTheories.aspx")
        End If
        ' Stages below 7 run only on the voucher page, and each stage advances FrstTm. The stages
        ' that post the page back end at L1 and wait for the next DocumentComplete.
        If (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/VAT/VoucherTheories.aspx") And FrstTm < 7 Then
            ' Stages 0 and 1 fill the list with the fixed value 23 and the employee's tax number,
            ' which is the first nine characters of Ergaz.Eafm at Count - 7. Stage 1 also fills
            ' the branch field from Ypo.Ypar at Count - 6.
            If FrstTm < 2 Then
                With CType(WebBr(0).Document, MSHTML.HTMLDocument)
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$SKYpobolesList").item(0).value = 23
                    .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$AfmErgazom").item(0).value = Trim(VB.Left(Rslt.Fields(Rslt.Fields.Count - 7).Value, 9))
                    If FrstTm = 1 Then .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PararthmaSelection$PararthmaListEdit").item(0).value = Val(Trim(Rslt.Fields(Rslt.Fields.Count - 6).Value))
                End With
                FrstTm = FrstTm + 1
                GoTo L1
            Else
                ' Stage 2 fills the main body of the form. It then sets FrstTm to 3, and the stage
                ' 3 block just below runs in the same event.
                If FrstTm = 2 Then
                    With CType(WebBr(0).Document, MSHTML.HTMLDocument)
                        ' These three lists are focused without a value being set here; their
                        ' values are set later by Tmr_Tick.
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TaytotitaSelection$ParameterList").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$InsuranceAgencySelection$ParameterList").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EpipedoMorfosisSelection$ParameterList").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ProgrammaVoucherCodeBox").item(0).value = Trim(Rslt.Fields(43).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ProgrammaVoucherCodeBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EopepCodeBox").item(0).value = Trim(Rslt.Fields(44).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EopepCodeBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KayasBox").item(0).value = Trim(Rslt.Fields(46).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KayasBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TheoryDescriptionBox").item(0).value = Trim(Rslt.Fields(47).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TheoryDescriptionBox").item(0).focus()
                        Application.DoEvents()
                        ' A non-empty eight-character date is split 2, 2 and 4 with slashes, so
                        ' "AABBCCCC" becomes "AA/BB/CCCC". This check compares field 48 without
                        ' trimming, unlike most of the others.
                        If Rslt.Fields(48).Value <> "" Then
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_ProslipsiOrismenouEwsEdit").item(0).value = Mid(Rslt.Fields(48).Value, 1, 2) & "/" & Mid(Rslt.Fields(48).Value, 3, 2) & "/" & Mid(Rslt.Fields(48).Value, 5, 4)
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_ProslipsiOrismenouEwsEdit").item(0).focus()
                            Application.DoEvents()
                        End If
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_MonthsUnempoymentEdit").item(0).value = CStr(Rslt.Fields(49).Value)
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_MonthsUnempoymentEdit").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeEponimiaMerBox").item(0).Value = Trim(Rslt.Fields(50).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeEponimiaMerBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeAfmEdit").item(0).value = Trim(Rslt.Fields(51).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeAfmEdit").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeAmeMerBox").item(0).value = Trim(Rslt.Fields(58).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeAmeMerBox").item(0).focus()
                        ' A blank field 58 also ticks the checkbox next to that box.
                        If Trim(Rslt.Fields(58).Value) = "" Then .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeNoAmeBoolBox").item(0).Checked = True
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeAddressMpaBox").item(0).value = Trim(Rslt.Fields(52).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeAddressMpaBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeTkMpaBox").item(0).value = Trim(Rslt.Fields(53).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeTkMpaBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeTilMpaBox").item(0).value = Trim(Rslt.Fields(54).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeTilMpaBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeEmailMpaBox").item(0).value = Trim(Rslt.Fields(55).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$PracticeEmailMpaBox").item(0).focus()
                        Application.DoEvents()
                        If Rslt.Fields(56).Value <> "" Then
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_PracticeDateFromEdit").item(0).value = Mid(Rslt.Fields(56).Value, 1, 2) & "/" & Mid(Rslt.Fields(56).Value, 3, 2) & "/" & Mid(Rslt.Fields(56).Value, 5, 4)
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_PracticeDateFromEdit").item(0).focus()
                            Application.DoEvents()
                        End If
                        If Rslt.Fields(57).Value <> "" Then
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_PracticeDateToEdit").item(0).value = Mid(Rslt.Fields(57).Value, 1, 2) & "/" & Mid(Rslt.Fields(57).Value, 3, 2) & "/" & Mid(Rslt.Fields(57).Value, 5, 4)
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_PracticeDateToEdit").item(0).focus()
                            Application.DoEvents()
                        End If
                        ' Company.CergOrg is at Count - 3.
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$OrganizationMerEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 3).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$OrganizationMerEdit").item(0).focus()
                        Application.DoEvents()
                        ' Company.CkadEfor, at Count - 4, holds three 12-character slots starting
                        ' at positions 1, 13 and 25. A non-blank slot is sent as its characters 1
                        ' to 2 joined to its characters 4 to 5, skipping the third, so "12.34"
                        ' followed by padding gives "1234".
                        If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 12)) <> "" Then
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KOD1Selection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 4, 2)
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KOD1Selection$KodikosEdit").item(0).focus()
                            Application.DoEvents()
                        End If
                        If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 13, 12)) <> "" Then
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KOD2Selection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 13, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 16, 2)
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KOD2Selection$KodikosEdit").item(0).focus()
                            Application.DoEvents()
                        End If
                        If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 25, 12)) <> "" Then
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KOD3Selection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 25, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 28, 2)
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KOD3Selection$KodikosEdit").item(0).focus()
                            Application.DoEvents()
                        End If
                        ' Ypo.YkadEfor, at Count - 5, is used when it is not blank. Otherwise the
                        ' first CkadEfor slot is used, with the same two-plus-two character cut.
                        If Trim(Rslt.Fields(Rslt.Fields.Count - 5).Value) <> "" Then
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$StakodIdMpaSelection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 5).Value, 1, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 5).Value, 4, 2)
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
                            Application.DoEvents()
                        ElseIf Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 12)) <> "" Then
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$StakodIdMpaSelection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 4, 2)
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
                            Application.DoEvents()
                        End If
                        ' The offset 17 matches the Count - 17 position of Ergaz.Eepon in the
                        ' select list.
                        FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EponimoBox", 17)
                        ' Count - 16 to Count - 11 are, in order, the joined Eonoma and Eonoma1,
                        ' EeponPat, EonomPat, EeponMht, EonomMht and EtoposGen.
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$OnomaBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 16).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$OnomaBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EponimoPateraBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 15).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EponimoPateraBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$OnomaPateraBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 14).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$OnomaPateraBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EponimoMiterasBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 13).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EponimoMiterasBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$OnomaMiterasBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 12).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$OnomaMiterasBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$BirthCityBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 11).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$BirthCityBox").item(0).focus()
                        Application.DoEvents()
                        ' Ergaz.EhmgenDt, at Count - 10, gets the same 2, 2, 4 split as the other
                        ' dates.
                        If Trim(Rslt.Fields(Rslt.Fields.Count - 10).Value) <> "" Then
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_DateBirthEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 10).Value, 1, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 10).Value, 3, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 10).Value, 5, 4)
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_DateBirthEdit").item(0).focus()
                            Application.DoEvents()
                        End If
                        ' Ergaz.Egenos, at Count - 9, writes "Male" for 0 and "Female" for any
                        ' other value.
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$SexList").item(0).value = IIf(Rslt.Fields(Rslt.Fields.Count - 9).Value = 0, "Male", "Female")
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$SexList").item(0).focus()
                        Application.DoEvents()
                        ' Ergaz.Etaft is at Count - 8, and fields 3, 4 and 5 supply the issuing
                        ' authority and the two dates that follow.
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ArTaytotitasBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 8).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ArTaytotitasBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EkdousaBox").item(0).value = Trim(Rslt.Fields(3).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EkdousaBox").item(0).focus()
                        Application.DoEvents()
                        If Trim(Rslt.Fields(4).Value) <> "" Then
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_DateEkdosisEdit").item(0).value = Mid(Rslt.Fields(4).Value, 1, 2) & "/" & Mid(Rslt.Fields(4).Value, 3, 2) & "/" & Mid(Rslt.Fields(4).Value, 5, 4)
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_DateEkdosisEdit").item(0).focus()
                            Application.DoEvents()
                        End If
                        If Trim(Rslt.Fields(5).Value) <> "" Then
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_DateEkdosisLixiEdit").item(0).value = Mid(Rslt.Fields(5).Value, 1, 2) & "/" & Mid(Rslt.Fields(5).Value, 3, 2) & "/" & Mid(Rslt.Fields(5).Value, 5, 4)
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_DateEkdosisLixiEdit").item(0).focus()
                            Application.DoEvents()
                        End If
                        ' A digit of 1 at position 2 of field 2 writes "True", and any other value
                        ' writes "False".
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResPermitList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 2, 1)) = 1, "True", "False")
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResPermitList").item(0).focus()
                        Application.DoEvents()
                        ' Ergaz.EaaAlod is at Count - 38 and Ergaz.EdtAlod at Count - 37.
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResPermitArBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 38).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ResPermitArBox").item(0).focus()
                        Application.DoEvents()
                        If Trim(Rslt.Fields(Rslt.Fields.Count - 37).Value) <> "" Then
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_ResPermitLixiEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 37).Value, 1, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 37).Value, 3, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 37).Value, 5, 4)
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_ResPermitLixiEdit").item(0).focus()
                            Application.DoEvents()
                        End If
                        ' Ergaz.Eoikokat, at Count - 18, maps 0 to 3 onto the list's option
                        ' values. Any other value leaves the list as it was.
                        Select Case Rslt.Fields(Rslt.Fields.Count - 18).Value
                            Case 0 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$MaritalStatusList").item(0).value = "Married"
                            Case 1 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$MaritalStatusList").item(0).value = "NotMarried"
                            Case 2 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$MaritalStatusList").item(0).value = "Divorced"
                            Case 3 : .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$MaritalStatusList").item(0).value = "Widower"
                        End Select
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$MaritalStatusList").item(0).focus()
                        Application.DoEvents()
                        ' Ergaz.Etekna, at Count - 19, is written untrimmed, and the next box
                        ' takes the first ten characters of Ergaz.EariMhtr at Count - 20.
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ArTeknonEdit1").item(0).value = Rslt.Fields(Rslt.Fields.Count - 19).Value
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ArTeknonEdit1").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$AmIkaEdit").item(0).value = Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 20).Value, 1, 10))
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$AmIkaEdit").item(0).focus()
                        Application.DoEvents()
                        ' The offset 21 matches the Count - 21 position of Ergaz.Eamk.
                        FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$AmkaEdit", 21)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$CodeAnergiasEdit").item(0).value = Trim(Rslt.Fields(11).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$CodeAnergiasEdit").item(0).focus()
                        Application.DoEvents()
                        ' Ergaz.EaaAnhl is at Count - 22. The address is Eodos and Earithm, at
                        ' Count - 24 and Count - 23, joined by a space, followed by Etk at Count -
                        ' 25 and Ethl1 at Count - 26.
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ArVivliouAnilikouEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 22).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$ArVivliouAnilikouEdit").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$DieythinsiBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 24).Value) & " " & Trim(Rslt.Fields(Rslt.Fields.Count - 23).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$DieythinsiBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TKBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 25).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TKBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TilBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 26).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$TilBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$FaxBox").item(0).value = Trim(Rslt.Fields(12).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$FaxBox").item(0).focus()
                        Application.DoEvents()
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EmailBox").item(0).value = Trim(Rslt.Fields(13).Value)
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$EmailBox").item(0).focus()
                        Application.DoEvents()
                        ' Pros, at Count - 32, is stored year first, so it is rearranged:
                        ' "CCCCBBAA" becomes "AA/BB/CCCC".
                        If Trim(Rslt.Fields(Rslt.Fields.Count - 32).Value) <> "" Then
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_ProslipsiDateProslipsisEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)
                            .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_ProslipsiDateProslipsisEdit").item(0).focus()
                            Application.DoEvents()
                        End If
                        ' Orario.Oores, at Count - 30, is read as seven slots. Slot i has two
                        ' 10-character blocks, at i*10+1 and i*10+71, and each block holds a
                        ' 5-character start and a 5-character end. A slot is written only when
                        ' either block is non-blank, after its two-letter label. For example, a
                        ' first block "08:0016:00" adds "08:00-16:00 ", and the hyphen appears
                        ' only when the start part is non-blank.
                        For i = 0 To 6
                            If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 1, 10) & Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 71, 10)) <> "" Then
                                Select Case i
                                    Case 0 : OutKat = OutKat & "ΔΕ "
                                    Case 1 : OutKat = OutKat & "ΤΡ "
                                    Case 2 : OutKat = OutKat & "ΤΕ "
                                    Case 3 : OutKat = OutKat & "ΠΕ "
                                    Case 4 : OutKat = OutKat & "ΠΑ "
                                    Case 5 : OutKat = OutKat & "ΣΑ "
                                    Case 6 : OutKat = OutKat & "ΚΥ "
                                End Select
                                If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 1, 10)) <> "" Then
                                    OutKat = OutKat & Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 1, 5)) & IIf(Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 1, 5)) <> "", "-", "")
                                    OutKat = OutKat & Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 6, 5)) & " "
                                End If
                                If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 71, 10)) <> "" Then
                                    OutKat = OutKat & Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 71, 5)) & IIf(Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 71, 5)) <> "", "-", "")
                                    OutKat = OutKat & Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, i * 10 + 76, 5)) & " "
                                End If
                            End If
                        Next
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$OrarioBox").item(0).value = OutKat
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$OrarioBox").item(0).focus()
                        Application.DoEvents()
                        ' Passes Orario.Ocode at Count - 51 and Ergaz.E45 at Count - 48. Hrs, as
                        ' left after the call, is scaled by 10 around RoundNum so one decimal
                        ' survives, and is shown with the "#0.0" pattern.
                        Call CntDH(Rslt.Fields(Rslt.Fields.Count - 51).Value, Dys, Hrs, Rslt.Fields(Rslt.Fields.Count - 48).Value)
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_WeekHoursEdit").item(0).value = Format(RoundNum(Hrs * 10, 0) / 10, "#0.0")
                        .getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_VoucherTheoriesControl_VoucherTheoriesView_WeekHoursEdit").item(0).focus()
                        Application.DoEvents()
                        ' The break text Orario.Odial, at Count - 31, is used as it stands when it
                        ' is not blank. Otherwise it is rebuilt from Orario.OdialOres at Count -
                        ' 50 using only the first block of each slot, although the blank test
                        ' looks at both blocks. A dash is sent when nothing results.
                        If Trim(Rslt.Fields(Rslt.Fields.Count - 31).Value) <> "" Then
                            OutKat = Rslt.Fields(Rslt.Fields.Count - 31).Value
                        Else
                            OutKat = ""
                            For i = 0 To 6
                                If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 50).Value, i * 10 + 1, 10) & Mid(Rslt.Fields(Rslt.Fields.Count - 50).Value, i * 10 + 71, 10)) <> "" Then
                                    Select Case i
                                        Case 0 : OutKat = OutKat & "ΔΕ "
                                        Case 1 : OutKat = OutKat & "ΤΡ "
                                        Case 2 : OutKat = OutKat & "ΤΕ "
                                        Case 3 : OutKat = OutKat & "ΠΕ "
                                        Case 4 : OutKat = OutKat & "ΠΑ "
                                        Case 5 : OutKat = OutKat & "ΣΑ "
                                        Case 6 : OutKat = OutKat & "ΚΥ "
                                    End Select
                                    OutKat = OutKat & Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 50).Value, i * 10 + 1, 5)) & IIf(Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 50).Value, i * 10 + 1, 5)) <> "", "-", "")
                                    OutKat = OutKat & Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 50).Value, i * 10 + 6, 5)) & " "
                                End If
                            Next
                        End If
                        If OutKat = "" Then OutKat = "-"
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$OrarioDialeimaBox").item(0).value = OutKat
                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$OrarioDialeimaBox").item(0).focus()
                        Application.DoEvents()
                        FrstTm = 3
                    End With
                End If
                ' Stage 3 fills the first of four chained location lists from field 23 and fires
                ' onchange, which leads to the next DocumentComplete and stage 4. When field 23 is
                ' blank the chain is skipped and the timer starts here. Stage 6 starts it only in
                ' the opposite case, so it is started on exactly one of the two paths.
                If FrstTm = 3 Then
                    If Trim(Rslt.Fields(23).Value) <> "" Then
                        With CType(WebBr(0).Document, MSHTML.HTMLDocument)
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).value = Val(Rslt.Fields(23).Value)
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).focus()
                            .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).fireevent("onchange")
                        End With
                    Else
                        Tmr.Enabled = True
                        Tmr.Interval = 5000
                    End If
                    FrstTm = 4
                    Application.DoEvents()
                    GoTo L1
                End If
                ' Stage 4 needs fields 23 and 24. The option value sent is the matching row's
                ' 1-based position in the whole KalPerEnot table ordered by KalSynd and then
                ' KalCode; a match on the third row sends "3". With no match the list is left
                ' alone, but the stage still advances.
                If FrstTm = 4 Then
                    If Trim(Rslt.Fields(23).Value) <> "" And Trim(Rslt.Fields(24).Value) <> "" Then
                        Cnt = 0
                        Erslt.Open("Select KalCode,KalSynd From KalPerEnot Order By KalSynd,KalCode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                        If Erslt.RecordCount > 0 Then
                            Erslt.MoveFirst()
                            Do
                                Cnt = Cnt + 1
                                If Trim(Erslt.Fields(0).Value) = Trim(Rslt.Fields(24).Value) And Trim(Erslt.Fields(1).Value) = Trim(Rslt.Fields(23).Value) Then
                                    With CType(WebBr(0).Document, MSHTML.HTMLDocument)
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).value = CStr(Cnt)
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).focus()
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).fireevent("onchange")
                                    End With
                                    Exit Do
                                End If
                                Erslt.MoveNext()
                            Loop Until Erslt.EOF
                        End If
                        Erslt.Close()
                    End If
                    FrstTm = 5
                    Application.DoEvents()
                    GoTo L1
                End If
                ' Stage 5 repeats the ordinal lookup in KalDimos, ordered by DimSynd and then
                ' DimCode, matching field 25 against DimCode and field 24 against DimSynd.
                If FrstTm = 5 Then
                    If Trim(Rslt.Fields(24).Value) <> "" And Trim(Rslt.Fields(25).Value) <> "" Then
                        Cnt = 0
                        Erslt.Open("Select DimCode,DimSynd From KalDimos Order By DimSynd,DimCode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                        If Erslt.RecordCount > 0 Then
                            Erslt.MoveFirst()
                            Do
                                Cnt = Cnt + 1
                                If Trim(Erslt.Fields(0).Value) = Trim(Rslt.Fields(25).Value) And Trim(Erslt.Fields(1).Value) = Trim(Rslt.Fields(24).Value) Then
                                    With CType(WebBr(0).Document, MSHTML.HTMLDocument)
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).value = CStr(Cnt)
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).focus()
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).fireevent("onchange")
                                    End With
                                    Exit Do
                                End If
                                Erslt.MoveNext()
                            Loop Until Erslt.EOF
                        End If
                        Erslt.Close()
                    End If
                    FrstTm = 6
                    Application.DoEvents()
                    GoTo L1
                End If
                ' Stage 6 does the same in KalKoin with fields 25 and 26, and fires no onchange
                ' for this last list. It then closes the stage sequence and starts the timer only
                ' when field 23 was filled.
                If FrstTm = 6 Then
                    If Trim(Rslt.Fields(25).Value) <> "" And Trim(Rslt.Fields(26).Value) <> "" Then
                        Cnt = 0
                        Erslt.Open("Select KoinCode,KoinSynd From KalKoin Order By KoinSynd,KoinCode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                        If Erslt.RecordCount > 0 Then
                            Erslt.MoveFirst()
                            Do
                                Cnt = Cnt + 1
                                If Trim(Erslt.Fields(0).Value) = Trim(Rslt.Fields(26).Value) And Trim(Erslt.Fields(1).Value) = Trim(Rslt.Fields(25).Value) Then
                                    With CType(WebBr(0).Document, MSHTML.HTMLDocument)
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KallikratisSelectionApografikoErgodotiKallikratisId$KoinothtaList").item(0).value = CStr(Cnt)
                                        .getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$VoucherTheoriesControl$VoucherTheoriesView$KallikratisSelectionApografikoErgodotiKallikratisId$KoinothtaList").item(0).focus()
                                    End With
                                    Exit Do
                                End If
                                Erslt.MoveNext()
                            Loop Until Erslt.EOF
                        End If
                        Erslt.Close()
                    End If
                    FrstTm = 7
                    Application.DoEvents()
                    If Trim(Rslt.Fields(23).Value) <> "" Then
                        Tmr.Enabled = True
                        Tmr.Interval = 5000
                    End If
                End If
            End If
        End If
        ' Reaching the login page without a ReturnUrl tail, for example after logout, closes the
        ' form. FormClosing then skips the logout because the page already matches the login
        ' pattern.
        If (VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(URL, 13) = "))/login.aspx") Then
            Me.Close()
        End If
        GoTo L1
' Resume Next continues with the statement after the one that failed, and L1 is the common exit
' that restores normal error handling.
L0:
        Resume Next
L1:
        On Error GoTo 0
        TmpRs = Nothing
    End Sub

    ''' <summary>
    ''' Any address containing "PDF" or "pdf" brings the secondary browser forward and disables
    ''' printing before the document arrives.
    ''' </summary>
    Private Sub WebBr_BeforeNavigate2(eventSender As System.Object, eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr1.BeforeNavigate2, WebBr0.BeforeNavigate2
        Dim URL As String = eventArgs.uRL.ToString
        Dim TargetFrame As String = eventArgs.targetFrameName
        If InStr(1, URL, "PDF") <> 0 Or InStr(1, URL, "pdf") <> 0 Then
            Zord = 1
            Call FixOrder()
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Only the main browser's pop-ups are handled. Returning WebBr(1).Application as ppDisp makes
    ''' the new window open inside the secondary control, which is first loaded with about:blank.
    ''' Errors are skipped through Resume Next.
    ''' </summary>
    Private Sub Webbr_NewWindow2(ppDisp As System.Object, eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
        On Error GoTo L0
        WebBr(1).Navigate("about:blank")
        Call Delay(4)
        eventArgs.ppDisp = WebBr(1).Application
        Exit Sub
L0:
        Resume Next
    End Sub
    ''' <summary>
    ''' When a page in either browser closes its window, the main browser returns to the front and
    ''' the secondary one is blanked for the next pop-up.
    ''' </summary>
    Private Sub WebBr_WindowClosing(eventSender As System.Object, eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing
        Zord = 0
        Call FixOrder()
        WebBr(1).Navigate("about:blank")
    End Sub

End Class
