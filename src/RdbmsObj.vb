' A small fixed-size progress window with a label above a progress bar, no control box and no
' minimize or maximize buttons, shown at a fixed manual screen position. It also holds an ADODB
' connection and recordset created with the form, plus row counters and a SQL string, for the
' class's other code.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Drawing.Bitmap
Imports ADODB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RdbmsObj
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Both ADODB objects are built eagerly by As New when the form is constructed, and the Dispose
    ''' below does not close them.
    ''' </summary>
    Private LoadCon As New ADODB.Connection
    Private LoadRslt As New ADODB.Recordset
    Private Rowcnt As Integer
    Private RowNo As Integer
    Private Sql As String
    ''' <summary>
    ''' As a Byte this holds only 0 to 255, so counting past 255 raises an overflow.
    ''' </summary>
    Private I As Byte
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' When Disposing is False, the call comes from finalization and managed components,
		' including the tooltip in the container, are left alone.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Progbar As System.Windows.Forms.ProgressBar
	Public WithEvents Lbl As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Progbar = New System.Windows.Forms.ProgressBar
        Me.Lbl = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Progbar
        '
        Me.Progbar.Location = New System.Drawing.Point(3, 25)
        Me.Progbar.Name = "Progbar"
        Me.Progbar.Size = New System.Drawing.Size(367, 20)
        Me.Progbar.TabIndex = 1
        '
        'Lbl
        '
        Me.Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.Location = New System.Drawing.Point(3, 4)
        Me.Lbl.Name = "Lbl"
        Me.Lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl.Size = New System.Drawing.Size(365, 18)
        Me.Lbl.TabIndex = 0
        '
        'RdbmsObj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(372, 46)
        Me.ControlBox = False
        Me.Controls.Add(Me.Progbar)
        Me.Controls.Add(Me.Lbl)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RdbmsObj"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Δημιουργία Βάσης Δεδομένων"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
