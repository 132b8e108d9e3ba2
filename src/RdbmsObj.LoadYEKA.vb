' Copies ten lookup tables, row by row, from the database behind LoadCon into same-named tables on
' MisCon. LoadYEKA reuses the single LoadRslt recordset for every table, so each block must close
' it before the next one opens it. Each block also resets the shared RowNo counter that drives the
' progress text in Lbl. SqlValue prepares every field before it is spliced into the INSERT text.
' All values are written as quoted string literals, and columns are matched by position, not by
' name.
Imports ADODB

Partial Public Class RdbmsObj
    Inherits System.Windows.Forms.Form

#Region "Properties"
#End Region


    ''' <summary>
    ''' Turns any field value into text that can sit between single quotes. Concatenating with an
    ''' empty string makes a Nothing or DBNull value an empty string, and each apostrophe is
    ''' doubled, so O'Brien becomes O''Brien and the literal stays closed.
    ''' </summary>
    Private Function SqlValue(ByVal value As Object) As String
        Return Replace(CStr("" & value), "'", "''")
    End Function

    ''' <summary>
    ''' Runs the same read, insert and report loop for each table in turn. An error from any Execute
    ''' stops the whole copy, and rows already inserted into MisCon remain there.
    ''' </summary>
    Private Sub LoadYEKA()

        ' A keyset cursor makes RecordCount return the real row count, which both the empty check
        ' and the "n/total" progress text depend on. A read-only lock is enough because the source
        ' is only read.
        LoadRslt.Open("Select * From KalPer", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' Do...Loop Until tests EOF only after the body runs, so this guard keeps an empty table
        ' from reading Fields at EOF.
        If LoadRslt.RecordCount > 0 Then
            RowNo = 1
            Do
                ' Fields(0) and Fields(1) go to PerCode and PerPer by position, so the source
                ' columns must stay in that order.
                MisCon.Execute("Insert Into KalPer (PerCode,PerPer) Values ('" & SqlValue(LoadRslt.Fields(0).Value) & "','" & SqlValue(LoadRslt.Fields(1).Value) & "')", , CommandTypeEnum.adCmdText)
                ' With 12 rows the label shows the prefix followed by 1/12, then 2/12, and so on
                ' up to 12/12.
                Lbl.Text = "Περιφέρειες..." & RowNo & "/" & LoadRslt.RecordCount
                ' Refresh repaints the label at once. The loop holds the UI thread, so without
                ' this call the count would not appear until the method ends.
                Lbl.Refresh()
                RowNo += 1
                LoadRslt.MoveNext()
            Loop Until LoadRslt.EOF
        End If
        ' LoadRslt must be closed here before it can be opened on the next table.
        LoadRslt.Close()

        LoadRslt.Open("Select * From KalPerEnot", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            RowNo = 1
            Do
                ' Three-column tables pass Fields(2) as a third positional value, in the same
                ' order as the INSERT column list.
                MisCon.Execute("Insert Into KalPerEnot (KalCode,KalPer,KalSynd) Values ('" & SqlValue(LoadRslt.Fields(0).Value) & "','" & SqlValue(LoadRslt.Fields(1).Value) & "','" & SqlValue(LoadRslt.Fields(2).Value) & "')", , CommandTypeEnum.adCmdText)
                Lbl.Text = "Ενότητες Περ/ρειών..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                RowNo += 1
                LoadRslt.MoveNext()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        LoadRslt.Open("Select * From KalDimos", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            RowNo = 1
            Do
                MisCon.Execute("Insert Into KalDimos (DimCode,DimPer,DimSynd) Values ('" & SqlValue(LoadRslt.Fields(0).Value) & "','" & SqlValue(LoadRslt.Fields(1).Value) & "','" & SqlValue(LoadRslt.Fields(2).Value) & "')", , CommandTypeEnum.adCmdText)
                Lbl.Text = "Δήμων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                RowNo += 1
                LoadRslt.MoveNext()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        LoadRslt.Open("Select * From KalKoin", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            RowNo = 1
            Do
                MisCon.Execute("Insert Into Kalkoin (KoinCode,KoinPer,KoinSynd) Values ('" & SqlValue(LoadRslt.Fields(0).Value) & "','" & SqlValue(LoadRslt.Fields(1).Value) & "','" & SqlValue(LoadRslt.Fields(2).Value) & "')", , CommandTypeEnum.adCmdText)
                Lbl.Text = "Κοινοτήτων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                RowNo += 1
                LoadRslt.MoveNext()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        ' The remaining tables copy only the first two source columns, as their two-field INSERT
        ' lists show.
        LoadRslt.Open("Select * From Lang", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            RowNo = 1
            Do
                MisCon.Execute("Insert Into Lang (LanCode,LanPer) Values ('" & SqlValue(LoadRslt.Fields(0).Value) & "','" & SqlValue(LoadRslt.Fields(1).Value) & "')", , CommandTypeEnum.adCmdText)
                Lbl.Text = "Γλώσσες..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                RowNo += 1
                LoadRslt.MoveNext()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        LoadRslt.Open("Select * From Nationals", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            RowNo = 1
            Do
                MisCon.Execute("Insert Into Nationals (NatCode,NatPer) Values ('" & SqlValue(LoadRslt.Fields(0).Value) & "','" & SqlValue(LoadRslt.Fields(1).Value) & "')", , CommandTypeEnum.adCmdText)
                Lbl.Text = "Χώρες..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                RowNo += 1
                LoadRslt.MoveNext()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        LoadRslt.Open("Select * From ProgOaed", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            RowNo = 1
            Do
                MisCon.Execute("Insert Into ProgOaed (ProgCode,ProgPer) Values ('" & SqlValue(LoadRslt.Fields(0).Value) & "','" & SqlValue(LoadRslt.Fields(1).Value) & "')", , CommandTypeEnum.adCmdText)
                Lbl.Text = "Προγράμματα ΟΑΕΔ..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                RowNo += 1
                LoadRslt.MoveNext()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        LoadRslt.Open("Select * From YpOaed", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            RowNo = 1
            Do
                MisCon.Execute("Insert Into YpOaed (OaedCode,OaedPer) Values ('" & SqlValue(LoadRslt.Fields(0).Value) & "','" & SqlValue(LoadRslt.Fields(1).Value) & "')", , CommandTypeEnum.adCmdText)
                Lbl.Text = "Υπηρεσίες ΟΑΕΔ..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                RowNo += 1
                LoadRslt.MoveNext()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        LoadRslt.Open("Select * From YpSepe", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            RowNo = 1
            Do
                MisCon.Execute("Insert Into YpSepe (SepeCode,SepePer) Values ('" & SqlValue(LoadRslt.Fields(0).Value) & "','" & SqlValue(LoadRslt.Fields(1).Value) & "')", , CommandTypeEnum.adCmdText)
                Lbl.Text = "Υπηρεσίες ΣΕΠΕ..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                RowNo += 1
                LoadRslt.MoveNext()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        LoadRslt.Open("Select * From EidYEKA", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            RowNo = 1
            Do
                MisCon.Execute("Insert Into EidYEKA (EidCode,EidPer) Values ('" & SqlValue(LoadRslt.Fields(0).Value) & "','" & SqlValue(LoadRslt.Fields(1).Value) & "')", , CommandTypeEnum.adCmdText)
                Lbl.Text = "Ειδικότητες..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                RowNo += 1
                LoadRslt.MoveNext()
            Loop Until LoadRslt.EOF
        End If
        ' This is the last table, so the method returns with LoadRslt closed.
        LoadRslt.Close()

        Exit Sub
        Resume Next
    End Sub

End Class
