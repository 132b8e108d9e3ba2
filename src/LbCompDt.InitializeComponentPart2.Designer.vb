Partial Class LbCompDt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LbCompDt))
        '
        'Cpateras
        '
        Me.Cpateras.Location = New System.Drawing.Point(172, 172)
        Me.Cpateras.MaxLength = 15
        Me.Cpateras.Name = "Cpateras"
        Me.Cpateras.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cpateras.Size = New System.Drawing.Size(150, 15)
        Me.Cpateras.TabIndex = 14
        '
        'CnomMorf
        '
        Me.CnomMorf.AcceptsReturn = True
        Me.CnomMorf.BackColor = System.Drawing.SystemColors.Window
        Me.CnomMorf.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CnomMorf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CnomMorf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CnomMorf.Location = New System.Drawing.Point(172, 193)
        Me.CnomMorf.MaxLength = 10
        Me.CnomMorf.Name = "CnomMorf"
        Me.CnomMorf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CnomMorf.Size = New System.Drawing.Size(100, 15)
        Me.CnomMorf.TabIndex = 16
        '
        'CeidComp
        '
        Me.CeidComp.AcceptsReturn = True
        Me.CeidComp.BackColor = System.Drawing.SystemColors.Window
        Me.CeidComp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CeidComp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CeidComp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CeidComp.Location = New System.Drawing.Point(172, 214)
        Me.CeidComp.MaxLength = 50
        Me.CeidComp.Name = "CeidComp"
        Me.CeidComp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CeidComp.Size = New System.Drawing.Size(400, 15)
        Me.CeidComp.TabIndex = 18
        '
        'Cedra
        '
        Me.Cedra.AcceptsReturn = True
        Me.Cedra.BackColor = System.Drawing.SystemColors.Window
        Me.Cedra.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Cedra.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Cedra.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cedra.Location = New System.Drawing.Point(172, 130)
        Me.Cedra.MaxLength = 15
        Me.Cedra.Name = "Cedra"
        Me.Cedra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cedra.Size = New System.Drawing.Size(150, 15)
        Me.Cedra.TabIndex = 10
        '
        'Cdoy
        '
        Me.Cdoy.AcceptsReturn = True
        Me.Cdoy.BackColor = System.Drawing.SystemColors.Window
        Me.Cdoy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Cdoy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Cdoy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cdoy.Location = New System.Drawing.Point(172, 235)
        Me.Cdoy.MaxLength = 20
        Me.Cdoy.Name = "Cdoy"
        Me.Cdoy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cdoy.Size = New System.Drawing.Size(140, 15)
        Me.Cdoy.TabIndex = 19
        '
        'CafmTayf
        '
        Me.CafmTayf.AcceptsReturn = True
        Me.CafmTayf.BackColor = System.Drawing.SystemColors.Window
        Me.CafmTayf.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CafmTayf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CafmTayf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CafmTayf.Location = New System.Drawing.Point(172, 257)
        Me.CafmTayf.MaxLength = 14
        Me.CafmTayf.Name = "CafmTayf"
        Me.CafmTayf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CafmTayf.Size = New System.Drawing.Size(140, 15)
        Me.CafmTayf.TabIndex = 21
        '
        'ClogTrap0
        '
        Me.ClogTrap0.AcceptsReturn = True
        Me.ClogTrap0.BackColor = System.Drawing.SystemColors.Window
        Me.ClogTrap0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClogTrap0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ClogTrap0.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ClogTrap0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ClogTrap.SetIndex(Me.ClogTrap0, CType(0, Short))
        Me.ClogTrap0.Location = New System.Drawing.Point(436, 257)
        Me.ClogTrap0.MaxLength = 28
        Me.ClogTrap0.Name = "ClogTrap0"
        Me.ClogTrap0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ClogTrap0.Size = New System.Drawing.Size(204, 14)
        Me.ClogTrap0.TabIndex = 22
        '
        'Cmemo
        '
        Me.Cmemo.AcceptsReturn = True
        Me.Cmemo.BackColor = System.Drawing.SystemColors.Window
        Me.Cmemo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Cmemo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Cmemo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cmemo.Location = New System.Drawing.Point(172, 278)
        Me.Cmemo.MaxLength = 64
        Me.Cmemo.Name = "Cmemo"
        Me.Cmemo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cmemo.Size = New System.Drawing.Size(429, 15)
        Me.Cmemo.TabIndex = 23
        '
        'Ctrap
        '
        Me.Ctrap.AcceptsReturn = True
        Me.Ctrap.BackColor = System.Drawing.SystemColors.Window
        Me.Ctrap.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ctrap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ctrap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ctrap.Location = New System.Drawing.Point(438, 235)
        Me.Ctrap.MaxLength = 4
        Me.Ctrap.Name = "Ctrap"
        Me.Ctrap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ctrap.Size = New System.Drawing.Size(40, 15)
        Me.Ctrap.TabIndex = 20
        '
        'Find13
        '
        Me.Find13.BackColor = System.Drawing.SystemColors.Control
        Me.Find13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find13.Image = CType(resources.GetObject("Find13.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find13, CType(13, Short))
        Me.Find13.Location = New System.Drawing.Point(416, 235)
        Me.Find13.Name = "Find13"
        Me.Find13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find13.Size = New System.Drawing.Size(16, 16)
        Me.Find13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find13.TabIndex = 323
        Me.Find13.TabStop = False
        '
        'Find14
        '
        Me.Find14.BackColor = System.Drawing.SystemColors.Control
        Me.Find14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find14.Image = CType(resources.GetObject("Find14.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find14, CType(14, Short))
        Me.Find14.Location = New System.Drawing.Point(456, 67)
        Me.Find14.Name = "Find14"
        Me.Find14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find14.Size = New System.Drawing.Size(16, 16)
        Me.Find14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find14.TabIndex = 326
        Me.Find14.TabStop = False
        '
        'Ckad0
        '
        Me.Ckad0.AcceptsReturn = True
        Me.Ckad0.BackColor = System.Drawing.SystemColors.Window
        Me.Ckad0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ckad0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ckad0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ckad.SetIndex(Me.Ckad0, CType(0, Short))
        Me.Ckad0.Location = New System.Drawing.Point(476, 67)
        Me.Ckad0.MaxLength = 4
        Me.Ckad0.Name = "Ckad0"
        Me.Ckad0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ckad0.Size = New System.Drawing.Size(40, 15)
        Me.Ckad0.TabIndex = 4
        '
        'CkadEfor0
        '
        Me.CkadEfor0.AcceptsReturn = True
        Me.CkadEfor0.BackColor = System.Drawing.SystemColors.Window
        Me.CkadEfor0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CkadEfor0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CkadEfor0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CkadEfor.SetIndex(Me.CkadEfor0, CType(0, Short))
        Me.CkadEfor0.Location = New System.Drawing.Point(476, 88)
        Me.CkadEfor0.MaxLength = 12
        Me.CkadEfor0.Name = "CkadEfor0"
        Me.CkadEfor0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CkadEfor0.Size = New System.Drawing.Size(120, 15)
        Me.CkadEfor0.TabIndex = 7
        '
        'Find15
        '
        Me.Find15.BackColor = System.Drawing.SystemColors.Control
        Me.Find15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find15.Image = CType(resources.GetObject("Find15.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find15, CType(15, Short))
        Me.Find15.Location = New System.Drawing.Point(456, 87)
        Me.Find15.Name = "Find15"
        Me.Find15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find15.Size = New System.Drawing.Size(16, 16)
        Me.Find15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find15.TabIndex = 329
        Me.Find15.TabStop = False
        '
        'CkadEfor1
        '
        Me.CkadEfor1.AcceptsReturn = True
        Me.CkadEfor1.BackColor = System.Drawing.SystemColors.Window
        Me.CkadEfor1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CkadEfor1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CkadEfor1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CkadEfor.SetIndex(Me.CkadEfor1, CType(1, Short))
        Me.CkadEfor1.Location = New System.Drawing.Point(476, 109)
        Me.CkadEfor1.MaxLength = 12
        Me.CkadEfor1.Name = "CkadEfor1"
        Me.CkadEfor1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CkadEfor1.Size = New System.Drawing.Size(120, 15)
        Me.CkadEfor1.TabIndex = 9
        '
        'Find17
        '
        Me.Find17.BackColor = System.Drawing.SystemColors.Control
        Me.Find17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find17.Image = CType(resources.GetObject("Find17.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find17, CType(17, Short))
        Me.Find17.Location = New System.Drawing.Point(456, 129)
        Me.Find17.Name = "Find17"
        Me.Find17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find17.Size = New System.Drawing.Size(16, 16)
        Me.Find17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find17.TabIndex = 330
        Me.Find17.TabStop = False
        '
        'CkadEfor2
        '
        Me.CkadEfor2.AcceptsReturn = True
        Me.CkadEfor2.BackColor = System.Drawing.SystemColors.Window
        Me.CkadEfor2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CkadEfor2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CkadEfor2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CkadEfor.SetIndex(Me.CkadEfor2, CType(2, Short))
        Me.CkadEfor2.Location = New System.Drawing.Point(476, 130)
        Me.CkadEfor2.MaxLength = 12
        Me.CkadEfor2.Name = "CkadEfor2"
        Me.CkadEfor2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CkadEfor2.Size = New System.Drawing.Size(120, 15)
        Me.CkadEfor2.TabIndex = 11
        '
        'Find16
        '
        Me.Find16.BackColor = System.Drawing.SystemColors.Control
        Me.Find16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find16.Image = CType(resources.GetObject("Find16.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find16, CType(16, Short))
        Me.Find16.Location = New System.Drawing.Point(456, 108)
        Me.Find16.Name = "Find16"
        Me.Find16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find16.Size = New System.Drawing.Size(16, 16)
        Me.Find16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find16.TabIndex = 331
        Me.Find16.TabStop = False
        '
        'CergOrg
        '
        Me.CergOrg.AcceptsReturn = True
        Me.CergOrg.BackColor = System.Drawing.SystemColors.Window
        Me.CergOrg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CergOrg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CergOrg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CergOrg.Location = New System.Drawing.Point(437, 193)
        Me.CergOrg.MaxLength = 40
        Me.CergOrg.Name = "CergOrg"
        Me.CergOrg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CergOrg.Size = New System.Drawing.Size(204, 15)
        Me.CergOrg.TabIndex = 17
        '
        'Cemail
        '
        Me.Cemail.AcceptsReturn = True
        Me.Cemail.BackColor = System.Drawing.SystemColors.Window
        Me.Cemail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Cemail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Cemail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cemail.Location = New System.Drawing.Point(405, 172)
        Me.Cemail.MaxLength = 50
        Me.Cemail.Name = "Cemail"
        Me.Cemail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cemail.Size = New System.Drawing.Size(204, 15)
        Me.Cemail.TabIndex = 15
        '
        'Ckad1
        '
        Me.Ckad1.AcceptsReturn = True
        Me.Ckad1.BackColor = System.Drawing.SystemColors.Window
        Me.Ckad1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ckad1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ckad1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ckad.SetIndex(Me.Ckad1, CType(1, Short))
        Me.Ckad1.Location = New System.Drawing.Point(540, 67)
        Me.Ckad1.MaxLength = 4
        Me.Ckad1.Name = "Ckad1"
        Me.Ckad1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ckad1.Size = New System.Drawing.Size(40, 15)
        Me.Ckad1.TabIndex = 5
        '
        'Find24
        '
        Me.Find24.BackColor = System.Drawing.SystemColors.Control
        Me.Find24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find24.Image = CType(resources.GetObject("Find24.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find24, CType(24, Short))
        Me.Find24.Location = New System.Drawing.Point(520, 67)
        Me.Find24.Name = "Find24"
        Me.Find24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find24.Size = New System.Drawing.Size(16, 16)
        Me.Find24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find24.TabIndex = 348
        Me.Find24.TabStop = False
        '
        'Camka
        '
        Me.Camka.AcceptsReturn = True
        Me.Camka.BackColor = System.Drawing.SystemColors.Window
        Me.Camka.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Camka.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Camka.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Camka.Location = New System.Drawing.Point(456, 151)
        Me.Camka.MaxLength = 11
        Me.Camka.Name = "Camka"
        Me.Camka.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Camka.Size = New System.Drawing.Size(109, 15)
        Me.Camka.TabIndex = 13
        '
        'CompTabTabPage1
        '
        Me.CompTabTabPage1.Controls.Add(Me.Ypateras)
        Me.CompTabTabPage1.Controls.Add(Me.Yafm)
        Me.CompTabTabPage1.Controls.Add(Me.Ydoy)
        Me.CompTabTabPage1.Controls.Add(Me.Ytayf)
        Me.CompTabTabPage1.Controls.Add(Me.Ythlef)
        Me.CompTabTabPage1.Controls.Add(Me.Ytk)
        Me.CompTabTabPage1.Controls.Add(Me.Ypolh)
        Me.CompTabTabPage1.Controls.Add(Me.Yodos)
        Me.CompTabTabPage1.Controls.Add(Me.Yonoma)
        Me.CompTabTabPage1.Controls.Add(Me.Yepon)
        Me.CompTabTabPage1.Controls.Add(Me.Lbl22)
        Me.CompTabTabPage1.Controls.Add(Me.Lbl21)
        Me.CompTabTabPage1.Controls.Add(Me.Lbl20)
        Me.CompTabTabPage1.Controls.Add(Me.Lbl19)
        Me.CompTabTabPage1.Controls.Add(Me.Lbl18)
        Me.CompTabTabPage1.Controls.Add(Me.Lbl17)
        Me.CompTabTabPage1.Controls.Add(Me.Lbl16)
        Me.CompTabTabPage1.Controls.Add(Me.Lbl15)
        Me.CompTabTabPage1.Controls.Add(Me.Lbl14)
        Me.CompTabTabPage1.Controls.Add(Me.Lbl13)
        Me.CompTabTabPage1.Location = New System.Drawing.Point(4, 43)
        Me.CompTabTabPage1.Name = "CompTabTabPage1"
        Me.CompTabTabPage1.Size = New System.Drawing.Size(652, 347)
        Me.CompTabTabPage1.TabIndex = 1
        Me.CompTabTabPage1.Text = "Υπεύθυνος"
        '
        'Ypateras
        '
        Me.Ypateras.AcceptsReturn = True
        Me.Ypateras.BackColor = System.Drawing.SystemColors.Window
        Me.Ypateras.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ypateras.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ypateras.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ypateras.Location = New System.Drawing.Point(150, 129)
        Me.Ypateras.MaxLength = 15
        Me.Ypateras.Name = "Ypateras"
        Me.Ypateras.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ypateras.Size = New System.Drawing.Size(150, 15)
        Me.Ypateras.TabIndex = 30
        '
        'Yafm
        '
        Me.Yafm.AcceptsReturn = True
        Me.Yafm.BackColor = System.Drawing.SystemColors.Window
        Me.Yafm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yafm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yafm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yafm.Location = New System.Drawing.Point(150, 192)
        Me.Yafm.MaxLength = 14
        Me.Yafm.Name = "Yafm"
        Me.Yafm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yafm.Size = New System.Drawing.Size(140, 15)
        Me.Yafm.TabIndex = 33
        '
        'Ydoy
        '
        Me.Ydoy.AcceptsReturn = True
        Me.Ydoy.BackColor = System.Drawing.SystemColors.Window
        Me.Ydoy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ydoy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ydoy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ydoy.Location = New System.Drawing.Point(150, 171)
        Me.Ydoy.MaxLength = 20
        Me.Ydoy.Name = "Ydoy"
        Me.Ydoy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ydoy.Size = New System.Drawing.Size(200, 15)
        Me.Ydoy.TabIndex = 32
        '
        'Ytayf
        '
        Me.Ytayf.AcceptsReturn = True
        Me.Ytayf.BackColor = System.Drawing.SystemColors.Window
        Me.Ytayf.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ytayf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ytayf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ytayf.Location = New System.Drawing.Point(150, 150)
        Me.Ytayf.MaxLength = 8
        Me.Ytayf.Name = "Ytayf"
        Me.Ytayf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ytayf.Size = New System.Drawing.Size(80, 15)
        Me.Ytayf.TabIndex = 31
        '
        'Ythlef
        '
        Me.Ythlef.AcceptsReturn = True
        Me.Ythlef.BackColor = System.Drawing.SystemColors.Window
        Me.Ythlef.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ythlef.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ythlef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ythlef.Location = New System.Drawing.Point(150, 108)
        Me.Ythlef.MaxLength = 12
        Me.Ythlef.Name = "Ythlef"
        Me.Ythlef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ythlef.Size = New System.Drawing.Size(120, 15)
        Me.Ythlef.TabIndex = 29
        '
        'Ytk
        '
        Me.Ytk.AcceptsReturn = True
        Me.Ytk.BackColor = System.Drawing.SystemColors.Window
        Me.Ytk.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ytk.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ytk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ytk.Location = New System.Drawing.Point(150, 87)
        Me.Ytk.MaxLength = 5
        Me.Ytk.Name = "Ytk"
        Me.Ytk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ytk.Size = New System.Drawing.Size(50, 15)
        Me.Ytk.TabIndex = 28
        '
        'Ypolh
        '
        Me.Ypolh.AcceptsReturn = True
        Me.Ypolh.BackColor = System.Drawing.SystemColors.Window
        Me.Ypolh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ypolh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ypolh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ypolh.Location = New System.Drawing.Point(150, 66)
        Me.Ypolh.MaxLength = 15
        Me.Ypolh.Name = "Ypolh"
        Me.Ypolh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ypolh.Size = New System.Drawing.Size(150, 15)
        Me.Ypolh.TabIndex = 27
        '
        'Yodos
        '
        Me.Yodos.AcceptsReturn = True
        Me.Yodos.BackColor = System.Drawing.SystemColors.Window
        Me.Yodos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yodos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yodos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yodos.Location = New System.Drawing.Point(150, 45)
        Me.Yodos.MaxLength = 30
        Me.Yodos.Name = "Yodos"
        Me.Yodos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yodos.Size = New System.Drawing.Size(300, 15)
        Me.Yodos.TabIndex = 26
        '
        'Yonoma
        '
        Me.Yonoma.AcceptsReturn = True
        Me.Yonoma.BackColor = System.Drawing.SystemColors.Window
        Me.Yonoma.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yonoma.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yonoma.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yonoma.Location = New System.Drawing.Point(150, 24)
        Me.Yonoma.MaxLength = 15
        Me.Yonoma.Name = "Yonoma"
        Me.Yonoma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yonoma.Size = New System.Drawing.Size(150, 15)
        Me.Yonoma.TabIndex = 25
        '
        'Yepon
        '
        Me.Yepon.AcceptsReturn = True
        Me.Yepon.BackColor = System.Drawing.SystemColors.Window
        Me.Yepon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yepon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yepon.Location = New System.Drawing.Point(150, 3)
        Me.Yepon.MaxLength = 30
        Me.Yepon.Name = "Yepon"
        Me.Yepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yepon.Size = New System.Drawing.Size(300, 15)
        Me.Yepon.TabIndex = 24
        '
        'Lbl22
        '
        Me.Lbl22.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl22, CType(22, Short))
        Me.Lbl22.Location = New System.Drawing.Point(3, 129)
        Me.Lbl22.Name = "Lbl22"
        Me.Lbl22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl22.Size = New System.Drawing.Size(143, 18)
        Me.Lbl22.TabIndex = 231
        Me.Lbl22.Text = "Πατρώνυμο:"
        '
        'Lbl21
        '
        Me.Lbl21.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl21, CType(21, Short))
        Me.Lbl21.Location = New System.Drawing.Point(3, 171)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl21.Size = New System.Drawing.Size(143, 18)
        Me.Lbl21.TabIndex = 230
        Me.Lbl21.Text = "Δ.Ο.Υ.:"
        '
        'Lbl20
        '
        Me.Lbl20.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl20, CType(20, Short))
        Me.Lbl20.Location = New System.Drawing.Point(3, 150)
        Me.Lbl20.Name = "Lbl20"
        Me.Lbl20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl20.Size = New System.Drawing.Size(143, 18)
        Me.Lbl20.TabIndex = 229
        Me.Lbl20.Text = "Αριθ.Ταυτότητας:"
        '
        'Lbl19
        '
        Me.Lbl19.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl19, CType(19, Short))
        Me.Lbl19.Location = New System.Drawing.Point(3, 3)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl19.Size = New System.Drawing.Size(143, 18)
        Me.Lbl19.TabIndex = 228
        Me.Lbl19.Text = "Επώνυμο:"
        '
        'Lbl18
        '
        Me.Lbl18.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl18, CType(18, Short))
        Me.Lbl18.Location = New System.Drawing.Point(3, 24)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl18.Size = New System.Drawing.Size(143, 18)
        Me.Lbl18.TabIndex = 227
        Me.Lbl18.Text = "Όνομα:"
        '
        'Lbl17
        '
        Me.Lbl17.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl17, CType(17, Short))
        Me.Lbl17.Location = New System.Drawing.Point(3, 192)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl17.Size = New System.Drawing.Size(143, 18)
        Me.Lbl17.TabIndex = 226
        Me.Lbl17.Text = "Α.Φ.Μ.:"
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
        Me.Lbl16.Location = New System.Drawing.Point(3, 45)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(143, 18)
        Me.Lbl16.TabIndex = 225
        Me.Lbl16.Text = "Οδός:"
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(3, 66)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(143, 18)
        Me.Lbl15.TabIndex = 224
        Me.Lbl15.Text = "Πόλη:"
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(3, 87)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(143, 18)
        Me.Lbl14.TabIndex = 223
        Me.Lbl14.Text = "T.K.:"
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
        Me.Lbl13.Size = New System.Drawing.Size(143, 18)
        Me.Lbl13.TabIndex = 222
        Me.Lbl13.Text = "Τηλέφωνο:"
        '
        'CompTabTabPage2
        '
        Me.CompTabTabPage2.Controls.Add(Me.Cadia20)
        Me.CompTabTabPage2.Controls.Add(Me.CdoroCalc)
        Me.CompTabTabPage2.Controls.Add(Me.CorEtos)
        Me.CompTabTabPage2.Controls.Add(Me.CorMhn)
        Me.CompTabTabPage2.Controls.Add(Me.ClogoHei)
        Me.CompTabTabPage2.Controls.Add(Me.ClogoWid)
        Me.CompTabTabPage2.Controls.Add(Me.Clogo)
        Me.CompTabTabPage2.Controls.Add(Me.CapoKeim)
        Me.CompTabTabPage2.Controls.Add(Me.Find12)
        Me.CompTabTabPage2.Controls.Add(Me.Find11)
        Me.CompTabTabPage2.Controls.Add(Me.Coraria2)
        Me.CompTabTabPage2.Controls.Add(Me.Coraria1)
        Me.CompTabTabPage2.Controls.Add(Me.Coraria0)
        Me.CompTabTabPage2.Controls.Add(Me.YesNo6)
        Me.CompTabTabPage2.Controls.Add(Me.YesNo5)
        Me.CompTabTabPage2.Controls.Add(Me.ClockMon)
        Me.CompTabTabPage2.Controls.Add(Me.ClockEtos)
        Me.CompTabTabPage2.Controls.Add(Me.YesNo3)
        Me.CompTabTabPage2.Controls.Add(Me.YesNo4)
        Me.CompTabTabPage2.Controls.Add(Me.YesNo0)
        Me.CompTabTabPage2.Controls.Add(Me.YesNo2)
        Me.CompTabTabPage2.Controls.Add(Me.YesNo1)
        Me.CompTabTabPage2.Controls.Add(Me.Lbl119)
        Me.CompTabTabPage2.Controls.Add(Me.Lbl59)
        Me.CompTabTabPage2.Controls.Add(Me.Lbl58)
        Me.CompTabTabPage2.Controls.Add(Me.Lbl57)
        Me.CompTabTabPage2.Controls.Add(Me.Lbl56)
        Me.CompTabTabPage2.Controls.Add(Me.Lbl55)
        Me.CompTabTabPage2.Controls.Add(Me.Lbl54)
        Me.CompTabTabPage2.Controls.Add(Me.Lbl53)
        Me.CompTabTabPage2.Controls.Add(Me.Lbl26)
        Me.CompTabTabPage2.Controls.Add(Me.Lbl27)
        Me.CompTabTabPage2.Controls.Add(Me.Lbl25)
        Me.CompTabTabPage2.Controls.Add(Me.Lbl24)
        Me.CompTabTabPage2.Controls.Add(Me.Lbl23)
        Me.CompTabTabPage2.Location = New System.Drawing.Point(4, 43)
        Me.CompTabTabPage2.Name = "CompTabTabPage2"
        Me.CompTabTabPage2.Size = New System.Drawing.Size(652, 347)
        Me.CompTabTabPage2.TabIndex = 2
        Me.CompTabTabPage2.Text = "Λειτουργία"
        '
        'Cadia20
        '
        Me.Cadia20.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Cadia20.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cadia20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cadia20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cadia20.Location = New System.Drawing.Point(3, 324)
        Me.Cadia20.Name = "Cadia20"
        Me.Cadia20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cadia20.Size = New System.Drawing.Size(593, 20)
        Me.Cadia20.TabIndex = 53
        Me.Cadia20.Text = "Να υπολογιστούν μαζί με τις άδειες του 2021 και οι άδειες του 2020;"
        Me.Cadia20.UseVisualStyleBackColor = False
        '
        'CdoroCalc
        '
        Me.CdoroCalc.BackColor = System.Drawing.SystemColors.HighlightText
        Me.CdoroCalc.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CdoroCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.CdoroCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CdoroCalc.Location = New System.Drawing.Point(3, 299)
        Me.CdoroCalc.Name = "CdoroCalc"
        Me.CdoroCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CdoroCalc.Size = New System.Drawing.Size(593, 20)
        Me.CdoroCalc.TabIndex = 52
        Me.CdoroCalc.Text = "Υπολογισμός δώρων με την τρέχουσα εργασιακή κατάσταση του εργαζόμενου"
        Me.CdoroCalc.UseVisualStyleBackColor = False
        '
        'CorEtos
        '
        Me.CorEtos.AcceptsReturn = True
        Me.CorEtos.BackColor = System.Drawing.SystemColors.Window
        Me.CorEtos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CorEtos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CorEtos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CorEtos.Location = New System.Drawing.Point(291, 278)
        Me.CorEtos.MaxLength = 4
        Me.CorEtos.Name = "CorEtos"
        Me.CorEtos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CorEtos.Size = New System.Drawing.Size(40, 15)
        Me.CorEtos.TabIndex = 50
        Me.CorEtos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CorMhn
        '
        Me.CorMhn.AcceptsReturn = True
        Me.CorMhn.BackColor = System.Drawing.SystemColors.Window
        Me.CorMhn.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CorMhn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CorMhn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CorMhn.Location = New System.Drawing.Point(336, 278)
        Me.CorMhn.MaxLength = 2
        Me.CorMhn.Name = "CorMhn"
        Me.CorMhn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CorMhn.Size = New System.Drawing.Size(20, 15)
        Me.CorMhn.TabIndex = 51
        Me.CorMhn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ClogoHei
        '
        Me.ClogoHei.AcceptsReturn = True
        Me.ClogoHei.BackColor = System.Drawing.SystemColors.Window
        Me.ClogoHei.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClogoHei.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ClogoHei.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ClogoHei.Location = New System.Drawing.Point(336, 257)
        Me.ClogoHei.MaxLength = 4
        Me.ClogoHei.Name = "ClogoHei"
        Me.ClogoHei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ClogoHei.Size = New System.Drawing.Size(39, 15)
        Me.ClogoHei.TabIndex = 49
        Me.ClogoHei.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ClogoWid
        '
        Me.ClogoWid.AcceptsReturn = True
        Me.ClogoWid.BackColor = System.Drawing.SystemColors.Window
        Me.ClogoWid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClogoWid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ClogoWid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ClogoWid.Location = New System.Drawing.Point(291, 257)
        Me.ClogoWid.MaxLength = 4
        Me.ClogoWid.Name = "ClogoWid"
        Me.ClogoWid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ClogoWid.Size = New System.Drawing.Size(39, 15)
        Me.ClogoWid.TabIndex = 48
        Me.ClogoWid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Clogo
        '
        Me.Clogo.AcceptsReturn = True
        Me.Clogo.BackColor = System.Drawing.SystemColors.Window
        Me.Clogo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Clogo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Clogo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Clogo.Location = New System.Drawing.Point(291, 235)
        Me.Clogo.MaxLength = 25
        Me.Clogo.Name = "Clogo"
        Me.Clogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Clogo.Size = New System.Drawing.Size(244, 15)
        Me.Clogo.TabIndex = 47
        '
        'CapoKeim
        '
        Me.CapoKeim.AcceptsReturn = True
        Me.CapoKeim.BackColor = System.Drawing.SystemColors.Window
        Me.CapoKeim.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CapoKeim.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CapoKeim.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CapoKeim.Location = New System.Drawing.Point(291, 215)
        Me.CapoKeim.MaxLength = 25
        Me.CapoKeim.Name = "CapoKeim"
        Me.CapoKeim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CapoKeim.Size = New System.Drawing.Size(244, 15)
        Me.CapoKeim.TabIndex = 46
        '
        'Find12
        '
        Me.Find12.BackColor = System.Drawing.SystemColors.Control
        Me.Find12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find12.Image = CType(resources.GetObject("Find12.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find12, CType(12, Short))
        Me.Find12.Location = New System.Drawing.Point(270, 235)
        Me.Find12.Name = "Find12"
        Me.Find12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find12.Size = New System.Drawing.Size(16, 16)
        Me.Find12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find12.TabIndex = 314
        Me.Find12.TabStop = False
        '
        'Find11
        '
        Me.Find11.BackColor = System.Drawing.SystemColors.Control
        Me.Find11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find11.Image = CType(resources.GetObject("Find11.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find11, CType(11, Short))
        Me.Find11.Location = New System.Drawing.Point(270, 214)
        Me.Find11.Name = "Find11"
        Me.Find11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find11.Size = New System.Drawing.Size(16, 16)
        Me.Find11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find11.TabIndex = 313
        Me.Find11.TabStop = False
        '
        'Coraria2
        '
        Me.Coraria2.AcceptsReturn = True
        Me.Coraria2.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria2, CType(2, Short))
        Me.Coraria2.Location = New System.Drawing.Point(503, 194)
        Me.Coraria2.MaxLength = 11
        Me.Coraria2.Name = "Coraria2"
        Me.Coraria2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria2.Size = New System.Drawing.Size(100, 15)
        Me.Coraria2.TabIndex = 45
        '
        'Coraria1
        '
        Me.Coraria1.AcceptsReturn = True
        Me.Coraria1.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria1, CType(1, Short))
        Me.Coraria1.Location = New System.Drawing.Point(397, 194)
        Me.Coraria1.MaxLength = 11
        Me.Coraria1.Name = "Coraria1"
        Me.Coraria1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria1.Size = New System.Drawing.Size(100, 15)
        Me.Coraria1.TabIndex = 44
        '
        'Coraria0
        '
        Me.Coraria0.AcceptsReturn = True
        Me.Coraria0.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria0, CType(0, Short))
        Me.Coraria0.Location = New System.Drawing.Point(291, 194)
        Me.Coraria0.MaxLength = 11
        Me.Coraria0.Name = "Coraria0"
        Me.Coraria0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria0.Size = New System.Drawing.Size(100, 15)
        Me.Coraria0.TabIndex = 43
        '
        'YesNo6
        '
        Me.YesNo6.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo6.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo6, CType(6, Short))
        Me.YesNo6.Items.AddRange(New Object() {"Όχι", "Ναι <11,06", "Ναι <8,03", "Πάντα με 11,06"})
        Me.YesNo6.Location = New System.Drawing.Point(466, 148)
        Me.YesNo6.Name = "YesNo6"
        Me.YesNo6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo6.Size = New System.Drawing.Size(130, 24)
        Me.YesNo6.TabIndex = 40
        '
        'YesNo5
        '
        Me.YesNo5.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo5.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo5, CType(5, Short))
        Me.YesNo5.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.YesNo5.Location = New System.Drawing.Point(466, 124)
        Me.YesNo5.Name = "YesNo5"
        Me.YesNo5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo5.Size = New System.Drawing.Size(60, 24)
        Me.YesNo5.TabIndex = 39
        '
        'ClockMon
        '
        Me.ClockMon.AcceptsReturn = True
        Me.ClockMon.BackColor = System.Drawing.SystemColors.Window
        Me.ClockMon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClockMon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ClockMon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ClockMon.Location = New System.Drawing.Point(337, 175)
        Me.ClockMon.MaxLength = 2
        Me.ClockMon.Name = "ClockMon"
        Me.ClockMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ClockMon.Size = New System.Drawing.Size(20, 15)
        Me.ClockMon.TabIndex = 42
        Me.ClockMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ClockEtos
        '
        Me.ClockEtos.AcceptsReturn = True
        Me.ClockEtos.BackColor = System.Drawing.SystemColors.Window
        Me.ClockEtos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClockEtos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ClockEtos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ClockEtos.Location = New System.Drawing.Point(291, 175)
        Me.ClockEtos.MaxLength = 4
        Me.ClockEtos.Name = "ClockEtos"
        Me.ClockEtos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ClockEtos.Size = New System.Drawing.Size(40, 15)
        Me.ClockEtos.TabIndex = 41
        Me.ClockEtos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'YesNo3
        '
        Me.YesNo3.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo3.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo3, CType(3, Short))
        Me.YesNo3.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.YesNo3.Location = New System.Drawing.Point(466, 76)
        Me.YesNo3.Name = "YesNo3"
        Me.YesNo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo3.Size = New System.Drawing.Size(60, 24)
        Me.YesNo3.TabIndex = 37
        '
        'YesNo4
        '
        Me.YesNo4.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo4.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo4, CType(4, Short))
        Me.YesNo4.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.YesNo4.Location = New System.Drawing.Point(466, 100)
        Me.YesNo4.Name = "YesNo4"
        Me.YesNo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo4.Size = New System.Drawing.Size(60, 24)
        Me.YesNo4.TabIndex = 38
        '
        'YesNo0
        '
        Me.YesNo0.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo0.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo0, CType(0, Short))
        Me.YesNo0.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.YesNo0.Location = New System.Drawing.Point(466, 4)
        Me.YesNo0.Name = "YesNo0"
        Me.YesNo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo0.Size = New System.Drawing.Size(60, 24)
        Me.YesNo0.TabIndex = 34
        '
        'YesNo2
        '
        Me.YesNo2.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo2, CType(2, Short))
        Me.YesNo2.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.YesNo2.Location = New System.Drawing.Point(466, 52)
        Me.YesNo2.Name = "YesNo2"
        Me.YesNo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo2.Size = New System.Drawing.Size(60, 24)
        Me.YesNo2.TabIndex = 36
        '
        'YesNo1
        '
        Me.YesNo1.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo1, CType(1, Short))
        Me.YesNo1.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.YesNo1.Location = New System.Drawing.Point(466, 28)
        Me.YesNo1.Name = "YesNo1"
        Me.YesNo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo1.Size = New System.Drawing.Size(60, 24)
        Me.YesNo1.TabIndex = 35
        '
        'Lbl119
        '
        Me.Lbl119.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl119.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl119.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl119, CType(119, Short))
        Me.Lbl119.Location = New System.Drawing.Point(3, 278)
        Me.Lbl119.Name = "Lbl119"
        Me.Lbl119.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl119.Size = New System.Drawing.Size(282, 18)
        Me.Lbl119.TabIndex = 322
        Me.Lbl119.Text = "Διατήρηση Ωριμάνσεων(Ετ./Μην):"
        '
        'Lbl59
        '
        Me.Lbl59.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl59.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl59, CType(59, Short))
        Me.Lbl59.Location = New System.Drawing.Point(3, 257)
        Me.Lbl59.Name = "Lbl59"
        Me.Lbl59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl59.Size = New System.Drawing.Size(282, 18)
        Me.Lbl59.TabIndex = 315
        Me.Lbl59.Text = "Πλάτος / Ύψος Λογότυπου:"
        '
        'Lbl58
        '
        Me.Lbl58.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl58.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl58, CType(58, Short))
        Me.Lbl58.Location = New System.Drawing.Point(3, 236)
        Me.Lbl58.Name = "Lbl58"
        Me.Lbl58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl58.Size = New System.Drawing.Size(260, 18)
        Me.Lbl58.TabIndex = 312
        Me.Lbl58.Text = "Λογότυπο Εταιρείας:"
        '
        'Lbl57
        '
        Me.Lbl57.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl57.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl57, CType(57, Short))
        Me.Lbl57.Location = New System.Drawing.Point(3, 215)
        Me.Lbl57.Name = "Lbl57"
        Me.Lbl57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl57.Size = New System.Drawing.Size(260, 18)
        Me.Lbl57.TabIndex = 311
        Me.Lbl57.Text = "Κείμενο Απόδειξης:"
        '
        'Lbl56
        '
        Me.Lbl56.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl56.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl56, CType(56, Short))
        Me.Lbl56.Location = New System.Drawing.Point(3, 194)
        Me.Lbl56.Name = "Lbl56"
        Me.Lbl56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl56.Size = New System.Drawing.Size(282, 18)
        Me.Lbl56.TabIndex = 310
        Me.Lbl56.Text = "Ωράρια βαρδιών Α-Β-Γ ξεν/υπαλλ.:"
        '
        'Lbl55
        '
        Me.Lbl55.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl55.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl55, CType(55, Short))
        Me.Lbl55.Location = New System.Drawing.Point(3, 127)
        Me.Lbl55.Name = "Lbl55"
        Me.Lbl55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl55.Size = New System.Drawing.Size(457, 20)
        Me.Lbl55.TabIndex = 308
        Me.Lbl55.Text = "Ενεργή Εταιρεία:"
        '
        'Lbl54
        '
        Me.Lbl54.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl54.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl54, CType(54, Short))
        Me.Lbl54.Location = New System.Drawing.Point(3, 151)
        Me.Lbl54.Name = "Lbl54"
        Me.Lbl54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl54.Size = New System.Drawing.Size(457, 20)
        Me.Lbl54.TabIndex = 307
        Me.Lbl54.Text = "Χρήση ασφ/κής κλάσης στον υπολογισμό ασφ/κών ημερών:"
        '
        'Lbl53
        '
        Me.Lbl53.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl53, CType(53, Short))
        Me.Lbl53.Location = New System.Drawing.Point(3, 174)
        Me.Lbl53.Name = "Lbl53"
        Me.Lbl53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl53.Size = New System.Drawing.Size(282, 18)
        Me.Lbl53.TabIndex = 306
        Me.Lbl53.Text = "Έτος/Μήνας κλειδώματος μεταβολών:"
        '
        'Lbl26
        '
        Me.Lbl26.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl26, CType(26, Short))
        Me.Lbl26.Location = New System.Drawing.Point(3, 79)
        Me.Lbl26.Name = "Lbl26"
        Me.Lbl26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl26.Size = New System.Drawing.Size(457, 20)
        Me.Lbl26.TabIndex = 298
        Me.Lbl26.Text = "Αυτόματος υπολογισμός ημερών από ωράρια/ημερολόγιο:"
        '
        'Lbl27
        '
        Me.Lbl27.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl27, CType(27, Short))
        Me.Lbl27.Location = New System.Drawing.Point(3, 103)
        Me.Lbl27.Name = "Lbl27"
        Me.Lbl27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl27.Size = New System.Drawing.Size(457, 20)
        Me.Lbl27.TabIndex = 235
        Me.Lbl27.Text = "Αυτόματος υπολ/σμός ωρών νυχτερινών/αργιών/νυχτ.αργιών:"
        '
        'Lbl25
        '
        Me.Lbl25.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl25, CType(25, Short))
        Me.Lbl25.Location = New System.Drawing.Point(5, 55)
        Me.Lbl25.Name = "Lbl25"
        Me.Lbl25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl25.Size = New System.Drawing.Size(455, 20)
        Me.Lbl25.TabIndex = 234
        Me.Lbl25.Text = "Διαχείριση οικοδομικών:"
        '
        'Lbl24
        '
        Me.Lbl24.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl24, CType(24, Short))
        Me.Lbl24.Location = New System.Drawing.Point(5, 31)
        Me.Lbl24.Name = "Lbl24"
        Me.Lbl24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl24.Size = New System.Drawing.Size(455, 20)
        Me.Lbl24.TabIndex = 233
        Me.Lbl24.Text = "Στρογγυλοποίηση χαρτοσήμου/ΟΓΑ:"
        '
        'Lbl23
        '
        Me.Lbl23.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl23, CType(23, Short))
        Me.Lbl23.Location = New System.Drawing.Point(3, 7)
        Me.Lbl23.Name = "Lbl23"
        Me.Lbl23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl23.Size = New System.Drawing.Size(457, 20)
        Me.Lbl23.TabIndex = 232
        Me.Lbl23.Text = "Απαλλαγή χαρτοσήμου/ΟΓΑ:"
        '
        'CompTabTabPage3
        '
        Me.CompTabTabPage3.Controls.Add(Me.LoadTpte1)
        Me.CompTabTabPage3.Controls.Add(Me.Ctpte1)
        Me.CompTabTabPage3.Controls.Add(Me.CsynErg9)
        Me.CompTabTabPage3.Controls.Add(Me.CsynErg8)
        Me.CompTabTabPage3.Controls.Add(Me.CsynErg7)
        Me.CompTabTabPage3.Controls.Add(Me.CsynErg6)
        Me.CompTabTabPage3.Controls.Add(Me.CsynErg5)
        Me.CompTabTabPage3.Controls.Add(Me.CsynErg4)
        Me.CompTabTabPage3.Controls.Add(Me.CsynErg3)
        Me.CompTabTabPage3.Controls.Add(Me.CsynErg2)
        Me.CompTabTabPage3.Controls.Add(Me.CsynErg1)
        Me.CompTabTabPage3.Controls.Add(Me.CsynErg0)
        Me.CompTabTabPage3.Controls.Add(Me.Cal43)
        Me.CompTabTabPage3.Controls.Add(Me.Cal42)
        Me.CompTabTabPage3.Controls.Add(Me.CsynApo)
        Me.CompTabTabPage3.Controls.Add(Me.CsynEos)
        Me.CompTabTabPage3.Controls.Add(Me.Lbl78)
        Me.CompTabTabPage3.Controls.Add(Me.CodYeka)
        Me.CompTabTabPage3.Controls.Add(Me.LoadTpte)
        Me.CompTabTabPage3.Controls.Add(Me.Ctpte)
        Me.CompTabTabPage3.Controls.Add(Me.TsayCode)
        Me.CompTabTabPage3.Controls.Add(Me.TsayPass)
        Me.CompTabTabPage3.Controls.Add(Me.IkaPass)
        Me.CompTabTabPage3.Controls.Add(Me.IkaCode)
        Me.CompTabTabPage3.Controls.Add(Me.TamPer9)
        Me.CompTabTabPage3.Controls.Add(Me.TamPer8)
        Me.CompTabTabPage3.Controls.Add(Me.TamPer7)
        Me.CompTabTabPage3.Controls.Add(Me.TamPer6)
        Me.CompTabTabPage3.Controls.Add(Me.TamPer5)
        Me.CompTabTabPage3.Controls.Add(Me.TamPer4)
        Me.CompTabTabPage3.Controls.Add(Me.TamPer3)
        Me.CompTabTabPage3.Controls.Add(Me.TamPer2)
        Me.CompTabTabPage3.Controls.Add(Me.TamPer1)
        Me.CompTabTabPage3.Controls.Add(Me.TamPer0)
        Me.CompTabTabPage3.Controls.Add(Me.Find10)
        Me.CompTabTabPage3.Controls.Add(Me.Mhtroo9)
        Me.CompTabTabPage3.Controls.Add(Me.TamCod9)
        Me.CompTabTabPage3.Controls.Add(Me.Find9)
        Me.CompTabTabPage3.Controls.Add(Me.Mhtroo8)
        Me.CompTabTabPage3.Controls.Add(Me.TamCod8)
        Me.CompTabTabPage3.Controls.Add(Me.Find8)
        Me.CompTabTabPage3.Controls.Add(Me.Mhtroo7)
        Me.CompTabTabPage3.Controls.Add(Me.TamCod7)
        Me.CompTabTabPage3.Controls.Add(Me.Find7)
        Me.CompTabTabPage3.Controls.Add(Me.Mhtroo6)
        Me.CompTabTabPage3.Controls.Add(Me.TamCod6)
        Me.CompTabTabPage3.Controls.Add(Me.Find6)
        Me.CompTabTabPage3.Controls.Add(Me.Mhtroo5)
        Me.CompTabTabPage3.Controls.Add(Me.TamCod5)
        Me.CompTabTabPage3.Controls.Add(Me.Find5)
        Me.CompTabTabPage3.Controls.Add(Me.Mhtroo4)
        Me.CompTabTabPage3.Controls.Add(Me.TamCod4)
        Me.CompTabTabPage3.Controls.Add(Me.Find4)
        Me.CompTabTabPage3.Controls.Add(Me.Mhtroo3)
        Me.CompTabTabPage3.Controls.Add(Me.TamCod3)
        Me.CompTabTabPage3.Controls.Add(Me.Find3)
        Me.CompTabTabPage3.Controls.Add(Me.Mhtroo2)
        Me.CompTabTabPage3.Controls.Add(Me.TamCod2)
        Me.CompTabTabPage3.Controls.Add(Me.Find2)
        Me.CompTabTabPage3.Controls.Add(Me.Find1)
        Me.CompTabTabPage3.Controls.Add(Me.Mhtroo1)
        Me.CompTabTabPage3.Controls.Add(Me.TamCod1)
        Me.CompTabTabPage3.Controls.Add(Me.Mhtroo0)
        Me.CompTabTabPage3.Controls.Add(Me.TamCod0)
        Me.CompTabTabPage3.Controls.Add(Me.Find0)
        Me.CompTabTabPage3.Controls.Add(Me.CypokPer)
        Me.CompTabTabPage3.Controls.Add(Me.CypokIka)
        Me.CompTabTabPage3.Controls.Add(Me.Lbl64)
        Me.CompTabTabPage3.Controls.Add(Me.Lbl50)
        Me.CompTabTabPage3.Controls.Add(Me.Lbl29)
        Me.CompTabTabPage3.Controls.Add(Me.Lbl28)
        Me.CompTabTabPage3.Location = New System.Drawing.Point(4, 43)
        Me.CompTabTabPage3.Name = "CompTabTabPage3"
        Me.CompTabTabPage3.Size = New System.Drawing.Size(652, 347)
        Me.CompTabTabPage3.TabIndex = 3
        Me.CompTabTabPage3.Text = "Ταμεία"
        '
        'Ctpte1
        '
        Me.Ctpte1.AcceptsReturn = True
        Me.Ctpte1.BackColor = System.Drawing.SystemColors.Window
        Me.Ctpte1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ctpte1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ctpte1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Ctpte1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ctpte1.Location = New System.Drawing.Point(394, 108)
        Me.Ctpte1.MaxLength = 30
        Me.Ctpte1.Name = "Ctpte1"
        Me.Ctpte1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ctpte1.Size = New System.Drawing.Size(249, 13)
    End Sub

End Class
