Partial Class KinDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart13()
		Me.Lbl203.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl203.ForeColor = System.Drawing.SystemColors.ControlText
		Lbl.SetIndex(Me.Lbl203, CType(203, Short))
		Me.Lbl203.Location = New System.Drawing.Point(491, 529)
		Me.Lbl203.Name = "Lbl203"
		Me.Lbl203.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl203.Size = New System.Drawing.Size(53, 18)
		Me.Lbl203.TabIndex = 847
		Me.Lbl203.Text = "Φορ.:"
		Me.Kforol.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Kforol.Cursor = System.Windows.Forms.Cursors.Default
		Me.Kforol.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.Kforol.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Kforol.Location = New System.Drawing.Point(545, 528)
		Me.Kforol.Name = "Kforol"
		Me.Kforol.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Kforol.Size = New System.Drawing.Size(82, 18)
		Me.Kforol.TabIndex = 846
		Me.Kforol.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Kkrathseis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Kkrathseis.Cursor = System.Windows.Forms.Cursors.Default
		Me.Kkrathseis.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.Kkrathseis.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Kkrathseis.Location = New System.Drawing.Point(690, 529)
		Me.Kkrathseis.Name = "Kkrathseis"
		Me.Kkrathseis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Kkrathseis.Size = New System.Drawing.Size(82, 18)
		Me.Kkrathseis.TabIndex = 666
		Me.Kkrathseis.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Kapodoxes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Kapodoxes.Cursor = System.Windows.Forms.Cursors.Default
		Me.Kapodoxes.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.Kapodoxes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Kapodoxes.Location = New System.Drawing.Point(406, 529)
		Me.Kapodoxes.Name = "Kapodoxes"
		Me.Kapodoxes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Kapodoxes.Size = New System.Drawing.Size(82, 18)
		Me.Kapodoxes.TabIndex = 665
		Me.Kapodoxes.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Kplhroteo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Kplhroteo.Cursor = System.Windows.Forms.Cursors.Default
		Me.Kplhroteo.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.Kplhroteo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Kplhroteo.Location = New System.Drawing.Point(840, 529)
		Me.Kplhroteo.Name = "Kplhroteo"
		Me.Kplhroteo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Kplhroteo.Size = New System.Drawing.Size(82, 18)
		Me.Kplhroteo.TabIndex = 664
		Me.Kplhroteo.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Lbl146.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl146.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl146.ForeColor = System.Drawing.SystemColors.ControlText
		Lbl.SetIndex(Me.Lbl146, CType(146, Short))
		Me.Lbl146.Location = New System.Drawing.Point(776, 529)
		Me.Lbl146.Name = "Lbl146"
		Me.Lbl146.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl146.Size = New System.Drawing.Size(59, 18)
		Me.Lbl146.TabIndex = 663
		Me.Lbl146.Text = "Πληρ:"
		Me.Lbl145.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl145.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl145.ForeColor = System.Drawing.SystemColors.ControlText
		Lbl.SetIndex(Me.Lbl145, CType(145, Short))
		Me.Lbl145.Location = New System.Drawing.Point(631, 528)
		Me.Lbl145.Name = "Lbl145"
		Me.Lbl145.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl145.Size = New System.Drawing.Size(55, 18)
		Me.Lbl145.TabIndex = 662
		Me.Lbl145.Text = "Κρατ:"
		Me.Lbl144.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl144.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl144.ForeColor = System.Drawing.SystemColors.ControlText
		Lbl.SetIndex(Me.Lbl144, CType(144, Short))
		Me.Lbl144.Location = New System.Drawing.Point(354, 529)
		Me.Lbl144.Name = "Lbl144"
		Me.Lbl144.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl144.Size = New System.Drawing.Size(48, 18)
		Me.Lbl144.TabIndex = 661
		Me.Lbl144.Text = "Αποδ:"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(954, 550)
		Me.Controls.Add(DelBut)
		Me.Controls.Add(ExitBut)
		Me.Controls.Add(KinTab)
		Me.Controls.Add(SaveBut)
		Me.Controls.Add(PrtBut)
		Me.Controls.Add(Lbl203)
		Me.Controls.Add(Kforol)
		Me.Controls.Add(HlpImg)
		Me.Controls.Add(Kkrathseis)
		Me.Controls.Add(Kapodoxes)
		Me.Controls.Add(Kplhroteo)
		Me.Controls.Add(Lbl146)
		Me.Controls.Add(Lbl145)
		Me.Controls.Add(Lbl144)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.Name = "KinDt"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Κινήσεις Εργαζομένων"
		CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KinTab.ResumeLayout(False)
		Me.KinTabTabPage0.ResumeLayout(False)
		Me.KinTabTabPage0.PerformLayout()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal8, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KinTabTabPage1.ResumeLayout(False)
		Me.KinTabTabPage1.PerformLayout()
		CType(Me.Cal20, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal19, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal18, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal17, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal16, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal15, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal14, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal13, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal12, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find10, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KinTabTabPage2.ResumeLayout(False)
		Me.KinTabTabPage2.PerformLayout()
		Me.KinTabTabPage3.ResumeLayout(False)
		Me.KinTabTabPage3.PerformLayout()
		CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KinTabTabPage4.ResumeLayout(False)
		Me.KinTabTabPage4.PerformLayout()
		CType(Me.Cal21, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal22, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal23, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal24, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal25, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal26, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KinTabTabPage5.ResumeLayout(False)
		Me.KinTabTabPage5.PerformLayout()
		Me.KinTabTabPage6.ResumeLayout(False)
		Me.KinTabTabPage6.PerformLayout()
		CType(Me.Find13, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find12, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KinTabTabPage7.ResumeLayout(False)
		Me.KinTabTabPage7.PerformLayout()
		CType(Me.Aapo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Aapod, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Adays, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Aeee, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Aeos, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Aepik, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.AergazAx, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.AergodAx, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Ahmer, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Akyriak, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Amee, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Apaket, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ApdType, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Apos, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IepidAxia, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IepidCod, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IepidLekt, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Imk, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Iores, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Kadeia, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KasthDt, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Kaxia, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KdtAsth, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Kefap, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KepidAxia, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KepidCod, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KepidLekt, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KergazAx1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KergazAx2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KergodAx1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KergodAx2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KflAsth, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Kfmy, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Khmerol, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Khours, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KhoursSyn, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KhrAsth, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Kmee, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KposAxia1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KposAxia2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KprAsth, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Kprokat, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Ksposo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KsymbEpiLekt, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Ktakt, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KtamLekt, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Yaxia, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.YepidAxia, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.YergazAx, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.YergodAx, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.YsErgazAx, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.YsErgodAx, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Ysapod, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()


	End Sub
#End Region 
End Class
