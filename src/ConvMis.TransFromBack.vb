' Copies reference tables from Back.Mdb, an Access file in the application folder, into the
' database behind MisCon, and applies two conversions that set Appl.PrgVer. Each Trans routine
' opens its own ADO connection to Back.Mdb and reads a source table with a client-side keyset
' cursor. It then writes rows one by one into MisCon with SQL built from the field values, and
' most routines show a running counter in the first item of Main.Stbar. Kad, KadEid and KadEfor
' are merged by code, while KadEidRel, IkaSpec and ProgOaed are emptied and refilled. Every
' routine resumes at the next statement after a runtime error.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System
Imports Microsoft.VisualBasic.FileIO
Imports ADODB
Imports Microsoft.Office.Interop

Partial Module ConvMis

    Private Sub TransKadEid()

        Dim AdoDbMb As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Dim Rs1 As New ADODB.Recordset
        Dim I As Integer

        ' With this handler, a failing statement is skipped through Resume Next, so a bad row is
        ' passed over and the remaining rows still transfer.
        On Error GoTo R

        ' The warning also asks for the program date to be the current date, because Sdate decides
        ' which KadEidRel rows are copied further down.
        MsgBox("Θα ενημερωθουν οι νεοι ΚΑΔ (515 εγγαρφές),Ειδικοτητες(2086 εγγραφές) και οι συνδιασμοί των νεων ΚΑΔ-Ειδικοτήτων-Πακέτων Κάλυψης (46679 εγγραφές)." & vbCrLf & _
               "Η πρόοδος της μεταφοράς εμφανιζεται στην κατω μπαρα της οθόνης." & vbCrLf & _
               "ΠΡΕΠΕΙ η ημερομηνία του προγράμματος να είναι η τρέχουσα.", vbCritical + vbOKOnly, "ΠΡΟΣΟΧΗ")

        ' A client-side cursor gives an exact RecordCount, and the progress text I/RecordCount
        ' depends on it.
        AdoDbMb.CursorLocation = CursorLocationEnum.adUseClient
        ' Zero removes the command time limit, so long runs of single-row statements do not time
        ' out.
        AdoDbMb.CommandTimeout = 0
        AdoDbMb.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Back.Mdb;Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
        AdoDbMb.Open()
        Rs.Open("Select * From Kad", AdoDbMb, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        ' Do...Loop Until runs its body once before testing EOF, so this count check keeps an
        ' empty source table from reading the fields of a missing row.
        If Rs.RecordCount > 0 Then
            I = 1
            Do
                ' Appending "" turns a Null field into an empty string, and doubling quotes keeps
                ' the value inside the SQL literal. For example, AB'C becomes 'AB''C'. The lookup
                ' decides between update and insert, so existing Kad codes keep a single row.
                Rs1.Open("Select * From Kad Where KadCode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs1.RecordCount > 0 Then
                    MisCon.Execute("Update Kad Set KadPer='" & Replace(Rs.Fields(1).Value & "", "'", "''") & "' Where KadCode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "'")
                Else
                    MisCon.Execute("Insert Into Kad (KadCode,KadPer) Values ('" & Replace(Rs.Fields(0).Value & "", "'", "''") & "','" & Replace(Rs.Fields(1).Value & "", "'", "''") & "')")
                End If
                Rs1.Close()
                ' For the third of ten rows, this shows 3/10 after the label.
                Main.Stbar.Items.Item(0).Text = "Κ.Α.Δ. " & I & "/" & Rs.RecordCount
                Main.Stbar.Refresh()
                ' DoEvents lets the status bar repaint and the window stay responsive during the
                ' long loop.
                Application.DoEvents()
                I += 1
                Rs.MoveNext()
            Loop Until Rs.EOF

        End If

        Rs.Close()

        Rs.Open("Select * From KadEid", AdoDbMb, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        If Rs.RecordCount > 0 Then
            I = 1
            Do
                ' KadEid is merged the same way as Kad, keyed on EidCode, with field 1 written to
                ' EidPer.
                Rs1.Open("Select * From KadEid Where EidCode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs1.RecordCount > 0 Then
                    MisCon.Execute("Update KadEid Set EidPer='" & Replace(Rs.Fields(1).Value & "", "'", "''") & "' Where EidCode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "'")
                Else
                    MisCon.Execute("Insert Into KadEid (EidCode,EidPer) Values ('" & Replace(Rs.Fields(0).Value & "", "'", "''") & "','" & Replace(Rs.Fields(1).Value & "", "'", "''") & "')")
                End If
                Rs1.Close()
                Main.Stbar.Items.Item(0).Text = "Ειδικοτήτων " & I & "/" & Rs.RecordCount
                Main.Stbar.Refresh()
                Application.DoEvents()
                I += 1
                Rs.MoveNext()
            Loop Until Rs.EOF

        End If

        Rs.Close()

        Rs.Open("Select * From KadEidRel", AdoDbMb, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        If Rs.RecordCount > 0 Then
            ' The target is cleared only when the source has rows, so an empty source leaves the
            ' existing combinations in place.
            MisCon.Execute("Delete From KadEidRel")
            I = 1
            Do
                ' Fields 3 and 4 bound a period as fixed-width yyyyMM strings, which compare in
                ' calendar order. A row whose range does not include Sdate's month is skipped, but
                ' the counter still advances.
                If Format(Sdate, "yyyyMM") >= Rs.Fields(3).Value And _
                   Format(Sdate, "yyyyMM") <= Rs.Fields(4).Value Then
                    ' The table was just emptied, so this check only stops duplicate
                    ' KadCode/EidCode pairs coming from the source. The first in-range row of a
                    ' pair keeps its Paketo value.
                    Rs1.Open("Select * From KadEidRel Where KadCode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' And EidCode='" & Replace(Rs.Fields(1).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rs1.RecordCount <= 0 Then
                        MisCon.Execute("Insert Into KadEidRel (KadCode,EidCode,Paketo) Values ('" & Replace(Rs.Fields(0).Value & "", "'", "''") & "','" & Replace(Rs.Fields(1).Value & "", "'", "''") & "','" & Replace(Rs.Fields(2).Value & "", "'", "''") & "')")
                    End If
                    Rs1.Close()
                End If
                Main.Stbar.Items.Item(0).Text = "Κ.Α.Δ.-Ειδικοτήτων " & I & "/" & Rs.RecordCount
                Main.Stbar.Refresh()
                Application.DoEvents()
                I += 1
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If

        Rs.Close()

        AdoDbMb.Close()
        Main.Stbar.Items.Item(0).Text = ""

        Rs1 = Nothing
        Rs = Nothing
        AdoDbMb = Nothing

        On Error GoTo 0
        Exit Sub
R:
        Resume Next

    End Sub

    Private Sub TransIkaSpec()

        Dim AdoDbMb As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Dim Rs1 As New ADODB.Recordset
        Dim I As Integer

        On Error GoTo R

        MsgBox("Θα ενημερωθουν οι νεοι συνδιασμοί νέων-παλαιών πακέτων κάλυψης(1502 εγγραφές)." & vbCrLf & _
               "Η πρόοδος της μεταφοράς εμφανιζεται στην κατω μπαρα της οθόνης.", vbCritical + vbOKOnly, "ΠΡΟΣΟΧΗ")

        AdoDbMb.CursorLocation = CursorLocationEnum.adUseClient
        AdoDbMb.CommandTimeout = 0
        AdoDbMb.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Back.Mdb;Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
        AdoDbMb.Open()

        Rs.Open("Select * From IkaSpec", AdoDbMb, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            ' IkaSpec is a full replace with no per-row lookup, so duplicate source rows are
            ' copied as they are.
            MisCon.Execute("Delete From IkaSpec")
            I = 1
            Do
                MisCon.Execute("Insert Into IkaSpec (EidAsf,Opaket,Npaket) Values ('" & Replace(Rs.Fields(0).Value & "", "'", "''") & "','" & Replace(Rs.Fields(1).Value & "", "'", "''") & "','" & Replace(Rs.Fields(2).Value & "", "'", "''") & "')")
                Main.Stbar.Items.Item(0).Text = "Ειδ.Ασφ. " & I & "/" & Rs.RecordCount
                Main.Stbar.Refresh()
                Application.DoEvents()
                I += 1
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If
        Rs.Close()

        AdoDbMb.Close()
        Main.Stbar.Items.Item(0).Text = ""
        Rs = Nothing
        AdoDbMb = Nothing
        Rs1 = Nothing

        On Error GoTo 0
        Exit Sub
R:
        Resume Next

    End Sub

    ''' <summary>
    ''' Unlike the other transfers, this one shows no message and no status bar progress. ProgOaed
    ''' is emptied and refilled only when the source has rows.
    ''' </summary>
    Private Sub TransProgOaed()
        Dim AdoDbMb As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Dim Rs1 As New ADODB.Recordset

        On Error GoTo R

        AdoDbMb.CursorLocation = CursorLocationEnum.adUseClient
        AdoDbMb.CommandTimeout = 0
        AdoDbMb.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Back.Mdb;Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
        AdoDbMb.Open()

        Rs.Open("Select * From ProgOaed", AdoDbMb, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            MisCon.Execute("Delete From ProgOaed")
            Do
                MisCon.Execute("Insert Into ProgOaed (ProgCode,ProgPer) Values ('" & Replace(Rs.Fields(0).Value & "", "'", "''") & "','" & Replace(Rs.Fields(1).Value & "", "'", "''") & "')")
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If
        Rs.Close()
        Rs = Nothing

        AdoDbMb.Close()
        AdoDbMb = Nothing

        On Error GoTo 0
        Exit Sub
R:
        Resume Next

    End Sub

    Private Sub TransKadEfor()
        Dim AdoDbMb As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Dim Rs1 As New ADODB.Recordset
        Dim I As Long

        On Error GoTo EK

        ' This warning is shown before the connection opens and works the same way as in the other
        ' transfers.
        MsgBox("Θα ενημερωθουν οι νεοι ΚΑΔ ΤΑΞΙΣ (10488 εγγαρφές)." & vbCrLf & _
               "Η πρόοδος της μεταφοράς εμφανιζεται στην κατω μπαρα της οθόνης.", vbCritical + vbOKOnly, "ΠΡΟΣΟΧΗ")

        AdoDbMb.CursorLocation = CursorLocationEnum.adUseClient
        AdoDbMb.CommandTimeout = 0
        AdoDbMb.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Back.Mdb;Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
        AdoDbMb.Open()

        Rs.Open("Select * From KadEfor", AdoDbMb, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        If Rs.RecordCount > 0 Then
            I = 1
            Do
                ' KadEfor is merged by KadCode. Both KadPer1 and KadPer2 are overwritten from
                ' fields 1 and 2 when the code already exists.
                Rs1.Open("Select * From KadEfor Where KadCode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs1.RecordCount > 0 Then
                    MisCon.Execute("Update KadEfor Set KadPer1='" & Replace(Rs.Fields(1).Value & "", "'", "''") & "',KadPer2='" & Replace(Rs.Fields(2).Value & "", "'", "''") & "' Where KadCode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "'")
                Else
                    MisCon.Execute("Insert Into KadEfor (KadCode,KadPer1,KadPer2) Values ('" & Replace(Rs.Fields(0).Value & "", "'", "''") & "','" & Replace(Rs.Fields(1).Value & "", "'", "''") & "','" & Replace(Rs.Fields(2).Value & "", "'", "''") & "')")
                End If
                Rs1.Close()
                Main.Stbar.Items.Item(0).Text = "Κ.Α.Δ. " & I & "/" & Rs.RecordCount
                Main.Stbar.Refresh()
                Application.DoEvents()
                I += 1
                Rs.MoveNext()
            Loop Until Rs.EOF

        End If
        Rs.Close()

        Rs1 = Nothing
        Rs = Nothing
        AdoDbMb.Close()
        AdoDbMb = Nothing
        Main.Stbar.Items.Item(0).Text = ""

        On Error GoTo 0
        Exit Sub
EK:
        Resume Next

    End Sub

    Private Sub Conv362()

        Dim Rs As New ADODB.Recordset
        Dim Tval As String

        On Error GoTo R

        ' The scan covers only Codes rows whose Ccode begins with 04, and the update below is
        ' keyed on field 0.
        Rs.Open("Select * From Codes Where Left(Ccode,2)='04' Order By Ccode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            Do
                Tval = Rs.Fields(1).Value & ""
                ' Rows whose Cline is shorter than 23 characters are left untouched. The Mid
                ' statement overwrites one character in place and keeps the length, so a
                ' 30-character Cline stays 30 long with position 23 set to N.
                If Len(Tval) >= 23 Then
                    Mid(Tval, 23, 1) = "N"
                    MisCon.Execute("Update Codes Set Cline='" & Replace(Tval, "'", "''") & "' Where Ccode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "'")
                End If
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If
        Rs.Close()

        ' The version is set after the pass, even if some updates were skipped by the error
        ' handler.
        Appl.PrgVer = "3.63"

        Rs = Nothing

        ' GoTo Fin jumps past the handler label, so a normal exit never reaches Resume Next.
        GoTo Fin
R:
        Resume Next
Fin:
        On Error GoTo 0

    End Sub

    Private Sub Conv366()

        On Error GoTo R

        ' When Appl.AccSql is 0, the text(40) syntax is used; any other value uses char(40). Both
        ' branches resize Tkepek in Company and Ypo.
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Company Alter COLUMN Tkepek text(40)")
            MisCon.Execute("ALTER TABLE Ypo Alter COLUMN Tkepek text(40)")
        Else
            MisCon.Execute("ALTER TABLE Company Alter Column Tkepek char(40)")
            MisCon.Execute("ALTER TABLE Ypo Alter Column Tkepek char(40)")
        End If
        ' PrgVer advances even if an ALTER failed, because errors resume at the next statement.
        Appl.PrgVer = "3.67"

        GoTo Fin
R:
        Resume Next
Fin:
        On Error GoTo 0

    End Sub

End Module
