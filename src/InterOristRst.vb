' Drives an embedded EO.WebBrowser view through the tax portal's login and navigation steps, so
' the user reaches the submission page and can upload the final file whose path is shown in
' FileName. Load sizes the form and calls SendData, which checks that the file exists and opens
' the portal. From then on each LoadCompleted looks at the current URL and performs the next step:
' fill in the credentials, pick a role, pick the taxpayer by number, then open the chosen
' submission. Each click or load fires the handler again. FrstIn and FrstTm stop one-time steps
' from repeating. A second view (WebViewFrst) takes pop-up windows and a separate deduction flow,
' and the buttons swap which browser control is in front.
Option Strict Off
Option Explicit On
Imports EO
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class InterOristRst
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' ButFnd becomes True once a period button is clicked in the deduction flow, and nothing shown
    ''' resets it during the form's life. FrstIn limits credential filling to the first login page.
    ''' FrstTm limits the monthly site's console redirect to the first arrival.
    ''' </summary>
    Dim ButFnd As Boolean, FrstIn As Boolean, FrstTm As Boolean
    Dim Zord As Byte
    ''' <summary>
    ''' Every handler reuses ElemArr for DOM query results, so its contents only hold until the next
    ''' query.
    ''' </summary>
    Dim ElemArr(), Elem As EO.WebBrowser.DOM.Element

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
        Return
    End Sub

    Private Sub InterOristRst_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Deletes both the file and its name with the last four characters removed (for
        ' "C:\x\out.zip" that is "C:\x\out"), so neither copy is left behind after the form
        ' closes.
        If Dir(Microsoft.VisualBasic.Left(Lbmodule.FlExtName, Len(Lbmodule.FlExtName) - 4), FileAttribute.Normal) <> "" Then Kill(Microsoft.VisualBasic.Left(Lbmodule.FlExtName, Len(Lbmodule.FlExtName) - 4))
        If Dir(Lbmodule.FlExtName, FileAttribute.Normal) <> "" Then Kill(Lbmodule.FlExtName)
        ' Only the first 39 characters are compared, so any login page address with a query string
        ' still counts as logged out. Any other page means a session is open, and the matching
        ' site's logout is requested before the form goes away.
        If Microsoft.VisualBasic.Left(WebView.Url, 39) <> "https://login.gsis.gr/mylogin/login.jsp" Then
            'Aposyndesh apo thn selida
            If Lbmodule.InterYear <= 2018 Or Lbmodule.InterMonth = 0 Then
                WebView.LoadUrl("https://www1.gsis.gr/sgsisapps/apcpriv/logout.htm")
            Else
                WebView.LoadUrl("https://www1.aade.gr/sgsisapps/apcmonthly/logout.htm")
            End If
            Lbmodule.Delay(3) 'kathysterhsh gia na teriazei

        End If

        ' Dispose runs after the delay so the logout request has had time to be sent from the
        ' still-alive view.
        Call Me.Dispose()
    End Sub

    Private Sub FileName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FileName.Enter
        ' Selecting the whole path on entry lets a single CTRL-C copy it, as the tooltip tells the
        ' user.
        FileName.SelectionStart = 0
        FileName.SelectionLength = Len(FileName.Text)
    End Sub


    Private Sub InterOristRst_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyPreview is on, so this fires whichever control has focus.
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True 'αποφυγη επαναληψης πατηματος του esc
            Me.Close()
        End If
    End Sub

    Private Sub InterOristRst_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        FileName.AutoSize = False
        FileName.Height = 18
        ToolTip1.SetToolTip(FileName, "Πατήστε CTRL-C για αντιγραφή του αρχείου καί CTRL-V για επικόλληση στην σελίδας του ΙΚΑ στο πεδίο Αρχείο προς αποστολή")
        With Me
            .Top = VB6.TwipsToPixelsY(150) : .Left = VB6.TwipsToPixelsX(350)
            ' The form is four fifths of Main's size, plus room for the button row. At 15 twips
            ' per pixel, a Main 1000 px wide gives 15000 twips, then 12000 twips, then 800 px.
            .Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5) : .Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(ExitBut.Height) + 40)
        End With

        ' The main view's control starts in front. The second view stays behind until a pop-up or
        ' a button brings it forward.
        WebCtrl.BringToFront()
        WebCtrlFrst.SendToBack()

        ' Navigation starts here. Everything after the first page load happens in
        ' WebView_LoadCompleted.
        Call Me.SendData()
    End Sub


    Private Sub InterOristRst_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Return
        End If


        WebCtrl.Top = 0 : WebCtrl.Left = 0
        WebCtrl.Width = Me.ClientRectangle.Width
        ' Both browser controls stop 40 twips above the exit button's height from the bottom. That
        ' leaves a strip for the buttons, the label and FileName.
        WebCtrl.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 40)

        WebCtrlFrst.Top = 0 : WebCtrlFrst.Left = 0
        WebCtrlFrst.Width = Me.ClientRectangle.Width
        WebCtrlFrst.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 40)


        ' Each bottom-row control is placed so its bottom edge sits 20 twips above the client
        ' bottom. FrstPg, FlSend and PdfApod use ExitBut's height so all four line up.
        ExitBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 20)

        FrstPg.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 20)
        FlSend.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 20)
        PdfApod.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 20)

        Lbl.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(Lbl.Height) - 20)
        FileName.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(FileName.Height) - 20)

    End Sub

    Private Sub SendData()
        On Error GoTo MErr

        ' Dir returns an empty string for a missing file. The form then shows the company code and
        ' loads nothing, so the portal flow never starts.
        If Dir(Lbmodule.FlExtName, FileAttribute.Normal) = "" Then
            MsgBox("To αρχείο οριστικής δεν υπάρχει. (Εταιρεία:" & LbEktyp.CompCode & ")", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") : GoTo Proc_Exit
        End If

        FileName.Text = Lbmodule.FlExtName

        ' Both flags are reset before the first load so that LoadCompleted fills in the
        ' credentials once and does the monthly redirect once. A month of 0 or an early year picks
        ' the yearly site, and any other year picks the monthly site.
        FrstIn = True : FrstTm = True
        'thn akoloyjh kinhsh thn ektelei meta to loading page
        If Lbmodule.InterYear <= 2018 Or Lbmodule.InterMonth = 0 Then
            WebView.LoadUrl("https://www1.gsis.gr/sgsisapps/apcpriv/")
        Else
            WebView.LoadUrl("https://www1.aade.gr/sgsisapps/apcmonthly/protected/displayConsole.htm")
        End If

        GoTo Proc_Exit
' Any error shows its description and closes the form, which still runs the FormClosing cleanup
' and logout.
MErr:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Call Me.Close()
Proc_Exit:
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Runs after every page load in WebView. Each block tests the URL and, when it matches, clicks
    ''' or loads something, which triggers the next load and re-enters here. Unrecognised pages do
    ''' nothing and leave the user to act.
    ''' </summary>
    Private Sub WebView_LoadCompleted(sender As Object, e As WebBrowser.LoadCompletedEventArgs) Handles WebView.LoadCompleted
        On Error GoTo MErr
        Dim s As Integer
        ' The portal redirects here when no session exists. The stored credentials have backslash
        ' and single quote escaped so they stay inside the JavaScript string literal: a password
        ' a'b becomes 'a\'b'. On later visits to the login page, such as after rejected
        ' credentials, the handler exits instead of retrying in a loop.
        If Microsoft.VisualBasic.Left(WebView.Url, 39) = "https://login.gsis.gr/mylogin/login.jsp" Then
            If FrstIn Then
                FrstIn = False
                WebView.EvalScript("document.getElementsByName('username')[0].value = '" & Replace(Replace(Trim(LbEktyp.TaxisCode), "\", "\\"), "'", "\'") & "';")  'Πληκτρολογηση Username
                WebView.EvalScript("document.getElementsByName('password')[0].value = '" & Replace(Replace(Trim(LbEktyp.TaxisPass), "\", "\\"), "'", "\'") & "';") 'Πληκτρολογηση Password
                ElemArr = WebView.GetDOMWindow().document.getElementsByName("btn_login")
                ElemArr(0).InvokeFunction("click")
            Else : Exit Sub
            End If
        End If

        If Lbmodule.InterYear <= 2018 Or Lbmodule.InterMonth = 0 Then
            ' And binds tighter than Or, so this reads as the agent list page, or the console page
            ' when TypSend is not 1.
            If WebView.Url = "https://www1.gsis.gr/sgsisapps/apcpriv/protected/displayAgentTaxpayerList.htm" _
                Or WebView.Url = "https://www1.gsis.gr/sgsisapps/apcpriv/protected/displayConsole.htm" And LbEktyp.TypSend <> 1 Then

                Select Case LbEktyp.TypSend
                    Case 2, 0
                        ' Arriving at the console raises the shared LbEktyp.TypSend value itself,
                        ' turning 0 into 1 and 2 into 3, and the roles page below acts on that new
                        ' value.
                        If WebView.Url = "https://www1.gsis.gr/sgsisapps/apcpriv/protected/displayConsole.htm" Then LbEktyp.TypSend += 1  'Allagh typoy apostolh apo A se Ι γιαοταν epeilekse Τυπος Αποστολής = APMOY
                        WebView.LoadUrl("https://www1.gsis.gr/sgsisapps/apcpriv/protected/displayActorRoles.htm")
                    Case 1 'Proswpikos Logariasmos - πληκτρολογηση Τοy afm se ena pref
                        ' Type 1 filters the agent's taxpayer list by TypAfm and clicks the first
                        ' input with class navbtn. The resulting URL carries the pattern as a
                        ' query and is handled by the prefix check further down.
                        WebView.EvalScript("document.getElementsByName('taxpayerVatNumberPattern')[0].value = '" & LbEktyp.TypAfm & "';")
                        ElemArr = WebView.GetDOMWindow().document.getElementsByTagName("input")
                        For s = 0 To ElemArr.GetLength(0) - 1
                            If ElemArr(s).className = "navbtn" Then ElemArr(s).InvokeFunction("click") : Exit For
                        Next
                End Select

            End If

            If WebView.Url = "https://www1.gsis.gr/sgsisapps/apcpriv/protected/displayActorRoles.htm" Then
                Select Case LbEktyp.TypSend
                    ' TypSend 0 and 1 act as an individual. Type 2 clicks the act-as button, and
                    ' type 3 calls submit on that same element instead.
                    Case 0, 1
                        ElemArr = WebView.GetDOMWindow().document.getElementsByName("_eventId_chooseIndividual")
                        ElemArr(0).InvokeFunction("click")
                    Case 2
                        ElemArr = WebView.GetDOMWindow().document.getElementsByName("_eventId_chooseActAs")
                        ElemArr(0).InvokeFunction("click")
                    Case 3 'PLirevmeno
                        ElemArr = WebView.GetDOMWindow().document.getElementsByName("_eventId_chooseActAs")
                        ElemArr(0).InvokeFunction("submit")
                End Select
            End If

            If WebView.Url = "https://www1.gsis.gr/sgsisapps/apcpriv/protected/displayLegalEntitiesList.htm" Then
                ' Clicks the first link whose visible text equals TypAfm exactly. With no match
                ' nothing is clicked and the page stays put.
                ElemArr = WebView.GetDOMWindow().document.getElementsByTagName("a") 'βρεσ ολα τα HREF
                For s = 0 To ElemArr.GetLength(0) - 1
                    If ElemArr(s).innerText = LbEktyp.TypAfm Then ElemArr(s).InvokeFunction("click") : Exit For
                Next
            End If


            If Microsoft.VisualBasic.Left(WebView.Url, 102) = "https://www1.gsis.gr/sgsisapps/apcpriv/protected/displayAgentTaxpayerList.htm?taxpayerVatNumberPattern" Then 'isws nohxreiasto

                ElemArr = WebView.GetDOMWindow().document.getElementsByTagName("a") 'βρεσ ολα τα HREF
                For s = 0 To ElemArr.GetLength(0) - 1
                    If ElemArr(s).innerText = LbEktyp.TypAfm Then ElemArr(s).InvokeFunction("click") : Exit For
                Next

            End If

            If WebView.Url = "https://www1.gsis.gr/sgsisapps/apcpriv/protected/displayConsole.htm" Then
                ' InterLink picks the submission id (1 to 3) and the year goes into the query. Any
                ' other InterLink value leaves the console page open.
                Select Case Lbmodule.InterLink
                    Case 1 : WebView.LoadUrl("https://www1.gsis.gr/sgsisapps/apcpriv/protected/displaySubmissionDetails.htm?year=" & Lbmodule.InterYear & "&submissionId=apcPrivEp")
                    Case 2 : WebView.LoadUrl("https://www1.gsis.gr/sgsisapps/apcpriv/protected/displaySubmissionDetails.htm?year=" & Lbmodule.InterYear & "&submissionId=apcPrivBus")
                    Case 3 : WebView.LoadUrl("https://www1.gsis.gr/sgsisapps/apcpriv/protected/displaySubmissionDetails.htm?year=" & Lbmodule.InterYear & "&submissionId=apcPrivInt")
                End Select
            End If
        Else 'prokeitai gia ton neo trymo site logo 2019 onwards
            ' On the monthly site, SendData loads the console directly. For TypSend 2 the first
            ' arrival is sent on to the agent list instead. Exit Sub keeps the console block at
            ' the end from also loading a submission page in the same call.
            If WebView.Url = "https://www1.aade.gr/sgsisapps/apcmonthly/protected/displayConsole.htm" And FrstTm And LbEktyp.TypSend = 2 Then
                WebView.LoadUrl("https://www1.aade.gr/sgsisapps/apcmonthly/protected/displayAgentTaxpayerList.htm")
                FrstTm = False : Exit Sub
            End If

            If WebView.Url = "https://www1.aade.gr/sgsisapps/apcmonthly/protected/displayAgentTaxpayerList.htm" Then
                Select Case LbEktyp.TypSend
                    Case 2, 0
                        WebView.LoadUrl("https://www1.aade.gr/sgsisapps/apcmonthly/protected/displayActorRoles.htm") : FrstTm = False
                    Case 1 'Proswpikos Logariasmos - πληκτρολογηση Τοy afm se ena pref
                        WebView.EvalScript("document.getElementsByName('taxpayerVatNumberPattern')[0].value = '" & LbEktyp.TypAfm & "';")
                        ElemArr = WebView.GetDOMWindow().document.getElementsByTagName("input")
                        For s = 0 To ElemArr.GetLength(0) - 1
                            If ElemArr(s).className = "navbtn" Then ElemArr(s).InvokeFunction("click") : Exit For
                        Next
                End Select
            End If

            ' Only types 0 and 2 are handled here. Other TypSend values leave the roles page for
            ' the user.
            If WebView.Url = "https://www1.aade.gr/sgsisapps/apcmonthly/protected/displayActorRoles.htm" Then
                If LbEktyp.TypSend = 0 Then
                    ElemArr = WebView.GetDOMWindow().document.getElementsByName("_eventId_chooseIndividual")
                    ElemArr(0).InvokeFunction("click")
                End If
                If LbEktyp.TypSend = 2 Then
                    ElemArr = WebView.GetDOMWindow().document.getElementsByName("_eventId_chooseActAs")
                    ElemArr(0).InvokeFunction("click")
                End If
            End If

            If WebView.Url = "https://www1.aade.gr/sgsisapps/apcmonthly/protected/displayLegalEntitiesList.htm" Then
                ' DoEvents lets pending messages run before the link list is read from the page.
                Application.DoEvents()
                ElemArr = WebView.GetDOMWindow().document.getElementsByTagName("a") 'βρεσ ολα τα HREF
                For s = 0 To ElemArr.GetLength(0) - 1
                    If ElemArr(s).innerText = LbEktyp.TypAfm Then ElemArr(s).InvokeFunction("click") : Exit For
                Next
            End If


            If Microsoft.VisualBasic.Left(WebView.Url, 105) = "https://www1.aade.gr/sgsisapps/apcmonthly/protected/displayAgentTaxpayerList.htm?taxpayerVatNumberPattern" Then 'isws nohxreiasto

                ElemArr = WebView.GetDOMWindow().document.getElementsByTagName("a") 'βρεσ ολα τα HREF
                For s = 0 To ElemArr.GetLength(0) - 1
                    If ElemArr(s).innerText = LbEktyp.TypAfm Then ElemArr(s).InvokeFunction("click") : Exit For
                Next

            End If

            If WebView.Url = "https://www1.aade.gr/sgsisapps/apcmonthly/protected/displayConsole.htm" Then
                ' Same as the yearly site, but InterLink can also be 4, and the month goes into
                ' the query with the year.
                Select Case Lbmodule.InterLink
                    Case 1 : WebView.LoadUrl("https://www1.aade.gr/sgsisapps/apcmonthly/protected/displaySubmissionDetails.htm?month=" & Lbmodule.InterMonth & "&year=" & Lbmodule.InterYear & "&submissionId=apcmonPrivEp")

                    Case 2 : WebView.LoadUrl("https://www1.aade.gr/sgsisapps/apcmonthly/protected/displaySubmissionDetails.htm?month=" & Lbmodule.InterMonth & "&year=" & Lbmodule.InterYear & "&submissionId=apcmonPrivBus")

                    Case 3 : WebView.LoadUrl("https://www1.aade.gr/sgsisapps/apcmonthly/protected/displaySubmissionDetails.htm?month=" & Lbmodule.InterMonth & "&year=" & Lbmodule.InterYear & "&submissionId=apcmonPrivInt")

                    Case 4 : WebView.LoadUrl("https://www1.aade.gr/sgsisapps/apcmonthly/protected/displaySubmissionDetails.htm?month=" & Lbmodule.InterMonth & "&year=" & Lbmodule.InterYear & "&submissionId=apcmonSailors")

                End Select

                Application.DoEvents()

            End If
        End If


        GoTo Proc_Exit
MErr:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Call Me.Close()
Proc_Exit:
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Shows the main portal view over the second view.
    ''' </summary>
    Private Sub FlSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlSend.Click

        With WebCtrl
            .BringToFront()
        End With
        With WebCtrlFrst
            .SendToBack()
        End With

    End Sub

    ''' <summary>
    ''' Brings the second view forward, which shows the pop-up or deduction page last loaded there.
    ''' </summary>
    Private Sub PdfApod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PdfApod.Click
        With WebCtrlFrst
            .BringToFront()
        End With
        With WebCtrl
            .SendToBack()
        End With

    End Sub

    ''' <summary>
    ''' Resets FrstTm and opens the deduction pages in the second view, whose LoadCompleted then
    ''' picks the period and submission.
    ''' </summary>
    Private Sub FrstPg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FrstPg.Click
        FrstTm = True
        With WebCtrlFrst
            .BringToFront()
        End With
        With WebCtrl
            .SendToBack()
        End With
        WebViewFrst.LoadUrl("http://www1.gsis.gr/taxisnet/deduction")

    End Sub

    Private Sub WebViewFrst_LoadCompleted(sender As Object, e As EO.WebBrowser.LoadCompletedEventArgs) Handles WebViewFrst.LoadCompleted
        Dim Ndx As Integer
        ' On the period-type page this clicks the navbtn input that matches the period span. Month
        ' is chosen when EntApo is 0, two months when EntEos-EntApo is 1, and six months when it
        ' is 5. For example, EntApo 3 and EntEos 4 select the two-month button.
        If Microsoft.VisualBasic.Left(WebViewFrst.Url, 72) = "https://www1.gsis.gr/taxisnet/deduction/protected/displayPeriodTypes.htm" Then

            ElemArr = WebViewFrst.GetDOMWindow().document.getElementsByTagName("input")
            For Ndx = 0 To ElemArr.GetLength(0) - 1
                If ElemArr(Ndx).className = "navbtn" Then
                    If (InStr(1, ElemArr(Ndx).outerHTML, "Μήνας") <> 0 And Lbprog.EntApo = 0) Or (InStr(1, ElemArr(Ndx).outerHTML, "Δίμηνο") <> 0 And Lbprog.EntEos - Lbprog.EntApo = 1) Or (InStr(1, ElemArr(Ndx).outerHTML, "Εξάμηνο") <> 0 And Lbprog.EntEos - Lbprog.EntApo = 5) Then
                        ButFnd = True : ElemArr(Ndx).InvokeFunction("click") : Exit For
                    End If
                End If
            Next
            ' With no matching button the handler stops, and the user picks the period by hand.
            If Not ButFnd Then Exit Sub
        End If


        If Microsoft.VisualBasic.Left(WebViewFrst.Url, 79) = "https://www1.gsis.gr/taxisnet/deduction/protected/displayLiabilitiesForYear.htm" Then

            ElemArr = WebViewFrst.GetDOMWindow().document.getElementsByTagName("div")
            For Ndx = 0 To ElemArr.GetLength(0) - 1
                If ElemArr(Ndx).className = "navbtn" Then
                    If Microsoft.VisualBasic.Left(Trim(ElemArr(Ndx).innerText), 7) = "Υποβολή" Then
                        ' Builds a two-digit month followed by "/" and EntEtos(0): EntEos 4 gives
                        ' "04/", and 11 gives "11/". It then clicks the first "Υποβολή" div whose
                        ' HTML contains that text.
                        If InStr(1, ElemArr(Ndx).outerHTML, (IIf(Lbprog.EntEos <= 9, "0" & Lbprog.EntEos, CStr(Lbprog.EntEos)) & "/" & Lbprog.EntEtos(0))) <> 0 Then ElemArr(Ndx).InvokeFunction("click") : Exit For


                    End If
                End If
            Next
        End If


    End Sub

    ''' <summary>
    ''' Catches windows the portal opens, such as printouts. The old second view is blanked and
    ''' given three seconds, then the new view is attached to WebCtrlFrst and brought forward.
    ''' Assigning the WithEvents field WebViewFrst moves the Handles binding, so
    ''' WebViewFrst_LoadCompleted now follows the new view. Resume Next lets the remaining steps run
    ''' even if one of them fails.
    ''' </summary>
    Private Sub WebView_NewWindow(sender As Object, e As WebBrowser.NewWindowEventArgs) Handles WebView.NewWindow
        On Error GoTo MErr
        WebViewFrst.LoadUrl("about:blank")
        Lbmodule.Delay(3)
        WebCtrlFrst.WebView = e.WebView
        WebViewFrst = e.WebView
        e.Accepted = True
        WebCtrlFrst.BringToFront()
        WebCtrl.SendToBack()
        On Error GoTo 0
        Exit Sub
MErr:
        Resume Next
    End Sub
End Class
