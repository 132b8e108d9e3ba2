' Builds an XML payroll file for one company and one month from the database, after the user picks
' a company code, a year, a month and a period type. Eap_Load fills in defaults and Ccode_Leave
' checks the company. F10 or a toolbar button then calls WrtFl. WrtFl walks the joined rows
' ordered by employee: SumOne adds each row into arrays that WrtFl owns, and when the employee
' code changes, WrtOne writes one employee element and InitVal resets the arrays. The form-level
' Rslt cursor is shared by Ccode_Leave, WrtFl, InitVal and WrtOne, so its position between calls
' matters. All amounts are integers in hundredths and are printed with two decimals.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class Eap
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Highest index of the KaeVal, GrTot and EtTot arrays that WrtFl declares with bound 99.
    ''' </summary>
    Const MaxKae As Short = 99
    ''' <summary>
    ''' Rslt is the shared main cursor. TamRslt and EpiRslt are opened and closed around each single
    ''' code lookup.
    ''' </summary>
    Dim Rslt, TamRslt, EpiRslt As New ADODB.Recordset
    ''' <summary>
    ''' KeyPr holds the last key code left by Eap_KeyDown so Eap_Activated can react to it. FldCnt
    ''' is filled by CountCtrls and passed to the Return and arrow navigation helpers.
    ''' </summary>
    Dim KeyPr, FldCnt As Short
    ''' <summary>
    ''' Set to False while the Period list is dropped down, so Up and Down move through the list
    ''' instead of between fields.
    ''' </summary>
    Dim KeysEnable As Boolean

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        ' Selecting the whole text means the first key typed replaces the year.
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        Lbmodule.FixNumTxt(Etos, 0, False)
        ' A year shorter than four characters, such as "24" or an empty box, is replaced by the
        ' year of Lbmodule.Sdate.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = CStr(Year(Lbmodule.Sdate))
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Lbmodule.FixNumTxt(Mon, 0, False)
        ' Val of empty text is 0, so an empty box, 0 or 13 all fall back to the month of Sdate.
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then
            Mon.Text = CStr(Month(Lbmodule.Sdate))
        End If
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' Focus must be on Ccode first, because the F3 branch of Eap_KeyDown only opens the search
        ' form when the active control's name starts with "Ccode".
        Ccode.Focus()
        Eap_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub

    Private Sub Exodos()
        ' After these references are cleared, a Leave event raised while the form closes hits the
        ' IsNothing guard in Ccode_Leave and does not query.
        Rslt = Nothing : TamRslt = Nothing : EpiRslt = Nothing
        Close()
    End Sub

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        If IsNothing(Rslt) Then Exit Sub
        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
        Else
            ' Quotes in the code are doubled before it goes into the SQL literal. Only the Cepon
            ' column of the matching company is read.
            Rslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Rslt.RecordCount > 0 Then
                Cepon.Text = Rslt.Fields(0).Value
            Else
                ' A code with no matching company is wiped, so the later export only runs with a
                ' code that was found, or with none.
                Ccode.Text = "" : Cepon.Text = ""
            End If
            Rslt.Close()
        End If
    End Sub

    Private Sub Eap_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If
        ' KeyPr is still F3 when the form comes back after the search form opened from Ccode. The
        ' first Gcode entry is taken as the chosen company, checked through Ccode_Leave, and focus
        ' moves on to Etos.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            If VB.Left(ActiveControl.Name, 5) = "Ccode" Then
                If Trim(Lbprog.Gcode(0)) <> "" Then
                    Ccode.Text = Trim(Lbprog.Gcode(0))
                    Ccode_Leave(Ccode, New System.EventArgs())
                End If
                Etos.Focus()
            End If
        End If
        ' KeyPr is 0 after load and after Return, Up, Down or F10 handling, so reactivation then
        ' puts focus back on Ccode.
        If KeyPr = 0 Then Ccode.Focus()
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Added to every control at load. A click activates the form unless the control is a
        ' Button or its name starts with "Find".
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

	Private Sub Eap_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim CollectControls As New List(Of Control)
        Dim Ctrl As Control

        '//*****************************
        '//CONTOL CLICK SETTING ON FORM
        '//*****************************
        Ctrl = Me.GetNextControl(Me, True)
        CollectControls.Add(Ctrl)
        While Not Ctrl Is Nothing
            Ctrl = Me.GetNextControl(Ctrl, True)
            If Not Ctrl Is Nothing Then
                CollectControls.Add(Ctrl)
            End If
        End While
        For Each Ctrl In CollectControls
            AddHandler Ctrl.Click, AddressOf Me.ForAll_Click
        Next
        ' The position is given in twips and converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150) : Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        Lbprog.CompSel = False
        KeysEnable = True
		Lbmodule.LoadPrtImages(Me, 1, ImgLst, Tools)
        Lbmodule.FixColors(Me)
        ' CountCtrls fills FldCnt by reference. Eap_KeyDown needs it for field navigation.
        Lbmodule.CountCtrls(Me, FldCnt)
        Etos.Text = CStr(Year(Lbmodule.Sdate))
        Mon.Text = CStr(Month(Lbmodule.Sdate))
        Period.SelectedIndex = 0
        ' When a company is already chosen, it is loaded and checked the same way as a typed code.
        If Lbmodule.Scomp <> "" Then
            Ccode.Text = Lbmodule.Scomp
            Ccode_Leave(Ccode, New System.EventArgs())
        End If
        Tools.Items(1).Visible = False
    End Sub

    Private Sub Eap_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier flags sit above the low 16 bits of KeyData, so dividing by &H10000 leaves 0
        ' only when no Shift, Control or Alt is held. Only such plain keys are handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' Return always advances to the next field and turns arrow navigation back on.
                    Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                    KeyCode = 0
                    KeysEnable = True
                Case System.Windows.Forms.Keys.Up
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Down
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                    eventArgs.Handled = True
                Case System.Windows.Forms.Keys.F3
                    ' The search form is opened as a child of Main. Eap_Activated picks up its
                    ' result when this form regains focus.
                    If VB.Left(ActiveControl.Name, 5) = "Ccode" Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    ' Three-entry popup menu. PopSelected 0 means nothing was chosen and 3 is the
                    ' third entry, so only 1 or 2 lead to WrtFl. Exit Sub here skips the KeyPr
                    ' update.
                    Lbmodule.PopStr = "Αρχείο ΑΠΔ|Ηλεκτρονική Υποβολή|Εξοδος|"
                    LbPopUp.ShowDialog()
                    If Lbmodule.PopSelected = 0 Or Lbmodule.PopSelected = 3 Then Exit Sub
                    WrtFl()
                    KeyCode = 0
            End Select
        End If
        ' Stored for Eap_Activated, which reads it to decide what to do on reactivation.
        KeyPr = KeyCode
    End Sub

    Private Sub Period_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Period.DropDown
        ' Arrow keys belong to the open list until focus leaves Period.
        KeysEnable = False
    End Sub

    Private Sub Period_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Period.Leave
        KeysEnable = True
    End Sub

    Private Sub Apod_DropDown()
        KeysEnable = False
    End Sub

    Private Sub Apod_LostFocus()
        KeysEnable = True
    End Sub

	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
		Dim Toolbar As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
		' The button's position in its strip picks the action. Positions 0 and 1 set PopSelected
		' to 1 and 2, the same values the F10 menu produces, and write only when a company code is
		' present. Position 2 closes the form.
		Select Case Toolbar.Owner.Items.IndexOf(Toolbar)
	Case 0, 1
            Lbmodule.PopSelected = Toolbar.Owner.Items.IndexOf(Toolbar) + 1
            If Trim(Ccode.Text) <> "" Then WrtFl()
        Case 2
            Exodos()
		End Select
	End Sub
    Private Sub WrtFl()
        Dim Kin As Lbprog.Kinrec
        Dim AnaFnd, KinOk As Boolean
        Dim ErgAa As Short
        Dim Foros, EisfAll, Plhr, Prokat, Xart, Oga As Integer
        ' Amounts are kept by slot. Slot 0 collects basic amounts. Slots 1 to 29 follow the packed
        ' code strings of the first row. Slot 30 takes Kaxia 8 to 11. Slots 31 to 35 take the five
        ' Epi amounts. KrKae, KrCode and KrPoso hold up to 12 Tam deductions: KrPoso column 0 is
        ' printed as de, column 1 as et. Totals 0 to 4 are netAmount1, netAmount2, employerTax,
        ' deduction and gross.
        Dim AnaAr(2), Kae(35), KaeCod(35), KrKae(11) As String
        Dim Amkae(35), KrCode(11), KrPoso(11, 1), Totals(4) As Integer
        Dim AnEtos(1) As Short
        Dim AnMon(1) As Byte
        Dim Erg As String
        Dim Mes As String
        Dim KaeTot As String
        ' KaeVal, GrTot and EtTot share one index. KaeVal(j) is a code, GrTot(j) its summed gr
        ' amounts and EtTot(j) its summed et amounts, all filled by WrtOne.
        Dim GrTot(99), EtTot(99) As Integer
        Dim KaeVal(99) As String
        Dim i As Byte

        On Error GoTo ErrHand

        '//ALLOCATING
        '//************
        Kin.Initialize()
        Totals(0) = 0 : Totals(1) = 0 : Totals(2) = 0 : Totals(3) = 0 : Totals(4) = 0
        ErgAa = 0

        For i = 0 To MaxKae
            KaeVal(i) = ""
            GrTot(i) = 0 : EtTot(i) = 0
        Next

        Lbmodule.FlExtName = "C:\" & Trim(Ccode.Text) & ".xml"
        ' If GetFile reports False, nothing is opened or written and only the cleanup runs.
        If Lbmodule.GetFile(Trim(Ccode.Text), "") = False Then GoTo EndOfProc

        ' File number 1 stays open for the whole run, because WrtOne prints to it as well.
        FileOpen(1, Lbmodule.FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
        ' Rows are ordered by employee and then Kapod, so each employee's rows are consecutive.
        ' The change-of-employee test in the loop below depends on that. Later code reads fields
        ' by position: 0 employee, 1 Kapod, 13 Cid, 14 and 19 packed code strings, 2 to 12 and 15
        ' to 18 employee details.
        Rslt.Open("Select Kins.Ecode,Kapod,Eepon,Eonoma,EariMhtr,Eafm,Eamk,Etaft,Emk,Ethl1," & "Eemail,EtrapLog,Eplhres,Cid,AmKae,Ekat,Ebathmos,Ebic,Esymb,AmCode From ((Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) Inner Join ErgRest On Kins.Ccode=ErgRest.Ccode And Kins.Ecode=ErgRest.Ecode) Inner Join CompRest On Kins.Ccode=CompRest.Ccode Where Kins.Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Ketos=" & Val(Etos.Text) & " And Kmonth=" & Val(Mon.Text) & " And Kapod In (0,4,5,6,8) Order By Kins.Ecode,Kapod", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Rslt.MoveFirst()
            Erg = Trim(Rslt.Fields(0).Value)
            ' Prepares the accumulators from the first row's packed code strings before any row is
            ' summed.
            InitVal(AnaFnd, Kae, KaeCod, Amkae, KrKae, KrCode, KrPoso, AnEtos, AnMon, Foros, EisfAll, Plhr, Prokat, Xart, Oga)
            PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=""1.0"" encoding=""utf-8""?>")
            PrintLine(1, "<psp xsi:schemaLocation=""http://www.gsis.gr/psp psp-2.3.xsd"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""http://www.gsis.gr/psp/2.3"">")
            PrintLine(1, "<header>")
            PrintLine(1, "<schemaVersion value=""2.3""/>")
            PrintLine(1, "<transaction>")
            PrintLine(1, "<period year=""" & Etos.Text & """ month=""" & Trim(Mon.Text) & """/>")
            PrintLine(1, "<periodType value=""" & VB.Left(Period.Text, 2) & """/>")
            PrintLine(1, "<appType>initial</appType>")
            PrintLine(1, "</transaction>")
            PrintLine(1, "</header>")
            PrintLine(1, "<body>")
            PrintLine(1, "<organizations>")
            ' The organization id comes from the first row. CompRest is joined per company, so
            ' every row carries the same one.
            PrintLine(1, "<organization id=""" & Trim(CStr(Rslt.Fields(13).Value)) & """>")
            PrintLine(1, "<employees>")
            Do
                Kin.Ccode = Ccode.Text
                Kin.Ecode = Rslt.Fields(0).Value
                Kin.Ketos = Val(Etos.Text)
                Kin.Kmonth = Val(Mon.Text)
                Kin.Kapod = Rslt.Fields(1).Value
                ' Loads the stored record of this employee and row kind into Kin, by the key set
                ' just above.
                Lbprog.LoadKinKin(Kin, False, False, True, False, False, False, False, False)
                KinOk = True
                For i = 0 To 11
                    ' A Kpaket entry of "154" drops the whole row from the sums. Exit For also
                    ' skips the remaining Epi lookups for that row.
                    If Trim(Kin.Kpaket(i)) = "154" Then
                        KinOk = False
                        Exit For
                    End If
                    If i <= 4 Then
                        ' Only the first five KepidCod entries are looked up. A found code fills
                        ' Kae and KaeCod slots 31 to 35 for SumOne and WrtOne.
                        If Trim(Kin.KepidCod(i)) <> "" Then
                            EpiRslt.Open("Select EpKae,EpCod From Epi Where EpCode='" & Replace(Kin.KepidCod(i), "'", "''") & "'", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                            If EpiRslt.RecordCount > 0 Then
                                Kae(i + 31) = EpiRslt.Fields(0).Value
                                KaeCod(i + 31) = EpiRslt.Fields(1).Value
                            End If
                            EpiRslt.Close()
                        End If
                    End If
                Next
                If KinOk Then
                    Lbprog.CalcKinSums(Kin)
                    ' AnaAr is overwritten on every summed row, so WrtOne sees the dates of the
                    ' last summed row of the employee.
                    Lbprog.LoadOneDates(Kin.Ccode, Kin.Ecode, Kin.Ketos, Kin.Kmonth, AnaAr(0), AnaAr(1), AnaAr(2))
                    SumOne(Kin, AnaFnd, Kae, Amkae, KrKae, KrCode, KrPoso, AnEtos, AnMon, Oga, Foros, EisfAll, Plhr, Prokat, Xart)
                End If
                Rslt.MoveNext()
                ' When the next row belongs to another employee, the finished one is written.
                ' WrtOne steps back to read the previous row, returns, and reloads the
                ' accumulators. For example, with rows E1/0, E1/8 and E2/0, landing on E2 writes
                ' E1 from row E1/8.
                If Not Rslt.EOF Then
                    If Erg <> Trim(CStr(Rslt.Fields(0).Value)) Then
                        Erg = Trim(CStr(Rslt.Fields(0).Value))
                        ' An employee whose slot 0 total is zero is not written, and the
                        ' accumulators are simply reset from the new row.
                        If Amkae(0) <> 0 Then
                            WrtOne(Kin, Totals, ErgAa, AnaFnd, Kae, KaeCod, Amkae, KrKae, KrCode, KrPoso, AnEtos, AnMon, Foros, EisfAll, Plhr, Prokat, Xart, Oga, KaeVal, GrTot, EtTot, AnaAr)
                        Else
                            InitVal(AnaFnd, Kae, KaeCod, Amkae, KrKae, KrCode, KrPoso, AnEtos, AnMon, Foros, EisfAll, Plhr, Prokat, Xart, Oga)
                        End If
                    End If
                End If
            Loop Until Rslt.EOF
            ' The last employee is flushed after EOF. WrtOne moves to the last row to read its
            ' details.
            If Amkae(0) <> 0 Then
                WrtOne(Kin, Totals, ErgAa, AnaFnd, Kae, KaeCod, Amkae, KrKae, KrCode, KrPoso, AnEtos, AnMon, Foros, EisfAll, Plhr, Prokat, Xart, Oga, KaeVal, GrTot, EtTot, AnaAr)
            End If

            PrintLine(1, "</employees>")
            KaeTot = "<totals netAmount1="
            ' Format follows the current culture. Where the culture writes a decimal comma, the
            ' Mid assignment turns it into a dot, so 123456 becomes "1234,56" and then "1234.56".
            Mes = Format(Totals(0) / 100, "#####0.00")
            Mid(Mes, InStr(1, Mes, ",")) = "."
            KaeTot = KaeTot & Chr(34) & Mes & Chr(34) & " netAmount2="
            Mes = Format(Totals(1) / 100, "#####0.00")
            Mid(Mes, InStr(1, Mes, ",")) = "."
            KaeTot = KaeTot & Chr(34) & Mes & Chr(34) & " employerTax="
            Mes = Format(Totals(2) / 100, "#####0.00")
            Mid(Mes, InStr(1, Mes, ",")) = "."
            KaeTot = KaeTot & Chr(34) & Mes & Chr(34) & " deduction="
            Mes = Format(Totals(3) / 100, "#####0.00")
            Mid(Mes, InStr(1, Mes, ",")) = "."
            KaeTot = KaeTot & Chr(34) & Mes & Chr(34) & " gross="
            Mes = Format(Totals(4) / 100, "#####0.00")
            Mid(Mes, InStr(1, Mes, ",")) = "."
            KaeTot = KaeTot & Chr(34) & Mes & Chr(34) & "/>"
            PrintLine(1, KaeTot)
            PrintLine(1, "<totalsKAE>")
            PrintLine(1, "<grKAE>")
            ' Only codes with a non-zero sum appear in the company totals.
            For i = 0 To MaxKae
                If GrTot(i) <> 0 Then
                    Mes = Format(GrTot(i) / 100, "#####0.00")
                    Mid(Mes, InStr(1, Mes, ",")) = "."
                    PrintLine(1, "<KAE value=""" & KaeVal(i) & """ amount=""" & Mes & """/>")
                End If
            Next
            PrintLine(1, "</grKAE>")
            PrintLine(1, "<etKAE>")
            For i = 0 To MaxKae
                If EtTot(i) <> 0 Then
                    Mes = Format(EtTot(i) / 100, "#####0.00")
                    Mid(Mes, InStr(1, Mes, ",")) = "."
                    PrintLine(1, "<KAE value=""" & KaeVal(i) & """ amount=""" & Mes & """/>")
                End If
            Next
            PrintLine(1, "</etKAE>")
            PrintLine(1, "</totalsKAE>")
            PrintLine(1, "</organization>")
            PrintLine(1, "</organizations>")
            PrintLine(1, "</body>")
            PrintLine(1, "</psp>")
        End If
        Rslt.Close()
        ' Shown after the file is written, including when the query returned no rows.
        Lbmodule.ErrMess(27, "", "", 0)
        GoTo EndOfProc

ErrHand:
        ' Any runtime error in the export lands here. It then falls through to the same cleanup as
        ' a normal finish.
        MsgBox(Err.Number & " - " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
EndOfProc:
        ' The file and the main cursor are closed on every path, so the next export can reopen
        ' file number 1 and Rslt.
        FileClose(1)
        If Rslt.State <> ADODB.ObjectStateEnum.adStateClosed Then Rslt.Close()
        On Error GoTo 0
    End Sub

    Private Sub InitVal(ByRef AnaFnd As Boolean, ByRef Kae() As String, ByRef Cod() As String, ByRef Amkae() As Integer, ByRef KrKae() As String, ByRef KrCode() As Integer, ByRef KrPoso(,) As Integer, ByRef AnEtos() As Short, ByRef AnMon() As Byte, ByRef Foros As Integer, ByRef EisfAll As Integer, ByRef Plhr As Integer, ByRef Prokat As Integer, ByRef Xart As Integer, ByRef Oga As Integer)
        Dim i As Byte
        ' Does nothing at EOF. Otherwise it reads the packed strings of the current Rslt row, so
        ' the cursor must already sit on the employee's first row.
        If Not Rslt.EOF Then
            AnaFnd = False
            For i = 0 To 35
                If i <= 30 Then
                    ' Six characters per slot for codes and three per slot for sub-codes. For slot
                    ' 2, that is characters 13 to 18 of field 14 and characters 7 to 9 of field
                    ' 19.
                    Kae(i) = Trim(Mid(CStr(Rslt.Fields(14).Value), i * 6 + 1, 6))
                    Cod(i) = Trim(Mid(CStr(Rslt.Fields(19).Value), i * 3 + 1, 3))
                Else
                    ' Slots 31 to 35 start empty. WrtFl fills them per row from the Epi lookups.
                    Kae(i) = "" : Cod(i) = ""
                End If
                Amkae(i) = 0
                If i <= 11 Then
                    KrKae(i) = ""
                    KrCode(i) = 0
                    KrPoso(i, 0) = 0
                    KrPoso(i, 1) = 0
                End If
            Next
            Foros = 0 : EisfAll = 0
            Plhr = 0 : Prokat = 0 : Xart = 0 : Oga = 0
            AnEtos(0) = 0
            AnEtos(1) = 0
            AnMon(0) = 0
            AnMon(1) = 0
        End If
    End Sub

    Private Sub SumOne(ByRef Kin As Lbprog.Kinrec, ByRef AnaFnd As Boolean, ByRef Kae() As String, ByRef Amkae() As Integer, ByRef KrKae() As String, ByRef KrCode() As Integer, ByRef KrPoso(,) As Integer, ByRef AnEtos() As Short, ByRef AnMon() As Byte, ByRef Oga As Integer, ByRef Foros As Integer, ByRef EisfAll As Integer, ByRef Plhr As Integer, ByRef Prokat As Integer, ByRef Xart As Integer)
        Dim Fnd As Boolean
        Dim i, j As Byte
        ' AnaFnd stays True once any row of the employee has Kapod 8. That row's start and end
        ' year and month then drive the income dates in WrtOne.
        AnaFnd = AnaFnd Or Kin.Kapod = 8
        If Kin.Kapod = 8 Then
            AnEtos(0) = Kin.KanEt(0)
            AnEtos(1) = Kin.KanEt(1)
            AnMon(0) = Kin.KanMon(0)
            AnMon(1) = Kin.KanMon(1)
        End If
        ' Slot 0 gathers salary, extra items and the first eight Kaxia values of every summed row.
        Amkae(0) = Amkae(0) + Kin.Kmisthos + Kin.Kaxia3 + Kin.Kanadrom + Kin.Kprim + Kin.Kisol + Kin.Kaxia(0) + Kin.Kaxia(1) + Kin.Kaxia(2) + Kin.Kaxia(3) + Kin.Kaxia(4) + Kin.Kaxia(5) + Kin.Kaxia(6) + Kin.Kaxia(7)
        For i = 0 To 4
            ' An Epi amount without its own code goes into slot 0 instead of its slot from 31 to
            ' 35.
            If Trim(Kae(i + 31)) = "" Then
                Amkae(0) = Amkae(0) + Kin.KepidAxia(i)
            Else
                Amkae(i + 31) = Amkae(i + 31) + Kin.KepidAxia(i)
            End If
        Next
        Amkae(30) = Amkae(30) + Kin.Kaxia(8) + Kin.Kaxia(9) + Kin.Kaxia(10) + Kin.Kaxia(11)
        ' Ksposo(i) belongs to slot i+1, but it is added to the first slot from 1 onward that has
        ' the same code. The slot itself ends the search when no earlier slot matches. For
        ' example, if Kae(3) equals Kae(5), Ksposo(4) adds to Amkae(3). Empty codes also match
        ' each other.
        For i = 0 To 28
            Fnd = False
            For j = 1 To i + 1
                If Kae(j) = Kae(i + 1) Then
                    Amkae(j) = Amkae(j) + Kin.Ksposo(i, 0) + Kin.Ksposo(i, 1)
                    Fnd = True
                    Exit For
                End If
            Next j
            If Fnd = False Then Amkae(i + 1) = Amkae(i + 1) + Kin.Ksposo(i, 0) + Kin.Ksposo(i, 1)
            ' Only the first 12 entries have Tam codes. The code and kae of a found entry are
            ' refreshed on each row, while both shares keep adding up across the employee's rows.
            If i <= 11 Then
                If Kin.KtamCod(i) <> "" Then
                    TamRslt.Open("Select KrKae,KrCode From Tam Where Tcode='" & Replace(Kin.KtamCod(i), "'", "''") & "'", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If TamRslt.RecordCount > 0 Then
                        KrKae(i) = TamRslt.Fields(0).Value
                        KrCode(i) = TamRslt.Fields(1).Value
                        KrPoso(i, 0) = KrPoso(i, 0) + Kin.KergazAx(i, 0) + Kin.KergazAx(i, 1)
                        KrPoso(i, 1) = KrPoso(i, 1) + Kin.KergodAx(i, 0) + Kin.KergodAx(i, 1)
                    End If
                    TamRslt.Close()
                End If
            End If
        Next
        ' Single totals per employee, added up over all summed rows and reset by InitVal.
        Foros = Foros + Kin.Kfmy(0) + Kin.Kfmy(1)
        Xart = Xart + Kin.KergazXart + Kin.KergodXart
        Oga = Oga + Kin.KergazOga + Kin.KergodOga
        EisfAll = EisfAll + Kin.KeisfAll
        Prokat = Prokat + Kin.Kprokat(0) + Kin.Kprokat(1) + Kin.Kprokat(2) + Kin.Kprokat(3)
        Plhr = Plhr + Kin.Splhr
    End Sub

    Private Sub WrtOne(ByRef Kin As Lbprog.Kinrec, ByRef Totals() As Integer, ByRef ErgAa As Short, ByRef AnaFnd As Boolean, ByRef Kae() As String, ByRef Cod() As String, ByRef Amkae() As Integer, ByRef KrKae() As String, ByRef KrCode() As Integer, ByRef KrPoso(,) As Integer, ByRef AnEtos() As Short, ByRef AnMon() As Byte, ByRef Foros As Integer, ByRef EisfAll As Integer, ByRef Plhr As Integer, ByRef Prokat As Integer, ByRef Xart As Integer, ByRef Oga As Integer, ByRef KaeTot() As String, ByRef GrTot() As Integer, ByRef EtTot() As Integer, ByRef Dats() As String)
        Dim Mes As String
        Dim xx, i, j As Byte
        Dim Fnd As Boolean
        ' Precondition: Rslt sits one row past this employee, either on the next employee or at
        ' EOF. Stepping back puts it on the employee's last row so its fields can be printed.
        If Rslt.EOF Then
            Rslt.MoveLast()
        Else
            Rslt.MovePrevious()
        End If
        ' xx ends on the last filled KaeTot index counted from 1, so new codes are appended after
        ' it. Slot 0 is never filled by these appends.
        xx = 0
        Do While xx < MaxKae AndAlso KaeTot(xx + 1) <> ""
            xx = xx + 1
        Loop

        PrintLine(1, "<employee>")
        PrintLine(1, "<identification>")
        PrintLine(1, "<firstName>" & Lbmodule.ConvStrUtf(Trim(CStr(Rslt.Fields(3).Value))) & "</firstName>")
        PrintLine(1, "<lastName>" & Lbmodule.ConvStrUtf(Trim(CStr(Rslt.Fields(2).Value))) & "</lastName>")
        ErgAa = ErgAa + 1
        ' A running number across the whole file, kept in WrtFl's ErgAa.
        PrintLine(1, "<amm>" & CStr(ErgAa) & "</amm>")
        PrintLine(1, "<tin>" & Trim(VB.Left(Rslt.Fields(5).Value, 9)) & "</tin>")
        PrintLine(1, "<amka>" & Trim(CStr(Rslt.Fields(6).Value)) & "</amka>")
        PrintLine(1, "<policeId>" & Lbmodule.ConvStrUtf(Trim(CStr(Rslt.Fields(7).Value))) & "</policeId>")
        ' Uses characters 3 to 6 of the category field.
        PrintLine(1, "<category value=""" & Lbmodule.ConvStrUtf(Trim(Mid(CStr(Rslt.Fields(15).Value), 3, 4))) & """/>")
        PrintLine(1, "<scale>")
        If Val(VB.Right(Rslt.Fields(16).Value, 3)) = 999 Then ' Απλος υπάλληλος
            ' An Emk value of 0 is printed as 1.
            PrintLine(1, "<mk>" & IIf(Rslt.Fields(8).Value = 0, "1", CStr(Rslt.Fields(8).Value)) & "</mk>")
        Else
            PrintLine(1, "<rank>" & Trim(Mid(CStr(Rslt.Fields(16).Value), 4, 3)) & "</rank>")
        End If
        PrintLine(1, "</scale>")
        PrintLine(1, "<tel>" & Trim(CStr(Rslt.Fields(9).Value)) & "</tel>")
        ' The email element and the bic attribute are left out when empty.
        If Trim(Rslt.Fields(10).Value) <> "" Then PrintLine(1, "<email>" & Trim(Rslt.Fields(10).Value) & "</email>")
        PrintLine(1, "<bankAccount iban=""" & Trim(Rslt.Fields(11).Value) & """" & IIf(Trim(Rslt.Fields(17).Value) <> "", " bic=""" & Trim(Rslt.Fields(17).Value) & """", "") & "/>")
        PrintLine(1, "</identification>")
        ' Esymb values up to 15 get 1 added and higher ones get 2, so 15 gives 16 and 16 gives 18.
        ' partTime is written only when Eplhres is 0.
        PrintLine(1, "<payment contractType=""" & IIf(Rslt.Fields(18).Value <= 15, CStr(Rslt.Fields(18).Value + 1), CStr(Rslt.Fields(18).Value + 2)) & Chr(34) & IIf(Rslt.Fields(12).Value = 0, " partTime=""1""", "") & ">")
        If AnaFnd Then
            ' The start is the first day of AnMon(0) and the end is the last day of AnMon(1) from
            ' GetMaxMonthDay. Months below 10 get a leading zero, so 3 becomes "03".
            PrintLine(1, "<income year=""" & CStr(Kin.Ketos) & """ month=""" & CStr(Kin.Kmonth) & """ endDate=""" & CStr(AnEtos(1)) & "-" & IIf(AnMon(1) <= 9, "0" & CStr(AnMon(1)), CStr(AnMon(1))) & "-" & CStr(Lbmodule.GetMaxMonthDay(AnEtos(1), AnMon(1))) & Chr(34) & " startDate=" & Chr(34) & CStr(AnEtos(0)) & "-" & IIf(AnMon(0) <= 9, "0" & CStr(AnMon(0)), CStr(AnMon(0))) & "-01" & Chr(34) & " type=""" & "00" & Chr(34) & ">")
        Else
            ' LoadOneDates values are read as yyyymmdd. Each is used only when its year and month
            ' equal the run's, for example day 15 gives "-15". Otherwise the run month's first or
            ' last day is used.
            PrintLine(1, "<income year=""" & CStr(Kin.Ketos) & """ month=""" & CStr(Kin.Kmonth) & """ endDate=""" & IIf(Val(Mid(Dats(1), 1, 4)) = Kin.Ketos And Val(Mid(Dats(1), 5, 2)) = Kin.Kmonth, Mid(Dats(1), 1, 4) & "-" & Mid(Dats(1), 5, 2) & "-" & Mid(Dats(1), 7, 2), CStr(Kin.Ketos) & "-" & IIf(Kin.Kmonth <= 9, "0" & CStr(Kin.Kmonth), CStr(Kin.Kmonth)) & "-" & CStr(Lbmodule.GetMaxMonthDay(Kin.Ketos, Kin.Kmonth))) & Chr(34) & " startDate=" & Chr(34) & IIf(Val(Mid(Dats(0), 1, 4)) = Kin.Ketos And Val(Mid(Dats(0), 5, 2)) = Kin.Kmonth, Mid(Dats(0), 1, 4) & "-" & Mid(Dats(0), 5, 2) & "-" & Mid(Dats(0), 7, 2), CStr(Kin.Ketos) & "-" & IIf(Kin.Kmonth <= 9, "0" & CStr(Kin.Kmonth), CStr(Kin.Kmonth)) & "-01") & Chr(34) & " type=""" & "00" & Chr(34) & ">")
        End If
        For i = 0 To 35
            ' An empty code is printed as "0211" and an empty sub-code as "1". Every printed
            ' amount also adds to the gross total.
            If Amkae(i) <> 0 Then
                Mes = Format(Amkae(i) / 100, "#####0.00")
                Mid(Mes, InStr(1, Mes, ",")) = "."
                PrintLine(1, "<gr" & " amount=" & Chr(34) & Mes & Chr(34) & _
                             " kae=" & Chr(34) & IIf(Trim(Kae(i)) = "", "0211", Kae(i)) & Chr(34) & _
                             " code=" & Chr(34) & IIf(Trim(Cod(i)) = "", "1", Cod(i)) & Chr(34) & "/>")
                Totals(4) = Totals(4) + Amkae(i)
            End If
            ' Each slot's code is registered in KaeTot even when its amount is zero. It is still
            ' printed only if its GrTot sum ends up non-zero.
            Fnd = False
            For j = 0 To 99
                If IIf(Trim(Kae(i)) = "", "0211", Kae(i)) = KaeTot(j) Then
                    GrTot(j) = GrTot(j) + Amkae(i)
                    Fnd = True
                    Exit For
                End If
            Next
            If Fnd = False Then
                xx = xx + 1
                ' Past index 99, every further new code reuses slot 99.
                If xx > 99 Then xx = 99
                KaeTot(xx) = IIf(Trim(Kae(i)) = "", "0211", Kae(i))
                GrTot(xx) = GrTot(xx) + Amkae(i)
            End If
        Next
        ' Period index 1 leaves out the Tam de and et lines.
        If Period.SelectedIndex <> 1 Then
            For i = 0 To 11
                If KrPoso(i, 0) <> 0 Then
                    Mes = Format(KrPoso(i, 0) / 100, "#####0.00")
                    Mid(Mes, InStr(1, Mes, ",")) = "."
                    Totals(3) = Totals(3) + KrPoso(i, 0)
                    PrintLine(1, "<de amount=""" & Mes & """ code=""" & CStr(KrCode(i)) & """/>")
                    Mes = Format(KrPoso(i, 1) / 100, "#####0.00")
                    Mid(Mes, InStr(1, Mes, ",")) = "."
                    ' The et line is written only when the second share is non-zero, but EtTot is
                    ' registered either way.
                    If KrPoso(i, 1) <> 0 Then
                        PrintLine(1, "<et amount=""" & Mes & """ kae=""" & KrKae(i) & """ code=""" & CStr(KrCode(i)) & """/>")
                        Totals(2) = Totals(2) + KrPoso(i, 1)
                    End If
                    Fnd = False
                    For j = 0 To 99
                        If KrKae(i) = KaeTot(j) Then
                            EtTot(j) = EtTot(j) + KrPoso(i, 1)
                            Fnd = True
                            Exit For
                        End If
                    Next
                    If Fnd = False Then
                        xx = xx + 1
                        If xx > 99 Then xx = 99
                        KaeTot(xx) = KrKae(i)
                        EtTot(xx) = EtTot(xx) + KrPoso(i, 1)
                    End If
                End If
            Next
        End If
        ' Each of the four single totals becomes its own de line with a fixed code and adds to the
        ' deduction total.
        If Foros <> 0 Then
            Mes = Format(Foros / 100, "#####0.00")
            Mid(Mes, InStr(1, Mes, ",")) = "."
            PrintLine(1, "<de amount=""" & Mes & """ code=""" & "3011300" & """/>")
            Totals(3) = Totals(3) + Foros
        End If
        If EisfAll <> 0 Then
            Mes = Format(EisfAll / 100, "#####0.00")
            Mid(Mes, InStr(1, Mes, ",")) = "."
            PrintLine(1, "<de amount=""" & Mes & """ code=""" & "3089100" & """/>")
            Totals(3) = Totals(3) + EisfAll
        End If
        If Xart <> 0 Then
            Mes = Format(Xart / 100, "#####0.00")
            Mid(Mes, InStr(1, Mes, ",")) = "."
            PrintLine(1, "<de amount=""" & Mes & """ code=""" & "3122900" & """/>")
            Totals(3) = Totals(3) + Xart
        End If
        If Oga <> 0 Then
            Mes = Format(Oga / 100, "#####0.00")
            Mid(Mes, InStr(1, Mes, ",")) = "."
            PrintLine(1, "<de amount=""" & Mes & """ code=""" & "3122800" & """/>")
            Totals(3) = Totals(3) + Oga
        End If
        PrintLine(1, "</income>")
        ' The period type picks what is reported: indices 0 and 3 to 5 give Plhr, 1 gives Prokat,
        ' and 2 gives both. Other indices write no net amounts.
        Select Case Period.SelectedIndex
            Case 0, 3 To 5
                Mes = Format(Plhr / 100, "#####0.00")
                Mid(Mes, InStr(1, Mes, ",")) = "."
                PrintLine(1, "<netAmount1 value=""" & Mes & """/>")
                PrintLine(1, "<netAmount2 value=""" & "0.00" & """/>")
                Totals(0) = Totals(0) + Plhr
            Case 1
                Mes = Format(Prokat / 100, "#####0.00")
                Mid(Mes, InStr(1, Mes, ",")) = "."
                PrintLine(1, "<netAmount1 value=""" & Mes & """/>")
                PrintLine(1, "<netAmount2 value=""" & "0.00" & """/>")
                Totals(0) = Totals(0) + Prokat
            Case 2
                Mes = Format(Prokat / 100, "#####0.00")
                Mid(Mes, InStr(1, Mes, ",")) = "."
                PrintLine(1, "<netAmount1 value=""" & Mes & """/>")
                Mes = Format(Plhr / 100, "#####0.00")
                Mid(Mes, InStr(1, Mes, ",")) = "."
                PrintLine(1, "<netAmount2 value=""" & Mes & """/>")
                Totals(0) = Totals(0) + Prokat
                Totals(1) = Totals(1) + Plhr
        End Select
        PrintLine(1, "</payment>")
        PrintLine(1, "</employee>")

        ' Puts the cursor back on the row WrtFl left it on, either the next employee or EOF.
        Rslt.MoveNext()

        ' Resets the accumulators from the next employee's first row. At EOF, InitVal changes
        ' nothing.
        InitVal(AnaFnd, Kae, Cod, Amkae, KrKae, KrCode, KrPoso, AnEtos, AnMon, Foros, EisfAll, Plhr, Prokat, Xart, Oga)

    End Sub
End Class
