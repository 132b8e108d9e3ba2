' Fills the forms of an online overtime-declaration service in a hosted web browser, using rows
' read from the database. Load builds a query from the selection form's controls and opens a
' read-only recordset; when rows exist it sends the first browser to the site. From then on, each
' DocumentComplete event moves a small state machine forward. YekaCod tracks the login and landing
' steps, FrstTm tracks the header steps, the timer hand-off and row entry, and Rslt's cursor marks
' the current row. A second browser takes pop-ups and PDF pages, and Zord with FixOrder decides
' which browser is in front. Closing the form logs out of the site first unless a login page is
' showing.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class InterYperor
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Rows to be sent. Its current position is the row being entered, so only MoveNext in the row
	''' loop advances the submission.
	''' </summary>
	Private Rslt As New ADODB.Recordset
	Dim ErgCode As String
	''' <summary>
	''' Filled by CntDH for the current row's schedule code and then compared with 5 to choose the
	''' five- or six-day week value.
	''' </summary>
	Dim Sdays As Byte
	Dim Shours As Single
	Private Kin As Lbprog.Kinrec
	Private UniqeCon As String
	''' <summary>
	''' 0 shows browser 0 with printing enabled; 1 shows browser 1 with printing disabled. FixOrder
	''' applies it.
	''' </summary>
	Private Zord As Byte
	''' <summary>
	''' Step counter on the overtime page: 0 to 2 set the header lists, 3 fills the employer data, 5
	''' starts the timer, and 6 or more enters rows.
	''' </summary>
	Private FrstTm As Byte
	''' <summary>
	''' Counts site steps already done: 1 after the login form is submitted, 2 after the landing
	''' page has been redirected. Each step therefore runs only once, even though its page can
	''' finish loading more than once.
	''' </summary>
	Private YekaCod As Byte
    ''' <summary>
    ''' Set once a logout has been attempted, so the closing that follows skips the logout block.
    ''' </summary>
    Private DispOk As Boolean
    ''' <summary>
    ''' Filled in Load with WebBr0 and WebBr1, so code that indexes it must run after Load.
    ''' </summary>
    Private WebBr() As AxSHDocVw.AxWebBrowser

    Private Sub InterYperor_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim hDoc As MSHTML.HTMLDocument
        Dim oElement1 As MSHTML.HTMLAnchorElement

        If DispOk Then
            Exit Sub
        End If

        ' Logs out only when rows were loaded and the first browser is on neither login URL form.
        ' The plain form's suffix is 13 characters long and the ReturnUrl form's suffix is 27.
        If Rslt.RecordCount <> 0 Then
            If Not (Microsoft.VisualBasic.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") And Not (Microsoft.VisualBasic.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
                DispOk = True
                hDoc = WebBr(0).Document
                If Not hDoc Is Nothing Then oElement1 = hDoc.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If Not oElement1 Is Nothing Then oElement1.click()
                ' Gives the logout click time to reach the site before the form is disposed.
                Delay(3)
            End If
        End If
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing
        Me.Dispose()
    End Sub
    Private Sub InterYperor_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Runs when the form is activated; with an empty recordset the form closes at once.
        If Rslt.RecordCount > 0 Then
        Else
            Exodos()
        End If
    End Sub
    Private Sub Exodos()
        ' Close is queued with BeginInvoke, so it runs after the current event handler returns,
        ' not from inside it.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
    End Sub


    ''' <summary>
    ''' Only Escape is marked as handled. Every other key returns False, the function's default
    ''' value, so normal key handling goes on.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            ProcessCmdKey = True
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
	
    ''' <summary>
    ''' Prints only while browser 0 is in front; the button is also disabled otherwise.
    ''' </summary>
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        If Zord = 0 Then
            WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End If

    End Sub
    Private Sub InterYperor_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.Escape Then eventArgs.Handled = True : Me.Close()

    End Sub
    Private Sub InterYperor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim skin1 As String
        Dim skin2 As String
        Dim skin3 As String

        Kin.Initialize()
        WebBr = {WebBr0, WebBr1}
        ' Sizes the form to four fifths of Main. For example, a Main window 1000 pixels wide gives
        ' 800. The height gains the button's height plus 40 twips for the button strip.
        Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
        Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)

        ' 150 and 350 twips come to 10 and about 23 pixels at the usual 15 twips per pixel.
        Top = VB6.TwipsToPixelsY(150)
        Left = VB6.TwipsToPixelsX(350)
        UniqeCon = ""
        ErgCode = ""
        Sdays = 0
        Shours = 0
        YekaCod = 0
        DispOk = False
        FrstTm = 0
        Zord = 0
        ' Starts with the site browser in front and printing enabled.
        FixOrder()
        skin1 = PrtYperor.Ecode(0).Text
        skin2 = PrtYperor.Ecode(1).Text
        skin3 = PrtYperor.Ecode(2).Text
        FixOria(skin1, skin2, skin3, 10)

        Dim sql As String = "Select KinsYper.*,Company.Lmemo,(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik,Orario.Ocode,Ergaz.Eamk,Ergaz.EariMhtr,Ergaz.Eepon,Ergaz.Eonoma+Ergaz.Eonoma1,Ergaz.Egenos,Ergaz.Eafm,Ypo.Ypar,Ypo.YkadEfor,Company.Yafm,Company.CkadEfor,Company.CergOrg,Company.CikaCode,Company.CikaPass "
        sql &= "From ((((KinsYper Inner Join Ergaz On KinsYper.Ccode=Ergaz.Ccode And KinsYper.Ecode=Ergaz.Ecode) Inner Join Company On KinsYper.Ccode=Company.Ccode) Inner Join Orario On Ergaz.Eorario=Orario.Ocode) Inner Join Kins On KinsYper.Ccode=Kins.Ccode And KinsYper.Ecode=Kins.Ecode And KinsYper.Yetos=Kins.Ketos And KinsYper.Ymonth=Kins.Kmonth) Inner Join Ypo On Kins.Ccode=Ypo.Ccode And Kins.Kypo=Ypo.Ycode "
        ' Text values are trimmed and their single quotes doubled, so O'Neil becomes O''Neil.
        ' Numeric boxes go through Val, so an empty or non-numeric box becomes 0.
        sql &= "Where Ltrim(Yapo)+Ltrim(Yeos)<>'' And Kins.Kapod=0 And Kins.Kypo='" & Replace(Trim(PrtYperor.Ycode.Text), "'", "''") & "' And KinsYper.Ccode='" & Replace(Trim(PrtYperor.Ccode.Text), "'", "''") & "' And KinsYper.Yetos=" & Val(PrtYperor.Etos.Text) & " And Ymonth=" & Val(PrtYperor.Mon.Text) & " And Yday>=" & Val(PrtYperor.ApoDay.Text) & " And Yday<=" & Val(PrtYperor.EosDay.Text)

        ' EntRst is appended verbatim after In, so it has to be a complete parenthesised SQL list
        ' already.
        If EntRst <> "" Then
            sql &= " And KinsYper.Ecode In " & EntRst
        Else

            ' And binds tighter than Or here, so the test reads skin1<>"" Or skin2<>"" Or
            ' (skin3<>"" And skin3 not ten asterisks). Empty first two boxes with ten asterisks in
            ' the third add no employee filter.
            If skin1 <> "" Or skin2 <> "" Or skin3 <> "" And skin3 <> New String("*", 10) Then
                sql &= " And KinsYper.Ecode>='" & Replace(Trim(skin1), "'", "''") & "' And KinsYper.Ecode<='" & Replace(Trim(skin2), "'", "''") & "'"
                If skin3 <> "" And skin3 <> New String("*", 10) Then
                    sql &= " And KinsYper.Ecode Like '" & Replace(Trim(skin3), "'", "''") & "'"
                End If
            End If
        End If

        ' The sort groups rows by company and employee and then by date, which is the order the
        ' row loop sends them in.
        sql &= " Order By KinsYper.Ccode,KinsYper.Ecode,KinsYper.Yetos,KinsYper.Ymonth,KinsYper.Yday"

        ' A static cursor gives a real RecordCount, not -1, and the Activated, closing and Load
        ' checks all rely on that count.
        Rslt.Open(sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)


        If Rslt.RecordCount > 0 Then
            SendData()
        End If
    End Sub
    Private Sub InterYperor_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        ' Both browsers fill the same area and are stacked, so only z-order decides which one is
        ' visible. The 40 twips leave room for the button row.
        WebBr0.Top = 0
        WebBr0.Left = 0
        WebBr0.Width = ClientRectangle.Width
        WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        WebBr1.Top = 0
        WebBr1.Left = 0
        WebBr1.Width = ClientRectangle.Width
        WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        ' The three buttons share one row, 20 twips above the bottom edge.
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)


    End Sub
    ''' <summary>
    ''' Any value of Zord other than 0 or 1 leaves the z-order and the print button as they are.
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
    ''' Runs once, after the overtime page reaches step 5. It opens the employees tab and presses
    ''' Add, and it sets FrstTm to 6 so the next page load enters the row loop.
    ''' </summary>
    Private Sub Tmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tmr.Tick
        On Error GoTo Err_Renamed
        Dim hDoc As MSHTML.HTMLDocument
        Dim oElement1 As MSHTML.HTMLInputElement

        hDoc = WebBr(0).Document
        ' Errors are skipped one statement at a time. FrstTm is set to 6 and the timer stops
        ' even if a click failed.
        oElement1 = hDoc.getElementsByName("ErgazomenoiOvertimeTabId").item(0)
        oElement1.click()
        oElement1 = hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$ErgazomenoiOvertime$AddButton").item(0)
        oElement1.click()
        FrstTm = 6
        Tmr.Enabled = False
        On Error GoTo 0
        Exit Sub
Err_Renamed:
        Resume Next
    End Sub
    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles _
        WebBr0.DocumentComplete, _
        WebBr1.DocumentComplete

        Dim URL As String = eventArgs.uRL.ToString
        Dim skinad As New RecordsetClass
        Dim hDoc As MSHTML.HTMLDocument
        Dim oElement1 As MSHTML.HTMLInputElement

        ' Loads of placeholder frames with this URL are ignored before error trapping starts.
        If URL = "javascript:false" Then Exit Sub

        ' From here on, any failing statement is skipped through HERR's Resume Next, so a missing
        ' page element does not stop the steps after it.
        On Error GoTo HERR

        ' Loads of the PDF print page skip every form step.
        If InStr(1, URL, "OvertimePrintPDF") <> 0 Then GoTo HEND

        If Microsoft.VisualBasic.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            If YekaCod = 1 Then Exit Sub
            YekaCod = YekaCod + 1
            ' Keeps the 24 characters after the prefix's opening "(S(" as the session token, used
            ' to build the later URLs inside the session.
            UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
            hDoc = WebBr(0).Document
            ' Counting from the end of the select list, the last two columns are CikaCode and
            ' CikaPass, which go into the user name and password fields.
            hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 2).Value)
            hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 1).Value)

            ' Count-16 is Company.Lmemo. When its second character is 1, as in "01…", the
            ' branch-login box is ticked.
            If Val(Mid(Rslt.Fields(Rslt.Fields.Count - 16).Value, 2, 1)) = 1 Then
                oElement1 = hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                oElement1.click()
            End If

            oElement1 = hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            oElement1.click()

        End If

        If Microsoft.VisualBasic.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx" Then
            If YekaCod = 2 Then Exit Sub
            YekaCod = YekaCod + 1
            ' Selection index 2 goes to the search page; every other index goes to the entry page.
            If PrtYperor.YperType.SelectedIndex <> 2 Then
                WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/OV/Overtime.aspx")
            Else
                WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/OV/OvertimeSearch.aspx")
            End If
        End If

        ' The session token fills positions 30 to 53, so the page name is checked from position
        ' 54. A token of any other length fails this test.
        If Microsoft.VisualBasic.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Mid(WebBr(0).LocationURL, 54, 19) = "))/OV/Overtime.aspx" Then

            ' Each load adds one to FrstTm. On loads 0, 1 and 2 it becomes 1, 2 and then 3, and
            ' the step-3 block below runs in the same event. On the next load, 4 becomes 5 and the
            ' timer starts.
            If FrstTm <= 2 Then
                hDoc = WebBr(0).Document
                If FrstTm = 0 Then
                    ' Count-7 is Ypo.Ypar, the branch number chosen in the first list.
                    hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$OvertimeView$PararthmaSelection$PararthmaListEdit").item(0).value = Val(Trim(Rslt.Fields(Rslt.Fields.Count - 7).Value))
                End If
                If FrstTm = 1 Then
                    hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$OvertimeView$SKYpobolesList").item(0).value = 54
                End If
                FrstTm = FrstTm + 1
            End If
            ' Selection index 1 stops once the header lists are set, with no employer data and no
            ' rows.
            If PrtYperor.YperType.SelectedIndex = 1 Then GoTo HEND
            If FrstTm = 3 Or FrstTm = 4 Then
                If FrstTm = 3 Then
                    hDoc = WebBr(0).Document
                    ' Count-3 is Company.CergOrg, and Count-5 below is Company.Yafm. Each field
                    ' gets focus after its value is set so the page's handlers notice the change.
                    hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$StoixeiaOvertime$StoixeiaOvertimeView$OrganizationMerEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 3).Value)
                    hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$StoixeiaOvertime$StoixeiaOvertimeView$OrganizationMerEdit").item(0).focus()
                    Application.DoEvents()
                    Dim obutton As MSHTML.HTMLButtonElement = hDoc.getElementsByName("StoixeiaOvertimeEkprosoposTabId").item(0)
                    obutton.click()
                    hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$StoixeiaOvertimeEkprosopos$StoixeiaOvertimeEkprosoposView$CheckAfmProswpoyEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 5).Value)
                    hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$StoixeiaOvertimeEkprosopos$StoixeiaOvertimeEkprosoposView$CheckAfmProswpoyEdit").item(0).focus()


                    oElement1 = hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$StoixeiaOvertimeEkprosopos$StoixeiaOvertimeEkprosoposView$CheckAfmProswpoyButton").item(0)
                    oElement1.click()
                    Application.DoEvents()
                End If
                FrstTm = FrstTm + 1
                ' The timer is started with a 5000 ms interval when FrstTm reaches 5.
                If FrstTm = 5 Then Tmr.Interval = 5000 : Tmr.Enabled = True

            End If

            If FrstTm >= 6 And Rslt.EOF = False Then

                hDoc = WebBr(0).Document
                Do
                    ' When the AFM box is empty, the current row's AFM is typed and Enter is sent.
                    ' The handler then exits and waits for the page to reload.
                    If Trim(hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$ErgazomenoiOvertime$ErgazomenosOvertime$ErgazomenosOvertimeView$AfmErgazomenosEdit").item(0).value) = "" Then
                        hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$ErgazomenoiOvertime$ErgazomenosOvertime$ErgazomenosOvertimeView$AfmErgazomenosEdit").item(0).focus()
                        ' Count-8 is Ergaz.Eafm, cut to its first 9 characters.
                        hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$ErgazomenoiOvertime$ErgazomenosOvertime$ErgazomenosOvertimeView$AfmErgazomenosEdit").item(0).value = Trim(Microsoft.VisualBasic.Left(Rslt.Fields(Rslt.Fields.Count - 8).Value, 9))
                        ' SendWait goes to whichever window has focus, so the form must stay
                        ' focused at this point.
                        Windows.Forms.SendKeys.SendWait("{ENTER}")
                        GoTo HEND
                    Else

                        ' Details are filled only when the box holds the current row's AFM. Either
                        ' way, the cursor moves on below.
                        If Trim(hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$ErgazomenoiOvertime$ErgazomenosOvertime$ErgazomenosOvertimeView$AfmErgazomenosEdit").item(0).value) = Trim(Microsoft.VisualBasic.Left(Rslt.Fields(Rslt.Fields.Count - 8).Value, 9)) Then

                            If PrtYperor.YperType.SelectedIndex = 0 Then
                                hDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_OvertimeControl_ErgazomenoiOvertime_ErgazomenosOvertime_ErgazomenosOvertimeView_OvertimeDate").item(0).focus()
                                ' Fields 4, 3 and 2 are joined with slashes for the shown date.
                                ' The hidden _p value joins them the other way round with hyphens
                                ' and adds -0-0-0-0.
                                hDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_OvertimeControl_ErgazomenoiOvertime_ErgazomenosOvertime_ErgazomenosOvertimeView_OvertimeDate").item(0).value = Format(CDate(Rslt.Fields(4).Value & "/" & Rslt.Fields(3).Value & "/" & Rslt.Fields(2).Value), "dd/MM/yyyy")
                                hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$ErgazomenoiOvertime$ErgazomenosOvertime$ErgazomenosOvertimeView$OvertimeDate").item(0).value = Format(CDate(Rslt.Fields(4).Value & "/" & Rslt.Fields(3).Value & "/" & Rslt.Fields(2).Value), "dd/MM/yyyy")
                                hDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_OvertimeControl_ErgazomenoiOvertime_ErgazomenosOvertime_ErgazomenosOvertimeView_OvertimeDate_p").item(0).value = Rslt.Fields(2).Value & "-" & Rslt.Fields(3).Value & "-" & Rslt.Fields(4).Value & "-0-0-0-0"

                                hDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_OvertimeControl_ErgazomenoiOvertime_ErgazomenosOvertime_ErgazomenosOvertimeView_PeriodControl_HourFromEdit").item(0).focus()
                                hDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_OvertimeControl_ErgazomenoiOvertime_ErgazomenosOvertime_ErgazomenosOvertimeView_PeriodControl_HourFromEdit").item(0).value = Trim(Rslt.Fields(6).Value)
                                ' The hidden value drops the separator, so "18:30" becomes "1830".
                                hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$ErgazomenoiOvertime$ErgazomenosOvertime$ErgazomenosOvertimeView$PeriodControl$HourFromEdit").item(0).value = Mid(Rslt.Fields(6).Value, 1, 2) & Mid(Rslt.Fields(6).Value, 4, 2)
                                hDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_OvertimeControl_ErgazomenoiOvertime_ErgazomenosOvertime_ErgazomenosOvertimeView_PeriodControl_HourFromEdit_p").item(0).value = Trim(Rslt.Fields(6).Value)

                                hDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_OvertimeControl_ErgazomenoiOvertime_ErgazomenosOvertime_ErgazomenosOvertimeView_PeriodControl_HourToEdit").item(0).focus()
                                hDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_OvertimeControl_ErgazomenoiOvertime_ErgazomenosOvertime_ErgazomenosOvertimeView_PeriodControl_HourToEdit").item(0).value = Trim(Rslt.Fields(7).Value)
                                hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$ErgazomenoiOvertime$ErgazomenosOvertime$ErgazomenosOvertimeView$PeriodControl$HourToEdit").item(0).value = Mid(Rslt.Fields(7).Value, 1, 2) & Mid(Rslt.Fields(7).Value, 4, 2)
                                hDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_OvertimeControl_ErgazomenoiOvertime_ErgazomenosOvertime_ErgazomenosOvertimeView_PeriodControl_HourToEdit_p").item(0).value = Trim(Rslt.Fields(7).Value)
                                hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$ErgazomenoiOvertime$ErgazomenosOvertime$ErgazomenosOvertimeView$ReasonSelection$ParameterList").item(0).focus()
                                ' Fields(5) values up to 7 are sent as text and larger ones as
                                ' "9". For example, 3 gives "3" and 8 gives "9".
                                hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$ErgazomenoiOvertime$ErgazomenosOvertime$ErgazomenosOvertimeView$ReasonSelection$ParameterHidden").item(0).value = IIf(Rslt.Fields(5).Value <= 7, CStr(Rslt.Fields(5).Value), "9")
                                Application.DoEvents()
                                ' Count-14 is Orario.Ocode.
                                CntDH(Rslt.Fields(Rslt.Fields.Count - 14).Value, Sdays, Shours, 0)
                                If Sdays <= 5 Then
                                    hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$ErgazomenoiOvertime$ErgazomenosOvertime$ErgazomenosOvertimeView$WeekDaysList").item(0).value = "Five"
                                Else
                                    hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$ErgazomenoiOvertime$ErgazomenosOvertime$ErgazomenosOvertimeView$WeekDaysList").item(0).value = "Six"
                                End If


                            End If
                        End If
                        ' The cursor moves even when the AFM did not match, and that row is not
                        ' sent.
                        Rslt.MoveNext()

                        If Rslt.EOF = False Then
                            If PrtYperor.YperType.SelectedIndex = 0 Then
                                ' Asks whether to go on with the next record. No stops here and
                                ' leaves the remaining rows unsent.
                                If MsgBox("Υπάρχει νέα εγγραφή προς αποστολή. Συνέχεια...", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then
                                    GoTo HEND
                                End If
                                Delay(2)
                                ' Insert saves the current row and reloads the page, and the next
                                ' load fills the next row.
                                hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$ErgazomenoiOvertime$ErgazomenosOvertime$ErgazomenosOvertimeView$InsertButton").item(0).click()
                                GoTo HEND
                            End If
                        End If

                    End If
                Loop Until Rslt.EOF

                ' Reached only after the last row has moved the cursor to EOF; this Insert saves
                ' that row.
                Delay(2)
                hDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$OvertimeControl$ErgazomenoiOvertime$ErgazomenosOvertime$ErgazomenosOvertimeView$InsertButton").item(0).click()

            End If
        End If

        ' Tested against the URL of the finished frame, not LocationURL. Reaching the plain login
        ' page closes the form.
        If Microsoft.VisualBasic.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(URL, 13) = "))/login.aspx" Then
            Me.Close()
        End If
        GoTo HEND
HERR:
        ' Goes on with the statement after the one that failed.
        Resume Next
HEND:
        On Error GoTo 0
        skinad = Nothing

    End Sub
    Private Sub SendData()

        On Error GoTo Errskin

        ' Rows are submitted through the DocumentComplete events that this first navigation sets
        ' off.
        WebBr(0).Navigate("https://eservices.yeka.gr")

        ' Silent suppresses the browser's script-error dialog boxes, so the automated steps are
        ' not stopped.
        WebBr(0).Silent = True

        Exit Sub

Errskin:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
        On Error GoTo 0

    End Sub
    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles _
        WebBr0.BeforeNavigate2, _
        WebBr1.BeforeNavigate2

        Dim URL As String = eventArgs.uRL.ToString
        Dim TargetFrameName As String = eventArgs.targetFrameName
        ' InStr is case-sensitive, so both spellings are checked; a URL with "Pdf" would not
        ' match. A match brings browser 1 in front and disables printing.
        If InStr(1, URL, "PDF") <> 0 Or InStr(1, URL, "pdf") <> 0 Then
            Zord = 1
            FixOrder()
        End If

    End Sub
    ''' <summary>
    ''' Only browser 0's pop-ups are handled. Browser 1 is given a blank document, and its
    ''' Application object is returned as ppDisp, so the pop-up opens inside browser 1.
    ''' </summary>
    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2

        On Error GoTo Err_Renamed
        WebBr(1).Navigate("about:blank")
        Delay(4)
        eventArgs.ppDisp = WebBr(1).Application
        On Error GoTo 0
        Exit Sub
Err_Renamed:
        Resume Next
    End Sub
    ''' <summary>
    ''' When either browser's window closes, browser 0 comes back in front and browser 1 is blanked
    ''' for the next pop-up.
    ''' </summary>
    Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing

        Zord = 0
        FixOrder()
        WebBr(1).Navigate("about:blank")

    End Sub
End Class
