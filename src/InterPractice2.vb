' Logs into a web e-services site inside an embedded browser and fills its online form with the
' data of one employee, read from the database. Load opens Rslt for the employee named in
' Gcode(11), and SendData opens the site's home page. Each DocumentComplete event then checks
' which page is loaded and moves one stage on: login, then the default page, then the form page,
' which is filled in several passes counted by YekaCod and FrstTm. The last pass starts Tmr, whose
' Tick fills the dependent selection lists. Pop-up windows open in the second browser, and
' FixOrder uses Zord to choose which browser is in front; printing works only from the first
' browser. Closing the form logs out first when a session is open.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Public Class InterPractice2
    Inherits System.Windows.Forms.Form
	''' <summary>
	''' Rslt holds the single joined row for the selected employee. Code below reads its fields both
	''' by absolute index and as Fields.Count - n, so any change to the column list of the query in
	''' Load shifts both kinds of reference. Erslt serves two lookups in DocumentComplete, which
	''' open and close it one after the other.
	''' </summary>
	Dim Rslt, Erslt As New ADODB.Recordset
	''' <summary>
	''' Set from the login address: the 24 characters that follow the 29-character prefix tested in
	''' DocumentComplete. It is reused to build the address of the form page within the same
	''' session.
	''' </summary>
	Dim UniqeCon As String
	''' <summary>
	''' Zord is 0 when the first browser is in front and printing is allowed, and 1 when the second
	''' one is. FrstTm counts completions of the form page: 0 and 1 do the early fills, 2 does the
	''' main fill, and 3 stops further work. YekaCod keeps the login step and the default-page step
	''' from running again; in the normal order it goes 0, 1, 2.
	''' </summary>
	Dim Zord, FrstTm, YekaCod As Byte
    ''' <summary>
    ''' Set once a logout has been attempted, so that a second FormClosing returns at once instead
    ''' of logging out again.
    ''' </summary>
    Dim DispOk As Boolean
    ''' <summary>
    ''' Filled in Load from the two designer browsers, so code can use index 0 for the main page and
    ''' index 1 for pop-ups.
    ''' </summary>
    Private WebBr() As AxSHDocVw.AxWebBrowser
	
	Private Sub InterPractice2_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When DispOk is already set, this closing comes after a logout attempt, and the cleanup
        ' below is skipped.
        If DispOk Then Exit Sub
        'Αν είναι κάποιος χρήστης συνδεμένος στο e-services του ΥΕΚΑ θα αποσυνδεθεί
        'Αυτό είναι απαραίτητο για να μην υπάρχει πρόβλημα με το e-Services (σχετικό με τον jsession)
        'Αν λοιπόν είναι συνδεμένος
        If Rslt.RecordCount Then
            ' A nonzero RecordCount means a login could have happened. The session counts as open
            ' whenever the main browser's address matches neither form of the login page, with or
            ' without the return parameter. The suffix lengths 13 and 27 equal the lengths of the
            ' two literals.
            If Not (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") And Not (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
                DispOk = True
                Dim elem As MSHTML.HTMLAnchorElement
                Dim doc As MSHTML.HTMLDocument = WebBr(0).Document
                ' getElementById gives Nothing when the page has no logout anchor, for example
                ' while it is still loading. In that case elem stays Nothing and the click is
                ' skipped.
                If Not doc Is Nothing Then elem = doc.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If Not elem Is Nothing Then elem.click()
                Delay(3)
            End If
		End If
		' The recordset is closed only when it is open, because ADO raises an error on closing a
		' recordset that is already closed.
		If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
		Rslt = Nothing
		Erslt = Nothing
		MyBase.Dispose()
	End Sub
	
	Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
		' Zord 0 puts the main page in front and enables printing again.
		Zord = 0
        FixOrder()
	End Sub
	
	Private Sub InterPractice2_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		' Load shows ErrMess when no row was found. The form then closes itself here on
		' activation. The test <= 0 also covers a count of -1, which ADO returns when it cannot
		' tell the count.
		If Rslt.RecordCount <= 0 Then Exodos()
    End Sub

    Private Sub Exodos()
        ' The close is posted with BeginInvoke, so it runs after the current event handler has
        ' returned, instead of tearing the form down from inside Activated or key processing.
        BeginInvoke(New MethodInvoker(AddressOf Close))
    End Sub
	
    ''' <summary>
    ''' Escape is caught at command-key level, before the focused browser control can take it.
    ''' Returning True marks the key as handled. For any other key the function result stays at its
    ''' default of False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            ProcessCmdKey = True
            Exodos()
        End If
    End Function
	
	Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
		' Zord 1 brings forward the browser that shows pop-ups and PDF pages, and disables
		' printing.
		Zord = 1
        FixOrder()
	End Sub
	
	Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
		' Printing applies only while the main page is in front. With Zord 1 the button is
		' disabled anyway by FixOrder.
		If Zord = 0 Then
			' Appends a hidden OBJECT element to the end of the page body. Its CODEBASE points to
			' a cab file in the application's startup folder.
			WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "<OBJECT ID='factory' " & "STYLE='display:none' CLASSID='clsid:1663ed61-23eb-11d2-b92f-008048fdd814' " & "CODEBASE='" & Application.StartupPath & "\Smsx.cab#Version=6,3,435,20'></OBJECT>")
            ' Asks the browser to print its page and, because of PROMPTUSER, shows the print
            ' dialog first.
            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
		End If
	End Sub
	
	Private Sub InterPractice2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' A second path for Escape. Unlike ProcessCmdKey, it closes the form directly instead of
        ' posting the close through Exodos.
        Dim KeyAscii As Short = CShort(eventArgs.KeyCode)
        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
	End Sub
	
	Private Sub InterPractice2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The stage counters are reset on every load, so each opening of the form starts the login
		' sequence from the beginning.
		FrstTm = 0
		YekaCod = 0
        ' The array must exist before FixOrder and the browser events use WebBr(0) and WebBr(1).
        WebBr = New AxSHDocVw.AxWebBrowser() {WebBr0, WebBr1}
		' The form takes four fifths of Main's width. The conversions go through twips; at 15
		' twips per pixel a Main 1000 px wide gives a form 800 px wide.
		Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
		' Height is four fifths of Main's height plus room for the button row and 40 twips of
		' margin.
		Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
		' The form sits at a fixed offset of 150 twips from the top and 350 twips from the left.
		Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        UniqeCon = ""
        Zord = 0
		' Starts with the main browser in front and printing enabled.
		FixOrder()
        ' Reads the one employee named by Gcode(11): the first 10 characters are the company code
        ' and the next 10 the employee code, each trimmed, with single quotes doubled. Two
        ' subqueries take Apox and Pros from the ErgDates row with the latest Dpros. The static,
        ' read-only cursor gives an exact RecordCount. The column order here defines every field
        ' index used below.
        Rslt.Open("Select ErgRest.*,Lepon,Lodos,Lafm,Orario.Ocode,Orario.OdialOres,Company.Lmemo,Ergaz.E45,Company.CafmTayf,Ergaz.EcalcType,Ergaz.Eorism,(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Apox,Ergaz.EamoibTekm,Ergaz.Efull,Ergaz.Eplhres,Ergaz.Phmeres,Ergaz.Eweek,Ergaz.EypalOrom,Ergaz.EaaAlod,Ergaz.EdtAlod,Company.Lepon,Company.Lodos,Company.Lafm,Company.Yafm,(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Pros,Orario.Odial,Orario.Oores,Ergaz.EkadEid,Ergaz.EkladProyp,Ergaz.EgenProyp,Ergaz.Ethl1,Ergaz.Etk,Ergaz.Eodos,Ergaz.Earithm,Ergaz.EaaAnhl,Ergaz.Eamk,Ergaz.EariMhtr,Ergaz.Etekna,Ergaz.Eoikokat,Ergaz.Eepon,Ergaz.Eonoma+Ergaz.Eonoma1,Ergaz.EeponPat,Ergaz.EonomPat,Ergaz.EeponMht,Ergaz.EonomMht,Ergaz.EtoposGen,Ergaz.EhmgenDt,Ergaz.Egenos,Ergaz.Etaft,Ergaz.Eafm,Ypo.Ypar,Ypo.YkadEfor,Company.CkadEfor,Company.CergOrg,Company.CikaCode,Company.CikaPass From (((ErgRest Inner Join Ergaz On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) Inner Join Company On ErgRest.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode) Inner Join Orario On Ergaz.Eorario=Orario.Ocode Where ErgRest.Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And ErgRest.Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		If Rslt.RecordCount > 0 Then
			' Only with a row found does navigation start. Without one, the error message is shown
			' and Activated closes the form.
			SendData()
		Else
			ErrMess(99, "", "", 0)
		End If
	End Sub
	
	Private Sub InterPractice2_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		' Layout is skipped while the form is minimized.
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		' Both browsers fill the same area above the buttons, one stacked on the other, and
		' FixOrder decides which is visible.
		WebBr0.Top = 0
		WebBr0.Left = 0
		WebBr0.Width = Me.ClientRectangle.Width
		' Browser height is the client height less the button height and 40 twips. For example,
		' with a client 600 px high, a button 25 px high and 15 twips per pixel: 9000 - 375 - 40 =
		' 8585 twips, about 572 px.
		WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        WebBr1.Top = 0
        WebBr1.Left = 0
        WebBr1.Width = Me.ClientRectangle.Width
        WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

		' The three buttons share one row, with their tops 20 twips above the point one button
		' height from the bottom.
		PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
		PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
		NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
	End Sub
	
	''' <summary>
	''' Second fill phase, started by DocumentComplete after the main fill. It fills the dependent
	''' selection lists and runs its work once per start.
	''' </summary>
	Private Sub Tmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tmr.Tick
        ' Any error jumps to L0, which resumes at the next statement. A missing page element or an
        ' odd value therefore skips only that one step.
        On Error GoTo L0
        ' The timer is disabled first, so the phase does not repeat every interval while it runs
        ' or afterwards.
        Tmr.Enabled = False
        Dim Doc As MSHTML.HTMLDocument = WebBr(0).Document
        ' The list becomes "True" when the second character of field 45 is the digit 1, and
        ' "False" otherwise.
        Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TopothetisiOaedList").item(0).value = IIf(Val(Mid$(Rslt.Fields(45).Value, 2, 1)) = 1, "True", "False")

        ' A nonblank field 27 is written into the hidden parameter as its value plus 132. For
        ' example, 5 becomes 137. The value 999 is written as 328 instead.
        If Trim(Rslt.Fields(27).Value) <> "" Then
            If Val(Rslt.Fields(27).Value) <> 999 Then
                Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$NationalitiesSelection$ParameterHidden").item(0).value = Val(Rslt.Fields(27).Value) + 132
            Else
                Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$NationalitiesSelection$ParameterHidden").item(0).value = 328
            End If
            ' Delay is called before the list's onmouseover handler is invoked, after the hidden
            ' value has been set. DoEvents then lets the page process the result.
            Delay(3)
            Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$NationalitiesSelection$ParameterList").item(0).onmouseover()
            Application.DoEvents()
        End If
        ' Same scheme as field 27, applied to field 69 and the educational institute list: value
        ' plus 132, with 999 written as 328.
        If Trim(Rslt.Fields(69).Value) <> "" Then
            If Val(Rslt.Fields(69).Value) <> 999 Then
                Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EducationalInstituteNationalitySelection$ParameterHidden").item(0).value = Val(Rslt.Fields(69).Value) + 132
            Else
                Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EducationalInstituteNationalitySelection$ParameterHidden").item(0).value = 328
            End If
            Delay(3)
            Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EducationalInstituteNationalitySelection$ParameterList").item(0).onmouseover()
            Application.DoEvents()
        End If
        ' The first character of field 2 holds a code as a character whose code point minus 1
        ' gives the choice, and 0 means nothing to set. For example, a character with code 4 gives
        ' 3, which selects index 9.
        If Asc(Mid$(Rslt.Fields(2).Value, 1, 1)) - 1 <> 0 Then
            Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).focus()
            Delay(3)
            ' Maps codes 1 to 12 to list positions. Codes outside that range leave the selection
            ' unchanged, and onchange still runs after it.
            Select Case Asc(Mid$(Rslt.Fields(2).Value, 1, 1)) - 1
                Case 1 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).selectedindex = 2
                Case 2 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).selectedindex = 6
                Case 3 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).selectedindex = 9
                Case 4 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).selectedindex = 11
                Case 5 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).selectedindex = 12
                Case 6 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).selectedindex = 3
                Case 7 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).selectedindex = 7
                Case 8 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).selectedindex = 8
                Case 9 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).selectedindex = 10
                Case 10 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).selectedindex = 1
                Case 11 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).selectedindex = 4
                Case 12 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).selectedindex = 5
            End Select
            ' The list's onchange handler is invoked after its index is set, so the page can react
            ' to the selection.
            Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).onchange()
            Application.DoEvents()
        End If
        ' The third character of field 2 uses the same code-point-minus-one scheme for the
        ' residence permit list, with codes 1 to 18.
        If Asc(Mid$(Rslt.Fields(2).Value, 3, 1)) - 1 <> 0 Then
            Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).focus()
            Delay(3)
            ' The positions here follow the order of the list on the page, not the order of the
            ' codes. For example, code 3 selects index 2 and code 5 selects index 1.
            Select Case Asc(Mid$(Rslt.Fields(2).Value, 3, 1)) - 1
                Case 1 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 15
                Case 2 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 18
                Case 3 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 2
                Case 4 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 19
                Case 5 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 1
                Case 6 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 3
                Case 7 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 9
                Case 8 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 10
                Case 9 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 14
                Case 10 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 4
                Case 11 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 5
                Case 12 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 6
                Case 13 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 7
                Case 14 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 8
                Case 15 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 11
                Case 16 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 12
                Case 17 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 16
                Case 18 : Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).selectedindex = 17
            End Select
            Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResidencePermitSelection$ParameterList").item(0).onchange()
            Application.DoEvents()
        End If
        ' Here the seventh character of field 2 is read as a plain digit and used directly as the
        ' list index. The digit 0 leaves the list alone.
        If Val(Mid$(Rslt.Fields(2).Value, 7, 1)) <> 0 Then
            Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$InsuranceAgencySelection$ParameterList").item(0).selectedindex = Val(Mid$(Rslt.Fields(2).Value, 7, 1))
            Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$InsuranceAgencySelection$ParameterList").item(0).onchange()
            Application.DoEvents()
        End If
        ' Characters 8 and 9 of field 2 form a two-digit number. The value 1 selects index 1, 18
        ' selects index 2, and any other nonzero value selects index 3; for example "05" selects
        ' 3.
        If Val(Mid$(Rslt.Fields(2).Value, 8, 2)) <> 0 Then
            Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EducationLevelList").item(0).focus()
            Delay(2)
            Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EducationLevelList").item(0).selectedindex = IIf(Val(Mid$(Rslt.Fields(2).Value, 8, 2)) = 1, 1, IIf(Val(Mid$(Rslt.Fields(2).Value, 8, 2)) = 18, 2, 3))

            Application.DoEvents()
        End If
        ' When the field at Count - 33 is not blank, it is typed into the check box and the check
        ' button beside it is clicked.
        If Trim(Rslt.Fields(Rslt.Fields.Count - 33).Value) <> "" Then
            Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$CheckAfmProswpoyEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 33).Value)
            Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$CheckAfmProswpoyEdit").item(0).focus()
            Dim Xo = Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$CheckAfmProswpoyButton").item(0)
            Xo.click()
            Application.DoEvents()
        End If
        ' The handler is turned off before the normal exit, so L0 is reached only through an
        ' error.
        On Error GoTo 0
        Exit Sub
L0:
        Resume Next
	End Sub

    ''' <summary>
    ''' Starts the whole sequence: from here on, each completed page drives the next step in
    ''' DocumentComplete.
    ''' </summary>
    Private Sub SendData()
        On Error GoTo L0
        ' Opens the site's home page. The session address that follows the login is read later
        ' from LocationURL.
        WebBr(0).Navigate("https://eservices.yeka.gr")
        ' Silent suppresses the browser's own dialog boxes during the automated steps.
        WebBr(0).Silent = True
        ' The normal path jumps past the error handler. An error in Navigate shows its description
        ' and closes the form.
        GoTo L1
L0:
        MsgBox((Err().Description), MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
L1:
        On Error GoTo 0
    End Sub

    Private Sub FixOrder()
        ' Any Zord value other than 0 or 1 changes nothing.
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
        ' uRL names the document that just completed, which can be a frame or pop-up. LocationURL
        ' is the address of the main browser. The stage tests below use LocationURL, and only the
        ' final login check uses CurrURL.
        Dim CurrURL As String = DirectCast(eventArgs.uRL, Object).ToString()
        Dim KtlCntHrs As Byte
        Dim ApodTot As Single
        Dim ApodFin As Integer
        Dim KnkTmp As String
        Dim DayNo As Byte
        ' Errors resume at the next statement, so a field the page lacks skips only that
        ' assignment and the rest of the fill goes on.
        On Error GoTo L0
        ' Completion of the printable PDF page must not rerun any stage.
        If InStr(1, CurrURL, "PractikhPrintPDF") Then Exit Sub
        ' Stage one is the login page that carries the return parameter. The 29-character prefix
        ' is followed by the session segment.
        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            ' Once YekaCod is 1, later completions of this page do nothing, so the login is
            ' submitted once.
            If YekaCod = 1 Then Exit Sub
            YekaCod = YekaCod + 1
            ' The 24 characters start at position 30, just after the fixed 29-character prefix,
            ' and form the session part of the address.
            UniqeCon = Mid$(WebBr(0).LocationURL, 30, 24)
            Dim doc As MSHTML.HTMLDocument = WebBr(0).Document
            ' The user name comes from the second-to-last column and the password from the last
            ' column of the query, CikaCode and CikaPass.
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 2).Value)
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 1).Value)
            Dim x As MSHTML.HTMLInputElement
            ' When the second character of the field at Count - 50 is the digit 1, the
            ' UsePararthmaBox check box is clicked before logging in.
            If Val(Mid$(Rslt.Fields(Rslt.Fields.Count - 50).Value, 2, 1)) = 1 Then
                Dim Box = doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                Box.click()
            End If
            ' Clicking the login button submits the page. The next completion should be the
            ' default page.
            x = doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            x.click()
        End If
        ' Stage two is the default page reached after login. YekaCod guards it so that it
        ' navigates only once.
        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx" Then
            If YekaCod = 2 Then Exit Sub
            YekaCod = YekaCod + 1
            ' Builds the form page address from the stored session segment, so the form opens in
            ' the logged-in session.
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Praktikh/Praktikh.aspx")
        End If
        ' Stage three is the form page. FrstTm counts its completions and limits the work to
        ' values below 3.
        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 25) = "))/Praktikh/Praktikh.aspx" And FrstTm < 3 Then
            ' On the first two completions, SKYpobolesList is set to 57 and the PararthmaListEdit
            ' from the field at Count - 6. On the second completion only, AfmErgazom also gets the
            ' first 9 characters of the field at Count - 7.
            If FrstTm <= 1 Then
                Dim doc As MSHTML.HTMLDocument = WebBr(0).Document
                doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$SKYpobolesList").item(0).value = 57
                doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$PararthmaSelection$PararthmaListEdit").item(0).value = Val(Trim$(Rslt.Fields(Rslt.Fields.Count - 6).Value))

                If FrstTm = 1 Then
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$AfmErgazom").item(0).value = Trim$(Strings.Left(Rslt.Fields(Rslt.Fields.Count - 7).Value, 9))
                End If
                ' After the increment the method exits and waits for the next completion before
                ' going on.
                FrstTm = FrstTm + 1
                Exit Sub
            Else
                ' The main fill. Each value is followed by focus and DoEvents, so page scripts
                ' bound to the fields can run before the next value.
                If FrstTm = 2 Then

                    Dim doc As MSHTML.HTMLDocument = WebBr(0).Document
                    ' Focus is moved through three lists in turn before any value is typed.
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TaytotitaSelection$ParameterList").item(0).focus()
                    Application.DoEvents()
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$InsuranceAgencySelection$ParameterList").item(0).focus()
                    Application.DoEvents()
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EducationLevelList").item(0).focus()
                    Application.DoEvents()
                    ' Fields 56 and 57 hold DDMMYYYY text, which is split into DD/MM/YYYY. For
                    ' example, "12345678" becomes "12/34/5678". These boxes may be overwritten
                    ' further down.
                    If Rslt.Fields(56).Value <> "" Then
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiOrismenouApoEdit").item(0).value = Mid$(Rslt.Fields(56).Value, 1, 2) & "/" & Mid$(Rslt.Fields(56).Value, 3, 2) & "/" & Mid$(Rslt.Fields(56).Value, 5, 4)
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiOrismenouApoEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    If Rslt.Fields(57).Value <> "" Then
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiOrismenouEwsEdit").item(0).value = Mid$(Rslt.Fields(57).Value, 1, 2) & "/" & Mid$(Rslt.Fields(57).Value, 3, 2) & "/" & Mid$(Rslt.Fields(57).Value, 5, 4)
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiOrismenouEwsEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    ' The organisation box gets the field at Count - 3, trimmed.
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$OrganizationMerEdit").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 3).Value)
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$OrganizationMerEdit").item(0).focus()
                    Application.DoEvents()
                    ' The field at Count - 4 holds up to three 12-character code slots, starting
                    ' at positions 1, 13 and 25. From each nonblank slot, characters 1-2 and 4-5
                    ' of that slot are joined; a slot starting "12.34" gives "1234".
                    If Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 12)) <> "" Then
                        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$KOD1Selection$KodikosEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 2) & Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 4, 2)
                        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$KOD1Selection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    If Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 13, 12)) <> "" Then
                        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$KOD2Selection$KodikosEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 13, 2) & Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 16, 2)
                        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$KOD2Selection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    If Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 25, 12)) <> "" Then
                        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$KOD3Selection$KodikosEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 25, 2) & Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 28, 2)
                        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$KOD3Selection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    ' StakodIdMpa takes the field at Count - 5 in the same two-plus-two form. When
                    ' that field is blank, it falls back to the first code slot of the field at
                    ' Count - 4.
                    If Trim$(Rslt.Fields(Rslt.Fields.Count - 5).Value) <> "" Then
                        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$StakodIdMpaSelection$KodikosEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 5).Value, 1, 2) & Mid$(Rslt.Fields(Rslt.Fields.Count - 5).Value, 4, 2)
                        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    ElseIf Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 12)) <> "" Then
                        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$StakodIdMpaSelection$KodikosEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 2) & Mid$(Rslt.Fields(Rslt.Fields.Count - 4).Value, 4, 2)
                        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    ' This surname box is filled through FindWebFld, which is given the browser,
                    ' the recordset, the field name and 17, instead of by direct assignment.
                    FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EponimoBox", 17)
                    ' The first name, father's name, mother's name and birthplace are read from
                    ' the fields at Count - 16, - 14, - 12 and - 11, each trimmed.
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$OnomaBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 16).Value)
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$OnomaBox").item(0).focus()
                    Application.DoEvents()
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$OnomaPateraBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 14).Value)
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$OnomaPateraBox").item(0).focus()
                    Application.DoEvents()
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$OnomaMiterasBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 12).Value)
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$OnomaMiterasBox").item(0).focus()
                    Application.DoEvents()
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$BirthCityBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 11).Value)
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$BirthCityBox").item(0).focus()
                    Application.DoEvents()
                    If Trim$(Rslt.Fields(Rslt.Fields.Count - 10).Value) <> "" Then
                        ' Birth date is DDMMYYYY text, split into DD/MM/YYYY like the other date
                        ' boxes.
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_DateBirthEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 10).Value, 1, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 10).Value, 3, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 10).Value, 5, 4)
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_DateBirthEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    ' A value of 0 in the field at Count - 9 selects "Male"; any other value
                    ' selects "Female".
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$SexList").item(0).value = IIf(Rslt.Fields(Rslt.Fields.Count - 9).Value = 0, "Male", "Female")

                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$SexList").item(0).focus()
                    Application.DoEvents()
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ArTaytotitasBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 8).Value)
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ArTaytotitasBox").item(0).focus()
                    Application.DoEvents()
                    ' Fields 3, 4 and 5 give the identity card's issuing office, issue date and
                    ' expiry date; the two dates are split from DDMMYYYY.
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EkdousaBox").item(0).value = Trim$(Rslt.Fields(3).Value)
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EkdousaBox").item(0).focus()
                    Application.DoEvents()
                    If Trim$(Rslt.Fields(4).Value) <> "" Then
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_DateEkdosisEdit").item(0).value = Mid$(Rslt.Fields(4).Value, 1, 2) & "/" & Mid$(Rslt.Fields(4).Value, 3, 2) & "/" & Mid$(Rslt.Fields(4).Value, 5, 4)
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_DateEkdosisEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    If Trim$(Rslt.Fields(5).Value) <> "" Then
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_DateEkdosisLixiEdit").item(0).value = Mid$(Rslt.Fields(5).Value, 1, 2) & "/" & Mid$(Rslt.Fields(5).Value, 3, 2) & "/" & Mid$(Rslt.Fields(5).Value, 5, 4)
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_DateEkdosisLixiEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    ' The list becomes "True" when the second character of field 2 is the digit 1.
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResPermitList").item(0).value = IIf(Val(Mid$(Rslt.Fields(2).Value, 2, 1)) = 1, "True", "False")

                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResPermitList").item(0).focus()
                    Application.DoEvents()

                    ' The residence permit number comes from the field at Count - 38 and its
                    ' expiry date from Count - 37, in DDMMYYYY form.
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResPermitArBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 38).Value)
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ResPermitArBox").item(0).focus()
                    Application.DoEvents()
                    If Trim$(Rslt.Fields(Rslt.Fields.Count - 37).Value) <> "" Then
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ResPermitLixiEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 37).Value, 1, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 37).Value, 3, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 37).Value, 5, 4)
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ResPermitLixiEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    ' Values 0 to 3 in the field at Count - 18 choose the marital status text. Any
                    ' other value leaves the list as it is, and it is still focused.
                    Select Case Rslt.Fields(Rslt.Fields.Count - 18).Value
                        Case 0
                            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$MaritalStatusList").item(0).value = "Married"
                        Case 1
                            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$MaritalStatusList").item(0).value = "NotMarried"
                        Case 2
                            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$MaritalStatusList").item(0).value = "Divorced"
                        Case 3
                            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$MaritalStatusList").item(0).value = "Widower"
                    End Select
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$MaritalStatusList").item(0).focus()
                    Application.DoEvents()
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ArTeknonEdit1").item(0).value = Rslt.Fields(Rslt.Fields.Count - 19).Value
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ArTeknonEdit1").item(0).focus()
                    Application.DoEvents()
                    ' Only the first 10 characters of the field at Count - 20 are entered,
                    ' trimmed.
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$AmIkaEdit").item(0).value = Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 20).Value, 1, 10))
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$AmIkaEdit").item(0).focus()
                    Application.DoEvents()
                    ' The AMKA box is filled through FindWebFld with 21, in the same way as the
                    ' surname box.
                    FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$AmkaEdit", 21)
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TilBox").item(0).value = Trim$(Rslt.Fields(Rslt.Fields.Count - 26).Value)
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$TilBox").item(0).focus()
                    Application.DoEvents()
                    ' Field 13 fills the email box, trimmed.
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EmailBox").item(0).value = Trim$(Rslt.Fields(13).Value)
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EmailBox").item(0).focus()
                    Application.DoEvents()

                    If Trim$(Rslt.Fields(Rslt.Fields.Count - 32).Value) <> "" Then
                        ' The hire date at Count - 32 is YYYYMMDD text. Characters 7-8, 5-6 and
                        ' 1-4 are rearranged, so "ABCDEFGH" becomes "GH/EF/ABCD".
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_DateProslipsisEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_DateProslipsisEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    ' Takes the weekday of the hire date, with Monday as 1, to pick a 10-character
                    ' slot of the schedule at Count - 30. The first 5 characters of that slot are
                    ' the start time. For a Wednesday, (3 - 1) * 10 + 1 = 21.
                    KnkTmp = Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, (Weekday(CDate(Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)), FirstDayOfWeek.Monday) - 1) * 10 + 1, 5))
                    ' When the first-shift slot is blank, the same day's slot in the second
                    ' 70-character block, from position 71, is used instead.
                    If KnkTmp = "" Then KnkTmp = Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, (Weekday(CDate(Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)), FirstDayOfWeek.Monday) - 1) * 10 + 71, 5))
                    If KnkTmp <> "" Then
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiDateTimeProslipsisEdit").item(0).focus()
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiDateTimeProslipsisEdit").item(0).value = KnkTmp
                        Application.DoEvents()
                    End If

                    ' KtlCntHrs and ApodTot are passed to CntDH with the fields at Count - 52 and
                    ' Count - 49. Both are read later in this method and are not set anywhere else
                    ' in it.
                    CntDH(Rslt.Fields(Rslt.Fields.Count - 52).Value, KtlCntHrs, ApodTot, Rslt.Fields(Rslt.Fields.Count - 49).Value)
                    ' Erslt opens the employee's Ergaz row with the same key as the main query.
                    ' GetApodoxes is called with Sdate's year and month and column 58, and ApodFin
                    ' is read afterwards.
                    Erslt.Open("Select * From Ergaz Where Ccode='" & Replace(Trim$(Mid$(Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim$(Mid$(Gcode(11), 11, 10)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                    If Erslt.RecordCount > 0 Then
                        GetApodoxes(Erslt, Year(Sdate), 0, Month(Sdate), 0, Erslt.Fields(58).Value, "", "", 0, 0, 0, "", "", ApodFin)
                        ' ApodFin is shown divided by 100 with two decimals in the current
                        ' culture's separators. For example, 123456 gives 1,234.56.
                        KnkTmp = Format(ApodFin / 100, "#,##0.00")
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiApodoxesEdit").item(0).focus()
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiApodoxesEdit").item(0).value = KnkTmp
                        Application.DoEvents()
                    End If
                    Erslt.Close()
                    ' Reads ErgIst rows up to Sdate's year, ordered by year and month. The keyset
                    ' cursor allows the backward walk with MovePrevious.
                    Erslt.Open("Select * From ErgIst Where Ccode='" & Replace(Rslt.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(Rslt.Fields(1).Value & "", "'", "''") & "' And Ietos<=" & Year(Sdate) & " Order By Ccode,Ecode,Ietos,Imon", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Erslt.RecordCount > 0 Then
                        ' Walks backward from the last row to the latest one whose columns 2 and
                        ' 3, year and month, are not after Sdate. For example, with Sdate in March
                        ' and rows for January and May of that year, May is skipped and January is
                        ' used.
                        Erslt.MoveLast()
                        Do
                            If (Year(Sdate) = Erslt.Fields(2).Value And Month(Sdate) >= Erslt.Fields(3).Value) Or Year(Sdate) > Erslt.Fields(2).Value Then
                                ' The field at Count - 39 chooses how the hourly amount is
                                ' derived. Values other than 0, 1 and 2 write nothing, but the box
                                ' is still focused.
                                Select Case Rslt.Fields(Rslt.Fields.Count - 39).Value
                                    Case 0
                                        ' Under this combined condition, ApodFin is first divided
                                        ' by 120, rounded to 2 decimals and multiplied by 100.
                                        ' Both branches then divide by column 5 / 1000 and by 100.
                                        ' For example, 120000 becomes 100000, and with column 5 at
                                        ' 25000 the result is "40.00".
                                        If Rslt.Fields(Rslt.Fields.Count - 47).Value = 0 And Rslt.Fields(Rslt.Fields.Count - 44).Value = 0 And KtlCntHrs <> 6 And (Rslt.Fields(Rslt.Fields.Count - 42).Value = 0 Or (Rslt.Fields(Rslt.Fields.Count - 42).Value = 1 And Rslt.Fields(Rslt.Fields.Count - 43).Value = 0 And Rslt.Fields(Rslt.Fields.Count - 40).Value <= 2)) Then
                                            ApodFin = Math.Round(ApodFin / 120, 2) * 100
                                            doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiHourApodoxesEdit").item(0).value = Format((ApodFin / (Erslt.Fields(5).Value / 1000)) / 100, "###0.00")
                                        Else
                                            doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiHourApodoxesEdit").item(0).value = Format((ApodFin / (Erslt.Fields(5).Value / 1000)) / 100, "###0.00")
                                        End If
                                    Case 1
                                        ' When the field at Count - 40 is nonzero and the field at
                                        ' Count - 41 is under 2500, the amount is scaled by 5
                                        ' divided by Count - 40. With 6, that is ApodFin * 5 / 6,
                                        ' before the usual division by column 5 / 1000 and by 100.
                                        If Rslt.Fields(Rslt.Fields.Count - 40).Value <> 0 And Rslt.Fields(Rslt.Fields.Count - 41).Value < 2500 Then
                                            doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiHourApodoxesEdit").item(0).value = Format((ApodFin * (5 / Rslt.Fields(Rslt.Fields.Count - 40).Value) / (Erslt.Fields(5).Value / 1000)) / 100, "###0.00")
                                        ElseIf Rslt.Fields(Rslt.Fields.Count - 43).Value = 1 And Rslt.Fields(Rslt.Fields.Count - 42).Value = 1 Then
                                            ' When Count - 43 and Count - 42 are both 1, the
                                            ' divisor is the weekly hours from CntDH, scaled by
                                            ' 10, passed through RoundNum, divided by 10 and
                                            ' multiplied by 416.6.
                                            doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiHourApodoxesEdit").item(0).value = Format(ApodFin / (RoundNum(ApodTot * 10, 0) / 10 * 416.6), "###0.00")
                                        Else
                                            doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiHourApodoxesEdit").item(0).value = Format((ApodFin / (Erslt.Fields(5).Value / 1000)) / 100, "###0.00")
                                        End If
                                    Case 2
                                        ' With Count - 39 equal to 2, ApodFin is shown divided by
                                        ' 100, with no per-hour division.
                                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiHourApodoxesEdit").item(0).value = Format(ApodFin / 100, "###0.00")
                                End Select
                                doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiHourApodoxesEdit").item(0).focus()
                                Application.DoEvents()
                                ' Only the first matching row is used. When no row matches, the
                                ' walk reaches BOF and the hourly box stays unset.
                                Exit Do
                            End If
                            Erslt.MovePrevious()
                        Loop Until Erslt.BOF
                    End If
                    Erslt.Close()
                    KnkTmp = ""
                    ' DayNo 0 to 6 fill the page's day fields 1 to 7, with Monday first as in the
                    ' weekday lookup above. First shifts sit in the 10-character slots of
                    ' positions 1 to 70 and second shifts from position 71. In each slot,
                    ' characters 1-2 and 4-5 give the start and 6-7 and 9-10 the end; "08:0016:00"
                    ' gives 0800 and 1600.
                    For DayNo = 0 To 6
                        'Εργάσιμες ημέρες
                        If Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, DayNo * 10 + 1, 10) & Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, DayNo * 10 + 71, 10)) <> "" Then
                            'From
                            If Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, DayNo * 10 + 1, 10)) <> "" Then
                                ' Trimming each two-character part removes padding, so a blank
                                ' part adds nothing to the joined time.
                                doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_TimeFrom" & DayNo + 1).item(0).value = Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, DayNo * 10 + 1, 2)) & Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, DayNo * 10 + 4, 2))
                                doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_TimeFrom" & DayNo + 1).item(0).focus()
                                'To
                                doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_TimeTo" & DayNo + 1).item(0).value = Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, DayNo * 10 + 6, 2)) & Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, DayNo * 10 + 9, 2))
                                doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_TimeTo" & DayNo + 1).item(0).focus()
                            End If
                            If Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, DayNo * 10 + 71, 10)) <> "" Then
                                'From
                                doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_SecondTimeFrom" & DayNo + 1).item(0).value = Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, DayNo * 10 + 71, 2)) & Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, DayNo * 10 + 74, 2))
                                doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_SecondTimeFrom" & DayNo + 1).item(0).focus()
                                'To
                                doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_SecondTimeTo" & DayNo + 1).item(0).value = Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, DayNo * 10 + 76, 2)) & Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, DayNo * 10 + 79, 2))
                                doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_SecondTimeTo" & DayNo + 1).item(0).focus()
                            End If
                            ' Break times are written only for days whose first-shift slot is not
                            ' the text ΡΕΠΟ or ΑΡΓΙΑ.
                            If Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, DayNo * 10 + 1, 10)) <> "ΡΕΠΟ" And Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 30).Value, DayNo * 10 + 1, 10)) <> "ΑΡΓΙΑ" Then
                                ' When the field at Count - 31 is not blank, it holds a single
                                ' break as positions 1-2 and 4-5 for the start and 7-8 and 10-11
                                ' for the end, applied to every working day. Otherwise each day's
                                ' break comes from its own slot of the field at Count - 51, in the
                                ' schedule layout.
                                If Trim$(Rslt.Fields(Rslt.Fields.Count - 31).Value) <> "" Then
                                    'From
                                    doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_BreakTimeFrom" & DayNo + 1).item(0).value = Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 31).Value, 1, 2)) & Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 31).Value, 4, 2))
                                    doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_BreakTimeFrom" & DayNo + 1).item(0).focus()
                                    'To
                                    doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_BreakTimeTo" & DayNo + 1).item(0).value = Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 31).Value, 7, 2)) & Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 31).Value, 10, 2))
                                    doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_BreakTimeTo" & DayNo + 1).item(0).focus()
                                Else
                                    'From
                                    doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_BreakTimeFrom" & DayNo + 1).item(0).value = Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 51).Value, DayNo * 10 + 1, 2)) & Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 51).Value, DayNo * 10 + 4, 2))
                                    doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_BreakTimeFrom" & DayNo + 1).item(0).focus()
                                    'To
                                    doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_BreakTimeTo" & DayNo + 1).item(0).value = Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 51).Value, DayNo * 10 + 6, 2)) & Trim$(Mid$(Rslt.Fields(Rslt.Fields.Count - 51).Value, DayNo * 10 + 9, 2))
                                    doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_BreakTimeTo" & DayNo + 1).item(0).focus()
                                End If
                            End If
                        End If
                    Next
                    ' Field 61 fills the total hours box as text. The weekly hours box gets
                    ' ApodTot scaled by 10, passed to RoundNum with 0 and divided by 10, shown
                    ' with one decimal.
                    doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_TotalHoursEdit").item(0).value = CStr(Rslt.Fields(61).Value)
                    doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_TotalHoursEdit").item(0).focus()
                    Application.DoEvents()
                    doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_WeekHoursEdit").item(0).value = Format(RoundNum(ApodTot * 10, 0) / 10, "#0.0")
                    doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_WeekHoursEdit").item(0).focus()
                    Application.DoEvents()
                    ' The Step92 code box gets field 41 unchanged, only when that field is not
                    ' blank.
                    If Trim$(Rslt.Fields(41).Value) <> "" Then
                        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ProslipsiStep92Selection$KodikosEdit").item(0).value = Rslt.Fields(41).Value
                        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ProslipsiStep92Selection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    ' When the field at Count - 46 is 1 and both the end date at Count - 45 and
                    ' the hire date are filled, the fixed-term from and to boxes are overwritten
                    ' from these YYYYMMDD columns. They replace any values taken earlier from
                    ' fields 56 and 57.
                    If Rslt.Fields(Rslt.Fields.Count - 46).Value = 1 And Trim$(Rslt.Fields(Rslt.Fields.Count - 45).Value) <> "" And Trim$(Rslt.Fields(Rslt.Fields.Count - 32).Value) <> "" Then
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiOrismenouApoEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiOrismenouApoEdit").item(0).focus()
                        Application.DoEvents()

                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiOrismenouEwsEdit").item(0).value = Mid$(Rslt.Fields(Rslt.Fields.Count - 45).Value, 7, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 45).Value, 5, 2) & "/" & Mid$(Rslt.Fields(Rslt.Fields.Count - 45).Value, 1, 4)
                        doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_PraktikhControl_PraktikhView_ProslipsiOrismenouEwsEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                    ' The name at Count - 55 is split at its first space: the text before it goes
                    ' to the surname box and everything after it to the name box. "AAA BBB CCC"
                    ' gives "AAA" and "BBB CCC". Without a space, the Left call raises an error
                    ' and that assignment is skipped.
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EponymoIdiotitasBox").item(0).value = Strings.Left(Rslt.Fields(Rslt.Fields.Count - 55).Value, InStr(Rslt.Fields(Rslt.Fields.Count - 55).Value, " ") - 1)
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EponymoIdiotitasBox").item(0).focus()
                    Application.DoEvents()

                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$OnomaIdiotitasBox").item(0).value = Strings.Right(Rslt.Fields(Rslt.Fields.Count - 55).Value, Len(Rslt.Fields(Rslt.Fields.Count - 55).Value) - InStr(Rslt.Fields(Rslt.Fields.Count - 55).Value, " "))
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$OnomaIdiotitasBox").item(0).focus()
                    Application.DoEvents()

                    ' The capacity box is always set to the fixed text ΛΟΓΙΣΤΗΣ.
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$IdiotitaBox").item(0).value = "ΛΟΓΙΣΤΗΣ"
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$IdiotitaBox").item(0).focus()
                    Application.DoEvents()

                    ' The address and tax number boxes get the fields at Count - 54 and Count - 53
                    ' without trimming.
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$DieythinsiIdiotitasBox").item(0).value = Rslt.Fields(Rslt.Fields.Count - 54).Value
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$DieythinsiIdiotitasBox").item(0).focus()
                    Application.DoEvents()
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$AfmIdiotitasEdit").item(0).value = Rslt.Fields(Rslt.Fields.Count - 53).Value
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$AfmIdiotitasEdit").item(0).focus()
                    Application.DoEvents()

                    ' Fields 70 to 73 fill the institute, school, department and approval number
                    ' boxes without trimming.
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EducationalInstituteNameBox").item(0).value = Rslt.Fields(70).Value
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$EducationalInstituteNameBox").item(0).focus()
                    Application.DoEvents()

                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$SxolhBox").item(0).value = Rslt.Fields(71).Value
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$SxolhBox").item(0).focus()
                    Application.DoEvents()
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$DepartmentBox").item(0).value = Rslt.Fields(72).Value
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$DepartmentBox").item(0).focus()
                    Application.DoEvents()
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ApprovalNumberBox").item(0).value = Rslt.Fields(73).Value
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$PraktikhControl$PraktikhView$ApprovalNumberBox").item(0).focus()
                    Application.DoEvents()

                    ' Marks the form page as done, so later completions of it skip stage three,
                    ' and starts the Tick phase five seconds later.
                    FrstTm = 3
                    Tmr.Enabled = True
                    Tmr.Interval = 5000
                End If
                ' This block runs in the same call that has just set FrstTm to 3. When field 23 is
                ' not blank, the timer interval grows from 5000 to 7000 ms.
                If FrstTm = 3 Then
                    Application.DoEvents()
                    If Trim$(Rslt.Fields(23).Value) <> "" Then
                        Tmr.Enabled = True
                        Tmr.Interval = 7000
                    End If
                End If
            End If
        End If
        ' CurrURL matching the plain login page, without the return parameter, means the completed
        ' document is the login page itself.
        If Strings.Left(CurrURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(CurrURL, 13) = "))/login.aspx" Then
            'Εξεθύρεςη γιατί διαφορετικά χάνουμε την σύνδεση
            Me.Close()
        End If
        ' The normal path jumps past the handler, so L0 is reached only through an error.
        GoTo L1
L0:
        Resume Next
L1:
        On Error GoTo 0
	End Sub
	
    ''' <summary>
    ''' Any navigation whose address contains "PDF" or "pdf" brings the second browser to the front.
    ''' InStr here is case-sensitive, so other mixes of case do not match.
    ''' </summary>
    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr0.BeforeNavigate2, WebBr1.BeforeNavigate2
        Dim CurrURL As String = DirectCast(eventArgs.uRL, Object).ToString()
        Dim TagName As String = eventArgs.targetFrameName
        If InStr(1, CurrURL, "PDF") <> 0 Or InStr(1, CurrURL, "pdf") <> 0 Then
            Zord = 1
            FixOrder()
        End If
    End Sub

    ''' <summary>
    ''' Only the main browser's pop-ups are caught. The new window is sent into WebBr(1) by handing
    ''' its Application object back through ppDisp.
    ''' </summary>
    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
        On Error GoTo L0
        ' WebBr(1) is loaded with a blank page first, and Delay is called with 4 before its
        ' Application object is handed over.
        WebBr(1).Navigate("about:blank")
        Delay(4)
        eventArgs.ppDisp = WebBr(1).Application
        On Error GoTo 0
        Exit Sub
' Errors in this handler resume at the next statement, so a failed step does not stop the rest.
L0:
        Resume Next
    End Sub

    Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing
        ' When either browser's window closes, the main page returns to the front, and the second
        ' browser is cleared with a blank page for the next pop-up.
        Zord = 0
        FixOrder()
        WebBr(1).Navigate("about:blank")
    End Sub
End Class
