' Drives an embedded browser through a login, then fills in a new obligation on a web form with
' rows taken from the module-level TsayErg and TsayApod arrays, leaving the page on screen for
' printing. Load sizes the form and calls SendData, which resets the stage flags and opens the
' login page. WebBr_DocumentComplete then fills the credentials once and, on reaching the home
' page, opens the obligation page and starts TsayTmr. Each timer tick advances one stage chosen by
' ObligPg. Print pages and new windows from WebBr(0) are shown in WebBr(1).
#Region "Imports"
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Win32
Imports MSHTML
#End Region
Partial Public Class InterTsay

#Region "Μεταβλητές Modul"
    Dim Buffer As String
    Dim ApdType As Byte
    Dim ApoMhn As Short
    Dim EosMhn As Short
    Dim Etos As Short
    Dim Sums(3) As Integer
    ''' <summary>
    ''' True only until the login form has been submitted once, so later loads of the login page are
    ''' not filled in again.
    ''' </summary>
    Dim TsayPg As Boolean
    ''' <summary>
    ''' Stage counter for TsayTmr_Tick: 0 opens a new obligation, 1 fills its header, 2 fills the
    ''' detail rows; SendData resets it to 0.
    ''' </summary>
    Dim ObligPg As Byte
    ''' <summary>
    ''' Index 0 is the main browser the user sees; index 1 receives print pages and pop-up windows.
    ''' Stays Nothing until Load fills it.
    ''' </summary>
    Dim WebBr() As AxSHDocVw.AxWebBrowser
#End Region

    Private Sub InterTsayr_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()

    End Sub

    Private Sub GoBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GoBack.Click

        WebBr(0).GoBack()

    End Sub

    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click

        WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)

    End Sub

    Private Sub InterTsay_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If


    End Sub

    Private Sub Exodos()

        ' Deferring Close with BeginInvoke lets the current key message finish processing before
        ' the form is torn down.
        BeginInvoke(New MethodInvoker(AddressOf Close))

    End Sub

    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case System.Windows.Forms.Keys.Escape
                ProcessCmdKey = True
                Exodos()
            Case Else
                ProcessCmdKey = MyBase.ProcessCmdKey(msg, keyData)

        End Select

    End Function

    Private Sub InterTsay_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ReDim WebBr(1)
        WebBr(0) = WebBr0
        WebBr(1) = WebBr1
        ' Width is Main's width less 400 twips; at 15 twips per pixel that is about 27 pixels
        ' narrower.
        Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Main.Width) - 400)
        ' Height is six sevenths of Main's height plus the print button and a 40 twip margin,
        ' leaving room for the button row under the browser.
        Me.Height = VB6.TwipsToPixelsY(6 * VB6.PixelsToTwipsY(Main.Height) / 7 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(100)

        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        GoBack.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(GoBack.Height) - 20)

        ' Must run after WebBr is filled, since SendData navigates WebBr(0).
        SendData()

    End Sub

    Private Sub InterTsay_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

        ' Resize can fire before Load has filled WebBr, and a minimized client area would give
        ' negative sizes.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Or WebBr Is Nothing Then Exit Sub
        WebBr(0).Top = 0
        WebBr(0).Left = 0
        WebBr(0).Width = Me.ClientRectangle.Width
        ' Browser fills the client area except a 40 twip strip holding the buttons, which sit 20
        ' twips above the bottom edge.
        WebBr(0).Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        GoBack.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(GoBack.Height) - 20)

    End Sub


    Private Sub TsayTmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TsayTmr.Tick

        'disable run-time error handling
        On Error GoTo TsayErrHndl
        ' Stage 0: the page reached from the home page is ready, so ask for a new obligation. The
        ' timer fires every 5 seconds, giving the page time to reload between stages.
        If WebBr(0).LocationURL = "https://www.tsay.gr/Obligation/Obligation.aspx" And ObligPg = 0 Then
            With CType(WebBr(0).Document, HTMLDocument)
                Dim Elem As HTMLButtonElement = .getElementsByName("newObligationsBtn").item
                Elem.click()
                ObligPg = ObligPg + 1

            End With


        ElseIf WebBr(0).LocationURL = "https://www.tsay.gr/Obligation/Obligation.aspx" And ObligPg = 1 Then
            ' Stage 1: choose the obligation type from TsayApd (0 to 3), then set period and year
            ' and add the first detail row. Any other TsayApd leaves the select unchanged.
            With CType(WebBr(0).Document, HTMLDocument)
                Dim x As Short

                For x = 0 To .all.length - 1
                    If .all.item(x).tagname = "SELECT" Then
                        If .all.item(x).name = "ObligationTypeID" Then
                            Select Case TsayApd
                                Case 0
                                    .all.item(x).value = "21ee2424-9c2e-497f-af45-bffec70bc604"
                                Case 1
                                    .all.item(x).value = "578f28c4-93c5-4c5f-8dbf-4b34f0e1fc64"
                                Case 2
                                    .all.item(x).value = "89f07ac1-ad39-4877-a2df-ef739fd27a0d"
                                Case 3
                                    .all.item(x).value = "c5342f15-29ec-432a-9d55-29d0e7fb9db4"
                            End Select
                            Exit For
                        End If
                    End If
                Next
                .getElementsByName("ObligationPeriod").item.value = TsayPeriod
                .getElementsByName("ObligationYear").item.value = TsayEtos
                Dim Elem As HTMLButtonElement = .getElementsByName("NewObligationDetailBtn").item
                Elem.click()
                ObligPg = ObligPg + 1

            End With


        ElseIf WebBr(0).LocationURL = "https://www.tsay.gr/Obligation/Obligation.aspx" And ObligPg = 2 Then
            ' Stopped first so no further tick re-enters while the rows are being filled; this is
            ' the last stage.
            TsayTmr.Enabled = False
            With CType(WebBr(0).Document, HTMLDocument)
                Dim x As Short
                Dim z As Integer

                ' z becomes the index, in the document's element collection, of the first row's
                ' InsuredCode input; every later field is found as an offset from it.
                For x = 0 To .all.length - 1
                    If .all.item(x).tagname = "INPUT" Then
                        If .all.item(x).name = "InsuredCode" Then
                            z = x
                            Exit For
                        End If
                    End If
                Next
                ' Each detail row spans 83 elements. For x = 2 the code field is at z+166, the
                ' button clicked after it at z+170, the select at z+178 and the amount at z+217.
                ' Empty TsayErg entries are skipped.
                For x = 0 To 199
                    If TsayErg(x) <> "" Then
                        With CType(WebBr(0).Document, HTMLDocument)
                            If .all.item(z + x * 83).name = "InsuredCode" Then
                                .all.item(z + x * 83).focus()
                                .all.item(z + x * 83).value = TsayErg(x)
                                .all.item(z + 4 + x * 83).click()
                                .all.item(z + 12 + x * 83).focus()
                                .all.item(z + 12 + x * 83).value = "3613865d-1f80-4ecc-8935-97372c12141a"
                                .all.item(z + 51 + x * 83).focus()
                                ' TsayApod holds hundredths, so 123456 becomes 1234.56 and 5
                                ' becomes 0.05, using the current culture's decimal separator.
                                .all.item(z + 51 + x * 83).value = Format(TsayApod(x) / 100, "#####0.00")
                                If x < 199 Then
                                    With CType(WebBr(0).Document, HTMLDocument)
                                        ' A new detail row is added only when another entry
                                        ' follows, so no blank row is left at the end.
                                        If TsayErg(x + 1) <> "" Then
                                            Dim Elem As HTMLButtonElement = .getElementsByName("NewObligationDetailBtn").item
                                            Elem.click()
                                        End If
                                    End With
                                End If
                            End If
                        End With
                    End If
                Next
            End With
        End If
        'wait for "Document" object to be available
Exit Sub
TsayErrHndl:
        ' Any error, for example a row or document not yet built, pumps pending messages and
        ' retries the same line until it succeeds.
        Application.DoEvents()
        Resume
        'restore run-time error handling
        On Error GoTo 0
    End Sub

    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr1.DocumentComplete, WebBr0.DocumentComplete
        Dim CurrentURL As String = eventArgs.URL.ToString()
        'disable run-time error handling
        On Error GoTo WebBrErrHndl
        ' Fills the login form once; clearing TsayPg stops a second submission if the login page
        ' loads again.
        If CurrentURL = "https://www.tsay.gr/Default.aspx?page=vwMemberLogin.ascx" And TsayPg = True Then
            Dim s As HTMLDocument = WebBr(0).Document
            s.getElementsByName("_ctl0:txtusername").item.value = TsayCode
            s.getElementsByName("_ctl0:txtpassword").item.value = TsayPass
            Dim Elem As HTMLButtonElement = s.getElementsByName("_ctl0:btnsubmit").item
            Elem.click()
            TsayPg = False

        End If
        ' Both schemes of the home page address count as a finished login. Only while ObligPg is
        ' 0, so later home page loads do not restart the sequence.
        If (CurrentURL = "https://www.tsay.gr/Default.aspx" Or CurrentURL = "http://www.tsay.gr/Default.aspx") And ObligPg = 0 Then
            WebBr(0).Navigate("https://www.tsay.gr/Obligation/Obligation.aspx")
            TsayTmr.Enabled = True
            TsayTmr.Interval = 5000

        End If

        ' 66 is the exact length of the print prefix. Matching print pages loaded elsewhere are
        ' loaded again in WebBr(1).
        If eventSender IsNot WebBr(1) AndAlso VB.Left(CurrentURL, 66) = "https://www.tsay.gr/Obligation/Actions/Obligation/PrintObligation/" Then
            WebBr(1).Navigate(CurrentURL)

        End If
Exit Sub
WebBrErrHndl:
        ' Error 91, a missing object such as an absent element or Document, skips only that
        ' statement. Any other error is reported and closes the form after the handler returns.
        If VB.Err.Number = 91 Then

            Resume Next
        Else
            MsgBox(VB.Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ")
            BeginInvoke(New MethodInvoker(AddressOf Close))

        End If
    End Sub

    Private Sub SendData()

        'disable run-time error handling
        On Error GoTo Sendang_err
        ' Resetting both flags makes a fresh login and obligation sequence start from stage 0.
        TsayPg = True
        ObligPg = 0
        WebBr(0).Navigate("https://www.tsay.gr/Default.aspx?page=vwMemberLogin.ascx")


Sendang_exit:
        Exit Sub

Sendang_err:
        MsgBox(VB.Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ")
        Close()
        Resume Sendang_exit

    End Sub

    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2

        'disable run-time error handling
        On Error GoTo OnNewWinr0_err
        ' Handing over WebBr(1)'s browser object makes any pop-up requested by WebBr(0) open
        ' inside WebBr(1) rather than in a separate window.
        eventArgs.ppDisp = WebBr(1).Application

        'restore run-time error handling
        On Error GoTo 0
        Exit Sub


OnNewWinr0_err:
        ' Any failure while redirecting is ignored, and the pop-up then proceeds without this
        ' redirection.
        Resume Next

    End Sub
End Class
