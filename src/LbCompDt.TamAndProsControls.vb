' Holds the form's control references as Public WithEvents fields: numbered sets of text boxes
' with picture boxes, labels, a tab page, a check box, a combo box, and text boxes paired as Code
' and Pass or User and Pass. Each field is Nothing until a control is assigned to it. A Handles
' clause naming a field starts receiving events only from that assignment, so reading these fields
' or expecting their events before the form's components are set up fails. Because the fields are
' Public, other code can read them and can also replace them. The numeric suffix is the only link
' among the controls of one row, and nothing in these declarations enforces that each suffix has a
' full set.
Partial Class LbCompDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields by name, so renaming one also means
    ''' updating every handler that names it. Assigning a different control to the field moves its
    ''' handlers from the old control to the new one.
    ''' </summary>
    Public WithEvents Find7 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Mhtroo and TamCod text boxes with a Find picture box form sets sharing suffixes 0 to 6,
    ''' declared in varying order within each set; Find7 above has no Mhtroo7 or TamCod7 partner.
    ''' </summary>
    Public WithEvents Mhtroo6 As System.Windows.Forms.TextBox
    Public WithEvents TamCod6 As System.Windows.Forms.TextBox
    Public WithEvents Find6 As System.Windows.Forms.PictureBox
    Public WithEvents Mhtroo5 As System.Windows.Forms.TextBox
    Public WithEvents TamCod5 As System.Windows.Forms.TextBox
    Public WithEvents Find5 As System.Windows.Forms.PictureBox
    Public WithEvents Mhtroo4 As System.Windows.Forms.TextBox
    Public WithEvents TamCod4 As System.Windows.Forms.TextBox
    Public WithEvents Find4 As System.Windows.Forms.PictureBox
    Public WithEvents Mhtroo3 As System.Windows.Forms.TextBox
    Public WithEvents TamCod3 As System.Windows.Forms.TextBox
    Public WithEvents Find3 As System.Windows.Forms.PictureBox
    Public WithEvents Mhtroo2 As System.Windows.Forms.TextBox
    Public WithEvents TamCod2 As System.Windows.Forms.TextBox
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents Mhtroo1 As System.Windows.Forms.TextBox
    Public WithEvents TamCod1 As System.Windows.Forms.TextBox
    Public WithEvents Mhtroo0 As System.Windows.Forms.TextBox
    Public WithEvents TamCod0 As System.Windows.Forms.TextBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' CypokPer and CypokIka are standalone text boxes with no numeric suffix and no paired picture
    ''' box.
    ''' </summary>
    Public WithEvents CypokPer As System.Windows.Forms.TextBox
    Public WithEvents CypokIka As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label suffixes are not consecutive (28 to 30, 50 to 52, 61, 64, 74, 75) and the tab page
    ''' field splits them into two runs, so they do not form an indexable series.
    ''' </summary>
    Public WithEvents Lbl64 As System.Windows.Forms.Label
    Public WithEvents Lbl50 As System.Windows.Forms.Label
    Public WithEvents Lbl29 As System.Windows.Forms.Label
    Public WithEvents Lbl28 As System.Windows.Forms.Label
    Public WithEvents CompTabTabPage3 As System.Windows.Forms.TabPage
    Public WithEvents Lbl30 As System.Windows.Forms.Label
    Public WithEvents Lbl51 As System.Windows.Forms.Label
    Public WithEvents Lbl52 As System.Windows.Forms.Label
    Public WithEvents Lbl61 As System.Windows.Forms.Label
    Public WithEvents Lbl74 As System.Windows.Forms.Label
    Public WithEvents Lbl75 As System.Windows.Forms.Label
    ''' <summary>
    ''' Arithmos, Hmerom and Cal form sets that share suffixes 0 to 11. Suffixes 6 to 11 are
    ''' declared further down, in Hmerom-then-Arithmos order.
    ''' </summary>
    Public WithEvents Arithmos0 As System.Windows.Forms.TextBox
    Public WithEvents Hmerom0 As System.Windows.Forms.TextBox
    Public WithEvents Arithmos1 As System.Windows.Forms.TextBox
    Public WithEvents Hmerom1 As System.Windows.Forms.TextBox
    Public WithEvents Arithmos2 As System.Windows.Forms.TextBox
    Public WithEvents Hmerom2 As System.Windows.Forms.TextBox
    Public WithEvents Arithmos3 As System.Windows.Forms.TextBox
    Public WithEvents Hmerom3 As System.Windows.Forms.TextBox
    Public WithEvents Arithmos4 As System.Windows.Forms.TextBox
    Public WithEvents Hmerom4 As System.Windows.Forms.TextBox
    Public WithEvents Arithmos5 As System.Windows.Forms.TextBox
    Public WithEvents Hmerom5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Cal0 to Cal5 are declared together after the Arithmos and Hmerom pairs, not next to their
    ''' text boxes.
    ''' </summary>
    Public WithEvents Cal0 As System.Windows.Forms.PictureBox
    Public WithEvents Cal1 As System.Windows.Forms.PictureBox
    Public WithEvents Cal2 As System.Windows.Forms.PictureBox
    Public WithEvents Cal3 As System.Windows.Forms.PictureBox
    Public WithEvents Cal4 As System.Windows.Forms.PictureBox
    Public WithEvents Cal5 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Declared Pass before Code, the reverse of PtaxisCode and PtaxisPass below.
    ''' </summary>
    Public WithEvents LtaxisPass As System.Windows.Forms.TextBox
    Public WithEvents LtaxisCode As System.Windows.Forms.TextBox
    Public WithEvents Hmerom6 As System.Windows.Forms.TextBox
    Public WithEvents Arithmos6 As System.Windows.Forms.TextBox
    Public WithEvents Hmerom7 As System.Windows.Forms.TextBox
    Public WithEvents Arithmos7 As System.Windows.Forms.TextBox
    Public WithEvents Hmerom8 As System.Windows.Forms.TextBox
    Public WithEvents Arithmos8 As System.Windows.Forms.TextBox
    Public WithEvents Hmerom9 As System.Windows.Forms.TextBox
    Public WithEvents Arithmos9 As System.Windows.Forms.TextBox
    Public WithEvents Hmerom10 As System.Windows.Forms.TextBox
    Public WithEvents Arithmos10 As System.Windows.Forms.TextBox
    Public WithEvents Hmerom11 As System.Windows.Forms.TextBox
    Public WithEvents Arithmos11 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Cal6 to Cal11 continue the suffix series of the Hmerom6 to Hmerom11 and Arithmos6 to
    ''' Arithmos11 fields above.
    ''' </summary>
    Public WithEvents Cal6 As System.Windows.Forms.PictureBox
    Public WithEvents Cal7 As System.Windows.Forms.PictureBox
    Public WithEvents Cal8 As System.Windows.Forms.PictureBox
    Public WithEvents Cal9 As System.Windows.Forms.PictureBox
    Public WithEvents Cal10 As System.Windows.Forms.PictureBox
    Public WithEvents Cal11 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Cmon is the only CheckBox field; its events reach handlers only through a Handles clause
    ''' naming Cmon or an AddHandler call.
    ''' </summary>
    Public WithEvents Cmon As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Pros is the only ComboBox field, so its items and current selection live in the control
    ''' itself, not in any field of this class.
    ''' </summary>
    Public WithEvents Pros As System.Windows.Forms.ComboBox
    Public WithEvents SepeUser As System.Windows.Forms.TextBox
    Public WithEvents SepePass As System.Windows.Forms.TextBox
    Public WithEvents PtaxisCode As System.Windows.Forms.TextBox
    Public WithEvents PtaxisPass As System.Windows.Forms.TextBox
End Class
