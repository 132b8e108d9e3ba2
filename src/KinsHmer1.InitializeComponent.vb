Option Strict Off
Option Explicit On
Partial Public Class KinsHmer1
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KinsHmer1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.SaveBut = New System.Windows.Forms.Button
		Me.PrtBut = New System.Windows.Forms.Button
		Me.Xapus = New System.Windows.Forms.TextBox
		Me.XnyxtArg = New System.Windows.Forms.TextBox
		Me.Xargies = New System.Windows.Forms.TextBox
		Me.Xnyxt = New System.Windows.Forms.TextBox
		Me.XyperErg = New System.Windows.Forms.TextBox
		Me.Xepipl = New System.Windows.Forms.TextBox
		Me.Xyper = New System.Windows.Forms.TextBox
		Me.Week = New System.Windows.Forms.TextBox
		Me.Penth = New System.Windows.Forms.CheckBox
		Me.Plhres = New System.Windows.Forms.CheckBox
		Me.Full = New System.Windows.Forms.CheckBox
		Me.ExitBut = New System.Windows.Forms.Button
		Me.Zerobut = New System.Windows.Forms.Button
		Me.Xora130 = New System.Windows.Forms.TextBox
		Me.Xora230 = New System.Windows.Forms.TextBox
		Me.Xora330 = New System.Windows.Forms.TextBox
		Me.Xora430 = New System.Windows.Forms.TextBox
		Me.Xora129 = New System.Windows.Forms.TextBox
		Me.Xora229 = New System.Windows.Forms.TextBox
		Me.Xora329 = New System.Windows.Forms.TextBox
		Me.Xora429 = New System.Windows.Forms.TextBox
		Me.Xora128 = New System.Windows.Forms.TextBox
		Me.Xora228 = New System.Windows.Forms.TextBox
		Me.Xora328 = New System.Windows.Forms.TextBox
		Me.Xora428 = New System.Windows.Forms.TextBox
		Me.Xora127 = New System.Windows.Forms.TextBox
		Me.Xora227 = New System.Windows.Forms.TextBox
		Me.Xora327 = New System.Windows.Forms.TextBox
		Me.Xora427 = New System.Windows.Forms.TextBox
		Me.Xora126 = New System.Windows.Forms.TextBox
		Me.Xora226 = New System.Windows.Forms.TextBox
		Me.Xora326 = New System.Windows.Forms.TextBox
		Me.Xora426 = New System.Windows.Forms.TextBox
		Me.Xora125 = New System.Windows.Forms.TextBox
		Me.Xora225 = New System.Windows.Forms.TextBox
		Me.Xora325 = New System.Windows.Forms.TextBox
		Me.Xora425 = New System.Windows.Forms.TextBox
		Me.Xora124 = New System.Windows.Forms.TextBox
		Me.Xora224 = New System.Windows.Forms.TextBox
		Me.Xora324 = New System.Windows.Forms.TextBox
		Me.Xora424 = New System.Windows.Forms.TextBox
		Me.Xora123 = New System.Windows.Forms.TextBox
		Me.Xora223 = New System.Windows.Forms.TextBox
		Me.Xora323 = New System.Windows.Forms.TextBox
		Me.Xora423 = New System.Windows.Forms.TextBox
		Me.Xora122 = New System.Windows.Forms.TextBox
		Me.Xora222 = New System.Windows.Forms.TextBox
		Me.Xora322 = New System.Windows.Forms.TextBox
		Me.Xora422 = New System.Windows.Forms.TextBox
		Me.Xora121 = New System.Windows.Forms.TextBox
		Me.Xora221 = New System.Windows.Forms.TextBox
		Me.Xora321 = New System.Windows.Forms.TextBox
		Me.Xora421 = New System.Windows.Forms.TextBox
		Me.Xora120 = New System.Windows.Forms.TextBox
		Me.Xora220 = New System.Windows.Forms.TextBox
		Me.Xora320 = New System.Windows.Forms.TextBox
		Me.Xora420 = New System.Windows.Forms.TextBox
		Me.Xora119 = New System.Windows.Forms.TextBox
		Me.Xora219 = New System.Windows.Forms.TextBox
		Me.Xora319 = New System.Windows.Forms.TextBox
		Me.Xora419 = New System.Windows.Forms.TextBox
		Me.Xora118 = New System.Windows.Forms.TextBox
		Me.Xora218 = New System.Windows.Forms.TextBox
		Me.Xora318 = New System.Windows.Forms.TextBox
		Me.Xora418 = New System.Windows.Forms.TextBox
		Me.Xora117 = New System.Windows.Forms.TextBox
		Me.Xora217 = New System.Windows.Forms.TextBox
		Me.Xora317 = New System.Windows.Forms.TextBox
		Me.Xora417 = New System.Windows.Forms.TextBox
		Me.Xora116 = New System.Windows.Forms.TextBox
		Me.Xora216 = New System.Windows.Forms.TextBox
		Me.Xora316 = New System.Windows.Forms.TextBox
		Me.Xora416 = New System.Windows.Forms.TextBox
		Me.Xora115 = New System.Windows.Forms.TextBox
		Me.Xora215 = New System.Windows.Forms.TextBox
		Me.Xora315 = New System.Windows.Forms.TextBox
		Me.Xora415 = New System.Windows.Forms.TextBox
		Me.Xora114 = New System.Windows.Forms.TextBox
		Me.Xora214 = New System.Windows.Forms.TextBox
		Me.Xora314 = New System.Windows.Forms.TextBox
		Me.Xora414 = New System.Windows.Forms.TextBox
		Me.Xora113 = New System.Windows.Forms.TextBox
		Me.Xora213 = New System.Windows.Forms.TextBox
		Me.Xora313 = New System.Windows.Forms.TextBox
		Me.Xora413 = New System.Windows.Forms.TextBox
		Me.Xora112 = New System.Windows.Forms.TextBox
		Me.Xora212 = New System.Windows.Forms.TextBox
		Me.Xora312 = New System.Windows.Forms.TextBox
		Me.Xora412 = New System.Windows.Forms.TextBox
		Me.Xora111 = New System.Windows.Forms.TextBox
		Me.Xora211 = New System.Windows.Forms.TextBox
		Me.Xora311 = New System.Windows.Forms.TextBox
		Me.Xora411 = New System.Windows.Forms.TextBox
		Me.Xora110 = New System.Windows.Forms.TextBox
		Me.Xora210 = New System.Windows.Forms.TextBox
		Me.Xora310 = New System.Windows.Forms.TextBox
		Me.Xora410 = New System.Windows.Forms.TextBox
		Me.Xora19 = New System.Windows.Forms.TextBox
		Me.Xora29 = New System.Windows.Forms.TextBox
		Me.Xora39 = New System.Windows.Forms.TextBox
		Me.Xora49 = New System.Windows.Forms.TextBox
		Me.Xora18 = New System.Windows.Forms.TextBox
		Me.Xora28 = New System.Windows.Forms.TextBox
		Me.Xora38 = New System.Windows.Forms.TextBox
		Me.Xora48 = New System.Windows.Forms.TextBox
		Me.Xora17 = New System.Windows.Forms.TextBox
		Me.Xora27 = New System.Windows.Forms.TextBox
		Me.Xora37 = New System.Windows.Forms.TextBox
		Me.Xora47 = New System.Windows.Forms.TextBox
		Me.Xora16 = New System.Windows.Forms.TextBox
		Me.Xora26 = New System.Windows.Forms.TextBox
		Me.Xora36 = New System.Windows.Forms.TextBox
		Me.Xora46 = New System.Windows.Forms.TextBox
		Me.Xora15 = New System.Windows.Forms.TextBox
		Me.Xora25 = New System.Windows.Forms.TextBox
		Me.Xora35 = New System.Windows.Forms.TextBox
		Me.Xora45 = New System.Windows.Forms.TextBox
		Me.Xora14 = New System.Windows.Forms.TextBox
		Me.Xora24 = New System.Windows.Forms.TextBox
		Me.Xora34 = New System.Windows.Forms.TextBox
		Me.Xora44 = New System.Windows.Forms.TextBox
		Me.Xora13 = New System.Windows.Forms.TextBox
		Me.Xora23 = New System.Windows.Forms.TextBox
		Me.Xora33 = New System.Windows.Forms.TextBox
		Me.Xora43 = New System.Windows.Forms.TextBox
		Me.Xora12 = New System.Windows.Forms.TextBox
		Me.Xora22 = New System.Windows.Forms.TextBox
		Me.Xora32 = New System.Windows.Forms.TextBox
		Me.Xora42 = New System.Windows.Forms.TextBox
		Me.Xora11 = New System.Windows.Forms.TextBox
		Me.Xora21 = New System.Windows.Forms.TextBox
		Me.Xora31 = New System.Windows.Forms.TextBox
		Me.Xora41 = New System.Windows.Forms.TextBox
		Me.Xora10 = New System.Windows.Forms.TextBox
		Me.Xora20 = New System.Windows.Forms.TextBox
		Me.Xora30 = New System.Windows.Forms.TextBox
		Me.Xora40 = New System.Windows.Forms.TextBox
		Me.Xhmer30 = New System.Windows.Forms.CheckBox
		Me.Xhmer29 = New System.Windows.Forms.CheckBox
		Me.Xhmer28 = New System.Windows.Forms.CheckBox
		Me.Xhmer27 = New System.Windows.Forms.CheckBox
		Me.Xhmer26 = New System.Windows.Forms.CheckBox
		Me.Xhmer25 = New System.Windows.Forms.CheckBox
		Me.Xhmer24 = New System.Windows.Forms.CheckBox
		Me.Xhmer23 = New System.Windows.Forms.CheckBox
		Me.Xhmer22 = New System.Windows.Forms.CheckBox
		Me.Xhmer21 = New System.Windows.Forms.CheckBox
		Me.Xhmer20 = New System.Windows.Forms.CheckBox
		Me.Xhmer19 = New System.Windows.Forms.CheckBox
		Me.Xhmer18 = New System.Windows.Forms.CheckBox
		Me.Xhmer17 = New System.Windows.Forms.CheckBox
		Me.Xhmer16 = New System.Windows.Forms.CheckBox
		Me.Xhmer15 = New System.Windows.Forms.CheckBox
		Me.Xhmer14 = New System.Windows.Forms.CheckBox
		Me.Xhmer13 = New System.Windows.Forms.CheckBox
		Me.Xhmer12 = New System.Windows.Forms.CheckBox
		Me.Xhmer11 = New System.Windows.Forms.CheckBox
		Me.Xhmer10 = New System.Windows.Forms.CheckBox
		Me.Xhmer9 = New System.Windows.Forms.CheckBox
		Me.Xhmer8 = New System.Windows.Forms.CheckBox
		Me.Xhmer7 = New System.Windows.Forms.CheckBox
		Me.Xhmer6 = New System.Windows.Forms.CheckBox
		Me.Xhmer5 = New System.Windows.Forms.CheckBox
		Me.Xhmer4 = New System.Windows.Forms.CheckBox
		Me.Xhmer3 = New System.Windows.Forms.CheckBox
		Me.Xhmer2 = New System.Windows.Forms.CheckBox
		Me.Xhmer1 = New System.Windows.Forms.CheckBox
		Me.Xhmer0 = New System.Windows.Forms.CheckBox
		Me.ComDlg = New System.Windows.Forms.PrintDialog
		Me.DetLbl = New System.Windows.Forms.Label
		Me.Lbl7 = New System.Windows.Forms.Label
		Me.Lbl6 = New System.Windows.Forms.Label
		Me.Lbl5 = New System.Windows.Forms.Label
		Me.Lbl4 = New System.Windows.Forms.Label
		Me.Lbl1 = New System.Windows.Forms.Label
		Me.Lbl2 = New System.Windows.Forms.Label
		Me.Lbl3 = New System.Windows.Forms.Label
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.ApotLbl = New System.Windows.Forms.Label
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Xhmer = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(components)
		Me.Xora1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Xora2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Xora3 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Xora4 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(components)
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Xhmer, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Xora1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Xora2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Xora3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Xora4, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
		Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SaveBut.Location = New System.Drawing.Point(3, 442)
		Me.SaveBut.Name = "SaveBut"
		Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SaveBut.Size = New System.Drawing.Size(82, 22)
		Me.SaveBut.TabIndex = 166
		Me.SaveBut.Text = "Αποδοχή"
		Me.SaveBut.UseVisualStyleBackColor = False
		Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
		Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrtBut.Location = New System.Drawing.Point(171, 442)
		Me.PrtBut.Name = "PrtBut"
		Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrtBut.Size = New System.Drawing.Size(82, 22)
		Me.PrtBut.TabIndex = 168
		Me.PrtBut.Text = "Εκτύπωση"
		Me.PrtBut.UseVisualStyleBackColor = False
		Me.Xapus.AcceptsReturn = True
		Me.Xapus.BackColor = System.Drawing.SystemColors.Window
		Me.Xapus.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xapus.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xapus.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xapus.Location = New System.Drawing.Point(306, 421)
		Me.Xapus.MaxLength = 5
		Me.Xapus.Name = "Xapus"
		Me.Xapus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xapus.Size = New System.Drawing.Size(50, 15)
		Me.Xapus.TabIndex = 162
		Me.Xapus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.XnyxtArg.AcceptsReturn = True
		Me.XnyxtArg.BackColor = System.Drawing.SystemColors.Window
		Me.XnyxtArg.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.XnyxtArg.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.XnyxtArg.ForeColor = System.Drawing.SystemColors.WindowText
		Me.XnyxtArg.Location = New System.Drawing.Point(510, 400)
		Me.XnyxtArg.MaxLength = 5
		Me.XnyxtArg.Name = "XnyxtArg"
		Me.XnyxtArg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.XnyxtArg.Size = New System.Drawing.Size(50, 15)
		Me.XnyxtArg.TabIndex = 165
		Me.XnyxtArg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Xargies.AcceptsReturn = True
		Me.Xargies.BackColor = System.Drawing.SystemColors.Window
		Me.Xargies.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xargies.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xargies.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xargies.Location = New System.Drawing.Point(510, 379)
		Me.Xargies.MaxLength = 5
		Me.Xargies.Name = "Xargies"
		Me.Xargies.ReadOnly = True
		Me.Xargies.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xargies.Size = New System.Drawing.Size(50, 15)
		Me.Xargies.TabIndex = 164
		Me.Xargies.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Xnyxt.AcceptsReturn = True
		Me.Xnyxt.BackColor = System.Drawing.SystemColors.Window
		Me.Xnyxt.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xnyxt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xnyxt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xnyxt.Location = New System.Drawing.Point(510, 358)
		Me.Xnyxt.MaxLength = 5
		Me.Xnyxt.Name = "Xnyxt"
		Me.Xnyxt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xnyxt.Size = New System.Drawing.Size(50, 15)
		Me.Xnyxt.TabIndex = 163
		Me.Xnyxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.XyperErg.AcceptsReturn = True
		Me.XyperErg.BackColor = System.Drawing.SystemColors.Window
		Me.XyperErg.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.XyperErg.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.XyperErg.ForeColor = System.Drawing.SystemColors.WindowText
		Me.XyperErg.Location = New System.Drawing.Point(306, 358)
		Me.XyperErg.MaxLength = 5
		Me.XyperErg.Name = "XyperErg"
		Me.XyperErg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.XyperErg.Size = New System.Drawing.Size(50, 15)
		Me.XyperErg.TabIndex = 159
		Me.XyperErg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Xepipl.AcceptsReturn = True
		Me.Xepipl.BackColor = System.Drawing.SystemColors.Window
		Me.Xepipl.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xepipl.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xepipl.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xepipl.Location = New System.Drawing.Point(306, 379)
		Me.Xepipl.MaxLength = 5
		Me.Xepipl.Name = "Xepipl"
		Me.Xepipl.ReadOnly = True
		Me.Xepipl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xepipl.Size = New System.Drawing.Size(50, 15)
		Me.Xepipl.TabIndex = 160
		Me.Xepipl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Xyper.AcceptsReturn = True
		Me.Xyper.BackColor = System.Drawing.SystemColors.Window
		Me.Xyper.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xyper.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xyper.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xyper.Location = New System.Drawing.Point(306, 400)
		Me.Xyper.MaxLength = 5
		Me.Xyper.Name = "Xyper"
		Me.Xyper.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xyper.Size = New System.Drawing.Size(50, 15)
		Me.Xyper.TabIndex = 161
		Me.Xyper.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Week.AcceptsReturn = True
		Me.Week.BackColor = System.Drawing.SystemColors.Window
		Me.Week.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Week.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Week.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Week.Location = New System.Drawing.Point(141, 421)
		Me.Week.MaxLength = 1
		Me.Week.Name = "Week"
		Me.Week.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Week.Size = New System.Drawing.Size(10, 15)
		Me.Week.TabIndex = 158
		Me.Week.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Penth.BackColor = System.Drawing.SystemColors.Control
		Me.Penth.Cursor = System.Windows.Forms.Cursors.Default
		Me.Penth.Enabled = False
		Me.Penth.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Penth.Location = New System.Drawing.Point(3, 400)
		Me.Penth.Name = "Penth"
		Me.Penth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Penth.Size = New System.Drawing.Size(134, 18)
		Me.Penth.TabIndex = 157
		Me.Penth.Text = "Πενθήμερος"
		Me.Penth.UseVisualStyleBackColor = False
		Me.Plhres.BackColor = System.Drawing.SystemColors.Control
		Me.Plhres.Cursor = System.Windows.Forms.Cursors.Default
		Me.Plhres.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Plhres.Location = New System.Drawing.Point(3, 379)
		Me.Plhres.Name = "Plhres"
		Me.Plhres.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Plhres.Size = New System.Drawing.Size(134, 18)
		Me.Plhres.TabIndex = 156
		Me.Plhres.Text = "Πλήρες Ωράριο"
		Me.Plhres.UseVisualStyleBackColor = False
		Me.Full.BackColor = System.Drawing.SystemColors.Control
		Me.Full.Cursor = System.Windows.Forms.Cursors.Default
		Me.Full.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Full.Location = New System.Drawing.Point(3, 358)
		Me.Full.Name = "Full"
		Me.Full.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Full.Size = New System.Drawing.Size(134, 18)
		Me.Full.TabIndex = 155
		Me.Full.Text = "Όλες Ημέρες"
		Me.Full.UseVisualStyleBackColor = False
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(255, 442)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
		Me.ExitBut.TabIndex = 169
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		Me.Zerobut.BackColor = System.Drawing.SystemColors.Control
		Me.Zerobut.Cursor = System.Windows.Forms.Cursors.Default
		Me.Zerobut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Zerobut.Location = New System.Drawing.Point(87, 442)
		Me.Zerobut.Name = "Zerobut"
		Me.Zerobut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Zerobut.Size = New System.Drawing.Size(82, 22)
		Me.Zerobut.TabIndex = 167
		Me.Zerobut.Text = "Μηδ/σμός"
		Me.Zerobut.UseVisualStyleBackColor = False
		Me.Xora130.AcceptsReturn = True
		Me.Xora130.BackColor = System.Drawing.SystemColors.Window
		Me.Xora130.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora130.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora130.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora130, CType(30, Short))
		Me.Xora130.Location = New System.Drawing.Point(429, 298)
		Me.Xora130.MaxLength = 5
		Me.Xora130.Name = "Xora130"
		Me.Xora130.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora130.Size = New System.Drawing.Size(50, 15)
		Me.Xora130.TabIndex = 151
		Me.Xora230.AcceptsReturn = True
		Me.Xora230.BackColor = System.Drawing.SystemColors.Window
		Me.Xora230.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora230.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora230.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora230, CType(30, Short))
		Me.Xora230.Location = New System.Drawing.Point(483, 298)
		Me.Xora230.MaxLength = 5
		Me.Xora230.Name = "Xora230"
		Me.Xora230.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora230.Size = New System.Drawing.Size(50, 15)
		Me.Xora230.TabIndex = 152
		Me.Xora330.AcceptsReturn = True
		Me.Xora330.BackColor = System.Drawing.SystemColors.Window
		Me.Xora330.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora330.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora330.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora330, CType(30, Short))
		Me.Xora330.Location = New System.Drawing.Point(537, 298)
		Me.Xora330.MaxLength = 5
		Me.Xora330.Name = "Xora330"
		Me.Xora330.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora330.Size = New System.Drawing.Size(50, 15)
		Me.Xora330.TabIndex = 153
		Me.Xora430.AcceptsReturn = True
		Me.Xora430.BackColor = System.Drawing.SystemColors.Window
		Me.Xora430.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora430.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora430.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora430, CType(30, Short))
		Me.Xora430.Location = New System.Drawing.Point(591, 298)
		Me.Xora430.MaxLength = 5
		Me.Xora430.Name = "Xora430"
		Me.Xora430.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora430.Size = New System.Drawing.Size(50, 15)
		Me.Xora430.TabIndex = 154
		Me.Xora129.AcceptsReturn = True
		Me.Xora129.BackColor = System.Drawing.SystemColors.Window
		Me.Xora129.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora129.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora129.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora129, CType(29, Short))
		Me.Xora129.Location = New System.Drawing.Point(429, 277)
		Me.Xora129.MaxLength = 5
		Me.Xora129.Name = "Xora129"
		Me.Xora129.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora129.Size = New System.Drawing.Size(50, 15)
		Me.Xora129.TabIndex = 146
		Me.Xora229.AcceptsReturn = True
		Me.Xora229.BackColor = System.Drawing.SystemColors.Window
		Me.Xora229.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora229.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora229.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora229, CType(29, Short))
		Me.Xora229.Location = New System.Drawing.Point(483, 277)
		Me.Xora229.MaxLength = 5
		Me.Xora229.Name = "Xora229"
		Me.Xora229.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora229.Size = New System.Drawing.Size(50, 15)
		Me.Xora229.TabIndex = 147
		Me.Xora329.AcceptsReturn = True
		Me.Xora329.BackColor = System.Drawing.SystemColors.Window
		Me.Xora329.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora329.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora329.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora329, CType(29, Short))
		Me.Xora329.Location = New System.Drawing.Point(537, 277)
		Me.Xora329.MaxLength = 5
		Me.Xora329.Name = "Xora329"
		Me.Xora329.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora329.Size = New System.Drawing.Size(50, 15)
		Me.Xora329.TabIndex = 148
		Me.Xora429.AcceptsReturn = True
		Me.Xora429.BackColor = System.Drawing.SystemColors.Window
		Me.Xora429.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora429.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora429.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora429, CType(29, Short))
		Me.Xora429.Location = New System.Drawing.Point(591, 277)
		Me.Xora429.MaxLength = 5
		Me.Xora429.Name = "Xora429"
		Me.Xora429.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora429.Size = New System.Drawing.Size(50, 15)
		Me.Xora429.TabIndex = 149
		Me.Xora128.AcceptsReturn = True
		Me.Xora128.BackColor = System.Drawing.SystemColors.Window
		Me.Xora128.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora128.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora128.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora128, CType(28, Short))
		Me.Xora128.Location = New System.Drawing.Point(429, 256)
		Me.Xora128.MaxLength = 5
		Me.Xora128.Name = "Xora128"
		Me.Xora128.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora128.Size = New System.Drawing.Size(50, 15)
		Me.Xora128.TabIndex = 141
		Me.Xora228.AcceptsReturn = True
		Me.Xora228.BackColor = System.Drawing.SystemColors.Window
		Me.Xora228.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora228.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora228.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora228, CType(28, Short))
		Me.Xora228.Location = New System.Drawing.Point(483, 256)
		Me.Xora228.MaxLength = 5
		Me.Xora228.Name = "Xora228"
		Me.Xora228.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora228.Size = New System.Drawing.Size(50, 15)
		Me.Xora228.TabIndex = 142
		Me.Xora328.AcceptsReturn = True
		Me.Xora328.BackColor = System.Drawing.SystemColors.Window
		Me.Xora328.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora328.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora328.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora328, CType(28, Short))
		Me.Xora328.Location = New System.Drawing.Point(537, 256)
		Me.Xora328.MaxLength = 5
		Me.Xora328.Name = "Xora328"
		Me.Xora328.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora328.Size = New System.Drawing.Size(50, 15)
		Me.Xora328.TabIndex = 143
		Me.Xora428.AcceptsReturn = True
		Me.Xora428.BackColor = System.Drawing.SystemColors.Window
		Me.Xora428.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora428.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora428.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora428, CType(28, Short))
		Me.Xora428.Location = New System.Drawing.Point(591, 256)
		Me.Xora428.MaxLength = 5
		Me.Xora428.Name = "Xora428"
		Me.Xora428.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora428.Size = New System.Drawing.Size(50, 15)
		Me.Xora428.TabIndex = 144
		Me.Xora127.AcceptsReturn = True
		Me.Xora127.BackColor = System.Drawing.SystemColors.Window
		Me.Xora127.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora127.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora127.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora127, CType(27, Short))
		Me.Xora127.Location = New System.Drawing.Point(429, 235)
		Me.Xora127.MaxLength = 5
		Me.Xora127.Name = "Xora127"
		Me.Xora127.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora127.Size = New System.Drawing.Size(50, 15)
		Me.Xora127.TabIndex = 136
		Me.Xora227.AcceptsReturn = True
		Me.Xora227.BackColor = System.Drawing.SystemColors.Window
		Me.Xora227.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora227.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora227.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora227, CType(27, Short))
		Me.Xora227.Location = New System.Drawing.Point(483, 235)
		Me.Xora227.MaxLength = 5
		Me.Xora227.Name = "Xora227"
		Me.Xora227.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora227.Size = New System.Drawing.Size(50, 15)
		Me.Xora227.TabIndex = 137
		Me.Xora327.AcceptsReturn = True
		Me.Xora327.BackColor = System.Drawing.SystemColors.Window
		Me.Xora327.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora327.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora327.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora327, CType(27, Short))
		Me.Xora327.Location = New System.Drawing.Point(537, 235)
		Me.Xora327.MaxLength = 5
		Me.Xora327.Name = "Xora327"
		Me.Xora327.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora327.Size = New System.Drawing.Size(50, 15)
		Me.Xora327.TabIndex = 138
		Me.Xora427.AcceptsReturn = True
		Me.Xora427.BackColor = System.Drawing.SystemColors.Window
		Me.Xora427.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora427.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora427.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora427, CType(27, Short))
		Me.Xora427.Location = New System.Drawing.Point(591, 235)
		Me.Xora427.MaxLength = 5
		Me.Xora427.Name = "Xora427"
		Me.Xora427.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora427.Size = New System.Drawing.Size(50, 15)
		Me.Xora427.TabIndex = 139
		Me.Xora126.AcceptsReturn = True
		Me.Xora126.BackColor = System.Drawing.SystemColors.Window
		Me.Xora126.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora126.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora126.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora126, CType(26, Short))
		Me.Xora126.Location = New System.Drawing.Point(429, 214)
		Me.Xora126.MaxLength = 5
		Me.Xora126.Name = "Xora126"
		Me.Xora126.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora126.Size = New System.Drawing.Size(50, 15)
		Me.Xora126.TabIndex = 131
		Me.Xora226.AcceptsReturn = True
		Me.Xora226.BackColor = System.Drawing.SystemColors.Window
		Me.Xora226.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora226.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora226.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora226, CType(26, Short))
		Me.Xora226.Location = New System.Drawing.Point(483, 214)
		Me.Xora226.MaxLength = 5
		Me.Xora226.Name = "Xora226"
		Me.Xora226.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora226.Size = New System.Drawing.Size(50, 15)
		Me.Xora226.TabIndex = 132
		Me.Xora326.AcceptsReturn = True
		Me.Xora326.BackColor = System.Drawing.SystemColors.Window
		Me.Xora326.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora326.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora326.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora326, CType(26, Short))
		Me.Xora326.Location = New System.Drawing.Point(537, 214)
		Me.Xora326.MaxLength = 5
		Me.Xora326.Name = "Xora326"
		Me.Xora326.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora326.Size = New System.Drawing.Size(50, 15)
		Me.Xora326.TabIndex = 133
		Me.Xora426.AcceptsReturn = True
		Me.Xora426.BackColor = System.Drawing.SystemColors.Window
		Me.Xora426.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora426.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora426.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora426, CType(26, Short))
		Me.Xora426.Location = New System.Drawing.Point(591, 214)
		Me.Xora426.MaxLength = 5
		Me.Xora426.Name = "Xora426"
		Me.Xora426.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora426.Size = New System.Drawing.Size(50, 15)
		Me.Xora426.TabIndex = 134
		Me.Xora125.AcceptsReturn = True
		Me.Xora125.BackColor = System.Drawing.SystemColors.Window
		Me.Xora125.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora125.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora125.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora125, CType(25, Short))
		Me.Xora125.Location = New System.Drawing.Point(429, 193)
		Me.Xora125.MaxLength = 5
		Me.Xora125.Name = "Xora125"
		Me.Xora125.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora125.Size = New System.Drawing.Size(50, 15)
		Me.Xora125.TabIndex = 126
		Me.Xora225.AcceptsReturn = True
		Me.Xora225.BackColor = System.Drawing.SystemColors.Window
		Me.Xora225.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora225.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora225.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora225, CType(25, Short))
		Me.Xora225.Location = New System.Drawing.Point(483, 193)
		Me.Xora225.MaxLength = 5
		Me.Xora225.Name = "Xora225"
		Me.Xora225.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora225.Size = New System.Drawing.Size(50, 15)
		Me.Xora225.TabIndex = 127
		Me.Xora325.AcceptsReturn = True
		Me.Xora325.BackColor = System.Drawing.SystemColors.Window
		Me.Xora325.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora325.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora325.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora325, CType(25, Short))
		Me.Xora325.Location = New System.Drawing.Point(537, 193)
		Me.Xora325.MaxLength = 5
		Me.Xora325.Name = "Xora325"
		Me.Xora325.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora325.Size = New System.Drawing.Size(50, 15)
		Me.Xora325.TabIndex = 128
		Me.Xora425.AcceptsReturn = True
		Me.Xora425.BackColor = System.Drawing.SystemColors.Window
		Me.Xora425.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora425.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora425.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora425, CType(25, Short))
		Me.Xora425.Location = New System.Drawing.Point(591, 193)
		Me.Xora425.MaxLength = 5
		Me.Xora425.Name = "Xora425"
		Me.Xora425.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora425.Size = New System.Drawing.Size(50, 15)
		Me.Xora425.TabIndex = 129
		Me.Xora124.AcceptsReturn = True
		Me.Xora124.BackColor = System.Drawing.SystemColors.Window
		Me.Xora124.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora124.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora124.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora124, CType(24, Short))
		Me.Xora124.Location = New System.Drawing.Point(429, 172)
		Me.Xora124.MaxLength = 5
		Me.Xora124.Name = "Xora124"
		Me.Xora124.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora124.Size = New System.Drawing.Size(50, 15)
		Me.Xora124.TabIndex = 121
		Me.Xora224.AcceptsReturn = True
		Me.Xora224.BackColor = System.Drawing.SystemColors.Window
		Me.Xora224.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora224.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora224.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora224, CType(24, Short))
		Me.Xora224.Location = New System.Drawing.Point(483, 172)
		Me.Xora224.MaxLength = 5
		Me.Xora224.Name = "Xora224"
		Me.Xora224.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora224.Size = New System.Drawing.Size(50, 15)
		Me.Xora224.TabIndex = 122
		Me.Xora324.AcceptsReturn = True
		Me.Xora324.BackColor = System.Drawing.SystemColors.Window
		Me.Xora324.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora324.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora324.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora324, CType(24, Short))
		Me.Xora324.Location = New System.Drawing.Point(537, 172)
		Me.Xora324.MaxLength = 5
		Me.Xora324.Name = "Xora324"
		Me.Xora324.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora324.Size = New System.Drawing.Size(50, 15)
		Me.Xora324.TabIndex = 123
		Me.Xora424.AcceptsReturn = True
		Me.Xora424.BackColor = System.Drawing.SystemColors.Window
		Me.Xora424.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora424.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora424.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora424, CType(24, Short))
		Me.Xora424.Location = New System.Drawing.Point(591, 172)
		Me.Xora424.MaxLength = 5
		Me.Xora424.Name = "Xora424"
		Me.Xora424.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora424.Size = New System.Drawing.Size(50, 15)
		Me.Xora424.TabIndex = 124
		Me.Xora123.AcceptsReturn = True
		Me.Xora123.BackColor = System.Drawing.SystemColors.Window
		Me.Xora123.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora123.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora123.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora123, CType(23, Short))
		Me.Xora123.Location = New System.Drawing.Point(429, 151)
		Me.Xora123.MaxLength = 5
		Me.Xora123.Name = "Xora123"
		Me.Xora123.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora123.Size = New System.Drawing.Size(50, 15)
		Me.Xora123.TabIndex = 116
		Me.Xora223.AcceptsReturn = True
		Me.Xora223.BackColor = System.Drawing.SystemColors.Window
		Me.Xora223.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora223.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora223.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora223, CType(23, Short))
		Me.Xora223.Location = New System.Drawing.Point(483, 151)
		Me.Xora223.MaxLength = 5
		Me.Xora223.Name = "Xora223"
		Me.Xora223.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora223.Size = New System.Drawing.Size(50, 15)
		Me.Xora223.TabIndex = 117
		Me.Xora323.AcceptsReturn = True
		Me.Xora323.BackColor = System.Drawing.SystemColors.Window
		Me.Xora323.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora323.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora323.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora323, CType(23, Short))
		Me.Xora323.Location = New System.Drawing.Point(537, 151)
		Me.Xora323.MaxLength = 5
		Me.Xora323.Name = "Xora323"
		Me.Xora323.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora323.Size = New System.Drawing.Size(50, 15)
		Me.Xora323.TabIndex = 118
		Me.Xora423.AcceptsReturn = True
		Me.Xora423.BackColor = System.Drawing.SystemColors.Window
		Me.Xora423.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora423.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora423.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora423, CType(23, Short))
		Me.Xora423.Location = New System.Drawing.Point(591, 151)
		Me.Xora423.MaxLength = 5
		Me.Xora423.Name = "Xora423"
		Me.Xora423.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora423.Size = New System.Drawing.Size(50, 15)
		Me.Xora423.TabIndex = 119
		Me.Xora122.AcceptsReturn = True
		Me.Xora122.BackColor = System.Drawing.SystemColors.Window
		Me.Xora122.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora122.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora122.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora122, CType(22, Short))
		Me.Xora122.Location = New System.Drawing.Point(429, 130)
		Me.Xora122.MaxLength = 5
		Me.Xora122.Name = "Xora122"
		Me.Xora122.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora122.Size = New System.Drawing.Size(50, 15)
		Me.Xora122.TabIndex = 111
		Me.Xora222.AcceptsReturn = True
		Me.Xora222.BackColor = System.Drawing.SystemColors.Window
		Me.Xora222.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora222.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora222.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora222, CType(22, Short))
		Me.Xora222.Location = New System.Drawing.Point(483, 130)
		Me.Xora222.MaxLength = 5
		Me.Xora222.Name = "Xora222"
		Me.Xora222.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora222.Size = New System.Drawing.Size(50, 15)
		Me.Xora222.TabIndex = 112
		Me.Xora322.AcceptsReturn = True
		Me.Xora322.BackColor = System.Drawing.SystemColors.Window
		Me.Xora322.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora322.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora322.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora322, CType(22, Short))
		Me.Xora322.Location = New System.Drawing.Point(537, 130)
		Me.Xora322.MaxLength = 5
		Me.Xora322.Name = "Xora322"
		Me.Xora322.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora322.Size = New System.Drawing.Size(50, 15)
		Me.Xora322.TabIndex = 113
		Me.Xora422.AcceptsReturn = True
		Me.Xora422.BackColor = System.Drawing.SystemColors.Window
		Me.Xora422.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora422.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora422.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora422, CType(22, Short))
		Me.Xora422.Location = New System.Drawing.Point(591, 130)
		Me.Xora422.MaxLength = 5
		Me.Xora422.Name = "Xora422"
		Me.Xora422.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora422.Size = New System.Drawing.Size(50, 15)
		Me.Xora422.TabIndex = 114
		Me.Xora121.AcceptsReturn = True
		Me.Xora121.BackColor = System.Drawing.SystemColors.Window
		Me.Xora121.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora121.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora121.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora121, CType(21, Short))
		Me.Xora121.Location = New System.Drawing.Point(429, 109)
		Me.Xora121.MaxLength = 5
		Me.Xora121.Name = "Xora121"
		Me.Xora121.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora121.Size = New System.Drawing.Size(50, 15)
		Me.Xora121.TabIndex = 106
		Me.Xora221.AcceptsReturn = True
		Me.Xora221.BackColor = System.Drawing.SystemColors.Window
		Me.Xora221.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora221.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora221.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora221, CType(21, Short))
		Me.Xora221.Location = New System.Drawing.Point(483, 109)
		Me.Xora221.MaxLength = 5
		Me.Xora221.Name = "Xora221"
		Me.Xora221.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora221.Size = New System.Drawing.Size(50, 15)
		Me.Xora221.TabIndex = 107
		Me.Xora321.AcceptsReturn = True
		Me.Xora321.BackColor = System.Drawing.SystemColors.Window
		Me.Xora321.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora321.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora321.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora321, CType(21, Short))
		Me.Xora321.Location = New System.Drawing.Point(537, 109)
		Me.Xora321.MaxLength = 5
		Me.Xora321.Name = "Xora321"
		Me.Xora321.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora321.Size = New System.Drawing.Size(50, 15)
		Me.Xora321.TabIndex = 108
		Me.Xora421.AcceptsReturn = True
		Me.Xora421.BackColor = System.Drawing.SystemColors.Window
		Me.Xora421.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora421.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora421.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora421, CType(21, Short))
		Me.Xora421.Location = New System.Drawing.Point(591, 109)
		Me.Xora421.MaxLength = 5
		Me.Xora421.Name = "Xora421"
		Me.Xora421.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora421.Size = New System.Drawing.Size(50, 15)
		Me.Xora421.TabIndex = 109
		Me.Xora120.AcceptsReturn = True
		Me.Xora120.BackColor = System.Drawing.SystemColors.Window
		Me.Xora120.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora120.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora120.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora120, CType(20, Short))
		Me.Xora120.Location = New System.Drawing.Point(429, 88)
		Me.Xora120.MaxLength = 5
		Me.Xora120.Name = "Xora120"
		Me.Xora120.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora120.Size = New System.Drawing.Size(50, 15)
		Me.Xora120.TabIndex = 101
		Me.Xora220.AcceptsReturn = True
		Me.Xora220.BackColor = System.Drawing.SystemColors.Window
		Me.Xora220.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora220.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora220.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora220, CType(20, Short))
		Me.Xora220.Location = New System.Drawing.Point(483, 88)
		Me.Xora220.MaxLength = 5
		Me.Xora220.Name = "Xora220"
		Me.Xora220.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora220.Size = New System.Drawing.Size(50, 15)
		Me.Xora220.TabIndex = 102
		Me.Xora320.AcceptsReturn = True
		Me.Xora320.BackColor = System.Drawing.SystemColors.Window
		Me.Xora320.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora320.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora320.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora320, CType(20, Short))
		Me.Xora320.Location = New System.Drawing.Point(537, 88)
		Me.Xora320.MaxLength = 5
		Me.Xora320.Name = "Xora320"
		Me.Xora320.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora320.Size = New System.Drawing.Size(50, 15)
		Me.Xora320.TabIndex = 103
		Me.Xora420.AcceptsReturn = True
		Me.Xora420.BackColor = System.Drawing.SystemColors.Window
		Me.Xora420.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora420.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora420.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora420, CType(20, Short))
		Me.Xora420.Location = New System.Drawing.Point(591, 88)
		Me.Xora420.MaxLength = 5
		Me.Xora420.Name = "Xora420"
		Me.Xora420.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora420.Size = New System.Drawing.Size(50, 15)
		Me.Xora420.TabIndex = 104
		Me.Xora119.AcceptsReturn = True
		Me.Xora119.BackColor = System.Drawing.SystemColors.Window
		Me.Xora119.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora119.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora119.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora119, CType(19, Short))
		Me.Xora119.Location = New System.Drawing.Point(429, 67)
		Me.Xora119.MaxLength = 5
		Me.Xora119.Name = "Xora119"
		Me.Xora119.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora119.Size = New System.Drawing.Size(50, 15)
		Me.Xora119.TabIndex = 96
		Me.Xora219.AcceptsReturn = True
		Me.Xora219.BackColor = System.Drawing.SystemColors.Window
		Me.Xora219.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora219.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora219.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora219, CType(19, Short))
		Me.Xora219.Location = New System.Drawing.Point(483, 67)
		Me.Xora219.MaxLength = 5
		Me.Xora219.Name = "Xora219"
		Me.Xora219.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora219.Size = New System.Drawing.Size(50, 15)
		Me.Xora219.TabIndex = 97
		Me.Xora319.AcceptsReturn = True
		Me.Xora319.BackColor = System.Drawing.SystemColors.Window
		Me.Xora319.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora319.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora319.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora319, CType(19, Short))
		Me.Xora319.Location = New System.Drawing.Point(537, 67)
		Me.Xora319.MaxLength = 5
		Me.Xora319.Name = "Xora319"
		Me.Xora319.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora319.Size = New System.Drawing.Size(50, 15)
		Me.Xora319.TabIndex = 98
		Me.Xora419.AcceptsReturn = True
		Me.Xora419.BackColor = System.Drawing.SystemColors.Window
		Me.Xora419.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora419.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora419.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora419, CType(19, Short))
		Me.Xora419.Location = New System.Drawing.Point(591, 67)
		Me.Xora419.MaxLength = 5
		Me.Xora419.Name = "Xora419"
		Me.Xora419.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora419.Size = New System.Drawing.Size(50, 15)
		Me.Xora419.TabIndex = 99
		Me.Xora118.AcceptsReturn = True
		Me.Xora118.BackColor = System.Drawing.SystemColors.Window
		Me.Xora118.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora118.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora118.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora118, CType(18, Short))
		Me.Xora118.Location = New System.Drawing.Point(429, 46)
		Me.Xora118.MaxLength = 5
		Me.Xora118.Name = "Xora118"
		Me.Xora118.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora118.Size = New System.Drawing.Size(50, 15)
		Me.Xora118.TabIndex = 91
		Me.Xora218.AcceptsReturn = True
		Me.Xora218.BackColor = System.Drawing.SystemColors.Window
		Me.Xora218.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora218.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora218.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora218, CType(18, Short))
		Me.Xora218.Location = New System.Drawing.Point(483, 46)
		Me.Xora218.MaxLength = 5
		Me.Xora218.Name = "Xora218"
		Me.Xora218.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora218.Size = New System.Drawing.Size(50, 15)
		Me.Xora218.TabIndex = 92
		Me.Xora318.AcceptsReturn = True
		Me.Xora318.BackColor = System.Drawing.SystemColors.Window
		Me.Xora318.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora318.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora318.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora318, CType(18, Short))
		Me.Xora318.Location = New System.Drawing.Point(537, 46)
		Me.Xora318.MaxLength = 5
		Me.Xora318.Name = "Xora318"
		Me.Xora318.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora318.Size = New System.Drawing.Size(50, 15)
		Me.Xora318.TabIndex = 93
		Me.Xora418.AcceptsReturn = True
		Me.Xora418.BackColor = System.Drawing.SystemColors.Window
		Me.Xora418.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora418.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora418.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora418, CType(18, Short))
		Me.Xora418.Location = New System.Drawing.Point(591, 46)
		Me.Xora418.MaxLength = 5
		Me.Xora418.Name = "Xora418"
		Me.Xora418.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora418.Size = New System.Drawing.Size(50, 15)
		Me.Xora418.TabIndex = 94
		Me.Xora117.AcceptsReturn = True
		Me.Xora117.BackColor = System.Drawing.SystemColors.Window
		Me.Xora117.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora117.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora117.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora117, CType(17, Short))
		Me.Xora117.Location = New System.Drawing.Point(429, 25)
		Me.Xora117.MaxLength = 5
		Me.Xora117.Name = "Xora117"
		Me.Xora117.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora117.Size = New System.Drawing.Size(50, 15)
		Me.Xora117.TabIndex = 86
		Me.Xora217.AcceptsReturn = True
		Me.Xora217.BackColor = System.Drawing.SystemColors.Window
		Me.Xora217.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora217.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora217.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora217, CType(17, Short))
		Me.Xora217.Location = New System.Drawing.Point(483, 25)
		Me.Xora217.MaxLength = 5
		Me.Xora217.Name = "Xora217"
		Me.Xora217.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora217.Size = New System.Drawing.Size(50, 15)
		Me.Xora217.TabIndex = 87
		Me.Xora317.AcceptsReturn = True
		Me.Xora317.BackColor = System.Drawing.SystemColors.Window
		Me.Xora317.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora317.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora317.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora317, CType(17, Short))
		Me.Xora317.Location = New System.Drawing.Point(537, 25)
		Me.Xora317.MaxLength = 5
		Me.Xora317.Name = "Xora317"
		Me.Xora317.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora317.Size = New System.Drawing.Size(50, 15)
		Me.Xora317.TabIndex = 88
		Me.Xora417.AcceptsReturn = True
		Me.Xora417.BackColor = System.Drawing.SystemColors.Window
		Me.Xora417.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora417.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora417.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora417, CType(17, Short))
		Me.Xora417.Location = New System.Drawing.Point(591, 25)
		Me.Xora417.MaxLength = 5
		Me.Xora417.Name = "Xora417"
		Me.Xora417.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora417.Size = New System.Drawing.Size(50, 15)
		Me.Xora417.TabIndex = 89
		Me.Xora116.AcceptsReturn = True
		Me.Xora116.BackColor = System.Drawing.SystemColors.Window
		Me.Xora116.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora116.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora116.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora116, CType(16, Short))
		Me.Xora116.Location = New System.Drawing.Point(429, 4)
		Me.Xora116.MaxLength = 5
		Me.Xora116.Name = "Xora116"
		Me.Xora116.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora116.Size = New System.Drawing.Size(50, 15)
		Me.Xora116.TabIndex = 81
		Me.Xora216.AcceptsReturn = True
		Me.Xora216.BackColor = System.Drawing.SystemColors.Window
		Me.Xora216.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora216.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora216.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora216, CType(16, Short))
		Me.Xora216.Location = New System.Drawing.Point(483, 4)
		Me.Xora216.MaxLength = 5
		Me.Xora216.Name = "Xora216"
		Me.Xora216.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora216.Size = New System.Drawing.Size(50, 15)
		Me.Xora216.TabIndex = 82
		Me.Xora316.AcceptsReturn = True
		Me.Xora316.BackColor = System.Drawing.SystemColors.Window
		Me.Xora316.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora316.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora316.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora316, CType(16, Short))
		Me.Xora316.Location = New System.Drawing.Point(537, 4)
		Me.Xora316.MaxLength = 5
		Me.Xora316.Name = "Xora316"
		Me.Xora316.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora316.Size = New System.Drawing.Size(50, 15)
		Me.Xora316.TabIndex = 83
		Me.Xora416.AcceptsReturn = True
		Me.Xora416.BackColor = System.Drawing.SystemColors.Window
		Me.Xora416.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora416.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora416.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora416, CType(16, Short))
		Me.Xora416.Location = New System.Drawing.Point(591, 4)
		Me.Xora416.MaxLength = 5
		Me.Xora416.Name = "Xora416"
		Me.Xora416.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora416.Size = New System.Drawing.Size(50, 15)
		Me.Xora416.TabIndex = 84
		Me.Xora115.AcceptsReturn = True
		Me.Xora115.BackColor = System.Drawing.SystemColors.Window
		Me.Xora115.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora115.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora115.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora115, CType(15, Short))
		Me.Xora115.Location = New System.Drawing.Point(108, 319)
		Me.Xora115.MaxLength = 5
		Me.Xora115.Name = "Xora115"
		Me.Xora115.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora115.Size = New System.Drawing.Size(50, 15)
		Me.Xora115.TabIndex = 76
		Me.Xora215.AcceptsReturn = True
		Me.Xora215.BackColor = System.Drawing.SystemColors.Window
		Me.Xora215.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora215.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora215.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora215, CType(15, Short))
		Me.Xora215.Location = New System.Drawing.Point(162, 319)
		Me.Xora215.MaxLength = 5
		Me.Xora215.Name = "Xora215"
		Me.Xora215.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora215.Size = New System.Drawing.Size(50, 15)
		Me.Xora215.TabIndex = 77
		Me.Xora315.AcceptsReturn = True
		Me.Xora315.BackColor = System.Drawing.SystemColors.Window
		Me.Xora315.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora315.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora315.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora315, CType(15, Short))
		Me.Xora315.Location = New System.Drawing.Point(216, 319)
		Me.Xora315.MaxLength = 5
		Me.Xora315.Name = "Xora315"
		Me.Xora315.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora315.Size = New System.Drawing.Size(50, 15)
		Me.Xora315.TabIndex = 78
		Me.Xora415.AcceptsReturn = True
		Me.Xora415.BackColor = System.Drawing.SystemColors.Window
		Me.Xora415.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora415.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora415.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora415, CType(15, Short))
		Me.Xora415.Location = New System.Drawing.Point(270, 319)
		Me.Xora415.MaxLength = 5
		Me.Xora415.Name = "Xora415"
		Me.Xora415.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora415.Size = New System.Drawing.Size(50, 15)
		Me.Xora415.TabIndex = 79
		Me.Xora114.AcceptsReturn = True
		Me.Xora114.BackColor = System.Drawing.SystemColors.Window
		Me.Xora114.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora114.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora114.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora114, CType(14, Short))
		Me.Xora114.Location = New System.Drawing.Point(108, 298)
		Me.Xora114.MaxLength = 5
		Me.Xora114.Name = "Xora114"
		Me.Xora114.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora114.Size = New System.Drawing.Size(50, 15)
		Me.Xora114.TabIndex = 71
		Me.Xora214.AcceptsReturn = True
		Me.Xora214.BackColor = System.Drawing.SystemColors.Window
		Me.Xora214.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora214.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora214.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora214, CType(14, Short))
		Me.Xora214.Location = New System.Drawing.Point(162, 298)
		Me.Xora214.MaxLength = 5
		Me.Xora214.Name = "Xora214"
		Me.Xora214.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora214.Size = New System.Drawing.Size(50, 15)
		Me.Xora214.TabIndex = 72
		Me.Xora314.AcceptsReturn = True
		Me.Xora314.BackColor = System.Drawing.SystemColors.Window
		Me.Xora314.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora314.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora314.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora314, CType(14, Short))
		Me.Xora314.Location = New System.Drawing.Point(216, 298)
		Me.Xora314.MaxLength = 5
		Me.Xora314.Name = "Xora314"
		Me.Xora314.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora314.Size = New System.Drawing.Size(50, 15)
		Me.Xora314.TabIndex = 73
		Me.Xora414.AcceptsReturn = True
		Me.Xora414.BackColor = System.Drawing.SystemColors.Window
		Me.Xora414.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora414.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora414.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora414, CType(14, Short))
		Me.Xora414.Location = New System.Drawing.Point(270, 298)
		Me.Xora414.MaxLength = 5
		Me.Xora414.Name = "Xora414"
		Me.Xora414.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora414.Size = New System.Drawing.Size(50, 15)
		Me.Xora414.TabIndex = 74
		Me.Xora113.AcceptsReturn = True
		Me.Xora113.BackColor = System.Drawing.SystemColors.Window
		Me.Xora113.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora113.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora113.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora113, CType(13, Short))
		Me.Xora113.Location = New System.Drawing.Point(108, 277)
		Me.Xora113.MaxLength = 5
		Me.Xora113.Name = "Xora113"
		Me.Xora113.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora113.Size = New System.Drawing.Size(50, 15)
		Me.Xora113.TabIndex = 66
		Me.Xora213.AcceptsReturn = True
		Me.Xora213.BackColor = System.Drawing.SystemColors.Window
		Me.Xora213.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora213.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora213.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora213, CType(13, Short))
		Me.Xora213.Location = New System.Drawing.Point(162, 277)
		Me.Xora213.MaxLength = 5
		Me.Xora213.Name = "Xora213"
		Me.Xora213.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora213.Size = New System.Drawing.Size(50, 15)
		Me.Xora213.TabIndex = 67
		Me.Xora313.AcceptsReturn = True
		Me.Xora313.BackColor = System.Drawing.SystemColors.Window
		Me.Xora313.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora313.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora313.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora313, CType(13, Short))
		Me.Xora313.Location = New System.Drawing.Point(216, 277)
		Me.Xora313.MaxLength = 5
		Me.Xora313.Name = "Xora313"
		Me.Xora313.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora313.Size = New System.Drawing.Size(50, 15)
		Me.Xora313.TabIndex = 68
		Me.Xora413.AcceptsReturn = True
		Me.Xora413.BackColor = System.Drawing.SystemColors.Window
		Me.Xora413.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora413.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora413.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora413, CType(13, Short))
		Me.Xora413.Location = New System.Drawing.Point(270, 277)
		Me.Xora413.MaxLength = 5
		Me.Xora413.Name = "Xora413"
		Me.Xora413.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora413.Size = New System.Drawing.Size(50, 15)
		Me.Xora413.TabIndex = 69
		Me.Xora112.AcceptsReturn = True
		Me.Xora112.BackColor = System.Drawing.SystemColors.Window
		Me.Xora112.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora112.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora112.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora112, CType(12, Short))
		Me.Xora112.Location = New System.Drawing.Point(108, 256)
		Me.Xora112.MaxLength = 5
		Me.Xora112.Name = "Xora112"
		Me.Xora112.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora112.Size = New System.Drawing.Size(50, 15)
		Me.Xora112.TabIndex = 61
		Me.Xora212.AcceptsReturn = True
		Me.Xora212.BackColor = System.Drawing.SystemColors.Window
		Me.Xora212.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora212.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora212.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora212, CType(12, Short))
		Me.Xora212.Location = New System.Drawing.Point(162, 256)
		Me.Xora212.MaxLength = 5
		Me.Xora212.Name = "Xora212"
		Me.Xora212.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora212.Size = New System.Drawing.Size(50, 15)
		Me.Xora212.TabIndex = 62
		Me.Xora312.AcceptsReturn = True
		Me.Xora312.BackColor = System.Drawing.SystemColors.Window
		Me.Xora312.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora312.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora312.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora312, CType(12, Short))
		Me.Xora312.Location = New System.Drawing.Point(216, 256)
		Me.Xora312.MaxLength = 5
		Me.Xora312.Name = "Xora312"
		Me.Xora312.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora312.Size = New System.Drawing.Size(50, 15)
		Me.Xora312.TabIndex = 63
		Me.Xora412.AcceptsReturn = True
		Me.Xora412.BackColor = System.Drawing.SystemColors.Window
		Me.Xora412.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora412.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora412.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora412, CType(12, Short))
		Me.Xora412.Location = New System.Drawing.Point(270, 256)
		Me.Xora412.MaxLength = 5
		Me.Xora412.Name = "Xora412"
		Me.Xora412.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora412.Size = New System.Drawing.Size(50, 15)
		Me.Xora412.TabIndex = 64
		Me.Xora111.AcceptsReturn = True
		Me.Xora111.BackColor = System.Drawing.SystemColors.Window
		Me.Xora111.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora111.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora111.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora111, CType(11, Short))
		Me.Xora111.Location = New System.Drawing.Point(108, 235)
		Me.Xora111.MaxLength = 5
		Me.Xora111.Name = "Xora111"
		Me.Xora111.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora111.Size = New System.Drawing.Size(50, 15)
		Me.Xora111.TabIndex = 56
		Me.Xora211.AcceptsReturn = True
		Me.Xora211.BackColor = System.Drawing.SystemColors.Window
		Me.Xora211.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora211.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora211.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora211, CType(11, Short))
		Me.Xora211.Location = New System.Drawing.Point(162, 235)
		Me.Xora211.MaxLength = 5
		Me.Xora211.Name = "Xora211"
		Me.Xora211.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora211.Size = New System.Drawing.Size(50, 15)
		Me.Xora211.TabIndex = 57
		Me.Xora311.AcceptsReturn = True
		Me.Xora311.BackColor = System.Drawing.SystemColors.Window
		Me.Xora311.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora311.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora311.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora311, CType(11, Short))
		Me.Xora311.Location = New System.Drawing.Point(216, 235)
		Me.Xora311.MaxLength = 5
		Me.Xora311.Name = "Xora311"
		Me.Xora311.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora311.Size = New System.Drawing.Size(50, 15)
		Me.Xora311.TabIndex = 58
		Me.Xora411.AcceptsReturn = True
		Me.Xora411.BackColor = System.Drawing.SystemColors.Window
		Me.Xora411.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora411.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora411.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora411, CType(11, Short))
		Me.Xora411.Location = New System.Drawing.Point(270, 235)
		Me.Xora411.MaxLength = 5
		Me.Xora411.Name = "Xora411"
		Me.Xora411.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora411.Size = New System.Drawing.Size(50, 15)
		Me.Xora411.TabIndex = 59
		Me.Xora110.AcceptsReturn = True
		Me.Xora110.BackColor = System.Drawing.SystemColors.Window
		Me.Xora110.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora110.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora110.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora110, CType(10, Short))
		Me.Xora110.Location = New System.Drawing.Point(108, 214)
		Me.Xora110.MaxLength = 5
		Me.Xora110.Name = "Xora110"
		Me.Xora110.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora110.Size = New System.Drawing.Size(50, 15)
		Me.Xora110.TabIndex = 51
		Me.Xora210.AcceptsReturn = True
		Me.Xora210.BackColor = System.Drawing.SystemColors.Window
		Me.Xora210.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora210.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora210.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora210, CType(10, Short))
		Me.Xora210.Location = New System.Drawing.Point(162, 214)
		Me.Xora210.MaxLength = 5
		Me.Xora210.Name = "Xora210"
		Me.Xora210.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora210.Size = New System.Drawing.Size(50, 15)
		Me.Xora210.TabIndex = 52
		Me.Xora310.AcceptsReturn = True
		Me.Xora310.BackColor = System.Drawing.SystemColors.Window
		Me.Xora310.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora310.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora310.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora310, CType(10, Short))
		Me.Xora310.Location = New System.Drawing.Point(216, 214)
		Me.Xora310.MaxLength = 5
		Me.Xora310.Name = "Xora310"
		Me.Xora310.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora310.Size = New System.Drawing.Size(50, 15)
		Me.Xora310.TabIndex = 53
		Me.Xora410.AcceptsReturn = True
		Me.Xora410.BackColor = System.Drawing.SystemColors.Window
		Me.Xora410.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora410.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora410.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora410, CType(10, Short))
		Me.Xora410.Location = New System.Drawing.Point(270, 214)
		Me.Xora410.MaxLength = 5
		Me.Xora410.Name = "Xora410"
		Me.Xora410.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora410.Size = New System.Drawing.Size(50, 15)
		Me.Xora410.TabIndex = 54
		Me.Xora19.AcceptsReturn = True
		Me.Xora19.BackColor = System.Drawing.SystemColors.Window
		Me.Xora19.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora19, CType(9, Short))
		Me.Xora19.Location = New System.Drawing.Point(108, 193)
		Me.Xora19.MaxLength = 5
		Me.Xora19.Name = "Xora19"
		Me.Xora19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora19.Size = New System.Drawing.Size(50, 15)
		Me.Xora19.TabIndex = 46
		Me.Xora29.AcceptsReturn = True
		Me.Xora29.BackColor = System.Drawing.SystemColors.Window
		Me.Xora29.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora29.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora29.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora29, CType(9, Short))
		Me.Xora29.Location = New System.Drawing.Point(162, 193)
		Me.Xora29.MaxLength = 5
		Me.Xora29.Name = "Xora29"
		Me.Xora29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora29.Size = New System.Drawing.Size(50, 15)
		Me.Xora29.TabIndex = 47
		Me.Xora39.AcceptsReturn = True
		Me.Xora39.BackColor = System.Drawing.SystemColors.Window
		Me.Xora39.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora39.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora39.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora39, CType(9, Short))
		Me.Xora39.Location = New System.Drawing.Point(216, 193)
		Me.Xora39.MaxLength = 5
		Me.Xora39.Name = "Xora39"
		Me.Xora39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora39.Size = New System.Drawing.Size(50, 15)
		Me.Xora39.TabIndex = 48
		Me.Xora49.AcceptsReturn = True
		Me.Xora49.BackColor = System.Drawing.SystemColors.Window
		Me.Xora49.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora49.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora49.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora49, CType(9, Short))
		Me.Xora49.Location = New System.Drawing.Point(270, 193)
		Me.Xora49.MaxLength = 5
		Me.Xora49.Name = "Xora49"
		Me.Xora49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora49.Size = New System.Drawing.Size(50, 15)
		Me.Xora49.TabIndex = 49
		Me.Xora18.AcceptsReturn = True
		Me.Xora18.BackColor = System.Drawing.SystemColors.Window
		Me.Xora18.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora18, CType(8, Short))
		Me.Xora18.Location = New System.Drawing.Point(108, 172)
		Me.Xora18.MaxLength = 5
		Me.Xora18.Name = "Xora18"
		Me.Xora18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora18.Size = New System.Drawing.Size(50, 15)
		Me.Xora18.TabIndex = 41
		Me.Xora28.AcceptsReturn = True
		Me.Xora28.BackColor = System.Drawing.SystemColors.Window
		Me.Xora28.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora28.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora28.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora28, CType(8, Short))
		Me.Xora28.Location = New System.Drawing.Point(162, 172)
		Me.Xora28.MaxLength = 5
		Me.Xora28.Name = "Xora28"
		Me.Xora28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora28.Size = New System.Drawing.Size(50, 15)
		Me.Xora28.TabIndex = 42
		Me.Xora38.AcceptsReturn = True
		Me.Xora38.BackColor = System.Drawing.SystemColors.Window
		Me.Xora38.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora38.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora38.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora38, CType(8, Short))
		Me.Xora38.Location = New System.Drawing.Point(216, 172)
		Me.Xora38.MaxLength = 5
		Me.Xora38.Name = "Xora38"
		Me.Xora38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora38.Size = New System.Drawing.Size(50, 15)
		Me.Xora38.TabIndex = 43
		Me.Xora48.AcceptsReturn = True
		Me.Xora48.BackColor = System.Drawing.SystemColors.Window
		Me.Xora48.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora48.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora48.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora48, CType(8, Short))
		Me.Xora48.Location = New System.Drawing.Point(270, 172)
		Me.Xora48.MaxLength = 5
		Me.Xora48.Name = "Xora48"
		Me.Xora48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora48.Size = New System.Drawing.Size(50, 15)
		Me.Xora48.TabIndex = 44
		Me.Xora17.AcceptsReturn = True
		Me.Xora17.BackColor = System.Drawing.SystemColors.Window
		Me.Xora17.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora17, CType(7, Short))
		Me.Xora17.Location = New System.Drawing.Point(108, 151)
		Me.Xora17.MaxLength = 5
		Me.Xora17.Name = "Xora17"
		Me.Xora17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora17.Size = New System.Drawing.Size(50, 15)
		Me.Xora17.TabIndex = 36
		Me.Xora27.AcceptsReturn = True
		Me.Xora27.BackColor = System.Drawing.SystemColors.Window
		Me.Xora27.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora27.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora27.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora27, CType(7, Short))
		Me.Xora27.Location = New System.Drawing.Point(162, 151)
		Me.Xora27.MaxLength = 5
		Me.Xora27.Name = "Xora27"
		Me.Xora27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora27.Size = New System.Drawing.Size(50, 15)
		Me.Xora27.TabIndex = 37
		Me.Xora37.AcceptsReturn = True
		Me.Xora37.BackColor = System.Drawing.SystemColors.Window
		Me.Xora37.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora37.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora37.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora37, CType(7, Short))
		Me.Xora37.Location = New System.Drawing.Point(216, 151)
		Me.Xora37.MaxLength = 5
		Me.Xora37.Name = "Xora37"
		Me.Xora37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora37.Size = New System.Drawing.Size(50, 15)
		Me.Xora37.TabIndex = 38
		Me.Xora47.AcceptsReturn = True
		Me.Xora47.BackColor = System.Drawing.SystemColors.Window
		Me.Xora47.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora47.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora47.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora47, CType(7, Short))
		Me.Xora47.Location = New System.Drawing.Point(270, 151)
		Me.Xora47.MaxLength = 5
		Me.Xora47.Name = "Xora47"
		Me.Xora47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora47.Size = New System.Drawing.Size(50, 15)
		Me.Xora47.TabIndex = 39
		Me.Xora16.AcceptsReturn = True
		Me.Xora16.BackColor = System.Drawing.SystemColors.Window
		Me.Xora16.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora16, CType(6, Short))
		Me.Xora16.Location = New System.Drawing.Point(108, 130)
		Me.Xora16.MaxLength = 5
		Me.Xora16.Name = "Xora16"
		Me.Xora16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora16.Size = New System.Drawing.Size(50, 15)
		Me.Xora16.TabIndex = 31
		Me.Xora26.AcceptsReturn = True
		Me.Xora26.BackColor = System.Drawing.SystemColors.Window
		Me.Xora26.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora26.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora26.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora26, CType(6, Short))
		Me.Xora26.Location = New System.Drawing.Point(162, 130)
		Me.Xora26.MaxLength = 5
		Me.Xora26.Name = "Xora26"
		Me.Xora26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora26.Size = New System.Drawing.Size(50, 15)
		Me.Xora26.TabIndex = 32
		Me.Xora36.AcceptsReturn = True
		Me.Xora36.BackColor = System.Drawing.SystemColors.Window
		Me.Xora36.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora36.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora36.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora36, CType(6, Short))
		Me.Xora36.Location = New System.Drawing.Point(216, 130)
		Me.Xora36.MaxLength = 5
		Me.Xora36.Name = "Xora36"
		Me.Xora36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora36.Size = New System.Drawing.Size(50, 15)
		Me.Xora36.TabIndex = 33
		Me.Xora46.AcceptsReturn = True
		Me.Xora46.BackColor = System.Drawing.SystemColors.Window
		Me.Xora46.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora46.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora46.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora46, CType(6, Short))
		Me.Xora46.Location = New System.Drawing.Point(270, 130)
		Me.Xora46.MaxLength = 5
		Me.Xora46.Name = "Xora46"
		Me.Xora46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora46.Size = New System.Drawing.Size(50, 15)
		Me.Xora46.TabIndex = 34
		Me.Xora15.AcceptsReturn = True
		Me.Xora15.BackColor = System.Drawing.SystemColors.Window
		Me.Xora15.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora15, CType(5, Short))
		Me.Xora15.Location = New System.Drawing.Point(108, 109)
		Me.Xora15.MaxLength = 5
		Me.Xora15.Name = "Xora15"
		Me.Xora15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora15.Size = New System.Drawing.Size(50, 15)
		Me.Xora15.TabIndex = 26
		Me.Xora25.AcceptsReturn = True
		Me.Xora25.BackColor = System.Drawing.SystemColors.Window
		Me.Xora25.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora25.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora25.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora25, CType(5, Short))
		Me.Xora25.Location = New System.Drawing.Point(162, 109)
		Me.Xora25.MaxLength = 5
		Me.Xora25.Name = "Xora25"
		Me.Xora25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora25.Size = New System.Drawing.Size(50, 15)
		Me.Xora25.TabIndex = 27
		Me.Xora35.AcceptsReturn = True
		Me.Xora35.BackColor = System.Drawing.SystemColors.Window
		Me.Xora35.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora35.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora35.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora35, CType(5, Short))
		Me.Xora35.Location = New System.Drawing.Point(216, 109)
		Me.Xora35.MaxLength = 5
		Me.Xora35.Name = "Xora35"
		Me.Xora35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora35.Size = New System.Drawing.Size(50, 15)
		Me.Xora35.TabIndex = 28
		Me.Xora45.AcceptsReturn = True
		Me.Xora45.BackColor = System.Drawing.SystemColors.Window
		Me.Xora45.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora45.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora45.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora45, CType(5, Short))
		Me.Xora45.Location = New System.Drawing.Point(270, 109)
		Me.Xora45.MaxLength = 5
		Me.Xora45.Name = "Xora45"
		Me.Xora45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora45.Size = New System.Drawing.Size(50, 15)
		Me.Xora45.TabIndex = 29
		Me.Xora14.AcceptsReturn = True
		Me.Xora14.BackColor = System.Drawing.SystemColors.Window
		Me.Xora14.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora14, CType(4, Short))
		Me.Xora14.Location = New System.Drawing.Point(108, 88)
		Me.Xora14.MaxLength = 5
		Me.Xora14.Name = "Xora14"
		Me.Xora14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora14.Size = New System.Drawing.Size(50, 15)
		Me.Xora14.TabIndex = 21
		Me.Xora24.AcceptsReturn = True
		Me.Xora24.BackColor = System.Drawing.SystemColors.Window
		Me.Xora24.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora24.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora24, CType(4, Short))
		Me.Xora24.Location = New System.Drawing.Point(162, 88)
		Me.Xora24.MaxLength = 5
		Me.Xora24.Name = "Xora24"
		Me.Xora24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora24.Size = New System.Drawing.Size(50, 15)
		Me.Xora24.TabIndex = 22
		Me.Xora34.AcceptsReturn = True
		Me.Xora34.BackColor = System.Drawing.SystemColors.Window
		Me.Xora34.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora34.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora34.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora34, CType(4, Short))
		Me.Xora34.Location = New System.Drawing.Point(216, 88)
		Me.Xora34.MaxLength = 5
		Me.Xora34.Name = "Xora34"
		Me.Xora34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora34.Size = New System.Drawing.Size(50, 15)
		Me.Xora34.TabIndex = 23
		Me.Xora44.AcceptsReturn = True
		Me.Xora44.BackColor = System.Drawing.SystemColors.Window
		Me.Xora44.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora44.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora44.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora44, CType(4, Short))
		Me.Xora44.Location = New System.Drawing.Point(270, 88)
		Me.Xora44.MaxLength = 5
		Me.Xora44.Name = "Xora44"
		Me.Xora44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora44.Size = New System.Drawing.Size(50, 15)
		Me.Xora44.TabIndex = 24
		Me.Xora13.AcceptsReturn = True
		Me.Xora13.BackColor = System.Drawing.SystemColors.Window
		Me.Xora13.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora13, CType(3, Short))
		Me.Xora13.Location = New System.Drawing.Point(108, 67)
		Me.Xora13.MaxLength = 5
		Me.Xora13.Name = "Xora13"
		Me.Xora13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora13.Size = New System.Drawing.Size(50, 15)
		Me.Xora13.TabIndex = 16
		Me.Xora23.AcceptsReturn = True
		Me.Xora23.BackColor = System.Drawing.SystemColors.Window
		Me.Xora23.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora23.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora23, CType(3, Short))
		Me.Xora23.Location = New System.Drawing.Point(162, 67)
		Me.Xora23.MaxLength = 5
		Me.Xora23.Name = "Xora23"
		Me.Xora23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora23.Size = New System.Drawing.Size(50, 15)
		Me.Xora23.TabIndex = 17
		Me.Xora33.AcceptsReturn = True
		Me.Xora33.BackColor = System.Drawing.SystemColors.Window
		Me.Xora33.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora33.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora33.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora33, CType(3, Short))
		Me.Xora33.Location = New System.Drawing.Point(216, 67)
		Me.Xora33.MaxLength = 5
		Me.Xora33.Name = "Xora33"
		Me.Xora33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora33.Size = New System.Drawing.Size(50, 15)
		Me.Xora33.TabIndex = 18
		Me.Xora43.AcceptsReturn = True
		Me.Xora43.BackColor = System.Drawing.SystemColors.Window
		Me.Xora43.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora43.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora43.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora43, CType(3, Short))
		Me.Xora43.Location = New System.Drawing.Point(270, 67)
		Me.Xora43.MaxLength = 5
		Me.Xora43.Name = "Xora43"
		Me.Xora43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora43.Size = New System.Drawing.Size(50, 15)
		Me.Xora43.TabIndex = 19
		Me.Xora12.AcceptsReturn = True
		Me.Xora12.BackColor = System.Drawing.SystemColors.Window
		Me.Xora12.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora12, CType(2, Short))
		Me.Xora12.Location = New System.Drawing.Point(108, 46)
		Me.Xora12.MaxLength = 5
		Me.Xora12.Name = "Xora12"
		Me.Xora12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora12.Size = New System.Drawing.Size(50, 15)
		Me.Xora12.TabIndex = 11
		Me.Xora22.AcceptsReturn = True
		Me.Xora22.BackColor = System.Drawing.SystemColors.Window
		Me.Xora22.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora22.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora22, CType(2, Short))
		Me.Xora22.Location = New System.Drawing.Point(162, 46)
		Me.Xora22.MaxLength = 5
		Me.Xora22.Name = "Xora22"
		Me.Xora22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora22.Size = New System.Drawing.Size(50, 15)
		Me.Xora22.TabIndex = 12
		Me.Xora32.AcceptsReturn = True
		Me.Xora32.BackColor = System.Drawing.SystemColors.Window
		Me.Xora32.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora32.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora32.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora32, CType(2, Short))
		Me.Xora32.Location = New System.Drawing.Point(216, 46)
		Me.Xora32.MaxLength = 5
		Me.Xora32.Name = "Xora32"
		Me.Xora32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora32.Size = New System.Drawing.Size(50, 15)
		Me.Xora32.TabIndex = 13
		Me.Xora42.AcceptsReturn = True
		Me.Xora42.BackColor = System.Drawing.SystemColors.Window
		Me.Xora42.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora42.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora42.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora42, CType(2, Short))
		Me.Xora42.Location = New System.Drawing.Point(270, 46)
		Me.Xora42.MaxLength = 5
		Me.Xora42.Name = "Xora42"
		Me.Xora42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora42.Size = New System.Drawing.Size(50, 15)
		Me.Xora42.TabIndex = 14
		Me.Xora11.AcceptsReturn = True
		Me.Xora11.BackColor = System.Drawing.SystemColors.Window
		Me.Xora11.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora11, CType(1, Short))
		Me.Xora11.Location = New System.Drawing.Point(108, 25)
		Me.Xora11.MaxLength = 5
		Me.Xora11.Name = "Xora11"
		Me.Xora11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora11.Size = New System.Drawing.Size(50, 15)
		Me.Xora11.TabIndex = 6
		Me.Xora21.AcceptsReturn = True
		Me.Xora21.BackColor = System.Drawing.SystemColors.Window
		Me.Xora21.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora21.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora21, CType(1, Short))
		Me.Xora21.Location = New System.Drawing.Point(162, 25)
		Me.Xora21.MaxLength = 5
		Me.Xora21.Name = "Xora21"
		Me.Xora21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora21.Size = New System.Drawing.Size(50, 15)
		Me.Xora21.TabIndex = 7
		Me.Xora31.AcceptsReturn = True
		Me.Xora31.BackColor = System.Drawing.SystemColors.Window
		Me.Xora31.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora31.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora31.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora31, CType(1, Short))
		Me.Xora31.Location = New System.Drawing.Point(216, 25)
		Me.Xora31.MaxLength = 5
		Me.Xora31.Name = "Xora31"
		Me.Xora31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora31.Size = New System.Drawing.Size(50, 15)
		Me.Xora31.TabIndex = 8
		Me.Xora41.AcceptsReturn = True
		Me.Xora41.BackColor = System.Drawing.SystemColors.Window
		Me.Xora41.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora41.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora41.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora41, CType(1, Short))
		Me.Xora41.Location = New System.Drawing.Point(270, 25)
		Me.Xora41.MaxLength = 5
		Me.Xora41.Name = "Xora41"
		Me.Xora41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora41.Size = New System.Drawing.Size(50, 15)
		Me.Xora41.TabIndex = 9
		Me.Xora10.AcceptsReturn = True
		Me.Xora10.BackColor = System.Drawing.SystemColors.Window
		Me.Xora10.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora1.SetIndex(Me.Xora10, CType(0, Short))
		Me.Xora10.Location = New System.Drawing.Point(108, 4)
		Me.Xora10.MaxLength = 5
		Me.Xora10.Name = "Xora10"
		Me.Xora10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora10.Size = New System.Drawing.Size(50, 15)
		Me.Xora10.TabIndex = 1
		Me.Xora20.AcceptsReturn = True
		Me.Xora20.BackColor = System.Drawing.SystemColors.Window
		Me.Xora20.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora20.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora2.SetIndex(Me.Xora20, CType(0, Short))
		Me.Xora20.Location = New System.Drawing.Point(162, 4)
		Me.Xora20.MaxLength = 5
		Me.Xora20.Name = "Xora20"
		Me.Xora20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora20.Size = New System.Drawing.Size(50, 15)
		Me.Xora20.TabIndex = 2
		Me.Xora30.AcceptsReturn = True
		Me.Xora30.BackColor = System.Drawing.SystemColors.Window
		Me.Xora30.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora30.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora30.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora3.SetIndex(Me.Xora30, CType(0, Short))
		Me.Xora30.Location = New System.Drawing.Point(216, 4)
		Me.Xora30.MaxLength = 5
		Me.Xora30.Name = "Xora30"
		Me.Xora30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora30.Size = New System.Drawing.Size(50, 15)
		Me.Xora30.TabIndex = 3
		Me.Xora40.AcceptsReturn = True
		Me.Xora40.BackColor = System.Drawing.SystemColors.Window
		Me.Xora40.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Xora40.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Xora40.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Xora4.SetIndex(Me.Xora40, CType(0, Short))
		Me.Xora40.Location = New System.Drawing.Point(270, 4)
		Me.Xora40.MaxLength = 5
		Me.Xora40.Name = "Xora40"
		Me.Xora40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xora40.Size = New System.Drawing.Size(50, 15)
		Me.Xora40.TabIndex = 4
		Me.Xhmer30.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer30, CType(30, Short))
		Me.Xhmer30.Location = New System.Drawing.Point(324, 298)
		Me.Xhmer30.Name = "Xhmer30"
		Me.Xhmer30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer30.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer30.TabIndex = 150
		Me.Xhmer30.UseVisualStyleBackColor = False
		Me.Xhmer29.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer29, CType(29, Short))
		Me.Xhmer29.Location = New System.Drawing.Point(324, 277)
		Me.Xhmer29.Name = "Xhmer29"
		Me.Xhmer29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer29.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer29.TabIndex = 145
		Me.Xhmer29.UseVisualStyleBackColor = False
		Me.Xhmer28.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer28, CType(28, Short))
		Me.Xhmer28.Location = New System.Drawing.Point(324, 256)
		Me.Xhmer28.Name = "Xhmer28"
		Me.Xhmer28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer28.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer28.TabIndex = 140
		Me.Xhmer28.UseVisualStyleBackColor = False
		Me.Xhmer27.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer27, CType(27, Short))
		Me.Xhmer27.Location = New System.Drawing.Point(324, 235)
		Me.Xhmer27.Name = "Xhmer27"
		Me.Xhmer27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer27.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer27.TabIndex = 135
		Me.Xhmer27.UseVisualStyleBackColor = False
		Me.Xhmer26.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer26, CType(26, Short))
		Me.Xhmer26.Location = New System.Drawing.Point(324, 214)
		Me.Xhmer26.Name = "Xhmer26"
		Me.Xhmer26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer26.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer26.TabIndex = 130
		Me.Xhmer26.UseVisualStyleBackColor = False
		Me.Xhmer25.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer25, CType(25, Short))
		Me.Xhmer25.Location = New System.Drawing.Point(324, 193)
		Me.Xhmer25.Name = "Xhmer25"
		Me.Xhmer25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer25.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer25.TabIndex = 125
		Me.Xhmer25.UseVisualStyleBackColor = False
		Me.Xhmer24.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer24, CType(24, Short))
		Me.Xhmer24.Location = New System.Drawing.Point(324, 172)
		Me.Xhmer24.Name = "Xhmer24"
		Me.Xhmer24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer24.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer24.TabIndex = 120
		Me.Xhmer24.UseVisualStyleBackColor = False
		Me.Xhmer23.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer23, CType(23, Short))
		Me.Xhmer23.Location = New System.Drawing.Point(324, 151)
		Me.Xhmer23.Name = "Xhmer23"
		Me.Xhmer23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer23.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer23.TabIndex = 115
		Me.Xhmer23.UseVisualStyleBackColor = False
		Me.Xhmer22.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer22, CType(22, Short))
		Me.Xhmer22.Location = New System.Drawing.Point(324, 130)
		Me.Xhmer22.Name = "Xhmer22"
		Me.Xhmer22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer22.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer22.TabIndex = 110
		Me.Xhmer22.UseVisualStyleBackColor = False
		Me.Xhmer21.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer21, CType(21, Short))
		Me.Xhmer21.Location = New System.Drawing.Point(324, 109)
		Me.Xhmer21.Name = "Xhmer21"
		Me.Xhmer21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer21.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer21.TabIndex = 105
		Me.Xhmer21.UseVisualStyleBackColor = False
		Me.Xhmer20.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer20, CType(20, Short))
		Me.Xhmer20.Location = New System.Drawing.Point(324, 88)
		Me.Xhmer20.Name = "Xhmer20"
		Me.Xhmer20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer20.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer20.TabIndex = 100
		Me.Xhmer20.UseVisualStyleBackColor = False
		Me.Xhmer19.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer19, CType(19, Short))
		Me.Xhmer19.Location = New System.Drawing.Point(324, 67)
		Me.Xhmer19.Name = "Xhmer19"
		Me.Xhmer19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer19.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer19.TabIndex = 95
		Me.Xhmer19.UseVisualStyleBackColor = False
		Me.Xhmer18.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer18, CType(18, Short))
		Me.Xhmer18.Location = New System.Drawing.Point(324, 46)
		Me.Xhmer18.Name = "Xhmer18"
		Me.Xhmer18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer18.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer18.TabIndex = 90
		Me.Xhmer18.UseVisualStyleBackColor = False
		Me.Xhmer17.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer17, CType(17, Short))
		Me.Xhmer17.Location = New System.Drawing.Point(324, 25)
		Me.Xhmer17.Name = "Xhmer17"
		Me.Xhmer17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer17.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer17.TabIndex = 85
		Me.Xhmer17.UseVisualStyleBackColor = False
		Me.Xhmer16.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer16, CType(16, Short))
		Me.Xhmer16.Location = New System.Drawing.Point(324, 4)
		Me.Xhmer16.Name = "Xhmer16"
		Me.Xhmer16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer16.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer16.TabIndex = 80
		Me.Xhmer16.UseVisualStyleBackColor = False
		Me.Xhmer15.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer15, CType(15, Short))
		Me.Xhmer15.Location = New System.Drawing.Point(3, 319)
		Me.Xhmer15.Name = "Xhmer15"
		Me.Xhmer15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer15.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer15.TabIndex = 75
		Me.Xhmer15.UseVisualStyleBackColor = False
		Me.Xhmer14.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer14, CType(14, Short))
		Me.Xhmer14.Location = New System.Drawing.Point(3, 298)
		Me.Xhmer14.Name = "Xhmer14"
		Me.Xhmer14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer14.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer14.TabIndex = 70
		Me.Xhmer14.UseVisualStyleBackColor = False
		Me.Xhmer13.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer13, CType(13, Short))
		Me.Xhmer13.Location = New System.Drawing.Point(3, 277)
		Me.Xhmer13.Name = "Xhmer13"
		Me.Xhmer13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer13.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer13.TabIndex = 65
		Me.Xhmer13.UseVisualStyleBackColor = False
		Me.Xhmer12.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer12, CType(12, Short))
		Me.Xhmer12.Location = New System.Drawing.Point(3, 256)
		Me.Xhmer12.Name = "Xhmer12"
		Me.Xhmer12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer12.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer12.TabIndex = 60
		Me.Xhmer12.UseVisualStyleBackColor = False
		Me.Xhmer11.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer11, CType(11, Short))
		Me.Xhmer11.Location = New System.Drawing.Point(3, 235)
		Me.Xhmer11.Name = "Xhmer11"
		Me.Xhmer11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer11.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer11.TabIndex = 55
		Me.Xhmer11.UseVisualStyleBackColor = False
		Me.Xhmer10.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer10, CType(10, Short))
		Me.Xhmer10.Location = New System.Drawing.Point(3, 214)
		Me.Xhmer10.Name = "Xhmer10"
		Me.Xhmer10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer10.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer10.TabIndex = 50
		Me.Xhmer10.UseVisualStyleBackColor = False
		Me.Xhmer9.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer9, CType(9, Short))
		Me.Xhmer9.Location = New System.Drawing.Point(3, 193)
		Me.Xhmer9.Name = "Xhmer9"
		Me.Xhmer9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer9.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer9.TabIndex = 45
		Me.Xhmer9.UseVisualStyleBackColor = False
		Me.Xhmer8.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer8, CType(8, Short))
		Me.Xhmer8.Location = New System.Drawing.Point(3, 172)
		Me.Xhmer8.Name = "Xhmer8"
		Me.Xhmer8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer8.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer8.TabIndex = 40
		Me.Xhmer8.UseVisualStyleBackColor = False
		Me.Xhmer7.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer7, CType(7, Short))
		Me.Xhmer7.Location = New System.Drawing.Point(3, 151)
		Me.Xhmer7.Name = "Xhmer7"
		Me.Xhmer7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer7.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer7.TabIndex = 35
		Me.Xhmer7.UseVisualStyleBackColor = False
		Me.Xhmer6.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer6, CType(6, Short))
		Me.Xhmer6.Location = New System.Drawing.Point(3, 130)
		Me.Xhmer6.Name = "Xhmer6"
		Me.Xhmer6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer6.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer6.TabIndex = 30
		Me.Xhmer6.UseVisualStyleBackColor = False
		Me.Xhmer5.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer5, CType(5, Short))
		Me.Xhmer5.Location = New System.Drawing.Point(3, 109)
		Me.Xhmer5.Name = "Xhmer5"
		Me.Xhmer5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer5.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer5.TabIndex = 25
		Me.Xhmer5.UseVisualStyleBackColor = False
		Me.Xhmer4.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer4, CType(4, Short))
		Me.Xhmer4.Location = New System.Drawing.Point(3, 88)
		Me.Xhmer4.Name = "Xhmer4"
		Me.Xhmer4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer4.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer4.TabIndex = 20
		Me.Xhmer4.UseVisualStyleBackColor = False
		Me.Xhmer3.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer3, CType(3, Short))
		Me.Xhmer3.Location = New System.Drawing.Point(3, 67)
		Me.Xhmer3.Name = "Xhmer3"
		Me.Xhmer3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer3.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer3.TabIndex = 15
		Me.Xhmer3.UseVisualStyleBackColor = False
		Me.Xhmer2.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer2, CType(2, Short))
		Me.Xhmer2.Location = New System.Drawing.Point(3, 46)
		Me.Xhmer2.Name = "Xhmer2"
		Me.Xhmer2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer2.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer2.TabIndex = 10
		Me.Xhmer2.UseVisualStyleBackColor = False
		Me.Xhmer1.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer1, CType(1, Short))
		Me.Xhmer1.Location = New System.Drawing.Point(3, 25)
		Me.Xhmer1.Name = "Xhmer1"
		Me.Xhmer1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer1.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer1.TabIndex = 5
		Me.Xhmer1.UseVisualStyleBackColor = False
		Me.Xhmer0.BackColor = System.Drawing.SystemColors.Control
		Me.Xhmer0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Xhmer0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Xhmer.SetIndex(Me.Xhmer0, CType(0, Short))
		Me.Xhmer0.Location = New System.Drawing.Point(3, 4)
		Me.Xhmer0.Name = "Xhmer0"
		Me.Xhmer0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Xhmer0.Size = New System.Drawing.Size(100, 18)
		Me.Xhmer0.TabIndex = 0
		Me.Xhmer0.Text = "Παρ 10/10"
		Me.Xhmer0.UseVisualStyleBackColor = False
		Me.DetLbl.BackColor = System.Drawing.SystemColors.Control
		Me.DetLbl.Cursor = System.Windows.Forms.Cursors.Default
		Me.DetLbl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DetLbl.Location = New System.Drawing.Point(360, 445)
		Me.DetLbl.Name = "DetLbl"
		Me.DetLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DetLbl.Size = New System.Drawing.Size(280, 15)
		Me.DetLbl.TabIndex = 178
		Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
		Me.Lbl7.Location = New System.Drawing.Point(156, 421)
		Me.Lbl7.Name = "Lbl7"
		Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl7.Size = New System.Drawing.Size(147, 18)
		Me.Lbl7.TabIndex = 176
		Me.Lbl7.Text = "Ώρες Απουσιας:"
		Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
		Me.Lbl6.Location = New System.Drawing.Point(360, 400)
		Me.Lbl6.Name = "Lbl6"
		Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl6.Size = New System.Drawing.Size(147, 18)
		Me.Lbl6.TabIndex = 175
		Me.Lbl6.Text = "Νυχτ.Κυριακ.Αργ."
		Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
		Me.Lbl5.Location = New System.Drawing.Point(360, 379)
		Me.Lbl5.Name = "Lbl5"
		Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl5.Size = New System.Drawing.Size(147, 18)
		Me.Lbl5.TabIndex = 174
		Me.Lbl5.Text = "Κυριακές/Αργίες:"
		Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
		Me.Lbl4.Location = New System.Drawing.Point(360, 358)
		Me.Lbl4.Name = "Lbl4"
		Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl4.Size = New System.Drawing.Size(147, 18)
		Me.Lbl4.TabIndex = 173
		Me.Lbl4.Text = "Νυχτερινές:"
		Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
		Me.Lbl1.Location = New System.Drawing.Point(156, 358)
		Me.Lbl1.Name = "Lbl1"
		Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl1.Size = New System.Drawing.Size(147, 18)
		Me.Lbl1.TabIndex = 172
		Me.Lbl1.Text = "Υπερεργασία 1,20:"
		Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
		Me.Lbl2.Location = New System.Drawing.Point(156, 379)
		Me.Lbl2.Name = "Lbl2"
		Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl2.Size = New System.Drawing.Size(147, 18)
		Me.Lbl2.TabIndex = 171
		Me.Lbl2.Text = "Επιπλεον Ωρες"
		Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
		Me.Lbl3.Location = New System.Drawing.Point(156, 400)
		Me.Lbl3.Name = "Lbl3"
		Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl3.Size = New System.Drawing.Size(147, 18)
		Me.Lbl3.TabIndex = 170
		Me.Lbl3.Text = "Υπερωρία 1,40:"
		Me.Lbl0.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
		Me.Lbl0.Location = New System.Drawing.Point(3, 421)
		Me.Lbl0.Name = "Lbl0"
		Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl0.Size = New System.Drawing.Size(133, 18)
		Me.Lbl0.TabIndex = 169
		Me.Lbl0.Text = "Ημέρες/Εβδομαδ.:"
		Me.ApotLbl.BackColor = System.Drawing.SystemColors.Control
		Me.ApotLbl.Cursor = System.Windows.Forms.Cursors.Default
		Me.ApotLbl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ApotLbl.Location = New System.Drawing.Point(3, 340)
		Me.ApotLbl.Name = "ApotLbl"
		Me.ApotLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ApotLbl.Size = New System.Drawing.Size(637, 15)
		Me.ApotLbl.TabIndex = 168
		Me.PrintForm1.DocumentName = "document"
		Me.PrintForm1.Form = Me
		Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
		Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
		Me.PrintForm1.PrintFileName = Nothing
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(644, 466)
		Me.Controls.Add(Me.SaveBut)
		Me.Controls.Add(Me.PrtBut)
		Me.Controls.Add(Me.Xapus)
		Me.Controls.Add(Me.XnyxtArg)
		Me.Controls.Add(Me.Xargies)
		Me.Controls.Add(Me.Xnyxt)
		Me.Controls.Add(Me.XyperErg)
		Me.Controls.Add(Me.Xepipl)
		Me.Controls.Add(Me.Xyper)
		Me.Controls.Add(Me.Week)
		Me.Controls.Add(Me.Penth)
		Me.Controls.Add(Me.Plhres)
		Me.Controls.Add(Me.Full)
		Me.Controls.Add(Me.ExitBut)
		Me.Controls.Add(Me.Zerobut)
		Me.Controls.Add(Me.Xora130)
		Me.Controls.Add(Me.Xora230)
		Me.Controls.Add(Me.Xora330)
		Me.Controls.Add(Me.Xora430)
		Me.Controls.Add(Me.Xora129)
		Me.Controls.Add(Me.Xora229)
		Me.Controls.Add(Me.Xora329)
		Me.Controls.Add(Me.Xora429)
		Me.Controls.Add(Me.Xora128)
		Me.Controls.Add(Me.Xora228)
		Me.Controls.Add(Me.Xora328)
		Me.Controls.Add(Me.Xora428)
		Me.Controls.Add(Me.Xora127)
		Me.Controls.Add(Me.Xora227)
		Me.Controls.Add(Me.Xora327)
		Me.Controls.Add(Me.Xora427)
		Me.Controls.Add(Me.Xora126)
		Me.Controls.Add(Me.Xora226)
		Me.Controls.Add(Me.Xora326)
		Me.Controls.Add(Me.Xora426)
		Me.Controls.Add(Me.Xora125)
		Me.Controls.Add(Me.Xora225)
		Me.Controls.Add(Me.Xora325)
		Me.Controls.Add(Me.Xora425)
		Me.Controls.Add(Me.Xora124)
		Me.Controls.Add(Me.Xora224)
		Me.Controls.Add(Me.Xora324)
		Me.Controls.Add(Me.Xora424)
		Me.Controls.Add(Me.Xora123)
		Me.Controls.Add(Me.Xora223)
		Me.Controls.Add(Me.Xora323)
		Me.Controls.Add(Me.Xora423)
		Me.Controls.Add(Me.Xora122)
		Me.Controls.Add(Me.Xora222)
		Me.Controls.Add(Me.Xora322)
		Me.Controls.Add(Me.Xora422)
		Me.Controls.Add(Me.Xora121)
		Me.Controls.Add(Me.Xora221)
		Me.Controls.Add(Me.Xora321)
		Me.Controls.Add(Me.Xora421)
		Me.Controls.Add(Me.Xora120)
		Me.Controls.Add(Me.Xora220)
		Me.Controls.Add(Me.Xora320)
		Me.Controls.Add(Me.Xora420)
		Me.Controls.Add(Me.Xora119)
		Me.Controls.Add(Me.Xora219)
		Me.Controls.Add(Me.Xora319)
		Me.Controls.Add(Me.Xora419)
		Me.Controls.Add(Me.Xora118)
		Me.Controls.Add(Me.Xora218)
		Me.Controls.Add(Me.Xora318)
		Me.Controls.Add(Me.Xora418)
		Me.Controls.Add(Me.Xora117)
		Me.Controls.Add(Me.Xora217)
		Me.Controls.Add(Me.Xora317)
		Me.Controls.Add(Me.Xora417)
		Me.Controls.Add(Me.Xora116)
		Me.Controls.Add(Me.Xora216)
		Me.Controls.Add(Me.Xora316)
		Me.Controls.Add(Me.Xora416)
		Me.Controls.Add(Me.Xora115)
		Me.Controls.Add(Me.Xora215)
		Me.Controls.Add(Me.Xora315)
		Me.Controls.Add(Me.Xora415)
		Me.Controls.Add(Me.Xora114)
		Me.Controls.Add(Me.Xora214)
		Me.Controls.Add(Me.Xora314)
		Me.Controls.Add(Me.Xora414)
		Me.Controls.Add(Me.Xora113)
		Me.Controls.Add(Me.Xora213)
		Me.Controls.Add(Me.Xora313)
		Me.Controls.Add(Me.Xora413)
		Me.Controls.Add(Me.Xora112)
		Me.Controls.Add(Me.Xora212)
		Me.Controls.Add(Me.Xora312)
		Me.Controls.Add(Me.Xora412)
		Me.Controls.Add(Me.Xora111)
		Me.Controls.Add(Me.Xora211)
		Me.Controls.Add(Me.Xora311)
		Me.Controls.Add(Me.Xora411)
		Me.Controls.Add(Me.Xora110)
		Me.Controls.Add(Me.Xora210)
		Me.Controls.Add(Me.Xora310)
		Me.Controls.Add(Me.Xora410)
		Me.Controls.Add(Me.Xora19)
		Me.Controls.Add(Me.Xora29)
		Me.Controls.Add(Me.Xora39)
		Me.Controls.Add(Me.Xora49)
		Me.Controls.Add(Me.Xora18)
		Me.Controls.Add(Me.Xora28)
		Me.Controls.Add(Me.Xora38)
		Me.Controls.Add(Me.Xora48)
		Me.Controls.Add(Me.Xora17)
		Me.Controls.Add(Me.Xora27)
		Me.Controls.Add(Me.Xora37)
		Me.Controls.Add(Me.Xora47)
		Me.Controls.Add(Me.Xora16)
		Me.Controls.Add(Me.Xora26)
		Me.Controls.Add(Me.Xora36)
		Me.Controls.Add(Me.Xora46)
		Me.Controls.Add(Me.Xora15)
		Me.Controls.Add(Me.Xora25)
		Me.Controls.Add(Me.Xora35)
		Me.Controls.Add(Me.Xora45)
		Me.Controls.Add(Me.Xora14)
		Me.Controls.Add(Me.Xora24)
		Me.Controls.Add(Me.Xora34)
		Me.Controls.Add(Me.Xora44)
		Me.Controls.Add(Me.Xora13)
		Me.Controls.Add(Me.Xora23)
		Me.Controls.Add(Me.Xora33)
		Me.Controls.Add(Me.Xora43)
		Me.Controls.Add(Me.Xora12)
		Me.Controls.Add(Me.Xora22)
		Me.Controls.Add(Me.Xora32)
		Me.Controls.Add(Me.Xora42)
		Me.Controls.Add(Me.Xora11)
		Me.Controls.Add(Me.Xora21)
		Me.Controls.Add(Me.Xora31)
		Me.Controls.Add(Me.Xora41)
		Me.Controls.Add(Me.Xora10)
		Me.Controls.Add(Me.Xora20)
		Me.Controls.Add(Me.Xora30)
		Me.Controls.Add(Me.Xora40)
		Me.Controls.Add(Me.Xhmer30)
		Me.Controls.Add(Me.Xhmer29)
		Me.Controls.Add(Me.Xhmer28)
		Me.Controls.Add(Me.Xhmer27)
		Me.Controls.Add(Me.Xhmer26)
		Me.Controls.Add(Me.Xhmer25)
		Me.Controls.Add(Me.Xhmer24)
		Me.Controls.Add(Me.Xhmer23)
		Me.Controls.Add(Me.Xhmer22)
		Me.Controls.Add(Me.Xhmer21)
		Me.Controls.Add(Me.Xhmer20)
		Me.Controls.Add(Me.Xhmer19)
		Me.Controls.Add(Me.Xhmer18)
		Me.Controls.Add(Me.Xhmer17)
		Me.Controls.Add(Me.Xhmer16)
		Me.Controls.Add(Me.Xhmer15)
		Me.Controls.Add(Me.Xhmer14)
		Me.Controls.Add(Me.Xhmer13)
		Me.Controls.Add(Me.Xhmer12)
		Me.Controls.Add(Me.Xhmer11)
		Me.Controls.Add(Me.Xhmer10)
		Me.Controls.Add(Me.Xhmer9)
		Me.Controls.Add(Me.Xhmer8)
		Me.Controls.Add(Me.Xhmer7)
		Me.Controls.Add(Me.Xhmer6)
		Me.Controls.Add(Me.Xhmer5)
		Me.Controls.Add(Me.Xhmer4)
		Me.Controls.Add(Me.Xhmer3)
		Me.Controls.Add(Me.Xhmer2)
		Me.Controls.Add(Me.Xhmer1)
		Me.Controls.Add(Me.Xhmer0)
		Me.Controls.Add(Me.DetLbl)
		Me.Controls.Add(Me.Lbl7)
		Me.Controls.Add(Me.Lbl6)
		Me.Controls.Add(Me.Lbl5)
		Me.Controls.Add(Me.Lbl4)
		Me.Controls.Add(Me.Lbl1)
		Me.Controls.Add(Me.Lbl2)
		Me.Controls.Add(Me.Lbl3)
		Me.Controls.Add(Me.Lbl0)
		Me.Controls.Add(Me.ApotLbl)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 25)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "KinsHmer1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Ημερήσιο Ωράριο Εργαζομένου "
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Xhmer, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Xora1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Xora2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Xora3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Xora4, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
