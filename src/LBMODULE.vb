Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic

Partial Module Lbmodule

    '==============================================================================
    '============ Global Constants ================================================
    '==============================================================================

    Public Const DiffHei As Byte = 38, DiffWid As Byte = 16, TabHei As Byte = 20 ' Heights and
    '                                                         widths of window borders,
    Public MainClWid, MainClHei As Short   ' Client area of MDI parent
    Public Const LargeChange As Short = 50 ' Movements in toolbar buttons
    Public Const SmallChange As Short = 20 ' Movements in toolbar buttons
    ''' <summary>
    ''' This holds at 96 DPI: 1440 twips per inch / 96 pixels = 15. Other display scalings give a
    ''' different ratio.
    ''' </summary>
    Public Const PixelTwip As Byte = 15    ' Number of twips in one pixel
    Public Const Pstr As String = "084023306225056469" 'String to check password correctness
    '                                        Rl0# encryption of passwords

    '==============================================================================
    '============ Comand line file program variables ==============================
    '==============================================================================

    Public Const OrioFor As Integer = 944444 'Foros Odigion 
    '==============================================================================
    '============ Παράμετροι κατά την creation ====================================
    '==============================================================================
    Public Const MaxRep As Short = 150, MaxApdTam As Short = 5 ' Μέγιστος Aριθμός
    ' ανα περίοδο Aποδείξεων Tαμείου,
    '=============================================================================
    Public Const MaxKeyLen As Short = 47 ' Μέγιστο μήκος keys ευρετηρίων
    '=============================================================================
    '============ Global VBs for............................=======================
    '============ Επιλογή εκτύπωση/print/preview =================================
    '=============================================================================
    Public Param As ParamRec
    Public Appl As ApplRec
    Public EsoAppl As EsoApplRec
    Public EsoPath As String
    ''' <summary>
    ''' Upper bound 11 gives twelve tables, indices 0 to 11.
    ''' </summary>
    Public Codes(11) As Pinakas
    ''' <summary>
    ''' The object is created when the module is first used but is not opened here. EsoCon and
    ''' MisCon are separate objects.
    ''' </summary>
    Public EsoCon As Connection = New ConnectionClass
    Public MisCon As Connection = New ConnectionClass
    Public PopStr As String        ' Φίλτρο σε Pop-up forms
    Public PopSelected As Short    ' Επιλογή σε Pop-up forms
    Public CodeSelected As Short   ' Επιλογή σε Pop-max-min
    Public ContCon As Boolean     ' Κλείσιμο σύνδεσης στη Βάση
    Public MasterCode As Boolean
    Public FlCcode As String
    Public FlExtName As String
    Public FlPcode As String
    Public GlbPath As String       ' Directory των filters
    Public Suser As Short          ' Διαχειριστής
    ''' <summary>
    ''' Holds Date's default value until assigned.
    ''' </summary>
    Public Sdate As Date          ' Ημερομηνία εργασίας
    Public Sproj As String        ' Αρμοδιότητα εργασίας
    Public Scomp As String        ' Επωνυμία εταιρίας
    Public HlpFlName As String
    Public HlpScrName As String
    ''' <summary>
    ''' The value 3 is 1 and 2 combined.
    ''' </summary>
    Public EnergComp As Byte       ' 0=not, 1=parousa, 2=competition, 3=parousa+competition
    ''' <summary>
    ''' Both CompSrt and ErgSrt are Short.
    ''' </summary>
    Public CompSrt, ErgSrt As Short
    Public BuildUserTool As Boolean
    Public SumDims As Boolean
    Public TsayCode As String     ' Κωδ/ς εργαζομένου
    Public TsayPass As String     ' Συνθηματικό εργαζομένου
    Public ProjCode As String     ' Κωδ/ς Διαχειριστή, Θέσης, Εργασίας
    Public ProjPass As String     ' Συνθηματικό Διαχειριστή, Θέσης, Εργασίας
    Public TsayApd As Byte         ' Αριθμός Aποδείξεων τρέχουσας περιόδου
    Public TsayPeriod As Byte      ' Tρέχουσα περίοδος
    Public TsayEtos As Short       ' Τρέχουσα Χρήση
    Public InterLink As Short      ' Χρήση μέσα στο Πρόγραμμα
    Public InterYear As Short      ' Χρήση μέσα στο Πρόγραμμα
    Public WikaCode As String     ' Κωδ/ς δρώσας Οικογένειας
    Public WikaPass As String     ' Σύνθημα  δρώσας  Οικογένειας
    Public WcmpAfm As String      ' A.Φ.M. εταιρίας
    Public WcmpTpte As String     ' Jμ. επώνυμία εταιρίας / ΟΕ / ΕΕ / ΑΕ
    Public Wfash As Byte           ' 1 πολυκατ. σε ιδιοκτ 2 ενοικ
    Public Wmon As Byte            ' Μήνας που τηρείται Λου
    Public Wcode As String        ' Λου
    ''' <summary>
    ''' Two entries, indices 0 and 1.
    ''' </summary>
    Public Mons(1) As Byte
    '==============================================================================
    '============ Routines for Interconsole Links =================================
    '==============================================================================
    Public InterMonth As Byte      ' Μήνας εργασίας απο το Conosle
    Public InterVideo As Boolean   ' Αν πρέπει να εμφανιστεί η macro
    Public InterUrl As String
    Public Deyar As DeyarRec
    Public Etoss As Short
    Public Energ As Byte
    '******************************************************************************
    '                           Global Subroutines                                *
    '******************************************************************************

    Declare Function SetForegroundWindow Lib "User32" (ByVal hwnd As Integer) As Integer
    ''' <summary>
    ''' The ANSI entry point converts the strings through the system code page, so Greek file names
    ''' depend on that code page. A return value above 32 means success.
    ''' </summary>
    Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    ''' <summary>
    ''' A negative result (high bit set) means the key is down. The low bit set means a toggle key
    ''' such as Caps Lock is on.
    ''' </summary>
    Declare Function GetKeyState Lib "user32" (ByVal nVirtKey As Integer) As Short

    '===============================================================================
    'Various Variables
    '===============================================================================
    Const DataNo As Short = 40
    Private I, J As Short
    Private MultOpened As Boolean
    Public SymbEscode As String
    Private TabIdx As Short
    Private TabIdxFnd As Boolean
    ''' <summary>
    ''' All three are Byte, so each holds only 0 to 255.
    ''' </summary>
    Public ThemeNumber, PhotoNumber, ViewMode As Byte
    Public ToolbarColor, MenuColor As String

    '************************************************************************************
    '***** NOTE: KeyBoard Buffer.............. HKEY_CURRENT_USER\Keyboard Layout\Toggle
    '************************************************************************************
    Declare Function ActivateKeyboardLayout Lib "user32.dll" (ByVal myLanguage As Integer, ByVal Flag As Boolean) As Integer

    '*******************************************************************************
    '*****************************   Array Definitions *****************************
    '*******************************************************************************

    ' ΑΣΦΑΛΕΙΣ
    Public Rcods(150) As String
    ''' <summary>
    ''' Same bounds as Rcods: 151 entries, indexed 0 to 150.
    ''' </summary>
    Public Rpers(150) As String
    Public Rlens(150) As Byte
    '*******************************************************************************
    '************************        Record Selection Data ************************
    '*******************************************************************************

    Public ErgRslt As Recordset = New Recordset

    ''' <summary>
    ''' 31 entries, indexed 0 to 30.
    ''' </summary>
    Public AsfHm(30) As Byte
    '*******************************************************************************
    Public TsayErg(199) As String      ' Tsay με Pop-up κωδικό
    ''' <summary>
    ''' Same bounds as TsayErg: 200 entries, indexed 0 to 199.
    ''' </summary>
    Public TsayApod(199) As Integer    ' Aριθμός αποδείξεων
    ''' <summary>
    ''' With 256 entries, indices 0 to 255, any Byte value can index this array without going out of
    ''' range.
    ''' </summary>
    Private WinToDos(255) As Byte     ' Τροφοδοσία Από Εξι. Πορεία
    Public WinToDosStr As String
    '*******************************************************************************

End Module
