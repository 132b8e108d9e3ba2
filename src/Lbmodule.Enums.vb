Partial Module Lbmodule

    ''' <summary>
    ''' Indexes of the top-level items of Main.MainMnuArray that MainMnu_Click names. The array
    ''' holds MainMnu1 to MainMnu13 at indexes 1 to 13 (Main.InitializeComponent.Designer.vb), and none of these
    ''' names is among them, so they start after 13 and no header click reaches Exodos.
    ''' </summary>
    Public Enum MainMnuEnum As Short
        AnAgop = 14
        PolPr = 15
        Maps_ = 16
        Stat = 17
        EXO = 18
    End Enum

    ''' <summary>
    ''' Lbprog.Mload slots of the search screens opened from Main. Each search form clears and tests
    ''' its own slot: ErgSrch uses Mload(11), TmimaSrch uses Mload(24).
    ''' </summary>
    Public Enum Modules As Short
        ErgSrch = 11
        TmimaSrch = 24
    End Enum

    ''' <summary>
    ''' Key codes as KeyDown reports them (System.Windows.Forms.Keys values).
    ''' </summary>
    Public Enum eKeys As Short
        Enter = 13
        Escape = 27
        ArrowUp = 38
        ArrowDown = 40
        F3 = 114
        F10 = 121
    End Enum

    ''' <summary>
    ''' ErrMess message numbers. NoCcodes is 37, "Δεν έχετε επιλέξει εταιρεία."
    ''' </summary>
    Public Enum eErrors As Short
        NoCcodes = 37
    End Enum

    ' ErrMess 27 is "H εργασία εκτελέστηκε κανονικά." and 18 "Δεν υπάρχουν εγγραφές.".
    Public Const ErrOk As Short = 27
    Public Const ErrNotFound As Short = 18

    ''' <summary>
    ''' Values of Appl.AccSql: 0 is the Access (Jet) database, as Connect and BackAna test it.
    ''' </summary>
    Public Enum AccessType As Byte
        msJet = 0
    End Enum

End Module
