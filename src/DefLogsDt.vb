' Declares one part of a Windows Forms class that runs as an MDI child: its fields, constructor,
' disposal and control declarations. The constructor builds the controls, attaches the form to
' Main as its MDI parent and then shows Main. The controls are three buttons plus numbered rows,
' each made of labels, code and log text boxes and a picture box. A single ADO recordset is held
' as a form-level field, so any member of the class can share it.
Imports ADODB

Partial Public Class DefLogsDt
    Inherits System.Windows.Forms.Form

#Region "Def Vars"
    ''' <summary>
    ''' Created together with the form instance and kept as long as the form exists, so every member
    ''' of the class works against this one recordset object.
    ''' </summary>
    Dim AdoRslt As New ADODB.RecordsetClass
#End Region

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' Base Form construction must finish before any controls are created or any form
        ' properties are set.
        MyBase.New()

        'This call is required by the designer.
        InitializeComponent()
        ' WinForms throws an ArgumentException here unless the assigned form has IsMdiContainer
        ' set to True, so Main must already be configured as an MDI container.
        Me.MdiParent = Main
        ' Calling Show on an already visible form has no effect, so opening this form several
        ' times leaves Main as it is.
        Main.Show()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True when the call comes from Dispose() and False when it comes from the
        ' finalizer; managed components are released only in the first case.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs in both cases, so the base class can release its window handle and its child
        ' controls.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' Because these are WithEvents fields, Handles clauses in any part of this partial class can
    ''' bind to the controls' events. The fields stay Nothing until InitializeComponent has run.
    ''' </summary>
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents DelBut As System.Windows.Forms.Button
    ''' <summary>
    ''' Labels numbered 0 to 19, with Lbl40 declared among them; the numeric suffix ties each label
    ''' to the row of the same number.
    ''' </summary>
    Public WithEvents LtamLekt19 As System.Windows.Forms.Label
    Public WithEvents LtamLekt18 As System.Windows.Forms.Label
    Public WithEvents LtamLekt17 As System.Windows.Forms.Label
    Public WithEvents LtamLekt16 As System.Windows.Forms.Label
    Public WithEvents LtamLekt15 As System.Windows.Forms.Label
    Public WithEvents LtamLekt14 As System.Windows.Forms.Label
    Public WithEvents LtamLekt13 As System.Windows.Forms.Label
    Public WithEvents LtamLekt12 As System.Windows.Forms.Label
    Public WithEvents LtamLekt11 As System.Windows.Forms.Label
    Public WithEvents LtamLekt10 As System.Windows.Forms.Label
    Public WithEvents LtamLekt9 As System.Windows.Forms.Label
    Public WithEvents LtamLekt8 As System.Windows.Forms.Label
    Public WithEvents LtamLekt7 As System.Windows.Forms.Label
    Public WithEvents LtamLekt6 As System.Windows.Forms.Label
    Public WithEvents LtamLekt5 As System.Windows.Forms.Label
    Public WithEvents LtamLekt4 As System.Windows.Forms.Label
    Public WithEvents LtamLekt3 As System.Windows.Forms.Label
    Public WithEvents LtamLekt2 As System.Windows.Forms.Label
    Public WithEvents LtamLekt1 As System.Windows.Forms.Label
    Public WithEvents Lbl40 As System.Windows.Forms.Label
    Public WithEvents LtamLekt0 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared in interleaved order, so match controls by their numeric suffix, not by position:
    ''' LtamCodN, LtamLogN and FindN all belong to row N.
    ''' </summary>
    Public WithEvents LtamCod19 As System.Windows.Forms.TextBox
    Public WithEvents Find19 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog19 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod18 As System.Windows.Forms.TextBox
    Public WithEvents Find18 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog18 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod17 As System.Windows.Forms.TextBox
    Public WithEvents Find17 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog17 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod16 As System.Windows.Forms.TextBox
    Public WithEvents Find16 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog16 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod15 As System.Windows.Forms.TextBox
    Public WithEvents Find15 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog15 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod14 As System.Windows.Forms.TextBox
    Public WithEvents Find14 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog14 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod13 As System.Windows.Forms.TextBox
    Public WithEvents Find13 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog13 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod12 As System.Windows.Forms.TextBox
    Public WithEvents Find12 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog12 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod11 As System.Windows.Forms.TextBox
    Public WithEvents Find11 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog11 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod10 As System.Windows.Forms.TextBox
    Public WithEvents Find9 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog10 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog9 As System.Windows.Forms.TextBox
    Public WithEvents Find8 As System.Windows.Forms.PictureBox
    Public WithEvents LtamCod9 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog8 As System.Windows.Forms.TextBox
    Public WithEvents Find7 As System.Windows.Forms.PictureBox
    Public WithEvents LtamCod8 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog7 As System.Windows.Forms.TextBox
    Public WithEvents Find6 As System.Windows.Forms.PictureBox
    Public WithEvents LtamCod7 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog6 As System.Windows.Forms.TextBox
    Public WithEvents Find5 As System.Windows.Forms.PictureBox
    Public WithEvents LtamCod6 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog5 As System.Windows.Forms.TextBox
    Public WithEvents Find4 As System.Windows.Forms.PictureBox
    Public WithEvents LtamCod5 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog4 As System.Windows.Forms.TextBox
    Public WithEvents Find3 As System.Windows.Forms.PictureBox
    Public WithEvents LtamCod4 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog3 As System.Windows.Forms.TextBox
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    Public WithEvents LtamCod3 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog2 As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
End Class
