' Lays out a form for a company code, a hire-date range, two protocol number and date pairs, a PDF
' file name and a remark, with numbered controls grouped into VB6-style control arrays. When the
' code box loses focus, Ccode_Leave looks the code up through MisCon and shows the company name
' beside it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Math
Partial Public Class PrtMazYEKA
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtMazYEKA))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Epilbut = New System.Windows.Forms.Button()
        Me.Parat = New System.Windows.Forms.TextBox()
        Me.Find1 = New System.Windows.Forms.PictureBox()
        Me.FlName = New System.Windows.Forms.TextBox()
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.HmPros0 = New System.Windows.Forms.TextBox()
        Me.HmPros1 = New System.Windows.Forms.TextBox()
        Me.Cal0 = New System.Windows.Forms.PictureBox()
        Me.Cal1 = New System.Windows.Forms.PictureBox()
        Me.ArProt0 = New System.Windows.Forms.TextBox()
        Me.Cal2 = New System.Windows.Forms.PictureBox()
        Me.ArProtDat0 = New System.Windows.Forms.TextBox()
        Me.ArProt1 = New System.Windows.Forms.TextBox()
        Me.Cal3 = New System.Windows.Forms.PictureBox()
        Me.ArProtDat1 = New System.Windows.Forms.TextBox()
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Button3 = New System.Windows.Forms.ToolStripButton()
        Me.ComDlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl95 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Cepon = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.ArProt = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.ArProtDat = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Cal = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.HmPros = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.ArProt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArProtDat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HmPros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Epilbut
        '
        Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
        Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
        Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Epilbut.Location = New System.Drawing.Point(590, 66)
        Me.Epilbut.Name = "Epilbut"
        Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epilbut.Size = New System.Drawing.Size(82, 22)
        Me.Epilbut.TabIndex = 9
        Me.Epilbut.Text = "Επιλογή"
        Me.ToolTip1.SetToolTip(Me.Epilbut, "Επιλογή εργαζομένων")
        Me.Epilbut.UseVisualStyleBackColor = False
        '
        'Parat
        '
        Me.Parat.AcceptsReturn = True
        Me.Parat.BackColor = System.Drawing.SystemColors.Window
        Me.Parat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Parat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Parat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Parat.Location = New System.Drawing.Point(174, 152)
        Me.Parat.MaxLength = 50
        Me.Parat.Name = "Parat"
        Me.Parat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Parat.Size = New System.Drawing.Size(493, 15)
        Me.Parat.TabIndex = 8
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(155, 131)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 21
        Me.Find1.TabStop = False
        '
        'FlName
        '
        Me.FlName.AcceptsReturn = True
        Me.FlName.BackColor = System.Drawing.SystemColors.Window
        Me.FlName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FlName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FlName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FlName.Location = New System.Drawing.Point(174, 131)
        Me.FlName.MaxLength = 50
        Me.FlName.Name = "FlName"
        Me.FlName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlName.Size = New System.Drawing.Size(493, 15)
        Me.FlName.TabIndex = 7
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(174, 45)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(99, 15)
        Me.Ccode.TabIndex = 0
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
        Me.Find0.TabIndex = 13
        Me.Find0.TabStop = False
        '
        'HmPros0
        '
        Me.HmPros0.AcceptsReturn = True
        Me.HmPros0.BackColor = System.Drawing.SystemColors.Window
        Me.HmPros0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmPros0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmPros0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmPros.SetIndex(Me.HmPros0, CType(0, Short))
        Me.HmPros0.Location = New System.Drawing.Point(174, 66)
        Me.HmPros0.MaxLength = 10
        Me.HmPros0.Name = "HmPros0"
        Me.HmPros0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmPros0.Size = New System.Drawing.Size(99, 15)
        Me.HmPros0.TabIndex = 1
        '
        'HmPros1
        '
        Me.HmPros1.AcceptsReturn = True
        Me.HmPros1.BackColor = System.Drawing.SystemColors.Window
        Me.HmPros1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmPros1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmPros1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmPros.SetIndex(Me.HmPros1, CType(1, Short))
        Me.HmPros1.Location = New System.Drawing.Point(303, 66)
        Me.HmPros1.MaxLength = 10
        Me.HmPros1.Name = "HmPros1"
        Me.HmPros1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmPros1.Size = New System.Drawing.Size(99, 15)
        Me.HmPros1.TabIndex = 2
        '
        'Cal0
        '
        Me.Cal0.BackColor = System.Drawing.SystemColors.Control
        Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal0, CType(0, Short))
        Me.Cal0.Location = New System.Drawing.Point(277, 66)
        Me.Cal0.Name = "Cal0"
        Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal0.Size = New System.Drawing.Size(20, 20)
        Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal0.TabIndex = 12
        Me.Cal0.TabStop = False
        '
        'Cal1
        '
        Me.Cal1.BackColor = System.Drawing.SystemColors.Control
        Me.Cal1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal1.Image = CType(resources.GetObject("Cal1.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal1, CType(1, Short))
        Me.Cal1.Location = New System.Drawing.Point(405, 66)
        Me.Cal1.Name = "Cal1"
        Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal1.Size = New System.Drawing.Size(20, 20)
        Me.Cal1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal1.TabIndex = 11
        Me.Cal1.TabStop = False
        '
        'ArProt0
        '
        Me.ArProt0.AcceptsReturn = True
        Me.ArProt0.BackColor = System.Drawing.SystemColors.Window
        Me.ArProt0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ArProt0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ArProt0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ArProt.SetIndex(Me.ArProt0, CType(0, Short))
        Me.ArProt0.Location = New System.Drawing.Point(174, 87)
        Me.ArProt0.MaxLength = 10
        Me.ArProt0.Name = "ArProt0"
        Me.ArProt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ArProt0.Size = New System.Drawing.Size(99, 15)
        Me.ArProt0.TabIndex = 3
        '
        'Cal2
        '
        Me.Cal2.BackColor = System.Drawing.SystemColors.Control
        Me.Cal2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal2.Image = CType(resources.GetObject("Cal2.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal2, CType(2, Short))
        Me.Cal2.Location = New System.Drawing.Point(405, 87)
        Me.Cal2.Name = "Cal2"
        Me.Cal2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal2.Size = New System.Drawing.Size(20, 20)
        Me.Cal2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal2.TabIndex = 10
        Me.Cal2.TabStop = False
        '
        'ArProtDat0
        '
        Me.ArProtDat0.AcceptsReturn = True
        Me.ArProtDat0.BackColor = System.Drawing.SystemColors.Window
        Me.ArProtDat0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ArProtDat0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ArProtDat0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ArProtDat.SetIndex(Me.ArProtDat0, CType(0, Short))
        Me.ArProtDat0.Location = New System.Drawing.Point(303, 87)
        Me.ArProtDat0.MaxLength = 10
        Me.ArProtDat0.Name = "ArProtDat0"
        Me.ArProtDat0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ArProtDat0.Size = New System.Drawing.Size(99, 15)
        Me.ArProtDat0.TabIndex = 4
        '
        'ArProt1
        '
        Me.ArProt1.AcceptsReturn = True
        Me.ArProt1.BackColor = System.Drawing.SystemColors.Window
        Me.ArProt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ArProt1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ArProt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ArProt.SetIndex(Me.ArProt1, CType(1, Short))
        Me.ArProt1.Location = New System.Drawing.Point(174, 108)
        Me.ArProt1.MaxLength = 10
        Me.ArProt1.Name = "ArProt1"
        Me.ArProt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ArProt1.Size = New System.Drawing.Size(99, 15)
        Me.ArProt1.TabIndex = 5
        '
        'Cal3
        '
        Me.Cal3.BackColor = System.Drawing.SystemColors.Control
        Me.Cal3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal3.Image = CType(resources.GetObject("Cal3.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal3, CType(3, Short))
        Me.Cal3.Location = New System.Drawing.Point(405, 108)
        Me.Cal3.Name = "Cal3"
        Me.Cal3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal3.Size = New System.Drawing.Size(20, 20)
        Me.Cal3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal3.TabIndex = 9
        Me.Cal3.TabStop = False
        '
        'ArProtDat1
        '
        Me.ArProtDat1.AcceptsReturn = True
        Me.ArProtDat1.BackColor = System.Drawing.SystemColors.Window
        Me.ArProtDat1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ArProtDat1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ArProtDat1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ArProtDat.SetIndex(Me.ArProtDat1, CType(1, Short))
        Me.ArProtDat1.Location = New System.Drawing.Point(303, 108)
        Me.ArProtDat1.MaxLength = 10
        Me.ArProtDat1.Name = "ArProtDat1"
        Me.ArProtDat1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ArProtDat1.Size = New System.Drawing.Size(99, 15)
        Me.ArProtDat1.TabIndex = 6
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(674, 25)
        Me.Tools.TabIndex = 14
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.Button2.ToolTipText = "Ηλεκτρονική Αποστολή"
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
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 152)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(149, 18)
        Me.Lbl1.TabIndex = 23
        Me.Lbl1.Text = "Παρατ.Μερ.Απασχ.:"
        '
        'Lbl95
        '
        Me.Lbl95.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl95.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl95.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl95, CType(95, Short))
        Me.Lbl95.Location = New System.Drawing.Point(3, 131)
        Me.Lbl95.Name = "Lbl95"
        Me.Lbl95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl95.Size = New System.Drawing.Size(149, 18)
        Me.Lbl95.TabIndex = 22
        Me.Lbl95.Text = "Αρχείο Pdf:"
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
        Me.Lbl0.TabIndex = 19
        Me.Lbl0.Text = "Εταιρεία:"
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.Location = New System.Drawing.Point(278, 45)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(393, 18)
        Me.Cepon.TabIndex = 18
        Me.Cepon.UseMnemonic = False
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 66)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(149, 18)
        Me.Lbl3.TabIndex = 17
        Me.Lbl3.Text = "Από/Έως Ημ.Προσλ:"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(3, 87)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(149, 18)
        Me.Lbl12.TabIndex = 16
        Me.Lbl12.Text = "Αρ.Πρωτ.-Ημ/νια: "
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(3, 108)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(149, 18)
        Me.Lbl13.TabIndex = 15
        Me.Lbl13.Text = "Συμ.Αρ.Πρωτ.-Ημ.: "
        '
        'PrtMazYEKA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(674, 172)
        Me.Controls.Add(Me.Parat)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.FlName)
        Me.Controls.Add(Me.Epilbut)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.HmPros0)
        Me.Controls.Add(Me.HmPros1)
        Me.Controls.Add(Me.Cal0)
        Me.Controls.Add(Me.Cal1)
        Me.Controls.Add(Me.ArProt0)
        Me.Controls.Add(Me.Cal2)
        Me.Controls.Add(Me.ArProtDat0)
        Me.Controls.Add(Me.ArProt1)
        Me.Controls.Add(Me.Cal3)
        Me.Controls.Add(Me.ArProtDat1)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl95)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl12)
        Me.Controls.Add(Me.Lbl13)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.Name = "PrtMazYEKA"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Μαζικές Αποστολές στο ΥΕΚΑ"
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.ArProt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArProtDat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HmPros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
#Region " Private Methods  "

	''' <summary>
	''' Runs on every focus loss, so the name is refreshed after each edit of the code.
	''' </summary>
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim RecSt As ADODB.Recordset = New ADODB.Recordset	
		
		' An all-space code such as "   " trims to "" and skips the query, leaving the name empty.
		If Trim(Ccode.Text) = "" Then
			Cepon.Text = ""
		Else
			' Quotes in the code are doubled so a code with an apostrophe still forms a valid SQL
			' string literal. The code is trimmed here just as in the blank test above.
			RecSt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			
			' A keyset cursor is needed for this check: ADO reports a RecordCount of -1 on a
			' forward-only cursor, which would treat every code as unknown.
			If RecSt.RecordCount > 0 Then
				' If several companies share the code, only the first row's name is shown.
				Cepon.Text = RecSt.Fields(0).Value
			Else
				' An unknown code is cleared along with the name, so the form never keeps a code
				' that has no company.
				Ccode.Text = ""
				Cepon.Text = ""
			End If 
			
			'--- Κλείσιμο Recordset
			RecSt.Close()
			' Closed only in this branch, because the blank-code branch never opens the recordset.
			RecSt = Nothing
		End If
	End Sub
#End Region 
End Class
