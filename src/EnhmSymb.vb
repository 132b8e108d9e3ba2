' Imports contract rows from a program on a user-chosen drive into the Symb and SymbRst tables
' reached through MisCon. On load the form lists every existing drive letter and hooks click
' handlers. F10 or the first toolbar item then runs UpdateSymb. UpdateSymb launches Symb from the
' chosen drive, waits a fixed time in DelaySymb, and opens the Symb.mdb left in the application
' folder. It then inserts or updates each row into MisCon and deletes the file. FixCtrls brackets
' the run so keys and toolbar items cannot start a second import while DoEvents pumps messages.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Resources
Public Class EnhmSymb
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Late-bound file system object, created in the Load handler and released in FormClosing;
    ''' every file and drive check in the form goes through it.
    ''' </summary>
    Dim FlSys As Object 'Scripting.FileSystemObject
    ''' <summary>
    ''' Receives the last key code seen by KeyDown, with F10 stored as 0.
    ''' </summary>
    Dim Keypr As Short
    ''' <summary>
    ''' Turns the toolbar items and form-level key handling off or on together. While they are off,
    ''' F10, Escape and the toolbar cannot re-enter UpdateSymb during its DoEvents calls. Refresh
    ''' repaints at once because the import loop blocks normal painting.
    ''' </summary>
    Private Sub FixCtrls(ByVal OnOff As Boolean)
        Tools.Items(0).Enabled = OnOff
        Tools.Items(1).Enabled = OnOff
        KeyPreview = OnOff
        Refresh()
    End Sub
    ''' <summary>
    ''' Turns a field value into text for a quoted SQL literal: Nothing or DBNull give an empty
    ''' string, and each single quote is doubled, so "it's" becomes "it''s".
    ''' </summary>
    Private Function SqlText(ByVal Value As Object) As String
        If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
        Return Replace(CStr(Value), "'", "''")
    End Function
    ''' <summary>
    ''' Runs the whole import; any runtime error from here on jumps to LocalError, and every path
    ''' ends at ExitSymb so the controls are re-enabled.
    ''' </summary>
    Private Sub UpdateSymb()
        Dim MyCon As New ADODB.Connection
        Dim Recs_Symb As New ADODB.Recordset
        Dim Recset1 As New ADODB.Recordset
        On Error GoTo LocalError
        ' The selected drive letter builds a path such as "D:\Symb.Exe"; without that file the
        ' import stops before anything is changed.
        If Not FlSys.FileExists(VB6.GetItemString(Disk, Disk.SelectedIndex) & ":\Symb.Exe") Then
            ErrMess(10, "", "", 0)
            GoTo ExitSymb
        End If
        ' Removes leftovers in the application folder, so the later existence check on Symb.Mdb
        ' only succeeds for a file produced by this run.
        If FlSys.FileExists(My.Application.Info.DirectoryPath & "\Symb.Exe") Then FlSys.DeleteFile(My.Application.Info.DirectoryPath & "\Symb.Exe", True)
        If FlSys.FileExists(My.Application.Info.DirectoryPath & "\Symb.Mdb") Then FlSys.DeleteFile(My.Application.Info.DirectoryPath & "\Symb.Mdb", True)
        FixCtrls(False)
        ' Shell starts the program with the application folder as the current directory, which is
        ' where the code afterwards looks for Symb.Mdb.
        ChDir(My.Application.Info.DirectoryPath)
        ' Shell returns immediately without waiting for the program to finish, so DelaySymb
        ' supplies a fixed wait before the file is checked.
        Shell(VB6.GetItemString(Disk, Disk.SelectedIndex) & ":\Symb", AppWinStyle.Hide)
        DelaySymb()
        If Not FlSys.FileExists(My.Application.Info.DirectoryPath & "\Symb.Mdb") Then
            ErrMess(10, "", "", 0)
            GoTo ExitSymb
        End If
        MyCon.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Symb.mdb;Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
        MyCon.Open()
        ' A static cursor is needed so RecordCount gives the real row count used for the progress
        ' bar and the empty check.
        Recs_Symb.Open("Select * From Symb", MyCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        Dim k As Integer
        ' With no rows the Do loop is skipped entirely; entering it would call MoveFirst and read
        ' fields on an empty recordset.
        If Recs_Symb.RecordCount > 0 Then
            ProBar.Minimum = 0
            ProBar.Value = 0
            k = 0
            ProBar.Maximum = Recs_Symb.RecordCount
            Recs_Symb.MoveFirst()
            Do
                ' Looks up the target row in MisCon by the four key fields. Text keys are quoted
                ' through SqlText, while Setos and Smon are concatenated as raw numbers.
                Recset1.Open("Select Scode,Spin,Setos,Smon From Symb Where Scode='" & SqlText(Recs_Symb.Fields(0).Value) & "' And Spin='" & SqlText(Recs_Symb.Fields(1).Value) & "' And Setos=" & Recs_Symb.Fields(2).Value & " And Smon=" & Recs_Symb.Fields(3).Value, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Recset1.RecordCount <= 0 Then
                    ' Inserts a new row with Swelberex fixed at 1 and source field 6 not copied.
                    ' Source fields 7 to 36 go to Sepid01 to Sepid30 (field 20 lands in Sepid14),
                    ' and field 37 goes to Sver. Fields 8 to 36 that are Null or empty become a
                    ' single space, because Null & "" is "" and IIf then picks " ". Field 7 is not
                    ' substituted, so a Null there is stored as ''.
                    MisCon.Execute("Insert Into Symb (Scode,Spin,Setos,Smon,Sper,Stype,Swelberex,Sepid01,Sepid02,Sepid03,Sepid04,Sepid05,Sepid06,Sepid07,Sepid08,Sepid09,Sepid10,Sepid11,Sepid12,Sepid13,Sepid14,Sepid15,Sepid16,Sepid17,Sepid18,Sepid19,Sepid20,Sepid21,Sepid22,Sepid23,Sepid24,Sepid25,Sepid26,Sepid27,Sepid28,Sepid29,Sepid30,Sver) Values ('" & SqlText(Recs_Symb.Fields(0).Value) & "','" & SqlText(Recs_Symb.Fields(1).Value) & "'," & Recs_Symb.Fields(2).Value & "," & Recs_Symb.Fields(3).Value & ",'" & SqlText(Recs_Symb.Fields(4).Value) & "','" & SqlText(Recs_Symb.Fields(5).Value) & "',1,'" & SqlText(Recs_Symb.Fields(7).Value) & "','" & SqlText(IIf(Recs_Symb.Fields(8).Value & "" <> "", Recs_Symb.Fields(8).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(9).Value & "" <> "", Recs_Symb.Fields(9).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(10).Value & "" <> "", Recs_Symb.Fields(10).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(11).Value & "" <> "", Recs_Symb.Fields(11).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(12).Value & "" <> "", Recs_Symb.Fields(12).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(13).Value & "" <> "", Recs_Symb.Fields(13).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(14).Value & "" <> "", Recs_Symb.Fields(14).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(15).Value & "" <> "", Recs_Symb.Fields(15).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(16).Value & "" <> "", Recs_Symb.Fields(16).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(17).Value & "" <> "", Recs_Symb.Fields(17).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(18).Value & "" <> "", Recs_Symb.Fields(18).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(19).Value & "" <> "", Recs_Symb.Fields(19).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(20).Value & "" <> "", Recs_Symb.Fields(20).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(21).Value & "" <> "", Recs_Symb.Fields(21).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(22).Value & "" <> "", Recs_Symb.Fields(22).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(23).Value & "" <> "", Recs_Symb.Fields(23).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(24).Value & "" <> "", Recs_Symb.Fields(24).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(25).Value & "" <> "", Recs_Symb.Fields(25).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(26).Value & "" <> "", Recs_Symb.Fields(26).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(27).Value & "" <> "", Recs_Symb.Fields(27).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(28).Value & "" <> "", Recs_Symb.Fields(28).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(29).Value & "" <> "", Recs_Symb.Fields(29).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(30).Value & "" <> "", Recs_Symb.Fields(30).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(31).Value & "" <> "", Recs_Symb.Fields(31).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(32).Value & "" <> "", Recs_Symb.Fields(32).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(33).Value & "" <> "", Recs_Symb.Fields(33).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(34).Value & "" <> "", Recs_Symb.Fields(34).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(35).Value & "" <> "", Recs_Symb.Fields(35).Value, " ")) & "','" & SqlText(IIf(Recs_Symb.Fields(36).Value & "" <> "", Recs_Symb.Fields(36).Value, " ")) & "'," & Recs_Symb.Fields(37).Value & ")")
                Else
                    ' Same field mapping and space substitution as the insert, applied to the
                    ' existing row; the four key columns are used only in the Where clause and are
                    ' never rewritten.
                    MisCon.Execute("Update Symb Set Sper='" & SqlText(Recs_Symb.Fields(4).Value) & "',Stype='" & SqlText(Recs_Symb.Fields(5).Value) & "',Swelberex=1,Sepid01='" & SqlText(Recs_Symb.Fields(7).Value) & "',Sepid02='" & SqlText(IIf(Recs_Symb.Fields(8).Value & "" <> "", Recs_Symb.Fields(8).Value, " ")) & "',Sepid03='" & SqlText(IIf(Recs_Symb.Fields(9).Value & "" <> "", Recs_Symb.Fields(9).Value, " ")) & "',Sepid04='" & SqlText(IIf(Recs_Symb.Fields(10).Value & "" <> "", Recs_Symb.Fields(10).Value, " ")) & "',Sepid05='" & SqlText(IIf(Recs_Symb.Fields(11).Value & "" <> "", Recs_Symb.Fields(11).Value, " ")) & "',Sepid06='" & SqlText(IIf(Recs_Symb.Fields(12).Value & "" <> "", Recs_Symb.Fields(12).Value, " ")) & "',Sepid07='" & SqlText(IIf(Recs_Symb.Fields(13).Value & "" <> "", Recs_Symb.Fields(13).Value, " ")) & "',Sepid08='" & SqlText(IIf(Recs_Symb.Fields(14).Value & "" <> "", Recs_Symb.Fields(14).Value, " ")) & "',Sepid09='" & SqlText(IIf(Recs_Symb.Fields(15).Value & "" <> "", Recs_Symb.Fields(15).Value, " ")) & "',Sepid10='" & SqlText(IIf(Recs_Symb.Fields(16).Value & "" <> "", Recs_Symb.Fields(16).Value, " ")) & "',Sepid11='" & SqlText(IIf(Recs_Symb.Fields(17).Value & "" <> "", Recs_Symb.Fields(17).Value, " ")) & "',Sepid12='" & SqlText(IIf(Recs_Symb.Fields(18).Value & "" <> "", Recs_Symb.Fields(18).Value, " ")) & "',Sepid13='" & SqlText(IIf(Recs_Symb.Fields(19).Value & "" <> "", Recs_Symb.Fields(19).Value, " ")) & "',Sepid14='" & SqlText(IIf(Recs_Symb.Fields(20).Value & "" <> "", Recs_Symb.Fields(20).Value, " ")) & "',Sepid15='" & SqlText(IIf(Recs_Symb.Fields(21).Value & "" <> "", Recs_Symb.Fields(21).Value, " ")) & "',Sepid16='" & SqlText(IIf(Recs_Symb.Fields(22).Value & "" <> "", Recs_Symb.Fields(22).Value, " ")) & "',Sepid17='" & SqlText(IIf(Recs_Symb.Fields(23).Value & "" <> "", Recs_Symb.Fields(23).Value, " ")) & "',Sepid18='" & SqlText(IIf(Recs_Symb.Fields(24).Value & "" <> "", Recs_Symb.Fields(24).Value, " ")) & "',Sepid19='" & SqlText(IIf(Recs_Symb.Fields(25).Value & "" <> "", Recs_Symb.Fields(25).Value, " ")) & "',Sepid20='" & SqlText(IIf(Recs_Symb.Fields(26).Value & "" <> "", Recs_Symb.Fields(26).Value, " ")) & "',Sepid21='" & SqlText(IIf(Recs_Symb.Fields(27).Value & "" <> "", Recs_Symb.Fields(27).Value, " ")) & "',Sepid22='" & SqlText(IIf(Recs_Symb.Fields(28).Value & "" <> "", Recs_Symb.Fields(28).Value, " ")) & "',Sepid23='" & SqlText(IIf(Recs_Symb.Fields(29).Value & "" <> "", Recs_Symb.Fields(29).Value, " ")) & "',Sepid24='" & SqlText(IIf(Recs_Symb.Fields(30).Value & "" <> "", Recs_Symb.Fields(30).Value, " ")) & "',Sepid25='" & SqlText(IIf(Recs_Symb.Fields(31).Value & "" <> "", Recs_Symb.Fields(31).Value, " ")) & "',Sepid26='" & SqlText(IIf(Recs_Symb.Fields(32).Value & "" <> "", Recs_Symb.Fields(32).Value, " ")) & "',Sepid27='" & SqlText(IIf(Recs_Symb.Fields(33).Value & "" <> "", Recs_Symb.Fields(33).Value, " ")) & "',Sepid28='" & SqlText(IIf(Recs_Symb.Fields(34).Value & "" <> "", Recs_Symb.Fields(34).Value, " ")) & "',Sepid29='" & SqlText(IIf(Recs_Symb.Fields(35).Value & "" <> "", Recs_Symb.Fields(35).Value, " ")) & "',Sepid30='" & SqlText(IIf(Recs_Symb.Fields(36).Value & "" <> "", Recs_Symb.Fields(36).Value, " ")) & "',Sver=" & Recs_Symb.Fields(37).Value & " Where Scode='" & SqlText(Recs_Symb.Fields(0).Value) & "' And Spin='" & SqlText(Recs_Symb.Fields(1).Value) & "' And Setos=" & Recs_Symb.Fields(2).Value & " And Smon=" & Recs_Symb.Fields(3).Value)
                End If
                ' Recset1 is reopened for every source row, so it must be closed here before the
                ' next lookup.
                Recset1.Close()
                ProBar.Value = ProBar.Value + 1
                k = k + 1
                Lbl(0).Text = "Eνημέρωση συμβάσεων..." & CStr(k) & "/" & CStr(Recs_Symb.RecordCount)
                ' ProBar.Value always equals k here, so the window processes messages once every
                ' 100 rows, for example at rows 100, 200 and 300.
                If ProBar.Value Mod 100 = 0 Then
                    System.Windows.Forms.Application.DoEvents()
                End If
                Recs_Symb.MoveNext()
            Loop Until Recs_Symb.EOF = True
        End If
        Recs_Symb.Close()
        ' Second pass over SymbRst, reusing the same recordset and connection; the progress bar
        ' and counter are reset for it.
        Recs_Symb.Open("Select * From SymbRst", MyCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Recs_Symb.RecordCount > 0 Then
            ProBar.Minimum = 0
            ProBar.Value = 0
            k = 0
            ProBar.Maximum = Recs_Symb.RecordCount
            Recs_Symb.MoveFirst()
            Do
                ' SymbRst rows are matched on five keys, with Saxia01 (source field 4) as the
                ' fifth; all values except Scode and Spin are concatenated unquoted as numbers.
                Recset1.Open("Select Scode,Spin,Setos,Smon,Saxia01 From SymbRst Where Scode='" & SqlText(Recs_Symb.Fields(0).Value) & "' And Spin='" & SqlText(Recs_Symb.Fields(1).Value) & "' And Setos=" & Recs_Symb.Fields(2).Value & " And Smon=" & Recs_Symb.Fields(3).Value & " And Saxia01=" & Recs_Symb.Fields(4).Value, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Recset1.RecordCount <= 0 Then
                    ' Source fields 4 to 33 map to Saxia01 to Saxia30, an offset of three, so
                    ' field 10 lands in Saxia07.
                    MisCon.Execute("Insert Into SymbRst (Scode,Spin,Setos,Smon,Saxia01,Saxia02,Saxia03,Saxia04,Saxia05,Saxia06,Saxia07,Saxia08,Saxia09,Saxia10,Saxia11,Saxia12,Saxia13,Saxia14,Saxia15,Saxia16,Saxia17,Saxia18,Saxia19,Saxia20,Saxia21,Saxia22,Saxia23,Saxia24,Saxia25,Saxia26,Saxia27,Saxia28,Saxia29,Saxia30) Values ('" & SqlText(Recs_Symb.Fields(0).Value) & "','" & SqlText(Recs_Symb.Fields(1).Value) & "'," & Recs_Symb.Fields(2).Value & "," & Recs_Symb.Fields(3).Value & "," & Recs_Symb.Fields(4).Value & "," & Recs_Symb.Fields(5).Value & "," & Recs_Symb.Fields(6).Value & "," & Recs_Symb.Fields(7).Value & "," & Recs_Symb.Fields(8).Value & "," & Recs_Symb.Fields(9).Value & "," & Recs_Symb.Fields(10).Value & "," & Recs_Symb.Fields(11).Value & "," & Recs_Symb.Fields(12).Value & "," & Recs_Symb.Fields(13).Value & "," & Recs_Symb.Fields(14).Value & "," & Recs_Symb.Fields(15).Value & "," & Recs_Symb.Fields(16).Value & "," & Recs_Symb.Fields(17).Value & "," & Recs_Symb.Fields(18).Value & "," & Recs_Symb.Fields(19).Value & "," & Recs_Symb.Fields(20).Value & "," & Recs_Symb.Fields(21).Value & "," & Recs_Symb.Fields(22).Value & "," & Recs_Symb.Fields(23).Value & "," & Recs_Symb.Fields(24).Value & "," & Recs_Symb.Fields(25).Value & "," & Recs_Symb.Fields(26).Value & "," & Recs_Symb.Fields(27).Value & "," & Recs_Symb.Fields(28).Value & "," & Recs_Symb.Fields(29).Value & "," & Recs_Symb.Fields(30).Value & "," & Recs_Symb.Fields(31).Value & "," & Recs_Symb.Fields(32).Value & "," & Recs_Symb.Fields(33).Value & ")")
                Else
                    ' Only Saxia02 to Saxia30 are updated because Saxia01 is part of the match
                    ' key.
                    MisCon.Execute("Update SymbRst Set Saxia02=" & Recs_Symb.Fields(5).Value & ",Saxia03=" & Recs_Symb.Fields(6).Value & ",Saxia04=" & Recs_Symb.Fields(7).Value & ",Saxia05=" & Recs_Symb.Fields(8).Value & ",Saxia06=" & Recs_Symb.Fields(9).Value & ",Saxia07=" & Recs_Symb.Fields(10).Value & ",Saxia08=" & Recs_Symb.Fields(11).Value & ",Saxia09=" & Recs_Symb.Fields(12).Value & ",Saxia10=" & Recs_Symb.Fields(13).Value & ",Saxia11=" & Recs_Symb.Fields(14).Value & ",Saxia12=" & Recs_Symb.Fields(15).Value & ",Saxia13=" & Recs_Symb.Fields(16).Value & ",Saxia14=" & Recs_Symb.Fields(17).Value & ",Saxia15=" & Recs_Symb.Fields(18).Value & ",Saxia16=" & Recs_Symb.Fields(19).Value & ",Saxia17=" & Recs_Symb.Fields(20).Value & ",Saxia18=" & Recs_Symb.Fields(21).Value & ",Saxia19=" & Recs_Symb.Fields(22).Value & ",Saxia20=" & Recs_Symb.Fields(23).Value & ",Saxia21=" & Recs_Symb.Fields(24).Value & ",Saxia22=" & Recs_Symb.Fields(25).Value & ",Saxia23=" & Recs_Symb.Fields(26).Value & ",Saxia24=" & Recs_Symb.Fields(27).Value & ",Saxia25=" & Recs_Symb.Fields(28).Value & ",Saxia26=" & Recs_Symb.Fields(29).Value & ",Saxia27=" & Recs_Symb.Fields(30).Value & ",Saxia28=" & Recs_Symb.Fields(31).Value & ",Saxia29=" & Recs_Symb.Fields(32).Value & ",Saxia30=" & Recs_Symb.Fields(33).Value & " Where Scode='" & SqlText(Recs_Symb.Fields(0).Value) & "' And Spin='" & SqlText(Recs_Symb.Fields(1).Value) & "' And Setos=" & Recs_Symb.Fields(2).Value & " And Smon=" & Recs_Symb.Fields(3).Value & " And Saxia01=" & Recs_Symb.Fields(4).Value)
                End If
                Recset1.Close()
                ProBar.Value = ProBar.Value + 1
                k = k + 1
                Lbl(0).Text = "Eνημέρωση συμβάσεων..." & CStr(k) & "/" & CStr(Recs_Symb.RecordCount)
                ' This pass yields to the message loop every 250 rows instead of every 100.
                If ProBar.Value Mod 250 = 0 Then
                    System.Windows.Forms.Application.DoEvents()
                End If
                Recs_Symb.MoveNext()
            Loop Until Recs_Symb.EOF = True
        End If
        Recs_Symb.Close()

        ' Closing MyCon here releases Symb.Mdb so the delete below can remove it. On the error
        ' path neither step runs, and the file is instead removed at the start of the next run.
        MyCon.Close()
        Lbl(0).Text = ""
        ProBar.Value = 0

        If FlSys.FileExists(My.Application.Info.DirectoryPath & "\Symb.Mdb") Then FlSys.DeleteFile(My.Application.Info.DirectoryPath & "\Symb.Mdb", True)
        MsgBox("Η ενημέρωση έγινε με επιτυχία.", MsgBoxStyle.Information, "Ενημέρωση Συμβάσεων")
        ' Jumps over the error handler so a successful run does not show an error box.
        GoTo ExitSymb
' Reached from any failing statement after On Error; the message shows the error description, then
' execution falls through to the shared cleanup.
LocalError: 
        MsgBox(Err.Description.ToString, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
ExitSymb: 
        ' Also runs on the early exits taken before the controls were disabled, where re-enabling
        ' them changes nothing.
        FixCtrls(True)
        On Error GoTo 0
        MyCon = Nothing
        Recs_Symb = Nothing
        Recset1 = Nothing
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Attached to every control in the Load handler; clicks on controls named "Find…" and on
    ''' buttons are ignored, any other click activates this form.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If VB.Left(sender.Name, 4) = "Find" Then Return
        If TypeOf (sender) Is Button Then Return
        Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub
    ''' <summary>
    ''' Collects controls by walking the tab order with GetNextControl until it returns Nothing,
    ''' then attaches ForAll_Click to each one.
    ''' </summary>
    Private Sub EnhmSymb_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Frm As Form
        Dim Oi As String
        Dim LstControl As New List(Of Control)
        Dim VarControl As System.Windows.Forms.Control
        VarControl = Me.GetNextControl(Me, True)
        LstControl.Add(VarControl)
        Do While Not VarControl Is Nothing
            VarControl = Me.GetNextControl(VarControl, True)
            If Not VarControl Is Nothing Then
                LstControl.Add(VarControl)
            End If
        Loop
        For Each VarControl In LstControl
            AddHandler VarControl.Click, AddressOf ForAll_Click
        Next
        FlSys = CreateObject("Scripting.FileSystemObject")
        Frm = Me
        ' Passes this form to FixColors and then centres it using MainClWid and MainClHei.
        FixColors(Frm)
        Left = CInt((MainClWid - Width) / 2)
        Top = CInt((MainClHei - Height) / 2)
        ProBar.Minimum = 0
        ' Maximum 1 and Value 0 give an empty bar until UpdateSymb or DelaySymb sets the real
        ' range.
        ProBar.Maximum = 1
        ProBar.Value = 0
        ' Byte codes 65 to 90 are the letters A to Z; each letter the file system reports as an
        ' existing drive is added, so drives C and D give the list "C", "D".
        For A As Byte = 65 To 90
            Oi = Chr(A)
            If FlSys.DriveExists(Oi) Then
                Disk.Items.Add(Chr(A))
            End If
        Next A
        ' No drive is preselected, so the user must pick one before UpdateSymb builds its paths.
        Disk.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Fires only while KeyPreview is on, which FixCtrls switches off during an import. Escape
    ''' closes the form and F10 starts UpdateSymb.
    ''' </summary>
    Private Sub EnhmSymb_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Exodos()
            Case System.Windows.Forms.Keys.F10 'F10
                eventArgs.Handled = True
                UpdateSymb()
                KeyCode = 0
        End Select
        Keypr = KeyCode
    End Sub
    Private Sub EnhmSymb_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FlSys = Nothing
    End Sub
    ''' <summary>
    ''' Chooses the action by the clicked item's position in its toolbar, using the same indices
    ''' that FixCtrls disables: 0 runs the import, 1 closes the form.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                UpdateSymb()
            Case 1
                Exodos()
        End Select
    End Sub
    ''' <summary>
    ''' Busy-waits about 15 seconds, keeping the window responsive through DoEvents and showing the
    ''' elapsed seconds on a 0–15 bar. Time is measured as seconds since midnight.
    ''' </summary>
    Private Sub DelaySymb()
        Lbl(0).Text = "Αποσυμπίεση αρχείου..."
        ProBar.Minimum = 0
        ProBar.Value = 0
        Dim StartSec As Integer
        Dim Elapsed As Integer = 0
        ProBar.Maximum = 15
        StartSec = Hour(TimeOfDay) * 3600 + Minute(TimeOfDay) * 60 + Second(TimeOfDay)
        Do
            System.Windows.Forms.Application.DoEvents()
            ' ProBar.Value is set before Elapsed is recalculated, and the guard keeps the value
            ' within Maximum 15 should Elapsed jump past it.
            If Not Elapsed > 15 Then ProBar.Value = Elapsed
            ' Abs makes the difference positive across midnight. A start at 23:59:59 (86399) read
            ' again at 00:00:00 gives 86399, which ends the wait at once.
            Elapsed = Math.Abs(Hour(TimeOfDay) * 3600 + Minute(TimeOfDay) * 60 + Second(TimeOfDay) - StartSec)
        Loop While Elapsed < 15
    End Sub
End Class
