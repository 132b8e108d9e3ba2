' Lists the departments (Tmima rows) of the company in Scomp, each joined with Company.Cepon, in a
' 14-row MSFlexGrid that pages through one ADO recordset by bookmarks. The list can be searched by
' typing, sorted by TmCod or TmPer, and printed. Activated opens or reopens the recordset and
' calls FixGrd, which calls GetNext to fill the rows. Every navigation routine repositions the
' recordset from RecNos and calls GetNext again. Row actions set Lbprog.Ergasia(24) to a mode
' number and Lbprog.Gcode(24) to the padded company code plus department code, then show TmimaDt
' or close this form.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class TmimaSrch
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Scratch buffer shared by GetNext and PrtData: a tab-separated grid row in one, a fixed-width
    ''' print line in the other.
    ''' </summary>
    Dim LinStr As String
    ''' <summary>
    ''' Field-level loop counter used by Load, FixGrd and GetNext; FixGrd's loop ends before it
    ''' calls GetNext, so the two uses do not overlap.
    ''' </summary>
    Dim I As Short
    ''' <summary>
    ''' The single recordset behind the grid. It is closed and reopened on every reload or sort
    ''' change and closed for good in FormClosing. It starts unopened, so the first Close in
    ''' Activated raises an error that the handler there passes over with Resume Next.
    ''' </summary>
    Dim AdoRslt As Recordset = New Recordset
    ''' <summary>
    ''' Bookmarks of the records shown in grid rows 1..14 (slot = row - 1), held as Object so they
    ''' can carry ADO bookmark variants; 0 marks a blank row, and every row action checks for it
    ''' first.
    ''' </summary>
    Dim RecNos(13) As Object
    ''' <summary>
    ''' Sort and search key: 0 orders by TmCod and searches field 1, 1 orders by TmPer and searches
    ''' field 2; it also mirrors IdxComp.SelectedIndex.
    ''' </summary>
    Dim Index As Short
    ''' <summary>
    ''' Row counter for GetNext (1..14) and step counter for GetPrev.
    ''' </summary>
    Dim Cnt As Byte
    ''' <summary>
    ''' Window slot returned by Lbprog.FindNextWind; 255 means no slot, so the form is centred and
    ''' FormClosing has no slot to release.
    ''' </summary>
    Dim Pos As Byte
    ''' <summary>
    ''' When False, the next Activated skips the requery so the grid keeps its page; Activated sets
    ''' it back to True at its end.
    ''' </summary>
    Dim Reload As Boolean

    ''' <summary>
    ''' Needs no selected row: sets mode 1 with an empty code and shows TmimaDt as an MDI child of
    ''' Main.
    ''' </summary>
    Private Sub Eisagogh()
        Lbprog.Ergasia(24) = 1
        Lbprog.Gcode(24) = ""
        TmimaDt.MdiParent = Main
        TmimaDt.Show()
    End Sub
    ''' <summary>
    ''' Attached in TmimaSrch_Load to every control found in tab order.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        ' Clicks on any control activate the form, except on controls whose name starts with
        ' "Find" and on Buttons.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub
    ''' <summary>
    ''' Collects the controls by walking the tab order with GetNextControl until it returns Nothing,
    ''' then attaches ForAll_Click to each.
    ''' </summary>
    Private Sub TmimaSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ctrls As New List(Of Control)

        Dim c As Control = GetNextControl(Me, True)
        ctrls.Add(c)
        While c IsNot Nothing
            c = GetNextControl(c, True)
            If c IsNot Nothing Then ctrls.Add(c)
        End While

        ' Iterate through List.
        For Each ctrl As Control In ctrls
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next
        ' Example for the centred case: a client width of 1000 and a form width of 400 give Left =
        ' 300.
        Lbprog.FindNextWind(True, Pos)
        If Pos = 255 Then
            Me.Left = CInt((MainClWid - Me.Width) / 2)
            Me.Top = CInt((MainClHei - Me.Height) / 2)
        Else
            ' Stored window positions are in twips, so they are converted to pixels.
            Me.Left = VB6.TwipsToPixelsX(Lbprog.WinPos(0, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(Lbprog.WinPos(0, Pos).Top)
        End If
        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)
        ' AutoSize must be off, or the fixed height of 20 is not kept.
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        ' Makes the first Activated open the recordset and fill the grid.
        Reload = True
        ' Starts with no pending mode, so FormClosing closes TmimaDt only after an action has set
        ' one.
        Lbprog.Ergasia(24) = 0
        For I = 0 To 13
            RecNos(I) = 0
        Next I
        ' Starts with description order; Activated copies this into IdxComp.
        Index = 1
    End Sub
    ''' <summary>
    ''' Clears the stored window slot, releases the recordset, closes TmimaDt if a mode is pending,
    ''' and clears Mload(24), the flag that KeyDown and DblClick use to choose between Metabolh and
    ''' Epilogh.
    ''' </summary>
    Private Sub TmimaSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Pos <> 255 Then
            Lbprog.WinPos(0, Pos).Top = 0
            Lbprog.WinPos(0, Pos).Left = 0
        End If
        AdoRslt.Close()
        AdoRslt = Nothing
        ' A nonzero mode converts to True here.
        If Lbprog.Ergasia(24) Then
            TmimaDt.Close()
        End If
        Lbprog.Mload(24) = False
    End Sub
    ''' <summary>
    ''' Reopens the recordset each time the form regains focus, unless PrtData cleared Reload, so
    ''' changes made in TmimaDt appear in the list.
    ''' </summary>
    Private Sub TmimaSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If
        ' Errors jump to L0, which handles only 3021 and then resumes at the line after the one
        ' that failed.
        On Error GoTo L0
        If Reload Then
            AdoRslt.Close()
            If Index = 0 Then
                ' Replace doubles any single quote so Scomp stays inside the quoted SQL literal;
                ' Cepon is the last selected column, which GetNext and PrtData read as
                ' Fields.Count - 1.
                AdoRslt.Open("Select Tmima.*,Company.Cepon From Tmima Inner Join Company On Tmima.Ccode=Company.Ccode Where Tmima.Ccode='" & Replace(Scomp, "'", "''") & "' Order By Tmima.Ccode,Tmima.TmCod", MisCon, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Else
                AdoRslt.Open("Select Tmima.*,Company.Cepon From Tmima Inner Join Company On Tmima.Ccode=Company.Ccode Where Tmima.Ccode='" & Replace(Scomp, "'", "''") & "' Order By Tmima.Ccode,Tmima.TmPer", MisCon, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            End If
            'UPGRADE_WARNING: Couldn't resolve default property of object SrchTxt.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            SrchTxt.Text = ""
            ' After a change (mode 2) or a delete (mode 3), the recordset is first moved to the
            ' bookmark of the grid's current row, so FixGrd shows that record as the new top row.
            ' For example, with Grd.Row = 5 the page starts at the record that was in row 5.
            If Lbprog.Ergasia(24) = 2 Or Lbprog.Ergasia(24) = 3 Then
                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Bookmark. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            End If
            FixGrd()
        End If
        ' Re-arms the reload after a print pass turned it off.
        Reload = True
        ' Does not reopen the recordset, because the IdxComp handler acts only when the index
        ' actually changes.
        IdxComp.SelectedIndex = Index
        SrchTxt.Focus()
        On Error GoTo 0 : Exit Sub
L0:
        ' 3021 is the ADO error for no current record, such as a bookmark that no longer points to
        ' a row. When the set is not empty it falls back to the last record, so FixGrd still has a
        ' start point.
        If Err.Number = 3021 Then
            If AdoRslt.RecordCount > 0 Then
                AdoRslt.MoveLast()
            End If
        End If
        Resume Next
    End Sub
    Private Sub TmimaSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The top bits of KeyData hold the modifiers: Shift gives 1, Ctrl gives 2, Alt gives 4, so
        ' the Shift = 0 branch runs only for unmodified keys.
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' Mload(24) chooses between Metabolh and returning a selection through
                    ' Epilogh; double-click uses the same choice.
                    If Lbprog.Mload(24) Then
                        Metabolh()
                    Else
                        Epilogh()
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Lbprog.Gcode(24) = ""
                    Exodos()
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    ' Moves the highlight within the page; on row 1 the highlight stays and the
                    ' page scrolls up one record through PrevRec.
                    If Grd.Row > 1 Then
                        Grd.Row = Grd.Row - 1
                        Grd.RowSel = Grd.Row
                    Else
                        Grd.Row = 1
                        Grd.RowSel = Grd.Row
                        PrevRec()
                    End If
                    Grd.Col = 0
                    ' Col 0 to ColSel 3 highlights the whole row.
                    Grd.ColSel = 3
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    ' On row 14 the page scrolls down one record. NextRec's GetNext resets the
                    ' highlight to row 1, so the row is set back to 14 afterwards.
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
        ' Ctrl+P prints, as F7 does.
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
            PrtData()
            Exit Sub
        End If
    End Sub
    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        Dim Button As Short = eventArgs.button
        Dim Shift As Short = eventArgs.shift
        'UPGRADE_WARNING: MouseDown has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="048DD538-BDEC-4312-BBA6-D58EBAF35863"'
        If Button = VB6.MouseButtonConstants.RightButton Then
            Norneto.PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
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
                    Lbprog.Gcode(24) = ""
                    Exodos()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Acts only when the sort actually changes. It reopens the recordset in the new order,
    ''' switches the label and the search length (4 characters for codes, 10 for descriptions),
    ''' refills the grid, and clears the search text.
    ''' </summary>
    Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged

        If Index <> IdxComp.SelectedIndex Then
            Index = IdxComp.SelectedIndex
            AdoRslt.Close()
            If Index = 0 Then
                AdoRslt.Open("Select Tmima.*,Company.Cepon From Tmima Inner Join Company On Tmima.Ccode=Company.Ccode Where Tmima.Ccode='" & Replace(Scomp, "'", "''") & "' Order By Tmima.Ccode,Tmima.TmCod", MisCon, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                Lbl(0).Text = "Κωδικός:"
                SrchTxt.MaxLength = 4
            Else
                AdoRslt.Open("Select Tmima.*,Company.Cepon From Tmima Inner Join Company On Tmima.Ccode=Company.Ccode Where Tmima.Ccode='" & Replace(Scomp, "'", "''") & "' Order By Tmima.Ccode,Tmima.TmPer", MisCon, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                Lbl(0).Text = "Περιγραφή:"
                SrchTxt.MaxLength = 10
            End If
            FixGrd()
            'UPGRADE_WARNING: Couldn't resolve default property of object SrchTxt.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            SrchTxt.Text = ""
            SrchTxt.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Writes one group per department to an Lbprint window. A "1^" header line carries Cepon and
    ''' the company code. Then comes a "2" line with the department's fields, "3" lines for its
    ''' employees from a second query, and a "2^" blank line to close the group. Reload is cleared
    ''' so that returning to this form does not requery and lose the page.
    ''' </summary>
    Private Sub PrtData()
        Dim LbPrint As New Lbprint
        Dim AdoPrnt As New Recordset
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            LbPrint.MdiParent = Main
            LbPrint.Show()
            LbPrint.InitTitles("LbCompDt  TmimaDt   ErgDt", "Εταιρεία  Τμήμα     Εργ/μενος")
            AdoRslt.MoveFirst()
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields.Count. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            LinStr = AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value & New String(" ", 86 - Len(AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value))
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            LbPrint.PutLine(LinStr & "1^   ", AdoRslt.Fields(0).Value)
            Do
                ' Fixed columns: code in 8, description in 21, then fields 7..11 paired with
                ' 12..16, each 5 wide and joined by "-", then fields 17 and 18 as one of two words
                ' depending on whether the value is 1.
                LinStr = AdoRslt.Fields(1).Value _
                & New String(" ", 8 - Len(AdoRslt.Fields(1).Value)) _
                & AdoRslt.Fields(2).Value _
                & New String(" ", 21 - Len(AdoRslt.Fields(2).Value)) _
                & AdoRslt.Fields(7).Value _
                & New String(" ", 5 - Len(AdoRslt.Fields(7).Value)) _
                & "-" _
                & AdoRslt.Fields(12).Value _
                & New String(" ", 5 - Len(AdoRslt.Fields(12).Value)) _
                & " " _
                & AdoRslt.Fields(8).Value _
                & New String(" ", 5 - Len(AdoRslt.Fields(8).Value)) _
                & "-" _
                & AdoRslt.Fields(13).Value _
                & New String(" ", 5 - Len(AdoRslt.Fields(13).Value)) _
                & " " _
                & AdoRslt.Fields(9).Value _
                & New String(" ", 5 - Len(AdoRslt.Fields(9).Value)) _
                & "-" _
                & AdoRslt.Fields(14).Value _
                & New String(" ", 5 - Len(AdoRslt.Fields(14).Value)) _
                & " " _
                & AdoRslt.Fields(10).Value _
                & New String(" ", 5 - Len(AdoRslt.Fields(10).Value)) _
                & "-" _
                & AdoRslt.Fields(15).Value _
                & New String(" ", 5 - Len(AdoRslt.Fields(15).Value)) _
                & " " _
                & AdoRslt.Fields(11).Value _
                & New String(" ", 5 - Len(AdoRslt.Fields(11).Value)) _
                & "-" _
                & AdoRslt.Fields(16).Value _
                & New String(" ", 5 - Len(AdoRslt.Fields(16).Value)) _
                & " " _
                & IIf(AdoRslt.Fields(17).Value = 1, "Ναι", "Οχι") _
                & New String(" ", 6) _
                & IIf(AdoRslt.Fields(18).Value = 1, "Ναι", "Οχι") _
                & New String(" ", 7)
                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                LbPrint.PutLine(LinStr & "2    ", AdoRslt.Fields(0).Value _
                & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)) _
                & AdoRslt.Fields(0).Value _
                & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) _
                & AdoRslt.Fields(1).Value _
                & New String(" ", 4 - Len(AdoRslt.Fields(1).Value)))
                ' Employees of this department from TmimaDet joined to Ergaz, ordered by shift
                ' number and employee code; the quote doubling is the same as in the main query.
                AdoPrnt.Open("Select Ergaz.Ecode,Ergaz.Eepon,Ergaz.Eonoma,TmimaDet.TmBardNo From TmimaDet Inner Join Ergaz On TmimaDet.Ccode=ergaz.Ccode And TmimaDet.Ecode=ergaz.Ecode Where TmimaDet.Ccode='" & Replace(AdoRslt.Fields(0).Value & "", "'", "''") & "' And TmimaDet.TmCod='" & Replace(AdoRslt.Fields(1).Value & "", "'", "''") & "' Order By TmimaDet.Ccode,TmimaDet.TmCod,TmimaDet.TmBardNo,TmimaDet.Ecode", MisCon, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If AdoPrnt.RecordCount > 0 Then
                    AdoPrnt.MoveFirst()
                    Do
                        'UPGRADE_WARNING: Couldn't resolve default property of object AdoPrnt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        LinStr = New String(" ", 8) _
                        & AdoPrnt.Fields(0).Value _
                        & New String(" ", 21 - Len(AdoPrnt.Fields(0).Value)) _
                        & AdoPrnt.Fields(1).Value _
                        & " " _
                        & AdoPrnt.Fields(2).Value _
                        & New String(" ", 47 - Len(AdoPrnt.Fields(1).Value & " " & AdoPrnt.Fields(2).Value)) _
                        & IIf(AdoRslt.Fields(17).Value = 1, AdoPrnt.Fields(3).Value + 1, "")
                        ' Pads every line to 108 characters, the width passed to Initprint.
                        LinStr = LinStr & New String(" ", 108 - Len(LinStr))
                        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        LbPrint.PutLine(LinStr & "3    ", AdoRslt.Fields(0).Value _
                        & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)) _
                        & AdoRslt.Fields(0).Value _
                        & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) _
                        & AdoRslt.Fields(1).Value _
                        & New String(" ", 47 - Len(AdoRslt.Fields(0).Value _
                        & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) _
                        & AdoRslt.Fields(1).Value)) _
                        & AdoRslt.Fields(0).Value _
                        & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) _
                        & AdoPrnt.Fields(0).Value _
                        & New String(" ", 10 - Len(AdoPrnt.Fields(0).Value)))
                        AdoPrnt.MoveNext()
                    Loop Until AdoPrnt.EOF
                End If
                AdoPrnt.Close()
                LbPrint.PutLine(New String(" ", 108) & "2^   ", "")
                AdoRslt.MoveNext()
                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.EOF. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Loop Until AdoRslt.EOF
            ' The print loop leaves the recordset at EOF. Moving to one past the last visible
            ' row's bookmark restores the position GetNext would have left, so NextPage keeps
            ' working. A page that is not full has RecNos(13) = 0 and stays at EOF, as GetNext
            ' leaves it too.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If
            LbPrint.FixTitles("Ευρετήριο Τμημάτων Κυλιομένων Ωραρίων", 0, False)
            LbPrint.FixTitles("Εταιρεία                                |", 1, True)
            LbPrint.FixTitles("Κωδικός|Περιγραφή           |Βάρδιες                                                    |Αυτόματο|Ενημέρωση|", 2, True)
            LbPrint.FixTitles("       |Κωδικός             |Εργαζόμενος                                   |Βάρδια|", 3, True)
            ' Line width 108 matches the padded lines; 4 matches the four title levels set just
            ' above.
            LbPrint.Initprint(108, 4, 0, 0, True, True, False, "", "Example Ltd", "")
            LbPrint.PictPages()
        Else
            ErrMess(18)
        End If
        AdoPrnt = Nothing
    End Sub
    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Modified keys, an empty set, blank text, Escape and the paging keys do nothing here; the
        ' form's KeyDown handles those keys.
        If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
        ' Scans from the first record for the first key whose first Len(text) characters, in upper
        ' case, are >= the text in upper case. Because the recordset is ordered on that same
        ' column, this is the first match or the next entry after it. Example: for "AB", "AA1"
        ' gives "AA" and the scan goes on, "AC5" gives "AC" and the page starts there.
        AdoRslt.MoveFirst()
        Do
            Select Case Index
                Case 0
                    'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If Strings.Left(UCase(AdoRslt.Fields(1).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then
                        GoTo Process
                    End If
                Case 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If Strings.Left(UCase(AdoRslt.Fields(2).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then
                        GoTo Process
                    End If
            End Select
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If Strings.Left(UCase(AdoRslt.Fields(Index + 1).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
            AdoRslt.MoveNext()
        Loop Until AdoRslt.EOF
' If nothing matched, the scan ends at EOF and GetNext shows 14 blank rows.
Process:
        GetNext()
    End Sub
    Private Sub Metabolh()
        ' Row 0 is the header and a 0 bookmark is a blank row; both are ignored, as in Delete,
        ' Epilogh and Antigrafh.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Bookmark. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Lbprog.Ergasia(24) = 2
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Lbprog.Gcode(24) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value
            TmimaDt.MdiParent = Main
            TmimaDt.Show()
        End If
    End Sub
    Private Sub Delete()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ' The confirmation defaults to No. This form deletes nothing itself: on Yes it sets
            ' mode 3 and shows TmimaDt with the row's code.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & _
              "Να διαγραφή η εγγραφή.", vbYesNo + vbCritical + vbDefaultButton2, "Διαγραφή Ταμείου") = MsgBoxResult.Yes Then
                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Bookmark. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Lbprog.Ergasia(24) = 3
                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Lbprog.Gcode(24) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value
                TmimaDt.MdiParent = Main
                TmimaDt.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Leaves the selected row's code in Gcode(24) without setting a mode and closes the form;
    ''' Escape and Exit close with an empty code instead.
    ''' </summary>
    Private Sub Epilogh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Bookmark. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Lbprog.Gcode(24) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value
            Exodos()
        End If
    End Sub
    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' Sends focus back to the search box, so typing keeps searching even after the grid is
        ' clicked.
        SrchTxt.Focus()
    End Sub
    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        If Lbprog.Mload(24) Then
            Metabolh()
        Else
            Epilogh()
        End If
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds a 4-column grid with 15 rows: one header row and 14 data rows, which is the page
    ''' size used everywhere.
    ''' </summary>
    Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 4
        Grd.Rows = 15
        ' Each row takes its height in twips plus one grid line, scaled by font size over 10.
        ' Example: 240 + 1×15 = 255 twips, times 15 rows = 3825 twips, which is 255 pixels at 15
        ' twips per pixel and 10 points.
        Grd.Height = VB6.TwipsToPixelsY((15 * (Grd.get_RowHeight(0) + (Grd.GridLineWidth * VB6.TwipsPerPixelY()))) * Grd.Font.SizeInPoints / 10)
        ' Places the grid just below the toolbar, 20 twips lower.
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        ' The width is summed per column below. The widths add up to 4440 + 1036 + 2960 + 888 =
        ' 9324 twips plus grid lines, and the form is widened if its client area is narrower.
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Εταιρεία"
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColWidth. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.set_ColWidth(0, 4440)
                Case 1
                    Grd.Text = "Κωδικός"
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColWidth. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.set_ColWidth(1, 1036)
                Case 2
                    Grd.Text = "Περιγραφή"
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColWidth. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.set_ColWidth(2, 2960)
                Case 3
                    Grd.Text = "Ενεργό"
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColWidth. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.set_ColWidth(3, 888)
            End Select
            'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Grd.set_ColAlignment(I, 0)
            'UPGRADE_WARNING: Couldn't resolve default property of object Grd.FixedAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Grd.set_FixedAlignment(I, 0)
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + (Grd.GridLineWidth * VB6.TwipsPerPixelY()))
        Next I
        If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
        ' BOF and EOF together mean an empty recordset. In that case no rows are filled and all
        ' bookmarks stay 0.
        For I = 0 To 13 : RecNos(I) = 0 : Next I
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then GetNext()
    End Sub
    ''' <summary>
    ''' Fills rows 1..14 from the current record forward and stores each row's bookmark. Once EOF is
    ''' reached, the remaining rows are blanked and get 0. The recordset is left just after the last
    ''' shown record, or at EOF, which is the position NextPage and NextRec rely on. Example: with 3
    ''' records left, rows 1..3 are filled and RecNos(3..13) are 0.
    ''' </summary>
    Private Sub GetNext()
        Cnt = 0
        Do Until Cnt = 14
            Cnt = Cnt + 1
            ' Selecting the whole row makes the Clip assignment spread its tab-separated text over
            ' all 4 cells.
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If Not AdoRslt.EOF Then
                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Bookmark. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                With Grd
                    For I = 0 To .Cols - 1
                        Select Case I
                            Case 0
                                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields.Count. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                If AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value <> "" Then LinStr = LinStr & AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value
                            Case 1 To 2
                                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr & AdoRslt.Fields(I).Value
                            Case 3
                                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                If AdoRslt.Fields(21).Value = 1 Then
                                    LinStr = LinStr & "Ναι"
                                Else
                                    LinStr = LinStr & "Οχι"
                                End If
                        End Select
                        LinStr = LinStr & Chr(9)
                    Next I
                    ' Drops the trailing tab so there are exactly 4 cells.
                    Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
                End With
                AdoRslt.MoveNext()
            Else
                RecNos(Cnt - 1) = 0
                With Grd
                    For I = 0 To .Cols - 2
                        LinStr = LinStr & Chr(9)
                    Next I
                    ' Three tabs give 4 empty cells, which clears text left from an earlier page.
                    Grd.Clip = LinStr
                End With
            End If
        Loop
        ' Ends with row 1 highlighted across all columns.
        With Grd
            .Row = 1
            .Col = 0
            .RowSel = 1
            .ColSel = 3
            .Refresh()
        End With
    End Sub
    Private Sub GetPrev()
        ' From the current top record, steps back up to 14 records, or to the first record, and
        ' refills. With the top record 20th, the page becomes 6th..19th. With it 5th, the first
        ' record is reached early and the page becomes 1st..14th.
        If RecNos(0) = 0 Then Exit Sub
        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Bookmark. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        GetNext()
    End Sub
    Private Sub NextPage()
        ' Because GetNext leaves the recordset after the last shown record, another GetNext shows
        ' the next 14. At EOF nothing changes, so the last page stays.
        If Not AdoRslt.EOF Then
            GetNext()
        End If
    End Sub
    Private Sub NextRec()
        ' Not EOF means records exist beyond the page. The page restarts one record after the
        ' current top, which scrolls it down by one.
        If Not AdoRslt.EOF Then
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Bookmark. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            If Not AdoRslt.EOF Then GetNext()
        End If
    End Sub
    Private Sub PrevRec()
        ' Scrolls up by one record. When the top is already the first record, MovePrevious hits
        ' BOF, MoveFirst undoes that, and the same page is redrawn.
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Bookmark. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            GetNext()
        End If
    End Sub
    Private Sub PrevPage()
        If Not AdoRslt.BOF Then
            GetPrev()
        End If
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        ' The action comes from the clicked item's position in its toolbar (0..10), not from which
        ' button handler fired.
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
                ' Same row movement as the Up and Down keys in TmimaSrch_KeyDown.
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
                Lbprog.Gcode(24) = ""
                Exodos()
        End Select
    End Sub
    ''' <summary>
    ''' Same checks and code as Metabolh, but sets mode 4 before showing TmimaDt.
    ''' </summary>
    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Bookmark. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Lbprog.Ergasia(24) = 4
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Lbprog.Gcode(24) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value
            TmimaDt.MdiParent = Main
            TmimaDt.Show()
        End If
    End Sub
End Class
