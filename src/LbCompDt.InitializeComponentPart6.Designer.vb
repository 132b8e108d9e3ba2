Partial Class LbCompDt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LbCompDt))
        Me.Find23.Image = CType(resources.GetObject("Find23.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find23, CType(23, Short))
        Me.Find23.Location = New System.Drawing.Point(9, 228)
        Me.Find23.Name = "Find23"
        Me.Find23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find23.Size = New System.Drawing.Size(16, 16)
        Me.Find23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find23.TabIndex = 340
        Me.Find23.TabStop = False
        '
        'Tcode4
        '
        Me.Tcode4.AcceptsReturn = True
        Me.Tcode4.BackColor = System.Drawing.SystemColors.Window
        Me.Tcode4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcode4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcode4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcode.SetIndex(Me.Tcode4, CType(4, Short))
        Me.Tcode4.Location = New System.Drawing.Point(30, 228)
        Me.Tcode4.MaxLength = 4
        Me.Tcode4.Name = "Tcode4"
        Me.Tcode4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcode4.Size = New System.Drawing.Size(40, 15)
        Me.Tcode4.TabIndex = 218
        '
        'TkryptKey4
        '
        Me.TkryptKey4.AcceptsReturn = True
        Me.TkryptKey4.BackColor = System.Drawing.SystemColors.Window
        Me.TkryptKey4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TkryptKey4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TkryptKey4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TkryptKey.SetIndex(Me.TkryptKey4, CType(4, Short))
        Me.TkryptKey4.Location = New System.Drawing.Point(222, 228)
        Me.TkryptKey4.MaxLength = 16
        Me.TkryptKey4.Name = "TkryptKey4"
        Me.TkryptKey4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TkryptKey4.Size = New System.Drawing.Size(150, 15)
        Me.TkryptKey4.TabIndex = 220
        '
        'Find22
        '
        Me.Find22.BackColor = System.Drawing.SystemColors.Control
        Me.Find22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find22.Image = CType(resources.GetObject("Find22.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find22, CType(22, Short))
        Me.Find22.Location = New System.Drawing.Point(9, 181)
        Me.Find22.Name = "Find22"
        Me.Find22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find22.Size = New System.Drawing.Size(16, 16)
        Me.Find22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find22.TabIndex = 339
        Me.Find22.TabStop = False
        '
        'Tcode3
        '
        Me.Tcode3.AcceptsReturn = True
        Me.Tcode3.BackColor = System.Drawing.SystemColors.Window
        Me.Tcode3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcode3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcode3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcode.SetIndex(Me.Tcode3, CType(3, Short))
        Me.Tcode3.Location = New System.Drawing.Point(30, 181)
        Me.Tcode3.MaxLength = 4
        Me.Tcode3.Name = "Tcode3"
        Me.Tcode3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcode3.Size = New System.Drawing.Size(40, 15)
        Me.Tcode3.TabIndex = 211
        '
        'TkryptKey2
        '
        Me.TkryptKey2.AcceptsReturn = True
        Me.TkryptKey2.BackColor = System.Drawing.SystemColors.Window
        Me.TkryptKey2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TkryptKey2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TkryptKey2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TkryptKey.SetIndex(Me.TkryptKey2, CType(2, Short))
        Me.TkryptKey2.Location = New System.Drawing.Point(222, 132)
        Me.TkryptKey2.MaxLength = 16
        Me.TkryptKey2.Name = "TkryptKey2"
        Me.TkryptKey2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TkryptKey2.Size = New System.Drawing.Size(150, 15)
        Me.TkryptKey2.TabIndex = 206
        '
        'Find21
        '
        Me.Find21.BackColor = System.Drawing.SystemColors.Control
        Me.Find21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find21.Image = CType(resources.GetObject("Find21.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find21, CType(21, Short))
        Me.Find21.Location = New System.Drawing.Point(9, 132)
        Me.Find21.Name = "Find21"
        Me.Find21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find21.Size = New System.Drawing.Size(16, 16)
        Me.Find21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find21.TabIndex = 338
        Me.Find21.TabStop = False
        '
        'Tcode2
        '
        Me.Tcode2.AcceptsReturn = True
        Me.Tcode2.BackColor = System.Drawing.SystemColors.Window
        Me.Tcode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcode.SetIndex(Me.Tcode2, CType(2, Short))
        Me.Tcode2.Location = New System.Drawing.Point(30, 132)
        Me.Tcode2.MaxLength = 4
        Me.Tcode2.Name = "Tcode2"
        Me.Tcode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcode2.Size = New System.Drawing.Size(40, 15)
        Me.Tcode2.TabIndex = 204
        '
        'TkryptKey3
        '
        Me.TkryptKey3.AcceptsReturn = True
        Me.TkryptKey3.BackColor = System.Drawing.SystemColors.Window
        Me.TkryptKey3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TkryptKey3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TkryptKey3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TkryptKey.SetIndex(Me.TkryptKey3, CType(3, Short))
        Me.TkryptKey3.Location = New System.Drawing.Point(222, 181)
        Me.TkryptKey3.MaxLength = 16
        Me.TkryptKey3.Name = "TkryptKey3"
        Me.TkryptKey3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TkryptKey3.Size = New System.Drawing.Size(150, 15)
        Me.TkryptKey3.TabIndex = 213
        '
        'Find20
        '
        Me.Find20.BackColor = System.Drawing.SystemColors.Control
        Me.Find20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find20.Image = CType(resources.GetObject("Find20.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find20, CType(20, Short))
        Me.Find20.Location = New System.Drawing.Point(9, 87)
        Me.Find20.Name = "Find20"
        Me.Find20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find20.Size = New System.Drawing.Size(16, 16)
        Me.Find20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find20.TabIndex = 337
        Me.Find20.TabStop = False
        '
        'Tcode1
        '
        Me.Tcode1.AcceptsReturn = True
        Me.Tcode1.BackColor = System.Drawing.SystemColors.Window
        Me.Tcode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcode.SetIndex(Me.Tcode1, CType(1, Short))
        Me.Tcode1.Location = New System.Drawing.Point(30, 87)
        Me.Tcode1.MaxLength = 4
        Me.Tcode1.Name = "Tcode1"
        Me.Tcode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcode1.Size = New System.Drawing.Size(40, 15)
        Me.Tcode1.TabIndex = 197
        '
        'TkryptKey1
        '
        Me.TkryptKey1.AcceptsReturn = True
        Me.TkryptKey1.BackColor = System.Drawing.SystemColors.Window
        Me.TkryptKey1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TkryptKey1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TkryptKey1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TkryptKey.SetIndex(Me.TkryptKey1, CType(1, Short))
        Me.TkryptKey1.Location = New System.Drawing.Point(222, 87)
        Me.TkryptKey1.MaxLength = 16
        Me.TkryptKey1.Name = "TkryptKey1"
        Me.TkryptKey1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TkryptKey1.Size = New System.Drawing.Size(150, 15)
        Me.TkryptKey1.TabIndex = 199
        '
        'Find19
        '
        Me.Find19.BackColor = System.Drawing.SystemColors.Control
        Me.Find19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find19.Image = CType(resources.GetObject("Find19.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find19, CType(19, Short))
        Me.Find19.Location = New System.Drawing.Point(9, 43)
        Me.Find19.Name = "Find19"
        Me.Find19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find19.Size = New System.Drawing.Size(16, 16)
        Me.Find19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find19.TabIndex = 336
        Me.Find19.TabStop = False
        '
        'Tcode0
        '
        Me.Tcode0.AcceptsReturn = True
        Me.Tcode0.BackColor = System.Drawing.SystemColors.Window
        Me.Tcode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcode.SetIndex(Me.Tcode0, CType(0, Short))
        Me.Tcode0.Location = New System.Drawing.Point(30, 43)
        Me.Tcode0.MaxLength = 4
        Me.Tcode0.Name = "Tcode0"
        Me.Tcode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcode0.Size = New System.Drawing.Size(40, 15)
        Me.Tcode0.TabIndex = 191
        '
        'TkryptKey0
        '
        Me.TkryptKey0.AcceptsReturn = True
        Me.TkryptKey0.BackColor = System.Drawing.SystemColors.Window
        Me.TkryptKey0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TkryptKey0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TkryptKey0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TkryptKey.SetIndex(Me.TkryptKey0, CType(0, Short))
        Me.TkryptKey0.Location = New System.Drawing.Point(222, 43)
        Me.TkryptKey0.MaxLength = 16
        Me.TkryptKey0.Name = "TkryptKey0"
        Me.TkryptKey0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TkryptKey0.Size = New System.Drawing.Size(150, 15)
        Me.TkryptKey0.TabIndex = 193
        '
        'Tper6
        '
        Me.Tper6.BackColor = System.Drawing.SystemColors.Window
        Me.Tper6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Tper.SetIndex(Me.Tper6, CType(6, Short))
        Me.Tper6.Location = New System.Drawing.Point(3, 23)
        Me.Tper6.Name = "Tper6"
        Me.Tper6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper6.Size = New System.Drawing.Size(514, 18)
        Me.Tper6.TabIndex = 355
        Me.Tper6.Text = "   Κωδικός Πελάτη                         ΚΧΠ    Α/Α αρχείου"
        '
        'Lbl76
        '
        Me.Lbl76.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl76.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl76.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl76, CType(76, Short))
        Me.Lbl76.Location = New System.Drawing.Point(6, 297)
        Me.Lbl76.Name = "Lbl76"
        Me.Lbl76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl76.Size = New System.Drawing.Size(97, 18)
        Me.Lbl76.TabIndex = 354
        Me.Lbl76.Text = "Id Ε.A.Π.:"
        '
        'Tper5
        '
        Me.Tper5.BackColor = System.Drawing.SystemColors.Window
        Me.Tper5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Tper.SetIndex(Me.Tper5, CType(5, Short))
        Me.Tper5.Location = New System.Drawing.Point(3, 4)
        Me.Tper5.Name = "Tper5"
        Me.Tper5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper5.Size = New System.Drawing.Size(514, 18)
        Me.Tper5.TabIndex = 353
        Me.Tper5.Text = "Τραπ.                       Κωδικός Κρυπτογρ. IBAN"
        '
        'Tper4
        '
        Me.Tper4.BackColor = System.Drawing.SystemColors.Window
        Me.Tper4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Tper.SetIndex(Me.Tper4, CType(4, Short))
        Me.Tper4.Location = New System.Drawing.Point(81, 228)
        Me.Tper4.Name = "Tper4"
        Me.Tper4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper4.Size = New System.Drawing.Size(133, 18)
        Me.Tper4.TabIndex = 219
        '
        'Tper3
        '
        Me.Tper3.BackColor = System.Drawing.SystemColors.Window
        Me.Tper3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Tper.SetIndex(Me.Tper3, CType(3, Short))
        Me.Tper3.Location = New System.Drawing.Point(79, 181)
        Me.Tper3.Name = "Tper3"
        Me.Tper3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper3.Size = New System.Drawing.Size(133, 18)
        Me.Tper3.TabIndex = 212
        '
        'Tper2
        '
        Me.Tper2.BackColor = System.Drawing.SystemColors.Window
        Me.Tper2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Tper.SetIndex(Me.Tper2, CType(2, Short))
        Me.Tper2.Location = New System.Drawing.Point(79, 132)
        Me.Tper2.Name = "Tper2"
        Me.Tper2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper2.Size = New System.Drawing.Size(133, 18)
        Me.Tper2.TabIndex = 205
        '
        'Tper1
        '
        Me.Tper1.BackColor = System.Drawing.SystemColors.Window
        Me.Tper1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Tper.SetIndex(Me.Tper1, CType(1, Short))
        Me.Tper1.Location = New System.Drawing.Point(79, 87)
        Me.Tper1.Name = "Tper1"
        Me.Tper1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper1.Size = New System.Drawing.Size(133, 18)
        Me.Tper1.TabIndex = 198
        '
        'Tper0
        '
        Me.Tper0.BackColor = System.Drawing.SystemColors.Window
        Me.Tper0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Tper.SetIndex(Me.Tper0, CType(0, Short))
        Me.Tper0.Location = New System.Drawing.Point(79, 43)
        Me.Tper0.Name = "Tper0"
        Me.Tper0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper0.Size = New System.Drawing.Size(133, 18)
        Me.Tper0.TabIndex = 192
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(652, 347)
        Me.ShapeContainer2.TabIndex = 356
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 1
        Me.LineShape4.X2 = 649
        Me.LineShape4.Y1 = 222
        Me.LineShape4.Y2 = 222
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 1
        Me.LineShape3.X2 = 649
        Me.LineShape3.Y1 = 175
        Me.LineShape3.Y2 = 175
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 1
        Me.LineShape2.X2 = 649
        Me.LineShape2.Y1 = 128
        Me.LineShape2.Y2 = 128
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 1
        Me.LineShape1.X2 = 649
        Me.LineShape1.Y1 = 84
        Me.LineShape1.Y2 = 84
        '
        'LoadTpte1
        '
        Me.LoadTpte1.BackColor = System.Drawing.SystemColors.Control
        Me.LoadTpte1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LoadTpte1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LoadTpte1.Location = New System.Drawing.Point(468, 129)
        Me.LoadTpte1.Name = "LoadTpte1"
        Me.LoadTpte1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LoadTpte1.Size = New System.Drawing.Size(82, 22)
        Me.LoadTpte1.TabIndex = 1002
        Me.LoadTpte1.Text = "Φόρτωση"
        Me.LoadTpte1.UseVisualStyleBackColor = False
        '
        'LbCompDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(662, 418)
        Me.Controls.Add(Me.HlpImg)
        Me.Controls.Add(Me.ProsBut)
        Me.Controls.Add(Me.LogBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.CompTab)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "LbCompDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Διαχείριση Εταιρειών"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CompTab.ResumeLayout(False)
        Me.CompTabTabPage0.ResumeLayout(False)
        Me.CompTabTabPage0.PerformLayout()
        CType(Me.Find13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CompTabTabPage1.ResumeLayout(False)
        Me.CompTabTabPage1.PerformLayout()
        Me.CompTabTabPage2.ResumeLayout(False)
        Me.CompTabTabPage2.PerformLayout()
        CType(Me.Find12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CompTabTabPage3.ResumeLayout(False)
        Me.CompTabTabPage3.PerformLayout()
        CType(Me.Cal43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CompTabTabPage4.ResumeLayout(False)
        Me.CompTabTabPage4.PerformLayout()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CompTabTabPage5.ResumeLayout(False)
        Me.CompTabTabPage5.PerformLayout()
        CType(Me.Cal18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal32, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CompTabTabPage6.ResumeLayout(False)
        Me.CompTabTabPage6.PerformLayout()
        Me.CompTabTabPage7.ResumeLayout(False)
        Me.CompTabTabPage7.PerformLayout()
        Me.CompTabTabPage8.ResumeLayout(False)
        Me.CompTabTabPage8.PerformLayout()
        Me.CompTabTabPage9.ResumeLayout(False)
        Me.CompTabTabPage9.PerformLayout()
        CType(Me.Find18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CompTabTabPage10.ResumeLayout(False)
        Me.CompTabTabPage10.PerformLayout()
        CType(Me.Find23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Argies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Arithmos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ckad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkadEfor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClogTrap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CopyBut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Coraria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hmerom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mhtroo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TamCod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TamPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TkryptKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrapAa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrapKxp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrapPelCod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YesNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
