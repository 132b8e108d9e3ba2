Partial Class LogsDt
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()

        Me.LogsTabTabPage8.Controls.Add(Me.Lexodo2)
        Me.LogsTabTabPage8.Controls.Add(Me.Lexodo1)
        Me.LogsTabTabPage8.Controls.Add(Me.Lexodo0)
        Me.LogsTabTabPage8.Location = New System.Drawing.Point(4, 43)
        Me.LogsTabTabPage8.Name = "LogsTabTabPage8"
        Me.LogsTabTabPage8.Size = New System.Drawing.Size(529, 474)
        Me.LogsTabTabPage8.TabIndex = 8
        Me.LogsTabTabPage8.Text = "Εξόδων"

        Me.Lbl81.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl81.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl81.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl81, CType(81, Short))
        Me.Lbl81.Location = New System.Drawing.Point(3, 88)
        Me.Lbl81.Name = "Lbl81"
        Me.Lbl81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl81.Size = New System.Drawing.Size(230, 18)
        Me.Lbl81.TabIndex = 442

        Me.Lbl80.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl80.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl80, CType(80, Short))
        Me.Lbl80.Location = New System.Drawing.Point(3, 67)
        Me.Lbl80.Name = "Lbl80"
        Me.Lbl80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl80.Size = New System.Drawing.Size(230, 18)
        Me.Lbl80.TabIndex = 443

        Me.Lbl79.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl79.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl79.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl79, CType(79, Short))
        Me.Lbl79.Location = New System.Drawing.Point(3, 46)
        Me.Lbl79.Name = "Lbl79"
        Me.Lbl79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl79.Size = New System.Drawing.Size(230, 18)
        Me.Lbl79.TabIndex = 444

        Me.Lbl78.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl78.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl78, CType(78, Short))
        Me.Lbl78.Location = New System.Drawing.Point(3, 25)
        Me.Lbl78.Name = "Lbl78"
        Me.Lbl78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl78.Size = New System.Drawing.Size(230, 18)
        Me.Lbl78.TabIndex = 445

        Me.Lbl77.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl77.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl77.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl77, CType(77, Short))
        Me.Lbl77.Location = New System.Drawing.Point(3, 4)
        Me.Lbl77.Name = "Lbl77"
        Me.Lbl77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl77.Size = New System.Drawing.Size(230, 18)
        Me.Lbl77.TabIndex = 446

        Me.Lexodo4.AcceptsReturn = True
        Me.Lexodo4.BackColor = System.Drawing.SystemColors.Window
        Me.Lexodo4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lexodo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Lexodo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lexodo.SetIndex(Me.Lexodo4, CType(4, Short))
        Me.Lexodo4.Location = New System.Drawing.Point(237, 88)
        Me.Lexodo4.MaxLength = 16
        Me.Lexodo4.Name = "Lexodo4"
        Me.Lexodo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lexodo4.Size = New System.Drawing.Size(158, 15)
        Me.Lexodo4.TabIndex = 218

        Me.Lexodo3.AcceptsReturn = True
        Me.Lexodo3.BackColor = System.Drawing.SystemColors.Window
        Me.Lexodo3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lexodo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Lexodo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lexodo.SetIndex(Me.Lexodo3, CType(3, Short))
        Me.Lexodo3.Location = New System.Drawing.Point(237, 67)
        Me.Lexodo3.MaxLength = 16
        Me.Lexodo3.Name = "Lexodo3"
        Me.Lexodo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lexodo3.Size = New System.Drawing.Size(158, 15)
        Me.Lexodo3.TabIndex = 217

        Me.Lexodo2.AcceptsReturn = True
        Me.Lexodo2.BackColor = System.Drawing.SystemColors.Window
        Me.Lexodo2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lexodo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Lexodo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lexodo.SetIndex(Me.Lexodo2, CType(2, Short))
        Me.Lexodo2.Location = New System.Drawing.Point(237, 46)
        Me.Lexodo2.MaxLength = 16
        Me.Lexodo2.Name = "Lexodo2"
        Me.Lexodo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lexodo2.Size = New System.Drawing.Size(158, 15)
        Me.Lexodo2.TabIndex = 216

        Me.Lexodo1.AcceptsReturn = True
        Me.Lexodo1.BackColor = System.Drawing.SystemColors.Window
        Me.Lexodo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lexodo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Lexodo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lexodo.SetIndex(Me.Lexodo1, CType(1, Short))
        Me.Lexodo1.Location = New System.Drawing.Point(237, 25)
        Me.Lexodo1.MaxLength = 16
        Me.Lexodo1.Name = "Lexodo1"
        Me.Lexodo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lexodo1.Size = New System.Drawing.Size(158, 15)
        Me.Lexodo1.TabIndex = 215

        Me.Lexodo0.AcceptsReturn = True
        Me.Lexodo0.BackColor = System.Drawing.SystemColors.Window
        Me.Lexodo0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lexodo0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Lexodo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lexodo.SetIndex(Me.Lexodo0, CType(0, Short))
        Me.Lexodo0.Location = New System.Drawing.Point(237, 4)
        Me.Lexodo0.MaxLength = 16
        Me.Lexodo0.Name = "Lexodo0"
        Me.Lexodo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lexodo0.Size = New System.Drawing.Size(158, 15)
        Me.Lexodo0.TabIndex = 214

        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(538, 534)
        Me.Controls.Add(Me.DefBut)
        Me.Controls.Add(Me.CopyBut)
        Me.Controls.Add(Me.DelBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.LogsTab)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "LogsDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Λογαριασμοί Λογιστικής"
        Me.LogsTab.ResumeLayout(False)
        Me.LogsTabTabPage0.ResumeLayout(False)
        Me.LogsTabTabPage0.PerformLayout()
        CType(Me.Find10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LogsTabTabPage1.ResumeLayout(False)
        Me.LogsTabTabPage1.PerformLayout()
        CType(Me.Find20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LogsTabTabPage2.ResumeLayout(False)
        Me.LogsTabTabPage2.PerformLayout()
        Me.LogsTabTabPage3.ResumeLayout(False)
        Me.LogsTabTabPage3.PerformLayout()
        Me.LogsTabTabPage4.ResumeLayout(False)
        Me.LogsTabTabPage4.PerformLayout()
        CType(Me.Find49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find40, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LogsTabTabPage5.ResumeLayout(False)
        Me.LogsTabTabPage5.PerformLayout()
        Me.LogsTabTabPage6.ResumeLayout(False)
        Me.LogsTabTabPage6.PerformLayout()
        Me.LogsTabTabPage7.ResumeLayout(False)
        Me.LogsTabTabPage7.PerformLayout()
        CType(Me.Find50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find69, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LogsTabTabPage8.ResumeLayout(False)
        Me.LogsTabTabPage8.PerformLayout()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LcostCod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LcostLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LcostLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LempLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LepagCod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LepagLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LepagLog1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LepagLog2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lexodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LhmLogs1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LhmLogs2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LtamCod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LtamLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LtamLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LtritLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LypaLogs1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LypaLogs2, System.ComponentModel.ISupportInitialize).EndInit()

        Me.ResumeLayout(False)

    End Sub

End Class
