' Collects a company code, year, month and a set of checked payment kinds, then prints a payroll
' listing for that company through Lbprint. Ccode_Leave checks the code against the Company table
' and fills Cepon. When the form is activated after F3 opened LbCompSrch, Activated takes the code
' from Gcode(0). PrtMisth runs one query, loads each record through LoadKinKin and CalcKinSums,
' and calls PrtOne per row to build a fixed-width line and add to eight running totals, which
' PrtSyn prints at the end. All methods share the RstRslt recordset, so every Open must be closed
' before the next one, and PrtOne reads the current row straight from it.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Cust1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared recordset, opened and closed inside Ccode_Leave and PrtMisth; while PrtMisth loops,
    ''' PrtOne reads fields 0 to 9 of its current row by position.
    ''' </summary>
    Dim RstRslt As ADODB.Recordset = New ADODB.Recordset
    ''' <summary>
    ''' KeyPr holds the last key code stored by KeyDown and steers Activated; FldCnt is filled by
    ''' CountCtrls in Load and passed to the Lbmodule navigation calls.
    ''' </summary>
    Dim KeyPr As Short, FldCnt As Short
    Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Opens as a child of the Main MDI container and makes sure the container itself is shown.
        Me.MdiParent = Main
        Main.Show()
    End Sub
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        ' A blank code clears the description without querying the database.
        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
            Exit Sub
        End If
        ' Single quotes are doubled so a quote typed in the code cannot end the SQL literal; a
        ' keyset cursor is used so RecordCount returns a real count.
        RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            Cepon.Text = RstRslt.Fields(0).Value
        Else
            ' An unknown code empties the field, so PrtMisth, which exits on a blank Ccode, cannot
            ' print for it.
            Ccode.Text = ""
            Cepon.Text = ""
        End If
        ' Must close here, otherwise the next Open on the shared recordset fails.
        RstRslt.Close()
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        ' Selects the whole text on entry so typing replaces the old year.
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' Any value shorter than four characters, including empty, falls back to the year of
        ' Sdate; for example "24" is replaced.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
        ' Val gives 0 for empty or non-numeric text, so anything outside 1 to 12 (for example "13"
        ' or "x") resets to the month of Sdate.
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = Month(Sdate)
    End Sub
    Private Sub Cust1_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Sets back the global flag that Load cleared when the form opened.
        CompSel = True
        RstRslt = Nothing
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Ccode.Focus()
        ' Focus is placed on Ccode first because the F3 branch of KeyDown acts only when the
        ' active control's name starts with "Ccode".
        Cust1_KeyDown(Me, New KeyEventArgs(Keys.F3))
    End Sub
    Private Sub Cust1_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
        ' Nothing runs while minimized, so restoring the window does not move focus.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' KeyPr is still F3 when the user comes back from the search form, so the chosen code is
        ' taken from Gcode(0) and checked the same way as leaving the field, then focus moves on
        ' to the year.
        If KeyPr = Keys.F3 Then
            If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                If Trim(Gcode(0)) <> "" Then
                    Ccode.Text = Trim(Gcode(0))
                    Ccode_Leave(Ccode, New System.EventArgs())
                End If
                Etos.Focus()
            End If
        ElseIf KeyPr = 0 Then
            Ccode.Focus()
        End If
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The form is activated only when the clicked control is not a Button and its name does
        ' not start with "Find".
        If Strings.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is Button) Then
            Me.Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    Private Sub Cust1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim ControlList As New List(Of Control)
        ' Walks the tab order from the form to collect controls, so that clicks on them can
        ' reactivate this MDI child through ForAll_Click.
        Dim cont As Control = Me.GetNextControl(Me, True)
        ControlList.Add(cont)
        Do While Not (cont Is Nothing)
            cont = GetNextControl(cont, True)
            If Not cont Is Nothing Then ControlList.Add(cont)
        Loop
        For Each ctl As Control In ControlList
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next
        ' The position is given in twips and converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        CompSel = False
        ' Hides the first toolbar item; Tools_ButtonClick still maps indices 0 and 1 to printing.
        Tools.Items(0).Visible = False
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        ' FldCnt must be set before the first Enter or arrow key, because KeyDown passes it to
        ' Lbmodule.
        CountCtrls(Me, FldCnt)
        Etos.Text = Year(Sdate)
        Mon.Text = Month(Sdate)
        ' A company already held in Scomp is filled in and checked at once.
        If Scomp <> "" Then
            Ccode.Text = Scomp
            Ccode_Leave(Ccode, New System.EventArgs())
        End If
    End Sub
    Private Sub Cust1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The high word of KeyData holds the modifier flags, so Shift is 0 only for plain keys;
        ' for example Shift+Enter gives &H10000 \ &H10000 = 1 and skips every case below.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return 'Enter
                    eventArgs.Handled = True
                    ' Enter and Down both move forward through the fields, Up moves back.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    ' KeyCode is zeroed so KeyPr becomes 0, and the next activation puts focus
                    ' back on Ccode.
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape 'Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3 'Εμφάνισε καρτέλα αναζήτησης στο Ccode-Search
                    eventArgs.Handled = True
                    ' The search form opens only from the company field; KeyPr stays F3 so
                    ' Activated can take the result when this form is activated again.
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtMisth()
                    KeyCode = 0
            End Select
        End If
        KeyPr = KeyCode
    End Sub
    ''' <summary>
    ''' Works by the button's position in its owner's Items: positions 0 and 1 print and position 2
    ''' closes the form.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Btn As ToolStripItem = CType(eventSender, ToolStripItem)
        Dim Indx As Int32 = Btn.Owner.Items.IndexOf(Btn)
        Select Case Indx
            Case 0, 1
                PrtMisth()
            Case 2
                Exodos()
        End Select
    End Sub
    Private Sub PrtMisth()
        Dim Prt As Lbprint = New Lbprint
        Dim Prtkin As Kinrec
        Dim Tl As String
        Dim Stemp As String
        Dim Keys As String
        Dim Sumsynp(7) As Integer
        Dim Apstr As String
        Dim Apcnt As Byte
        ' Prtkin must be initialized before LoadKinKin fills it.
        Prtkin.Initialize()
        If Trim(Ccode.Text) = "" Then Exit Sub
        Apstr = "("
        ' Runs over nine Pperiod checkboxes whose indices are the Kapod codes; Sumsynp has only
        ' eight slots, so index 8 only adds to the list. For example, with boxes 0 and 2 checked,
        ' Apstr becomes "(0,2," and then "(0,2)" after the trailing comma is cut.
        For Apcnt = 0 To 8
            If Apcnt <= 7 Then Sumsynp(Apcnt) = 0
            If (Pperiod(Apcnt).CheckState = System.Windows.Forms.CheckState.Checked) Then
                Apstr = Apstr & Apcnt & ","
            End If
        Next
        ' With no box checked nothing is queried or printed.
        If Apstr = "(" Then Exit Sub
        Apstr = Strings.Left(Apstr, Len(Apstr) - 1) & ")"
        ' Inner joins keep only movements whose employee has rows in both Ergaz and ErgRest;
        ' PrtOne reads the result by column position (8 is Cepon, 9 is the first four characters
        ' of EcostCod), so the select order must not change. Rows are sorted by kind, then
        ' surname.
        Tl = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,ErgRest.Eemail,Ergaz.Eepon,Ergaz.Eonoma," _
            & "(Select Cepon From Company Where Company.Ccode=Kins.Ccode) As Cepon,Left(EcostCod,4) From " _
            & "(Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) Inner Join ErgRest " _
            & "On Kins.Ccode=ErgRest.Ccode And Kins.Ecode=ErgRest.Ecode Where Kins.Ketos=" & Val(Etos.Text) _
            & " And Kins.Kmonth=" & Val(Mon.Text) & " And Kins.Ccode='" & Replace(Trim(Ccode.Text), "'", "''") _
            & "' And Kins.Kapod In " & Apstr & " Order By Kins.Kapod,Ergaz.Eepon"
        ' A static cursor gives a reliable RecordCount for the empty check below.
        RstRslt.Open(Tl, MisCon,
                     ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt     KinDt", "Εταιρεία  Εργ/μενος Κιν.Μισθ.")
            ' The header line is the company name padded to the 198-column print width, followed
            ' by a five-character suffix as every line passed to PutLine has.
            Stemp = Trim(RstRslt.Fields(8).Value)
            Stemp = Stemp & New String(CChar(" "), 198 - Len(Stemp))
            Prt.PutLine(Stemp & "1^   ", RstRslt.Fields(0).Value)
            ' The loop body runs before the EOF test, which works only because RecordCount was
            ' checked to be above 0.
            Do
                Prtkin.Ccode = RstRslt.Fields(0).Value
                Prtkin.Ecode = RstRslt.Fields(1).Value
                Prtkin.Ketos = RstRslt.Fields(2).Value
                Prtkin.Kmonth = RstRslt.Fields(3).Value
                Prtkin.Kapod = RstRslt.Fields(4).Value
                LoadKinKin(Prtkin, False, False, True, False, False, False, False, False)
                CalcKinSums(Prtkin)
                PrtOne(Prtkin, Prt, Keys, Sumsynp)
                RstRslt.MoveNext()
                If RstRslt.EOF = True Then Exit Do
            Loop
            ' The totals reuse Keys from the last row printed.
            PrtSyn(Prtkin, Prt, Keys, Sumsynp)
            Prt.FixTitles("Μισθοδοτική Κατάσταση " & Etos.Text & "/" & Trim(Mon.Text), 0, False)
            Prt.FixTitles("Εταιρεία                                |", 1, True)
            Prt.FixTitles("Μην|Ετος|Είδος|E-Mail                                  |Επώνυμο/Ονομα               Κωδικός    Κ.Κ.|Ημέρες|       Μικτά|    ΙΚΑ Ασφ.|         ΦΜΥ|    Εισ.Αλλ.|    Πληρωτέο|    ΙΚΑ Εργ.|      Κόστος|", 2, True)
            Prt.Initprint(198, 3, 0, 0, True, True, False, "", "Example Ltd", "")
            Prt.PictPages()
        Else
            ' No matching rows shows message 18 instead of opening the printout.
            ErrMess(18, "", "", 0)
        End If
        ' Closed on both paths so the shared recordset can be opened again.
        RstRslt.Close()
        ' Clears KeyPr so the next activation returns focus to Ccode.
        KeyPr = 0
    End Sub
    ''' <summary>
    ''' Money amounts are held in hundredths and shown divided by 100; for example Sapod 123456
    ''' prints as "1,234.56". A value too wide for its column is printed as asterisks, and each
    ''' amount is also added to its slot in Sumsyn.
    ''' </summary>
    Private Sub PrtOne(ByRef Prtkin As Kinrec, ByRef Prt As Lbprint, ByRef Keys As String, ByRef Sumsyn() As Integer)
        Dim Stemp As String
        Dim Sumtemp As String
        Dim GrA As Byte
        Dim Sum As Integer
        ' Right-aligns the month in three characters; month 5 gets two leading spaces.
        Stemp = New String(CChar(" "), 3 - Len(CStr(Prtkin.Kmonth))) & (Prtkin.Kmonth) & " " & (Prtkin.Ketos) & " "
        ' Maps the Kapod code of the current row to the short label printed in the kind column,
        ' which is six characters wide.
        Select Case RstRslt.Fields(4).Value
            Case 0 'Τακτικές
                Stemp = Stemp & "ΤA    "
            Case 1 'Δώρο Πάσχα
                Stemp = Stemp & "ΔΠ    "
            Case 2 'Δώρο Χριστουγέννων
                Stemp = Stemp & "ΔΧ    "
            Case 3 'Επίδομα Αδειας
                Stemp = Stemp & "ΕΑ    "
            Case 4 'Αποζημίωση Αδειας
                Stemp = Stemp & "ΑπΑδ  "
            Case 5 'Αποζημίωση Απόλυσης
                Stemp = Stemp & "ΑπΑπο "
            Case 6 'Αδεια Ληφθείσα
                Stemp = Stemp & "ΑΛ    "
            Case 7 'Μη Ληφθείσα Αδεια
                Stemp = Stemp & "ΜΛΑ   "
            Case 8 'Αναδρομικα
                Stemp = Stemp & "ΑΝΑΔΡ "
        End Select
        ' E-mail padded to 41 characters.
        Stemp = Stemp & RstRslt.Fields(5).Value & New String(CChar(" "), 41 - Len(RstRslt.Fields(5).Value))
        ' Surname and first name are joined, cut to 28 characters and padded to 28.
        Stemp = Stemp & Mid(Trim(RstRslt.Fields(6).Value) & " " & Trim(RstRslt.Fields(7).Value), 1, 28) _
         & New String(CChar(" "), 28 - Len(Mid(Trim(RstRslt.Fields(6).Value) & " " & Trim(RstRslt.Fields(7).Value), 1, 28)))
        ' Employee code padded to 11 characters, then the four-character cost code and a space.
        Stemp = Stemp & RstRslt.Fields(1).Value _
            & New String(CChar(" "), 11 - Len(RstRslt.Fields(1).Value)) & RstRslt.Fields(9).Value & " "
        Sumsyn(0) = Sumsyn(0) + Prtkin.Kdays
        Sumtemp = Format(Prtkin.Kdays, "#####0")
        If Len(Sumtemp) > 6 Then Sumtemp = New String(CChar("*"), 6)
        Stemp = Stemp & New String(CChar(" "), 6 - Len(Sumtemp)) & Sumtemp & " "
        Sumsyn(1) = Sumsyn(1) + Prtkin.Sapod
        Sumtemp = Format(Prtkin.Sapod / 100, "###,##0.00")
        If Len(Sumtemp) > 12 Then Sumtemp = New String(CChar("*"), 12)
        Stemp = Stemp & New String(CChar(" "), 12 - Len(Sumtemp)) & Sumtemp & " "
        ' Only row 0 of KergazAx, both columns, goes into this column.
        Sumsyn(2) = Sumsyn(2) + Prtkin.KergazAx(0, 0) + Prtkin.KergazAx(0, 1)
        Sumtemp = Format((Prtkin.KergazAx(0, 0) + Prtkin.KergazAx(0, 1)) / 100, "###,##0.00")
        If Len(Sumtemp) > 12 Then Sumtemp = New String(CChar("*"), 12)
        Stemp = Stemp & New String(CChar(" "), 12 - Len(Sumtemp)) & Sumtemp & " "
        Sumsyn(3) = Sumsyn(3) + Prtkin.Kfmy(0) + Prtkin.Kfmy(1)
        Sumtemp = Format((Prtkin.Kfmy(0) + Prtkin.Kfmy(1)) / 100, "###,##0.00")
        If Len(Sumtemp) > 12 Then Sumtemp = New String(CChar("*"), 12)
        Stemp = Stemp & New String(CChar(" "), 12 - Len(Sumtemp)) & Sumtemp & " "
        Sumsyn(4) = Sumsyn(4) + Prtkin.KeisfAll
        Sumtemp = Format(Prtkin.KeisfAll / 100, "###,##0.00")
        If Len(Sumtemp) > 12 Then Sumtemp = New String(CChar("*"), 12)
        Stemp = Stemp & New String(CChar(" "), 12 - Len(Sumtemp)) & Sumtemp & " "
        Sumsyn(5) = Sumsyn(5) + Prtkin.Splhr
        Sumtemp = Format(Prtkin.Splhr / 100, "###,##0.00")
        If Len(Sumtemp) > 12 Then Sumtemp = New String(CChar("*"), 12)
        Stemp = Stemp & New String(CChar(" "), 12 - Len(Sumtemp)) & Sumtemp & " "
        Sumsyn(6) = Sumsyn(6) + Prtkin.KergodAx(0, 0) + Prtkin.KergodAx(0, 1)
        Sumtemp = Format((Prtkin.KergodAx(0, 0) + Prtkin.KergodAx(0, 1)) / 100, "###,##0.00")
        If Len(Sumtemp) > 12 Then Sumtemp = New String(CChar("*"), 12)
        Stemp = Stemp & New String(CChar(" "), 12 - Len(Sumtemp)) & Sumtemp & " "
        ' Cost is gross pay plus both columns of all 12 rows of KergodAx, whereas the column
        ' before showed row 0 only.
        Sum = Prtkin.Sapod
        For GrA = 0 To 11
            Sum = Sum + Prtkin.KergodAx(GrA, 0) + Prtkin.KergodAx(GrA, 1)
        Next GrA
        Sumsyn(7) = Sumsyn(7) + Sum
        Sumtemp = Format(Sum / 100, "###,##0.00")
        If Len(Sumtemp) > 12 Then Sumtemp = New String(CChar("*"), 12)
        Stemp = Stemp & New String(CChar(" "), 12 - Len(Sumtemp)) & Sumtemp & " "
        ' Keys goes with the line to PutLine and is built from padded company and employee codes,
        ' then year, month and kind; months up to 9 get a leading zero, so month 3 with kind 0
        ' ends in "030".
        Keys = RstRslt.Fields(0).Value _
            & New String(CChar(" "), 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value _
            & New String(CChar(" "), 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value _
            & New String(CChar(" "), 10 - Len(RstRslt.Fields(1).Value)) & New String(CChar(" "), 47 - Len(RstRslt.Fields(0).Value _
            & New String(CChar(" "), 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value _
            & New String(CChar(" "), 10 - Len(RstRslt.Fields(1).Value)))) & RstRslt.Fields(0).Value _
            & New String(CChar(" "), 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value _
            & New String(CChar(" "), 10 - Len(RstRslt.Fields(1).Value)) & CStr(RstRslt.Fields(2).Value) _
            & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value)
        Prt.PutLine(Stemp & "2    ", Keys)
    End Sub
    Private Sub PrtSyn(ByRef Prtkin As Kinrec, ByRef Prt As Lbprint, ByRef Keys As String, ByRef Sums() As Integer)
        Dim Stemp As String
        Dim Sumtemp As String
        ' A blank 198-column line comes first, then the totals line.
        Prt.PutLine(New String(CChar(" "), 198) & "2^   ", Keys)
        ' 100 spaces put the totals under the days column: month 3 + space + 4-digit year + space
        ' = 9, kind 6 gives 15, e-mail 41 gives 56, name 28 gives 84, code 11 gives 95, cost code
        ' 4 + space gives 100.
        Stemp = New String(CChar(" "), 100)
        ' Total days use the format "###0", while PrtOne uses "#####0"; both are checked against
        ' the same 6-character width.
        Sumtemp = Format(Sums(0), "###0")
        If Len(Sumtemp) > 6 Then Sumtemp = New String(CChar("*"), 6)
        Stemp = Stemp & New String(CChar(" "), 6 - Len(Sumtemp)) & Sumtemp & " "
        Sumtemp = Format(Sums(1) / 100, "###,##0.00")
        If Len(Sumtemp) > 12 Then Sumtemp = New String(CChar("*"), 12)
        Stemp = Stemp & New String(CChar(" "), 12 - Len(Sumtemp)) & Sumtemp & " "
        Sumtemp = Format(Sums(2) / 100, "###,##0.00")
        If Len(Sumtemp) > 12 Then Sumtemp = New String(CChar("*"), 12)
        Stemp = Stemp & New String(CChar(" "), 12 - Len(Sumtemp)) & Sumtemp & " "
        Sumtemp = Format(Sums(3) / 100, "###,##0.00")
        If Len(Sumtemp) > 12 Then Sumtemp = New String(CChar("*"), 12)
        Stemp = Stemp & New String(CChar(" "), 12 - Len(Sumtemp)) & Sumtemp & " "
        Sumtemp = Format(Sums(4) / 100, "###,##0.00")
        If Len(Sumtemp) > 12 Then Sumtemp = New String(CChar("*"), 12)
        Stemp = Stemp & New String(CChar(" "), 12 - Len(Sumtemp)) & Sumtemp & " "
        Sumtemp = Format(Sums(5) / 100, "###,##0.00")
        If Len(Sumtemp) > 12 Then Sumtemp = New String(CChar("*"), 12)
        Stemp = Stemp & New String(CChar(" "), 12 - Len(Sumtemp)) & Sumtemp & " "
        Sumtemp = Format(Sums(6) / 100, "###,##0.00")
        If Len(Sumtemp) > 12 Then Sumtemp = New String(CChar("*"), 12)
        Stemp = Stemp & New String(CChar(" "), 12 - Len(Sumtemp)) & Sumtemp & " "
        Sumtemp = Format(Sums(7) / 100, "###,##0.00")
        If Len(Sumtemp) > 12 Then Sumtemp = New String(CChar("*"), 12)
        Stemp = Stemp & New String(CChar(" "), 12 - Len(Sumtemp)) & Sumtemp & " "
        Prt.PutLine(Stemp & "2#   ", Keys)
    End Sub
End Class
