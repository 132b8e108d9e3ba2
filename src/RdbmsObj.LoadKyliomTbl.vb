' Copies the Tmima, TmimaDet, Kyliom1 and Kyliom2 tables row by row from the LoadCon connection
' into same-named tables on MisCon, showing progress in Lbl and Progbar. LoadKyliomTbl opens each
' source table in the shared LoadRslt recordset, walks every row, and passes its values to
' InsertRow, which runs one parameterized INSERT per row. Most values are sent as text through
' FieldText, while some are sent as the ADODB.Field itself so their type carries over. Each
' table's block resets RowNo and Progbar, and must close LoadRslt before the next Open reuses it.
Imports ADODB

Partial Public Class RdbmsObj
    Inherits System.Windows.Forms.Form

#Region "Properties"

#Region "Private Variables"
#End Region

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' VB's &amp; operator turns the value into its string form, and a Nothing value becomes an
    ''' empty string.
    ''' </summary>
    Private Function FieldText(ByVal Value As Object) As String
        FieldText = Value & ""
    End Function

    ''' <summary>
    ''' Values bind to the ? placeholders strictly in order, so their count and order must match the
    ''' column list in Sql.
    ''' </summary>
    Private Sub InsertRow(ByVal Sql As String, ByVal ParamArray Values() As Object)
        Dim Cmd As New ADODB.Command
        ' Writes go to MisCon while LoadKyliomTbl reads from LoadCon.
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        For Each Value As Object In Values
            If TypeOf Value Is ADODB.Field Then
                Dim Fld As ADODB.Field = CType(Value, ADODB.Field)
                ' The parameter copies the source field's type, size, value, precision and scale,
                ' and Math.Max keeps the size at least 1 when DefinedSize is 0.
                Dim Prm As ADODB.Parameter = Cmd.CreateParameter(, Fld.Type, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Fld.DefinedSize), Fld.Value)
                Prm.Precision = Fld.Precision
                Prm.NumericScale = Fld.NumericScale
                Cmd.Parameters.Append(Prm)
            Else
                Dim Txt As String = CStr(Value)
                ' Any other value becomes Unicode text sized to its length, e.g. "AB" gets size 2,
                ' and an empty string still gets size 1.
                Cmd.Parameters.Append(Cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Txt.Length), Txt))
            End If
        Next
        ' Each call is its own command execution, so one row is written per call.
        Cmd.Execute()
    End Sub

    Private Sub LoadKyliomTbl()
        RowNo = 0
        ' A keyset cursor makes RecordCount the real row count, which the progress bar and label
        ' depend on.
        LoadRslt.Open("Select * From Tmima", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' The check is needed because the Do...Loop While body always runs once, and an empty
        ' table would otherwise be read past its end.
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Fields 3 to 6, 17, 18 and 21 go as Field objects to keep their type, and the
                ' rest go as text. The source must list its columns in the same order as this
                ' column list.
                InsertRow("Insert Into Tmima (Ccode,TmCod,Tmper,TmcDays,TmeDays,TmBard,TmEpil,TmaOra1,TmaOra2,TmaOra3,TmaOra4,TmaOra5,TmeOra1,TmeOra2,TmeOra3,TmeOra4,TmeOra5,TmAuto,TmEnhm,TmdCom,TmdErg,TmEnerg) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", FieldText(LoadRslt.Fields(0).Value), FieldText(LoadRslt.Fields(1).Value), FieldText(LoadRslt.Fields(2).Value), LoadRslt.Fields(3), LoadRslt.Fields(4), LoadRslt.Fields(5), LoadRslt.Fields(6), FieldText(LoadRslt.Fields(7).Value), FieldText(LoadRslt.Fields(8).Value), FieldText(LoadRslt.Fields(9).Value), FieldText(LoadRslt.Fields(10).Value), FieldText(LoadRslt.Fields(11).Value), FieldText(LoadRslt.Fields(12).Value), FieldText(LoadRslt.Fields(13).Value), FieldText(LoadRslt.Fields(14).Value), FieldText(LoadRslt.Fields(15).Value), FieldText(LoadRslt.Fields(16).Value), LoadRslt.Fields(17), LoadRslt.Fields(18), FieldText(LoadRslt.Fields(19).Value), FieldText(LoadRslt.Fields(20).Value), LoadRslt.Fields(21))
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά τμημάτων ωραρίων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                ' There is one increment per record, so Value ends exactly at Maximum.
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From TmimaDet", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Only field 2 keeps its source type.
                InsertRow("Insert Into TmimaDet (Ccode,TmCod,TmBardNo,Ecode) Values (?,?,?,?)", FieldText(LoadRslt.Fields(0).Value), FieldText(LoadRslt.Fields(1).Value), LoadRslt.Fields(2), FieldText(LoadRslt.Fields(3).Value))
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά τμημάτων ωραρίων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From Kyliom1", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' All four values go as text.
                InsertRow("Insert Into Kyliom1 (Ccode,TmCod,Kdate,Kprg) Values (?,?,?,?)", FieldText(LoadRslt.Fields(0).Value), FieldText(LoadRslt.Fields(1).Value), FieldText(LoadRslt.Fields(2).Value), FieldText(LoadRslt.Fields(3).Value))
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά κυλιομένων ωραρίων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From Kyliom2", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Only field 3 keeps its source type, and the twelve Kprg columns go as text.
                InsertRow("Insert Into Kyliom2 (Ccode,TmCod,Ecode,Kyear,Kprg01,Kprg02,Kprg03,Kprg04,Kprg05,Kprg06,Kprg07,Kprg08,Kprg09,Kprg10,Kprg11,Kprg12) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", FieldText(LoadRslt.Fields(0).Value), FieldText(LoadRslt.Fields(1).Value), FieldText(LoadRslt.Fields(2).Value), LoadRslt.Fields(3), FieldText(LoadRslt.Fields(4).Value), FieldText(LoadRslt.Fields(5).Value), FieldText(LoadRslt.Fields(6).Value), FieldText(LoadRslt.Fields(7).Value), FieldText(LoadRslt.Fields(8).Value), FieldText(LoadRslt.Fields(9).Value), FieldText(LoadRslt.Fields(10).Value), FieldText(LoadRslt.Fields(11).Value), FieldText(LoadRslt.Fields(12).Value), FieldText(LoadRslt.Fields(13).Value), FieldText(LoadRslt.Fields(14).Value), FieldText(LoadRslt.Fields(15).Value))
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά κυλιομένων ωραρίων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        ' Closing leaves LoadRslt free for its next Open.
        LoadRslt.Close()

    End Sub

#End Region

End Class
