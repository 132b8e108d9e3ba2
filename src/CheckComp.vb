' A child window of Main lets the user enter a from-company code, a to-company code and a
' ten-character mask. When the cursor leaves a code field, the code is looked up in the Company
' table over MisCon and the matching name is shown in the label beside it. When it leaves the mask
' field, the mask is trimmed and padded with asterisks. Closing the form by any route sets CompSel
' to True and releases Rslt.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CheckComp
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Ccode0 As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode1 As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode2 As System.Windows.Forms.TextBox
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Cepon0 As System.Windows.Forms.Label
	Public WithEvents Cepon1 As System.Windows.Forms.Label
	''' <summary>
	''' The three code boxes are registered at indices 0 to 2, and each handler calls GetIndex to
	''' learn which box raised the event. Indices 0 and 1 hold company codes and index 2 holds the
	''' mask.
	''' </summary>
	Public WithEvents Ccode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	''' <summary>
	''' Only indices 0 and 1 exist here, so only the two company-code fields have a name label; the
	''' mask has none.
	''' </summary>
	Public WithEvents Cepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton

	Dim Rslt As New ADODB.Recordset
	Dim KeyPr As Short
	Dim I, FldCnt As Short
	Dim J As Byte
	Dim Prt As New Lbprint
	Dim ErrFnd As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' The parent is set before Main is shown, so the form opens inside Main's MDI area.
        Me.MdiParent = Main
        Main.Show()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CheckComp))
            Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
            Me.Ccode0 = New System.Windows.Forms.TextBox()
            Me.Find0 = New System.Windows.Forms.PictureBox()
            Me.Ccode1 = New System.Windows.Forms.TextBox()
            Me.Find1 = New System.Windows.Forms.PictureBox()
            Me.Ccode2 = New System.Windows.Forms.TextBox()
            Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
            Me.Tools = New System.Windows.Forms.ToolStrip()
            Me.Button1 = New System.Windows.Forms.ToolStripButton()
            Me.Button2 = New System.Windows.Forms.ToolStripButton()
            Me.Button3 = New System.Windows.Forms.ToolStripButton()
            Me.Lbl0 = New System.Windows.Forms.Label()
            Me.Lbl1 = New System.Windows.Forms.Label()
            Me.Lbl2 = New System.Windows.Forms.Label()
            Me.Cepon0 = New System.Windows.Forms.Label()
            Me.Cepon1 = New System.Windows.Forms.Label()
            Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
            Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
            Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
            Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
            CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Tools.SuspendLayout()
            CType(Me.Ccode, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Cepon, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'Ccode0
            '
            Me.Ccode0.AcceptsReturn = True
            Me.Ccode0.BackColor = System.Drawing.SystemColors.Window
            Me.Ccode0.BorderStyle = System.Windows.Forms.BorderStyle.None
            Me.Ccode0.Cursor = System.Windows.Forms.Cursors.IBeam
            Me.Ccode0.ForeColor = System.Drawing.SystemColors.WindowText
            Me.Ccode.SetIndex(Me.Ccode0, CType(0, Short))
            Me.Ccode0.Location = New System.Drawing.Point(174, 45)
            Me.Ccode0.MaxLength = 10
            Me.Ccode0.Name = "Ccode0"
            Me.Ccode0.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.Ccode0.Size = New System.Drawing.Size(99, 15)
            Me.Ccode0.TabIndex = 0
            '
            'Find0
            '
            Me.Find0.BackColor = System.Drawing.SystemColors.Control
            Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
            Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
            Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
            Me.Find.SetIndex(Me.Find0, CType(0, Short))
            Me.Find0.Location = New System.Drawing.Point(155, 45)
            Me.Find0.Name = "Find0"
            Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.Find0.Size = New System.Drawing.Size(16, 16)
            Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
            Me.Find0.TabIndex = 4
            Me.Find0.TabStop = False
            '
            'Ccode1
            '
            Me.Ccode1.AcceptsReturn = True
            Me.Ccode1.BackColor = System.Drawing.SystemColors.Window
            Me.Ccode1.BorderStyle = System.Windows.Forms.BorderStyle.None
            Me.Ccode1.Cursor = System.Windows.Forms.Cursors.IBeam
            Me.Ccode1.ForeColor = System.Drawing.SystemColors.WindowText
            Me.Ccode.SetIndex(Me.Ccode1, CType(1, Short))
            Me.Ccode1.Location = New System.Drawing.Point(174, 66)
            Me.Ccode1.MaxLength = 10
            Me.Ccode1.Name = "Ccode1"
            Me.Ccode1.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.Ccode1.Size = New System.Drawing.Size(99, 15)
            Me.Ccode1.TabIndex = 1
            '
            'Find1
            '
            Me.Find1.BackColor = System.Drawing.SystemColors.Control
            Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
            Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
            Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
            Me.Find.SetIndex(Me.Find1, CType(1, Short))
            Me.Find1.Location = New System.Drawing.Point(155, 66)
            Me.Find1.Name = "Find1"
            Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.Find1.Size = New System.Drawing.Size(16, 16)
            Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
            Me.Find1.TabIndex = 3
            Me.Find1.TabStop = False
            '
            'Ccode2
            '
            Me.Ccode2.AcceptsReturn = True
            Me.Ccode2.BackColor = System.Drawing.SystemColors.Window
            Me.Ccode2.BorderStyle = System.Windows.Forms.BorderStyle.None
            Me.Ccode2.Cursor = System.Windows.Forms.Cursors.IBeam
            Me.Ccode2.ForeColor = System.Drawing.SystemColors.WindowText
            Me.Ccode.SetIndex(Me.Ccode2, CType(2, Short))
            Me.Ccode2.Location = New System.Drawing.Point(174, 87)
            Me.Ccode2.MaxLength = 10
            Me.Ccode2.Name = "Ccode2"
            Me.Ccode2.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.Ccode2.Size = New System.Drawing.Size(99, 15)
            Me.Ccode2.TabIndex = 2
            '
            'ImgLst
            '
            Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
            Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
            Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
            '
            'Tools
            '
            Me.Tools.ImageList = Me.ImgLst
            Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
            Me.Tools.Location = New System.Drawing.Point(0, 0)
            Me.Tools.Name = "Tools"
            Me.Tools.Size = New System.Drawing.Size(673, 25)
            Me.Tools.TabIndex = 5
            '
            'Button1
            '
            Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
            Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
            Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.Button1.Name = "Button1"
            Me.Button1.Size = New System.Drawing.Size(23, 22)
            Me.Button1.Text = "ToolStripButton1"
            Me.Button1.ToolTipText = "Οθόνη"
            '
            'Button2
            '
            Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
            Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
            Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.Button2.Name = "Button2"
            Me.Button2.Size = New System.Drawing.Size(23, 22)
            Me.Button2.Text = "ToolStripButton2"
            Me.Button2.ToolTipText = "Εκτυπωτής"
            '
            'Button3
            '
            Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
            Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
            Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.Button3.Name = "Button3"
            Me.Button3.Size = New System.Drawing.Size(23, 22)
            Me.Button3.Text = "ToolStripButton3"
            Me.Button3.ToolTipText = "Εξοδος"
            '
            'Lbl0
            '
            Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
            Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
            Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
            Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
            Me.Lbl0.Location = New System.Drawing.Point(3, 45)
            Me.Lbl0.Name = "Lbl0"
            Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.Lbl0.Size = New System.Drawing.Size(149, 18)
            Me.Lbl0.TabIndex = 10
            Me.Lbl0.Text = "Από Εταιρεία:"
            '
            'Lbl1
            '
            Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
            Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
            Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
            Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
            Me.Lbl1.Location = New System.Drawing.Point(3, 66)
            Me.Lbl1.Name = "Lbl1"
            Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.Lbl1.Size = New System.Drawing.Size(149, 18)
            Me.Lbl1.TabIndex = 9
            Me.Lbl1.Text = "Έως Εταιρεία:"
            '
            'Lbl2
            '
            Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
            Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
            Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
            Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
            Me.Lbl2.Location = New System.Drawing.Point(3, 87)
            Me.Lbl2.Name = "Lbl2"
            Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.Lbl2.Size = New System.Drawing.Size(149, 18)
            Me.Lbl2.TabIndex = 8
            Me.Lbl2.Text = "Μάσκα:"
            '
            'Cepon0
            '
            Me.Cepon0.BackColor = System.Drawing.SystemColors.Window
            Me.Cepon0.Cursor = System.Windows.Forms.Cursors.Default
            Me.Cepon0.ForeColor = System.Drawing.SystemColors.WindowText
            Me.Cepon.SetIndex(Me.Cepon0, CType(0, Short))
            Me.Cepon0.Location = New System.Drawing.Point(276, 45)
            Me.Cepon0.Name = "Cepon0"
            Me.Cepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.Cepon0.Size = New System.Drawing.Size(393, 18)
            Me.Cepon0.TabIndex = 7
            '
            'Cepon1
            '
            Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
            Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
            Me.Cepon1.ForeColor = System.Drawing.SystemColors.WindowText
            Me.Cepon.SetIndex(Me.Cepon1, CType(1, Short))
            Me.Cepon1.Location = New System.Drawing.Point(276, 66)
            Me.Cepon1.Name = "Cepon1"
            Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.Cepon1.Size = New System.Drawing.Size(393, 18)
            Me.Cepon1.TabIndex = 6
            '
            'CheckComp
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.BackColor = System.Drawing.SystemColors.Control
            Me.ClientSize = New System.Drawing.Size(673, 106)
            Me.Controls.Add(Me.Ccode0)
            Me.Controls.Add(Me.Find0)
            Me.Controls.Add(Me.Ccode1)
            Me.Controls.Add(Me.Find1)
            Me.Controls.Add(Me.Ccode2)
            Me.Controls.Add(Me.Tools)
            Me.Controls.Add(Me.Lbl0)
            Me.Controls.Add(Me.Lbl1)
            Me.Controls.Add(Me.Lbl2)
            Me.Controls.Add(Me.Cepon0)
            Me.Controls.Add(Me.Cepon1)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.KeyPreview = True
            Me.Location = New System.Drawing.Point(3, 22)
            Me.MaximizeBox = False
            Me.Name = "CheckComp"
            Me.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
            Me.Text = "Έλεγχος Αρχείων Εφαρμογής"
            CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.Tools.ResumeLayout(False)
            Me.Tools.PerformLayout()
            CType(Me.Ccode, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Cepon, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

    End Sub

	Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
		Dim Index As Short = Ccode.GetIndex(eventSender)
		' Only the mask field selects its whole text on entry, so typing replaces the padded
		' asterisks.
		If Index = 2 Then
			Ccode(2).SelectionStart = 0
			' MaxLength is 10, so the selection covers the whole field.
			Ccode(2).SelectionLength = Ccode(2).MaxLength
		End If
	End Sub
	
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		Dim Index As Short = Ccode.GetIndex(eventSender)
		' A new recordset is created for each Leave event; only the company-code branch opens and
		' closes it.
		Dim Lrs As New ADODB.Recordset
		Select Case Index
			Case 0, 1
				' A blank code clears the name and skips the database lookup.
				If Trim(Ccode(Index).Text) = "" Then
					Cepon(Index).Text = ""
					Exit Sub
				End If
				' Quotes are doubled so a code containing an apostrophe stays inside the SQL
				' literal. A keyset cursor makes RecordCount a real count; a forward-only
				' cursor would report -1.
				Lrs.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				' If the code matches several rows, the name comes from the first row returned.
				If Lrs.RecordCount > 0 Then
					Cepon(Index).Text = Lrs.Fields(0).Value
				Else
					' An unknown code is cleared with its name, so the field never keeps a code
					' without a matching company.
					Ccode(Index).Text = ""
					Cepon(Index).Text = ""
				End If
				Lrs.Close()
			Case 2
				' Trimming first keeps trailing spaces out of the length count, so "AB " is padded
				' like "AB". A full ten-character mask gets StrDup of zero, which adds nothing.
				Ccode(2).Text = Trim(Ccode(2).Text)
				' Pads the mask with "*" up to the 10-character MaxLength, e.g. "AB" becomes
				' "AB********" and an empty mask becomes ten asterisks.
				Ccode(2).Text = Ccode(2).Text & StrDup(10 - Len(Ccode(2).Text), "*")
		End Select
	End Sub

	Private Sub CheckComp_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Runs on every close, including through Exodos.
		CompSel = True
		' Dropping the reference lets the form-level recordset go once the form has closed.
		Rslt = Nothing
	End Sub

	Private Sub Exodos()
		Me.Close()
	End Sub
End Class
