' Drives an embedded browser through a remote e-services site to enter per-employee dates, day
' counts and amounts into a web form, one record at a time. Load queries the selected employees
' into Rslt and SendData opens the site. From then on, each WebBr_DocumentComplete acts on the
' page that has just loaded: it logs in with values from the current record, jumps to the leave
' page and walks the FrstTm steps, calling CalcOne for each employee to compute figures from the
' Kins rows. WebBr(0) carries the session and WebBr(1) takes pop-up windows and PDFs, with Zord
' and FixOrder choosing the one in front. Closing logs out first, and the login page that loads
' next raises the final Close.
Imports SHDOCVW
Imports Microsoft.Office.Interop
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class InterAdia
    Inherits System.Windows.Forms.Form
    '-------------------------------------
    '       Form Arxikopoiiseis
    '-------------------------------------
    Dim Rslt As New ADODB.Recordset
    ''' <summary>
    ''' Session segment cut from the main URL at login; the leave page address is rebuilt from it,
    ''' so it must be set before the Default page step runs.
    ''' </summary>
    Dim UniqeCon As String
    ''' <summary>
    ''' Zord picks the browser in front (0 main, 1 pop-up). FrstTm is the leave page step, and
    ''' YekaCod counts the login and Default page passes so each runs once; Load resets both.
    ''' </summary>
    Dim Zord, FrstTm, YekaCod As Byte
    ''' <summary>
    ''' Set once the logout click has been sent in FormClosing, so the Close raised again when the
    ''' login page loads returns at once instead of logging out twice.
    ''' </summary>
    Dim DispOk As Boolean
    ''' <summary>
    ''' Dad, Lad, AdApod and EaApod are filled by CalcOne for the current record and read right
    ''' after in step 3; AdApod and EaApod hold amounts in hundredths, divided by 100 when written
    ''' to the page.
    ''' </summary>
    Dim Dad As Integer
    Dim Lad(2) As Single
    Dim AdApod(1) As Long
    Dim EaApod(1) As Long
    ''' <summary>
    ''' Pros and Apox hold dates as yyyymmdd text, judging by how Mid$ cuts them into year, month
    ''' and day.
    ''' </summary>
    Dim Pros As String
    Dim Apox As String
    ''' <summary>
    ''' Index 0 is WebBr0, which holds the session; index 1 is WebBr1, which receives pop-up
    ''' windows. Filled in Load, so nothing may use it before then.
    ''' </summary>
    Dim WebBr() As AxSHDocVw.AxWebBrowser


    ''' <summary>
    ''' Load shows ErrMess and leaves Rslt empty when no employee matches; activation then closes
    ''' the form through Exodos.
    ''' </summary>
    Private Sub InterAdia_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        '-------------------------------------
        '       Tsek InterAdia_Activated
        '-------------------------------------
        

        If Rslt.RecordCount <= 0 Then
            Exodos()
        End If

    End Sub


    Private Sub InterAdia_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        '-------------------------------------
        '       Tsek InterAdia_Unload
        '-------------------------------------


        If DispOk Then
            Exit Sub
        End If

        ' Logs out only when the main browser is not on either form of the login page; RecordCount
        ' acts as a Boolean here, so any nonzero count passes.
        If Rslt.RecordCount Then
            If Not (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") And Not (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
                DispOk = True
                Dim DocElm As mshtml.HTMLDocument = WebBr(0).Document
                Dim AppElm As mshtml.HTMLAnchorElement
                AppElm = DocElm.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If AppElm IsNot Nothing Then AppElm.click()
                ' Gives the logout click time to go out before the recordset is closed and the
                ' form disposed.
                Delay(3)
            End If
        End If

        ' Closing only an open recordset avoids an error when the query in Load never opened it.
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()

        Rslt = Nothing

        MyBase.Dispose()

    End Sub

    ''' <summary>
    ''' Posts Close to the message queue instead of calling it, so the form is not torn down while
    ''' still inside the Activated or key handler that asked for it.
    ''' </summary>
    Private Sub Exodos()

        Me.BeginInvoke(New MethodInvoker(AddressOf Close))

    End Sub


    ''' <summary>
    ''' Escape is caught here before any control gets it and is reported as handled; every other key
    ''' returns False without reaching the base ProcessCmdKey.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        '-------------------------------------
        '       Tsek InterAdia_KeyDown
        '-------------------------------------
        If keyData = Keys.Escape Then
            ProcessCmdKey = True
            Exodos()
        End If

    End Function
    ''' <summary>
    ''' Brings WebBr(0) back to the front and re-enables printing.
    ''' </summary>
    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        Zord = 0
        FixOrder()
    End Sub
    ''' <summary>
    ''' Shows WebBr(1), where pop-ups and PDFs open; FixOrder disables printing there.
    ''' </summary>
    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        Zord = 1
        FixOrder()

    End Sub
    ''' <summary>
    ''' Prints only from the main browser; with Zord = 1 FixOrder has already disabled the button.
    ''' </summary>
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        Dim Fs As Boolean
        Fs = (Zord = 0)

        If Fs Then
            ' Appends a zero-size object with the given class id to the page body before printing;
            ' each click adds another copy.
            WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "<object id=""PrintShell2"" width=0  height=0 classid=""clsid:8856F961-340A-11D0-A96B-00C04FD705A2""></object>")
            ' Opens the browser's print dialog for the page in WebBr(0).
            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End If

    End Sub


    ''' <summary>
    ''' Closes directly on Escape, unlike ProcessCmdKey, which goes through Exodos.
    ''' </summary>
    Private Sub InterAdia_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If

    End Sub


    Private Sub InterAdia_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        '-------------------------------------
        '       Tsek InterAdia_Load
        '-------------------------------------
        Dim Asmd As String
        Dim Ecod(2) As String


        ' Resetting both counters restarts the login and leave page sequence from its first step.
        FrstTm = 0
        YekaCod = 0

        DispOk = False



        ' The browsers can be reached through WebBr only after this; FixOrder below already needs
        ' it.
        ReDim WebBr(1)
        WebBr.SetValue(WebBr0, 0)
        WebBr.SetValue(WebBr1, 1)

        ' Sizes the form to four fifths of Main, plus the button row and 40 twips; e.g. Main at
        ' 15000 by 10000 twips with a 400-twip button gives 12000 by 8440.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5) : Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150) : Me.Left = VB6.TwipsToPixelsX(350)

        UniqeCon = ""

        Zord = 0 : FixOrder()

        ' Loads company data for the selected year; CalcOne switches it to the year before and
        ' back when needed.
        LoadDtComp(PrtBibAd.Ccode(0).Text, Val(PrtBibAd.Etos.Text))

        Ecod(0) = PrtBibAd.Ecode(0).Text
        Ecod(1) = PrtBibAd.Ecode(1).Text
        Ecod(2) = PrtBibAd.Ecode(2).Text

        FixOria(Ecod(0), Ecod(1), Ecod(2), 10)

        ' Φυλλάδιο Ταξινόμησης Με Έργαζόμενο 

        Asmd = "Select Distinct Eamk,EariMhtr,Left(Eafm,9),Lmemo,CikaCode,CikaPass," & _
               "Ypo.Ypar,Yafm,Eepon,Eonoma+Eonoma1 " & _
               "From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) " & _
               "Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode " & _
               "Where Ergaz.Eoikodom=0 And Ergaz.EypalOrom<=2 " & _
               "And Ergaz.Eypo='" & Replace(PrtBibAd.Ycode(0).Text, "'", "''") & "' " & _
               "And Exists (Select * From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Kins.Kapod In (0,3,4,6,7,9)" & _
               " And Kins.Ketos=" & Val(PrtBibAd.Etos.Text) & ") And Ergaz.Ccode='" & Replace(Trim(PrtBibAd.Ccode(0).Text), "'", "''") & "' "


        ' The code range is added when any of the three inputs is set, and a pattern of ten
        ' asterisks counts as no pattern; e.g. "", "", "**********" adds nothing, while "A1",
        ' "A9", "" limits Ecode to A1 through A9.
        If Ecod(0) <> "" Or Ecod(1) <> "" Or (Ecod(2) <> "" And Ecod(2) <> New String("*", 10)) Then

            ' Each literal has its single quotes doubled so it stays inside its SQL string.
            Asmd = Asmd & " And Ergaz.Ecode>='" & Replace(Trim(Ecod(0)), "'", "''") & "' And Ergaz.Ecode<='" & Replace(Trim(Ecod(1)), "'", "''") & "'"
            If Ecod(2) <> "" And Ecod(2) <> New String("*", 10) Then Asmd = Asmd & " And Ergaz.Ecode Like '" & Replace(Trim(Ecod(2)), "'", "''") & "'"
        End If

        ' EntRec, when set, is joined as one more raw condition.
        If EntRec <> "" Then Asmd = Asmd & " And " & EntRec

        ' Rows come out ordered by field 2, the same nine-character value CalcOne uses to find
        ' this employee's Kins rows.
        Asmd = Asmd & "Order By Left(Eafm,9)"


        ' A static cursor gives RecordCount a real count, which Activated, FormClosing and the
        ' test below rely on.
        Rslt.Open(Asmd, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)


        If Rslt.RecordCount > 0 Then
            Rslt.MoveFirst() : SendData()
        Else
            ' With no rows, no session is opened, and Activated closes the form.
            ErrMess(18, "", "", 0) : Exit Sub
        End If


        Exit Sub


    End Sub


    Private Sub InterAdia_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        '-------------------------------------
        '       Tsek InterAdia_Resize
        '-------------------------------------
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        WebBr0.Top = 0 : WebBr0.Left = 0
        ' Both browsers share one rectangle and are stacked, with FixOrder choosing the visible
        ' one; they stop a button height plus 40 twips above the bottom.
        WebBr0.Width = Me.ClientRectangle.Width : WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        WebBr1.Top = 0 : WebBr1.Left = 0
        WebBr1.Width = Me.ClientRectangle.Width : WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)


        ' Buttons sit 20 twips above the bottom, leaving 20 twips below the browsers; e.g. a
        ' 6000-twip client with a 400-twip button gives browsers 5560 high and buttons at 5580.
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)

    End Sub

    Private Sub SendData()

        On Error GoTo AdErr

        ' Everything after this runs from WebBr_DocumentComplete as pages finish loading.
        WebBr(0).Navigate("https://eservices.yeka.gr")

        ' Silent keeps the browser from raising script error dialogs during the automated run.
        WebBr(0).Silent = True

        Exit Sub

AdErr:

        ' Any failure to start navigating ends the form.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") : Me.Close()

        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Values other than 0 and 1 change nothing; printing follows the front browser because
    ''' PrtBut_Click only prints WebBr(0).
    ''' </summary>
    Private Sub FixOrder()

        Select Case (Zord)
            Case 0
                WebBr(0).BringToFront() : WebBr(1).SendToBack()
                PrtBut.Enabled = True

            Case 1
                WebBr(0).SendToBack() : WebBr(1).BringToFront()
                PrtBut.Enabled = False


        End Select

    End Sub



    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete

        ' Most tests below read WebBr(0).LocationURL rather than UrlL, so an event from WebBr1 or
        ' a frame still sees the main page; UrlL only filters such events out.
        Dim UrlL As String = eventArgs.uRL.ToString

        Dim LstAd(2) As String


        If UrlL = "javascript:false" Then Exit Sub

        ' From here on any error resumes at the next statement, so a missing page element skips
        ' that one write and the sequence still advances.
        On Error GoTo ErrorHandler

        '.       Άν Είναι Το PDF Της Αδείας Βγες
        If InStr(1, UrlL, "/ET/YearHolidayPrintPDF") Then
            Exit Sub
        End If

        ' Login page reached with a return URL: YekaCod goes from 0 to 1 here, so the form is
        ' filled and submitted only once even if the page loads again.
        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then

            If YekaCod = 1 Then
                Exit Sub
            Else
                ' The 29-character prefix ends just before the session segment, so Mid$ from
                ' position 30 takes its 24 characters for UniqeCon.
                YekaCod = YekaCod + 1

                ' Pane na fortoseis sto YEKA

                UniqeCon = Mid$(WebBr(0).LocationURL, 30, 24)

                ' User name and password come from fields 4 and 5 of the current record, CikaCode
                ' and CikaPass.
                Dim DocElm As mshtml.HTMLDocument = WebBr(0).Document

                ' Fortos to Afm toy Ergodoth
                DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields(4).Value)
                ' Fortose ton kodiko 
                DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields(5).Value)

                ' An einai p8enthis tsekare to je8enth f8enths
                Dim AppElm1 As mshtml.HTMLInputElement
                ' The extra box is clicked when the second character of field 3 (Lmemo) reads as
                ' 1; e.g. "01" clicks it, while "00" or an empty value does not.
                If Val(Mid$(Rslt.Fields(3).Value, 2, 1)) = 1 Then
                    AppElm1 = DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                    AppElm1.click()
                End If

                ' Pata to Login
                AppElm1 = DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
                ' Submitting leads to the next load, which the Default page test below catches.
                AppElm1.click()

            End If

        End If
        ' After login the Default page moves on to the leave page built from UniqeCon; YekaCod
        ' goes from 1 to 2, and any later Default load is ignored.
        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx" Then

            If YekaCod = 2 Then Exit Sub
            YekaCod = YekaCod + 1
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/ET/YearHoliday.aspx")
        End If

        ' InStr serves as a Boolean here, so any position above zero counts as a match.
        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And InStr(1, WebBr(0).LocationURL, "))/ET/YearHoliday.aspx") Then

            ' Acting only when the event's URL equals the main location keeps loads from frames
            ' and from WebBr1 from running a step.
            If WebBr(0).LocationURL <> UrlL Then
                Exit Sub
            End If


            ' FrstTm is the step on the leave page. 0 picks the branch and submission type. 1 sets
            ' the year and the representative. 2 opens the employee tab and presses Add. 3 fills
            ' one employee. Each step runs on the next completed load. Step 3 repeats on every
            ' later load until the records run out, and MoveNext at its end moves to the next record.
            Select Case FrstTm

                Case 0

                    ' Epelekse To Eidiko Para8Ba

                    Dim DocElm As mshtml.HTMLDocument = WebBr(0).Document
                    ' FrstTm moves on before the page is touched, so it advances even when a write
                    ' below fails and the error handler skips it.
                    FrstTm = 1
                    ' Field 6 (Ypo.Ypar) picks the list entry; 34 goes to the second list as it
                    ' stands.
                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$YearHolidayView$PararthmaSelection$PararthmaListEdit").item(0).value = Val(Trim(Rslt.Fields(6).Value))
                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$YearHolidayView$SKYpobolesList").item(0).value = 34

                Case 1

                    ' veltoese to etos

                    FrstTm = 2
                    Dim DocElm As mshtml.HTMLDocument = WebBr(0).Document

                    ' Val then CStr normalises the year text, e.g. " 2020" becomes "2020".
                    DocElm.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_YearHolidayView_YearEdit").item(0).value = CStr(Val(PrtBibAd.Etos.Text))

                    DocElm.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_YearHolidayView_YearEdit").item(0).focus()

                    Dim ButElm As mshtml.HTMLAnchorElement
                    ButElm = DocElm.getElementsByName("StoixeiaYearHolidayEkprosoposTabId").item(0)
                    ButElm.click()
                    ' DoEvents lets the browser handle the tab click before the fields on that tab
                    ' are written.
                    System.Windows.Forms.Application.DoEvents()

                    ' Field 7 (Yafm) may be blank, and then nothing is entered on the tab and the
                    ' check button is not pressed; only its first nine characters are sent.
                    If Trim(Rslt.Fields(7).Value) <> "" Then
                        DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$StoixeiaYearHolidayEkprosopos$StoixeiaYearHolidayEkprosoposView$CheckAfmProswpoyEdit").item(0).value = Trim(Strings.Left(Rslt.Fields(7).Value, 9))
                        DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$StoixeiaYearHolidayEkprosopos$StoixeiaYearHolidayEkprosoposView$CheckAfmProswpoyEdit").item(0).focus()
                        DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$StoixeiaYearHolidayEkprosopos$StoixeiaYearHolidayEkprosoposView$CheckAfmProswpoyButton").item(0).click()
                        System.Windows.Forms.Application.DoEvents()
                    End If

                Case 2

                    ' Epilogi Ergazomenoy

                    FrstTm = 3
                    Dim DocElm As mshtml.HTMLDocument = WebBr(0).Document
                    ' The tab click and the Add click each get a DoEvents so the page handles them
                    ' in order.
                    DocElm.getElementsByName("ErgazomenoiTabId").item(0).click()
                    System.Windows.Forms.Application.DoEvents()
                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$AddButton").item(0).click()
                    System.Windows.Forms.Application.DoEvents()

                Case 3

                    ' Fortoma Afm ktl 


                    Dim DocElm As mshtml.HTMLDocument = WebBr(0).Document


                    ' Writes the current record: field 2 (nine characters of Eafm), field 0, the
                    ' first ten characters of field 1, then fields 8 and 9, each followed by a
                    ' focus.
                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$AfmErgazomenosEdit").item(0).Value = Trim(Rslt.Fields(2).Value)
                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$AfmErgazomenosEdit").Focus()

                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$AMKAEdit").item(0).Value = Rslt.Fields(0).Value
                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$AMKAEdit").Focus()

                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$AmikaEdit").item(0).Value = Trim(Mid$(Rslt.Fields(1).Value, 1, 10))
                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$AmikaEdit").Focus()

                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$EponymoEdit").item(0).Value = Rslt.Fields(8).Value
                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$EponymoEdit").Focus()

                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$OnomaEdit").item(0).Value = Rslt.Fields(9).Value
                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$OnomaEdit").Focus()

                    ' Must run before the writes below, because it refreshes Pros, Dad, Lad,
                    ' AdApod and EaApod for this record.
                    CalcOne()

                    ' A blank Pros skips the date; otherwise yyyymmdd goes to the visible inputs
                    ' as dd/mm/yyyy and to the _p input as yyyy-mm-dd-0-0-0-0, e.g. 20190305 gives
                    ' 05/03/2019 and 2019-03-05-0-0-0-0.
                    If Trim(Pros) <> "" Then

                        DocElm.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_DateProslipsisEdit").item(0).value = Mid$(Pros, 7, 2) & "/" & Mid$(Pros, 5, 2) & "/" & Mid$(Pros, 1, 4)

                        DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$DateProslipsisEdit").item(0).Value = Mid$(Pros, 7, 2) & "/" & Mid$(Pros, 5, 2) & "/" & Mid$(Pros, 1, 4)
                        DocElm.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_DateProslipsisEdit_p").item(0).Value = Mid$(Pros, 1, 4) & "-" & Mid$(Pros, 5, 2) & "-" & Mid$(Pros, 7, 2) & "-0-0-0-0"
                        DocElm.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_DateProslipsisEdit").item(0).focus()
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    ' Each numeric value goes to three inputs that share one name stem (igtxt,
                    ' dollar-separated and _p), then focus moves to the visible one.
                    DocElm.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_DaysRightEdit").item(0).value = CStr(Dad)
                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$DaysRightEdit").item(0).Value = CStr(Dad)
                    DocElm.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_DaysRightEdit_p").item(0).Value = CStr(Dad)
                    DocElm.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_DaysRightEdit").item(0).focus()

                    DocElm.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_DaysReceivedEdit").item(0).value = CStr(Lad(0))
                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$DaysReceivedEdit").item(0).Value = CStr(Lad(0))
                    DocElm.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_DaysReceivedEdit_p").item(0).Value = CStr(Lad(0))
                    DocElm.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_DaysReceivedEdit").item(0).focus()

                    ' Amounts are in hundredths: AdApod(0) = 123456 appears as 1,234.56 with
                    ' grouping and 1234.56 without, with separators set by the current culture.
                    DocElm.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_ApodoxesEdit").item(0).value = Format(AdApod(0) / 100, "##,##0.00")
                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$ApodoxesEdit").item(0).Value = Format(AdApod(0) / 100, "####0.00")
                    LstAd(0) = Format(AdApod(0) / 100, "####0.00")
                    ' For the _p input the first comma becomes a dot, so a comma-decimal culture
                    ' still sends 1234.56; with no comma, InStr gives 0, the Mid statement raises,
                    ' and the error handler leaves the text unchanged.
                    Mid(LstAd(0), InStr(1, LstAd(0), ","), 1) = "."
                    DocElm.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_ApodoxesEdit_p").item(0).Value = LstAd(0)
                    DocElm.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_ApodoxesEdit").item(0).focus()

                    DocElm.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_ApodoxesSupEdit").item(0).Value = Format((EaApod(0) / 100), "##,##0.00")


                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$ApodoxesSupEdit").item(0).Value = Format((EaApod(0) / 100), "####0.00")

                    LstAd(0) = Format((EaApod(0) / 100), "####0.00")

                    Mid(LstAd(0), InStr(1, LstAd(0), ","), 1) = "."
                    DocElm.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_ApodoxesSupEdit_p").item(0).Value = LstAd(0)

                    DocElm.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_YearHolidayControl_ErgazomenoiYearHolidayTab_ErgazomenosYearHoliday_ErgazomenosYearHolidayView_ApodoxesSupEdit").item(0).Focus()
                    ' LstAd(2) gathers the comment text, which is written only when at least one
                    ' note applies.
                    LstAd(2) = ""

                    ' A nonzero AdApod(1) adds a note with AdApod(1) and EaApod(1) formatted as
                    ' amounts.
                    If AdApod(1) Then
                        LstAd(0) = Format((AdApod(1) / 100), "###,##0.00")
                        LstAd(1) = Format((EaApod(1) / 100), "###,##0.00")

                        LstAd(2) = "ΤΟ ΥΠΟΛΟΙΠΟ ΤΗΣ ΑΔΕΙΑΣ ΕΧΕΙ ΑΠΟΖΗΜΙΩΘΕΙ (Αδεια=" & LstAd(0) & " Επίδομα=" & LstAd(1) & ")"

                    End If
                    ' Leftover days carry into the next year: e.g. Dad 20, Lad(0) 12 and Lad(1)
                    ' 3.4 (rounded to 3) note 5 days for Etos + 1. Math.Round sends halves to
                    ' even, so 2.5 counts as 2.
                    If Dad > Lad(0) + Math.Round(Lad(1), 0) Then LstAd(2) = LstAd(2) & " ΤΟ ΥΠΟΛΟΙΠΟ ΤΗΣ ΑΔΕΙΑΣ ΜΕΤΑΦΕΡΕΤΑΙ ΣΤΟ " & CStr(Val(PrtBibAd.Etos.Text) + 1) & " (Ημέρες=" & Dad - Lad(0) - Math.Round(Lad(1), 0) & ")"
                    If LstAd(2) <> "" Then DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$CommentsBox").item(0).Value = LstAd(2)
                    DocElm.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$YearHolidayControl$ErgazomenoiYearHolidayTab$ErgazomenosYearHoliday$ErgazomenosYearHolidayView$CommentsBox").item(0).focus()

                    ' Telos f8orton

                    Rslt.MoveNext()
                    ' Step 4 matches no Case, so once the records run out, later leave page loads
                    ' do nothing.
                    If Rslt.EOF Then FrstTm = 4

            End Select

        End If


        ' Close fires when a load completes on the plain login page, as happens after the logout
        ' clicked in FormClosing.
        If Strings.Left(UrlL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(UrlL, 13) = "))/login.aspx" Then
            Me.Close()
        End If


        On Error GoTo 0
        Exit Sub
ErrorHandler:


        ' Resume Next continues after the failing statement, inside whichever branch was running.
        Resume Next

    End Sub


    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr0.BeforeNavigate2, WebBr1.BeforeNavigate2
        Dim UrlL As String

        UrlL = eventArgs.uRL.ToString
        ' Any address containing PrintPDF or pdf brings WebBr(1) forward and disables printing,
        ' whichever browser is navigating.
        If InStr(1, UrlL, "PrintPDF") Or InStr(1, UrlL, "pdf") Then Zord = 1 : FixOrder()


    End Sub

    ''' <summary>
    ''' Only WebBr0 pop-ups are redirected: WebBr(1) is blanked and given time by Delay, then its
    ''' Application is handed back as ppDisp so the new window opens inside it.
    ''' </summary>
    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
        On Error GoTo Errh

        WebBr(1).Navigate("about:blank")
        Delay(5)

        eventArgs.ppDisp = WebBr(1).Application

        On Error GoTo 0     'Or it will stay on!
        Exit Sub

Errh:
        Resume Next


    End Sub

    ''' <summary>
    ''' When a page closes its window, the main browser returns to the front and WebBr(1) is cleared
    ''' for the next pop-up.
    ''' </summary>
    Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing

        Zord = 0
        FixOrder()
        WebBr(1).Navigate("about:blank")

    End Sub

    ''' <summary>
    ''' Computes Dad, Lad, AdApod and EaApod for the current Rslt record from that employee's Kins
    ''' rows in the selected year; step 3 of the page sequence writes them out right after.
    ''' </summary>
    Private Sub CalcOne()


        Dim RsKin As New ADODB.Recordset
        Dim Kini(2) As Kinrec
        Dim Hm1, Hm As Integer
        Dim Sel As String
        Dim i As Short
        Dim j As Byte

        Dim Lasti As Object
        Dim AdIn(1) As Integer

        For i = 0 To 2

            Kini(i).Initialize()
        Next i

        Dad = 0

        Lad(0) = 0
        Lad(1) = 0
        AdApod(0) = 0
        AdApod(1) = 0

        EaApod(0) = 0
        EaApod(1) = 0
        ' Matching on the nine-character value in Rslt field 2 can return several Ecode values;
        ' the sort keeps each Ecode's rows together and in month order.
        Sel = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod " & _
            "From ((Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) Inner Join Company On Kins.Ccode=Company.Ccode) Inner Join Ypo On Kins.Ccode=Ypo.Ccode And Kins.Kypo=Ypo.Ycode " & _
            "Where Kins.Kapod In (0,3,4,6,7,9) And Kins.Ketos=" & Val(PrtBibAd.Etos.Text) & " And Kins.Ccode='" & Replace(PrtBibAd.Ccode(0).Text, "'", "''") & "'" & _
            " And Kins.Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(PrtBibAd.Ccode(0).Text, "'", "''") & "' And Left(Eafm,9)='" & Replace(Rslt.Fields(2).Value & "", "'", "''") & "') " & _
            "Order By Kins.Ccode,Kins.Ecode,Kins.Kmonth,Kins.Kapod"

        RsKin.Open(Sel, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        Dim LastEcod As String
        Dim Kint As Kinrec
        Dim It, YpolEa, XronDapanes, PrevExtra As Long
        Dim EpenthOn As Boolean

        If RsKin.RecordCount > 0 Then

            ' LastEcod holds the previous row's Ecode, so the main loop can tell when the match
            ' spans more than one code.
            LastEcod = RsKin.Fields(1).Value

            EpenthOn = False
            Kini(0).Ccode = RsKin.Fields(0).Value
            Kini(0).Ecode = RsKin.Fields(1).Value
            Kini(0).Ketos = RsKin.Fields(2).Value
            Kini(0).Kmonth = RsKin.Fields(3).Value
            Kini(0).Kapod = RsKin.Fields(4).Value
            ' The first row, loaded and summed, seeds all three Kini slots; Kini(1) is then
            ' reshaped into a year-end or departure row for CalcDays.
            LoadKinKin(Kini(0), 0, 0, 1, 1, 0, 0, 0, 1)
            CalcKinSums(Kini(0))
            Kini(1) = Kini(0)
            Kini(2) = Kini(0)


            Pros = Kini(0).Iproslipsi(0)

            Kini(1).Ketos = Val(PrtBibAd.Etos.Text)

            Apox = ""
            ' Scans from slot 9 down to the last filled hire date, and Apox takes its departure
            ' only when that falls in the selected year; e.g. slot 1 departing 20170615 with Etos
            ' 2017 gives Apox 20170615.
            For i = 9 To 0 Step -1
                If Kini(0).Iproslipsi(i) <> "" Then
                    If Kini(0).Iapoxorisi(i) <> "" Then
                        If Mid$(Kini(0).Iapoxorisi(i), 1, 4) = PrtBibAd.Etos.Text Then
                            Apox = Kini(0).Iapoxorisi(i)
                        End If
                    End If
                    Exit For
                End If
            Next i

            ' Up to 2017, a departure in the year ends the count at the departure month with Kapod
            ' 7; otherwise, and for every later year, month 12 with Kapod 6 is used.
            If Apox <> "" And Val(PrtBibAd.Etos.Text) <= 2017 Then
                Kini(1).Kmonth = Val(Mid$(Apox, 5, 2))
                Kini(1).Kapod = 7
            Else
                Kini(1).Kmonth = 12
                Kini(1).Kapod = 6
            End If


            ' Days are counted only when the employee had not left before the year and was hired
            ' in or before it; the year parts compare as text, which holds for four-digit years.
            If (Apox = "" Or Mid$(Apox, 1, 4) >= PrtBibAd.Etos.Text) And Mid$(Kini(0).Iproslipsi(0), 1, 4) <= PrtBibAd.Etos.Text Then

                ' on 2021 select only 2020 with flag on

                If ((Kini(1).Ketos = 2021 And GlComp.Cadia20 = 1)) Then

                    ' For 2021 with Cadia20 set, the December figure of 2020 is worked out against
                    ' 2020 company data and added to Dad; the Integer assignment rounds halves to
                    ' even, so Khmeres 12500 adds 12.
                    LoadDtComp(PrtBibAd.Ccode(0).Text, Val(PrtBibAd.Etos.Text) - 1)
                    Kint = Kini(1)
                    Kint.Ketos = Kint.Ketos - 1 : Kint.Kmonth = 12
                    CalcDays(Kint, Hm, Hm1, False, False, False, True, True, True, True, False)

                    Dad = Dad + Kint.Khmeres / 1000 : Lad(2) = Kint.Khmeres / 1000

                    ' Company data returns to the selected year before anything else reads it.
                    LoadDtComp(PrtBibAd.Ccode(0).Text, Val(PrtBibAd.Etos.Text))

                End If

                ' It and YpolEa from this call feed the main loop: It is compared with days after
                ' dividing by 1000, and YpolEa with Khmeres directly.
                GetPrevYpolEaAd(RsKin.Fields(0).Value, RsKin.Fields(1).Value, _
                                RsKin.Fields(2).Value, _
                                It, YpolEa, XronDapanes, PrevExtra)
                LoadDtComp(PrtBibAd.Ccode(0).Text, Val(PrtBibAd.Etos.Text))

                ' Hm comes back in thousandths of a day; e.g. 21667 adds RoundNum(21.667, 0) to
                ' Dad.
                CalcDays(Kini(1), Hm, Hm1, False, True, False, (Kini(0).Iplhres = 1 And Kini(0).Ifull = 1), False, _
                         False, False, False)
                Dad = Dad + RoundNum(Hm / 1000, 0)

            End If

            ' The bookmark lets the pass below run to EOF and then return to the first row for the
            ' main loop.
            If Not RsKin.EOF Then Lasti = RsKin.Bookmark

            ' Up to 2017, each later row whose hire and departure pairs share none with the row
            ' before counts as a new period and adds its own days to Dad.
            If Val(PrtBibAd.Etos.Text) <= 2017 Then

                ' Kini(1) = Kins , Kini(2) = AddingKins , PreKins = Kini(0)
                Do
                    Dim BrEp As Boolean = False
                    RsKin.MoveNext()

                    If RsKin.EOF Then Exit Do

                    Kini(1).Ccode = RsKin.Fields(0).Value
                    Kini(1).Ecode = RsKin.Fields(1).Value
                    Kini(1).Ketos = RsKin.Fields(2).Value
                    Kini(1).Kmonth = RsKin.Fields(3).Value
                    Kini(1).Kapod = RsKin.Fields(4).Value

                    LoadKinKin(Kini(1), 0, 0, 1, 1, 0, 0, 0, 1)

                    ' EPanaLipsi Ypol Kinissis

                    ' AfTon Ton elegxo ton ebala an yparxei periptosh
                    ' Oi IpoloipesKinisis na exoun hdh ginei Recalc 
                    ' p.x Αρχικό Υπολοιπο 1/1 Μεταφοραν Απο Το Αποθετο Επεμβαση Προσθετη Απο 2 Άδειες
                    ' Τωρα Αρν ειδυς θ.α Αμεσως Επομενος Οr  Υποσ. Ανακλησης Απο Την Υπ/Ενα Πχ.


                    For i = 0 To 9
                        For j = 0 To 9
                            ' A pair is compared only when the slot i values are not all blank;
                            ' one match anywhere sets BrEp and ends both loops.
                            If Trim(Kini(2).Iproslipsi(i) & Kini(2).Iapoxorisi(i) & Kini(1).Iproslipsi(i) & Kini(1).Iapoxorisi(i)) <> "" Then
                                If Kini(2).Iproslipsi(i) = Kini(1).Iproslipsi(j) And Kini(2).Iapoxorisi(i) = Kini(1).Iapoxorisi(j) Then
                                    BrEp = 1 : Exit For
                                End If
                            End If
                        Next j
                        If BrEp Then Exit For
                    Next i

                    ' No shared pair, so the row is handled as a new period with the same
                    ' departure and year tests as the first row.
                    If BrEp = 0 Then

                        Apox = ""
                        For i = 9 To 0 Step -1
                            If Kini(1).Iproslipsi(i) <> "" Then
                                If Kini(1).Iapoxorisi(i) <> "" Then
                                    If Val(Mid$(Kini(1).Iapoxorisi(i), 1, 4)) = CStr(Val(PrtBibAd.Etos.Text)) Then
                                        Apox = Kini(1).Iapoxorisi(i)
                                    End If
                                End If
                                Exit For
                            End If
                        Next i

                        If Apox <> "" Then
                            Kini(1).Kmonth = Val(Mid$(Apox, 5, 2))
                            Kini(1).Kapod = 7
                        Else
                            Kini(1).Kmonth = 12
                            Kini(1).Kapod = 6
                        End If


                        If (Apox = "" Or Mid$(Apox, 1, 4) >= CStr(Val(PrtBibAd.Etos.Text))) And Mid$(Kini(1).Iproslipsi(0), 1, 4) <= CStr(Val(PrtBibAd.Etos.Text)) Then

                            CalcDays(Kini(1), Hm, Hm1, False, True, False, False, False, False, False, False)
                            Dad = Dad + RoundNum(Hm / 1000, 0)

                        End If
                    End If

                    ' The current row becomes the base for comparing the next one.
                    Kini(2) = Kini(1)
                Loop Until (0 = 1)

                ' The loop above leaves only at EOF, so the bookmark is needed to return to the
                ' start.
                RsKin.Bookmark = Lasti

            End If

            ' Walks every row from the first; only Kapod 3, 4, 6 and 7 contribute.
            Do


                ' Breiki Lad,eaap,ypolEA,Ypolemma pou enta3e sto FbPr p.x Metaf ktl.

                If RsKin.Fields(4).Value = 3 Or RsKin.Fields(4).Value = 4 Or RsKin.Fields(4).Value = 6 Or RsKin.Fields(4).Value = 7 Then

                    ' Αντικατασταση? το kapod ==4 Or == 3 o,τε TEST Αλλαγη=ΠΕΤΑΓΑΜΑ


                    Kini(0).Ccode = RsKin.Fields(0).Value
                    Kini(0).Ecode = RsKin.Fields(1).Value
                    Kini(0).Ketos = RsKin.Fields(2).Value
                    Kini(0).Kmonth = RsKin.Fields(3).Value
                    Kini(0).Kapod = RsKin.Fields(4).Value
                    ' Each contributing row is reloaded into Kini(0) and summed before its days
                    ' and Sapod are used.
                    LoadKinKin(Kini(0), 0, 0, 1, 1, 0, 0, 0, 1)
                    CalcKinSums(Kini(0))


                    ' AN DEN EINAI Epan. Ekporola


                    If Kini(0).Kapod <> 3 Then

                        ' Kapod 6 adds days to Lad(0), from CalcHmAdeias unless IcalcType is 2,
                        ' and otherwise from Khmeres over 1200 when Ipenth is set or 1000 when
                        ' not; IadEidSk = 1 divides by four on top.
                        If Kini(0).Kapod = 6 Then
                            If Kini(0).IcalcType <> 2 Then

                                CalcHmAdeias(Kini(0), 0, 1, AdIn)
                                Lad(0) = Lad(0) + RoundNum((IIf(Kini(0).IadEidSk = 1, AdIn(1) / 4, AdIn(1))), 0)
                            Else
                                If Kini(0).Ipenth Then
                                    Lad(0) = Lad(0) + RoundNum((IIf(Kini(0).IadEidSk = 1, Kini(0).Khmeres / 4800, Kini(0).Khmeres / 1200)), 0)
                                Else
                                    Lad(0) = Lad(0) + RoundNum((IIf(Kini(0).IadEidSk = 1, Kini(0).Khmeres / 4000, Kini(0).Khmeres / 1000)), 0)
                                End If
                            End If

                            ' Days held in It come off Lad(0) first: Lad(0) 10 and It 4000 leave
                            ' Lad(0) at 6, add six tenths of Sapod to AdApod(0) and clear It; with
                            ' It 12000, It drops to 2000 and Lad(0) becomes 0.
                            If It / 1000 < Lad(0) Then
                                Lad(0) = Lad(0) - It / 1000
                                AdApod(0) = AdApod(0) + RoundNum(Kini(0).Sapod * (Lad(0) / (Lad(0) + It / 1000)), 0)
                                It = 0
                            Else
                                It = (It / 1000 - Lad(0)) * 1000
                                Lad(0) = 0
                            End If

                        Else

                            ' Kapod 4 and 7 add to Lad(1), kept to three decimals, with the same
                            ' It offset feeding AdApod(1).
                            If Kini(0).Ipenth Then
                                Lad(1) = Lad(1) + Math.Round((Kini(0).Khmeres / 1200), 3)
                            Else
                                Lad(1) = Lad(1) + Math.Round((Kini(0).Khmeres / 1000), 3)
                            End If

                            If It / 1000 < Lad(1) Then
                                Lad(1) = Lad(1) - It / 1000
                                AdApod(1) = AdApod(1) + RoundNum(Kini(0).Sapod * (Lad(1) / (Lad(1) + It / 1000)), 0)
                                It = 0
                            Else
                                It = (It / 1000 - Lad(1)) * 1000
                                Lad(1) = 0
                            End If


                        End If
                    Else

                        ' Kapod 3 adds Sapod to both EaApod slots, cut only when Khmeres exceeds
                        ' the YpolEa left: YpolEa 2000 against Khmeres 5000 adds 40% and uses
                        ' YpolEa up, while YpolEa 0 adds it in full.
                        If YpolEa Then
                            If Kini(0).Khmeres > YpolEa Then
                                EaApod(0) = EaApod(0) + RoundNum(Kini(0).Sapod * (YpolEa / Kini(0).Khmeres), 0)
                                EaApod(1) = EaApod(1) + RoundNum(Kini(0).Sapod * (YpolEa / Kini(0).Khmeres), 0)

                                YpolEa = 0
                            Else
                                YpolEa = YpolEa - Kini(0).Khmeres
                                EaApod(0) = EaApod(0) + Kini(0).Sapod
                                EaApod(1) = EaApod(1) + Kini(0).Sapod

                            End If
                        Else
                            EaApod(0) = EaApod(0) + Kini(0).Sapod
                            EaApod(1) = EaApod(1) + Kini(0).Sapod

                        End If


                    End If
                End If

                RsKin.MoveNext()


                If RsKin.EOF Then Exit Do

                ' A change of Ecode between rows sets EpenthOn, which zeroes Dad at the end.
                If LastEcod <> RsKin.Fields(1).Value Then EpenthOn = True
                LastEcod = RsKin.Fields(1).Value

            Loop Until RsKin.EOF

        End If
        ' The last row supplies the codes for GetNextYearAd, which from 2021 on receives the
        ' amount and day arrays.
        RsKin.MoveLast()

        If Val(PrtBibAd.Etos.Text) >= 2021 Then GetNextYearAd(RsKin.Fields(0).Value, RsKin.Fields(1).Value, Val(PrtBibAd.Etos.Text), AdApod, EaApod, Lad)
        RsKin.Close()
        If EpenthOn Then Dad = 0
        ' EaApod(0) is cut to the share matching Lad(0): against Dad when Dad is set, Lad(0) is
        ' below it and Lad(1) is nonzero, or against Lad(0) + Lad(1) when Dad is zero; e.g. Dad 0,
        ' Lad(0) 6, Lad(1) 4 and 50000 give 30000.
        If Dad Then
            If Lad(0) < Dad And Lad(1) <> 0 Then EaApod(0) = RoundNum(EaApod(0) * (Lad(0) / Dad), 0)
        Else
            If Lad(0) + Lad(1) Then EaApod(0) = RoundNum(EaApod(0) * (Lad(0) / (Lad(0) + Lad(1))), 0)
        End If

        ' In this loop both slots grow by the same amounts, so EaApod(1) becomes the part not
        ' given to EaApod(0), e.g. 50000 − 30000 = 20000.
        EaApod(1) = EaApod(1) - EaApod(0)

        ' When only AdApod(1) holds an amount, all of EaApod moves to slot 1 and slot 0 is left at
        ' zero.
        If AdApod(1) <> 0 And AdApod(0) = 0 And EaApod(0) <> 0 Then EaApod(1) = EaApod(1) + EaApod(0) : EaApod(0) = 0

        Exit Sub


    End Sub
End Class
