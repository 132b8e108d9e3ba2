' Prepares the form on load. It attaches one shared Click handler to each control reached in tab
' order, then centres and colours the form. It then looks up the ErgRest row matching the Ccode
' and Ecode shown on ErgDt. If a row exists, Ergasia becomes 2 and LoadData fills the fields;
' otherwise Ergasia stays 1 and InitValues resets them. Finally EantCode_Leave runs once, as if
' focus had just left EantCode.
Option Strict Off
Option Explicit On
Partial Public Class ErgRest
    Inherits System.Windows.Forms.Form

    Private Sub ErgRest_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

        ' On any error, a message box shows the number and description, and Resume Next continues
        ' with the following statement, so one failing step does not stop the rest of the setup.
        On Error GoTo ErrHandler

        Dim MyCtrls As New System.Collections.Generic.List(Of System.Windows.Forms.Control)()
        Dim ctrl As System.Windows.Forms.Control

        ' GetNextControl with forward set to True walks controls in tab order, including nested
        ' children, and returns Nothing after the last one, which ends the loop.
        ctrl = Me.GetNextControl(Me, True)
        MyCtrls.Add(ctrl)
        Do Until ctrl Is Nothing
            ctrl = Me.GetNextControl(ctrl, True)
            If Not ctrl Is Nothing Then
                MyCtrls.Add(ctrl)
            End If
        Loop

        Dim CtrlEnu As System.Collections.Generic.List(Of System.Windows.Forms.Control).Enumerator = MyCtrls.GetEnumerator()

        Do While CtrlEnu.MoveNext() = True
            AddHandler CtrlEnu.Current.Click, AddressOf Me.ForAll_Click

        Loop

        CtrlEnu.Dispose()


        KeyPr = 0
        KeysEnabled = True
        Call CountCtrls((Me), FldCnt)
        ' Centres the form in MainClWid by MainClHei; for example, a width of 1000 and a form
        ' width of 600 give Left 200.
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        FixColors((Me))

        Ergasia = 1
        ' Single quotes in each code are doubled so they stay inside the SQL string literals.
        AdoRslt.Open("Select * From ErgRest Where Ccode='" & Replace(Trim(ErgDt.Ccode.Text), "'", "''") & "' And Ecode='" & Replace(Trim(ErgDt.Ecode.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
        ' A keyset cursor reports a real RecordCount, so this test tells an existing row from
        ' none.
        If AdoRslt.RecordCount > 0 Then
            Ergasia = 2
            LoadData()
        Else
            Call InitValues()
        End If
        AdoRslt.Close()

        EantCode_Leave(EantCode, New System.EventArgs())

        On Error GoTo 0
        Exit Sub
ErrHandler:
        MsgBox(Err.Number & " " & Err.Description, (16 + 0), "ΠΡΟΣΟΧΗ !!!")
        Resume Next


    End Sub
    ''' <summary>
    ''' Gives a new record its defaults: the first entry in each combo box, unchecked boxes, empty
    ''' texts, and "0" in the numeric fields.
    ''' </summary>
    Private Sub InitValues()
        EtypTaft.SelectedIndex = 0
        EadDiamTyp.SelectedIndex = 0
        EadDiamTypEgr.SelectedIndex = 0
        EeidKat.SelectedIndex = 0
        EadDiam.CheckState = CheckState.Unchecked
        EadDiamEgr.CheckState = CheckState.Unchecked
        EadVisa.CheckState = CheckState.Unchecked
        EorgAsf.SelectedIndex = 0
        Eekped.SelectedIndex = 0
        EepagKat.CheckState = CheckState.Unchecked
        Ethemat.SelectedIndex = 0
        Eypol.CheckState = CheckState.Unchecked
        Emetak.CheckState = CheckState.Unchecked
        ' Etopo and ThOres each hold two controls, and both are reset.
        Etopo(0).CheckState = CheckState.Unchecked
        Etopo(1).CheckState = CheckState.Unchecked
        EepidAner.CheckState = CheckState.Unchecked
        EantKatHour.Text = "0"
        EantKatEtos.Text = "0"
        EekdArxi.Text = ""
        EekdDat.Text = ""
        ElhxhDat.Text = ""
        EadDiamNumEgr.Text = ""
        EadDiamDatEgr.Text = ""
        EadVisaNum.Text = ""
        EadVisaApo.Text = ""
        EadVisaEos.Text = ""
        EanergNum.Text = ""
        Efax.Text = ""
        Eemail.Text = ""
        EantKat.Text = ""
        EantKatApo.Text = ""
        EantKatEos.Text = ""
        Eallo.Text = ""
        Especial.SelectedIndex = 0
        SameProg.CheckState = CheckState.Unchecked
        Ethel.CheckState = CheckState.Unchecked
        EantCode.Text = ""
        EantEpon.Text = ""
        ThLixiEkp.Text = ""
        ThStart.Text = ""
        ThEnd.Text = ""
        ThForKat.SelectedIndex = 0
        ThEkpKat.SelectedIndex = 0
        ThErgKat1.SelectedIndex = 0
        ThErgKat2.SelectedIndex = 0
        ThProgEkp.SelectedIndex = 0
        ThOres(0).Text = "0"
        ThOres(1).Text = "0"
        ThDays.Text = "0"
        Epopt.SelectedIndex = 0
        EprosTm.Text = "0"
        EsymbOr.Text = "0"
    End Sub

End Class
