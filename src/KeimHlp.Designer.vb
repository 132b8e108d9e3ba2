<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class KeimHlp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Lbl21 As System.Windows.Forms.Label
    Public WithEvents Lbl20 As System.Windows.Forms.Label
    Public WithEvents Lbl19 As System.Windows.Forms.Label
    Public WithEvents Lbl18 As System.Windows.Forms.Label
    Public WithEvents Lbl17 As System.Windows.Forms.Label
    Public WithEvents Lbl16 As System.Windows.Forms.Label
    Public WithEvents Lbl15 As System.Windows.Forms.Label
    Public WithEvents Lbl14 As System.Windows.Forms.Label
    Public WithEvents Lbl13 As System.Windows.Forms.Label
    Public WithEvents Lbl12 As System.Windows.Forms.Label
    Public WithEvents Lbl11 As System.Windows.Forms.Label
    Public WithEvents Lbl10 As System.Windows.Forms.Label
    Public WithEvents Lbl9 As System.Windows.Forms.Label
    Public WithEvents Lbl8 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Lbl21 = New System.Windows.Forms.Label()
        Me.Lbl20 = New System.Windows.Forms.Label()
        Me.Lbl19 = New System.Windows.Forms.Label()
        Me.Lbl18 = New System.Windows.Forms.Label()
        Me.Lbl17 = New System.Windows.Forms.Label()
        Me.Lbl16 = New System.Windows.Forms.Label()
        Me.Lbl15 = New System.Windows.Forms.Label()
        Me.Lbl14 = New System.Windows.Forms.Label()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Lbl,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(3, 466)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 20
        Me.ExitBut.Text = "Εξοδος"
        Me.ExitBut.UseVisualStyleBackColor = false
        '
        'Lbl21
        '
        Me.Lbl21.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl21, CType(21,Short))
        Me.Lbl21.Location = New System.Drawing.Point(3, 445)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl21.Size = New System.Drawing.Size(790, 18)
        Me.Lbl21.TabIndex = 22
        Me.Lbl21.Text = "@90 Ονομ/νυμο Τεχνικού  - @91 Διευθυνση Τεχνικου-@92 ΑΦΜ τεχνικού"
        '
        'Lbl20
        '
        Me.Lbl20.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl20, CType(20,Short))
        Me.Lbl20.Location = New System.Drawing.Point(3, 424)
        Me.Lbl20.Name = "Lbl20"
        Me.Lbl20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl20.Size = New System.Drawing.Size(790, 18)
        Me.Lbl20.TabIndex = 21
        Me.Lbl20.Text = "@80 Ονομ/νυμο Ιατρου    - @81 Ειδικότητα Ιατρου (Παρατηρήσεις)"
        '
        'Lbl19
        '
        Me.Lbl19.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl19, CType(19,Short))
        Me.Lbl19.Location = New System.Drawing.Point(3, 403)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl19.Size = New System.Drawing.Size(790, 18)
        Me.Lbl19.TabIndex = 19
        Me.Lbl19.Text = "@10 Δ.Ο.Υ. Υπευθύνου    - @49 Μερική Απασχόληση - @69 Αρ.Μητρ.Επικ."
        '
        'Lbl18
        '
        Me.Lbl18.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl18, CType(18,Short))
        Me.Lbl18.Location = New System.Drawing.Point(3, 361)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl18.Size = New System.Drawing.Size(790, 18)
        Me.Lbl18.TabIndex = 18
        Me.Lbl18.Text = "@27 Υποκ.ΙΚΑ    """"      - @47 Αρ.Βιβλίου Ανηλ.  - @67 Τηλέφωνο """""
        '
        'Lbl17
        '
        Me.Lbl17.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl17, CType(17,Short))
        Me.Lbl17.Location = New System.Drawing.Point(3, 382)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl17.Size = New System.Drawing.Size(790, 18)
        Me.Lbl17.TabIndex = 17
        Me.Lbl17.Text = "@28 Δ.Ο.Υ.      """"      - @48 Τόπος Εργασίας    - @68 Υπηκοότητα """""
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16,Short))
        Me.Lbl16.Location = New System.Drawing.Point(3, 340)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(790, 18)
        Me.Lbl16.TabIndex = 16
        Me.Lbl16.Text = "@26 Α.Φ.Μ.      """"      - @46 Κατηγορία  """"     - @66 Αρ.Αδειας Α"& _ 
            "λλοδ."
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15,Short))
        Me.Lbl15.Location = New System.Drawing.Point(3, 319)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(790, 18)
        Me.Lbl15.TabIndex = 15
        Me.Lbl15.Text = "@25 Τηλέφωνο    """"      - @45 Οικογ.Κατάσταση   - @65 Λήξη Επιδότησης"
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14,Short))
        Me.Lbl14.Location = New System.Drawing.Point(3, 298)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(790, 18)
        Me.Lbl14.TabIndex = 14
        Me.Lbl14.Text = "@24 Αρ.Μητρ.ΙΚΑ """"      - @44 Αποδοχές   """"     - @64 Εναρξη Επιδοτη"& _ 
            "σης"
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13,Short))
        Me.Lbl13.Location = New System.Drawing.Point(3, 277)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(790, 18)
        Me.Lbl13.TabIndex = 13
        Me.Lbl13.Text = "@23 Αντικείμενο """"      - @43 Α.Φ.Μ. Εργ/μενου  - @63 Επιδότηση Εργ/μ"& _ 
            "ενου"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12,Short))
        Me.Lbl12.Location = New System.Drawing.Point(3, 256)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(790, 18)
        Me.Lbl12.TabIndex = 12
        Me.Lbl12.Text = "@22 Τ.Κ.        """"      - @42 Ημ/νια Αποχώρησης - @62 Ωρες Εργ./Εβδο"& _ 
            "μ."
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11,Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 235)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(790, 18)
        Me.Lbl11.TabIndex = 11
        Me.Lbl11.Text = "@21 Πόλη        """"      - @41 Ημ/νια Προσληψης  - @61 Ημ.Εργ./Εβδομ."
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10,Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 214)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(790, 18)
        Me.Lbl10.TabIndex = 10
        Me.Lbl10.Text = "@20 Διεύθυνση   """"      - @40 Ειδικότητα """"     - @60?Οράριο """"(?=1..7)"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9,Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 193)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(790, 18)
        Me.Lbl9.TabIndex = 9
        Me.Lbl9.Text = "@19 Επωνυμία Εταιρείας  - @39 Αρ.Μητρ.ΙΚΑ""""     - @59??Ταμεία """"(?=01..1"& _ 
            "2)"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8,Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 172)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(790, 18)
        Me.Lbl8.TabIndex = 8
        Me.Lbl8.Text = "@09 A.Φ.Μ.      """"      - @38 Αριθ.Ταυτ. """"     - @58 Συλλ.Συμβαση """""& _ 
            ""
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7,Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 151)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(790, 18)
        Me.Lbl7.TabIndex = 7
        Me.Lbl7.Text = "@08 Τηλέφωνο    """"      - @37 Τ.Κ.       """"     - @57 Παλαιός Ασφ/νος"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6,Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 130)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(790, 18)
        Me.Lbl6.TabIndex = 6
        Me.Lbl6.Text = "@07 Αριθ.Ταυτ.  """"      - @36 Πόλη       """"     - @56 Προυπηρεσία """""& _ 
            ""
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5,Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 109)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(790, 18)
        Me.Lbl5.TabIndex = 5
        Me.Lbl5.Text = "@06 Πόλη        """"      - @35 Διεύθυνση  """"     - @55 Γραμ.Γνώσεις """"" & _ 
            ""
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4,Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 88)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(790, 18)
        Me.Lbl4.TabIndex = 4
        Me.Lbl4.Text = "@05 Διεύθυνση   """"      - @34 Μητρώνυμο  """"     - @54 Τέκνα  """"        -"& _ 
            " @73 Εργασιακή Κατάσταση"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3,Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 67)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(790, 18)
        Me.Lbl3.TabIndex = 3
        Me.Lbl3.Text = "@04 Πατρώνυμο   """"      - @33 Πατρώνυμο  """"     - @53 Φύλλο  """"        -"& _ 
            " @72 ΚΑΔ-Ειδικότητα"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2,Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 46)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(790, 18)
        Me.Lbl2.TabIndex = 2
        Me.Lbl2.Text = "@03 Ονομα       """"      - @32 Ονομα      """"     - @52 Τόπος Γεν."""""& _ 
            "     - @71 ΚΑΔ"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1,Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 25)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(790, 18)
        Me.Lbl1.TabIndex = 1
        Me.Lbl1.Text = "@02 Επώνυμο Υπευθύνου   - @31 Επώνυμο    """"     - @51 Ημερ.Γεν. """"     -"& _ 
            " @70 ΑΜΚΑ"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0,Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 4)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(790, 18)
        Me.Lbl0.TabIndex = 0
        Me.Lbl0.Text = "@01 Σημερινή Ημερομηνία - @30 Κωδικός Εργ/μενου - @50 Δ.Ο.Υ. Εργ/μενου - @29 "& _ 
            "Τριετίες"
        '
        'KeimHlp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(796, 487)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Lbl21)
        Me.Controls.Add(Me.Lbl20)
        Me.Controls.Add(Me.Lbl19)
        Me.Controls.Add(Me.Lbl18)
        Me.Controls.Add(Me.Lbl17)
        Me.Controls.Add(Me.Lbl16)
        Me.Controls.Add(Me.Lbl15)
        Me.Controls.Add(Me.Lbl14)
        Me.Controls.Add(Me.Lbl13)
        Me.Controls.Add(Me.Lbl12)
        Me.Controls.Add(Me.Lbl11)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = false
        Me.Name = "KeimHlp"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Βοήθεια Κειμενογράφου-Επεξήγηση πεδίων"
        CType(Me.Lbl,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
End Class
