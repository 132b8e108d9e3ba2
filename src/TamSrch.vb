' Shows Tam rows, left-joined to their Codes line, as a 14-row page in the Grd grid. The user can
' pick one of three sort orders, type in SrchTxt to jump to a matching row, page or scroll through
' the rows, print them all, or open TamDt for a chosen row. The static, read-only recordset
' AdoRslt drives everything. GetNext fills the grid from the current cursor position, stores each
' shown row's bookmark in RecNos, and leaves the cursor just after the last shown row, which the
' paging methods rely on. The actions pass the chosen row's key to TamDt through Gcode(9) and a
' mode number in Ergasia(9), and the Activated handler reloads the page when focus returns.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class TamSrch
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Tab-separated text of one grid row, built by GetNext and assigned to Grd.Clip.
    ''' </summary>
    Dim LinStr As String
    Dim I As Short
    ''' <summary>
    ''' Static, read-only cursor over the joined rows. After GetNext runs, its position is just past
    ''' the last row shown, or at EOF.
    ''' </summary>
    Dim AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' One bookmark per data row of the grid: grid row n (1 to 14) uses slot n-1. A value of 0
    ''' marks an empty row, and every action checks for it before moving the cursor.
    ''' </summary>
    Dim RecNos(13) As Object
    ''' <summary>
    ''' Current sort order (0, 1 or 2), kept in step with IdxComp. It selects both the Order By
    ''' column and the field that the search box compares against.
    ''' </summary>
    Dim Index As Short
    ''' <summary>
    ''' Cnt counts rows in GetNext and GetPrev. Pos is the window slot filled by FindNextWind, where
    ''' 255 means no slot.
    ''' </summary>
    Dim Cnt, Pos As Byte
    ''' <summary>
    ''' When True, the next activation reopens the recordset. PrtData clears it so that returning
    ''' from the print form skips exactly one reload.
    ''' </summary>
    Dim Reload As Boolean
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.MdiParent = Main
        Main.Show()
    End Sub
    ''' <summary>
    ''' Opens TamDt in mode 1 with an empty key. The other actions use modes 2 (Metabolh), 3
    ''' (Delete) and 4 (Antigrafh).
    ''' </summary>
    Private Sub Eisagogh()

        Ergasia(9) = 1
        Gcode(9) = ""
        TamDt.MdiParent = Main
        TamDt.Show()

    End Sub
    ''' <summary>
    ''' Load attaches this handler to every control, so a click anywhere activates the form, except
    ''' on Buttons and controls whose names begin with "Find".
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm1 As Control
        frm1 = sender
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Me.Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    ''' <summary>
    ''' Collects every control by walking the tab order with GetNextControl from the form itself,
    ''' then hooks each one's Click to ForAll_Click.
    ''' </summary>
    Private Sub TamSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim colCtrl As New List(Of Control)
        Dim iCtrl, nCtrl As Control
        Dim itm As Control
        iCtrl = Me.GetNextControl(Me, True)
        colCtrl.Add(iCtrl)
        Do Until iCtrl Is Nothing
            nCtrl = Me.GetNextControl(iCtrl, True)
            If Not nCtrl Is Nothing Then colCtrl.Add(nCtrl)
            iCtrl = nCtrl
        Loop

        For Each itm In colCtrl
            AddHandler itm.Click, AddressOf ForAll_Click
        Next

        ' FindNextWind fills Pos by reference. A value of 255 centres the form in the main client
        ' area, for example (800 - 400) / 2 = 200 for Left. Any other slot gives a stored position
        ' in twips, which is converted to pixels.
        FindNextWind(True, Pos)
        If Pos = 255 Then
            Me.Left = (MainClWid - Me.Width) / 2
            Me.Top = (MainClHei - Me.Height) / 2
        Else
            Me.Left = VB6.TwipsToPixelsX(WinPos(0, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(WinPos(0, Pos).Top)
        End If
        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)
        ' Fixes the search box at 20 pixels high with a single border, which AutoSize would
        ' otherwise override.
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = BorderStyle.FixedSingle
        Reload = True
        ' Zero means no TamDt operation is pending. FormClosing checks this before closing the
        ' detail forms.
        Ergasia(9) = 0
        ' Clears every bookmark so that no action can fire before the first page is filled.
        For I = 0 To 13
            RecNos(I) = 0
        Next I
        ' The first activation therefore opens the rows ordered by Tper.
        Index = 1
    End Sub

    ''' <summary>
    ''' Releases this form's window slot by zeroing its stored position, closes the recordset, and
    ''' closes the detail forms that Ergasia(9) or Ergasia(10) mark as in use.
    ''' </summary>
    Private Sub TamSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Pos <> 255 Then
            WinPos(0, Pos).Top = 0
            WinPos(0, Pos).Left = 0
        End If
        If AdoRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then AdoRslt.Close()
        AdoRslt = Nothing
        If Ergasia(9) <> 0 Then
            TamDt.Close()
            TamIstSrch.Close()
        End If
        If Ergasia(10) <> 0 Then
            TamIstDt.Close()
        End If
        Mload(9) = False

    End Sub
    ''' <summary>
    ''' Runs on each activation, including the return from TamDt or the print form. When Reload is
    ''' set it requeries so that edits made elsewhere show up.
    ''' </summary>
    Private Sub TamSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If
        ' Every error below jumps to L0, which recovers for one specific error number and
        ' otherwise resumes at the next statement.
        On Error GoTo L0
        If (Reload) Then
            ' On the first activation the recordset has never been opened. Any error from this
            ' Close goes to L0 and execution continues with the Open.
            AdoRslt.Close()
            ' The three queries differ only in Order By. The left outer join keeps Tam rows that
            ' have no Codes match, which leaves Cline Null. The join key puts '10' before Ttameio,
            ' so Ttameio "05" matches Ccode "1005".
            Select Case Index
                Case 0
                    'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Open. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    AdoRslt.Open("Select Tam.*,Codes.Cline From Tam Left Outer Join Codes On '10'+Tam.Ttameio=Codes.Ccode Order By Tcode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, -1)
                Case 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Open. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    AdoRslt.Open("Select Tam.*,Codes.Cline From Tam Left Outer Join Codes On '10'+Tam.Ttameio=Codes.Ccode Order By Tper", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, -1)
                Case 2
                    'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Open. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    AdoRslt.Open("Select Tam.*,Codes.Cline From Tam Left Outer Join Codes On '10'+Tam.Ttameio=Codes.Ccode Order By Tpaket", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, -1)
            End Select
            ' A failed Open leaves the recordset closed. Closing is posted with BeginInvoke, so it
            ' runs after this Activated handler has returned rather than during it.
            If AdoRslt.State = ADODB.ObjectStateEnum.adStateClosed Then
                Gcode(9) = ""
                Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Exodos))
                Exit Sub
            End If
            SrchTxt.Text = ""
            ' After TamDt ran in mode 2 or 3, the cursor returns to the bookmark of the
            ' highlighted row, so the refreshed page starts from that record. If the bookmark
            ' fails with the error checked at L0, the cursor moves to the last record instead.
            If (Ergasia(9) = 2) Or (Ergasia(9) = 3) Then
                'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            End If
            ' Redraws the page from wherever the cursor now sits. After a plain reload that is the
            ' first record.
            FixGrd()
        End If
        ' Re-arms reloading, so a skip requested by PrtData lasts for one activation only.
        Reload = True
        ' Index already equals this value, so IdxComp's change handler does nothing and no second
        ' requery happens.
        IdxComp.SelectedIndex = Index
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
L0:
        ' For this error number only, the cursor moves to the last record when any rows exist. In
        ' every case execution resumes after the failing statement.
        If Err.Number = -2147217906 Then
            If AdoRslt.RecordCount > 0 Then
                AdoRslt.MoveLast()
            End If
        End If
        Resume Next
    End Sub
    ''' <summary>
    ''' Dividing KeyData by &amp;H10000 leaves the modifier bits: Shift is 1, Control 2 and Alt 4.
    ''' Plain keys are handled first, and Ctrl+P alone prints.
    ''' </summary>
    Private Sub TamSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyNum As Short = eventArgs.KeyCode
        Dim ShftKey As Short = eventArgs.KeyData \ &H10000
        If ShftKey = 0 Then
            Select Case KeyNum
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' Mload(9) decides whether Enter edits the row with Metabolh or returns it
                    ' with Epilogh.
                    If Mload(9) Then
                        Metabolh()
                    Else
                        Epilogh()
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Gcode(9) = ""
                    Exodos()
                ' Moves the highlight within rows 1 to 14. At the top row it scrolls the page back
                ' by one record instead. Col 0 to ColSel 3 keeps the whole row selected.
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    If Grd.Row > 1 Then
                        Grd.Row = Grd.Row - 1
                        Grd.RowSel = Grd.Row
                    Else
                        Grd.Row = 1
                        Grd.RowSel = Grd.Row
                        PrevRec()
                    End If
                    Grd.Col = 0
                    Grd.ColSel = 3
                ' At the bottom row it scrolls forward one record. GetNext resets the highlight to
                ' row 1, so row 14 is selected again afterwards.
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    If Grd.Row < 14 Then
                        Grd.Row = Grd.Row + 1
                        Grd.RowSel = Grd.Row
                    Else
                        NextRec()
                        Grd.Row = 14
                        Grd.RowSel = Grd.Row
                    End If
                    Grd.Col = 0
                    Grd.ColSel = 3
                Case System.Windows.Forms.Keys.PageUp
                    eventArgs.Handled = True
                    PrevPage()
                Case System.Windows.Forms.Keys.PageDown
                    eventArgs.Handled = True
                    NextPage()
                Case System.Windows.Forms.Keys.F2
                    eventArgs.Handled = True
                    Delete()
                Case System.Windows.Forms.Keys.F4
                    eventArgs.Handled = True
                    Metabolh()
                Case System.Windows.Forms.Keys.F5
                    eventArgs.Handled = True
                    Antigrafh()
                Case System.Windows.Forms.Keys.F6
                    eventArgs.Handled = True
                    Eisagogh()
                Case System.Windows.Forms.Keys.F7
                    eventArgs.Handled = True
                    PrtData()
            End Select
        End If
        If (ShftKey = 2) And (KeyNum = System.Windows.Forms.Keys.P) Then
            PrtData()
        End If
    End Sub
    ''' <summary>
    ''' A right click shows a pop-up list built from PopStr, whose items are separated by "|".
    ''' Choices 1 to 5 map to the actions, and any other PopSelected value closes the form with an
    ''' empty key.
    ''' </summary>
    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        Dim Button As Short = eventArgs.button
        If Button = VB6.MouseButtonConstants.RightButton Then
            PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1
                    Eisagogh()
                Case 2
                    Metabolh()
                Case 3
                    Delete()
                Case 4
                    PrtData()
                Case 5
                    Antigrafh()
                Case Else
                    Gcode(9) = ""
                    Exodos()
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Acts only on a real change. It reopens the recordset in the new order and sets the search
    ''' label and maximum length for that field: 4, 10 or 4 characters. It then redraws from the
    ''' first record and clears the search text.
    ''' </summary>
    Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged
        If Index <> IdxComp.SelectedIndex Then
            Index = IdxComp.SelectedIndex
            AdoRslt.Close()
            Select Case Index
                Case 0
                    'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Open. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    AdoRslt.Open("Select Tam.*,Codes.Cline From Tam Left Outer Join Codes On '10'+Tam.Ttameio=Codes.Ccode Order By Tcode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, -1)
                    Lbl(0).Text = "Κωδικός:"
                    SrchTxt.MaxLength = 4
                Case 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Open. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    AdoRslt.Open("Select Tam.*,Codes.Cline From Tam Left Outer Join Codes On '10'+Tam.Ttameio=Codes.Ccode Order By Tper", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, -1)
                    Lbl(0).Text = "Περιγραφή:"
                    SrchTxt.MaxLength = 10
                Case 2
                    'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Open. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    AdoRslt.Open("Select Tam.*,Codes.Cline From Tam Left Outer Join Codes On '10'+Tam.Ttameio=Codes.Ccode Order By Tpaket", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, -1)
                    Lbl(0).Text = "Πακέτο:"
                    SrchTxt.MaxLength = 4
            End Select
            FixGrd()
            SrchTxt.Text = ""
            SrchTxt.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Walks every record and sends two formatted lines per record to a new Lbprint form, then sets
    ''' its titles and layout. Reload is cleared first so that returning from the print form does
    ''' not requery.
    ''' </summary>
    Private Sub PrtData()
        Dim LinStr As String
        Dim FldVal As String
        Dim FrmPrn As New Lbprint
        Dim Adofld As New ADODB.Recordset
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            FrmPrn.MdiParent = Main
            FrmPrn.Show()
            FrmPrn.InitTitles("TamDt", "Ταμείο")
            AdoRslt.MoveFirst()
            Do
                ' Line one is fixed width. Fields(0) is padded to 8 characters and Fields(1) to
                ' 31. The Cline slice given by Codes(10).FldStart(0) and FldLen(0) is trimmed and
                ' padded to 14, so a Null Cline gives 14 spaces. For example, code "12" becomes
                ' "12" plus 6 spaces.
                LinStr = AdoRslt.Fields(0).Value & New String(" ", 8 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 31 - Len(AdoRslt.Fields(1).Value)) & If(IsDBNull(AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value), "", Trim(Mid(AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value, Codes(10).FldStart(0), Codes(10).FldLen(0)))) & New String(" ", 14 - Len(Trim(If(IsDBNull(AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value), "", Mid(AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value, Codes(10).FldStart(0), Codes(10).FldLen(0))))))
                ' Quotes in the code are doubled for the SQL literal. Because of the sort order,
                ' MoveLast below picks the row with the latest Ietos and Imonth.
                Adofld.Open("Select * From TamIst Where Icode='" & Replace(AdoRslt.Fields(0).Value & "", "'", "''") & "' Order By Icode,Ietos,Imonth", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, -1)
                If Adofld.RecordCount > 0 Then
                    Adofld.MoveLast()
                    ' Amounts are stored scaled by 100 (Fields 9 and 10 by 10000). For example,
                    ' 12345 prints as "123.45", right-aligned in 9 characters. A result longer
                    ' than 9 characters, such as 1234567890 giving "12345678.90", is replaced by
                    ' nine asterisks.
                    FldVal = Format(Adofld.Fields(5).Value / 100, "#####0.00")
                    If Len(FldVal) > 9 Then
                        FldVal = New String("*", 9)
                    End If
                    LinStr = LinStr & New String(" ", 9 - Len(FldVal)) & FldVal & " "
                    FldVal = Format((Adofld.Fields(6).Value) / 100, "#####0.00")
                    If Len(FldVal) > 9 Then
                        FldVal = New String("*", 9)
                    End If
                    LinStr = LinStr & New String(" ", 9 - Len(FldVal)) & FldVal & " "
                    FldVal = Format((Adofld.Fields(3).Value) / 100, "#####0.00")
                    If Len(FldVal) > 9 Then
                        FldVal = New String("*", 9)
                    End If
                    LinStr = LinStr & New String(" ", 9 - Len(FldVal)) & FldVal & " "
                    FldVal = Format((Adofld.Fields(4).Value) / 100, "#####0.00")
                    If Len(FldVal) > 9 Then
                        FldVal = New String("*", 9)
                    End If
                    LinStr = LinStr & New String(" ", 9 - Len(FldVal)) & FldVal & " "
                    FldVal = Format((Adofld.Fields(9).Value) / 10000, "####0.0000")
                    If Len(FldVal) > 9 Then
                        FldVal = New String("*", 9)
                    End If
                    LinStr = LinStr & New String(" ", 9 - Len(FldVal)) & FldVal & " "
                    FldVal = Format((Adofld.Fields(10).Value) / 10000, "####0.0000")
                    If Len(FldVal) > 9 Then
                        FldVal = New String("*", 9)
                    End If
                    LinStr = LinStr & New String(" ", 9 - Len(FldVal)) & FldVal & " "
                    ' Fields 7 and 8 use a thousands separator, so 1234567 becomes "12,345.67",
                    ' exactly 9 characters.
                    FldVal = Format((Adofld.Fields(7).Value) / 100, "##,##0.00")
                    If Len(FldVal) > 9 Then
                        FldVal = New String("*", 9)
                    End If
                    LinStr = LinStr & New String(" ", 9 - Len(FldVal)) & FldVal & " "
                    FldVal = Format((Adofld.Fields(8).Value) / 100, "##,##0.00")
                    If Len(FldVal) > 9 Then
                        FldVal = New String("*", 9)
                    End If
                    LinStr = LinStr & New String(" ", 9 - Len(FldVal)) & FldVal & " "
                Else
                    ' Eight empty columns of 9 characters plus a space each give the 80 spaces.
                    LinStr = LinStr & New String(" ", 80)
                End If
                Adofld.Close()
                FrmPrn.PutLine(LinStr & "2    ", AdoRslt.Fields(0).Value)
                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                LinStr = New String(" ", 53) & IIf(AdoRslt.Fields(2).Value = 0, "Ταμείο          ", "Επαγ/κη Οργάνωση")
                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Select Case AdoRslt.Fields(3).Value
                    Case 0
                        LinStr = LinStr & "Οχι   "
                    Case Else
                        LinStr = LinStr & "Ναι   "
                End Select
                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Select Case AdoRslt.Fields(4).Value
                    Case 0
                        LinStr = LinStr & "Κύριο       "
                    Case 1
                        LinStr = LinStr & "Επικουρικό  "
                    Case 2
                        LinStr = LinStr & "Ειδικό      "
                    Case 3
                        LinStr = LinStr & "Εφ` Απαξ    "
                    Case 4
                        LinStr = LinStr & "ΚΥΤ         "
                End Select
                ' Appends a label for Fields(6), Fields(7) padded to 7 characters, a label for
                ' Fields(8), and a label for Fields(9).
                LinStr = LinStr & _
                    IIf(AdoRslt.Fields(6).Value = 0, "Οχι", "Ναι") & _
                    New String(" ", 4) & AdoRslt.Fields(7).Value & _
                    New String(" ", 7 - Len(AdoRslt.Fields(7).Value)) & _
                    IIf(AdoRslt.Fields(8).Value = 0, "Οχι", "Ναι") & _
                    New String(" ", 12) & _
                    IIf(AdoRslt.Fields(9).Value = 0, "Μικτές   ", "Φορ/τεές ")
                FrmPrn.PutLine(LinStr & "3    ", AdoRslt.Fields(0).Value)
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' The loop leaves the cursor at EOF. If the grid was full, the cursor goes back to
            ' just after the last shown row, which is where GetNext had left it, so paging
            ' continues correctly.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If

            ' Title rows 0 to 3 sit above the columns. In rows 2 and 3 the "|" character separates
            ' column headings.
            FrmPrn.FixTitles("Ευρετήριο Ταμείων", 0, False)
            FrmPrn.FixTitles("                                                        Σ τ α θ ε ρ ή      Δ ρ α χ μ ι κ ή   Π ο σ ο σ τ ι α ί α     Π λ α φ ό ν     ", 1, False)
            FrmPrn.FixTitles("Κωδικός|Περιγραφή                     |Είδος Ταμείου|Εργαζ/νου| Εργοδότη|Εργαζ/νου| Εργοδότη|Εργαζ/νου| Εργοδότη|  Παλαιού|     Νέου|", 2, True)
            FrmPrn.FixTitles("                                                    |Ταμείο/Οργάνωση|Βαρέα|Κύριο/Επικ.|14μηνο|Πακέτο|Εισφ.Τεκ.Αποδ.|Υπ/σμος |", 3, True)

            FrmPrn.Initprint(132, 4, 0, 0, True, True, False, "", "Example Company Ltd", "")
            FrmPrn.PictPages()
        Else
            ' With no records, nothing is printed and ErrMess reports code 18.
            ErrMess(18, "", "", 0)
        End If
        'UPGRADE_NOTE: Object Adofld may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        Adofld = Nothing
    End Sub
    ''' <summary>
    ''' Incremental search. It does nothing when a modifier is held, the set is empty, the text is
    ''' blank, or a navigation key was released.
    ''' </summary>
    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyNum As Short = eventArgs.KeyCode
        Dim ShftKey As Short = eventArgs.KeyData \ &H10000
        If (ShftKey <> 0) Or (Not AdoRslt.RecordCount > 0) Or (Trim(SrchTxt.Text) = "") Then Exit Sub
        Select Case KeyNum
            Case System.Windows.Forms.Keys.Escape, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.PageUp, System.Windows.Forms.Keys.PageDown
                Exit Sub
            Case Else
                ' Scans from the first record to the first one whose upper-cased field prefix, of
                ' the same length as the typed text, is greater than or equal to it. Since the set
                ' is sorted on that field, this finds the first match or the next greater row. For
                ' example, "ab" against "AA01" and "AC02" stops at "AC02". If no row qualifies,
                ' the cursor ends at EOF and the page shows empty rows.
                AdoRslt.MoveFirst()
                Do
                    Select Case Index
                        Case 0
                            If Strings.Left(UCase(AdoRslt.Fields(0).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
                        Case 1
                            If Strings.Left(UCase(AdoRslt.Fields(1).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
                        Case 2
                            If Strings.Left(UCase(AdoRslt.Fields(7).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
                    End Select
                    AdoRslt.MoveNext()
                Loop Until AdoRslt.EOF
        End Select
        ' Refills the page starting at the record found.
        GetNext()
    End Sub
    ''' <summary>
    ''' Row 0 is the header and rows with a 0 bookmark are empty, so both are ignored. Otherwise the
    ''' cursor moves to the row, its key goes into Gcode(9), and TamDt opens in mode 2.
    ''' </summary>
    Private Sub Metabolh()
        If Grd.Row = 0 Then Exit Sub
        'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If RecNos(Grd.Row - 1) <> 0 Then
            'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Ergasia(9) = 2
            Gcode(9) = AdoRslt.Fields(0).Value
            TamDt.MdiParent = Main
            TamDt.Show()
        End If
    End Sub
    Private Sub Delete()
        If Grd.Row = 0 Then Exit Sub
        'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If RecNos(Grd.Row - 1) <> 0 Then
            ' Asks for confirmation with the second button as the default. Only Yes opens TamDt in
            ' mode 3 for the highlighted row.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "Διαγραφή Ταμείου") = MsgBoxResult.Yes Then
                'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Ergasia(9) = 3
                Gcode(9) = AdoRslt.Fields(0).Value
                TamDt.MdiParent = Main
                TamDt.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Puts the highlighted row's key into Gcode(9) and closes the form. The paths that close
    ''' without a selection clear Gcode(9) first.
    ''' </summary>
    Private Sub Epilogh()
        If Grd.Row = 0 Then Exit Sub
        'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If RecNos(Grd.Row - 1) <> 0 Then
            'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Gcode(9) = AdoRslt.Fields(0).Value
            Exodos()
        End If
    End Sub
    ''' <summary>
    ''' Sends focus back to the search box so that typing and the form's keys keep working after the
    ''' grid is clicked.
    ''' </summary>
    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        SrchTxt.Focus()
    End Sub
    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        If Mload(9) Then
            Metabolh()
        Else
            Epilogh()
        End If
    End Sub
    ''' <summary>
    ''' Closing runs FormClosing, which releases the window slot and the recordset.
    ''' </summary>
    Private Sub Exodos()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the grid as 4 columns and 15 rows, one header row plus 14 data rows, then fills it
    ''' from the current cursor position.
    ''' </summary>
    Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 4
        Grd.Rows = 15
        ' The height covers 15 rows of the header row's height plus one grid line, scaled by font
        ' size over 10. For example, a 240-twip row plus 1 line at 15 twips per pixel gives 15 ×
        ' 255 = 3825 twips at 10 points.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
        ' Places the grid 20 twips below the toolbar.
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        Grd.Width = 0
        With Grd
            For I = 0 To Grd.Cols - 1
                .Col = I
                Select Case I
                    Case 0
                        .Text = "Κωδικός"
                        .set_ColWidth(0, 1036)
                    Case 1
                        .Text = "Περιγραφή"
                        ' The description column is sized from the field's defined length, for
                        ' example 30 × 148 = 4440 twips.
                        .set_ColWidth(1, AdoRslt.Fields(1).DefinedSize * 148)
                    Case 2
                        .Text = "Είδος Ταμείου"
                        .set_ColWidth(2, 1924)
                    Case 3
                        .Text = "Πακέτο"
                        .set_ColWidth(3, 888)
                End Select
                .set_ColAlignment(I, 0)
                .set_FixedAlignment(I, 0)
                'Find out how large the Grid needs to be
                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Width. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + .get_ColWidth(I) + .GridLineWidth * VB6.TwipsPerPixelY())
            Next I
            If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.BOF. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If AdoRslt.BOF And AdoRslt.EOF Then
                ' With no records every row's bookmark is set to 0, so no action uses an old one.
                For I = 0 To 13
                    RecNos(I) = 0
                Next I
            Else
                GetNext()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Fills data rows 1 to 14 from the current record. Each record's bookmark goes into RecNos and
    ''' the cursor advances one record per row. Past EOF, rows are blanked and their bookmarks set
    ''' to 0. The highlight always ends on row 1.
    ''' </summary>
    Private Sub GetNext()
        ' Any failing statement, such as a Null field in a comparison, is skipped and the loop
        ' carries on.
        On Error GoTo L0
        Cnt = 0
        Do Until Cnt = 14
            Cnt = Cnt + 1
            With Grd
                ' Selecting the whole row lets one Clip assignment set all four cells from the
                ' tab-separated text.
                .Row = Cnt
                .Col = 0
                .RowSel = Cnt
                .ColSel = .Cols - 1
            End With
            LinStr = ""
            If Not AdoRslt.EOF Then
                'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Bookmark. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Select Case I
                        ' Cells 0 and 1 come from Fields(0) and Fields(1), cell 2 from the
                        ' Codes(10) slice of Cline (skipped when Null), and cell 3 from Fields(7).
                        Case 0, 1
                            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(I). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(I).Value
                        Case 2
                            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            If Not IsDBNull(AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value) AndAlso AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value <> "" Then LinStr = LinStr + Mid(AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value, Codes(10).FldStart(0), Codes(10).FldLen(0))
                        Case 3
                            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            If AdoRslt.Fields(7).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(7).Value
                    End Select
                    LinStr = LinStr + Chr(9)
                Next I
                ' Four values each followed by a tab leave one trailing tab, which is removed
                ' here.
                Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                RecNos(Cnt - 1) = 0
                ' Three tabs give four empty cells.
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr + Chr(9)
                Next I
                Grd.Clip = LinStr
            End If
        Loop
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = 3
        Grd.Refresh()
        Exit Sub
L0:
        Resume Next
    End Sub
    ''' <summary>
    ''' Steps back up to 14 records from the first shown row and refills from there. For example, if
    ''' the first shown record is number 20, the page shows 6 to 19. If it is number 5, the cursor
    ''' hits BOF, moves to the first record, and the page shows 1 to 14.
    ''' </summary>
    Private Sub GetPrev()
        'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If RecNos(0) = 0 Then Exit Sub
        'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.BOF. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop
        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.BOF. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        GetNext()
    End Sub
    ''' <summary>
    ''' GetNext left the cursor just past row 14, so calling it again shows the following 14
    ''' records. EOF means nothing remains.
    ''' </summary>
    Private Sub NextPage()
        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.EOF. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If AdoRslt.EOF Then Exit Sub
        GetNext()
    End Sub
    ''' <summary>
    ''' Scrolls forward one record by refilling from the record after the first shown one. It does
    ''' nothing when the cursor is at EOF, meaning the last record is already on the page.
    ''' </summary>
    Private Sub NextRec()
        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.EOF. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Not AdoRslt.EOF Then
            'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(0). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.EOF. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If Not AdoRslt.EOF Then
                GetNext()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Scrolls back one record by refilling from the record before the first shown one. At the
    ''' start of the set, the same page is redrawn.
    ''' </summary>
    Private Sub PrevRec()
        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.BOF. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Bookmark. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(0). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.BOF. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            GetNext()
        End If
    End Sub
    Private Sub PrevPage()
        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.BOF. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Not AdoRslt.BOF Then GetPrev()
    End Sub
    ''' <summary>
    ''' The action is chosen by the clicked item's position in its ToolStrip, so reordering the
    ''' toolbar items changes what each one does. Positions 7 and 8 repeat the Up and Down key
    ''' handling.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button10.Click, Button11.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                Epilogh()
            Case 1
                Eisagogh()
            Case 2
                Metabolh()
            Case 3
                Delete()
            Case 4
                PrtData()
            Case 5
                Antigrafh()
            Case 6
                PrevPage()
            Case 7
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1
                    Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1
                    Grd.RowSel = Grd.Row
                    PrevRec()
                End If
                Grd.Col = 0
                Grd.ColSel = 3
            Case 8
                If Grd.Row < 14 Then
                    Grd.Row = Grd.Row + 1
                    Grd.RowSel = Grd.Row
                Else
                    NextRec()
                    Grd.Row = 14
                    Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0
                Grd.ColSel = 3
            Case 9
                NextPage()
            Case 10
                Gcode(9) = ""
                Exodos()
        End Select
    End Sub
    ''' <summary>
    ''' Opens TamDt in mode 4 for the highlighted row. Activated restores the cursor only after
    ''' modes 2 and 3, so after this mode the page reloads from the first record.
    ''' </summary>
    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub
        'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If RecNos(Grd.Row - 1) <> 0 Then
            'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Ergasia(9) = 4
            Gcode(9) = AdoRslt.Fields(0).Value
            TamDt.MdiParent = Main
            TamDt.Show()
        End If
    End Sub
End Class
