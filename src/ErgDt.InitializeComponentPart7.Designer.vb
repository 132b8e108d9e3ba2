Partial Class ErgDt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErgDt))
        Me.EsEpid.SetIndex(Me.EsEpid16, CType(16, Short))
        Me.EsEpid16.Location = New System.Drawing.Point(730, 109)
        Me.EsEpid16.Name = "EsEpid16"
        Me.EsEpid16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEpid16.Size = New System.Drawing.Size(55, 18)
        Me.EsEpid16.TabIndex = 191
        Me.EsEpid16.Text = "Όχι"
        Me.EsEpid16.UseVisualStyleBackColor = False
        Me.EsYpol17.BackColor = System.Drawing.SystemColors.Control
        Me.EsYpol17.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsYpol17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsYpol.SetIndex(Me.EsYpol17, CType(17, Short))
        Me.EsYpol17.Location = New System.Drawing.Point(793, 130)
        Me.EsYpol17.Name = "EsYpol17"
        Me.EsYpol17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsYpol17.Size = New System.Drawing.Size(55, 18)
        Me.EsYpol17.TabIndex = 194
        Me.EsYpol17.Text = "Όχι"
        Me.EsYpol17.UseVisualStyleBackColor = False
        Me.EsEpid17.BackColor = System.Drawing.SystemColors.Control
        Me.EsEpid17.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsEpid17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsEpid.SetIndex(Me.EsEpid17, CType(17, Short))
        Me.EsEpid17.Location = New System.Drawing.Point(730, 130)
        Me.EsEpid17.Name = "EsEpid17"
        Me.EsEpid17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEpid17.Size = New System.Drawing.Size(55, 18)
        Me.EsEpid17.TabIndex = 193
        Me.EsEpid17.Text = "Όχι"
        Me.EsEpid17.UseVisualStyleBackColor = False
        Me.EsYpol18.BackColor = System.Drawing.SystemColors.Control
        Me.EsYpol18.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsYpol18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsYpol.SetIndex(Me.EsYpol18, CType(18, Short))
        Me.EsYpol18.Location = New System.Drawing.Point(793, 151)
        Me.EsYpol18.Name = "EsYpol18"
        Me.EsYpol18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsYpol18.Size = New System.Drawing.Size(55, 18)
        Me.EsYpol18.TabIndex = 196
        Me.EsYpol18.Text = "Όχι"
        Me.EsYpol18.UseVisualStyleBackColor = False
        Me.EsEpid18.BackColor = System.Drawing.SystemColors.Control
        Me.EsEpid18.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsEpid18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsEpid.SetIndex(Me.EsEpid18, CType(18, Short))
        Me.EsEpid18.Location = New System.Drawing.Point(730, 151)
        Me.EsEpid18.Name = "EsEpid18"
        Me.EsEpid18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEpid18.Size = New System.Drawing.Size(55, 18)
        Me.EsEpid18.TabIndex = 195
        Me.EsEpid18.Text = "Όχι"
        Me.EsEpid18.UseVisualStyleBackColor = False
        Me.EsYpol19.BackColor = System.Drawing.SystemColors.Control
        Me.EsYpol19.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsYpol19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsYpol.SetIndex(Me.EsYpol19, CType(19, Short))
        Me.EsYpol19.Location = New System.Drawing.Point(793, 172)
        Me.EsYpol19.Name = "EsYpol19"
        Me.EsYpol19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsYpol19.Size = New System.Drawing.Size(55, 18)
        Me.EsYpol19.TabIndex = 198
        Me.EsYpol19.Text = "Όχι"
        Me.EsYpol19.UseVisualStyleBackColor = False
        Me.EsEpid19.BackColor = System.Drawing.SystemColors.Control
        Me.EsEpid19.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsEpid19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsEpid.SetIndex(Me.EsEpid19, CType(19, Short))
        Me.EsEpid19.Location = New System.Drawing.Point(730, 172)
        Me.EsEpid19.Name = "EsEpid19"
        Me.EsEpid19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEpid19.Size = New System.Drawing.Size(55, 18)
        Me.EsEpid19.TabIndex = 197
        Me.EsEpid19.Text = "Όχι"
        Me.EsEpid19.UseVisualStyleBackColor = False
        Me.EsYpol20.BackColor = System.Drawing.SystemColors.Control
        Me.EsYpol20.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsYpol20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsYpol.SetIndex(Me.EsYpol20, CType(20, Short))
        Me.EsYpol20.Location = New System.Drawing.Point(793, 193)
        Me.EsYpol20.Name = "EsYpol20"
        Me.EsYpol20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsYpol20.Size = New System.Drawing.Size(55, 18)
        Me.EsYpol20.TabIndex = 200
        Me.EsYpol20.Text = "Όχι"
        Me.EsYpol20.UseVisualStyleBackColor = False
        Me.EsEpid20.BackColor = System.Drawing.SystemColors.Control
        Me.EsEpid20.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsEpid20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsEpid.SetIndex(Me.EsEpid20, CType(20, Short))
        Me.EsEpid20.Location = New System.Drawing.Point(730, 193)
        Me.EsEpid20.Name = "EsEpid20"
        Me.EsEpid20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEpid20.Size = New System.Drawing.Size(55, 18)
        Me.EsEpid20.TabIndex = 199
        Me.EsEpid20.Text = "Όχι"
        Me.EsEpid20.UseVisualStyleBackColor = False
        Me.EsYpol21.BackColor = System.Drawing.SystemColors.Control
        Me.EsYpol21.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsYpol21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsYpol.SetIndex(Me.EsYpol21, CType(21, Short))
        Me.EsYpol21.Location = New System.Drawing.Point(793, 214)
        Me.EsYpol21.Name = "EsYpol21"
        Me.EsYpol21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsYpol21.Size = New System.Drawing.Size(55, 18)
        Me.EsYpol21.TabIndex = 202
        Me.EsYpol21.Text = "Όχι"
        Me.EsYpol21.UseVisualStyleBackColor = False
        Me.EsEpid21.BackColor = System.Drawing.SystemColors.Control
        Me.EsEpid21.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsEpid21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsEpid.SetIndex(Me.EsEpid21, CType(21, Short))
        Me.EsEpid21.Location = New System.Drawing.Point(730, 214)
        Me.EsEpid21.Name = "EsEpid21"
        Me.EsEpid21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEpid21.Size = New System.Drawing.Size(55, 18)
        Me.EsEpid21.TabIndex = 201
        Me.EsEpid21.Text = "Όχι"
        Me.EsEpid21.UseVisualStyleBackColor = False
        Me.EsYpol22.BackColor = System.Drawing.SystemColors.Control
        Me.EsYpol22.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsYpol22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsYpol.SetIndex(Me.EsYpol22, CType(22, Short))
        Me.EsYpol22.Location = New System.Drawing.Point(793, 235)
        Me.EsYpol22.Name = "EsYpol22"
        Me.EsYpol22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsYpol22.Size = New System.Drawing.Size(55, 18)
        Me.EsYpol22.TabIndex = 204
        Me.EsYpol22.Text = "Όχι"
        Me.EsYpol22.UseVisualStyleBackColor = False
        Me.EsEpid22.BackColor = System.Drawing.SystemColors.Control
        Me.EsEpid22.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsEpid22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsEpid.SetIndex(Me.EsEpid22, CType(22, Short))
        Me.EsEpid22.Location = New System.Drawing.Point(730, 235)
        Me.EsEpid22.Name = "EsEpid22"
        Me.EsEpid22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEpid22.Size = New System.Drawing.Size(55, 18)
        Me.EsEpid22.TabIndex = 203
        Me.EsEpid22.Text = "Όχι"
        Me.EsEpid22.UseVisualStyleBackColor = False
        Me.EsYpol23.BackColor = System.Drawing.SystemColors.Control
        Me.EsYpol23.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsYpol23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsYpol.SetIndex(Me.EsYpol23, CType(23, Short))
        Me.EsYpol23.Location = New System.Drawing.Point(793, 256)
        Me.EsYpol23.Name = "EsYpol23"
        Me.EsYpol23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsYpol23.Size = New System.Drawing.Size(55, 18)
        Me.EsYpol23.TabIndex = 206
        Me.EsYpol23.Text = "Όχι"
        Me.EsYpol23.UseVisualStyleBackColor = False
        Me.EsEpid23.BackColor = System.Drawing.SystemColors.Control
        Me.EsEpid23.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsEpid23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsEpid.SetIndex(Me.EsEpid23, CType(23, Short))
        Me.EsEpid23.Location = New System.Drawing.Point(730, 256)
        Me.EsEpid23.Name = "EsEpid23"
        Me.EsEpid23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEpid23.Size = New System.Drawing.Size(55, 18)
        Me.EsEpid23.TabIndex = 205
        Me.EsEpid23.Text = "Όχι"
        Me.EsEpid23.UseVisualStyleBackColor = False
        Me.EsYpol24.BackColor = System.Drawing.SystemColors.Control
        Me.EsYpol24.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsYpol24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsYpol.SetIndex(Me.EsYpol24, CType(24, Short))
        Me.EsYpol24.Location = New System.Drawing.Point(793, 277)
        Me.EsYpol24.Name = "EsYpol24"
        Me.EsYpol24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsYpol24.Size = New System.Drawing.Size(55, 18)
        Me.EsYpol24.TabIndex = 208
        Me.EsYpol24.Text = "Όχι"
        Me.EsYpol24.UseVisualStyleBackColor = False
        Me.EsEpid24.BackColor = System.Drawing.SystemColors.Control
        Me.EsEpid24.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsEpid24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsEpid.SetIndex(Me.EsEpid24, CType(24, Short))
        Me.EsEpid24.Location = New System.Drawing.Point(730, 277)
        Me.EsEpid24.Name = "EsEpid24"
        Me.EsEpid24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEpid24.Size = New System.Drawing.Size(55, 18)
        Me.EsEpid24.TabIndex = 207
        Me.EsEpid24.Text = "Όχι"
        Me.EsEpid24.UseVisualStyleBackColor = False
        Me.EsYpol25.BackColor = System.Drawing.SystemColors.Control
        Me.EsYpol25.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsYpol25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsYpol.SetIndex(Me.EsYpol25, CType(25, Short))
        Me.EsYpol25.Location = New System.Drawing.Point(793, 298)
        Me.EsYpol25.Name = "EsYpol25"
        Me.EsYpol25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsYpol25.Size = New System.Drawing.Size(55, 18)
        Me.EsYpol25.TabIndex = 210
        Me.EsYpol25.Text = "Όχι"
        Me.EsYpol25.UseVisualStyleBackColor = False
        Me.EsEpid25.BackColor = System.Drawing.SystemColors.Control
        Me.EsEpid25.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsEpid25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsEpid.SetIndex(Me.EsEpid25, CType(25, Short))
        Me.EsEpid25.Location = New System.Drawing.Point(730, 298)
        Me.EsEpid25.Name = "EsEpid25"
        Me.EsEpid25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEpid25.Size = New System.Drawing.Size(55, 18)
        Me.EsEpid25.TabIndex = 209
        Me.EsEpid25.Text = "Όχι"
        Me.EsEpid25.UseVisualStyleBackColor = False
        Me.EsYpol26.BackColor = System.Drawing.SystemColors.Control
        Me.EsYpol26.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsYpol26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsYpol.SetIndex(Me.EsYpol26, CType(26, Short))
        Me.EsYpol26.Location = New System.Drawing.Point(793, 319)
        Me.EsYpol26.Name = "EsYpol26"
        Me.EsYpol26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsYpol26.Size = New System.Drawing.Size(55, 18)
        Me.EsYpol26.TabIndex = 212
        Me.EsYpol26.Text = "Όχι"
        Me.EsYpol26.UseVisualStyleBackColor = False
        Me.EsEpid26.BackColor = System.Drawing.SystemColors.Control
        Me.EsEpid26.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsEpid26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsEpid.SetIndex(Me.EsEpid26, CType(26, Short))
        Me.EsEpid26.Location = New System.Drawing.Point(730, 319)
        Me.EsEpid26.Name = "EsEpid26"
        Me.EsEpid26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEpid26.Size = New System.Drawing.Size(55, 18)
        Me.EsEpid26.TabIndex = 211
        Me.EsEpid26.Text = "Όχι"
        Me.EsEpid26.UseVisualStyleBackColor = False
        Me.EsYpol27.BackColor = System.Drawing.SystemColors.Control
        Me.EsYpol27.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsYpol27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsYpol.SetIndex(Me.EsYpol27, CType(27, Short))
        Me.EsYpol27.Location = New System.Drawing.Point(793, 340)
        Me.EsYpol27.Name = "EsYpol27"
        Me.EsYpol27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsYpol27.Size = New System.Drawing.Size(55, 18)
        Me.EsYpol27.TabIndex = 214
        Me.EsYpol27.Text = "Όχι"
        Me.EsYpol27.UseVisualStyleBackColor = False
        Me.EsEpid27.BackColor = System.Drawing.SystemColors.Control
        Me.EsEpid27.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsEpid27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsEpid.SetIndex(Me.EsEpid27, CType(27, Short))
        Me.EsEpid27.Location = New System.Drawing.Point(730, 340)
        Me.EsEpid27.Name = "EsEpid27"
        Me.EsEpid27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEpid27.Size = New System.Drawing.Size(55, 18)
        Me.EsEpid27.TabIndex = 213
        Me.EsEpid27.Text = "Όχι"
        Me.EsEpid27.UseVisualStyleBackColor = False
        Me.EsYpol28.BackColor = System.Drawing.SystemColors.Control
        Me.EsYpol28.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsYpol28.Enabled = False
        Me.EsYpol28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsYpol.SetIndex(Me.EsYpol28, CType(28, Short))
        Me.EsYpol28.Location = New System.Drawing.Point(793, 361)
        Me.EsYpol28.Name = "EsYpol28"
        Me.EsYpol28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsYpol28.Size = New System.Drawing.Size(55, 18)
        Me.EsYpol28.TabIndex = 216
        Me.EsYpol28.Text = "Όχι"
        Me.EsYpol28.UseVisualStyleBackColor = False
        Me.EsEpid28.BackColor = System.Drawing.SystemColors.Control
        Me.EsEpid28.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsEpid28.Enabled = False
        Me.EsEpid28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsEpid.SetIndex(Me.EsEpid28, CType(28, Short))
        Me.EsEpid28.Location = New System.Drawing.Point(730, 361)
        Me.EsEpid28.Name = "EsEpid28"
        Me.EsEpid28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEpid28.Size = New System.Drawing.Size(55, 18)
        Me.EsEpid28.TabIndex = 215
        Me.EsEpid28.Text = "Όχι"
        Me.EsEpid28.UseVisualStyleBackColor = False
        Me.EsYpol29.BackColor = System.Drawing.SystemColors.Control
        Me.EsYpol29.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsYpol29.Enabled = False
        Me.EsYpol29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsYpol.SetIndex(Me.EsYpol29, CType(29, Short))
        Me.EsYpol29.Location = New System.Drawing.Point(793, 382)
        Me.EsYpol29.Name = "EsYpol29"
        Me.EsYpol29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsYpol29.Size = New System.Drawing.Size(55, 18)
        Me.EsYpol29.TabIndex = 218
        Me.EsYpol29.Text = "Όχι"
        Me.EsYpol29.UseVisualStyleBackColor = False
        Me.EsEpid29.BackColor = System.Drawing.SystemColors.Control
        Me.EsEpid29.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsEpid29.Enabled = False
        Me.EsEpid29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsEpid.SetIndex(Me.EsEpid29, CType(29, Short))
        Me.EsEpid29.Location = New System.Drawing.Point(730, 381)
        Me.EsEpid29.Name = "EsEpid29"
        Me.EsEpid29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsEpid29.Size = New System.Drawing.Size(55, 18)
        Me.EsEpid29.TabIndex = 217
        Me.EsEpid29.Text = "Όχι"
        Me.EsEpid29.UseVisualStyleBackColor = False
        Me.EsumDays.AcceptsReturn = True
        Me.EsumDays.BackColor = System.Drawing.SystemColors.Window
        Me.EsumDays.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EsumDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EsumDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EsumDays.Location = New System.Drawing.Point(187, 403)
        Me.EsumDays.MaxLength = 5
        Me.EsumDays.Name = "EsumDays"
        Me.EsumDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsumDays.Size = New System.Drawing.Size(50, 15)
        Me.EsumDays.TabIndex = 219
        Me.EsumDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Cal2.BackColor = System.Drawing.SystemColors.Control
        Me.Cal2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal2.Image = CType(resources.GetObject("Cal2.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal2, CType(2, Short))
        Me.Cal2.Location = New System.Drawing.Point(721, 3)
        Me.Cal2.Name = "Cal2"
        Me.Cal2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal2.Size = New System.Drawing.Size(20, 20)
        Me.Cal2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal2.TabIndex = 406
        Me.Cal2.TabStop = False
        Me.KeimBut.BackColor = System.Drawing.SystemColors.Control
        Me.KeimBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeimBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KeimBut.Location = New System.Drawing.Point(798, 403)
        Me.KeimBut.Name = "KeimBut"
        Me.KeimBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KeimBut.Size = New System.Drawing.Size(82, 22)
        Me.KeimBut.TabIndex = 468
        Me.KeimBut.Text = "Κείμενο"
        Me.KeimBut.UseVisualStyleBackColor = False
        Me.AnalBut.BackColor = System.Drawing.SystemColors.Control
        Me.AnalBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.AnalBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AnalBut.Location = New System.Drawing.Point(715, 403)
        Me.AnalBut.Name = "AnalBut"
        Me.AnalBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AnalBut.Size = New System.Drawing.Size(82, 22)
        Me.AnalBut.TabIndex = 470
        Me.AnalBut.Text = "Ανάλυση"
        Me.AnalBut.UseVisualStyleBackColor = False
        Me.SymbBut.BackColor = System.Drawing.SystemColors.Control
        Me.SymbBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SymbBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SymbBut.Location = New System.Drawing.Point(631, 403)
        Me.SymbBut.Name = "SymbBut"
        Me.SymbBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SymbBut.Size = New System.Drawing.Size(82, 22)
        Me.SymbBut.TabIndex = 497
        Me.SymbBut.Text = "Σύμβαση"
        Me.SymbBut.UseVisualStyleBackColor = False
        Me.ErgTabTabPage5.Controls.Add(Me.EapodType1)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod16)
        Me.ErgTabTabPage5.Controls.Add(Me.EapodType0)
        Me.ErgTabTabPage5.Controls.Add(Me.Phour)
        Me.ErgTabTabPage5.Controls.Add(Me.Ptakt11)
        Me.ErgTabTabPage5.Controls.Add(Me.Ptakt10)
        Me.ErgTabTabPage5.Controls.Add(Me.Ptakt9)
        Me.ErgTabTabPage5.Controls.Add(Me.Ptakt8)
        Me.ErgTabTabPage5.Controls.Add(Me.Ptakt7)
        Me.ErgTabTabPage5.Controls.Add(Me.Ptakt6)
        Me.ErgTabTabPage5.Controls.Add(Me.Ptakt5)
        Me.ErgTabTabPage5.Controls.Add(Me.Ptakt4)
        Me.ErgTabTabPage5.Controls.Add(Me.Ptakt3)
        Me.ErgTabTabPage5.Controls.Add(Me.Ptakt2)
        Me.ErgTabTabPage5.Controls.Add(Me.Ptakt1)
        Me.ErgTabTabPage5.Controls.Add(Me.Ptakt0)
        Me.ErgTabTabPage5.Controls.Add(Me.Phmeres)
        Me.ErgTabTabPage5.Controls.Add(Me.Pdays)
        Me.ErgTabTabPage5.Controls.Add(Me.Phours0)
        Me.ErgTabTabPage5.Controls.Add(Me.Phours1)
        Me.ErgTabTabPage5.Controls.Add(Me.Phours2)
        Me.ErgTabTabPage5.Controls.Add(Me.Phours3)
        Me.ErgTabTabPage5.Controls.Add(Me.Phours4)
        Me.ErgTabTabPage5.Controls.Add(Me.Phours5)
        Me.ErgTabTabPage5.Controls.Add(Me.Phours6)
        Me.ErgTabTabPage5.Controls.Add(Me.Phours7)
        Me.ErgTabTabPage5.Controls.Add(Me.Phours8)
        Me.ErgTabTabPage5.Controls.Add(Me.Phours9)
        Me.ErgTabTabPage5.Controls.Add(Me.Phours10)
        Me.ErgTabTabPage5.Controls.Add(Me.Phours11)
        Me.ErgTabTabPage5.Controls.Add(Me.PhoursSyn0)
        Me.ErgTabTabPage5.Controls.Add(Me.PhoursSyn1)
        Me.ErgTabTabPage5.Controls.Add(Me.PhoursSyn2)
        Me.ErgTabTabPage5.Controls.Add(Me.PhoursSyn3)
        Me.ErgTabTabPage5.Controls.Add(Me.Pperiod11)
        Me.ErgTabTabPage5.Controls.Add(Me.Pperiod10)
        Me.ErgTabTabPage5.Controls.Add(Me.Pperiod9)
        Me.ErgTabTabPage5.Controls.Add(Me.Pperiod8)
        Me.ErgTabTabPage5.Controls.Add(Me.Pperiod7)
        Me.ErgTabTabPage5.Controls.Add(Me.Pperiod6)
        Me.ErgTabTabPage5.Controls.Add(Me.Pperiod5)
        Me.ErgTabTabPage5.Controls.Add(Me.Pperiod4)
        Me.ErgTabTabPage5.Controls.Add(Me.Pperiod3)
        Me.ErgTabTabPage5.Controls.Add(Me.Pperiod2)
        Me.ErgTabTabPage5.Controls.Add(Me.Pperiod1)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod0)
        Me.ErgTabTabPage5.Controls.Add(Me.Pperiod0)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod1)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod2)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod3)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod4)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod5)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod6)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod7)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod8)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod9)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod10)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod11)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod12)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod13)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod14)
        Me.ErgTabTabPage5.Controls.Add(Me.Eperiod15)
        Me.ErgTabTabPage5.Controls.Add(Me.EcalcType)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl126)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl123)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl99)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl73)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl74)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl75)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl76)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl77)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl85)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl86)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl87)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl88)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl89)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl90)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl91)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl92)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl93)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl96)
        Me.ErgTabTabPage5.Controls.Add(Me.Lbl72)
        Me.ErgTabTabPage5.Location = New System.Drawing.Point(4, 22)
        Me.ErgTabTabPage5.Name = "ErgTabTabPage5"
        Me.ErgTabTabPage5.Size = New System.Drawing.Size(884, 517)
        Me.ErgTabTabPage5.TabIndex = 5
        Me.ErgTabTabPage5.Text = "Μισθοδοσία"
        Me.EapodType1.BackColor = System.Drawing.SystemColors.Window
        Me.EapodType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.EapodType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EapodType1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EapodType.SetIndex(Me.EapodType1, CType(1, Short))
        Me.EapodType1.Location = New System.Drawing.Point(189, 401)
        Me.EapodType1.Name = "EapodType1"
        Me.EapodType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EapodType1.Size = New System.Drawing.Size(659, 24)
        Me.EapodType1.TabIndex = 282
        Me.Eperiod16.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod16, CType(16, Short))
        Me.Eperiod16.Location = New System.Drawing.Point(6, 386)
        Me.Eperiod16.Name = "Eperiod16"
        Me.Eperiod16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod16.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod16.TabIndex = 237
        Me.Eperiod16.Text = "Επίδομα Ισολ/σμού"
        Me.Eperiod16.UseVisualStyleBackColor = False
        Me.EapodType0.BackColor = System.Drawing.SystemColors.Window
        Me.EapodType0.Cursor = System.Windows.Forms.Cursors.Default
        Me.EapodType0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EapodType0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EapodType.SetIndex(Me.EapodType0, CType(0, Short))
        Me.EapodType0.Location = New System.Drawing.Point(189, 356)
        Me.EapodType0.Name = "EapodType0"
        Me.EapodType0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EapodType0.Size = New System.Drawing.Size(659, 24)
        Me.EapodType0.TabIndex = 281
        Me.Phour.AcceptsReturn = True
        Me.Phour.BackColor = System.Drawing.SystemColors.Window
        Me.Phour.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Phour.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Phour.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Phour.Location = New System.Drawing.Point(612, 71)
        Me.Phour.MaxLength = 6
        Me.Phour.Name = "Phour"
        Me.Phour.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Phour.Size = New System.Drawing.Size(60, 15)
        Me.Phour.TabIndex = 252
        Me.Phour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Ptakt11.BackColor = System.Drawing.SystemColors.Control
        Me.Ptakt11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ptakt11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ptakt.SetIndex(Me.Ptakt11, CType(11, Short))
        Me.Ptakt11.Location = New System.Drawing.Point(666, 323)
        Me.Ptakt11.Name = "Ptakt11"
        Me.Ptakt11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptakt11.Size = New System.Drawing.Size(66, 18)
        Me.Ptakt11.TabIndex = 279
        Me.Ptakt11.Text = "Τακτ"
        Me.Ptakt11.UseVisualStyleBackColor = False
        Me.Ptakt10.BackColor = System.Drawing.SystemColors.Control
        Me.Ptakt10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ptakt10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ptakt.SetIndex(Me.Ptakt10, CType(10, Short))
        Me.Ptakt10.Location = New System.Drawing.Point(666, 302)
        Me.Ptakt10.Name = "Ptakt10"
        Me.Ptakt10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptakt10.Size = New System.Drawing.Size(66, 18)
        Me.Ptakt10.TabIndex = 276
        Me.Ptakt10.Text = "Τακτ"
        Me.Ptakt10.UseVisualStyleBackColor = False
        Me.Ptakt9.BackColor = System.Drawing.SystemColors.Control
        Me.Ptakt9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ptakt9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ptakt.SetIndex(Me.Ptakt9, CType(9, Short))
        Me.Ptakt9.Location = New System.Drawing.Point(666, 281)
        Me.Ptakt9.Name = "Ptakt9"
        Me.Ptakt9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptakt9.Size = New System.Drawing.Size(66, 18)
        Me.Ptakt9.TabIndex = 273
        Me.Ptakt9.Text = "Τακτ"
        Me.Ptakt9.UseVisualStyleBackColor = False
        Me.Ptakt8.BackColor = System.Drawing.SystemColors.Control
        Me.Ptakt8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ptakt8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ptakt.SetIndex(Me.Ptakt8, CType(8, Short))
        Me.Ptakt8.Location = New System.Drawing.Point(666, 260)
        Me.Ptakt8.Name = "Ptakt8"
        Me.Ptakt8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptakt8.Size = New System.Drawing.Size(66, 18)
        Me.Ptakt8.TabIndex = 270
        Me.Ptakt8.Text = "Τακτ"
        Me.Ptakt8.UseVisualStyleBackColor = False
        Me.Ptakt7.BackColor = System.Drawing.SystemColors.Control
        Me.Ptakt7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ptakt7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ptakt.SetIndex(Me.Ptakt7, CType(7, Short))
        Me.Ptakt7.Location = New System.Drawing.Point(666, 239)
        Me.Ptakt7.Name = "Ptakt7"
        Me.Ptakt7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptakt7.Size = New System.Drawing.Size(66, 18)
        Me.Ptakt7.TabIndex = 268
        Me.Ptakt7.Text = "Τακτ"
        Me.Ptakt7.UseVisualStyleBackColor = False
        Me.Ptakt6.BackColor = System.Drawing.SystemColors.Control
        Me.Ptakt6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ptakt6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ptakt.SetIndex(Me.Ptakt6, CType(6, Short))
        Me.Ptakt6.Location = New System.Drawing.Point(666, 218)
        Me.Ptakt6.Name = "Ptakt6"
        Me.Ptakt6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptakt6.Size = New System.Drawing.Size(66, 18)
        Me.Ptakt6.TabIndex = 266
        Me.Ptakt6.Text = "Τακτ"
        Me.Ptakt6.UseVisualStyleBackColor = False
        Me.Ptakt5.BackColor = System.Drawing.SystemColors.Control
        Me.Ptakt5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ptakt5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ptakt.SetIndex(Me.Ptakt5, CType(5, Short))
        Me.Ptakt5.Location = New System.Drawing.Point(666, 197)
        Me.Ptakt5.Name = "Ptakt5"
        Me.Ptakt5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptakt5.Size = New System.Drawing.Size(66, 18)
        Me.Ptakt5.TabIndex = 264
        Me.Ptakt5.Text = "Τακτ"
        Me.Ptakt5.UseVisualStyleBackColor = False
        Me.Ptakt4.BackColor = System.Drawing.SystemColors.Control
        Me.Ptakt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ptakt4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ptakt.SetIndex(Me.Ptakt4, CType(4, Short))
        Me.Ptakt4.Location = New System.Drawing.Point(666, 176)
        Me.Ptakt4.Name = "Ptakt4"
        Me.Ptakt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptakt4.Size = New System.Drawing.Size(66, 18)
        Me.Ptakt4.TabIndex = 262
        Me.Ptakt4.Text = "Τακτ"
        Me.Ptakt4.UseVisualStyleBackColor = False
        Me.Ptakt3.BackColor = System.Drawing.SystemColors.Control
        Me.Ptakt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ptakt3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ptakt.SetIndex(Me.Ptakt3, CType(3, Short))
        Me.Ptakt3.Location = New System.Drawing.Point(666, 155)
        Me.Ptakt3.Name = "Ptakt3"
        Me.Ptakt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptakt3.Size = New System.Drawing.Size(66, 18)
        Me.Ptakt3.TabIndex = 260
        Me.Ptakt3.Text = "Τακτ"
        Me.Ptakt3.UseVisualStyleBackColor = False
        Me.Ptakt2.BackColor = System.Drawing.SystemColors.Control
        Me.Ptakt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ptakt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ptakt.SetIndex(Me.Ptakt2, CType(2, Short))
        Me.Ptakt2.Location = New System.Drawing.Point(666, 134)
        Me.Ptakt2.Name = "Ptakt2"
        Me.Ptakt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptakt2.Size = New System.Drawing.Size(66, 18)
        Me.Ptakt2.TabIndex = 258
        Me.Ptakt2.Text = "Τακτ"
        Me.Ptakt2.UseVisualStyleBackColor = False
        Me.Ptakt1.BackColor = System.Drawing.SystemColors.Control
        Me.Ptakt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ptakt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ptakt.SetIndex(Me.Ptakt1, CType(1, Short))
        Me.Ptakt1.Location = New System.Drawing.Point(666, 113)
        Me.Ptakt1.Name = "Ptakt1"
        Me.Ptakt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptakt1.Size = New System.Drawing.Size(66, 18)
        Me.Ptakt1.TabIndex = 256
        Me.Ptakt1.Text = "Τακτ"
        Me.Ptakt1.UseVisualStyleBackColor = False
        Me.Ptakt0.BackColor = System.Drawing.SystemColors.Control
        Me.Ptakt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ptakt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ptakt.SetIndex(Me.Ptakt0, CType(0, Short))
        Me.Ptakt0.Location = New System.Drawing.Point(666, 92)
        Me.Ptakt0.Name = "Ptakt0"
        Me.Ptakt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptakt0.Size = New System.Drawing.Size(66, 18)
        Me.Ptakt0.TabIndex = 254
        Me.Ptakt0.Text = "Τακτ"
        Me.Ptakt0.UseVisualStyleBackColor = False
        Me.Phmeres.AcceptsReturn = True
        Me.Phmeres.BackColor = System.Drawing.SystemColors.Window
        Me.Phmeres.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Phmeres.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Phmeres.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Phmeres.Location = New System.Drawing.Point(612, 50)
        Me.Phmeres.MaxLength = 5
        Me.Phmeres.Name = "Phmeres"
        Me.Phmeres.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Phmeres.Size = New System.Drawing.Size(50, 15)
        Me.Phmeres.TabIndex = 250
        Me.Phmeres.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Pdays.AcceptsReturn = True
        Me.Pdays.BackColor = System.Drawing.SystemColors.Window
        Me.Pdays.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pdays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pdays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pdays.Location = New System.Drawing.Point(793, 50)
        Me.Pdays.MaxLength = 2
        Me.Pdays.Name = "Pdays"
        Me.Pdays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pdays.Size = New System.Drawing.Size(20, 15)
        Me.Pdays.TabIndex = 251
        Me.Pdays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Phours0.AcceptsReturn = True
        Me.Phours0.BackColor = System.Drawing.SystemColors.Window
        Me.Phours0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Phours0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Phours0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Phours.SetIndex(Me.Phours0, CType(0, Short))
        Me.Phours0.Location = New System.Drawing.Point(612, 92)
        Me.Phours0.MaxLength = 5
        Me.Phours0.Name = "Phours0"
        Me.Phours0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Phours0.Size = New System.Drawing.Size(50, 15)
        Me.Phours0.TabIndex = 253
        Me.Phours0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Phours1.AcceptsReturn = True
        Me.Phours1.BackColor = System.Drawing.SystemColors.Window
        Me.Phours1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Phours1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Phours1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Phours.SetIndex(Me.Phours1, CType(1, Short))
        Me.Phours1.Location = New System.Drawing.Point(612, 113)
        Me.Phours1.MaxLength = 5
        Me.Phours1.Name = "Phours1"
        Me.Phours1.ReadOnly = True
        Me.Phours1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Phours1.Size = New System.Drawing.Size(50, 15)
        Me.Phours1.TabIndex = 255
        Me.Phours1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Phours2.AcceptsReturn = True
        Me.Phours2.BackColor = System.Drawing.SystemColors.Window
        Me.Phours2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Phours2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Phours2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Phours.SetIndex(Me.Phours2, CType(2, Short))
        Me.Phours2.Location = New System.Drawing.Point(612, 134)
        Me.Phours2.MaxLength = 5
        Me.Phours2.Name = "Phours2"
        Me.Phours2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Phours2.Size = New System.Drawing.Size(50, 15)
        Me.Phours2.TabIndex = 257
        Me.Phours2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Phours3.AcceptsReturn = True
        Me.Phours3.BackColor = System.Drawing.SystemColors.Window
        Me.Phours3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Phours3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Phours3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Phours.SetIndex(Me.Phours3, CType(3, Short))
        Me.Phours3.Location = New System.Drawing.Point(612, 155)
        Me.Phours3.MaxLength = 5
        Me.Phours3.Name = "Phours3"
        Me.Phours3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Phours3.Size = New System.Drawing.Size(50, 15)
        Me.Phours3.TabIndex = 259
        Me.Phours3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Phours4.AcceptsReturn = True
        Me.Phours4.BackColor = System.Drawing.SystemColors.Window
        Me.Phours4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Phours4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Phours4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Phours.SetIndex(Me.Phours4, CType(4, Short))
        Me.Phours4.Location = New System.Drawing.Point(612, 176)
        Me.Phours4.MaxLength = 5
        Me.Phours4.Name = "Phours4"
        Me.Phours4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Phours4.Size = New System.Drawing.Size(50, 15)
        Me.Phours4.TabIndex = 261
        Me.Phours4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Phours5.AcceptsReturn = True
        Me.Phours5.BackColor = System.Drawing.SystemColors.Window
        Me.Phours5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Phours5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Phours5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Phours.SetIndex(Me.Phours5, CType(5, Short))
        Me.Phours5.Location = New System.Drawing.Point(612, 197)
        Me.Phours5.MaxLength = 5
        Me.Phours5.Name = "Phours5"
        Me.Phours5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Phours5.Size = New System.Drawing.Size(50, 15)
        Me.Phours5.TabIndex = 263
        Me.Phours5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Phours6.AcceptsReturn = True
        Me.Phours6.BackColor = System.Drawing.SystemColors.Window
        Me.Phours6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Phours6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Phours6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Phours.SetIndex(Me.Phours6, CType(6, Short))
        Me.Phours6.Location = New System.Drawing.Point(612, 218)
        Me.Phours6.MaxLength = 5
        Me.Phours6.Name = "Phours6"
        Me.Phours6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Phours6.Size = New System.Drawing.Size(50, 15)
        Me.Phours6.TabIndex = 265
        Me.Phours6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Phours7.AcceptsReturn = True
        Me.Phours7.BackColor = System.Drawing.SystemColors.Window
        Me.Phours7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Phours7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Phours7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Phours.SetIndex(Me.Phours7, CType(7, Short))
        Me.Phours7.Location = New System.Drawing.Point(612, 239)
        Me.Phours7.MaxLength = 5
        Me.Phours7.Name = "Phours7"
        Me.Phours7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Phours7.Size = New System.Drawing.Size(50, 15)
        Me.Phours7.TabIndex = 267
        Me.Phours7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Phours8.AcceptsReturn = True
        Me.Phours8.BackColor = System.Drawing.SystemColors.Window
        Me.Phours8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Phours8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Phours8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Phours.SetIndex(Me.Phours8, CType(8, Short))
        Me.Phours8.Location = New System.Drawing.Point(612, 260)
        Me.Phours8.MaxLength = 5
        Me.Phours8.Name = "Phours8"
        Me.Phours8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Phours8.Size = New System.Drawing.Size(50, 15)
        Me.Phours8.TabIndex = 269
        Me.Phours8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Phours9.AcceptsReturn = True
        Me.Phours9.BackColor = System.Drawing.SystemColors.Window
        Me.Phours9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Phours9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Phours9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Phours.SetIndex(Me.Phours9, CType(9, Short))
        Me.Phours9.Location = New System.Drawing.Point(612, 281)
        Me.Phours9.MaxLength = 5
        Me.Phours9.Name = "Phours9"
        Me.Phours9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Phours9.Size = New System.Drawing.Size(50, 15)
        Me.Phours9.TabIndex = 272
        Me.Phours9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Phours10.AcceptsReturn = True
        Me.Phours10.BackColor = System.Drawing.SystemColors.Window
        Me.Phours10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Phours10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Phours10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Phours.SetIndex(Me.Phours10, CType(10, Short))
        Me.Phours10.Location = New System.Drawing.Point(612, 302)
        Me.Phours10.MaxLength = 5
        Me.Phours10.Name = "Phours10"
        Me.Phours10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Phours10.Size = New System.Drawing.Size(50, 15)
        Me.Phours10.TabIndex = 275
        Me.Phours10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Phours11.AcceptsReturn = True
        Me.Phours11.BackColor = System.Drawing.SystemColors.Window
        Me.Phours11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Phours11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Phours11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Phours.SetIndex(Me.Phours11, CType(11, Short))
        Me.Phours11.Location = New System.Drawing.Point(612, 323)
        Me.Phours11.MaxLength = 5
        Me.Phours11.Name = "Phours11"
        Me.Phours11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Phours11.Size = New System.Drawing.Size(50, 15)
        Me.Phours11.TabIndex = 278
        Me.Phours11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PhoursSyn0.AcceptsReturn = True
        Me.PhoursSyn0.BackColor = System.Drawing.SystemColors.Window
        Me.PhoursSyn0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PhoursSyn0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PhoursSyn0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PhoursSyn.SetIndex(Me.PhoursSyn0, CType(0, Short))
        Me.PhoursSyn0.Location = New System.Drawing.Point(747, 260)
        Me.PhoursSyn0.MaxLength = 5
        Me.PhoursSyn0.Name = "PhoursSyn0"
        Me.PhoursSyn0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PhoursSyn0.Size = New System.Drawing.Size(50, 15)
        Me.PhoursSyn0.TabIndex = 271
        Me.PhoursSyn0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PhoursSyn1.AcceptsReturn = True
        Me.PhoursSyn1.BackColor = System.Drawing.SystemColors.Window
        Me.PhoursSyn1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PhoursSyn1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PhoursSyn1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PhoursSyn.SetIndex(Me.PhoursSyn1, CType(1, Short))
        Me.PhoursSyn1.Location = New System.Drawing.Point(747, 281)
        Me.PhoursSyn1.MaxLength = 5
        Me.PhoursSyn1.Name = "PhoursSyn1"
        Me.PhoursSyn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PhoursSyn1.Size = New System.Drawing.Size(50, 15)
        Me.PhoursSyn1.TabIndex = 274
        Me.PhoursSyn1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PhoursSyn2.AcceptsReturn = True
        Me.PhoursSyn2.BackColor = System.Drawing.SystemColors.Window
        Me.PhoursSyn2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PhoursSyn2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PhoursSyn2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PhoursSyn.SetIndex(Me.PhoursSyn2, CType(2, Short))
        Me.PhoursSyn2.Location = New System.Drawing.Point(747, 302)
        Me.PhoursSyn2.MaxLength = 5
        Me.PhoursSyn2.Name = "PhoursSyn2"
        Me.PhoursSyn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PhoursSyn2.Size = New System.Drawing.Size(50, 15)
        Me.PhoursSyn2.TabIndex = 277
        Me.PhoursSyn2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PhoursSyn3.AcceptsReturn = True
        Me.PhoursSyn3.BackColor = System.Drawing.SystemColors.Window
        Me.PhoursSyn3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PhoursSyn3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PhoursSyn3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PhoursSyn.SetIndex(Me.PhoursSyn3, CType(3, Short))
        Me.PhoursSyn3.Location = New System.Drawing.Point(747, 323)
        Me.PhoursSyn3.MaxLength = 5
        Me.PhoursSyn3.Name = "PhoursSyn3"
        Me.PhoursSyn3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PhoursSyn3.Size = New System.Drawing.Size(50, 15)
        Me.PhoursSyn3.TabIndex = 280
        Me.PhoursSyn3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Pperiod11.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod11, CType(11, Short))
        Me.Pperiod11.Location = New System.Drawing.Point(189, 281)
        Me.Pperiod11.Name = "Pperiod11"
        Me.Pperiod11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod11.Size = New System.Drawing.Size(127, 18)
        Me.Pperiod11.TabIndex = 249
        Me.Pperiod11.Text = "Δεκέμβριος"
        Me.Pperiod11.UseVisualStyleBackColor = False
        Me.Pperiod10.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod10, CType(10, Short))
        Me.Pperiod10.Location = New System.Drawing.Point(189, 260)
        Me.Pperiod10.Name = "Pperiod10"
        Me.Pperiod10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod10.Size = New System.Drawing.Size(127, 18)
        Me.Pperiod10.TabIndex = 248
        Me.Pperiod10.Text = "Νοέμβριος"
        Me.Pperiod10.UseVisualStyleBackColor = False
        Me.Pperiod9.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod9, CType(9, Short))
        Me.Pperiod9.Location = New System.Drawing.Point(189, 239)
        Me.Pperiod9.Name = "Pperiod9"
        Me.Pperiod9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod9.Size = New System.Drawing.Size(127, 18)
        Me.Pperiod9.TabIndex = 247
        Me.Pperiod9.Text = "Οκτώβριος"
        Me.Pperiod9.UseVisualStyleBackColor = False
        Me.Pperiod8.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod8, CType(8, Short))
        Me.Pperiod8.Location = New System.Drawing.Point(189, 218)
        Me.Pperiod8.Name = "Pperiod8"
        Me.Pperiod8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod8.Size = New System.Drawing.Size(127, 18)
        Me.Pperiod8.TabIndex = 246
        Me.Pperiod8.Text = "Σεπτέμβριος"
        Me.Pperiod8.UseVisualStyleBackColor = False
        Me.Pperiod7.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod7, CType(7, Short))
        Me.Pperiod7.Location = New System.Drawing.Point(189, 197)
        Me.Pperiod7.Name = "Pperiod7"
        Me.Pperiod7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod7.Size = New System.Drawing.Size(127, 18)
        Me.Pperiod7.TabIndex = 245
        Me.Pperiod7.Text = "Αύγουστος"
        Me.Pperiod7.UseVisualStyleBackColor = False
        Me.Pperiod6.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod6, CType(6, Short))
        Me.Pperiod6.Location = New System.Drawing.Point(189, 176)
        Me.Pperiod6.Name = "Pperiod6"
        Me.Pperiod6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod6.Size = New System.Drawing.Size(127, 18)
        Me.Pperiod6.TabIndex = 244
        Me.Pperiod6.Text = "Ιούλιος"
        Me.Pperiod6.UseVisualStyleBackColor = False
        Me.Pperiod5.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod5, CType(5, Short))
        Me.Pperiod5.Location = New System.Drawing.Point(189, 155)
        Me.Pperiod5.Name = "Pperiod5"
        Me.Pperiod5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod5.Size = New System.Drawing.Size(127, 18)
        Me.Pperiod5.TabIndex = 243
        Me.Pperiod5.Text = "Ιούνιος"
        Me.Pperiod5.UseVisualStyleBackColor = False
        Me.Pperiod4.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod4, CType(4, Short))
        Me.Pperiod4.Location = New System.Drawing.Point(189, 134)
        Me.Pperiod4.Name = "Pperiod4"
        Me.Pperiod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod4.Size = New System.Drawing.Size(127, 18)
        Me.Pperiod4.TabIndex = 242
        Me.Pperiod4.Text = "Μάιος"
        Me.Pperiod4.UseVisualStyleBackColor = False
        Me.Pperiod3.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod3, CType(3, Short))
        Me.Pperiod3.Location = New System.Drawing.Point(189, 113)
        Me.Pperiod3.Name = "Pperiod3"
        Me.Pperiod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod3.Size = New System.Drawing.Size(127, 18)
        Me.Pperiod3.TabIndex = 241
        Me.Pperiod3.Text = "Απρίλιος"
        Me.Pperiod3.UseVisualStyleBackColor = False
        Me.Pperiod2.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod2, CType(2, Short))
        Me.Pperiod2.Location = New System.Drawing.Point(189, 92)
        Me.Pperiod2.Name = "Pperiod2"
        Me.Pperiod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod2.Size = New System.Drawing.Size(127, 18)
        Me.Pperiod2.TabIndex = 240
        Me.Pperiod2.Text = "Μάρτιος"
        Me.Pperiod2.UseVisualStyleBackColor = False
        Me.Pperiod1.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod1, CType(1, Short))
        Me.Pperiod1.Location = New System.Drawing.Point(189, 71)
        Me.Pperiod1.Name = "Pperiod1"
        Me.Pperiod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod1.Size = New System.Drawing.Size(127, 18)
        Me.Pperiod1.TabIndex = 239
        Me.Pperiod1.Text = "Φεβρουάριος"
        Me.Pperiod1.UseVisualStyleBackColor = False
        Me.Eperiod0.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod0, CType(0, Short))
        Me.Eperiod0.Location = New System.Drawing.Point(6, 50)
        Me.Eperiod0.Name = "Eperiod0"
        Me.Eperiod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod0.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod0.TabIndex = 221
        Me.Eperiod0.Text = "Ιανουάριος"
        Me.Eperiod0.UseVisualStyleBackColor = False
        Me.Pperiod0.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod0, CType(0, Short))
        Me.Pperiod0.Location = New System.Drawing.Point(189, 50)
        Me.Pperiod0.Name = "Pperiod0"
        Me.Pperiod0.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub
#End Region
End Class
