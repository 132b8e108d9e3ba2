' Automates an online tax-deduction submission in an embedded browser, then deletes the prepared
' file when the window closes. Load sizes the window and calls SendData, which checks that the
' file exists and navigates. Each page load then reaches WebBr_DocumentComplete, which matches the
' page by its address. It fills in the login once, clicks the submit button on the liabilities
' page, and fills the amount fields on the submit page once. FindWebFld reads and writes those
' fields by moving a shared cursor, PosNo, forward through the page's elements.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Win32
Public Class InterOrist
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set when a button whose text starts with "Υποβολή" has been clicked; it lets later page
    ''' loads go on to the amount-filling step.
    ''' </summary>
    Dim ButFnd As Boolean
    Dim I As Integer
    ''' <summary>
    ''' Element index shared by all FindWebFld calls, so each call carries on from the last match;
    ''' setting it to -1 restarts the scan at the first element.
    ''' </summary>
    Dim PosNo As Integer
	''' <summary>
	''' Totals read back from the page in hundredths: index 0 holds the TAc1T field and index 1
	''' holds the tableA first-row c1 field.
	''' </summary>
	Dim Ssum(1) As Integer
	Dim Pos As Short
	''' <summary>
	''' Counts how many times the amounts have been filled; only a value of 0 lets the submit page
	''' be filled, so a reload does not fill it twice.
	''' </summary>
	Dim Tms As Byte
	Dim Mon As Byte
	''' <summary>
	''' True until the login form has been filled once; seeing the login page again closes the
	''' window instead of retrying.
	''' </summary>
	Dim FrstIn As Boolean
	
	Private Sub InterOrist_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Every failed Dir or Kill goes to Resume Next, so a file that is missing or locked never
		' stops the window from closing.
		On Error GoTo Errhand
		If Dir(FlExtName) <> "" Then Kill(FlExtName)
		' Removes the partner file as well: for a name like "a.txt.Zip" it also deletes "a.txt",
		' and for "a.txt" it also deletes "a.txt.Zip".
		If VB.Right(FlExtName, 3) = "Zip" Then
			If Dir(VB.Left(FlExtName, Len(FlExtName)-4)) <> "" Then Kill(VB.Left(FlExtName, Len(FlExtName)-4))
		Else
			Kill(FlExtName & ".Zip")
		End If
		On Error GoTo 0
		Dispose()
		Exit Sub
Errhand: 
		Resume Next 
    End Sub
    Private Sub Exodos()
        ' Queues Close to run after ProcessCmdKey has returned, instead of closing the form while
        ' its key handling is still running.
        BeginInvoke(CType(New MethodInvoker(AddressOf Close), MethodInvoker))
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Escape
                ' Returning True marks Escape as handled; every other key returns the function's
                ' default of False.
                ProcessCmdKey = True
                Exodos()
        End Select
    End Function
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click

        ' An empty insert at the end of the body is made before ExecWB opens the print dialog with
        ' the user prompt.
        WebBr.Document.Body.insertAdjacentHTML("BeforeEnd", "")
        WebBr.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)

    End Sub
    Private Sub FileName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FileName.Enter
        ' Selecting the whole path on entry lets Ctrl-C copy it in one step, as the tooltip
        ' describes.
        FileName.SelectionStart = 0
        FileName.SelectionLength = Len(FileName.Text)
    End Sub
    Private Sub InterOrist_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Close()
        End Select
    End Sub
    Private Sub InterOrist_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        FileName.AutoSize = False
        FileName.Height = 18
        ToolTip1.SetToolTip(FileName, "Πατήστε CTRL-C για αντιγραφή του αρχείου καί CTRL-V για επικόλληση στην σελίδας του ΙΚΑ στο πεδίο Αρχείο προς αποστολή")

        ' The window is four fifths of Main's size, plus room for the bottom row of controls.
        Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Main.Width) * 4 / 5)
        Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Main.Height) * 4 / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Top = VB6.TwipsToPixelsY(150)
        Left = VB6.TwipsToPixelsX(350)

        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        Lbl.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(Lbl.Height) - 20)
        FileName.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(FileName.Height) - 20)

        ButFnd = False
        SendData()
    End Sub
    Private Sub InterOrist_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        WebBr.Top = 0
        WebBr.Left = 0
        WebBr.Width = ClientRectangle.Width
        ' The browser fills the client area except a bottom strip 40 twips taller than the print
        ' button; the three bottom controls sit 20 twips above the lower edge.
        WebBr.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        Lbl.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(Lbl.Height) - 20)
        FileName.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(FileName.Height) - 20)

    End Sub
    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr.DocumentComplete

        Dim wbd As MSHTML.HTMLDocument

        Dim wb As String = eventArgs.URL.ToString
        On Error GoTo ErrHandler
        ' Each address check compares only the first characters of the loaded URL, so query
        ' strings and fragments after them do not matter.
        If VB.Left(wb, 39) = "https://login.gsis.gr/mylogin/login.jsp" Then
            If FrstIn Then
                FrstIn = False
                wbd = WebBr.Document
                wbd.getElementsByName("username").item(0).value = VB.Trim(LbEktyp.TaxisCode)
                wbd.getElementsByName("password").item(0).value = VB.Trim(LbEktyp.TaxisPass)
                Dim CtrlLog As MSHTML.HTMLButtonElement
                CtrlLog = wbd.getElementsByName("btn_login").item(0)
                CtrlLog.click()
            Else
                Close()
                Exit Sub
            End If
        End If

        If VB.Left(wb, 79) = "https://www1.gsis.gr/taxisnet/deduction/protected/displayLiabilitiesForYear.htm" Then
            wbd = WebBr.Document
            ' Scans every element for a DIV whose trimmed text begins with the button caption and
            ' clicks only the first one it finds.
            For I = 0 To wbd.all.length - 1
                If wbd.all.item(I).tagname = "DIV" Then
                    If VB.Left(VB.Trim(wbd.all.item(I).innertext), 7) = "Υποβολή" Then
                        ButFnd = True
                        wbd.all.item(I).click()
                        Exit For
                    End If
                End If
            Next I
            ' If no such button is found, the handler stops here and no amounts are filled.
            If Not ButFnd Then Exit Sub
        End If

        ' Tms = 0 limits the filling to the first time this page loads.
        If VB.Left(wb, 65) = "https://www1.gsis.gr/taxisnet/deduction/protected/submit-flow.htm" And Tms = 0 Then
            Delay(4)
            PosNo = -1
            Ssum(0) = 0
            Ssum(1) = 0
            ' In all three cases, nonzero values are written into the form's fields in document
            ' order. OrSum columns 3 and 4 go to the c5 and c6 fields, so no c4 field is written.
            ' Each case then reads TAc1T and, if it holds a value, may raise the first row of
            ' tableA.
            Select Case InterLink
                Case 1
                    'ΕΝΔ Λ0
                    If LbEktyp.OrSum(0, 0) <> 0 Then FindWebFld(WebBr, "rows[0].c1", LbEktyp.OrSum(0, 0))
                    If LbEktyp.OrSum(0, 1) <> 0 Then FindWebFld(WebBr, "rows[0].c2", LbEktyp.OrSum(0, 1))
                    If LbEktyp.OrSum(0, 2) <> 0 Then FindWebFld(WebBr, "rows[0].c3", LbEktyp.OrSum(0, 2))
                    If LbEktyp.OrSum(0, 3) <> 0 Then FindWebFld(WebBr, "rows[0].c5", LbEktyp.OrSum(0, 3))
                    If LbEktyp.OrSum(0, 4) <> 0 Then FindWebFld(WebBr, "rows[0].c6", LbEktyp.OrSum(0, 4))
                    'ΕΝΔ Λ1
                    If LbEktyp.OrSum(1, 0) <> 0 Then FindWebFld(WebBr, "rows[1].c1", LbEktyp.OrSum(1, 0))
                    If LbEktyp.OrSum(1, 1) <> 0 Then FindWebFld(WebBr, "rows[1].c2", LbEktyp.OrSum(1, 1))
                    If LbEktyp.OrSum(1, 2) <> 0 Then FindWebFld(WebBr, "rows[1].c3", LbEktyp.OrSum(1, 2))
                    If LbEktyp.OrSum(1, 3) <> 0 Then FindWebFld(WebBr, "rows[1].c5", LbEktyp.OrSum(1, 3))
                    If LbEktyp.OrSum(1, 4) <> 0 Then FindWebFld(WebBr, "rows[1].c6", LbEktyp.OrSum(1, 4))
                    FindWebFld(WebBr, "TAc1T", Ssum(0))
                    ' An empty or zero TAc1T leaves Ssum(0) at 0, and the tableA adjustment is
                    ' skipped.
                    If Ssum(0) <> 0 Then
                        ' The cursor is reset before the tableA field is read, because that field
                        ' can come before TAc1T in the page's element order.
                        PosNo = -1
                        FindWebFld(WebBr, "tableA[0].rows[0].c1", Ssum(1))
                        ' If the twelve OrDim amounts total more than TAc1T, the shortfall is
                        ' added to tableA. Example: TAc1T 10000, tableA 2000 and an OrDim total of
                        ' 13000 write 2000 + 3000 = 5000, which is shown as 50.00.
                        If LbEktyp.OrDim(0, 0) + LbEktyp.OrDim(1, 0) + LbEktyp.OrDim(2, 0) + LbEktyp.OrDim(3, 0) + LbEktyp.OrDim(4, 0) + LbEktyp.OrDim(5, 0) + LbEktyp.OrDim(6, 0) + LbEktyp.OrDim(7, 0) + LbEktyp.OrDim(8, 0) + LbEktyp.OrDim(9, 0) + LbEktyp.OrDim(10, 0) + LbEktyp.OrDim(11, 0) > Ssum(0) Then
                            PosNo = -1
                            FindWebFld(WebBr, "tableA[0].rows[0].c1", Ssum(1) + LbEktyp.OrDim(0, 0) + LbEktyp.OrDim(1, 0) + LbEktyp.OrDim(2, 0) + LbEktyp.OrDim(3, 0) + LbEktyp.OrDim(4, 0) + LbEktyp.OrDim(5, 0) + LbEktyp.OrDim(6, 0) + LbEktyp.OrDim(7, 0) + LbEktyp.OrDim(8, 0) + LbEktyp.OrDim(9, 0) + LbEktyp.OrDim(10, 0) + LbEktyp.OrDim(11, 0) - Ssum(0))
                        End If
                    End If

                Case 2
                    'ΚΥΡΙΑ
                    If LbEktyp.OrSum(0, 1) <> 0 Then FindWebFld(WebBr, "rows[0].c2", LbEktyp.OrSum(0, 1))
                    If LbEktyp.OrSum(0, 3) <> 0 Then FindWebFld(WebBr, "rows[0].c6", LbEktyp.OrSum(0, 3))
                    FindWebFld(WebBr, "TAc1T", Ssum(0))
                    If Ssum(0) <> 0 Then
                        PosNo = -1
                        FindWebFld(WebBr, "tableA[0].rows[0].c1", Ssum(1))
                        ' Same adjustment as above, but the amount compared with TAc1T is OrSum(0,
                        ' 1).
                        If LbEktyp.OrSum(0, 1) > Ssum(0) Then
                            PosNo = -1
                            FindWebFld(WebBr, "tableA[0].rows[0].c1", Ssum(1) + LbEktyp.OrSum(0, 1) - Ssum(0))
                        End If
                    End If

                Case 3
                    'ΦΟΡΤΩΜΕΝΑ
                    If LbEktyp.OrSum(0, 1) <> 0 Then FindWebFld(WebBr, "rows[0].c2", LbEktyp.OrSum(0, 1))
                    If LbEktyp.OrSum(0, 3) <> 0 Then FindWebFld(WebBr, "rows[0].c6", LbEktyp.OrSum(0, 3))
                    FindWebFld(WebBr, "TAc1T", Ssum(0))
                    If Ssum(0) <> 0 Then
                        PosNo = -1
                        FindWebFld(WebBr, "tableA[0].rows[0].c1", Ssum(1))
                        If LbEktyp.OrSum(0, 1) > Ssum(0) Then
                            PosNo = -1
                            FindWebFld(WebBr, "tableA[0].rows[0].c1", Ssum(1) + LbEktyp.OrSum(0, 1) - Ssum(0))
                        End If
                    End If

            End Select
            Tms = Tms + 1
            Exit Sub
        End If
        Exit Sub
ErrHandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Close()

    End Sub

    Private Sub SendData()

        On Error GoTo ErrHandler
        ' A missing file shows an error message that includes the company code and closes the
        ' window before any navigation.
        If Dir(FlExtName) = "" Then MsgBox("To αρχείο οριστικής δεν υπάρχει." & " (Εταιρεία:" & LbEktyp.CompCode & ")", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") : Close() : Exit Sub

        ' The path is shown so it can be copied into the site's upload field.
        FileName.Text = FlExtName
        Tms = 0
        Pos = -1
        Mon = 0
        FrstIn = True
        WebBr.Navigate("http://www1.gsis.gr/taxisnet/deduction")
        WebBr.Silent = True
        On Error GoTo 0
        Exit Sub
ErrHandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Close()

    End Sub
    ''' <summary>
    ''' A nonzero Result is written into the next INPUT whose name ends with FldName, and onchange
    ''' is fired. A zero Result is read back instead: the field's value is multiplied by 100, so
    ''' "150.25" becomes 15025.
    ''' </summary>
    Private Sub FindWebFld(ByVal WebBr As AxSHDocVw.AxWebBrowser, ByVal FldName As String, ByRef Result As Integer)
        On Error GoTo Errhand
        Dim wbd As MSHTML.HTMLDocument
        Dim WbFld As MSHTML.HTMLInputElement
        PosNo = PosNo + 1
        Do
NextFld:
            wbd = WebBr.Document

            If wbd.all.item(PosNo).tagname = "INPUT" Then
                ' Matching on the name's ending means "rows[0].c1" also matches an input named
                ' "tableA[0].rows[0].c1", so the call order and PosNo decide which one is reached
                ' first.
                If VB.Right(wbd.all.item(PosNo).Name, Len(FldName)) = FldName Then
                    If Result <> 0 Then

                        ' For InterLink 1, only the plain row c1 fields are written as whole
                        ' numbers, so 12345 becomes "12,345". Every other field, including
                        ' tableA's c1, is divided by 100, so 12345 becomes "123.45".
                        If (FldName = "rows[0].c1" Or FldName = "rows[1].c1") And InterLink = 1 Then
                            'ΕΝΔ
                            wbd.all.item(PosNo).Value = Format(Result, "#,###,##0")
                        Else
                            wbd.all.item(PosNo).Value = Format((Result / 100), "#,###,##0.00")
                        End If

                        wbd.all.item(PosNo).onchange()

                    Else
                        If wbd.all.item(PosNo).value <> "" Then Result = CDbl(wbd.all.item(PosNo).value) * 100
                    End If
                    ' DoEvents lets the page handle the onchange event before the next field is
                    ' searched for.
                    System.Windows.Forms.Application.DoEvents()
                    Exit Do
                End If
            End If

            PosNo = PosNo + 1
            ' If no match is found, Result is unchanged and PosNo is left past the end, so later
            ' calls find nothing until PosNo is reset to -1.
            If PosNo > wbd.all.length - 1 Then Exit Sub
        Loop

        On Error GoTo 0
        Exit Sub
Errhand: 

        PosNo = PosNo + 1
        If PosNo > wbd.all.length - 1 Then Exit Sub
        ' An element that throws moves the cursor on by one and resumes the scan from there; past the
        ' last element the field is skipped silently.
        Resume NextFld

    End Sub

End Class
