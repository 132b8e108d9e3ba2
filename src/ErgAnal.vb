' Shows a pay breakdown for the current ErgKin record and lets the user step through the contract
' periods stored in Symb for its code and Spin. Load copies 30 labels from ErgDt and opens a
' keyset recordset of (Setos, Smon) rows. It places the cursor on the period that matches ErgKin's
' year and month, then runs CalcApod. Next and Previous move that shared cursor, write the period
' back into ErgKin, reload it through LoadKinSymb and recompute. The recordset stays open for the
' form's lifetime and is closed in FormClosing.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class ErgAnal
	Inherits System.Windows.Forms.Form
	
	Dim FldCnt As Short
    Dim I As Byte
    ''' <summary>
    ''' Shared cursor over the (Setos, Smon) rows; Load opens it, the Next and Previous buttons move
    ''' it, and FormClosing closes it.
    ''' </summary>
    Dim SymRslt As New ADODB.Recordset

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Close()
        Dispose()
    End Sub

    Private Sub ErgAnal_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SymRslt.Close()
        SymRslt = Nothing
    End Sub

    ''' <summary>
    ''' Escape closes the form, PageUp steps to the previous period and PageDown (Keys.Next) steps
    ''' to the next one, each by calling the button handler directly.
    ''' </summary>
    Private Sub ErgAnal_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.PageUp
                eventArgs.Handled = True
                PrevBut_Click(PrevBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.Next
                eventArgs.Handled = True
                NextBut_Click(NextBut, New System.EventArgs())
        End Select
    End Sub

    Private Sub ErgAnal_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CountCtrls(Me, FldCnt)
        FixColors(Me)
        Me.Top = ((MainClHei - Me.Height) / 2)
        Me.Left = ((MainClWid - Me.Width) / 2)
        For I = 0 To 29
            EpiLekt(I).Text = ErgDt.EsymbEpiLekt(I).Text
        Next
        ' Single quotes are doubled so the codes stay inside their SQL literals. A keyset cursor
        ' supports RecordCount and backward moves, which the loop below and PrevBut need.
        SymRslt.Open("Select Setos,Smon From Symb Where Scode='" & Replace(ErgKin.Kscode, "'", "''") & "' And Spin='" & Replace(ErgKin.Kspin, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If SymRslt.RecordCount > 0 Then
            SymRslt.MoveLast()
            Do
                ' Walks back from the last row and stops at the first row whose year is below
                ' Ksetos, or whose year equals Ksetos and whose month is at most Ksmon. If no row
                ' matches, the cursor is left on BOF.
                If SymRslt.Fields(0).Value < ErgKin.Ksetos OrElse (SymRslt.Fields(0).Value = ErgKin.Ksetos AndAlso SymRslt.Fields(1).Value <= ErgKin.Ksmon) Then Exit Do
                SymRslt.MovePrevious()
                If SymRslt.BOF Then Exit Do
            Loop
        End If
        SymLekt.Text = "Ετος/Μήνας Σύμβασης:" & ErgKin.Ksetos & "/" & ErgKin.Ksmon
        CalcApod()
	End Sub
	''' <summary>
	''' Amounts are integer hundredths and are divided by 100 only for display. The first pass
	''' builds FullApod from the base amount plus or minus each checked item. The second pass prices
	''' the Υ items as percentages of that total and does not add them to it.
	''' </summary>
	Private Sub CalcApod()
        Dim PosoApod As Integer
        ' The base is the contract's item 0 only when that item is checked and larger than
        ' IergApod; otherwise IergApod is used.
        If ErgDt.EsEpid(0).CheckState = System.Windows.Forms.CheckState.Checked And ErgKin.Ksepidomata(0) > ErgKin.IergApod Then
            Poso(0).Text = Format(ErgKin.Ksepidomata(0) / 100, "###,##0.00")
            PosoApod = ErgKin.Ksepidomata(0)
        Else
            Poso(0).Text = Format(ErgKin.IergApod / 100, "###,##0.00")
            PosoApod = ErgKin.IergApod
        End If
        Dim FullApod As Integer = PosoApod
        Dim I As Byte
        For I = 1 To 28
            If ErgDt.EsEpid(I).CheckState = System.Windows.Forms.CheckState.Checked Then
                Select Case Mid(ErgKin.Kstype, I + 1, 1)
                    Case "Α", "Δ", "Σ", "Τ"
                        Poso(I).Text = Format(ErgKin.Ksepidomata(I) / 100, "###,##0.00")
                        FullApod = FullApod + ErgKin.Ksepidomata(I)
                    Case "Π", "Μ", "Ρ" 'Ποσοστό Πάγιων Αποδοχών
                        If ErgDt.EsYpol(I).CheckState = System.Windows.Forms.CheckState.Checked Then
                            Poso(I).Text = Format(ErgKin.Ksepidomata(I) / 100, "###,##0.00")
                            FullApod = FullApod + ErgKin.Ksepidomata(I)
                        Else
                            ' Scales the contract amount by base/item 0. For example, 5000 ×
                            ' 120000/100000 = 6000, shown as 60.00.
                            Poso(I).Text = Format(RoundNum(ErgKin.Ksepidomata(I) / ErgKin.Ksepidomata(0) * PosoApod, 0) / 100, "###,##0.00")
                            FullApod = FullApod + RoundNum(ErgKin.Ksepidomata(I) / ErgKin.Ksepidomata(0) * PosoApod, 0)
                        End If
                    Case "Ξ"
                        If ErgDt.EsYpol(I).CheckState = System.Windows.Forms.CheckState.Checked Then
                            Poso(I).Text = Format((ErgKin.Ksepidomata(I) * -1) / 100, "###,##0.00")
                            FullApod = FullApod - ErgKin.Ksepidomata(I)
                        Else
                            Poso(I).Text = Format(RoundNum(ErgKin.Ksepidomata(I) * -1 / ErgKin.Ksepidomata(0) * PosoApod, 0) / 100, "###,##0.00")
                            FullApod = FullApod - RoundNum(ErgKin.Ksepidomata(I) / ErgKin.Ksepidomata(0) * PosoApod, 0)
                        End If
                End Select
            End If
        Next
        For I = 1 To 28
            If ErgDt.EsEpid(I).CheckState = System.Windows.Forms.CheckState.Checked And Mid(ErgKin.Kstype, I + 1, 1) = "Υ" Then
                ' The item holds a percentage times 100. For example, FullApod 200000 with value
                ' 250 gives 200000 × 2.5/100 = 5000, shown as 50.00.
                Poso(I).Text = Format(RoundNum(FullApod * (ErgKin.Ksepidomata(I) / 100) / 100, 0) / 100, "###,##0.00")
            End If
        Next
	End Sub

    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        SymRslt.MoveNext()
        ' Stepping past the end falls back to the last row, so the cursor never stays on EOF.
        If SymRslt.EOF Then SymRslt.MoveLast()
        ErgKin.Ksetos = SymRslt.Fields(0).Value
        ErgKin.Ksmon = SymRslt.Fields(1).Value
        SymLekt.Text = "Ετος/Μήνας Σύμβασης:" & ErgKin.Ksetos & "/" & ErgKin.Ksmon
        LoadKinSymb(ErgKin, False, False, True, False)
        CalcApod()
    End Sub

    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        SymRslt.MovePrevious()
        ' Stepping before the start falls back to the first row.
        If SymRslt.BOF Then SymRslt.MoveFirst()
        ErgKin.Ksetos = SymRslt.Fields(0).Value
        ErgKin.Ksmon = SymRslt.Fields(1).Value
        SymLekt.Text = "Ετος/Μήνας Σύμβασης:" & ErgKin.Ksetos & "/" & ErgKin.Ksmon
        LoadKinSymb(ErgKin, False, False, True, False)
        CalcApod()
	End Sub
End Class
