Partial Public Class BackRestCmp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' First restore step, the counterpart of BackCmp1: the reference tables (Codes, Epi, Orario,
    ''' Tam, TamIst) and the company's own tables (Company, CompRest, ProsFor, Argies, Ypo) are
    ''' read from the backup on RestCon, and only rows that MisCon does not hold yet are added, as
    ''' RestCmp2 and RestCmp4 do. It sets up the progress bar for the whole restore, as BackCmp1
    ''' does for the backup.
    ''' </summary>
    Private Sub RestCmp1(ByVal RestCon As ADODB.Connection, ByRef Rowcnt As Integer)
        ProgBar.Minimum = 0
        ProgBar.Value = 0
        ProgBar.Maximum = 30
        If Appl.AccSql = 1 Then MisCon.Execute("Set Dateformat dmy", , ADODB.CommandTypeEnum.adCmdText)

        RestTable(RestCon, "Μεταφορά πινάκων...", "Codes", False, Rowcnt, "Ccode")
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        RestTable(RestCon, "Μεταφορά επιδομάτων...", "Epi", False, Rowcnt, "Epcode")
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        RestTable(RestCon, "Μεταφορά ωραρίων...", "Orario", False, Rowcnt, "Ocode")
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        RestTable(RestCon, "Μεταφορά ταμείων...", "Tam", False, Rowcnt, "Tcode")
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        RestTable(RestCon, "Μεταφορά ιστορικών ταμείων...", "TamIst", False, Rowcnt, "Icode", "Ietos", "Imonth")
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        RestTable(RestCon, "Μεταφορά εταιρείας...", "Company", True, Rowcnt, "Ccode")
        RestTable(RestCon, "Μεταφορά εταιρείας...", "CompRest", True, Rowcnt, "Ccode")
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        RestTable(RestCon, "Μεταφορά εταιρείας...", "ProsFor", True, Rowcnt, "Ccode", "Cetos", "Ctype")
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        RestTable(RestCon, "Μεταφορά αργιών...", "Argies", True, Rowcnt, "Ccode", "Cetos")
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        RestTable(RestCon, "Μεταφορά υποκαταστημάτων εταιρείας...", "Ypo", True, Rowcnt, "Ccode", "Ycode")
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Third restore step: the tables BackCmp3 and BackCmp4 save that RestCmp4 does not restore,
    ''' the company's pay records (Kins, KinsIst, KinsAna) and its accounts (Logs). Only rows that
    ''' MisCon does not hold yet are added.
    ''' </summary>
    Private Sub RestCmp3(ByVal RestCon As ADODB.Connection, ByRef Rowcnt As Integer)
        If Appl.AccSql = 1 Then MisCon.Execute("Set Dateformat dmy", , ADODB.CommandTypeEnum.adCmdText)

        RestTable(RestCon, "Μεταφορά κινήσεων...", "Kins", True, Rowcnt, "Ccode", "Ecode", "Ketos", "Kmonth", "Kapod")
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        RestTable(RestCon, "Μεταφορά ιστορικών κινήσεων...", "KinsIst", True, Rowcnt, "Ccode", "Ecode", "Ietos", "Imonth", "Iapod")
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        RestTable(RestCon, "Μεταφορά αναδρομικών κινήσεων...", "KinsAna", True, Rowcnt, "Ccode", "Ecode", "Aetos", "Amonth", "Atype")
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        RestTable(RestCon, "Μεταφορά λογαριασμών εταιρείας...", "Logs", True, Rowcnt, "Ccode")
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Copies the rows of Table from the backup into MisCon, all of them or, with PerCmp, those of
    ''' the company in Ccode. A row is added only when no row with the same Keys exists, so the
    ''' restore brings in new rows and leaves the ones already there untouched. The columns are
    ''' taken by name from the backup's rows, and each value goes in as a parameter of the field's
    ''' own type. Rowcnt grows by the rows read, as in the other steps.
    ''' </summary>
    Private Sub RestTable(ByVal RestCon As ADODB.Connection, ByVal Lekt As String, ByVal Table As String, ByVal PerCmp As Boolean, ByRef Rowcnt As Integer, ByVal ParamArray Keys() As String)
        Dim Cmd As ADODB.Command
        Dim Cols As String = ""
        Dim Marks As String = ""
        Dim KeyWhere As String = ""
        Dim F As Integer

        Lbl(1).Text = Lekt
        Lbl(1).Refresh()
        Cmd = New ADODB.Command
        Cmd.ActiveConnection = RestCon
        Cmd.CommandText = "Select * From " & Table & IIf(PerCmp, " Where Ccode=?", "")
        Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        If PerCmp Then Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Trim(Ccode.Text)))
        RstRslt(0).Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt += RstRslt(0).RecordCount
            For F = 0 To RstRslt(0).Fields.Count - 1
                Cols &= IIf(F > 0, ",", "") & RstRslt(0).Fields(F).Name
                Marks &= IIf(F > 0, ",?", "?")
            Next F
            For F = 0 To Keys.Length - 1
                KeyWhere &= IIf(F > 0, " And ", "") & Keys(F) & "=?"
            Next F
            RstRslt(0).MoveFirst()
            Do
                Cmd = New ADODB.Command
                Cmd.ActiveConnection = MisCon
                Cmd.CommandText = "Select " & Keys(0) & " From " & Table & " Where " & KeyWhere
                Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
                For F = 0 To Keys.Length - 1
                    Cmd.Parameters.Append(FieldParam(Cmd, RstRslt(0).Fields(Keys(F))))
                Next F
                RstRslt(1).Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt(1).RecordCount <= 0 Then
                    Cmd = New ADODB.Command
                    Cmd.ActiveConnection = MisCon
                    Cmd.CommandText = "Insert Into " & Table & " (" & Cols & ") Values (" & Marks & ")"
                    Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
                    For F = 0 To RstRslt(0).Fields.Count - 1
                        Cmd.Parameters.Append(FieldParam(Cmd, RstRslt(0).Fields(F)))
                    Next F
                    Cmd.Execute()
                End If
                RstRslt(1).Close()
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()
    End Sub

    ''' <summary>
    ''' A parameter carrying the field's value with its type, size, precision and scale, as
    ''' RdbmsObj's InsertRow builds them. ADO rejects a zero size, so at least 1 is used.
    ''' </summary>
    Private Function FieldParam(ByVal Cmd As ADODB.Command, ByVal Fld As ADODB.Field) As ADODB.Parameter
        Dim Prm As ADODB.Parameter = Cmd.CreateParameter(, Fld.Type, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Fld.DefinedSize), Fld.Value)
        Prm.Precision = Fld.Precision
        Prm.NumericScale = Fld.NumericScale
        Return Prm
    End Function

End Class
