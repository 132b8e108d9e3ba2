' Event handlers for an employee-record form: they copy company details from the Company table,
' look up a replacement doctor in the Ergaz table, open attached file paths in Explorer, print the
' form, and move the user between code fields. Find_Click focuses a code field and then passes an
' F3 key event to ErgRest_KeyDown. When the form is activated again with KeyPr equal to Keys.F3,
' ErgRest_Activated copies the chosen value from a Lbprog.Gcode slot into the active field and
' focuses the next field. Each lookup opens and closes the shared recordset AdoRslt itself, so it
' must be closed before the next handler opens it.
#Region " Imports "

#End Region
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Imaging
Imports System.Drawing
Imports Word = Microsoft.Office.Interop.Word
#Region " Code "
Partial Public Class ErgRest
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' PrXora is the field that Find20 (case 20) focuses and that Gcode(37) fills on an F3 return.
    ''' </summary>
    Public WithEvents Find20 As System.Windows.Forms.PictureBox
    Public WithEvents PrXora As System.Windows.Forms.TextBox
    Public WithEvents PrXoraPerig As System.Windows.Forms.Label
    Public WithEvents PrSxOnom As System.Windows.Forms.TextBox
    Public WithEvents PrSxoli As System.Windows.Forms.TextBox
    Public WithEvents PrTmhma As System.Windows.Forms.TextBox
    Public WithEvents PrEggr As System.Windows.Forms.TextBox
    Public WithEvents Lbl75 As Label
    Public WithEvents Lbl71 As System.Windows.Forms.Label
    Public WithEvents Lbl72 As System.Windows.Forms.Label
    Public WithEvents Lbl73 As System.Windows.Forms.Label
    Public WithEvents Lbl74 As System.Windows.Forms.Label
    Public WithEvents Lbl78 As System.Windows.Forms.Label
    Public WithEvents Lbl77 As System.Windows.Forms.Label
    Public WithEvents Kart As System.Windows.Forms.CheckBox
    Public WithEvents Psifiaki As System.Windows.Forms.CheckBox
    Public WithEvents Lbl76 As System.Windows.Forms.Label
    Public WithEvents Epopt As System.Windows.Forms.ComboBox
    Public WithEvents EsymbOr As System.Windows.Forms.TextBox
    Public WithEvents EprosTm As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Reads the company row matching ErgDt.Ccode; doubling single quotes lets the code sit inside
    ''' the SQL string literal.
    ''' </summary>
    Private Sub CopyBut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CopyBut.Click
        'Αντιγραφή από Στοιχείων Εγκατάστασης
        AdoRslt.Open("Select Cepon,CafmTayf,Codos,Ctk,Cemail,Cthlef,Camt From Company Where Ccode='" & Replace(Trim(ErgDt.Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        'Αντιγραφή από ΠΙΝΑΚΑ COMPANY
        If AdoRslt.RecordCount > 0 Then
            ' Fields are read by position, so the column order in the SELECT must match these
            ' assignments.
            ThEpon.Text = Trim(AdoRslt.Fields(0).Value)
            ThAfm.Text = Trim(AdoRslt.Fields(1).Value)
            ThOdos.Text = Trim(AdoRslt.Fields(2).Value)
            ThTk.Text = Trim(AdoRslt.Fields(3).Value)
            ' Only the first 30 characters of the email are kept, and then trimmed.
            ThEmail.Text = Trim(Microsoft.VisualBasic.Left(AdoRslt.Fields(4).Value, 30))
            ThThlef.Text = Trim(AdoRslt.Fields(5).Value)
            ' Takes 10 characters starting at position 5, e.g. "ABCD1234567890XY" gives
            ' "1234567890".
            ThIka.Text = Trim(Mid(AdoRslt.Fields(6).Value, 5, 10))
        End If
        ' Closed whether or not a row was found, so AdoRslt can be reopened by the next lookup.
        AdoRslt.Close()
    End Sub
    ''' <summary>
    ''' A blank code clears the name; otherwise the code is checked against Ergaz for the same
    ''' company.
    ''' </summary>
    Private Sub EantCode_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles EantCode.Leave
        'Λήψη περιγραφής Μητρώου ΑΝΤΙΚΑΤΑΣΤΑΤΟΥ ΙΑΤΡΟΥ
        If Trim(EantCode.Text) = "" Then
            EantEpon.Text = ""
        Else
            AdoRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(ErgDt.Ccode.Text), "'", "''") & "' And Ecode='" & Replace(Trim(EantCode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                ' The two returned fields are trimmed and joined with one space into a single
                ' display name.
                EantEpon.Text = Trim(AdoRslt.Fields(0).Value) & " " & Trim(AdoRslt.Fields(1).Value)
            Else
                ' An unknown code is cleared together with the name, so no unmatched code is left
                ' in the field.
                EantCode.Text = ""
                EantEpon.Text = ""
            End If
            AdoRslt.Close()
        End If
    End Sub

    Private Sub Efile_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Efile.DoubleClick
        ' Efile is a control array; the index selects which of its paths was double-clicked.
        Dim Index As Short = Efile.GetIndex(eventSender)
        ' Double quotes inside the path are removed before it is wrapped in quotes, so a path with
        ' spaces reaches Explorer as one argument.
        Shell("Explorer " & Chr(34) & Replace(Trim(Efile(Index).Text), Chr(34), "") & Chr(34), AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub Find_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Find.Click
        ' The number comes from characters 5–6 of the sender's name, so "Find20" gives 20 and
        ' "Find3" gives 3.
        Dim index As Short = Mid(eventSender.name, 5, 2)
        Select Case index
            Case 0 'ΙΔΙΟΤΗΤΑ
                PerCode.Focus()
            Case 1 'ΚΑΛΥΨΗ
                KalCode.Focus()
            Case 2 'ΔΙΑΡΚΕΙΑ ΣΥΜΒΑΣΗΣ
                DimCode.Focus()
            Case 3 'ΤΡΟΠΟΣ ΚΑΤΑΒΟΛΗΣ ΕΙΣΦΟΡΩΝ ΙαΠ
                KoinCode.Focus()
            Case 4 'ΙΔΙΟΤΗΤΑ ΑΛΛΟΔΑΠΟΥ
                PerCodeAlli.Focus()
            Case 5 'ΚΑΛΥΨΗ ΑΛΛΟΔΑΠΟΥ
                KalCodeAlli.Focus()
            Case 6 'ΔΙΑΡΚΕΙΑ ΑΛΛΟΔΑΠΟΥ
                DimCodeAlli.Focus()
            Case 7 'ΚΑΤΑΒΟΛΗ ΕΙΣΦΟΡΩΝ ΙαΠ ΑΛΛΟΔΑΠΟΥ
                KoinCodeAlli.Focus()
            Case 8 'ΚΩΔΙΚΟΣ ΕΘΝΙΚΟΤΗΤΑΣ
                NationCode.Focus()
            Case 9 'ΚΩΔΙΚΟΣ ΞΕΝΩΝ ΓΛΩΣΣΩΝ ΕΡΓ ΕΝΟΤΗΤΑ
                XenhCode(0).Focus()
            Case 10
                XenhCode(1).Focus()
            Case 11 'ΒΑΣΙΚΟ ΑΝΤΙΚΕΙΜΕΝΟ
                ProgCode.Focus()
            Case 12 'ΚΑΤΗΓΟΡΙΑ ΟΑΕΔ
                OaedCode.Focus()
            Case 13 'ΕΙΔΙΚΟΤΗΤΑ Υ.Π.Ε.Κ.Α
                YphkCode.Focus()
            ' Buttons 14–17 map to Efile(0)–Efile(3); e.g. Find15 focuses Efile(1).
            Case 14, 15, 16, 17 'ΠΙΣΤΟΠΟΙΗΤΙΚΕΣ ΚΑΤΑΡΤΙΣΕΙΣ
                Efile(index - 14).Focus()
            Case 18 'ΚΩΔΙΚΟΣ ΕΙΔΙΚΟΤΗΤΑΣ ΕΡΓΑΣΙΑΣ
                EidCode.Focus()
            Case 19 'ΑΝΤΙΚΑΤΑΣΤΑΤΟΣ ΙΑΤΡΟΣ
                EantCode.Focus()
            Case 20 'Α/ΜΗΤΡΩΟ
                PrXora.Focus()
        End Select
        ' Runs after the focus change, so the F3 handling starts from the field just focused.
        ErgRest_KeyDown(Me, New KeyEventArgs(Keys.F3))    'Allagh Pediou
    End Sub
    Private Sub PrtBut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles PrtBut.Click
        On Error GoTo ErrHand
        ' Landscape is set before the dialog opens, so it is the default the user sees.
        ComDlgPrint.PrinterSettings.DefaultPageSettings.Landscape = True
        If ComDlgPrint.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            MsgBox("Λάθος εκτύπωσης: Η ενέργεια ακυρώθηκε.", MsgBoxStyle.ApplicationModal, "Πρόβλημα Εκτύπωσης")
            Exit Sub
        End If
        PrintForm1.PrinterSettings = ComDlgPrint.PrinterSettings
        ' The command buttons are hidden so the client-area capture prints without them.
        PrtBut.Visible = False
        ExitBut.Visible = False
        SaveBut.Visible = False
        PrintForm1.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.CompatibleModeClientAreaOnly)
        PrtBut.Visible = True
        ExitBut.Visible = True
        SaveBut.Visible = True
        Exit Sub
' Restores the buttons hidden above, because the error may occur after they were hidden.
ErrHand:
        PrtBut.Visible = True
        ExitBut.Visible = True
        SaveBut.Visible = True
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        On Error GoTo 0
    End Sub
    Private Sub ErgRest_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
        ' Coming back from minimized must not change fields or focus.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub   'otan epistrefei apo minimize den kanei tipota
        ' Each case copies a non-blank Gcode slot into the active field and moves focus to the
        ' next field in entry order. The domestic and foreign fields share slots 30–33, and slot
        ' 37 serves NationCode, YphkCode and PrXora.
        If KeyPr = Keys.F3 Then
            Select Case Me.ActiveControl.Name
                Case "PerCode" 'Ιδιότητα Εργαζομένου
                    If Trim(Lbprog.Gcode(30)) <> "" Then PerCode.Text = Trim(Lbprog.Gcode(30))
                    KalCode.Focus()
                Case "KalCode" 'Καλυψη Εργαζόμενου
                    If Trim(Lbprog.Gcode(31)) <> "" Then KalCode.Text = Trim(Lbprog.Gcode(31))
                    DimCode.Focus()
                Case "DimCode" 'Διαρκεια Συμβασης
                    If Trim(Lbprog.Gcode(32)) <> "" Then DimCode.Text = Trim(Lbprog.Gcode(32))
                    KoinCode.Focus()
                Case "KoinCode" 'Koinonikh Asfalish
                    If Trim(Lbprog.Gcode(33)) <> "" Then KoinCode.Text = Trim(Lbprog.Gcode(33))
                    PerCodeAlli.Focus()
                Case "PerCodeAlli" 'Ιδιότητα Εργαζομένου Αλλοδαπού
                    If Trim(Lbprog.Gcode(30)) <> "" Then PerCodeAlli.Text = Trim(Lbprog.Gcode(30))
                    KalCodeAlli.Focus()
                Case "KalCodeAlli" 'Καλυψη Εργαζόμενου
                    If Trim(Lbprog.Gcode(31)) <> "" Then KalCodeAlli.Text = Trim(Lbprog.Gcode(31))
                    DimCodeAlli.Focus()
                Case "DimCodeAlli" 'Διαρκεια Συμβασης
                    If Trim(Lbprog.Gcode(32)) <> "" Then DimCodeAlli.Text = Trim(Lbprog.Gcode(32))
                    KoinCodeAlli.Focus()
                Case "KoinCodeAlli" 'Koinonikh Asfalish
                    If Trim(Lbprog.Gcode(33)) <> "" Then KoinCodeAlli.Text = Trim(Lbprog.Gcode(33))
                    NationCode.Focus()
                Case "OaedCode" 'OAEΔ CODE
                    If Trim(Lbprog.Gcode(34)) <> "" Then OaedCode.Text = Trim(Lbprog.Gcode(34))
                    Especial.Focus()
                Case "NationCode" 'EΘΝΙΚΟΤΗΤΑ
                    If Trim(Lbprog.Gcode(37)) <> "" Then NationCode.Text = Trim(Lbprog.Gcode(37))
                    XenhCode(0).Focus()
                Case "YphkCode" 'Υ.Π.Ε.Κ.Α. CODE
                    If Trim(Lbprog.Gcode(37)) <> "" Then YphkCode.Text = Trim(Lbprog.Gcode(37))
                    ' Switches to tab 2 before focusing PerCode, which sits on that tab, and then
                    ' calls FindTab.
                    ErgTab.SelectedIndex = 2 'allagh kartelas
                    PerCode.Focus()
                    FindTab()
                Case "ProgCode" 'Live Basic Program
                    If Trim(Lbprog.Gcode(36)) <> "" Then ProgCode.Text = Trim(Lbprog.Gcode(36))
                    EepidAner.Focus()
                Case "XenhCode0", "XenhCode1" 'ΚΩΔΙΚΟΣ ΞΕΝΩΝ ΓΛΩΣΣΩΝ ΕΡΓΑΖΟΜΕΝΟΥ
                    ' In a single-line If the part after the colon is also conditional, so
                    ' LoadXenh runs only when a value was copied.
                    If Trim(Lbprog.Gcode(38)) <> "" Then XenhCode(XenhCode.GetIndex(Me.ActiveControl)).Text = Trim(Lbprog.Gcode(38)) : LoadXenh(XenhCode.GetIndex(Me.ActiveControl))
                    If XenhCode.GetIndex(Me.ActiveControl) = 0 Then XenhCode(1).Focus() Else EidCode.Focus()
                Case "EidCode" 'ΒΙΒΑΖΕ Ειδικοτητα εργασιας
                    If Trim(Lbprog.Gcode(39)) <> "" Then EidCode.Text = Trim(Lbprog.Gcode(39)) : LoadEid()
                    EtopErg.Focus()
                Case "EantCode" 'Κωδικος Μητρωου Αντικαταστατου Ιατρου
                    ' Gcode(11) holds the company code in its first 10 characters and the doctor
                    ' code in the next 10; the doctor code is taken only when the company matches
                    ' the current one.
                    If Trim(VB.Left(Lbprog.Gcode(11), 10)) = Trim(ErgDt.Ccode.Text) Then
                        EantCode.Text = Trim(Mid(Lbprog.Gcode(11), 11, 10)) 'Μητρωο Αντικαταστατου 
                        Ethel.Focus()
                    End If
                    ' Gcode(11) is reset to Ogcode whether or not it matched.
                    Lbprog.Gcode(11) = Ogcode
                Case "PrXora" 'Κωδικος Χωρας Διαμονής Πριν την Αναγγελία
                    If Trim(Lbprog.Gcode(37)) <> "" Then PrXora.Text = Trim(Lbprog.Gcode(37))
                    PrEggr.Focus()
            End Select
        End If
        ' With no key recorded, activation starts at the first tab and its first field.
        If KeyPr = 0 Then
            ErgTab.SelectedIndex = 0
            EtypTaft.Focus()
        End If
    End Sub
    'ΓΕΝΙΚΕΣ ΡΟΥΤΙΝΕΣ
    Private Sub EantKatHour_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles EantKatHour.Enter
        ' Selecting the whole text on entry lets typing replace the old value.
        EantKatHour.SelectionStart = 0
        EantKatHour.SelectionLength = EantKatHour.MaxLength
    End Sub
    Private Sub EantKatHour_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles EantKatHour.Leave
        ' Formatted through FixNumTxt on leave; this field passes True as the third argument,
        ' while EantKatEtos passes False.
        Call FixNumTxt(EantKatHour, 0, True)
    End Sub
    Private Sub EantKatEtos_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles EantKatEtos.Enter
        EantKatEtos.SelectionStart = 0
        EantKatEtos.SelectionLength = EantKatEtos.MaxLength
    End Sub

    Private Sub EantKatEtos_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles EantKatEtos.Leave
        Call FixNumTxt(EantKatEtos, 0, False)
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only where it is attached elsewhere. It activates the form
    ''' unless the sender's name starts with "Find" or the sender is a Button.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        If VB.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is Button) Then Activate()
    End Sub
    ''' <summary>
    ''' Clicking the form's background also calls Activate.
    ''' </summary>
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        Activate()
    End Sub

End Class
#End Region
