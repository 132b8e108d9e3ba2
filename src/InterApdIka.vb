''' <summary>
''' Reads the statement type and period from the first line of the export file, logs in to the IKA
''' web portal with stored credentials, opens a submission period and brings up the upload page.
''' Load sizes the form and calls SendData, which parses the file and starts navigation. Every later
''' step runs from WebView_LoadCompleted, which tells pages apart by URL and uses LgnSnt, FrstPg and
''' CntNo so that each step fires only once. A popup raised by the upload page is moved into the
''' second browser control, and Zord with FixOrder decides which of the two controls is visible on
''' top.
''' </summary>
Public Class InterApdIka
    ''' <summary>
    ''' ApdType is the statement type digit from the export file, with 4 folded into 2; ApoMhn,
    ''' EosMhn and Etos are the period months and year that are typed into the open-period dialog.
    ''' </summary>
    Private ApdType As Byte, ApoMhn As Short, EosMhn As Short
    Private Etos As Short, Zord As Byte, Buffer As String
    ''' <summary>
    ''' Flags shared across LoadCompleted calls: LgnSnt stops the login form being filled twice,
    ''' FrstPg stops the redirect to the submissions page repeating, and CntNo counts the
    ''' submissions-page steps already done (0, 1, then 2 when finished).
    ''' </summary>
    Private CntNo As Byte, FrstPg As Boolean, FrstTm As Boolean, LgnSnt As Boolean
    Private ElemArr() As EO.WebBrowser.DOM.Element, Elem As EO.WebBrowser.DOM.Element
    '**************************************************************
    '** Diataksi toy Z order ton WebControls
    '**************************************************************
    Private Sub FixOrder()
        ' Zord 0 shows the main portal control and Zord 1 shows the popup control; any other value
        ' leaves the stacking unchanged.
        Select Case Zord
            Case Is = 0
                WebCtrl.BringToFront()
                WebCtrlApod.SendToBack()
            Case Is = 1
                WebCtrl.SendToBack()
                WebCtrlApod.BringToFront()
        End Select
    End Sub
    '**************************************************************
    '** Kleisimo entolis Exit stin forma
    '**************************************************************
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub
    '**************************************************************
    '** Pano sta xwmata apoboli parathirou stin forma
    '**************************************************************
    Private Sub InterApdIka_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub
    '**************************************************************
    '** Keyboard entoles stin forma
    '**************************************************************
    Private Sub InterApdIka_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub
    '**************************************************************
    '** Enallagi trexontos pediou (Mono an pz 2 selides oi APD)
    '**************************************************************
    Private Sub ChngPg_Click(sender As Object, e As EventArgs) Handles ChngPg.Click
        ' Toggles between the two controls, so a second click returns to the first view.
        If Zord = 0 Then Zord = 1 Else Zord = 0
        FixOrder()
    End Sub
    '**************************************************************
    '** Fortosi stin forma
    '**************************************************************
    Private Sub InterApdIka_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '** Orismos diastasis tis forma
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        ' The form gets four fifths of Main's size, plus a strip of one button height and 40 twips
        ' at the bottom, which matches the space that Resize reserves for the buttons.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
        Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(ExitBut.Height) + 40)
        '** Arxikopoiisi metavlitwn
        FrstPg = False : FrstTm = True : CntNo = 0 : LgnSnt = False
        ' Zord is reset before SendData starts navigation, so the main portal control is in front
        ' when the login page appears.
        Zord = 0 : FixOrder()
        '** Anadiksi trexontos web control
        WebCtrl.Focus()
        SendData()
    End Sub
    '**************************************************************
    '** Allagi diastaseon
    '**************************************************************
    Private Sub InterApdIka_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' Skipped while minimized, because the client height is then tiny and the computed browser
        ' heights would be negative.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        WebCtrl.Top = 0
        WebCtrl.Left = 0
        WebCtrl.Width = Me.ClientRectangle.Width
        ' Both browsers stop one button height plus 40 twips above the bottom, and the buttons are
        ' placed 20 twips higher than that bottom edge, so they sit inside the reserved strip.
        WebCtrl.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 40)
        '*
        WebCtrlApod.Top = 0
        WebCtrlApod.Left = 0
        WebCtrlApod.Width = Me.ClientRectangle.Width
        WebCtrlApod.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 40)
        '*
        ExitBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 20)
        ChngPg.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 20)
    End Sub
    '*******************************************************************************************
    '* Akirotiki lisitourgiki diadikasia apostolis arxeiou: \bin\FlExtName
    '* stin plateforma "apps.ika.gr"
    '*******************************************************************************************
    Private Sub SendData()
        Dim Clr As Byte
        '** Aiksisi error
        On Error GoTo FileNotFound
        ' Uses fixed file number 1, so no other file may be open under that number while this
        ' runs; any error jumps to FileNotFound.
        FileOpen(1, FlExtName, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
        '** Times arxeiou analoga me ton einai idiki
        If Not OikApd Then
            Buffer = Space(414)
        Else
            Buffer = Space(614)
        End If
        ' Only the first line of the file is read; the period fields are taken from it by fixed
        ' column positions.
        Buffer = LineInput(1)
        '** Periehomeno Arxeiou
        ApdType = Val(Mid(Buffer, 17, 1)) : If ApdType = 4 Then ApdType = 2
        If Not OikApd Then
            ' In the ordinary layout the from-month is at columns 325-326, the to-month at 331-332
            ' and the year at 333-336; Val gives 0 when these columns hold no digits.
            ApoMhn = Val(Mid(Buffer, 325, 2))
            EosMhn = Val(Mid(Buffer, 331, 2))
            Etos = Val(Mid(Buffer, 333, 4))
        Else
            ApoMhn = Val(Mid(Buffer, 530, 2))
            ' The OikApd layout holds a single month, so the period starts and ends in the same
            ' month.
            EosMhn = ApoMhn
            Etos = Val(Mid(Buffer, 532, 4))
        End If
        FileClose(1)
        ' Starts the navigation chain; the portal's redirect to its login page is then handled in
        ' WebView_LoadCompleted.
        WebView.LoadUrl("https://apps.ika.gr/eAPDsso")
        Exit Sub
        '* Testarisma error
FileNotFound:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        ' Closes file 1 on the error path as well, then closes the form, so no browser step is
        ' attempted.
        FileClose(1)
        Me.Close()
    End Sub
    '***************************************************************************************
    '* DOM Fortosi selidas
    '***************************************************************************************
    Private Sub WebView_LoadCompleted(ByVal sender As Object, ByVal e As EO.WebBrowser.LoadCompletedEventArgs) Handles WebView.LoadCompleted
        ' With Resume Next in the handler, a failing statement such as a click on a missing
        ' element is skipped after pending events are pumped, and the method carries on with the
        ' next line.
        On Error GoTo ElemNotFound
        If WebView.Url = "https://apps.ika.gr/eAccess/login.xhtml" And Not LgnSnt Then
            LgnSnt = True
            ' Backslashes and single quotes are escaped so the code and password can sit inside
            ' the quoted script literal; OikApd chooses which stored credential set is used.
            WebView.EvalScript("document.getElementsByName('j_username')[0].value = '" & Trim(IIf(Not OikApd, LbEktyp.IkaCode, LbOik.OikIcode)).Replace("\", "\\").Replace("'", "\'") & "';")
            WebView.EvalScript("document.getElementsByName('j_password')[0].value = '" & Trim(IIf(Not OikApd, LbEktyp.IkaPass, LbOik.OikIpass)).Replace("\", "\\").Replace("'", "\'") & "';")
            Elem = WebView.GetDOMWindow().document.getElementById("j_idt31")
            Elem.InvokeFunction("click")
        End If
        If WebView.Url = "https://apps.ika.gr/eAPDsso/faces/secureAll/index.xhtml" And Not FrstPg Then
            WebView.LoadUrl("https://apps.ika.gr/eAPDsso/faces/secureAdmin/submissions.xhtml")
            FrstPg = True
        End If
        ' Opens the new-period dialog and fills it in. When this block ends CntNo is 1 and the URL
        ' has not changed, so the next block runs in the same call.
        If WebView.Url = "https://apps.ika.gr/eAPDsso/faces/secureAdmin/submissions.xhtml" And CntNo = 0 Then
            Elem = WebView.GetDOMWindow().document.getElementById("j_idt87")
            Elem.InvokeFunction("click")
            Delay(2)
            '* Typos Apd
            If ApdType = 1 Then
                WebView.EvalScript("document.getElementById('openPeriodForm:statementTypeDlg').value = '01';")
            Else
                WebView.EvalScript("document.getElementById('openPeriodForm:statementTypeDlg').value = '04';")
            End If
            '* Idos (Tipo = Kanonikis)
            WebView.EvalScript("document.getElementById('openPeriodForm:submissiontTypeDlg').value = '1';")
            '* Mina Apo - Ews
            WebView.EvalScript("document.getElementById('openPeriodForm:submissionPeriodDlg').value = '" & IIf(ApoMhn <= 9, "0" & ApoMhn, ApoMhn) & "/" & Etos & "';")
            ' Months up to 9 get a leading zero, so month 3 becomes "03/" followed by Etos in both
            ' the from and the to field.
            WebView.EvalScript("document.getElementById('openPeriodForm:submissionPeriodDlgB').value = '" & IIf(EosMhn <= 9, "0" & EosMhn, EosMhn) & "/" & Etos & "';")
            Elem = WebView.GetDOMWindow().document.getElementById("openPeriodForm:j_idt138")
            Elem.InvokeFunction("click")
            CntNo += 1
        End If
        If WebView.Url = "https://apps.ika.gr/eAPDsso/faces/secureAdmin/submissions.xhtml" And CntNo = 1 Then
            FrstTm = False
            Delay(3)
            ' Clicks the control in the first row of the submissions table, which is expected to
            ' be the period just created. CntNo becomes 2, so neither submissions block runs
            ' again.
            Elem = WebView.GetDOMWindow().document.getElementById("submissionTable:0:j_idt67")
            Elem.InvokeFunction("click")
            CntNo += 1
            Exit Sub
        End If
        If WebView.Url = "https://apps.ika.gr/eAPDsso/faces/secureAdmin/uploadFile.xhtml" Then
            Elem = WebView.GetDOMWindow().document.getElementById("dsds:j_idt12_input")
            Elem.InvokeFunction("focus")
            ' SendKeys sends the Enter key to whichever window has focus, so the form must be
            ' active when the upload page finishes loading.
            SendKeys.SendWait("{ENTER}")
        End If
        Exit Sub
ElemNotFound:
        Application.DoEvents()
        Resume Next
    End Sub
    '***************************************************
    '* Prepei epeidi dimiourgei Prozumed Window
    '* i forma Upload sto faces/secureAdmin/uploadFile.xhtml
    '***************************************************
    Private Sub WebView_NewWindow(ByVal sender As Object, ByVal e As EO.WebBrowser.NewWindowEventArgs) Handles WebView.NewWindow
        On Error GoTo NoWinobj
        ' The old page in the secondary view is blanked before that control is handed the popup's
        ' view.
        WebViewApod.LoadUrl("about:blank")
        Delay(2)
        WebCtrlApod.WebView = e.WebView
        WebViewApod = e.WebView
        e.Accepted = True
        ' Brings the popup's control to the front; the ChngPg button switches back to the portal
        ' page.
        Zord = 1
        FixOrder()
        Exit Sub
NoWinobj:
        ' Any error in this handler is skipped line by line, so the popup is still accepted even
        ' if one step fails.
        Resume Next
    End Sub
End Class
