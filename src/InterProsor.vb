' Drives an embedded browser through a tax portal's deduction pages so that a declaration is
' filled in automatically. Load sizes the form and starts navigation; after that, every page load
' raises WebView_LoadCompleted, which works out the current step from the URL, clicks or fills the
' right elements, and lets the site's response trigger the next load. The fields FrstIn, OneFnd,
' ButFnd and FrstTm carry progress between loads, so each step acts only once. The values it
' enters come from LbEktyp, Lbprog and PopSelected, and closing the form logs out of any session.
Option Strict Off
Option Explicit On

Imports EO
Imports EO.WebBrowser
Imports EO.WebBrowser.DOM
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class InterProsor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts loads of the submit-flow page and is incremented only at the end of that branch: 0
    ''' means the submission type still has to be chosen, 1 means the amounts are filled in, and any
    ''' higher value does nothing.
    ''' </summary>
    Dim FrstTm As Byte

    ''' <summary>
    ''' FrstIn allows a single automatic login attempt, ButFnd records that a period button was
    ''' clicked, and OneFnd stops the redirect to the actor roles page from running twice.
    ''' </summary>
    Dim FrstIn, ButFnd, OneFnd As Boolean
    ''' <summary>
    ''' Scratch holders for DOM lookups, reused and overwritten by every step.
    ''' </summary>
    Dim ElemArr As EO.WebBrowser.DOM.Element()
    Dim Elem As EO.WebBrowser.DOM.Element

    ''' <summary>
    ''' BeginInvoke queues Close on the message loop, so the form closes after key processing has
    ''' returned rather than in the middle of it.
    ''' </summary>
    Private Sub Exodos()
        BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Returning True for Escape marks the key as handled so it is not passed on.
        If keyData = Keys.Escape Then
            ProcessCmdKey = True
            Exodos()
        End If
    End Function

    Private Sub InterProsor_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Sets the progress flags back to their start values, because the load handler relies on them
    ''' from the very first page load.
    ''' </summary>
    Private Sub InterProsor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        FrstIn = True
        FrstTm = 0
        ButFnd = False

        ' Sizes the form to four fifths of Main, measured in twips. The height also leaves room
        ' for the exit button plus a 40-twip margin.
        Me.Width = TwipsToPixelsX(4 * PixelsToTwipsX(Main.Width) / 5)
        Me.Height = TwipsToPixelsY(4 * PixelsToTwipsY(Main.Height) / 5 + PixelsToTwipsY(ExitBut.Height) + 40)
        Me.Top = TwipsToPixelsY(150)
        Me.Left = TwipsToPixelsX(350)

        SendData()
    End Sub

    ''' <summary>
    ''' Keeps the browser filling the client area above the exit button. Minimized windows are
    ''' skipped because their client size is not usable for layout.
    ''' </summary>
    Private Sub InterProsor_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        WebCtrl.Top = 0
        WebCtrl.Left = 0
        WebCtrl.Width = Me.ClientRectangle.Width
        ' Browser height is the client height minus the button height minus 40 twips. The button
        ' sits 20 twips above the bottom edge, which leaves a 20-twip gap on each side of it.
        WebCtrl.Height = TwipsToPixelsY(PixelsToTwipsY(Me.ClientRectangle.Height) - PixelsToTwipsY(ExitBut.Height) - 40)

        ExitBut.Top = TwipsToPixelsY(PixelsToTwipsY(Me.ClientRectangle.Height) - PixelsToTwipsY(ExitBut.Height) - 20)
    End Sub


    ''' <summary>
    ''' Only starts the first navigation; every later step runs in WebView_LoadCompleted. A failure
    ''' shows the error text and closes the form.
    ''' </summary>
    Private Sub SendData()

        On Error GoTo Err_

        OneFnd = False
        WebView.LoadUrl("http://www1.gsis.gr/taxisnet/deduction")

        Exit Sub
Err_:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()

    End Sub

    ''' <summary>
    ''' Escapes text for use inside a single-quoted JavaScript literal. Backslashes are doubled
    ''' first so the escapes added afterwards are not doubled again; for example O'Neil becomes
    ''' O\'Neil. Nothing becomes an empty string.
    ''' </summary>
    Private Function JsText(ByVal Txt As String) As String
        If Txt Is Nothing Then Return ""
        Return Txt.Replace("\", "\\").Replace("'", "\'").Replace(vbCr, "\r").Replace(vbLf, "\n")
    End Function

    ''' <summary>
    ''' Runs once per completed page load and acts as a state machine keyed on the URL. Several
    ''' independent If blocks can fire on the same load, and the Exit Sub statements decide which
    ''' later ones are skipped.
    ''' </summary>
    Private Sub WebView_LoadCompleted(sender As Object, e As EO.WebBrowser.LoadCompletedEventArgs) Handles WebView.LoadCompleted
        On Error GoTo Err_

        ' Compares only the URL prefix, so the login page matches whatever query string it
        ' carries.
        If Microsoft.VisualBasic.Left(WebView.Url, 39) = "https://login.gsis.gr/mylogin/login.jsp" Then
            ' Credentials are filled in and submitted only the first time. Any later return to the
            ' login page stops automation so the form does not keep resubmitting.
            If FrstIn Then
                FrstIn = False
                WebView.EvalScript("document.getElementsByName('username')[0].value = '" & JsText(Trim(LbEktyp.TaxisCode)) & "';")
                WebView.EvalScript("document.getElementsByName('password')[0].value = '" & JsText(Trim(LbEktyp.TaxisPass)) & "';")
                ElemArr = WebView.GetDOMWindow().document.getElementsByName("btn_login")
                ElemArr(0).InvokeFunction("click")
            Else
                Exit Sub
            End If
        End If

        ' And binds tighter than Or, so this matches either the declaration types page when OneFnd
        ' is False and TypSend is 2, or the exact agent taxpayer list URL for any TypSend.
        If Microsoft.VisualBasic.Left(WebView.Url, 77) = "https://www1.gsis.gr/taxisnet/deduction/protected/displayDeclarationTypes.htm" And OneFnd = False And LbEktyp.TypSend = 2 _
           Or WebView.Url = "https://www1.gsis.gr/taxisnet/deduction/protected/displayAgentTaxpayerList.htm" Then

            OneFnd = True
            Select Case LbEktyp.TypSend
                Case 0, 2
                    WebView.LoadUrl("https://www1.gsis.gr/taxisnet/deduction/protected/displayActorRoles.htm")
                    Exit Sub
                Case 1
                    ' TypSend 1 enters TypAfm in the taxpayer search field and clicks the first
                    ' input with class navbtn. The results page is handled further down by its
                    ' query-string URL.
                    WebView.EvalScript("document.getElementsByName('taxpayerVatNumberPattern')[0].value = '" & JsText(LbEktyp.TypAfm) & "';")
                    ElemArr = WebView.GetDOMWindow().document.getElementsByTagName("input")
                    For i = 0 To ElemArr.GetLength(0) - 1
                        If ElemArr(i).className = "navbtn" Then
                            ElemArr(i).InvokeFunction("click")
                            Exit For
                        End If
                    Next i
            End Select
        End If

        ' On the roles page, TypSend 0 clicks the individual choice and TypSend 2 clicks act-as;
        ' any other value clicks nothing.
        If WebView.Url = "https://www1.gsis.gr/taxisnet/deduction/protected/displayActorRoles.htm" Then
            If LbEktyp.TypSend = 0 Then
                ElemArr = WebView.GetDOMWindow().document.getElementsByName("_eventId_chooseIndividual")
                ElemArr(0).InvokeFunction("click")
            End If

            If LbEktyp.TypSend = 2 Then
                ElemArr = WebView.GetDOMWindow().document.getElementsByName("_eventId_chooseActAs")
                ElemArr(0).InvokeFunction("click")
            End If
        End If

        ' Clicks the first link whose text equals TypAfm exactly; if no link matches, no click
        ' happens and automation waits on this page.
        If WebView.Url = "https://www1.gsis.gr/taxisnet/deduction/protected/displayLegalEntitiesList.htm" Then
            ElemArr = WebView.GetDOMWindow().document.getElementsByTagName("a")
            For i = 0 To ElemArr.GetLength(0) - 1
                If ElemArr(i).innerText = LbEktyp.TypAfm Then
                    ElemArr(i).InvokeFunction("click")
                    Exit For
                End If
            Next i
        End If

        If Microsoft.VisualBasic.Left(WebView.Url, 103) = "https://www1.gsis.gr/taxisnet/deduction/protected/displayAgentTaxpayerList.htm?taxpayerVatNumberPattern" Then
            ElemArr = WebView.GetDOMWindow().document.getElementsByTagName("a")
            For i = 0 To ElemArr.GetLength(0) - 1
                If ElemArr(i).innerText = LbEktyp.TypAfm Then
                    ElemArr(i).InvokeFunction("click")
                    Exit For
                End If
            Next i
        End If


        'ΕΠΙΛΟΓΗ ΔΗΛΩΣΗΣ
        If Microsoft.VisualBasic.Left(WebView.Url, 77) = "https://www1.gsis.gr/taxisnet/deduction/protected/displayDeclarationTypes.htm" And FrstTm = 0 Then
            ' Skips straight to the period page for the year in EntEtos(0), for example year=2017.
            WebView.LoadUrl("https://www1.gsis.gr/taxisnet/deduction/protected/displayPeriodTypes.htm?declarationType=deductFMYTemporary&year=" & CType(Lbprog.EntEtos(0), String))
        End If

        ' The period and liability steps run only before the submit-flow page has been seen.
        If FrstTm = 0 Then
            'ΕΠΙΛΟΓΗ ΠΕΡΙΟΔΟΥ
            If Microsoft.VisualBasic.Left(WebView.Url, 72) = "https://www1.gsis.gr/taxisnet/deduction/protected/displayPeriodTypes.htm" Then
                ElemArr = WebView.GetDOMWindow().document.getElementsByTagName("input")
                For i = 0 To ElemArr.GetLength(0) - 1
                    If ElemArr(i).className = "navbtn" Then
                        ' Picks a period button by label: the month button when EntApo is 0, the
                        ' two-month button when EntEos minus EntApo is 1, and the six-month button
                        ' when it is 5. With EntApo 0 and EntEos 1 both of the first two tests
                        ' hold, so whichever matching button comes first in the DOM is clicked.
                        If (InStr(1, (ElemArr(i).outerHTML), "Μήνας", CompareMethod.Binary) <> 0 And Lbprog.EntApo = 0) _
                        Or (InStr(1, (ElemArr(i).outerHTML), "Δίμηνο", CompareMethod.Binary) <> 0 And Lbprog.EntEos - Lbprog.EntApo = 1) _
                        Or (InStr(1, (ElemArr(i).outerHTML), "Εξάμηνο", CompareMethod.Binary) <> 0 And Lbprog.EntEos - Lbprog.EntApo = 5) Then
                            ButFnd = True
                            ElemArr(i).InvokeFunction("click")
                            Exit For
                        End If
                    End If
                Next i
                ' Nothing matched, so the liabilities step is not attempted on this load.
                If ButFnd = False Then Exit Sub
            End If
            'ΠΟΙΑ ΥΠΟΒΟΛΗ
            If Microsoft.VisualBasic.Left(WebView.Url, 79) = "https://www1.gsis.gr/taxisnet/deduction/protected/displayLiabilitiesForYear.htm" Then
                ElemArr = WebView.GetDOMWindow().document.getElementsByTagName("div")
                For i = 0 To ElemArr.GetLength(0) - 1
                    If ElemArr(i).className = "navbtn" Then
                        If Microsoft.VisualBasic.Left(Trim(ElemArr(i).innerText), 7) = "Υποβολή" Then
                            ' Builds the period as a two-digit month, a slash and the year; EntEos
                            ' 3 with year 2017 gives "03/2017", and EntEos 12 gives "12/2017". The
                            ' first div whose text starts with the submit label and whose HTML
                            ' contains that period is clicked.
                            If InStr(1, (ElemArr(i).outerHTML), (IIf(Lbprog.EntEos <= 9, "0" & CType(Lbprog.EntEos, String), CType(Lbprog.EntEos, String)) & "/" & CType(Lbprog.EntEtos(0), String)), CompareMethod.Binary) <> 0 Then
                                ElemArr(i).InvokeFunction("click")
                                Exit For
                            End If
                        End If
                    End If
                Next i
                ' ButFnd is only ever set by the period step and is cleared only in Load.
                If ButFnd = False Then Exit Sub
            End If
        End If

        If Microsoft.VisualBasic.Left(WebView.Url, 65) = "https://www1.gsis.gr/taxisnet/deduction/protected/submit-flow.htm" Then
            ' PopSelected picks the declaration block: 1 uses submitType_1 and block B, 2 uses
            ' submitType_2 and block C, 3 uses submitType_6 and block D. The first load picks the
            ' type, and the load after it fills in the fields.
            If PopSelected = 1 Then
                If FrstTm = 0 Then
                    Elem = WebView.GetDOMWindow().document.getElementById("submitType_1")
                    Elem.InvokeFunction("click")
                End If
                ' Amounts are filled in only for years up to 2018.
                If FrstTm = 1 And Lbprog.EntEtos(0) <= 2018 Then
                    ' PrSum holds amounts in hundredths. Rows 0 and 1 are added together, divided
                    ' by 100 and formatted, so 100000 plus 23456 gives 1,234.56 under a culture
                    ' with comma grouping and a dot decimal point.
                    WebView.EvalScript("document.getElementsByName('declaration.document.content.blockB.bl1C3')[0].value = '" & Format((LbEktyp.PrSum(0, 0) + LbEktyp.PrSum(1, 0)) / 100#, "#,###,##0.00") & "';")
                    ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockB.bl1C3")
                    ' Calling onchange after setting each value lets the page's own change
                    ' handlers run for that field, which assigning through script alone does not
                    ' do.
                    ElemArr(0).InvokeFunction("onchange")
                    WebView.EvalScript("document.getElementsByName('declaration.document.content.blockB.bl1C4')[0].value = '" & Format((LbEktyp.PrSum(0, 1) + LbEktyp.PrSum(1, 1)) / 100#, "#,###,##0.00") & "';")
                    ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockB.bl1C4")
                    ElemArr(0).InvokeFunction("onchange")
                    WebView.EvalScript("document.getElementsByName('declaration.document.content.blockB.bl1C14')[0].value = '" & Format((LbEktyp.PrSum(0, 7) + LbEktyp.PrSum(1, 7)) / 100#, "#,###,##0.00") & "';")
                    ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockB.bl1C14")
                    ElemArr(0).InvokeFunction("onchange")
                    ' bl1C16 is filled with row 0, column 0 only when row 0 columns 2 and 3
                    ' together are not zero.
                    If (LbEktyp.PrSum(0, 2) + LbEktyp.PrSum(0, 3)) <> 0 Then
                        WebView.EvalScript("document.getElementsByName('declaration.document.content.blockB.bl1C16')[0].value = '" & Format((LbEktyp.PrSum(0, 0)) / 100#, "#,###,##0.00") & "';")
                        ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockB.bl1C16")
                        ElemArr(0).InvokeFunction("onchange")
                    End If
                    If LbEktyp.PrSum(1, 9) <> 0 Then
                        WebView.EvalScript("document.getElementsByName('declaration.document.content.blockB.bl4C3')[0].value = '" & Format((LbEktyp.PrSum(1, 9)) / 100#, "#,###,##0.00") & "';")
                        ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockB.bl4C3")
                        ElemArr(0).InvokeFunction("onchange")
                        WebView.EvalScript("document.getElementsByName('declaration.document.content.blockB.bl4C4')[0].value = '" & Format((LbEktyp.PrSum(1, 10)) / 100#, "#,###,##0.00") & "';")
                        ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockB.bl4C4")
                        ElemArr(0).InvokeFunction("onchange")
                    End If
                End If
            End If


            If PopSelected = 2 Then
                If FrstTm = 0 Then
                    Elem = WebView.GetDOMWindow().document.getElementById("submitType_2")
                    Elem.InvokeFunction("click")
                End If
                If FrstTm = 1 And Lbprog.EntEtos(0) <= 2018 Then
                    WebView.EvalScript("document.getElementsByName('declaration.document.content.blockC.cl1C4')[0].value = '" & Format((LbEktyp.PrSum(2, 0)) / 100#, "#,###,##0.00") & "';")
                    ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockC.cl1C4")
                    ElemArr(0).InvokeFunction("onchange")
                End If
            End If

            ' Unlike types 1 and 2, the year limit here also stops the type from being chosen, so
            ' in later years type 3 does nothing on this page.
            If PopSelected = 3 And Lbprog.EntEtos(0) <= 2018 Then
                If FrstTm = 0 Then
                    Elem = WebView.GetDOMWindow().document.getElementById("submitType_6")
                    Elem.InvokeFunction("click")
                End If

                If FrstTm = 1 Then
                    WebView.EvalScript("document.getElementsByName('declaration.document.content.blockD.dl1C4')[0].value = '" & Format((LbEktyp.PrSum(3, 0)) / 100#, "#,###,##0.00") & "';")
                    ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockD.dl1C4")
                    ElemArr(0).InvokeFunction("onchange")
                    WebView.EvalScript("document.getElementsByName('declaration.document.content.blockD.dl1C5')[0].value = '" & Format((LbEktyp.PrSum(3, 1)) / 100#, "#,###,##0.00") & "';")
                    ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockD.dl1C5")
                    ElemArr(0).InvokeFunction("onchange")
                    ' The columns are not in field order: dl1C5 to dl1C10 take row 3 columns 1, 4,
                    ' 2, 5, 3 and 6 in that order.
                    WebView.EvalScript("document.getElementsByName('declaration.document.content.blockD.dl1C6')[0].value = '" & Format((LbEktyp.PrSum(3, 4)) / 100#, "#,###,##0.00") & "';")
                    ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockD.dl1C6")
                    ElemArr(0).InvokeFunction("onchange")
                    WebView.EvalScript("document.getElementsByName('declaration.document.content.blockD.dl1C7')[0].value = '" & Format((LbEktyp.PrSum(3, 2)) / 100#, "#,###,##0.00") & "';")
                    ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockD.dl1C7")
                    ElemArr(0).InvokeFunction("onchange")
                    WebView.EvalScript("document.getElementsByName('declaration.document.content.blockD.dl1C8')[0].value = '" & Format((LbEktyp.PrSum(3, 5)) / 100#, "#,###,##0.00") & "';")
                    ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockD.dl1C8")
                    ElemArr(0).InvokeFunction("onchange")
                    WebView.EvalScript("document.getElementsByName('declaration.document.content.blockD.dl1C9')[0].value = '" & Format((LbEktyp.PrSum(3, 3)) / 100#, "#,###,##0.00") & "';")
                    ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockD.dl1C9")
                    ElemArr(0).InvokeFunction("onchange")
                    WebView.EvalScript("document.getElementsByName('declaration.document.content.blockD.dl1C10')[0].value = '" & Format((LbEktyp.PrSum(3, 6)) / 100#, "#,###,##0.00") & "';")
                    ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockD.dl1C10")
                    ElemArr(0).InvokeFunction("onchange")
                    ' dl1C11 is the total of row 3 columns 1 through 6. Column 0, which went to
                    ' dl1C4, is left out; for example 100, 200, 0, 0, 0 and 50 give 350, shown as
                    ' 3.50.
                    WebView.EvalScript("document.getElementsByName('declaration.document.content.blockD.dl1C11')[0].value = '" & Format((LbEktyp.PrSum(3, 1) + LbEktyp.PrSum(3, 2) + LbEktyp.PrSum(3, 3) + LbEktyp.PrSum(3, 4) + LbEktyp.PrSum(3, 5) + LbEktyp.PrSum(3, 6)) / 100#, "#,###,##0.00") & "';")
                    ElemArr = WebView.GetDOMWindow().document.getElementsByName("declaration.document.content.blockD.dl1C11")
                    ElemArr(0).InvokeFunction("onchange")
                End If

            End If
            ' This runs on every submit-flow load, including the one that follows the type click,
            ' which is how the second load reaches the filling step.
            FrstTm += 1

        End If
        Exit Sub
Err_:
        ' Any error in a step is skipped and execution carries on with the next statement, so a
        ' missing element does not stop the later If blocks.
        Resume Next
    End Sub

    Private Sub InterProsor_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Logout is requested only when the view is not on the login page. Delay(3) runs before
        ' this handler returns, so closing waits on it.
        If Microsoft.VisualBasic.Left(WebView.Url, 39) <> "https://login.gsis.gr/mylogin/login.jsp" Then
            WebView.LoadUrl("https://www1.gsis.gr/taxisnet/deduction/logout.htm")
            Delay(3)
        End If
    End Sub

    ''' <summary>
    ''' Calls the base class Dispose once the form has closed.
    ''' </summary>
    Private Sub InterProsor_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub

End Class
