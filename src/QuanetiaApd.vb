' Collects a company code, a year and a month range of at most three months, then prints a summary
' or a detailed statement, or writes a fixed-width text file, all from one ordered query over Kins
' joined to Company, Ika, Ypo and, for the detailed paths, Ergaz. Each path first walks the
' recordset and totals days, pay and contributions for a fixed set of KtamCod codes, after
' LoadKinKin and CalcKinSums have filled a Kinrec for the row. The detailed print and the file
' then walk it again, filling 5-by-12 matrices per employee and month. They flush those matrices
' through PrtOne or PutOne whenever Ecode or Kmonth changes. The flush routines step the cursor
' back one row to read the finished group's columns and forward again, so they must be called with
' the cursor one row past that group. Keys and the toolbar drive everything: Enter and the arrows
' move between fields, F3 opens the company search, F10 writes the file and Escape closes, and
' KeyPr carries the last key into the Activated handler.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
''' <summary>
''' The form's fields hold the lookup recordset and the key state that the key, activation and print
''' handlers share.
''' </summary>
Public Class QuanetiaApd
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Ccode_Leave reopens and closes this recordset on each lookup. FormClosing sets it to
    ''' Nothing, after which every later lookup returns at once.
    ''' </summary>
    Private RstRslt As New ADODB.Recordset 'Ανοιγμα βασης
    ''' <summary>
    ''' KeyDown leaves its last key code here: 0 after Enter, the arrows or F10, the F3 code after a
    ''' search request. Activated reads it to tell a return from the search window apart from any
    ''' other activation.
    ''' </summary>
    Private KeyPr As Short             'προηγουμενο πληκτρο
    ''' <summary>
    ''' Counts the employee blocks PrtOne prints in one detailed run. Its parity decides when
    ''' PrtCommon2 repeats the header and which blocks end with the "0#" trailer.
    ''' </summary>
    Private OneCnt As Byte             'για ελεγχο εκτυπωσης
    ''' <summary>
    ''' Passed to CountCtrls at load and to every Lbmodule navigation call.
    ''' </summary>
    Private FldCnt As Short            'ελεγχος πεδιων
    ''' <summary>
    ''' Set True at load and on every Enter, and nothing in this form sets it False, so Up and Down
    ''' always navigate.
    ''' </summary>
    Private KeysEnable As Boolean      'enable/disable ελεγχου πλήκτρων
    ''' <summary>
    ''' Selecting the whole text on entry lets typing replace the year instead of inserting into it.
    ''' </summary>
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        ' After FixNumTxt, any text shorter than four characters, such as "24" or an empty box, is
        ' replaced by the year of Sdate.
        FixNumTxt(Me.Etos, 0, False)
        If Len(Trim(Etos.Text)) < 4 Then
            Etos.Text = VB.Year(Sdate)
        End If
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        ' Mon is a control array of two boxes, index 0 for the first month and 1 for the last, so
        ' GetIndex tells which one raised the event.
        Dim Index As Short = Mon.GetIndex(eventSender)
        Mon(Index).SelectionStart = 0
        Mon(Index).SelectionLength = Mon(Index).MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Dim Index As Short = Mon.GetIndex(eventSender)
        FixNumTxt(Mon(Index), 0, False)
        ' Both boxes are capped at 12 whatever box was left, so a value such as 15 in either
        ' becomes "12".
        If Val(Mon(0).Text) > 12 Then Mon(0).Text = "12"
        If Val(Mon(1).Text) > 12 Then Mon(1).Text = "12"
    End Sub
    ''' <summary>
    ''' Looks up the company name for the typed code. Load and Activated also call it directly to
    ''' fill Cepon after setting Ccode themselves.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        ' After FormClosing has set RstRslt to Nothing the handler does nothing.
        If IsNothing(RstRslt) Then Exit Sub
        ' A blank code only clears the name and needs no query.
        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
        Else
            ' A keyset cursor makes RecordCount known. Single quotes are doubled to keep
            ' the code inside the SQL literal. An unknown code clears both the code and the name.
            RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", misCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                ' Only the first matching row is read, and Fields(0) is Cepon, the one selected
                ' column.
                Cepon.Text = RstRslt.Fields(0).Value
            Else
                Ccode.Text = ""
                Cepon.Text = ""
            End If
            ' ADO raises an error when an open recordset is opened again, so closing here lets the
            ' next Leave reuse the same object.
            RstRslt.Close()
        End If
    End Sub
    ''' <summary>
    ''' Load sets CompSel to False and closing sets it back to True, so it is False only while this
    ''' form is open.
    ''' </summary>
    Private Sub QuanetiaApd_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
        RstRslt = Nothing
    End Sub
    ''' <summary>
    ''' Single exit path shared by the Escape key and the third toolbar button.
    ''' </summary>
    Private Sub Exodos()
        Me.Close()
    End Sub
    ''' <summary>
    ''' The F3 branch of KeyDown acts only when the active control's name starts with "Ccode", so
    ''' focus must move there first or the search window would not open.
    ''' </summary>
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Ccode.Focus()
        ' Calling KeyDown directly also stores F3 in KeyPr, which Activated reads when the form
        ' becomes active again after the search.
        QuanetiaApd_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub
    ''' <summary>
    ''' Runs on every activation, including the return from the company search and the clicks routed
    ''' through ForAll_Click and Frm_Click.
    ''' </summary>
    Private Sub QuanetiaApd_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim ControlName As String
        ' A minimized form is only being restored or shown in the task bar, so no focus or lookup
        ' work is done.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            ' Only the first five characters of the active control's name are compared, so any
            ' control whose name starts with "Ccode" matches.
            ControlName = Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
            Select Case ControlName
                Case "Ccode"
                    ' A non-blank Gcode(0) is copied into the code box and looked up through
                    ' Ccode_Leave. A blank one leaves the box as it was.
                    If Trim(Gcode(0)) <> "" Then
                        Ccode.Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode, New System.EventArgs())
                    End If
                    ' After a search the cursor moves straight on to the year field.
                    Etos.Focus()
                Case Else
                    ' Leaving here skips the focus rule below, so a pending F3 from any other
                    ' control changes nothing.
                    Exit Sub
            End Select
        End If
        ' KeyPr is 0 on the first activation after Load and after Enter, the arrows, F10 or a
        ' print, so each such activation puts the cursor back in the company code.
        If (KeyPr = 0) Then Ccode.Focus()
    End Sub
    ''' <summary>
    ''' Attached at load to the Click of every control. A click on a control that is neither a
    ''' Button nor named with a "Find" prefix reactivates the form, which runs Activated. Name is
    ''' read late-bound, which Option Strict Off allows.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
            Me.Activate()
        End If
    End Sub
    ''' <summary>
    ''' A click on the bare form surface reactivates it the same way.
    ''' </summary>
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    ''' <summary>
    ''' Wires the click routing, places the form, resets the shared state and fills default values
    ''' before the first Activated runs.
    ''' </summary>
    Private Sub QuanetiaApd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ControlList As List(Of Control) = New List(Of Control)


        ' Get every control!
        Dim currentControl As Control = Me.GetNextControl(Me, True)
        ControlList.Add(currentControl)
        While Not currentControl Is Nothing
            currentControl = Me.GetNextControl(currentControl, True)
            If Not currentControl Is Nothing Then
                ControlList.Add(currentControl)
            End If
        End While

        For Each ctrl As Control In ControlList
            ' ForAll_Click is added alongside any Click handler a control already has.
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next

        ' The position is given in twips and converted to pixels for the current screen.
        Top = VB6.TwipsToPixelsY(150)
        Left = VB6.TwipsToPixelsX(160)
        ' KeyPr 0 makes the first Activated put focus in the company code.
        KeyPr = 0
        CompSel = False
        KeysEnable = True
        LoadPrtImages((Me), 2, ImgLst, Tools)
        FixColors((Me))
        ' FldCnt is passed here and later to each Lbmodule call that moves between fields.
        Call CountCtrls(Me, FldCnt)
        ' The year and both months default to those of Sdate, so the range starts as a single
        ' month.
        Etos.Text = VB.Year(Sdate)
        Mon(0).Text = VB.Month(Sdate)
        Mon(1).Text = VB.Month(Sdate)
        ' A preselected company in Scomp is copied in and its name looked up at once.
        If Scomp <> "" Then
            Ccode.Text = Scomp
            Ccode_Leave(Ccode, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Handles only keys with no modifier. Every handled key sets Handled, and the final code is
    ''' kept in KeyPr for Activated.
    ''' </summary>
    Private Sub QuanetiaApd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData. For example Shift+Enter is &H1000D,
        ' and &H1000D \ &H10000 = 1, so it falls outside the Select.
        Dim Shift As Short = eventArgs.KeyData \ &H10000


        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Enter moves on to the next field by TabIndex, the same call Down makes.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    ' KeyCode is zeroed so KeyPr ends up 0 and the next activation does not look
                    ' like a search return.
                    KeyCode = 0
                    KeysEnable = True
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    If KeysEnable Then
                        Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    If KeysEnable Then
                        Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' F3 opens the company search only from the Ccode box. KeyPr keeps the F3 code
                    ' so Activated copies back the chosen code.
                    Select Case Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
                        Case "Ccode"
                            ' The search form is shown as a child of Main, so this form is
                            ' activated again when it closes.
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                    End Select
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    ' F10 writes the file directly, the same as the second toolbar button.
                    WrtData()
                    KeyCode = 0
            End Select
        End If
        ' A key outside the Select, or F3 and Escape, is stored as is. The keys zeroed above are
        ' stored as 0.
        KeyPr = KeyCode
        Exit Sub
    End Sub
    ''' <summary>
    ''' Prints the summary form: one pass sums days, pay and contributions per month of the range,
    ''' then PrtSynod lays out the page.
    ''' </summary>
    Private Sub PrtSyg()
        Dim Prtkin As Kinrec
        Dim Prt As New Lbprint()
        Dim Rslt As New ADODB.Recordset()
        Dim ktam, s As String
        ' Row is the month's offset from the first month (0 to 2). Column 0 holds days, 1 pay and
        ' 2 contributions, the last two as whole hundredths that are divided by 100 when printed.
        Dim Sums(2, 2) As Integer
        Dim Cnt As Byte
        Prtkin.Initialize()
        KeyPr = 0
        ' The range may span at most three months: 1 to 3 gives 2 and passes, 1 to 4 gives 3 and
        ' stops with ErrMess 11. This keeps the month offset within Sums' first bound.
        If Val(Mon(1).Text) - Val(Mon(0).Text) > 2 Then
            Call ErrMess(11, "", "", 0)
            Exit Sub
        End If
        ' Any run-time error from here on goes to lab2, which shows its description.
        On Error GoTo lab2
        ' The last four selected columns are Ecode, Ketos, Kmonth and Kapod, which the loop reads
        ' counting from the end. The Order By keeps one employee's rows together by month.
        s = "Select CypokIka,Ika.Iper,CnomMorf,Yepon,Yonoma,Ypateras,Cepon,Camt,CafmTayf,Codos,Cpolh,Ctk,Ctpte,Kins.Ecode,Kins.Ketos,Kmonth,Kapod " _
            & "From ((Kins " _
            & "Inner Join Company On Kins.Ccode = Company.Ccode) " _
            & "Inner Join Ika On Company.CypokIka = Ika.Icode) " _
            & "Inner Join Ypo On Kins.Ccode = Ypo.Ccode And Kins.Kypo = Ypo.Ycode " _
            & "Where Kins.Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Kins.Ketos=" & Val(Etos.Text) _
            & " And Kins.Kmonth>=" & Val(Mon(0).Text) & " And Kins.Kmonth<=" & Val(Mon(1).Text)
        s = s & " Order By Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
        ' A static, read-only cursor gives a real RecordCount and allow the
        ' MoveFirst and MoveLast calls that follow.
        Rslt.Open(s, misCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        ' With no rows nothing is added and the code goes straight on to the closing Prt calls.
        If Rslt.RecordCount > 0 Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("", "")
            Sums(0, 0) = 0
            Sums(0, 1) = 0
            Sums(0, 2) = 0
            Sums(1, 0) = 0
            Sums(1, 1) = 0
            Sums(1, 2) = 0
            Sums(2, 0) = 0
            Sums(2, 1) = 0
            Sums(2, 2) = 0
            Rslt.MoveFirst()
            Do
                ' The Kinrec is keyed by company, employee, year, month and Kapod from the current
                ' row before LoadKinKin and CalcKinSums are run on it. The loop then reads
                ' KtamCod, KergazAx, KergodAx, Kdays and Sapod from it.
                Prtkin.Ccode = Ccode.Text
                Prtkin.Ecode = Rslt.Fields(Rslt.Fields.Count - 4).Value
                Prtkin.Ketos = Rslt.Fields(Rslt.Fields.Count - 3).Value
                Prtkin.Kmonth = Rslt.Fields(Rslt.Fields.Count - 2).Value
                Prtkin.Kapod = Rslt.Fields(Rslt.Fields.Count - 1).Value
                LoadKinKin(Prtkin, False, False, False, False, False, False, False, False)
                CalcKinSums(Prtkin)
                ' Each Kinrec has 12 slots, each with a KtamCod code and two pairs of amounts.
                For Cnt = 0 To 11
                    ' Up to 11/2013 only four codes count. From 12/2013 on there are twelve. For
                    ' example Ketos 2013 with Kmonth 12 takes the second branch.
                    If (Prtkin.Ketos < 2013) Or (Prtkin.Ketos = 2013 And Prtkin.Kmonth <= 11) Then
                        ktam = Prtkin.KtamCod(Cnt)
                        Select Case ktam
                            Case "0402", "0412", "8000", "8006"
                                ' A slot counts only when its four amounts do not sum to zero.
                                If (Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)) <> 0 Then
                                    ' Days count only for Kapod 0 or 6. Kdays and Sapod belong to
                                    ' the whole record, so they are added once for each qualifying
                                    ' slot. The row is the month offset: with a first month of 4,
                                    ' Kmonth 6 goes to row 2.
                                    If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sums(Prtkin.Kmonth - Val(Mon(0).Text), 0) = Sums(Prtkin.Kmonth - Val(Mon(0).Text), 0) + Prtkin.Kdays
                                    Sums(Prtkin.Kmonth - Val(Mon(0).Text), 1) = Sums(Prtkin.Kmonth - Val(Mon(0).Text), 1) + Prtkin.Sapod
                                    Sums(Prtkin.Kmonth - Val(Mon(0).Text), 2) = Sums(Prtkin.Kmonth - Val(Mon(0).Text), 2) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                                End If
                        End Select
                    Else
                        Select Case Prtkin.KtamCod(Cnt)
                            Case "0402", "0403", "0404", "0412", "0413", "0414", "8000", "8004", "8005", "8006", "8009", "8010"
                                ' Same per-slot totals as above, over the wider code list.
                                If (Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)) <> 0 Then
                                    If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sums(Prtkin.Kmonth - Val(Mon(0).Text), 0) = Sums(Prtkin.Kmonth - Val(Mon(0).Text), 0) + Prtkin.Kdays
                                    Sums(Prtkin.Kmonth - Val(Mon(0).Text), 1) = Sums(Prtkin.Kmonth - Val(Mon(0).Text), 1) + Prtkin.Sapod
                                    Sums(Prtkin.Kmonth - Val(Mon(0).Text), 2) = Sums(Prtkin.Kmonth - Val(Mon(0).Text), 2) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                                End If
                        End Select
                    End If
                Next
                Rslt.MoveNext()
            Loop Until Rslt.EOF
            ' Rslt is at EOF here. PrtSynod moves it to the last row before reading the company
            ' fields.
            Call PrtSynod(Prt, Rslt, Sums)

        End If
        Rslt.Close()
        ' These calls run whether or not any row was found.
        Prt.FixTitles(Space(80) & "|", 0, 1)
        Prt.Initprint((80), 1, 0, 0, False, False, False, "", "", "")
        Prt.PictPages()
        Exit Sub
lab2:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Prints the detailed statement: a heading with month totals, then one block per employee,
    ''' month, payment kind and code slot, with repeated short headers and a signature area.
    ''' </summary>
    Private Sub PrtAnal()
        Dim Prtkin As Kinrec
        Dim Prt As New Lbprint()
        Dim Rslt As New ADODB.Recordset()
        Dim i, j, m As Byte
        Dim Cnt As Byte
        Dim s, ktam, r As String
        Dim c As Byte
        Dim Neazasf As Boolean
        ' Long matrices hold the three-month totals for the heading, laid out as in PrtSyg.
        Dim Sums(2, 2) As Long
        ' Per group of one employee and one month: the first index is the row m taken from Kapod,
        ' the second the code slot 0 to 11.
        Dim Sdays(4, 11) As Long
        Dim Sapod(4, 11) As Long
        ' Index 0 of the last dimension sums KergazAx and index 1 sums KergodAx, printed as
        ' separate contribution lines.
        Dim Skata(4, 11, 1) As Long
        ' Parallel tables filled below, one entry per code slot, copied into each printed block.
        Dim Spak(11) As String
        Dim Skad(11) As String
        Dim Seid(11) As String
        KeyPr = 0
        Prtkin.Initialize()
        ' Reset so the block numbering and header repetition start afresh for each run.
        OneCnt = 0
        If Val(Mon(1).Text) - Val(Mon(0).Text) > 2 Then
            Call ErrMess(11, "", "", 0)
            Exit Sub
        End If
        On Error GoTo lab10
        ' Adds the Ergaz columns, which PrtOne reads by position 12 to 23, before the four key
        ' columns that stay last. The Kapod filter keeps m within 0 to 3 once 6 is folded into 0.
        s = "Select CypokIka,Ika.Iper,CnomMorf,Yepon,Yonoma,Ypateras,Cepon,Camt,CafmTayf,Codos,Cpolh,Ctk,EariMhtr,Eamk,Eepon,Eonoma,EonomPat,EonomMht,EhmGenDt,Ypar,Eplhres,Efull,EypalOrom,Eafm,Kins.Ecode,Kins.Ketos,Kmonth,Kapod " _
            & "From (((Kins " _
            & "Inner Join Company On Kins.Ccode = Company.Ccode) " _
            & "Inner Join Ika On Company.CypokIka = Ika.Icode) " _
            & "Inner Join Ypo On Kins.Ccode = Ypo.Ccode And Kins.Kypo = Ypo.Ycode) " _
            & "Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode " _
            & "Where Kins.Kapod In (0,1,2,3,6) And Kins.Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Kins.Ketos=" & Val(Etos.Text) _
            & " And Kins.Kmonth>=" & Val(Mon(0).Text) & " And Kins.Kmonth<=" & Val(Mon(1).Text)
        s = s & " Order By Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
        Rslt.Open(s, misCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("", "")
            Sums(0, 0) = 0
            Sums(0, 1) = 0
            Sums(0, 2) = 0
            Sums(1, 0) = 0
            Sums(1, 1) = 0
            Sums(1, 2) = 0
            Sums(2, 0) = 0
            Sums(2, 1) = 0
            Sums(2, 2) = 0
            Rslt.MoveFirst()
            Do
                Prtkin.Ccode = Ccode.Text
                Prtkin.Ecode = Rslt.Fields(Rslt.Fields.Count - 4).Value
                Prtkin.Ketos = Rslt.Fields(Rslt.Fields.Count - 3).Value
                Prtkin.Kmonth = Rslt.Fields(Rslt.Fields.Count - 2).Value
                Prtkin.Kapod = Rslt.Fields(Rslt.Fields.Count - 1).Value
                LoadKinKin(Prtkin, False, False, False, False, False, False, False, False)
                CalcKinSums(Prtkin)
                ' Same first pass as PrtSyg, filling the monthly totals printed in the heading.
                For Cnt = 0 To 11
                    If (Prtkin.Ketos < 2013) Or (Prtkin.Ketos = 2013 And Prtkin.Kmonth <= 11) Then
                        ktam = Prtkin.KtamCod(Cnt)
                        Select Case ktam
                            Case "0402", "0412", "8000", "8006"
                                If (Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)) <> 0 Then
                                    If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sums(Prtkin.Kmonth - Val(Mon(0).Text), 0) = Sums(Prtkin.Kmonth - Val(Mon(0).Text), 0) + Prtkin.Kdays
                                    Sums(Prtkin.Kmonth - Val(Mon(0).Text), 1) = Sums(Prtkin.Kmonth - Val(Mon(0).Text), 1) + Prtkin.Sapod
                                    Sums(Prtkin.Kmonth - Val(Mon(0).Text), 2) = Sums(Prtkin.Kmonth - Val(Mon(0).Text), 2) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                                End If
                        End Select
                    Else
                        Select Case Prtkin.KtamCod(Cnt)
                            Case "0402", "0403", "0404", "0412", "0413", "0414", "8000", "8004", "8005", "8006", "8009", "8010"
                                If (Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)) <> 0 Then
                                    If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sums(Prtkin.Kmonth - Val(Mon(0).Text), 0) = Sums(Prtkin.Kmonth - Val(Mon(0).Text), 0) + Prtkin.Kdays
                                    Sums(Prtkin.Kmonth - Val(Mon(0).Text), 1) = Sums(Prtkin.Kmonth - Val(Mon(0).Text), 1) + Prtkin.Sapod
                                    Sums(Prtkin.Kmonth - Val(Mon(0).Text), 2) = Sums(Prtkin.Kmonth - Val(Mon(0).Text), 2) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                                End If
                        End Select
                    End If
                Next
                Rslt.MoveNext()
            Loop Until Rslt.EOF
            ' The heading reads company data from the first row, and this data is the same on
            ' every row of the one company.
            Rslt.MoveFirst()
            ' Every printed line is 80 characters of text followed by a five-character trailer, "0
            ' " for ordinary lines and "0#   " at the end of a block.
            Prt.PutLine(Space(26) & "ΑΝΑΛΥΤΙΚΗ ΚΑΤΑΣΤΑΣΗ ΑΠΟΔΟΧΩΝ" & Space(26) & "0    ", "")
            Prt.PutLine(Space(80) & "0    ", "")
            Prt.PutLine("ΤΥΠΟΣ ΔΗΛΩΣΗΣ        4 Συμπληρωματική", "")
            Prt.PutLine(Space(80) & "0    ", "")
            Prt.PutLine("ΥΠΟΚΑΤΆΣΤΗΜΑ ΙΚΑ" & Space(64) & "0    ", Ccode.Text)
            s = "ΥΠΟΒΟΛΗΣ:             " & Rslt.Fields(0).Value & " " & Rslt.Fields(1).Value
            ' Padding to 80 uses Space(80 - Len(s)). A text longer than 80 makes Space raise an
            ' error, which lands in lab10.
            s = s & Space(80 - Len(s))
            Prt.PutLine(s & "0    ", Ccode.Text)
            Prt.PutLine(Space(80) & "0    ", "")
            s = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & Rslt.Fields(6).Value
            s = s & Space(80 - Len(s))
            Prt.PutLine(s & "0    ", Ccode.Text)
            Prt.PutLine(Space(80) & "0    ", "")
            ' Characters 5 to 14 of Camt are printed.
            s = "Α.Μ.Ε.:" & Mid$(Rslt.Fields(7).Value, 5, 10) & Space(18) & "ΔΙΕΥΘΥΝΣΗ"
            s = s & Space(80 - Len(s))
            Prt.PutLine(s & "0    ", Ccode.Text)
            s = "Α.Φ.Μ.:" & Mid$(Rslt.Fields(8).Value, 1, 9)
            s = s & Space(21 - Len(s)) & Rslt.Fields(9).Value
            s = s & Space(80 - Len(s))
            Prt.PutLine(s & "0    ", Ccode.Text)
            s = Space(21) & Rslt.Fields(10).Value & " " & Rslt.Fields(11).Value
            s = s & Space(80 - Len(s))
            Prt.PutLine(s & "0    ", Ccode.Text)
            s = Space(21) & "ΑΠΟ ΜΗΝΑ/ΕΤΟΣ:" & Mon(0).Text & "/" & Etos.Text & Space(9) & "ΕΩΣ ΜΗΝΑ/ΕΤΟΣ:" & Mon(1).Text & "/" & Etos.Text
            s = s & Space(80 - Len(s))
            Prt.PutLine(s & "0    ", "")
            Prt.PutLine(Space(80) & "0    ", Ccode.Text)
            s = "ΣΥΝΟΛΑ ΑΝΑ ΜΗΝΑ:     "
            ' One column per month of the range, each followed by the year.
            For i = Val(Mon(0).Text) To Val(Mon(1).Text)
                s = s & Space(2 - Len(i)) & i & "/" & Etos.Text & Space(8)
            Next
            s = s & "ΣΥΝΟΛΑ"
            s = s & Space(80 - Len(s))
            Prt.PutLine(s & "0    ", "")
            s = "ΗΜΕΡΩΝ ΑΣΦΑΛΙΣΗΣ:   "
            For i = Val(Mon(0).Text) To Val(Mon(1).Text)
                ' Day totals are right-aligned in 14 characters. The extra column sums all three
                ' rows, and rows outside the range stay 0.
                s = s & Space(14 - Len(CStr(Sums(i - Val(Mon(0).Text), 0)))) & Sums(i - Val(Mon(0).Text), 0) & " "
            Next
            s = s & Space(14 - Len(CStr(Sums(0, 0) + Sums(1, 0) + Sums(2, 0)))) & Sums(0, 0) + Sums(1, 0) + Sums(2, 0) & " "
            s = s & Space(80 - Len(s))
            Prt.PutLine(s & "0    ", "")
            s = "ΑΠΟΔΟΧΩΝ:           "
            For i = Val(Mon(0).Text) To Val(Mon(1).Text)
                ' Amounts are stored in hundredths: 123456 prints as 1,234.56, with the separators
                ' of the current culture. A result wider than 14 characters is shown as 14
                ' asterisks.
                r = Format(Sums(i - Val(Mon(0).Text), 1) / 100, "###,###,##0.00")
                If Len(r) > 14 Then r = New String("*", 14)
                r = Space(14 - Len(r)) & r & " "
                s = s & r
            Next
            r = Format((Sums(0, 1) + Sums(1, 1) + Sums(2, 1)) / 100, "###,###,##0.00")
            If Len(r) > 14 Then r = New String("*", 14)
            r = Space(14 - Len(r)) & r & " "
            s = s & r
            s = s & Space(80 - Len(s))
            Prt.PutLine(s & "0    ", "")
            s = "ΚΑΤΑΒΛ.ΕΙΣΦΟΡΩΝ:    "
            For i = Val(Mon(0).Text) To Val(Mon(1).Text)
                r = Format(Sums(i - Val(Mon(0).Text), 2) / 100, "###,###,##0.00")
                If Len(r) > 14 Then r = New String("*", 14)
                r = Space(14 - Len(r)) & r & " "
                s = s & r
            Next
            r = Format((Sums(0, 2) + Sums(1, 2) + Sums(2, 2)) / 100, "###,###,##0.00")
            If Len(r) > 14 Then r = New String("*", 14)
            r = Space(14 - Len(r)) & r & " "
            s = s & r
            s = s & Space(80 - Len(s))
            Prt.PutLine(s & "0    ", "")
            r = ""
            c = 0
            ' The matrices must start at zero before the grouping pass because PrtOne adds nothing
            ' and only clears after each flush.
            For i = 0 To 4
                For j = 0 To 11
                    Sdays(i, j) = 0
                    Sapod(i, j) = 0
                    Skata(i, j, 0) = 0
                    Skata(i, j, 1) = 0
                Next
            Next
            ' Entry j matches the j-th code tested in the slot Select below: 0402, 0403, 0404,
            ' 0412, 0413, 0414, 8000, 8004, 8005, 8006, 8009, 8010. Its values are printed
            ' unchanged in that slot's block.
            Skad(0) = "0222" : Seid(0) = "000840" : Spak(0) = "0030"
            Skad(1) = "0220" : Seid(1) = "000846" : Spak(1) = "2721"
            Skad(2) = "0221" : Seid(2) = "000848" : Spak(2) = "2716"
            Skad(3) = "0222" : Seid(3) = "000841" : Spak(3) = "2710"
            Skad(4) = "0220" : Seid(4) = "000847" : Spak(4) = "2715"
            Skad(5) = "0221" : Seid(5) = "000849" : Spak(5) = "2716"
            Skad(6) = "0222" : Seid(6) = "000841" : Spak(6) = "2710"
            Skad(7) = "0221" : Seid(7) = "000849" : Spak(7) = "2716"
            Skad(8) = "0220" : Seid(8) = "000847" : Spak(8) = "2715"
            Skad(9) = "0222" : Seid(9) = "000840" : Spak(9) = "0030"
            Skad(10) = "0221" : Seid(10) = "000848" : Spak(10) = "2716"
            Skad(11) = "0220" : Seid(11) = "000846" : Spak(11) = "2721"
            Neazasf = False
            Do
                ' A change of Ecode (r) or Kmonth (c) from the previous row flushes the finished
                ' group first. r starts "" and c starts 0, so the first row never flushes. Rows of
                ' one employee and month with different Kapod stay in one group, in different rows
                ' m.
                If ((r <> Rslt.Fields(Rslt.Fields.Count - 4).Value) And (r <> "")) Or ((c <> Rslt.Fields(Rslt.Fields.Count - 2).Value) And (c <> 0)) Then
                    ' PrtOne reads the employee columns from the previous row, prints, clears the
                    ' matrices and returns the cursor to the current row.
                    Call PrtOne(Rslt, Prt, Sdays, Sapod, Skata, Spak, Skad, Seid, Prtkin)
                    If r <> Rslt.Fields(Rslt.Fields.Count - 4).Value Then
                        Neazasf = False
                    End If
                End If
                r = Rslt.Fields(Rslt.Fields.Count - 4).Value
                c = Rslt.Fields(Rslt.Fields.Count - 2).Value

                Prtkin.Ccode = Ccode.Text
                Prtkin.Ecode = Rslt.Fields(Rslt.Fields.Count - 4).Value
                Prtkin.Ketos = Rslt.Fields(Rslt.Fields.Count - 3).Value
                Prtkin.Kmonth = Rslt.Fields(Rslt.Fields.Count - 2).Value
                Prtkin.Kapod = Rslt.Fields(Rslt.Fields.Count - 1).Value
                LoadKinKin(Prtkin, False, False, False, False, False, False, False, False)
                CalcKinSums(Prtkin)
                ' The same row choice as in WrtData, with 6 folded into 0.
                m = Prtkin.Kapod
                If m = 6 Then m = 0
                For Cnt = 0 To 11
                    ' Unlike the first pass there is no check for nonzero amounts here. PrtOne
                    ' skips any cell whose contributions sum to zero.
                    Select Case Prtkin.KtamCod(Cnt)
                        Case "0402"
                            If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 0) = Sdays(m, 0) + Prtkin.Kdays
                            Sapod(m, 0) = Sapod(m, 0) + Prtkin.Sapod
                            Skata(m, 0, 0) = Skata(m, 0, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                            Skata(m, 0, 1) = Skata(m, 0, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                        Case "0403"
                            ' And binds tighter than Or, so this reads Ketos > 2013 Or (Ketos =
                            ' 2013 And Kmonth = 12). The code counts only from 12/2013 on.
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 1) = Sdays(m, 1) + Prtkin.Kdays
                                Sapod(m, 1) = Sapod(m, 1) + Prtkin.Sapod
                                Skata(m, 1, 0) = Skata(m, 1, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 1, 1) = Skata(m, 1, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                        Case "0404"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 2) = Sdays(m, 2) + Prtkin.Kdays
                                Sapod(m, 2) = Sapod(m, 2) + Prtkin.Sapod
                                Skata(m, 2, 0) = Skata(m, 2, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 2, 1) = Skata(m, 2, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                        Case "0412"
                            If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 3) = Sdays(m, 3) + Prtkin.Kdays
                            Sapod(m, 3) = Sapod(m, 3) + Prtkin.Sapod
                            Skata(m, 3, 0) = Skata(m, 3, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                            Skata(m, 3, 1) = Skata(m, 3, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                        Case "0413"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 4) = Sdays(m, 4) + Prtkin.Kdays
                                Sapod(m, 4) = Sapod(m, 4) + Prtkin.Sapod
                                Skata(m, 4, 0) = Skata(m, 4, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 4, 1) = Skata(m, 4, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                        Case "0414"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 5) = Sdays(m, 5) + Prtkin.Kdays
                                Sapod(m, 5) = Sapod(m, 5) + Prtkin.Sapod
                                Skata(m, 5, 0) = Skata(m, 5, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 5, 1) = Skata(m, 5, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                        Case "8000"
                            If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 6) = Sdays(m, 6) + Prtkin.Kdays
                            Sapod(m, 6) = Sapod(m, 6) + Prtkin.Sapod
                            Skata(m, 6, 0) = Skata(m, 6, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                            Skata(m, 6, 1) = Skata(m, 6, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                        Case "8004"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 7) = Sdays(m, 7) + Prtkin.Kdays
                                Sapod(m, 7) = Sapod(m, 7) + Prtkin.Sapod
                                Skata(m, 7, 0) = Skata(m, 7, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 7, 1) = Skata(m, 7, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                        Case "8005"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 8) = Sdays(m, 8) + Prtkin.Kdays
                                Sapod(m, 8) = Sapod(m, 8) + Prtkin.Sapod
                                Skata(m, 8, 0) = Skata(m, 8, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 8, 1) = Skata(m, 8, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                        Case "8006"
                            If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 9) = Sdays(m, 9) + Prtkin.Kdays
                            Sapod(m, 9) = Sapod(m, 9) + Prtkin.Sapod
                            Skata(m, 9, 0) = Skata(m, 9, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                            Skata(m, 9, 1) = Skata(m, 9, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                        Case "8009"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 10) = Sdays(m, 10) + Prtkin.Kdays
                                Sapod(m, 10) = Sapod(m, 10) + Prtkin.Sapod
                                Skata(m, 10, 0) = Skata(m, 10, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 10, 1) = Skata(m, 10, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                        Case "8010"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 11) = Sdays(m, 11) + Prtkin.Kdays
                                Sapod(m, 11) = Sapod(m, 11) + Prtkin.Sapod
                                Skata(m, 11, 0) = Skata(m, 11, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 11, 1) = Skata(m, 11, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                    End Select
                Next
                Rslt.MoveNext()
            Loop Until Rslt.EOF
            ' Flushes the last group. The cursor is at EOF, so PrtOne moves to the last row and
            ' ends at EOF again.
            Call PrtOne(Rslt, Prt, Sdays, Sapod, Skata, Spak, Skad, Seid, Prtkin)
            ' Puts the cursor back on a row so PrtCommon2 can read company fields.
            If Rslt.EOF Then Rslt.MoveLast()
            ' Blocks with an odd number end with "0#". With an even count (2, 4 and so on) the
            ' last block did not, so a blank "0#" line is added. With no blocks, 0 - 1 gives -1,
            ' whose Mod 2 is nonzero, so the line is also added.
            If (OneCnt <> 1) And ((OneCnt - 1) Mod 2 <> 0) Then Prt.PutLine(Space(80) & "0#   ", "")
            Call PrtCommon2(Rslt, Prt)
            Prt.PutLine(Space(80) & "0    ", "")
            s = "ΗΜΕΡΟΜΗΝΙΑ                                              ΗΜΕΡΟΜΗΝΙΑ"
            s = s & Space(14) & "0    "
            Prt.PutLine(s, "")
            s = "ΥΠΟΒΟΛΗΣ ΑΠΔ                                            ΠΑΡΑΛΑΒΗΣ ΑΠΔ"
            s = s & Space(11) & "0    "
            Prt.PutLine(s, "")
            Prt.PutLine(Space(80) & "0    ", "")
            Prt.PutLine(Space(80) & "0    ", "")
            s = "      O ΔΗΛΩΝ                                             Ο ΠΑΡΑΛΑΒΩΝ"
            s = s & Space(11) & "0    "
            Prt.PutLine(s, "")
            Prt.PutLine(Space(80) & "0    ", "")
            Prt.PutLine(Space(80) & "0    ", "")
            Prt.PutLine(Space(80) & "0    ", "")
            Prt.PutLine(Space(80) & "0    ", "")
            s = "(Σφραγίδα-Υπογραφή)                                    (Σφραγίδα-Υπογραφή)"
            s = s & Space(6) & "0#   "
            Prt.PutLine(s, "")
            Rslt.MoveNext()
        End If
        ' Close and the page set-up below run whether or not any row was found.
        Rslt.Close()
        Prt.FixTitles(Space(80) & "|", 0, 1)
        Call Prt.Initprint((80), 1, 0, 0, False, False, False, "", "", "")
        Prt.PictPages()
        Exit Sub
lab10:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Prints one block for every row and slot of the finished group whose two contribution totals
    ''' do not sum to zero, then clears all matrices for the next group.
    ''' </summary>
    Private Sub PrtOne(ByRef Rslt As ADODB.Recordset, ByRef Prt As Lbprint, ByRef Sdays(,) As Long, ByRef Sapod(,) As Long, ByRef Skata(,,) As Long, ByRef Spak() As String, ByRef Skad() As String, ByRef Seid() As String, ByRef Prtkin As Kinrec)
        Dim s, t As String
        Dim i As Byte
        Dim j As Byte
        ' On entry the cursor is on the first row of the next group, or at EOF after the last
        ' group. Stepping back puts it on the finished group's last row, so Fields 12 to 23 belong
        ' to its employee. Prtkin still holds that group's last loaded record.
        If Rslt.EOF Then
            Rslt.MoveLast()
        Else
            Rslt.MovePrevious()
        End If
        For i = 0 To 4
            For j = 0 To 11
                If (Skata(i, j, 0) + Skata(i, j, 1)) <> 0 Then
                    ' Before blocks 2, 4, 6 and so on, the short header is repeated. Together with
                    ' the trailer rule below, block 1 stands alone and later blocks pair up as 2
                    ' and 3, 4 and 5, each pair headed by PrtCommon2.
                    If OneCnt <> 0 And (OneCnt - 1) Mod 2 = 0 Then Call PrtCommon2(Rslt, Prt)
                    OneCnt = OneCnt + 1
                    Prt.PutLine(Space(80) & "0    ", "")
                    s = "ΑΡ.ΠΑΡΑΡΤ./ΚΑΔ:      0000/" & Skad(j)
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΑΡΙΘΜ.ΜΗΤΡΩΟΥ.ΑΣΦ:   "
                    ' Takes the first 10 characters of EariMhtr, trimmed and cut at the first "*",
                    ' then zero-padded to 15. For example "12345*67" prints as 000000000012345.
                    t = Trim(Mid$(Rslt.Fields(12).Value, 1, 10))
                    Dim pos As Byte = InStr(1, t, "*")
                    If pos <> 0 Then t = Microsoft.VisualBasic.Left(t, pos - 1)
                    s = s & New String("0", 15 - Len(t)) & t
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "Α.Μ.Κ.Α:             "
                    ' AMKA is zero-padded to 11 characters.
                    t = Trim(Rslt.Fields(13).Value)
                    s = s & New String("0", 11 - Len(t)) & t
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΕΠΩΝΥΜΟ:             " & Rslt.Fields(14).Value
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΟΝΟΜΑ:               " & Rslt.Fields(15).Value
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ONOMA ΠΑΤΡΟΣ:        " & Rslt.Fields(16).Value
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΟΝΟΜΑ ΜΗΤΡΟΣ:        " & Rslt.Fields(17).Value
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    ' Splits the 8-character EhmGenDt as 2, 2 and 4 characters: "01021980" prints
                    ' as 01/02/1980.
                    s = "ΗΜ/ΝΙΑ ΓΕΝΝΗΣΗΣ:     " & Mid$(Rslt.Fields(18).Value, 1, 2) & "/" & Mid$(Rslt.Fields(18).Value, 3, 2) & "/" & Mid$(Rslt.Fields(18).Value, 5, 4)
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "Α.Φ.Μ.:              " & Mid$(Rslt.Fields(23).Value, 1, 9)
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    ' Field 20 (Eplhres) and field 21 (Efull) print "ΟΧΙ" when 0 and "ΝΑΙ"
                    ' otherwise.
                    s = "ΠΛΗΡΕΣ ΩΡΑΡΙΟ:       " & IIf(Rslt.Fields(20).Value = 0, "ΟΧΙ", "ΝΑΙ")
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΟΛΕΣ ΟΙ ΕΡΓΑΣΙΜΕΣ:   " & IIf(Rslt.Fields(21).Value = 0, "ΟΧΙ", "ΝΑΙ")
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    ' Kkyriak comes from the group's last loaded Kinrec, not from the matrices.
                    s = "ΚΥΡΙΑΚΕΣ:        :   " & Prtkin.Kkyriak
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΚΩΔΙΚΌΣ ΕΙΔΙΚΟΤΗΤΑΣ: " & Seid(j)
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΕΙΔ.ΠΕΡΙΠΤ.ΑΣΦΑΛ.:   "
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΠΑΚΕΤΟ ΚΑΛΥΨΗΣ:      " & Spak(j)
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     " & Prtkin.Kmonth & "/" & Prtkin.Ketos
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      "
                    s = s & "0"
                    ' The row becomes a three-character type after the leading "0": row 0 (Kapod 0
                    ' or 6) gives 001, 1 gives 004, 2 gives 003, 3 gives 005 and 4 gives 011.
                    Select Case i
                        Case 0
                            s = s & "01"
                        Case 1
                            s = s & "04"
                        Case 2
                            s = s & "03"
                        Case 3
                            s = s & "05"
                        Case 4
                            s = s & "11"
                    End Select
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΗΜΕΡΕΣ ΑΣΦΑΛΙΣΗΣ:    "
                    ' The day count is converted to text here and right-aligned in 15 characters.
                    t = Sdays(i, j)
                    s = s & Space(15 - Len(t)) & t
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΗΜΕΡΟΜΙΣΘΙΟ:         "
                    ' Daily rate is pay divided by days and by 100: 150000 over 25 days prints
                    ' 60.00. With zero days t still holds "0" from the day line above, so 0 is
                    ' printed.
                    If Sdays(i, j) <> 0 Then t = Format(Sapod(i, j) / Sdays(i, j) / 100, "###,###,##0.00")
                    t = Space(15 - Len(t)) & t & " "
                    s = s & t
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΑΠΟΔΟΧΕΣ:            "
                    t = Format(Sapod(i, j) / 100, "###,###,##0.00")
                    ' Wider than 15 characters is shown as 15 asterisks, the same rule the lines
                    ' below follow.
                    If Len(t) > 15 Then t = New String("*", 15)
                    t = Space(15 - Len(t)) & t & " "
                    s = s & t
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΕΙΣΦΟΡΕΣ ΑΣΦΑΛΙΣΜ.:  "
                    t = Format(Skata(i, j, 0) / 100, "###,###,##0.00")
                    If Len(t) > 15 Then t = New String("*", 15)
                    t = Space(15 - Len(t)) & t & " "
                    s = s & t
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΕΙΣΦΟΡΕΣ ΕΡΓΟΔΟΤΗ:   "
                    t = Format(Skata(i, j, 1) / 100, "###,###,##0.00")
                    If Len(t) > 15 Then t = New String("*", 15)
                    t = Space(15 - Len(t)) & t & " "
                    s = s & t
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΣΥΝΟΛΙΚΕΣ ΕΙΣΦΟΡΕΣ:  "
                    t = Format((Skata(i, j, 0) + Skata(i, j, 1)) / 100, "###,###,##0.00")
                    If Len(t) > 15 Then t = New String("*", 15)
                    t = Space(15 - Len(t)) & t & " "
                    s = s & t
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΕΠΙΔΟΤ.ΑΣΦΑΛ.(ΠΟΣΟ): "
                    ' The three subsidy lines always print a fixed 0,00.
                    t = "0,00"
                    t = Space(15 - Len(t)) & t & " "
                    s = s & t
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΕΠΙΔΟΤΗΣΗ ΕΡΓΟΔ.(%): "
                    t = "0,00"
                    t = Space(15 - Len(t)) & t & " "
                    s = s & t
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΕΠΙΔΟΤ.ΕΡΓΟΔ.(ΠΟΣΟ): "
                    t = "0,00"
                    t = Space(15 - Len(t)) & t & " "
                    s = s & t
                    s = s & Space(80 - Len(s))
                    Prt.PutLine(s & "0    ", "")
                    s = "ΚΑΤΑΒΛ.ΕΙΣΦΟΡΕΣ:     "
                    ' The paid total repeats the sum of the two contribution totals printed above.
                    t = Format((Skata(i, j, 0) + Skata(i, j, 1)) / 100, "###,###,##0.00")
                    If Len(t) > 15 Then t = New String("*", 15)
                    t = Space(15 - Len(t)) & t & " "
                    s = s & t
                    s = s & Space(80 - Len(s))
                    ' OneCnt has already been incremented, so blocks 1, 3, 5 and so on end with
                    ' the "0#" trailer.
                    If OneCnt = 1 Or (OneCnt - 1) Mod 2 = 0 Then
                        Prt.PutLine(s & "0#   ", "")
                    Else
                        Prt.PutLine(s & "0    ", "")
                    End If
                End If
            Next
        Next
        ' Clearing here means the next group starts from zero without the caller resetting
        ' anything.
        For i = 0 To 4
            For j = 0 To 11
                Sdays(i, j) = 0
                Sapod(i, j) = 0
                Skata(i, j, 0) = 0
                Skata(i, j, 1) = 0
            Next
        Next
        ' Returns the cursor to where it was on entry: the next group's first row, or EOF after
        ' the last group.
        Rslt.MoveNext()
    End Sub
    ''' <summary>
    ''' Short header of employer numbers from the current row and the chosen period. PrtOne prints
    ''' it before even-numbered blocks, and PrtAnal once more before the signature area.
    ''' </summary>
    Private Sub PrtCommon2(ByRef Rslt As ADODB.Recordset, ByRef Prt As Lbprint)
        Dim s As String
        ' Characters 5 to 14 of Camt and the first 9 of CafmTayf are printed.
        s = "Α.Μ.Ε.:" & Mid$(Rslt.Fields(7).Value, 5, 10) & " "
        s = s & "Α.Φ.Μ.:" & Mid$(Rslt.Fields(8).Value, 1, 9)
        s = s & Space(80 - Len(s))
        Prt.PutLine(s & "0    ", Ccode.Text)
        s = "ΑΠΟ ΜΗΝΑ/ΕΤΟΣ:" & Mon(0).Text & "/" & Etos.Text & " ΕΩΣ ΜΗΝΑ/ΕΤΟΣ:" & Mon(1).Text & "/" & Etos.Text
        s = s & Space(80 - Len(s))
        Prt.PutLine(s & "0    ", "")
    End Sub
    ''' <summary>
    ''' Lays out the summary page from the monthly totals PrtSyg collected and the company columns
    ''' of its query.
    ''' </summary>
    Private Sub PrtSynod(ByRef Prt As Lbprint, ByVal Rslt As ADODB.Recordset, ByRef Sums(,) As Integer)
        Dim s, r As String
        Dim m As Short
        ' The recordset passed in is the caller's object, so this MoveLast also moves PrtSyg's
        ' cursor off EOF. The fields read come from Company and Ika, which are the same on every
        ' row of the one company.
        Rslt.MoveLast()
        Prt.PutLine(Space(27) & "ΣΥΝΟΔΕΥΤΙΚΟ ΕΝΤΥΠΟ Α.Π.Δ." & Space(28) & "0     ", "")
        Prt.PutLine(Space(15) & "ΥΠΟΒΑΛΛΟΜΕΝΗΣ ΣΕ ΗΛΕΚΤΡΟΝΙΚΗ ΜΟΡΦΗ (Δισκέτα ή CD)" & Space(16) & "0     ", "")
        Prt.PutLine(Space(80) & "0    ", "")

        Call PrtCommon1(Prt, Rslt)

        Prt.PutLine(Space(80) & "0    ", "")
        s = "Α.Μ.Ε.:" & Mid$(Rslt.Fields(7).Value, 5, 10)
        s = s & Space(80 - Len(s))
        Prt.PutLine(s & "0    ", Rslt.Fields(0).Value)
        ' Up to 13 characters of CafmTayf are shown here, against 9 in the detailed print.
        s = "Α.Φ.Μ.:" & Mid$(Rslt.Fields(8).Value, 1, 13)
        s = s & Space(80 - Len(s))
        Prt.PutLine(s & "0    ", Rslt.Fields(0).Value)
        Prt.PutLine(Space(80) & "0    ", "")
        s = "ΔΙΕΥΘΥΝΣΗ:           " & Rslt.Fields(9).Value
        s = s & Space(80 - Len(s))
        Prt.PutLine(s & "0    ", Rslt.Fields(0).Value)
        ' Ctk is printed before Cpolh on this line.
        s = Space(21) & Rslt.Fields(11).Value & " " & Rslt.Fields(10).Value
        s = s & Space(80 - Len(s))
        Prt.PutLine(s & "0    ", Rslt.Fields(0).Value)
        Prt.PutLine(Space(80) & "0    ", "")
        ' Months below 10 get a leading space so 4 prints as " 4" and the columns line up.
        Prt.PutLine("ΑΠΟ ΜΗΝΑ/ΕΤΟΣ       " & IIf(Val(Mon(0).Text) <= 9, " " & Val(Mon(0).Text), Val(Mon(0).Text)) & "/" & Etos.Text & Space(53) & "0    ", Rslt.Fields(0).Value)
        Prt.PutLine("ΕΩΣ ΜΗΝΑ/ΕΤΟΣ       " & IIf(Val(Mon(1).Text) <= 9, " " & Val(Mon(1).Text), Val(Mon(1).Text)) & "/" & Etos.Text & Space(53) & "0    ", Rslt.Fields(0).Value)
        Prt.PutLine(Space(36) & "ΗΜΕΡΩΝ        ΑΠΟΔΟΧΩΝ      ΚΑTΑΒΛΗΘΕΙΣΩΝ   0    ", "")
        Prt.PutLine(Space(36) & "ΑΣΦΑΛΙΣΗΣ                   ΕΙΣΦΟΡΩΝ        0    ", "")
        ' A month gets its own line only when its contribution total is nonzero. The totals line
        ' below still adds all three rows.
        For m = Val(Mon(0).Text) To Val(Mon(1).Text)
            If Sums(m - Val(Mon(0).Text), 2) <> 0 Then
                s = "ΣΥΝΟΛΑ ΑΝΑ ΜΗΝΑ     " & IIf(m <= 9, " " & m, m) & "/" & Etos.Text & "      "
                s = s & Space(14 - Len(CStr(Sums(m - Val(Mon(0).Text), 0)))) & Sums(m - Val(Mon(0).Text), 0) & " "
                r = Format(Sums(m - Val(Mon(0).Text), 1) / 100, "###,###,##0.00")
                If Len(r) > 14 Then r = New String("*", 14)
                r = Space(14 - Len(r)) & r & " "
                s = s & r
                r = Format(Sums(m - Val(Mon(0).Text), 2) / 100, "###,###,##0.00")
                If Len(r) > 14 Then r = New String("*", 14)
                r = Space(14 - Len(r)) & r & " "
                s = s & r
                s = s & Space(80 - Len(s))
                Prt.PutLine(s & "0    ", "")
            End If
        Next
        Prt.PutLine(Space(80) & "0    ", "")
        s = Space(21) & "ΣΥΝΟΛΑ      "
        ' Rows for months outside the range were never filled, so they add 0.
        s = s & Space(14 - Len(CStr(Sums(0, 0) + Sums(1, 0) + Sums(2, 0)))) & Sums(0, 0) + Sums(1, 0) + Sums(2, 0) & " "
        r = Format((Sums(0, 1) + Sums(1, 1) + Sums(2, 1)) / 100, "###,###,##0.00")
        If Len(r) > 14 Then r = New String("*", 14)
        r = Space(14 - Len(r)) & r & " "
        s = s & r
        r = Format((Sums(0, 2) + Sums(1, 2) + Sums(2, 2)) / 100, "###,###,##0.00")
        If Len(r) > 14 Then r = New String("*", 14)
        r = Space(14 - Len(r)) & r & " "
        s = s & r
        s = s & Space(80 - Len(s))
        Prt.PutLine(s & "0    ", "")
        Prt.PutLine(Space(80) & "0    ", "")
        Prt.PutLine("Δηλώνω υπεύθυνα, οτι τα αναγραφόμενα συγκεντρωτικά στοιχεία του παρόντος εντύπου0    ", "")
        Prt.PutLine("περιέχονται στο υποβαλλόμενο ηλεκτρονικό μέσο.                                  0    ", "")
        Prt.PutLine(Space(80) & "0    ", "")
        Prt.PutLine("Ο ΔΗΛΩΝ ΕΡΓΟΔΟΤΗΣ                                                  Ο ΠΑΡΑΛΑΒΩΝ  0    ", "")
        Prt.PutLine(Space(80) & "0    ", "")
        Prt.PutLine(Space(80) & "0    ", "")
        Prt.PutLine(Space(80) & "0    ", "")
        Prt.PutLine(Space(80) & "0    ", "")
        Prt.PutLine("Ημερομηνία Υποβολής" & Space(61) & "0#   ", "")
    End Sub
    ''' <summary>
    ''' Prints the declaration-type and employer lines of the summary page from the first columns of
    ''' PrtSyg's query.
    ''' </summary>
    Private Sub PrtCommon1(ByRef Prt As Lbprint, ByVal Rslt As ADODB.Recordset)
        Dim s As String
        Prt.PutLine("ΤΥΠΟΣ ΔΗΛΩΣΗΣ        04 Συμπληρωματική", "")
        Prt.PutLine(Space(80) & "0    ", "")
        Prt.PutLine("ΥΠΟΚΑΤΆΣΤΗΜΑ ΙΚΑ" & Space(64) & "0    ", Rslt.Fields(0).Value)
        ' Only the last three characters of CypokIka are printed.
        s = "ΥΠΟΒΟΛΗΣ:            " & Microsoft.VisualBasic.Right(Rslt.Fields(0).Value, 3) & " " & Rslt.Fields(1).Value
        s = s & Space(80 - Len(s))
        Prt.PutLine(s & "0    ", Rslt.Fields(0).Value)
        Prt.PutLine(Space(80) & "0    ", "")
        s = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & Rslt.Fields(6).Value
        s = s & Space(80 - Len(s))
        Prt.PutLine(s & "0    ", Rslt.Fields(0).Value)
        ' With ApdSel equal to 1 an extra line shows field 12, which is Ctpte in PrtSyg's query.
        If ApdSel = 1 Then
            s = "Τ.Π.Τ.Ε. ΙΚΑ     :   " & Rslt.Fields(12).Value
            s = s & Space(80 - Len(s))
            Prt.PutLine(s & "0    ", Rslt.Fields(0).Value)
        End If
        Prt.PutLine(Space(80) & "0    ", "")
    End Sub
    ''' <summary>
    ''' Writes the file: a first pass sums the whole range, PutFrstPg writes the header record, a
    ''' grouping pass writes the employee and detail records through PutOne, and PutLastPg writes
    ''' "EOF" and closes the file.
    ''' </summary>
    Private Sub WrtData()
        Dim Prtkin As Kinrec
        Dim Rslt As New ADODB.Recordset()
        Dim i, j, m, c As Byte
        Dim Cnt As Byte
        Dim s, ktam, r As String
        Dim Neazasf As Boolean
        ' Totals over the whole range, not per month: index 0 holds days, 1 pay and 2
        ' contributions, as whole hundredths for the amounts.
        Dim Sums(2) As Integer
        ' Integer matrices here, matching PutOne's parameters, while PrtAnal uses Long.
        Dim Sdays(4, 11) As Integer
        Dim Sapod(4, 11) As Integer
        Dim Skata(4, 11, 1) As Integer
        Dim Spak(11) As String
        Dim Skad(11) As String
        Dim Seid(11) As String
        KeyPr = 0
        Prtkin.Initialize()
        ' Same three-month limit as the print routines.
        If Val(Mon(1).Text) - Val(Mon(0).Text) > 2 Then
            Call ErrMess(11, "", "", 0)
            Exit Sub
        End If
        On Error GoTo lab10
        ' Same column order as the detailed print query, which PutFrstPg and PutOne read by
        ' position, with a Kapod filter that also keeps 4.
        s = "Select CypokIka,Ika.Iper,CnomMorf,Yepon,Yonoma,Ypateras,Cepon,Camt,CafmTayf,Codos,Cpolh,Ctk,EariMhtr,Eamk,Eepon,Eonoma,EonomPat,EonomMht,EhmGenDt,Ypar,Eplhres,Efull,EypalOrom,Eafm,Kins.Ecode,Kins.Ketos,Kmonth,Kapod " _
            & "From (((Kins " _
            & "Inner Join Company On Kins.Ccode = Company.Ccode) " _
            & "Inner Join Ika On Company.CypokIka = Ika.Icode) " _
            & "Inner Join Ypo On Kins.Ccode = Ypo.Ccode And Kins.Kypo = Ypo.Ycode) " _
            & "Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode " _
            & "Where Kins.Kapod In (0,1,2,3,4,6) And Kins.Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Kins.Ketos=" & Val(Etos.Text) _
            & " And Kins.Kmonth>=" & Val(Mon(0).Text) & " And Kins.Kmonth<=" & Val(Mon(1).Text)
        s = s & " Order By Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
        Rslt.Open(s, misCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        ' ErrMess 27 ends a run that found rows and ErrMess 18 one that found none.
        If Rslt.RecordCount > 0 Then
            Sums(0) = 0
            Sums(1) = 0
            Sums(2) = 0
            Rslt.MoveFirst()
            ' Same first pass as PrtSyg, but all months go into one set of totals.
            Do
                Prtkin.Ccode = Ccode.Text
                Prtkin.Ecode = Rslt.Fields(Rslt.Fields.Count - 4).Value
                Prtkin.Ketos = Rslt.Fields(Rslt.Fields.Count - 3).Value
                Prtkin.Kmonth = Rslt.Fields(Rslt.Fields.Count - 2).Value
                Prtkin.Kapod = Rslt.Fields(Rslt.Fields.Count - 1).Value
                LoadKinKin(Prtkin, False, False, False, False, False, False, False, False)
                CalcKinSums(Prtkin)
                For Cnt = 0 To 11
                    If (Prtkin.Ketos < 2013) Or (Prtkin.Ketos = 2013 And Prtkin.Kmonth <= 11) Then
                        ktam = Prtkin.KtamCod(Cnt)
                        Select Case ktam
                            Case "0402", "0412", "8000", "8006"
                                If (Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)) <> 0 Then
                                    If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sums(0) = Sums(0) + Prtkin.Kdays
                                    Sums(1) = Sums(1) + Prtkin.Sapod
                                    Sums(2) = Sums(2) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                                End If
                        End Select
                    Else
                        Select Case Prtkin.KtamCod(Cnt)
                            Case "0402", "0403", "0404", "0412", "0413", "0414", "8000", "8004", "8005", "8006", "8009", "8010"
                                If (Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)) <> 0 Then
                                    If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sums(0) = Sums(0) + Prtkin.Kdays
                                    Sums(1) = Sums(1) + Prtkin.Sapod
                                    Sums(2) = Sums(2) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                                End If
                        End Select
                    End If
                Next
                Rslt.MoveNext()
            Loop Until Rslt.EOF
            ' PutFrstPg reads company fields from the first row.
            Rslt.MoveFirst()
            ' When PutFrstPg returns False no file has been opened, so only the recordset needs
            ' closing.
            If Not PutFrstPg(Rslt, Sums) Then
                Rslt.Close()
                Exit Sub
            End If

            r = ""
            c = 0
            For i = 0 To 4
                For j = 0 To 11
                    Sdays(i, j) = 0
                    Sapod(i, j) = 0
                    Skata(i, j, 0) = 0
                    Skata(i, j, 1) = 0
                Next
            Next
            Skad(0) = "0222" : Seid(0) = "000840" : Spak(0) = "0030"
            Skad(1) = "0220" : Seid(1) = "000846" : Spak(1) = "2721"
            Skad(2) = "0221" : Seid(2) = "000848" : Spak(2) = "2716"
            Skad(3) = "0222" : Seid(3) = "000841" : Spak(3) = "2710"
            Skad(4) = "0220" : Seid(4) = "000847" : Spak(4) = "2715"
            Skad(5) = "0221" : Seid(5) = "000849" : Spak(5) = "2716"
            Skad(6) = "0222" : Seid(6) = "000841" : Spak(6) = "2710"
            Skad(7) = "0221" : Seid(7) = "000849" : Spak(7) = "2716"
            Skad(8) = "0220" : Seid(8) = "000847" : Spak(8) = "2715"
            Skad(9) = "0222" : Seid(9) = "000840" : Spak(9) = "0030"
            Skad(10) = "0221" : Seid(10) = "000848" : Spak(10) = "2716"
            Skad(11) = "0220" : Seid(11) = "000846" : Spak(11) = "2721"
            ' Passed to PutOne as Printed so each employee's "2" record is written once, before
            ' that employee's first "3" record.
            Neazasf = False
            Do
                ' Same group break as in PrtAnal.
                If ((r <> Rslt.Fields(Rslt.Fields.Count - 4).Value) And (r <> "")) Or ((c <> Rslt.Fields(Rslt.Fields.Count - 2).Value) And (c <> 0)) Then
                    Call PutOne(Prtkin, Rslt, Neazasf, Sdays, Sapod, Skata, Skad, Seid, Spak)
                    ' A new employee needs its own "2" record. A change of month alone keeps the
                    ' flag True.
                    If r <> Rslt.Fields(Rslt.Fields.Count - 4).Value Then Neazasf = False
                End If
                r = Rslt.Fields(Rslt.Fields.Count - 4).Value
                c = Rslt.Fields(Rslt.Fields.Count - 2).Value

                Prtkin.Ccode = Ccode.Text
                Prtkin.Ecode = Rslt.Fields(Rslt.Fields.Count - 4).Value
                Prtkin.Ketos = Rslt.Fields(Rslt.Fields.Count - 3).Value
                Prtkin.Kmonth = Rslt.Fields(Rslt.Fields.Count - 2).Value
                Prtkin.Kapod = Rslt.Fields(Rslt.Fields.Count - 1).Value
                LoadKinKin(Prtkin, False, False, False, False, False, False, False, False)
                CalcKinSums(Prtkin)
                ' m picks the matrix row by Kapod, with 6 folded into 0 so both land on one line.
                ' m must stay within 0 to 4, the first bound of Sdays, Sapod and Skata. This query
                ' has a Kapod filter that keeps m in that range.
                m = Prtkin.Kapod
                If m = 6 Then m = 0
                ' Same slot mapping as in PrtAnal, with the code list widening from 12/2013.
                For Cnt = 0 To 11
                    Select Case Prtkin.KtamCod(Cnt)
                        Case "0402"
                            If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 0) = Sdays(m, 0) + Prtkin.Kdays
                            Sapod(m, 0) = Sapod(m, 0) + Prtkin.Sapod
                            Skata(m, 0, 0) = Skata(m, 0, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                            Skata(m, 0, 1) = Skata(m, 0, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                        Case "0403"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 1) = Sdays(m, 1) + Prtkin.Kdays
                                Sapod(m, 1) = Sapod(m, 1) + Prtkin.Sapod
                                Skata(m, 1, 0) = Skata(m, 1, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 1, 1) = Skata(m, 1, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                        Case "0404"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 2) = Sdays(m, 2) + Prtkin.Kdays
                                Sapod(m, 2) = Sapod(m, 2) + Prtkin.Sapod
                                Skata(m, 2, 0) = Skata(m, 2, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 2, 1) = Skata(m, 2, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                        Case "0412"
                            If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 3) = Sdays(m, 3) + Prtkin.Kdays
                            Sapod(m, 3) = Sapod(m, 3) + Prtkin.Sapod
                            Skata(m, 3, 0) = Skata(m, 3, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                            Skata(m, 3, 1) = Skata(m, 3, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                        Case "0413"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 4) = Sdays(m, 4) + Prtkin.Kdays
                                Sapod(m, 4) = Sapod(m, 4) + Prtkin.Sapod
                                Skata(m, 4, 0) = Skata(m, 4, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 4, 1) = Skata(m, 4, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                        Case "0414"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 5) = Sdays(m, 5) + Prtkin.Kdays
                                Sapod(m, 5) = Sapod(m, 5) + Prtkin.Sapod
                                Skata(m, 5, 0) = Skata(m, 5, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 5, 1) = Skata(m, 5, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                        Case "8000"
                            If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 6) = Sdays(m, 6) + Prtkin.Kdays
                            Sapod(m, 6) = Sapod(m, 6) + Prtkin.Sapod
                            Skata(m, 6, 0) = Skata(m, 6, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                            Skata(m, 6, 1) = Skata(m, 6, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                        Case "8004"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 7) = Sdays(m, 7) + Prtkin.Kdays
                                Sapod(m, 7) = Sapod(m, 7) + Prtkin.Sapod
                                Skata(m, 7, 0) = Skata(m, 7, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 7, 1) = Skata(m, 7, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                        Case "8005"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 8) = Sdays(m, 8) + Prtkin.Kdays
                                Sapod(m, 8) = Sapod(m, 8) + Prtkin.Sapod
                                Skata(m, 8, 0) = Skata(m, 8, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 8, 1) = Skata(m, 8, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                        Case "8006"
                            If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 9) = Sdays(m, 9) + Prtkin.Kdays
                            Sapod(m, 9) = Sapod(m, 9) + Prtkin.Sapod
                            Skata(m, 9, 0) = Skata(m, 9, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                            Skata(m, 9, 1) = Skata(m, 9, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                        Case "8009"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 10) = Sdays(m, 10) + Prtkin.Kdays
                                Sapod(m, 10) = Sapod(m, 10) + Prtkin.Sapod
                                Skata(m, 10, 0) = Skata(m, 10, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 10, 1) = Skata(m, 10, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                        Case "8010"
                            If Prtkin.Ketos > 2013 Or Prtkin.Ketos = 2013 And Prtkin.Kmonth = 12 Then
                                If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Sdays(m, 11) = Sdays(m, 11) + Prtkin.Kdays
                                Sapod(m, 11) = Sapod(m, 11) + Prtkin.Sapod
                                Skata(m, 11, 0) = Skata(m, 11, 0) + Prtkin.KergazAx(Cnt, 0) + Prtkin.KergazAx(Cnt, 1)
                                Skata(m, 11, 1) = Skata(m, 11, 1) + Prtkin.KergodAx(Cnt, 0) + Prtkin.KergodAx(Cnt, 1)
                            End If
                    End Select
                Next
                Rslt.MoveNext()
            Loop Until Rslt.EOF
            ' Flushes the last group, whose rows were all added before EOF ended the loop.
            Call PutOne(Prtkin, Rslt, Neazasf, Sdays, Sapod, Skata, Skad, Seid, Spak)
            ' The trailer must come after every PutOne call because PutLastPg closes file number
            ' 1.
            Call PutLastPg()
            Call ErrMess(27, "", "", 0)
        Else
            Call ErrMess(18, "", "", 0)
        End If
        Rslt.Close()
        Exit Sub
' After any error the message is shown, file number 1 is closed and the recordset closed if still
' open.
lab10:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        On Error GoTo 0
        FileClose(1)
        If Rslt.State <> ADODB.ObjectStateEnum.adStateClosed Then Rslt.Close()
    End Sub
    ''' <summary>
    ''' Builds the 414-character header record of the file by placing each field at a fixed column
    ''' and padding with spaces.
    ''' </summary>
    Private Function PutFrstPg(ByRef Rslt As ADODB.Recordset, ByRef Sums() As Integer) As Boolean
        Dim s, r As String
        ' FlExtName is set before GetFile is called. When GetFile returns False, this record is
        ' not written and False is returned.
        FlExtName = "C:\CSL01"
        If GetFile(LbEktyp.CompCode, "") = False Then Return False
        ' File number 1 is shared with PutOne and PutLastPg. Output mode creates the file or
        ' overwrites an existing one.
        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite, -1)
        ' A fixed prefix, the last three characters of CypokIka, then Iper padded to 30
        ' characters.
        s = "10101" & "CSL01" & "   " & "0104" & Microsoft.VisualBasic.Right(Rslt.Fields(0).Value, 3) _
            & Rslt.Fields(1).Value & New String(" ", 30 - Len(Rslt.Fields(1).Value))
        ' Padding to the next fixed start column, 70 here, keeps later fields at the same
        ' positions whatever the lengths before them.
        s = s & Space(70 - Len(s))
        ' When CnomMorf is blank or "ΑΤΟΜΙΚΗ", Yepon, Yonoma and Ypateras are written in fields of
        ' 80, 30 and 30. Otherwise Cepon fills a single field of 80.
        If Trim(Rslt.Fields(2).Value) = "" Or Trim(Rslt.Fields(2).Value) = "ΑΤΟΜΙΚΗ" Then
            s = s & Rslt.Fields(3).Value & New String(" ", 80 - Len(Rslt.Fields(3).Value)) _
                & Rslt.Fields(4).Value & New String(" ", 30 - Len(Rslt.Fields(4).Value)) _
                & Rslt.Fields(5).Value & New String(" ", 30 - Len(Rslt.Fields(5).Value))
        Else
            s = s & Rslt.Fields(6).Value & New String(" ", 80 - Len(Rslt.Fields(6).Value))
        End If
        s = s & Space(210 - Len(s))
        ' Characters 5 to 14 of Camt, trimmed and zero-padded to 10, so "1234" becomes 0000001234.
        ' The first 9 characters of CafmTayf follow, zero-padded to 9.
        s = s & New String("0", 10 - Len(Trim(Mid$(Rslt.Fields(7).Value, 5, 10)))) & Trim(Mid$(Rslt.Fields(7).Value, 5, 10))
        s = s & New String("0", 9 - Len(Trim(Mid$(Rslt.Fields(8).Value, 1, 9)))) & Trim(Mid$(Rslt.Fields(8).Value, 1, 9))
        ' Splits the address Codos into a street part and a trailing number part.
        r = Trim(Rslt.Fields(9).Value)
        Dim i As Short
        Dim Count As Short = Len(r)
        Dim j As Integer = Count
        ' When the address ends in a digit, the scan finds the last non-digit at i. Then r(1..i)
        ' is padded to 50 and the digits after it follow. For "ODOS 12", i is 5, so "ODOS " plus
        ' 45 spaces is written, then "12".
        Do While j >= 1
            If Mid(r, j, 1) >= "0" And Mid(r, j, 1) <= "9" Then
                ' An address made only of digits finds no non-digit, and nothing is written for
                ' it. An empty address skips the loop.
                For i = j To 1 Step -1
                    If Mid(r, i, 1) < "0" Or Mid(r, i, 1) > "9" Then
                        s = s & Mid(r, 1, i) & New String(" ", 50 - i) & Mid(r, i + 1, j - i + 1)
                        Exit Do
                    End If
                Next
                Exit Do
            Else
                ' An address ending in any other character is written whole, padded to 30.
                s = s & r & Space(30 - Len(r))
                Exit Do
            End If
        Loop
        ' Padding to 289 fixes where Ctk starts whichever branch was taken.
        s = s & Space(289 - Len(s))
        s = s & Rslt.Fields(11).Value
        ' Cpolh is padded to 30 after Ctk.
        s = s & Rslt.Fields(10).Value & New String(" ", 30 - Len(Rslt.Fields(10).Value))
        ' Each month is written with two digits and followed by the year, so 4 to 6 in 2014 gives
        ' 042014062014.
        s = s & IIf(Val(Mon(0).Text) <= 9, "0" & Trim(Mon(0).Text), Mon(0).Text) & Etos.Text _
            & IIf(Mon(1).Text <= 9, "0" & Trim(Mon(1).Text), Mon(1).Text) & Etos.Text

        ' Days are zero-padded to 8 digits, pay and contributions to 12 each, and Sdate follows as
        ' ddMMyyyy.
        s = s & New String("0", 8 - Len(CStr(Sums(0)))) & Sums(0)
        r = Sums(1)
        s = s & New String("0", 12 - Len(r)) & r
        r = Sums(2)
        s = s & New String("0", 12 - Len(r)) & r
        s = s & Format(Sdate, "ddMMyyyy")
        ' The record is padded to 414 characters before it is written as one line.
        s = s & Space(414 - Len(s))
        PrintLine(1, s)
        Return True
    End Function
    ''' <summary>
    ''' Writes the closing "EOF" line and releases file number 1, so no record can follow it.
    ''' </summary>
    Private Sub PutLastPg()
        PrintLine(1, "EOF")

        FileClose(1)
    End Sub
    ''' <summary>
    ''' For the finished group, writes the employee's "2" record if Printed is still False, then one
    ''' "3" record for each row and slot whose contributions do not sum to zero. It clears the
    ''' matrices at the end.
    ''' </summary>
    Private Sub PutOne(ByRef PrtKin As Kinrec, ByRef Rslt As ADODB.Recordset, ByRef Printed As Boolean, ByRef Sdays(,) As Integer, ByRef Sapod(,) As Integer, ByRef Skata(,,) As Integer, ByRef Skad() As String, ByRef Seid() As String, ByRef Spak() As String)
        Dim s, r As String
        Dim i As Byte
        Dim j As Byte
        ' Same cursor positioning as PrtOne: the previous row, or the last row at EOF, belongs to
        ' the finished group.
        If Rslt.EOF Then
            Rslt.MoveLast()
        Else
            Rslt.MovePrevious()
        End If
        For i = 0 To 4
            For j = 0 To 11
                If (Skata(i, j, 0) + Skata(i, j, 1)) <> 0 Then
                    If Printed = False Then
                        s = "2"
                        ' Only the first 9 characters of EariMhtr are used here, cut at the first
                        ' "*" and zero-padded to 9.
                        r = Trim(Mid$(Rslt.Fields(12).Value, 1, 9))
                        Dim pos As Byte = InStr(1, r, "*")
                        If pos <> 0 Then r = Microsoft.VisualBasic.Left(r, pos - 1)
                        s = s & New String("0", 9 - Len(r)) & r
                        r = Trim(Rslt.Fields(13).Value)
                        s = s & New String("0", 11 - Len(r)) & r
                        ' Surname, name, father's and mother's names go into fields of 50, 30, 30
                        ' and 30.
                        s = s & Rslt.Fields(14).Value & New String(" ", 50 - Len(Rslt.Fields(14).Value))
                        s = s & Rslt.Fields(15).Value & New String(" ", 30 - Len(Rslt.Fields(15).Value))
                        s = s & Rslt.Fields(16).Value & New String(" ", 30 - Len(Rslt.Fields(16).Value))
                        s = s & Rslt.Fields(17).Value & New String(" ", 30 - Len(Rslt.Fields(17).Value))
                        ' A blank EhmGenDt becomes 8 spaces so the AFM that follows keeps its
                        ' position.
                        s = s & IIf(Trim(Rslt.Fields(18).Value) = "", New String(" ", 8), Rslt.Fields(18).Value)
                        r = Trim(Mid$(Rslt.Fields(23).Value, 1, 9))
                        s = s & New String("0", 9 - Len(r)) & r
                        PrintLine(1, s)
                        Printed = True
                    End If
                    s = "3"
                    ' Ypar is trimmed and zero-padded to 4 characters.
                    r = Trim(Rslt.Fields(19).Value)
                    s = s & New String("0", 4 - Len(r)) & r
                    ' Eplhres and Efull are written as the recordset returns them, with no
                    ' padding.
                    s = s & Skad(j) & Rslt.Fields(20).Value & Rslt.Fields(21).Value & "0"				'Kadikos
                    s = s & Seid(j) & "00" & Spak(j)					    'Eid + paketo
                    s = s & IIf(PrtKin.Kmonth <= 9, "0" & CStr(PrtKin.Kmonth), CStr(PrtKin.Kmonth)) & CStr(PrtKin.Ketos) 					'Μηνας + Ετος
                    s = s & Space(8)					'Hmer. Pliromhs
                    s = s & Space(8)					'Hmer. Apoxwrhshs
                    ' Same row-to-type mapping as in PrtOne: row 0 gives 001 through row 4 giving
                    ' 011.
                    s = s & "0"
                    Select Case i
                        Case 0
                            s = s & "01"
                        Case 1
                            s = s & "04"
                        Case 2
                            s = s & "03"
                        Case 3
                            s = s & "05"
                        Case 4
                            s = s & "11"
                    End Select
                    ' Days are zero-padded to 3 digits.
                    r = Sdays(i, j)
                    s = s & New String("0", 3 - Len(r)) & r
                    r = "0"
                    ' The daily-rate field is filled only for row 0 and when EypalOrom is 0.
                    ' Otherwise it stays "0".
                    If Rslt.Fields(22).Value = 0 And i = 0 Then
                        If PrtKin.Khmeres + (PrtKin.KdtAsth(0) + PrtKin.KdtAsth(1) + PrtKin.KdtAsth(2) + PrtKin.KdtAsth(3) + PrtKin.KdtAsth(4) + PrtKin.KdtAsth(5)) * 100 <> 0 Then
                            ' Uses the group's last loaded Kinrec: Sapod times 1000 over Khmeres
                            ' plus 100 times the six KdtAsth values, rounded by RoundNum. Sapod
                            ' 150000 with Khmeres 2500 and KdtAsth all 0 gives 60000.
                            r = RoundNum(PrtKin.Sapod * (1000 / (PrtKin.Khmeres + (PrtKin.KdtAsth(0) + PrtKin.KdtAsth(1) + PrtKin.KdtAsth(2) + PrtKin.KdtAsth(3) + PrtKin.KdtAsth(4) + PrtKin.KdtAsth(5)) * 100)), 0)
                        End If
                    End If

                    s = s & New String("0", 10 - Len(r)) & r				'Hm. Mich
                    r = CStr(Sapod(i, j))
                    s = s & New String("0", 10 - Len(r)) & r				'Apod.
                    r = CStr(Skata(i, j, 0))
                    s = s & New String("0", 10 - Len(r)) & r				'Katav. Ergazom.
                    r = CStr(Skata(i, j, 1))
                    s = s & New String("0", 10 - Len(r)) & r				'Katav. Ergodot.
                    ' The sum of both contribution totals is written twice, padded to 11, around
                    ' 25 zeros made of fields of 10, 5 and 10.
                    r = CStr(Skata(i, j, 0) + Skata(i, j, 1))
                    s = s & New String("0", 11 - Len(r)) & r				'Sin. Katav.
                    s = s & New String("0", 10) & New String("0", 5) & New String("0", 10)
                    r = CStr(Skata(i, j, 0) + Skata(i, j, 1))
                    s = s & New String("0", 11 - Len(r)) & r				'Sin. Katav. 2
                    PrintLine(1, s)
                End If
            Next
        Next

        ' Clearing here lets the next group start from zero.
        For i = 0 To 4
            For j = 0 To 11
                Sdays(i, j) = 0
                Sapod(i, j) = 0
                Skata(i, j, 0) = 0
                Skata(i, j, 1) = 0
            Next
        Next
        ' Returns the cursor to the next group's first row, or to EOF after the last group.
        Rslt.MoveNext()
    End Sub
    ''' <summary>
    ''' The button's position in its owner's Items picks the action: 0 prints, 1 writes the file, 2
    ''' closes. Owner and Items are read late-bound from the sender.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Select Case eventSender.Owner.Items.IndexOf(eventSender)
            Case 0
                ' PopStr lists the popup's choices separated by "|". A PopSelected of 1 prints the
                ' summary and any other value the detailed statement.
                PopStr = "Συγκεντρωτική|Αναλυτική|"
                LbPopUp.ShowDialog()
                If PopSelected = 1 Then
                    PrtSyg()
                Else
                    PrtAnal()
                End If
            Case 1
                WrtData()
            Case 2
                Exodos()
        End Select
    End Sub

End Class
