' A form that backs up and restores the MisAna SQL Server database through the shared ADO
' connection MisCon. Clicking a toolbar button picks backup, restore or exit by the button's
' position. A backup registers the MisAnaBak disk device and has the server write MisAna.Bak into
' its own C:\BackUp. It then copies that file to Appl.SqlPath. A restore copies the file back the
' other way and restores from the same device. Both finish by reopening MisCon against MisAna.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Public Class BackRestSql
  Dim Keypr, FldCnt As Short 'Δίνει τιμή το πλήκτρο που πατήθηκε
  Dim KeysEnable As Boolean
  '---------------------------------------Εξοδος------------------------------------------
 Private Sub Exodos()
  
  ' Disposing the form closes it, both for Escape and for the exit button.
  Me.Dispose()
 End Sub
 
  '---------------------------------------KEYS_Event--------------------------------------
Private Sub BackRestSql_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
 Dim KeyCode As Short = eventArgs.KeyCode
 If KeyCode = System.Windows.Forms.Keys.Escape Then
  eventArgs.Handled = True
  Exodos()
  End If
End Sub
 
  ' Event Procedure for all Click in this Form
  '------------------------------------------------------------------------------------
Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
  Dim Ctrl As System.Windows.Forms.Control
  Ctrl = CType(sender, System.Windows.Forms.Control)
  ' Sender.Name is late-bound, which Option Strict Off allows; only clicks on controls that are
  ' not buttons and not named Find... reach Activate.
  If VB.Left(sender.Name, 4) = "Find" Or TypeOf sender Is System.Windows.Forms.Button Then'Αν δεν εχει πατηθει ενα από Find Buttons
  Else
    If Not (TypeOf sender Is System.Windows.Forms.Button) Then Me.Activate()
  End If
End Sub

 Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
  Call Activate()
 End Sub

Private Sub BackRestSql_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
Dim AllControls As New List(Of Control)
 ' GetNextControl with forward True walks the tab order into containers as well, so nested
 ' controls also get the click handler.
 Dim Cont As Control = Me.GetNextControl(Me, True)
 AllControls.Add(Cont)
 While Cont IsNot Nothing
 Cont = Me.GetNextControl(Cont, True)
 If Cont IsNot Nothing Then AllControls.Add(Cont)
 End While
 'Παίρνει όλα τα controls και απο containers
 For Each Ctr As Control In AllControls
  AddHandler Ctr.Click, AddressOf ForAll_Click
 Next
  Call CountCtrls(Me, FldCnt)'Υπολογίζει το πλήθος των ΤextBoxes
  Call FixColors(Me)
  ' Centres the form in the main client area, e.g. MainClWid 1000 and Width 400 give Left 300.
  Me.Left = (MainClWid - Me.Width) / 2
  Me.Top = (MainClHei - Me.Height) / 2
  Lbl.Text = Trim("Αρχείο Backup :") & " " & Trim(Appl.SqlPath)
End Sub
Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
' Καθορισμός θέσης ToolStripButton
 Dim BtnTxt As ToolStripItem, Index As Short
 BtnTxt = CType(eventSender, ToolStripItem)
 ' The action depends on the item's position in its owner strip, so reordering the strip's items
 ' changes what each button does.
 Index = BtnTxt.Owner.Items.IndexOf(BtnTxt)
 Select Case Index
  Case 0
   Call BackupSql()
  Case 1
   Call RestoreSql()
  Case 2
   '--------------------------ΕΞΟΔΟΣ----------------------------------------------
  Call Exodos()
 End Select
End Sub

Private Sub BackupSql()
 Dim Lerr As Integer
 Dim AddDev As Boolean
 Dim MyIPAdd As String
 Dim IpPosBs As Integer
 '-----------------------------------------Κανω Backup του SQL-----------------------------------
 MyIPAdd = Trim(Appl.IpAddr1) & Trim(Appl.IpAddr2)
 IpPosBs = InStr(1, MyIPAdd, "\")
 ' Drops an instance suffix to get the machine name, e.g. "SRV" and "\SQLEXP" give "SRV\SQLEXP",
 ' then "SRV", so the UNC path is \\SRV\C\BackUp.
 If IpPosBs Then MyIPAdd = VB.Left(MyIPAdd, InStr(1, MyIPAdd, "\") - 1)
 Lerr = 0
 If Trim(Appl.SqlPath) = "" Then
  Call ErrMess(45, "", "")
 Else
 On Error GoTo BakErr
 If Dir("\\" & MyIPAdd & "\C" & "\BackUp", FileAttribute.Directory) = "" Then
  ' Once error 57 has set Lerr, this guard keeps MkDir from running on the share, and the local
  ' C:\BackUp below is used instead.
  If Lerr = 0 Then MkDir("\\" & MyIPAdd & "\C" & "\BackUp")
  End If
 If Lerr = 57 Then
  If Dir("C:" & "\BackUp", FileAttribute.Directory) = "" Then
   MkDir("C:" & "\BackUp")
  End If
 End If
 MisCon.Close()
 ' The backup runs from master, so MisAna itself is not the current database.
 MisCon.ConnectionString = "uid=" & Trim(Appl.SqlUser) & ";pwd=" & Trim(Appl.SqlPass) & ";driver={SQL Server};server=" & Trim(Appl.IpAddr1) & Trim(Appl.IpAddr2) & ";database=master;"
 MisCon.Open()
 ' AddDev marks that only sp_addumpdevice is running, so the handler can tell its failure apart
 ' from others.
 AddDev = True
 MisCon.Execute("Exec sp_addumpdevice 'disk','MisAnaBak','C:" & "\Backup\MisAna.Bak'")
 AddDev = False
 MisCon.Execute("Backup Database MisAna To MisAnaBak With Init")
 If Lerr = 0 Then FileCopy("\\" & MyIPAdd & "\C" & "\BackUp\MisAna.Bak", Trim(Appl.SqlPath))
 ' The copy is skipped when the target is already the local backup file, compared
 ' case-insensitively, since it would copy onto itself.
 If Lerr = 57 And UCase(Trim(Appl.SqlPath)) <> UCase("C:\BackUp\MisAna.Bak") Then FileCopy("C:" & "\BackUp\MisAna.Bak", Trim(Appl.SqlPath))

 Call ErrMess(27, "", "")
 GoTo Backup
BakErr:
 Select Case Err.Number
  Case -2147217900
   ' An error of this code from sp_addumpdevice is ignored and the backup goes ahead; from any
   ' other statement it is shown and the backup stops.
   If AddDev Then Resume Next
   MsgBox(Err.Description, MsgBoxStyle.Critical)
   Resume Backup
  Case 57
   ' Error 57 on the UNC path switches to the local fallback, and execution goes on from the next
   ' statement.
   Lerr = Err.Number
   Resume Next
  Case Else
   ' After the message, execution resumes at the reconnect below.
   MsgBox(Err.Description, MsgBoxStyle.Critical)
   Resume Backup
End Select
Backup:
     ' Reconnection errors are suppressed here so the form stays usable; normal error handling is
     ' restored afterwards.
     On Error Resume Next
     MisCon.Close()
     MisCon.ConnectionString = "uid=" & Trim(Appl.SqlUser) & ";pwd=" & Trim(Appl.SqlPass) & ";driver={SQL Server};server=" & Trim(Appl.IpAddr1) & Trim(Appl.IpAddr2) & ";database=MisAna;"
     MisCon.Open()
     On Error GoTo 0
End If
End Sub

Private Sub RestoreSql()
 Dim Lerr As Integer
 Dim MyIPAdd As String
 Dim IpPosBs As Integer

 '-------------------------------------Φορτωνω Backup στο SQL-----------------------------------
 MyIPAdd = Trim(Appl.IpAddr1) & Trim(Appl.IpAddr2)
 IpPosBs = InStr(1, MyIPAdd, "\")
 If IpPosBs Then MyIPAdd = VB.Left(MyIPAdd, InStr(1, MyIPAdd, "\") - 1)
 Lerr = 0
 If Trim(Appl.SqlPath) = "" Then
  Call ErrMess(45, "", "")
 Else
On Error GoTo BakErr
 If Dir("\\" & MyIPAdd & "\C" & "\BackUp", FileAttribute.Directory) = "" Then
  If Lerr = 0 Then MkDir("\\" & MyIPAdd & "\C" & "\BackUp")
End If
If Lerr = 57 Then
 If Dir("C:" & "\BackUp", FileAttribute.Directory) = "" Then
  MkDir("C:" & "\BackUp")
 End If
End If
 ' MisCon is closed before the file copy and the restore, so this connection no longer has MisAna
 ' as its current database while it is replaced.
 MisCon.Close()
 If Lerr = 0 Then
  FileCopy(Trim(Appl.SqlPath), "\\" & MyIPAdd & "\C" & "\BackUp\MisAna.Bak")
 Else
  If UCase(Trim(Appl.SqlPath)) <> UCase("C:\BackUp\MisAna.Bak") Then FileCopy(Trim(Appl.SqlPath), "C:" & "\BackUp\MisAna.Bak")
 End If
 MisCon.ConnectionString = "uid=" & Trim(Appl.SqlUser) & ";pwd=" & Trim(Appl.SqlPass) & ";driver={SQL Server};server=" & Trim(Appl.IpAddr1) & Trim(Appl.IpAddr2) & ";database=master;"
 MisCon.Open()
 ' Restores from the MisAnaBak device that BackupSql registers, which points at
 ' C:\Backup\MisAna.Bak on the server.
 MisCon.Execute("Restore Database MisAna From MisAnaBak WITH REPLACE")
 Call ErrMess(27, "", "")
 GoTo Restore
BakErr:
Select Case Err.Number
 Case 57
  Lerr = Err.Number
  Resume Next
  Case Else
 MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
 Resume Restore
End Select
Restore:
On Error Resume Next
MisCon.Close()
MisCon.ConnectionString = "uid=" & Trim(Appl.SqlUser) & ";pwd=" & Trim(Appl.SqlPass) & ";driver={SQL Server};server=" & Trim(Appl.IpAddr1) & Trim(Appl.IpAddr2) & ";database=MisAna;"
 MisCon.Open()
 On Error GoTo 0
End If
End Sub

End Class
