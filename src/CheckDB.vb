' Compares the open database's structure with Back.Mdb on a small form. F10 or either of the first
' two toolbar buttons runs PrtData, and Escape or the third button closes the form. PrtData opens
' a second ADO connection to Back.Mdb and walks the table schema rowset of MisCon. For each table
' found in both databases, it compares the two column rowsets in both directions through HasName.
' Differences are collected as fixed-width lines and handed to a new Lbprint window only after the
' whole walk succeeds.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Έλεγχος Δομής Βάσης Δεδομένων (ProgramMenu 264). Compares the open database with Back.Mdb, the
''' empty database of the current version that ships beside the program (BackRestCmp copies it for
''' every company backup and CheckDatabaseVer compares the two the same way). For every table both
''' hold, the columns that one of them lacks are listed in Lbprint.
''' </summary>
Partial Public Class CheckDB
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Last key code seen by KeyDown; it is zeroed when PrtData starts and after F10.
    ''' </summary>
    Dim Keypr As Short

    Private Sub CheckDB_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Load clears this flag, so it is False only while this form is open.
        CompSel = True
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Every control gets this click handler in Load; clicks on controls other than Buttons
        ' whose name does not begin with Find bring this form to the front.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub CheckDB_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim AllControls As New List(Of System.Windows.Forms.Control)
        ' With forward set to True, GetNextControl walks the controls in tab order, descending
        ' into containers, and returns Nothing after the last one, which ends the loop.
        Dim tmp As System.Windows.Forms.Control = Me.GetNextControl(Me, True)
        AllControls.Add(tmp)
        Do While Not tmp Is Nothing
            tmp = Me.GetNextControl(tmp, True)
            If Not tmp Is Nothing Then AllControls.Add(tmp)
        Loop
        For Each i As System.Windows.Forms.Control In AllControls
            AddHandler i.Click, AddressOf ForAll_Click
        Next
        ' The position is given in twips and converted to pixels for the current screen.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        Keypr = 0
        CompSel = False
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        ' For an Access setup this shows the file path beside the program; otherwise it shows the
        ' bare database name.
        DbName.Text = IIf(Appl.AccSql = AccessType.msJet, My.Application.Info.DirectoryPath & "\MisAna.mdb", "MisAna")
    End Sub

    Private Sub CheckDB_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData. Plain F10 (&H79) gives 0 and runs
        ' the report, while Shift+F10 (&H10079) gives 1 and is ignored.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtData()
                    ' Zeroing KeyCode here makes Keypr end as 0 after a report.
                    KeyCode = 0
            End Select
        End If
        Keypr = KeyCode
    End Sub

    ''' <summary>
    ''' True when the rowset Rs holds Name in field Fld (compared without regard to case, as both
    ''' engines treat names).
    ''' </summary>
    Private Function HasName(ByVal Rs As Recordset, ByVal Fld As Short, ByVal Name As String) As Boolean
        HasName = False
        If Rs.RecordCount = 0 Then Exit Function
        ' On a match Rs is left on the matching row, otherwise at EOF; PrtData reads BackTb
        ' through this position right after a match.
        Rs.MoveFirst()
        Do
            If UCase(Trim(Rs.Fields(Fld).Value)) = UCase(Trim(Name)) Then HasName = True : Exit Do
            Rs.MoveNext()
        Loop Until Rs.EOF
    End Function

    Private Sub PrtData()
        Dim BackCon As New ADODB.Connection
        Dim MainTb As Recordset, BackTb As Recordset
        Dim MainCl As Recordset, BackCl As Recordset
        Dim Prt As Lbprint
        Dim Tbl As String, Lines As New List(Of String)
        Keypr = 0
        ' Without Back.Mdb beside the program, a message is shown and no connection is opened.
        If Dir(My.Application.Info.DirectoryPath & "\Back.Mdb") = "" Then
            ErrMess(10, "", "", 0)
            Exit Sub
        End If
        On Error GoTo CheckErr
        BackCon.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Back.Mdb;Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
        BackCon.Open("", "", "", -1)
        MainTb = MisCon.OpenSchema(SchemaEnum.adSchemaTables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        BackTb = BackCon.OpenSchema(SchemaEnum.adSchemaTables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        ProgBar.Minimum = 0
        ProgBar.Value = 0
        ' One step per table plus one, so the value never passes Maximum: 40 tables give Maximum
        ' 41 and a last value of 40.
        ProgBar.Maximum = MainTb.RecordCount + 1
        ' As in CheckDatabaseVer, each table of the database is looked up in Back.Mdb, so Back.Mdb's
        ' own reference tables are left out. Field 2 of the tables rowset is TABLE_NAME, field 3 of
        ' the columns rowset COLUMN_NAME.
        If MainTb.RecordCount > 0 Then
            MainTb.MoveFirst()
            Do
                ProgBar.Value = ProgBar.Value + 1
                Tbl = Trim(MainTb.Fields(2).Value)
                If HasName(BackTb, 2, Tbl) Then
                    MainCl = MisCon.OpenSchema(SchemaEnum.adSchemaColumns, New Object() {Nothing, Nothing, Tbl, Nothing})
                    ' The table name is taken as Back.Mdb spells it, from the row HasName left
                    ' current, because the match ignored case and surrounding spaces.
                    BackCl = BackCon.OpenSchema(SchemaEnum.adSchemaColumns, New Object() {Nothing, Nothing, Trim(BackTb.Fields(2).Value), Nothing})
                    If BackCl.RecordCount > 0 Then
                        BackCl.MoveFirst()
                        Do
                            If Not HasName(MainCl, 3, BackCl.Fields(3).Value) Then
                                Lines.Add(VB.Left(Tbl & Space(31), 31) & VB.Left(Trim(BackCl.Fields(3).Value) & Space(31), 31) & VB.Left("Δεν υπάρχει το πεδίο" & Space(40), 40))
                            End If
                            BackCl.MoveNext()
                        Loop Until BackCl.EOF
                    End If
                    ' Columns the version does not have make the counts differ too, the test
                    ' CheckDatabaseVer applies.
                    If MainCl.RecordCount > 0 Then
                        MainCl.MoveFirst()
                        Do
                            If Not HasName(BackCl, 3, MainCl.Fields(3).Value) Then
                                Lines.Add(VB.Left(Tbl & Space(31), 31) & VB.Left(Trim(MainCl.Fields(3).Value) & Space(31), 31) & VB.Left("Πεδίο εκτός έκδοσης" & Space(40), 40))
                            End If
                            MainCl.MoveNext()
                        Loop Until MainCl.EOF
                    End If
                    ' Both column rowsets are closed per table, before the next table's pair is
                    ' opened.
                    MainCl.Close()
                    BackCl.Close()
                End If
                MainTb.MoveNext()
            Loop Until MainTb.EOF
        End If
        MainTb.Close()
        BackTb.Close()
        BackCon.Close()
        ProgBar.Value = 0
        ' An empty list means every shared table has the same column names in both databases, so a
        ' message is shown instead of a report.
        If Lines.Count = 0 Then
            ErrMess(27, "", "", 0)
        Else
            Prt = New Lbprint
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("", "")
            For Each L As String In Lines
                Prt.PutLine(L, "")
            Next
            Prt.FixTitles("Έλεγχος Δομής Βάσης Δεδομένων", 0, False)
            ' Each heading is padded to one less than its column width and ends in a bar, so it
            ' lines up with the 31/31/40 data fields.
            Prt.FixTitles("Πίνακας                       |Πεδίο                         |Πρόβλημα                               |", 1, True)
            Prt.Initprint(102, 2, 0, 0, False, False, False, "", "", "")
            Prt.PictPages()
        End If
        On Error GoTo 0
        Exit Sub
' Any ADO failure after On Error lands here. The message is shown, the Back.Mdb connection is
' closed if still open and the progress bar is reset; Lines is never printed on this path.
CheckErr:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        If BackCon.State <> ADODB.ObjectStateEnum.adStateClosed Then BackCon.Close()
        ProgBar.Value = 0
        On Error GoTo 0
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        ' The buttons are told apart by their position in the owning tool strip: items 0 and 1
        ' both run the check, and item 2 closes the form.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1
                PrtData()
            Case 2
                Exodos()
        End Select
    End Sub
End Class
