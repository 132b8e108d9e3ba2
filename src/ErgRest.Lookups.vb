' Fills the description label beside each code box on the form by looking the typed code up on
' MisCon, and tidies date, number and file-name entries when focus leaves them. Each Leave handler
' calls a Load routine. That routine blanks the label for an empty code. Otherwise it runs a
' parameterised query built by LookupCmd and shows the first column of the match, or wipes both
' code and label when nothing matches. The boxes ending in Alli form a chain in which each level's
' query is keyed by the code of the level above. Leaving a level whose code differs from the
' stored KalCodes entry clears every level below it, so that chain must be filled top-down.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB
Partial Public Class ErgRest
    Inherits System.Windows.Forms.Form

	'ΕΠΟΜΕΝΑ ΔΥΟ ΜΕΤΑΒΛΗΤΕΣ ΚΡΑΤΑΝΕ ΚΩΔΙΚΟΥΣ ΕΡΓΑΣΙΑΚΩΝ ΣΤΟΙΧΕΙΩΝ ΓΙΑ
	'ΠΟΙΟΝ ΕΡΓΑΖΌΜΕΝΟ ΜΕΛΕΤΆΜΕ Η ΑΛΛΑΓΈΣ ΣΤΑ ΚΩΔΙΚΌΠΟΙΗΜΕΝΑ ΠΕΔΊΑ
	'ΔΕΝ ΜΠΟΡΟΎΝ ΝΑ ΑΛΛΑΞΟΥΝ ΚΩΔΙΚΟΊ ΓΙΑ ΤΟ ΙΔΙΟ ΆΤΟΜΟ
	
    ''' <summary>
    ''' Builds a command on MisCon for the lookups below and for SaveBut's saves. The typed values
    ''' are passed as parameters, not joined into the SQL text: strings as text, numbers as numbers.
    ''' </summary>
    Private Function LookupCmd(ByVal Sql As String, ByVal ParamArray Values() As Object) As ADODB.Command
        Dim Cmd As New ADODB.Command
        ' Every command runs on the shared MisCon connection, so MisCon has to be open before any
        ' lookup here or the Open calls fail.
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        ' Parameters are appended in argument order and ADO binds them by position to the ?
        ' markers, so Values must follow the marker order in Sql. Example: ("...KoinSynd=? And
        ' KoinCode=?", "12", "5") binds KoinSynd to "12" and KoinCode to "5".
        For Each V As Object In Values
            If TypeOf V Is String Then
                ' The size is the string's length but at least 1, because ADO rejects a zero-size
                ' variable-length parameter; an empty string is still sent as empty text.
                Cmd.Parameters.Append(Cmd.CreateParameter(, DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(V)), V))
            Else
                ' Any value that is not a String, such as an Integer, is sent as a double.
                Cmd.Parameters.Append(Cmd.CreateParameter(, DataTypeEnum.adDouble, ParameterDirectionEnum.adParamInput, , V))
            End If
        Next
        Return Cmd
    End Function
	
	Private Sub LoadKalKoin()
		
		Dim Rs As New ADODB.Recordset
		' A blank or all-space code clears the label and skips the query; the code box itself is
		' left as typed.
		If Trim(KoinCode.Text) = "" Then
			KoinPerig.Text = ""
			Exit Sub
		End If
		' KoinCode is matched only among rows whose KoinSynd equals DimCode.Text, so the same
		' KoinCode can resolve to different rows under different DimCode values.
		Rs.Open(LookupCmd("Select KoinPer From KalKoin Where KoinSynd=? And KoinCode=?", DimCode.Text, KoinCode.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		' A keyset cursor reports a real RecordCount, where a forward-only cursor would give -1;
		' when several rows match, only the first row's first column is shown.
		If Rs.RecordCount > 0 Then
			KoinPerig.Text = Rs.Fields(0).Value
		Else
			' An unknown code is wiped along with its label, so a code left in the box matched a
			' row when focus left it.
			KoinCode.Text = ""
			KoinPerig.Text = ""
		End If
		' Closing before dropping the reference frees the cursor on MisCon at once instead of
		' waiting for collection.
		Rs.Close()
		Rs = Nothing
	End Sub
	
	Private Sub OaedCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OaedCode.Leave
		LoadYpOaed()
	End Sub

	Private Sub LoadYpOaed()
		Dim Rs As New ADODB.Recordset
		If Trim(OaedCode.Text) = "" Then
			OaedPerig.Text = ""
			Exit Sub
		End If
		Rs.Open(LookupCmd("Select OaedPer From YpOaed Where OaedCode=?", OaedCode.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If Rs.RecordCount > 0 Then
			OaedPerig.Text = Rs.Fields(0).Value
		Else
			OaedCode.Text = ""
			OaedPerig.Text = ""
		End If
		Rs.Close()
		Rs = Nothing
	End Sub
	
	Private Sub NationCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NationCode.Leave
		LoadNation()
	End Sub
	
	Private Sub LoadNation()
		
		Dim Rs As New ADODB.Recordset
		If Trim(NationCode.Text) = "" Then
			NationPerig.Text = ""
			Exit Sub
		End If
		Rs.Open(LookupCmd("Select NatPer From Nationals Where NatCode=?", NationCode.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If Rs.RecordCount > 0 Then
			NationPerig.Text = Rs.Fields(0).Value
		Else
			NationCode.Text = ""
			NationPerig.Text = ""
		End If
		Rs.Close()
		Rs = Nothing
	End Sub
	
	Private Sub ProgCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ProgCode.Leave
		LoadProg()
	End Sub
	
	Private Sub LoadProg()
		
		Dim Rs As New ADODB.Recordset
		If Trim(ProgCode.Text) = "" Then
			ProgPerig.Text = ""
			Exit Sub
		End If
		
		Rs.Open(LookupCmd("Select ProgPer From ProgOAED Where ProgCode=?", ProgCode.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If Rs.RecordCount > 0 Then
			ProgPerig.Text = Rs.Fields(0).Value
		Else
			ProgCode.Text = ""
			ProgPerig.Text = ""
		End If
		Rs.Close()
		Rs = Nothing
	End Sub
	
	Private Sub XenhCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XenhCode.Leave
		' XenhCode is a control array: GetIndex picks the box that raised the event, and the same
		' index selects its XenhPerig label.
		Dim Index As Short = XenhCode.GetIndex(eventSender)
		LoadXenh(Index)
	End Sub
	
    Private Sub LoadXenh(ByVal Index As Short)

        Dim Rs As New ADODB.Recordset
        If Trim(XenhCode(Index).Text) = "" Then
            XenhPerig(Index).Text = ""
            Exit Sub
        End If
        Rs.Open(LookupCmd("Select LanPer From Lang Where LanCode=?", XenhCode(Index).Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            XenhPerig(Index).Text = Rs.Fields(0).Value
        Else
            XenhCode(Index).Text = ""
            XenhPerig(Index).Text = ""
        End If
        Rs.Close()
        Rs = Nothing
    End Sub

    Private Sub PerCodeAlli_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PerCodeAlli.Leave
        ' Lower levels are cleared only when KalCodes(1, 0) holds a code and the trimmed entry
        ' differs from it; with an empty stored code nothing is cleared. Example: stored "3", user
        ' enters "4", so the KalCodeAlli, DimCodeAlli and KoinCodeAlli pairs are blanked because
        ' their queries were keyed by "3".
        If Trim(PerCodeAlli.Text) <> KalCodes(1, 0) And KalCodes(1, 0) <> "" Then
            KalCodeAlli.Text = ""
            KalPerigAlli.Text = ""
            DimCodeAlli.Text = ""
            DimPerigAlli.Text = ""
            KoinCodeAlli.Text = ""
            KoinPerigAlli.Text = ""
        End If
        ' The lookup runs after the clearing, so a rejected new code also leaves the lower levels
        ' empty.
        LoadPerPerAlli()
    End Sub
    Private Sub LoadPerPerAlli()

        Dim Rs As New ADODB.Recordset
        If Trim(PerCodeAlli.Text) = "" Then
            PerPerigAlli.Text = ""
            Exit Sub
        End If
        Rs.Open(LookupCmd("Select PerPer From KalPer Where PerCode=?", PerCodeAlli.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            PerPerigAlli.Text = Rs.Fields(0).Value
        Else
            PerCodeAlli.Text = ""
            PerPerigAlli.Text = ""
        End If
        Rs.Close()
        Rs = Nothing
    End Sub

    Private Sub KalCodeAlli_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KalCodeAlli.Leave
        ' Same rule one level down: a KalCodeAlli that differs from a non-empty KalCodes(1, 1)
        ' clears the DimCodeAlli and KoinCodeAlli pairs, while PerCodeAlli is kept.
        If Trim(KalCodeAlli.Text) <> KalCodes(1, 1) And KalCodes(1, 1) <> "" Then
            DimCodeAlli.Text = ""
            DimPerigAlli.Text = ""
            KoinCodeAlli.Text = ""
            KoinPerigAlli.Text = ""
        End If
        LoadKalPerEnotAlli()
    End Sub
    Private Sub LoadKalPerEnotAlli()

        Dim Rs As New ADODB.Recordset
        If Trim(KalCodeAlli.Text) = "" Then
            KalPerigAlli.Text = ""
            Exit Sub
        End If
        ' KalCodeAlli is matched only under the current PerCodeAlli, so PerCodeAlli must hold its
        ' final value before this level is entered.
        Rs.Open(LookupCmd("Select KalPer From KalPerEnot Where KalSynd=? And KalCode=?", PerCodeAlli.Text, KalCodeAlli.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            KalPerigAlli.Text = Rs.Fields(0).Value
        Else
            KalCodeAlli.Text = ""
            KalPerigAlli.Text = ""
        End If
        Rs.Close()
        Rs = Nothing
    End Sub

    Private Sub DimCodeAlli_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DimCodeAlli.Leave
        ' A DimCodeAlli that differs from a non-empty KalCodes(1, 2) clears only the KoinCodeAlli
        ' pair, the last level of the chain.
        If Trim(DimCodeAlli.Text) <> KalCodes(1, 2) And KalCodes(1, 2) <> "" Then
            KoinCodeAlli.Text = ""
            KoinPerigAlli.Text = ""
        End If
        LoadKalDimosAlli()
    End Sub
    Private Sub LoadKalDimosAlli()

        Dim Rs As New ADODB.Recordset

        If Trim(DimCodeAlli.Text) = "" Then
            DimPerigAlli.Text = ""
            Exit Sub
        End If
        ' Keyed by KalCodeAlli as parent, in the same way as the KalPerEnot query one level up.
        Rs.Open(LookupCmd("Select DimPer From KalDimos Where DimSynd=? And DimCode=?", KalCodeAlli.Text, DimCodeAlli.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            DimPerigAlli.Text = Rs.Fields(0).Value
        Else
            DimCodeAlli.Text = ""
            DimPerigAlli.Text = ""
        End If
        Rs.Close()
        Rs = Nothing
    End Sub

    Private Sub KoinCodeAlli_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KoinCodeAlli.Leave
        ' Leaving KoinCodeAlli clears nothing else, since no lookup here is keyed by it.
        LoadKalKoinAlli()
    End Sub
    Private Sub LoadKalKoinAlli()

        Dim Rs As New ADODB.Recordset

        If Trim(KoinCodeAlli.Text) = "" Then
            KoinPerigAlli.Text = ""
            Exit Sub
        End If
        ' Keyed by DimCodeAlli, so an entry typed before DimCodeAlli was settled is rejected or
        ' resolved against the old parent.
        Rs.Open(LookupCmd("Select KoinPer From KalKoin Where KoinSynd=? And KoinCode=?", DimCodeAlli.Text, KoinCodeAlli.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            KoinPerigAlli.Text = Rs.Fields(0).Value
        Else
            KoinCodeAlli.Text = ""
            KoinPerigAlli.Text = ""
        End If
        Rs.Close()
        Rs = Nothing
    End Sub

    Private Sub YphkCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YphkCode.Leave
        ' LoadYphk serves two code/label pairs; both resolve against the same Nationals table that
        ' LoadNation uses.
        LoadYphk(YphkCode, YphkPerig)
    End Sub

    Private Sub PrXora_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrXora.Leave
        LoadYphk(PrXora, PrXoraPerig)
    End Sub
    Private Sub EidCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EidCode.Leave
        ' The lookup runs first, so an unknown code has already been blanked before the comparison
        ' with Oeid.
        LoadEid()
        ' The warning appears only when Ergasia is 2 and the code after lookup differs from Oeid;
        ' a code wiped as unknown also counts as different whenever Oeid is non-empty.
        If EidCode.Text <> Oeid And Ergasia = 2 Then
            MsgBox("Πρέπει να αλλάξετε την ειδικότητα και στα εργασιακά στοιχεία του εργαζόμενου", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
        End If
    End Sub
    Private Sub LoadYphk(ByRef A As TextBox, ByRef B As Label)
        Dim Rs As New ADODB.Recordset
        If Trim(A.Text) = "" Then
            B.Text = ""
            Exit Sub
        End If
        ' The caller chooses which box supplies the code and which label receives the description;
        ' an unmatched code clears both of the passed controls.
        Rs.Open(LookupCmd("Select NatPer From Nationals Where NatCode=?", A.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            B.Text = Rs.Fields(0).Value
        Else
            A.Text = ""
            B.Text = ""
        End If
        Rs.Close()
        Rs = Nothing
    End Sub
    Private Sub LoadEid()

        Dim Rs As New ADODB.Recordset
        If Trim(EidCode.Text) = "" Then
            EidPer.Text = ""
            Exit Sub
        End If
        Rs.Open(LookupCmd("Select EidPer From EidYEKA Where EidCode=?", EidCode.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            EidPer.Text = Rs.Fields(0).Value
        Else
            EidCode.Text = ""
            EidPer.Text = ""
        End If
        Rs.Close()
        Rs = Nothing
    End Sub
    Private Sub LoadFile(ByRef Index As Short)
        ' Any failure while the dialog runs jumps to eDfile, which shows the error text in a
        ' message box instead of raising it.
        On Error GoTo eDfile
        ComDlgOpen.FileName = "" 'Clear the FileName
        ComDlgOpen.Filter = "Κείμενα (Pdf)|*.pdf"
        ComDlgOpen.FilterIndex = 1
        ' Cancelling leaves the Efile box as it was.
        If ComDlgOpen.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' The length test is on the full path the dialog returns, not just the file name: a
        ' 30-character path is refused through ErrMess and the box keeps its old text, while a
        ' 25-character one is stored.
        If Len(ComDlgOpen.FileName) > 25 Then
            ErrMess(15, "", "", 0)
        Else
            Efile(Index).Text = ComDlgOpen.FileName
        End If
       
        ' Ends the normal path here so it does not fall into the error handler below.
        Exit Sub

eDfile:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
    End Sub

    Private Sub ThForKat_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThForKat.DropDown
        ' KeysEnabled is cleared when the list opens and set again only on Leave, so it stays
        ' False after the list closes until focus moves elsewhere; the three lists below pair
        ' their handlers the same way.
        KeysEnabled = False
    End Sub

    Private Sub ThForKat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThForKat.Leave
        KeysEnabled = True
    End Sub

    Private Sub ThEkpKat_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThEkpKat.DropDown
        KeysEnabled = False
    End Sub

    Private Sub ThEkpKat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThEkpKat.Leave
        KeysEnabled = True
    End Sub

    Private Sub ThErgKat1_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThErgKat1.DropDown
        KeysEnabled = False
    End Sub

    Private Sub ThErgKat1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThErgKat1.Leave
        KeysEnabled = True
    End Sub

    Private Sub ThErgKat2_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThErgKat2.DropDown
        KeysEnabled = False
    End Sub

    Private Sub ThErgKat2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThErgKat2.Leave
        KeysEnabled = True
    End Sub

    Private Sub ThlixiEkp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThLixiEkp.Enter
        With ThLixiEkp
            ' Selecting MaxLength characters from 0 covers the whole text, since the text cannot
            ' be longer than MaxLength, so typing on entry replaces the old value.
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub

    Private Sub ThlixiEkp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThLixiEkp.Leave
        Dim Aras As String
        'ΗΜΕΡΟΜΗΝΙΑ
        Aras = Trim(ThLixiEkp.Text)
        ' A non-empty entry that FixDate rejects is blanked; an empty entry skips FixDate and
        ' stays empty. The trimmed text is written back in both cases, so stray spaces are
        ' dropped.
        If Aras <> "" And FixDate(Aras) = False Then
            Aras = ""
        End If
        ThLixiEkp.Text = Aras
    End Sub

    Private Sub ThStart_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThStart.Enter
        With ThStart
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub

    Private Sub ThStart_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThStart.Leave
        Dim Aras As String
        'ΗΜΕΡΟΜΗΝΙΑ
        Aras = Trim(ThStart.Text)
        ' Same date rule as ThLixiEkp: a rejected non-empty entry becomes empty.
        If Aras <> "" And FixDate(Aras) = False Then
            Aras = ""
        End If
        ThStart.Text = Aras
    End Sub

    Private Sub Thend_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThEnd.Enter
        With ThEnd
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub

    Private Sub ThEnd_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThEnd.Leave
        Dim Aras As String
        'ΗΜΕΡΟΜΗΝΙΑ
        Aras = Trim(ThEnd.Text)
        ' Same date rule again, applied to the end date box.
        If Aras <> "" And FixDate(Aras) = False Then
            Aras = ""
        End If
        ThEnd.Text = Aras
    End Sub

    Private Sub ThMhnAnerg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThMhnAnerg.Enter
        With ThMhnAnerg
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub

    Private Sub ThMhnAnerg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThMhnAnerg.Leave
        ' The box goes to FixNumTxt with 0 and False, the same arguments each numeric box below
        ' uses.
        FixNumTxt(ThMhnAnerg, 0, False)
    End Sub

    Private Sub ThOres_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThOres.Enter
        ' ThOres is a control array, so the index of the sender chooses which box gets its text
        ' selected.
        Dim Index As Short = ThOres.GetIndex(eventSender)
        With ThOres(Index)
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub

    Private Sub ThOres_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThOres.Leave
        Dim Index As Short = ThOres.GetIndex(eventSender)
        ' Only the box that lost focus is processed; the other ThOres boxes are untouched.
        FixNumTxt(ThOres(Index), 0, False)
        ' After FixNumTxt, a value above 32500 is reset to "0" rather than capped. Example: 40000
        ' becomes 0, while 32500 is kept.
        If Val(ThOres(Index).Text) > 32500 Then ThOres(Index).Text = "0"
    End Sub

    Private Sub ThDays_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThDays.Enter
        With ThDays
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub

    Private Sub ThDays_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThDays.Leave
        FixNumTxt(ThDays, 0, False)
        ' Same ceiling as ThOres: a value above 32500 is replaced with "0".
        If Val(ThDays.Text) > 32500 Then ThDays.Text = "0"
    End Sub

    Private Sub Eprostm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EprosTm.Enter
        With EprosTm
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub

    Private Sub Eprostm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EprosTm.Leave
        ' Unlike ThOres and ThDays, no upper limit is applied after FixNumTxt here.
        FixNumTxt(EprosTm, 0, False)
    End Sub

    Private Sub ESymbOr_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EsymbOr.Enter
        With EsymbOr
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With

    End Sub

    Private Sub ESymbOr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EsymbOr.Leave
        ' No upper limit is applied here either; the box is only passed through FixNumTxt.
        FixNumTxt(EsymbOr, 0, False)
    End Sub
End Class
