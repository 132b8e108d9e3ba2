' Shows and saves one record of ErgRest, chosen by the trimmed Ccode and Ecode texts of ErgDt. On
' load it copies 30 labels from ErgDt and looks up the row. Ergasia becomes 2 and LoadData fills
' the fields if the row exists, or stays 1 if it does not. Saving checks the three combo boxes,
' then inside one transaction inserts and blanks a new row when Ergasia is 1 and writes the packed
' field values. Enter, Up and Down move between fields through Lbmodule, Escape exits and F10
' saves, while KeysEnabled stops the arrows from moving while Ekat's list is open.
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices.Marshal
Partial Public Class ErgEap
	Inherits System.Windows.Forms.Form
	'   -----------------------------------------------------------------------------
	'   Subroutine   :  Form_Activated
	'   Purpose      :  Sets focus to the first field
	'   Inputs       :  form itself
	'   Outputs      :  none
	'   Calls        :  none
	'   Called by    :  Windows
	'   -----------------------------------------------------------------------------
    Private Sub ErgEap_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then
            ' KeyPr holds the last key code stored by the KeyDown handler, so focus returns to the
            ' first AmKae box only when that key was handled and reset to 0.
            If KeyPr = 0 Then AmKae(0).Focus()
		End If
	End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With DirectCast(sender, Control)
            ' Clicking any control except a button or a control whose name starts with "Find"
            ' activates the form again, which runs the Activated handler above.
            If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is Button Then Me.Activate()
        End With
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    Private Sub ErgEap_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0
        Dim ctrls As New List(Of Control)
        ' Walks the tab order from the form itself and collects each control until GetNextControl
        ' returns Nothing, so one shared click handler can be attached to every control.
        Dim currctrl As Control = GetNextControl(DirectCast(Me, Control), True)
        ctrls.Add(currctrl)
        While (Not (currctrl) Is Nothing)
            currctrl = GetNextControl(currctrl, True)
            If Not (currctrl) Is Nothing Then
                ctrls.Add(currctrl)
            End If
        End While
        Dim cx As Control
        For Each cx In ctrls
            AddHandler cx.Click, AddressOf Me.ForAll_Click
        Next cx

        KeyPr = 0
        KeysEnabled = True
        I = 0
        ' Copies labels 0 to 29, which is 30 in all.
        Do
            Me.EsymbEpiLekt(I).Text = ErgDt.EsymbEpiLekt(I).Text
            I = I + 1
        Loop Until I > 29

        Call Lbmodule.CountCtrls(Me, FldCnt)
        ' Centres the form in the main window's client area.
        Me.Left = ((Lbmodule.MainClWid - Me.Width) / 2)
        Me.Top = ((Lbmodule.MainClHei - Me.Height) / 2)
        Call FixColors(Me)
        Ergasia = 1
        ' A keyset cursor is used because RecordCount is only reliable on such a cursor, and a
        ' forward-only cursor reports -1.
        AdoRslt.Open(NewCmd("Select Amkae,Ekat,Ebathmos,Ebic,Esymb,AmCode From ErgRest " & _
                "Where Ccode=? And Ecode=?", Trim(ErgDt.Ccode.Text), Trim(ErgDt.Ecode.Text)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If AdoRslt.RecordCount > 0 Then
            Ergasia = 2
            Call LoadData()
        Else
            Ekat.SelectedIndex = -1
            Ebathmos.SelectedIndex = -1
            Esymb.SelectedIndex = -1
        End If
        AdoRslt.Close()
        On Error GoTo 0
        Exit Sub
L0:
        ' Each error is shown and execution resumes at the following statement, so loading
        ' continues after a failed step.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub
	Private Sub LoadData()
		I=0
		Do
            ' Each field packs 31 slots of fixed width, 6 characters for Amkae and 3 for AmCode.
            ' For example, slot 2 reads Amkae characters 13 to 18. Mid past the end of the string
            ' gives an empty string.
            AmKae(I).Text = Trim(Mid(AdoRslt.Fields(0).Value, (I * 6) + 1, 6))
            AmCode(I).Text = Trim(Mid(AdoRslt.Fields(5).Value, (I * 3) + 1, 3))
			I=I+1
		Loop Until I>30
        ' The stored values begin with the zero-padded list index, 2 digits for Ekat and 3 for
        ' Ebathmos, as SaveBut_Click writes them.
        Ekat.SelectedIndex = Val(Mid(AdoRslt.Fields(1).Value, 1, 2))
        Ebathmos.SelectedIndex = Val(Mid(AdoRslt.Fields(2).Value, 1, 3))
        Ebic.Text = Trim(AdoRslt.Fields(3).Value)
        Esymb.SelectedIndex = CInt(AdoRslt.Fields(4).Value)
	End Sub
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		' Drops the recordset reference before the form closes.
		AdoRslt=Nothing
		Me.Close()
	End Sub
	Private Sub ErgEap_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Enter
                eventArgs.Handled = True
                ' Enter always moves forward and turns the arrows back on, so closing Ekat's list
                ' with Enter restores arrow movement.
                Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				KeyCode = 0
				KeysEnabled = True
			Case System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                ' While Ekat's list is open, the arrows are not used to move between fields.
                If KeysEnabled Then
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                End If
			Case System.Windows.Forms.Keys.Up 
                eventArgs.Handled = True
                If KeysEnabled Then
                    Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                End If
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Call ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                Call SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
		End Select
		' Escape and unhandled keys leave KeyPr non-zero, so the next activation does not force
		' focus back to the first field.
		KeyPr = KeyCode
	End Sub

	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		Dim S, Kod As String
        Dim InTrans As Boolean = False
        ' All three lists need a selection, otherwise message 11 is shown and nothing is written.
        If Ekat.SelectedIndex = -1 Or Ebathmos.SelectedIndex = -1 Or Esymb.SelectedIndex = -1 Then
			Call Lbmodule.ErrMess(11, "", "", 0)
			Exit Sub
		End If
        On Error GoTo L0
        ' The insert, the blanking updates and the final update are committed together or rolled
        ' back together.
        Lbmodule.MisCon.BeginTrans()
        InTrans = True
        If Ergasia = 1 Then
            ' A new row gets only its keys at first, and the next two updates set every other
            ' column to an empty or zero value.
            Call ExecCmd("Insert Into ErgRest (Ccode,Ecode) Values(?,?)", Trim(ErgDt.Ccode.Text), Trim(ErgDt.Ecode.Text))
            Call ExecCmd("Update ErgRest Set Eflags='" & ChrW(1) & "0" & ChrW(1) & "000000000000000000" & _
                    "'," & _
                    "EekdArxi=''," & _
                    "EekdDat=''," & _
                    "ElhxhDat=''," & _
                    "EadDiamNumEgr=''," & _
                    "EadDiamDatEgr=''," & _
                    "EadVisaNum=''," & _
                    "EadVisaApo=''," & _
                    "EadVisaEos=''," & _
                    "EanergNum=''," & _
                    "Efax=''," & _
                    "Eemail=''," & _
                    "EantKat=''," & _
                    "EantKatApo=''," & _
                    "EantKatEos=''," & _
                    "EantKatHour=0," & _
                    "EantKatEtos=0," & _
                    "Eallo=''," & _
                    "EadDiamNum=''," & _
                    "EadDiamDat=''," & _
                    "Especial=0," & _
                    "PerCode=''," & _
                    "KalCode=''," & _
                    "DimCode=''," & _
                    "KoinCode=''," & _
                    "Yphk=''," & _
                    "Nation=''," & _
                    "OaedCode=''," & _
                    "Xen1=''," & _
                    "Xen2=''," & _
                    "ProgCode=''," & _
                    "PerCodeAlli=''," & _
                    "KalCodeAlli=''," & _
                    "DimCodeAlli=''," & _
                    "KoinCodeAlli=''," & _
                    "FlNameAn=''," & _
                    "FlNameAp=''," & _
                    "FlNameTr=''," & _
                    "FlNameNe=''," & _
                    "EidCode='" & _
                    "'," & _
                    "EantCode=''" & _
                    " " & _
                    "Where Ccode=? And Ecode=?", Trim(ErgDt.Ccode.Text), Trim(ErgDt.Ecode.Text))
            Call ExecCmd("Update ErgRest Set " & _
                    "ThCodProg='',ThCodForea='',Thflags='0000000',ThKayas='',ThantikEkp='',ThHmlIxIEkp='',ThMhnAnerg=0,Thepon='',ThAfm='',ThOdos='',ThTk='',Ththlef='',ThEmail='',ThOres=0,ThOres1=0,ThDays=0,ThStart='',ThEnd='',ThIka='' " & _
                    "Where Ccode=? And Ecode=?", Trim(ErgDt.Ccode.Text), Trim(ErgDt.Ecode.Text))
        End If
        S = ""
        I = 0
        Do
            ' Pads each slot to its fixed width, so "12" becomes "12" followed by four spaces.
            ' Text longer than the width gives New String a negative count, which raises an error
            ' and rolls the transaction back.
            S = S & AmKae(I).Text & New String(" "c, 6 - Len(AmKae(I).Text))
            Kod = Kod & AmCode(I).Text & New String(" "c, 3 - Len(AmCode(I).Text))
            I = I + 1
        Loop Until I > 30
        ' An error in any of these statements is reported, the changes are undone and the form
        ' stays open.
        Call ExecCmd("Update ErgRest Set " & _
                "Amkae=?," & _
                "Ekat=?," & _
                "Ebathmos=?," & _
                "Ebic=?," & _
                "AmCode=?," & _
                "Esymb=" & Esymb.SelectedIndex & " " & _
                "Where Ccode=? And Ecode=?", _
                S, _
                New String("0"c, 2 - Len(CStr(Ekat.SelectedIndex))) & Ekat.SelectedIndex & VB.Left(Ekat.Text, InStr(1, Ekat.Text, "-") - 2), _
                New String("0"c, 3 - Len(CStr(Ebathmos.SelectedIndex))) & Ebathmos.SelectedIndex & VB.Left(Ebathmos.Text, InStr(1, Ebathmos.Text, " ") - 1), _
                Me.Ebic.Text, _
                Kod, _
                Trim(ErgDt.Ccode.Text), _
                Trim(ErgDt.Ecode.Text))
        ' Commits only when every statement succeeded, and then closes the form.
        Lbmodule.MisCon.CommitTrans()
        On Error GoTo 0
        Me.Close()
        Exit Sub
L0:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        ' Rolls back only if BeginTrans itself succeeded.
        If InTrans Then Lbmodule.MisCon.RollbackTrans()
        Exit Sub
	End Sub
    ''' <summary>
    ''' Binds each value in order to a "?" as an input wide-string parameter. The size is the
    ''' value's length but at least 1, so empty strings still get a valid size.
    ''' </summary>
    Private Function NewCmd(ByVal Sql As String, ByVal ParamArray Values() As String) As ADODB.Command
        Dim Cmd As New ADODB.Command
        Dim V As String
        Cmd.ActiveConnection = Lbmodule.MisCon
        Cmd.CommandType = CommandTypeEnum.adCmdText
        Cmd.CommandText = Sql
        For Each V In Values
            Cmd.Parameters.Append(Cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(V)), V))
        Next V
        Return Cmd
    End Function
    Private Sub ExecCmd(ByVal Sql As String, ByVal ParamArray Values() As String)
        Dim Affected As Object = Nothing
        ' Affected receives the count of changed records, which is not checked.
        NewCmd(Sql, Values).Execute(Affected)
    End Sub
    Private Sub Ekat_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ekat.DropDown
		' Opening Ekat's list turns the arrow keys off until focus leaves the list.
		KeysEnabled=False
	End Sub
	Private Sub Ekat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ekat.Leave
		KeysEnabled=True
	End Sub
End Class
