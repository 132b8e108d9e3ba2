Partial Class KinsHmer2
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KinsHmer2))
Me.Xora27.Name = "Xora27"
Me.Xora27.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xora27.Size = New System.Drawing.Size(50, 15)
Me.Xora27.TabIndex = 51
Me.Xora37.AcceptsReturn = True
Me.Xora37.BackColor = System.Drawing.SystemColors.Window
Me.Xora37.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Xora37.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Xora37.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
Me.Xora37.ForeColor = System.Drawing.SystemColors.WindowText
Me.Xora3.SetIndex(Me.Xora37, CType(7, Short))
Me.Xora37.Location = New System.Drawing.Point(216, 151)
Me.Xora37.MaxLength = 5
Me.Xora37.Name = "Xora37"
Me.Xora37.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xora37.Size = New System.Drawing.Size(50, 15)
Me.Xora37.TabIndex = 52
Me.Xora47.AcceptsReturn = True
Me.Xora47.BackColor = System.Drawing.SystemColors.Window
Me.Xora47.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Xora47.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Xora47.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
Me.Xora47.ForeColor = System.Drawing.SystemColors.WindowText
Me.Xora4.SetIndex(Me.Xora47, CType(7, Short))
Me.Xora47.Location = New System.Drawing.Point(270, 151)
Me.Xora47.MaxLength = 5
Me.Xora47.Name = "Xora47"
Me.Xora47.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xora47.Size = New System.Drawing.Size(50, 15)
Me.Xora47.TabIndex = 53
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
Me.Xora16.TabIndex = 43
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
Me.Xora26.TabIndex = 44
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
Me.Xora36.TabIndex = 45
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
Me.Xora46.TabIndex = 46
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
Me.Xora15.TabIndex = 36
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
Me.Xora25.TabIndex = 37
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
Me.Xora35.TabIndex = 38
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
Me.Xora45.TabIndex = 39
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
Me.Xora14.TabIndex = 29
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
Me.Xora24.TabIndex = 30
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
Me.Xora34.TabIndex = 31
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
Me.Xora44.TabIndex = 32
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
Me.Xora13.TabIndex = 22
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
Me.Xora23.TabIndex = 23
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
Me.Xora33.TabIndex = 24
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
Me.Xora43.TabIndex = 25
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
Me.Xora12.TabIndex = 15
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
Me.Xora22.TabIndex = 16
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
Me.Xora32.TabIndex = 17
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
Me.Xora42.TabIndex = 18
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
Me.Xora11.TabIndex = 8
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
Me.Xora21.TabIndex = 9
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
Me.Xora31.TabIndex = 10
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
Me.Xora41.TabIndex = 11
Me.Xora10.AcceptsReturn = True
Me.Xora10.BackColor = System.Drawing.SystemColors.Window
Me.Xora10.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Xora10.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Xora10.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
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
Me.Xora20.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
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
Me.Xora30.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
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
Me.Xora40.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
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
Me.Xhmer30.Location = New System.Drawing.Point(444, 256)
Me.Xhmer30.Name = "Xhmer30"
Me.Xhmer30.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer30.Size = New System.Drawing.Size(100, 18)
Me.Xhmer30.TabIndex = 210
Me.Xhmer30.UseVisualStyleBackColor = False
Me.Xhmer29.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer29.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer29.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer29, CType(29, Short))
Me.Xhmer29.Location = New System.Drawing.Point(444, 235)
Me.Xhmer29.Name = "Xhmer29"
Me.Xhmer29.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer29.Size = New System.Drawing.Size(100, 18)
Me.Xhmer29.TabIndex = 203
Me.Xhmer29.UseVisualStyleBackColor = False
Me.Xhmer28.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer28.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer28.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
Me.Xhmer28.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer28, CType(28, Short))
Me.Xhmer28.Location = New System.Drawing.Point(444, 214)
Me.Xhmer28.Name = "Xhmer28"
Me.Xhmer28.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer28.Size = New System.Drawing.Size(100, 18)
Me.Xhmer28.TabIndex = 196
Me.Xhmer28.UseVisualStyleBackColor = False
Me.Xhmer27.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer27.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer27.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer27, CType(27, Short))
Me.Xhmer27.Location = New System.Drawing.Point(444, 196)
Me.Xhmer27.Name = "Xhmer27"
Me.Xhmer27.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer27.Size = New System.Drawing.Size(100, 18)
Me.Xhmer27.TabIndex = 189
Me.Xhmer27.UseVisualStyleBackColor = False
Me.Xhmer26.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer26.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer26.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer26, CType(26, Short))
Me.Xhmer26.Location = New System.Drawing.Point(444, 172)
Me.Xhmer26.Name = "Xhmer26"
Me.Xhmer26.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer26.Size = New System.Drawing.Size(100, 18)
Me.Xhmer26.TabIndex = 182
Me.Xhmer26.UseVisualStyleBackColor = False
Me.Xhmer25.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer25.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer25.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer25, CType(25, Short))
Me.Xhmer25.Location = New System.Drawing.Point(444, 151)
Me.Xhmer25.Name = "Xhmer25"
Me.Xhmer25.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer25.Size = New System.Drawing.Size(100, 18)
Me.Xhmer25.TabIndex = 175
Me.Xhmer25.UseVisualStyleBackColor = False
Me.Xhmer24.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer24.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer24.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer24, CType(24, Short))
Me.Xhmer24.Location = New System.Drawing.Point(444, 130)
Me.Xhmer24.Name = "Xhmer24"
Me.Xhmer24.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer24.Size = New System.Drawing.Size(100, 18)
Me.Xhmer24.TabIndex = 168
Me.Xhmer24.UseVisualStyleBackColor = False
Me.Xhmer23.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer23.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer23.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer23, CType(23, Short))
Me.Xhmer23.Location = New System.Drawing.Point(444, 109)
Me.Xhmer23.Name = "Xhmer23"
Me.Xhmer23.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer23.Size = New System.Drawing.Size(100, 18)
Me.Xhmer23.TabIndex = 161
Me.Xhmer23.UseVisualStyleBackColor = False
Me.Xhmer22.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer22.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer22.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer22, CType(22, Short))
Me.Xhmer22.Location = New System.Drawing.Point(444, 88)
Me.Xhmer22.Name = "Xhmer22"
Me.Xhmer22.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer22.Size = New System.Drawing.Size(100, 18)
Me.Xhmer22.TabIndex = 154
Me.Xhmer22.UseVisualStyleBackColor = False
Me.Xhmer21.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer21.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer21.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
Me.Xhmer21.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer21, CType(21, Short))
Me.Xhmer21.Location = New System.Drawing.Point(444, 67)
Me.Xhmer21.Name = "Xhmer21"
Me.Xhmer21.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer21.Size = New System.Drawing.Size(100, 18)
Me.Xhmer21.TabIndex = 147
Me.Xhmer21.UseVisualStyleBackColor = False
Me.Xhmer20.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer20.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer20.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer20, CType(20, Short))
Me.Xhmer20.Location = New System.Drawing.Point(444, 46)
Me.Xhmer20.Name = "Xhmer20"
Me.Xhmer20.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer20.Size = New System.Drawing.Size(100, 18)
Me.Xhmer20.TabIndex = 140
Me.Xhmer20.UseVisualStyleBackColor = False
Me.Xhmer19.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer19.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer19.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer19, CType(19, Short))
Me.Xhmer19.Location = New System.Drawing.Point(444, 25)
Me.Xhmer19.Name = "Xhmer19"
Me.Xhmer19.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer19.Size = New System.Drawing.Size(100, 18)
Me.Xhmer19.TabIndex = 133
Me.Xhmer19.UseVisualStyleBackColor = False
Me.Xhmer18.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer18.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer18.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer18, CType(18, Short))
Me.Xhmer18.Location = New System.Drawing.Point(444, 4)
Me.Xhmer18.Name = "Xhmer18"
Me.Xhmer18.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer18.Size = New System.Drawing.Size(100, 18)
Me.Xhmer18.TabIndex = 126
Me.Xhmer18.UseVisualStyleBackColor = False
Me.Xhmer17.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer17.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer17.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer17, CType(17, Short))
Me.Xhmer17.Location = New System.Drawing.Point(3, 361)
Me.Xhmer17.Name = "Xhmer17"
Me.Xhmer17.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer17.Size = New System.Drawing.Size(100, 18)
Me.Xhmer17.TabIndex = 119
Me.Xhmer17.UseVisualStyleBackColor = False
Me.Xhmer16.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer16.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer16.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer16, CType(16, Short))
Me.Xhmer16.Location = New System.Drawing.Point(3, 340)
Me.Xhmer16.Name = "Xhmer16"
Me.Xhmer16.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer16.Size = New System.Drawing.Size(100, 18)
Me.Xhmer16.TabIndex = 112
Me.Xhmer16.UseVisualStyleBackColor = False
Me.Xhmer15.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer15.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer15.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer15, CType(15, Short))
Me.Xhmer15.Location = New System.Drawing.Point(3, 319)
Me.Xhmer15.Name = "Xhmer15"
Me.Xhmer15.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer15.Size = New System.Drawing.Size(100, 18)
Me.Xhmer15.TabIndex = 105
Me.Xhmer15.UseVisualStyleBackColor = False
Me.Xhmer14.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer14.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer14.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
Me.Xhmer14.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer14, CType(14, Short))
Me.Xhmer14.Location = New System.Drawing.Point(3, 298)
Me.Xhmer14.Name = "Xhmer14"
Me.Xhmer14.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer14.Size = New System.Drawing.Size(100, 18)
Me.Xhmer14.TabIndex = 98
Me.Xhmer14.UseVisualStyleBackColor = False
Me.Xhmer13.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer13.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer13.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer13, CType(13, Short))
Me.Xhmer13.Location = New System.Drawing.Point(3, 277)
Me.Xhmer13.Name = "Xhmer13"
Me.Xhmer13.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer13.Size = New System.Drawing.Size(100, 18)
Me.Xhmer13.TabIndex = 91
Me.Xhmer13.UseVisualStyleBackColor = False
Me.Xhmer12.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer12.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer12.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer12, CType(12, Short))
Me.Xhmer12.Location = New System.Drawing.Point(3, 256)
Me.Xhmer12.Name = "Xhmer12"
Me.Xhmer12.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer12.Size = New System.Drawing.Size(100, 18)
Me.Xhmer12.TabIndex = 84
Me.Xhmer12.UseVisualStyleBackColor = False
Me.Xhmer11.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer11.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer11.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer11, CType(11, Short))
Me.Xhmer11.Location = New System.Drawing.Point(3, 235)
Me.Xhmer11.Name = "Xhmer11"
Me.Xhmer11.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer11.Size = New System.Drawing.Size(100, 18)
Me.Xhmer11.TabIndex = 77
Me.Xhmer11.UseVisualStyleBackColor = False
Me.Xhmer10.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer10.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer10.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer10, CType(10, Short))
Me.Xhmer10.Location = New System.Drawing.Point(3, 214)
Me.Xhmer10.Name = "Xhmer10"
Me.Xhmer10.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer10.Size = New System.Drawing.Size(100, 18)
Me.Xhmer10.TabIndex = 70
Me.Xhmer10.UseVisualStyleBackColor = False
Me.Xhmer9.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer9.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer9.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer9, CType(9, Short))
Me.Xhmer9.Location = New System.Drawing.Point(3, 193)
Me.Xhmer9.Name = "Xhmer9"
Me.Xhmer9.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer9.Size = New System.Drawing.Size(100, 18)
Me.Xhmer9.TabIndex = 63
Me.Xhmer9.UseVisualStyleBackColor = False
Me.Xhmer8.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer8.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer8.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer8, CType(8, Short))
Me.Xhmer8.Location = New System.Drawing.Point(3, 172)
Me.Xhmer8.Name = "Xhmer8"
Me.Xhmer8.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer8.Size = New System.Drawing.Size(100, 18)
Me.Xhmer8.TabIndex = 56
Me.Xhmer8.UseVisualStyleBackColor = False
Me.Xhmer7.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer7.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer7.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
Me.Xhmer7.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer7, CType(7, Short))
Me.Xhmer7.Location = New System.Drawing.Point(3, 151)
Me.Xhmer7.Name = "Xhmer7"
Me.Xhmer7.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer7.Size = New System.Drawing.Size(100, 18)
Me.Xhmer7.TabIndex = 49
Me.Xhmer7.UseVisualStyleBackColor = False
Me.Xhmer6.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer6.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer6.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer6, CType(6, Short))
Me.Xhmer6.Location = New System.Drawing.Point(3, 130)
Me.Xhmer6.Name = "Xhmer6"
Me.Xhmer6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer6.Size = New System.Drawing.Size(100, 18)
Me.Xhmer6.TabIndex = 42
Me.Xhmer6.UseVisualStyleBackColor = False
Me.Xhmer5.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer5.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer5, CType(5, Short))
Me.Xhmer5.Location = New System.Drawing.Point(3, 109)
Me.Xhmer5.Name = "Xhmer5"
Me.Xhmer5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer5.Size = New System.Drawing.Size(100, 18)
Me.Xhmer5.TabIndex = 35
Me.Xhmer5.UseVisualStyleBackColor = False
Me.Xhmer4.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer4.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer4, CType(4, Short))
Me.Xhmer4.Location = New System.Drawing.Point(3, 88)
Me.Xhmer4.Name = "Xhmer4"
Me.Xhmer4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer4.Size = New System.Drawing.Size(100, 18)
Me.Xhmer4.TabIndex = 28
Me.Xhmer4.UseVisualStyleBackColor = False
Me.Xhmer3.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer3.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer3, CType(3, Short))
Me.Xhmer3.Location = New System.Drawing.Point(3, 67)
Me.Xhmer3.Name = "Xhmer3"
Me.Xhmer3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer3.Size = New System.Drawing.Size(100, 18)
Me.Xhmer3.TabIndex = 21
Me.Xhmer3.UseVisualStyleBackColor = False
Me.Xhmer2.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer2.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer2, CType(2, Short))
Me.Xhmer2.Location = New System.Drawing.Point(3, 46)
Me.Xhmer2.Name = "Xhmer2"
Me.Xhmer2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer2.Size = New System.Drawing.Size(100, 18)
Me.Xhmer2.TabIndex = 14
Me.Xhmer2.UseVisualStyleBackColor = False
Me.Xhmer1.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer1.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer1, CType(1, Short))
Me.Xhmer1.Location = New System.Drawing.Point(3, 25)
Me.Xhmer1.Name = "Xhmer1"
Me.Xhmer1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer1.Size = New System.Drawing.Size(100, 18)
Me.Xhmer1.TabIndex = 7
Me.Xhmer1.UseVisualStyleBackColor = False
Me.Xhmer0.BackColor = System.Drawing.SystemColors.Control
Me.Xhmer0.Cursor = System.Windows.Forms.Cursors.Default
Me.Xhmer0.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
Me.Xhmer0.ForeColor = System.Drawing.SystemColors.ControlText
Me.Xhmer.SetIndex(Me.Xhmer0, CType(0, Short))
Me.Xhmer0.Location = New System.Drawing.Point(3, 4)
Me.Xhmer0.Name = "Xhmer0"
Me.Xhmer0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Xhmer0.Size = New System.Drawing.Size(100, 18)
Me.Xhmer0.TabIndex = 0
Me.Xhmer0.Text = "Παρ 10/10"
Me.Xhmer0.UseVisualStyleBackColor = False
Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl9.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
Me.Lbl9.Location = New System.Drawing.Point(441, 508)
Me.Lbl9.Name = "Lbl9"
Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl9.Size = New System.Drawing.Size(152, 18)
Me.Lbl9.TabIndex = 322
Me.Lbl9.Text = "Μ.Ο. ωρών/ημέρα:"
Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl8.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
Me.Lbl8.Location = New System.Drawing.Point(162, 445)
Me.Lbl8.Name = "Lbl8"
Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl8.Size = New System.Drawing.Size(147, 18)
Me.Lbl8.TabIndex = 321
Me.Lbl8.Text = "Υπερωρία 1,80:"
Me.DetLbl.BackColor = System.Drawing.SystemColors.Control
Me.DetLbl.Cursor = System.Windows.Forms.Cursors.Default
Me.DetLbl.ForeColor = System.Drawing.SystemColors.ControlText
Me.DetLbl.Location = New System.Drawing.Point(360, 573)
Me.DetLbl.Name = "DetLbl"
Me.DetLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.DetLbl.Size = New System.Drawing.Size(382, 15)
Me.DetLbl.TabIndex = 319
Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
Me.Lbl7.Location = New System.Drawing.Point(162, 466)
Me.Lbl7.Name = "Lbl7"
Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl7.Size = New System.Drawing.Size(147, 18)
Me.Lbl7.TabIndex = 317
Me.Lbl7.Text = "Ώρες Απουσίας:"
Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
Me.Lbl6.Location = New System.Drawing.Point(162, 529)
Me.Lbl6.Name = "Lbl6"
Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl6.Size = New System.Drawing.Size(147, 18)
Me.Lbl6.TabIndex = 316
Me.Lbl6.Text = "Νυχτ.Κυριακ.Αργ.:"
Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
Me.Lbl5.Location = New System.Drawing.Point(162, 508)
Me.Lbl5.Name = "Lbl5"
Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl5.Size = New System.Drawing.Size(147, 18)
Me.Lbl5.TabIndex = 315
Me.Lbl5.Text = "Κυριακές/Αργίες:"
Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
Me.Lbl4.Location = New System.Drawing.Point(162, 487)
Me.Lbl4.Name = "Lbl4"
Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl4.Size = New System.Drawing.Size(147, 18)
Me.Lbl4.TabIndex = 314
Me.Lbl4.Text = "Νυχτερινές:"
Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
Me.Lbl1.Location = New System.Drawing.Point(162, 382)
Me.Lbl1.Name = "Lbl1"
Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl1.Size = New System.Drawing.Size(147, 18)
Me.Lbl1.TabIndex = 313
Me.Lbl1.Text = "Υπερεργασία 1,20:"
Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
Me.Lbl2.Location = New System.Drawing.Point(162, 403)
Me.Lbl2.Name = "Lbl2"
Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl2.Size = New System.Drawing.Size(147, 18)
Me.Lbl2.TabIndex = 312
Me.Lbl2.Text = "Επιπλέον Ώρες"
Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
Me.Lbl3.Location = New System.Drawing.Point(162, 424)
Me.Lbl3.Name = "Lbl3"
Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl3.Size = New System.Drawing.Size(147, 18)
Me.Lbl3.TabIndex = 311
Me.Lbl3.Text = "Υπερωρία 1,40:"
Me.Lbl0.BackColor = System.Drawing.SystemColors.Control
Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
Me.Lbl0.Location = New System.Drawing.Point(3, 445)
Me.Lbl0.Name = "Lbl0"
Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl0.Size = New System.Drawing.Size(148, 18)
Me.Lbl0.TabIndex = 310
Me.Lbl0.Text = "Ημέρες/Εβδομάδα:"
Me.ApotLbl.BackColor = System.Drawing.SystemColors.Control
Me.ApotLbl.Cursor = System.Windows.Forms.Cursors.Default
Me.ApotLbl.ForeColor = System.Drawing.SystemColors.ControlText
Me.ApotLbl.Location = New System.Drawing.Point(3, 550)
Me.ApotLbl.Name = "ApotLbl"
Me.ApotLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ApotLbl.Size = New System.Drawing.Size(739, 15)
Me.ApotLbl.TabIndex = 309
Me.PrintForm1.DocumentName = "document"
Me.PrintForm1.Form = Me
Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
Me.PrintForm1.PrintFileName = Nothing
Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(899, 596)
Me.Controls.Add(Me.Xmo)
Me.Controls.Add(Me.Xadia41)
Me.Controls.Add(Me.Xasth_41)
Me.Controls.Add(Me.Xhmer41)
Me.Controls.Add(Me.Xora441)
Me.Controls.Add(Me.Xora341)
Me.Controls.Add(Me.Xora241)
Me.Controls.Add(Me.Xora141)
Me.Controls.Add(Me.Xadia40)
Me.Controls.Add(Me.Xasth40)
Me.Controls.Add(Me.Xhmer40)
Me.Controls.Add(Me.Xora440)
Me.Controls.Add(Me.Xora340)
Me.Controls.Add(Me.Xora240)
Me.Controls.Add(Me.Xora140)
Me.Controls.Add(Me.Xadia39)
Me.Controls.Add(Me.Xasth39)
Me.Controls.Add(Me.Xhmer39)
Me.Controls.Add(Me.Xora439)
Me.Controls.Add(Me.Xora339)
Me.Controls.Add(Me.Xora239)
Me.Controls.Add(Me.Xora139)
Me.Controls.Add(Me.Xadia38)
Me.Controls.Add(Me.Xasth38)
Me.Controls.Add(Me.Xhmer38)
Me.Controls.Add(Me.Xora438)
Me.Controls.Add(Me.Xora338)
Me.Controls.Add(Me.Xora238)
Me.Controls.Add(Me.Xora138)
Me.Controls.Add(Me.Xadia37)
Me.Controls.Add(Me.Xasth37)
Me.Controls.Add(Me.Xhmer37)
Me.Controls.Add(Me.Xora437)
Me.Controls.Add(Me.Xora337)
Me.Controls.Add(Me.Xora237)
Me.Controls.Add(Me.Xora137)
Me.Controls.Add(Me.Xora136)
Me.Controls.Add(Me.Xora236)
Me.Controls.Add(Me.Xora336)
Me.Controls.Add(Me.Xora436)
Me.Controls.Add(Me.Xhmer36)
Me.Controls.Add(Me.Xasth36)
Me.Controls.Add(Me.Xadia36)
Me.Controls.Add(Me.Xora135)
Me.Controls.Add(Me.Xora235)
Me.Controls.Add(Me.Xora335)
Me.Controls.Add(Me.Xora435)
Me.Controls.Add(Me.Xhmer35)
Me.Controls.Add(Me.Xasth35)
Me.Controls.Add(Me.Xadia35)
Me.Controls.Add(Me.Xadia34)
Me.Controls.Add(Me.Xasth34)
Me.Controls.Add(Me.Xadia33)
Me.Controls.Add(Me.Xasth33)
Me.Controls.Add(Me.Xadia32)
Me.Controls.Add(Me.Xasth32)
Me.Controls.Add(Me.Xadia31)
Me.Controls.Add(Me.Xasth31)
Me.Controls.Add(Me.Xyper1)
Me.Controls.Add(Me.Xhmer31)
Me.Controls.Add(Me.Xhmer32)
Me.Controls.Add(Me.Xhmer33)
Me.Controls.Add(Me.Xhmer34)
Me.Controls.Add(Me.Xora434)
Me.Controls.Add(Me.Xora334)
Me.Controls.Add(Me.Xora234)
Me.Controls.Add(Me.Xora134)
Me.Controls.Add(Me.Xora433)
Me.Controls.Add(Me.Xora333)
Me.Controls.Add(Me.Xora233)
Me.Controls.Add(Me.Xora133)
Me.Controls.Add(Me.Xora432)
Me.Controls.Add(Me.Xora332)
Me.Controls.Add(Me.Xora232)
Me.Controls.Add(Me.Xora132)
Me.Controls.Add(Me.Xora431)
Me.Controls.Add(Me.Xora331)
Me.Controls.Add(Me.Xora231)
Me.Controls.Add(Me.Xora131)
Me.Controls.Add(Me.Xasth30)
Me.Controls.Add(Me.Xasth29)
Me.Controls.Add(Me.Xasth28)
Me.Controls.Add(Me.Xasth27)
Me.Controls.Add(Me.Xasth26)
Me.Controls.Add(Me.Xasth25)
Me.Controls.Add(Me.Xasth24)
Me.Controls.Add(Me.Xasth23)
Me.Controls.Add(Me.Xasth22)
Me.Controls.Add(Me.Xasth21)
Me.Controls.Add(Me.Xasth20)
Me.Controls.Add(Me.Xasth19)
Me.Controls.Add(Me.Xasth18)
Me.Controls.Add(Me.Xasth17)
Me.Controls.Add(Me.Xasth16)
Me.Controls.Add(Me.Xasth15)
Me.Controls.Add(Me.Xasth14)
Me.Controls.Add(Me.Xasth13)
Me.Controls.Add(Me.Xasth12)
Me.Controls.Add(Me.Xasth11)
Me.Controls.Add(Me.Xasth10)
Me.Controls.Add(Me.Xasth9)
Me.Controls.Add(Me.Xasth8)
Me.Controls.Add(Me.Xasth7)
Me.Controls.Add(Me.Xasth6)
Me.Controls.Add(Me.Xasth5)
Me.Controls.Add(Me.Xasth4)
Me.Controls.Add(Me.Xasth3)
Me.Controls.Add(Me.Xasth2)
Me.Controls.Add(Me.Xasth1)
Me.Controls.Add(Me.Xasth0)
Me.Controls.Add(Me.Xadia30)
Me.Controls.Add(Me.Xadia29)
Me.Controls.Add(Me.Xadia28)
Me.Controls.Add(Me.Xadia27)
Me.Controls.Add(Me.Xadia26)
Me.Controls.Add(Me.Xadia25)
Me.Controls.Add(Me.Xadia24)
Me.Controls.Add(Me.Xadia23)
Me.Controls.Add(Me.Xadia22)
Me.Controls.Add(Me.Xadia21)
Me.Controls.Add(Me.Xadia20)

	End Sub
#End Region 
End Class
