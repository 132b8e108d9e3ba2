' Exports payroll data to Excel from a small form with two buttons: one builds C:\Ergaz.Xls with
' one row per employee of company '001', the other builds C:\Kins.Xls with one row per stored pay
' record of that company. Each export starts Excel through COM, writes a styled header row, opens
' one static read-only recordset into the shared Rslt field and walks it, handing each record to a
' row writer (OneErgaz or OneKin) that reads Rslt and the shared Kin record. The row writers
' advance the row counter by reference. The export then saves the workbook, quits Excel and clears
' the COM references.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Cust4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the current query for whichever export is running; OneErgaz and OneKin read the
    ''' current record from it, so it must be open and positioned before they are called.
    ''' </summary>
    Dim Rslt As New ADODB.Recordset
    Dim KeyPr As Short
    Dim FlName As String
    ''' <summary>
    ''' Shared payroll record. XlsKins fills its key fields and OneKin prints the computed totals;
    ''' OneErgaz reloads it for each employee to get the current-month amount.
    ''' </summary>
    Dim Kin As Lbprog.Kinrec
    Dim Wstr As String
    Dim Sql As String
    ''' <summary>
    ''' Column index shared at form level and used as the loop counter in OneErgaz.
    ''' </summary>
    Dim I As Short

    ''' <summary>
    ''' Excel objects shared by both exports and their helpers; each export creates them and sets
    ''' them to Nothing at the end.
    ''' </summary>
    Dim Excel As Microsoft.Office.Interop.Excel.Application
    Dim Book As Microsoft.Office.Interop.Excel.Workbook
    Dim Sheet As Microsoft.Office.Interop.Excel.Worksheet

    Private Sub Exodos()

        Me.Close()

    End Sub

    Private Sub ErgBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ErgBut.Click

        XlsErgaz()

    End Sub

    Private Sub KinBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KinBut.Click

        XlsKins()

    End Sub

    Private Sub Cust4_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If
        ' KeyPr is set to 0 on load and is not changed anywhere here, so every activation that is
        ' not minimized moves focus back to the employee export button.
        If KeyPr = 0 Then
            ErgBut.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Attached to every control's Click in Cust4_Load, so clicking on any part of the form brings
    ''' the form back to the front.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim ctl As Control

        ctl = sender

        ' Controls whose name starts with "Find" and all buttons are excluded, so a button click
        ' runs only its own handler. The sender is read late-bound through .Name, which relies on
        ' Option Strict Off.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is System.Windows.Forms.Button) Then
            Activate()
        End If

    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        Activate()

    End Sub

    ''' <summary>
    ''' Builds the click wiring, sets the start position and applies the shared colours.
    ''' </summary>
    Private Sub Cust4_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim Ctrls As New List(Of Control)
        Dim Ctrl As Control

        ' GetNextControl walks the controls in tab order and goes into containers, so nested
        ' controls are collected too. The loop stops when it returns Nothing.
        Ctrl = GetNextControl(Me, True)
        Ctrls.Add(Ctrl)

        Do Until Ctrl Is Nothing
            Ctrl = GetNextControl(Ctrl, True)
            If Not Ctrl Is Nothing Then
                Ctrls.Add(Ctrl)
            End If
        Loop


        ' Each collected control gets ForAll_Click in addition to any handler it already has.
        For Each Ctrl In Ctrls
            AddHandler Ctrl.Click, AddressOf ForAll_Click
        Next

        ' Positions are given in twips and converted to pixels for the screen DPI. At 96 DPI, 150
        ' twips is 10 pixels and 160 twips is about 11.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)


        KeyPr = 0


        FixColors(Me)

    End Sub

    ''' <summary>
    ''' Escape is the only key handled, and it closes the form through Exodos.
    ''' </summary>
    Private Sub Cust4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                Exodos()
        End Select

    End Sub

    ''' <summary>
    ''' Writes one row per employee of company '001'. Each row has 74 query columns plus a final
    ''' computed salary column, and the 75 headers below line up with them one to one.
    ''' </summary>
    Private Sub XlsErgaz()

        Dim Kin As Lbprog.Kinrec
        Dim CelNo As Short
        Dim RowNo As Integer

        ' The error handler shows the message and then uses Resume Next, so a failing cell or
        ' statement is skipped and the export carries on instead of stopping.
        On Error GoTo BadXlsErgaz

        Me.Kin.Initialize()
        FlName = "C:\Ergaz.Xls"

        ' Late-bound COM start of a new Excel instance. Column data goes to the first worksheet of
        ' the new workbook.
        Excel = CreateObject("Excel.Application")
        Book = Excel.Workbooks.Add()
        Sheet = Excel.Worksheets(1)

        ' An existing file is deleted only after the user confirms. Cancel is the default button,
        ' and choosing it quits Excel and jumps to the cleanup without writing anything.
        If Dir(FlName) <> "" Then
            If MsgBox("To αρχείο υπάρχει ήδη.", MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!") = vbCancel Then
                Excel.Application.Quit()
                GoTo EndXlsErgaz
            End If
            ' The old file is removed first so SaveAs at the end writes to a free path.
            Kill(FlName)
        End If

        ' Every cell starts as text ("@") and left-aligned (-4131), with Excel's
        ' number-stored-as-text warning turned off. This keeps codes with leading zeros intact.
        ' Numeric cells set their own NumberFormat later.
        Excel.ErrorCheckingOptions.NumberAsText = True
        Sheet.Cells.HorizontalAlignment = -4131
        Sheet.Cells.NumberFormat = "@"

        ' Each header is written at CelNo and then FixRest_XlsErgaz styles it and moves CelNo one
        ' column right. The order of these pairs must match the order of the SELECT list, because
        ' field i goes to column i+1.
        CelNo = 1
        Sheet.Cells(1, CelNo).Value = "Κωδικος"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Επωνυμο"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ονομα"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Κωδ.Εγκατ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Εταιρεια"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "ΑΦΜ"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Υποκαταστημα"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Κωδ.ΣΕΠΕ"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ειδικ.ΣΕΠΕ"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Πατρωνυμο"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Μητρωνυμο"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Τροπος Πληρ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Λογαριασμος"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "ΑΜ Κοιν.Ασφαλ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Αποχωρηση"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Υπηκοοτητα"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Τυπος Εργαζ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Τηλέφωνο"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Προσληψη"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Aμ ΙΚΑ"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Συμβαση"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ειδικοτητα"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ταμειο"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ολες Εργ/μες"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Περιγρ.Ειδικοτ"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ημερ.Γενν."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "ΑΤ"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Διευθ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Αριθμος"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Πολη"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "ΤΚ"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Περιφερειακη Ενοτητα"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Δημος"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ημ.Αποχωρ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ετη Προυπηρ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ημερ.ΟΑΕΔ"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Οικογ.Κατ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Τεκνα"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "ΚΑΔ"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Κωδ.Ειδικ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Πακετο Κλαλ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Συμφ.Αμοιβες"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ειδος"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ορισμ./Αοριστ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Τροπος Υπολ.ΦΜΥ"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ασφ.πριν 1993"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "ΔΟΥ"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ημ.Εκδ.ΑΤ"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Εκδουσα Αρχη"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Εκπαιδ.Επιπεδο"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Φυλο"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ενεργος"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Τοπος Γενν."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ωρες/μερα"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Περιοχη"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Προσληψη"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Κωδ.Υποκ.-Κωδ.Εργ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ημ.Προσλ.Ειδ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ενδειξη Γνωσης"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ημ.Εργ./Εβδομ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Εθνικοτητα"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ημερ.Ασφαλ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ωρες εργασ./εβδομ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Μεθοδος Υπολογισμου"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Αρ.παιδιών αφορολ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ωρα εναρξης εργασ."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Κωδικος ΔΟΥ"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Δημοτ./Τοπ.Κοιν."
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Περιφερεια"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ωραριο Εργασιας"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Περιγραφη Ειδικοτητας ΙΚΑ"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Απασχοληση"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ηλικια"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Υπολ.βαση ειδους"
        FixRest_XlsErgaz(CelNo)
        Sheet.Cells(1, CelNo).Value = "Μισθος"
        FixRest_XlsErgaz(CelNo)

        ' The column order here is fixed by the Select Case indexes in OneErgaz: 0 Ecode, 3 Ypar,
        ' 6 Ymain, 12 Etraplog, 14 and 33 latest Dapol, 18 latest Dpros, 21/42/73 EypalOrom, 34
        ' EgenProyp, 49 Eflags, and so on. The literal '' and numeric columns fill headers that
        ' have no stored value, so inserting or removing a column shifts every index after it.
        Sql = "Select Ergaz.Ecode,Eepon,Eonoma,Ypar,Cepon,Eafm,Ymain,EidCode," & _
                "(Select EidPer From EidYeka Where EidYeka.EidCode=ErgRest.EidCode)," & _
                "EonomPat,EonomMht,'',Etraplog,Eamk,(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dapol Desc)," & _
                "(Select NatPer From Nationals Where NatCode=ErgRest.Yphk),'',Ethl1,(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc),EariMhtr," & _
                "(Select TOP 1 Sper From Symb Where Scode=Ergaz.Escode And Spin=Ergaz.Espin),EypalOrom,(Select Tper From Tam Where Tcode=Left(Ergaz.EtamCod,4))," & _
                "Efull,(Select Cline From Codes Where Ccode='01'+Ergaz.Eeidik),EhmgenDt,Etaft,Eodos,Earithm,Epolh,Etk," & _
                "(Select KalPer From KalPerEnot Where KalSynd=ErgRest.PerCode And KalCode=ErgRest.KalCode)," & _
                "(Select DimPer From KalDimos Where DimSynd=ErgRest.KalCode And DimCode=ErgRest.DimCode)," & _
                "(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dapol Desc)," & _
                "EgenProyp,EaaOaed,EoikoKat,Etekna,Ekad,EkadEid,(Select Tpaket From Tam Where Tcode=Left(Ergaz.EtamCod,4))," & _
                "(Select TOP 1 Iapod From ErgIst Where ErgIst.Ccode=Ergaz.Ccode And ErgIst.Ecode=Ergaz.Ecode Order By Ccode,Ecode,Ietos Desc,Imon Desc),EypalOrom,Eorism,'',EorioAsf," & _
                "Edoy,EekdDat,EekdArxi,Eflags,Egenos,'',EtoposGen,800,'','','','','',500,'',2500,4000,'ΑΣΦΑΛΙΣΤΙΚΑ ΗΜΕΡΟΜΗΣΘΙΑ',Etekna,'08:30',''," & _
                " (Select KoinPer From KalKoin Where KoinSynd=ErgRest.DimCode And KoinCode=ErgRest.KoinCode),(Select PerPer From KalPer Where PerCode=ErgRest.PerCode),'ΔΕ-ΠΑ 08:30-16:30'," & _
                "(Select EidPer From KadEid Where EidCode=Ergaz.EkadEid),Eorism,'',EypalOrom"
        ' Ergaz rows without matching Company, Ypo and ErgRest rows are dropped by the inner
        ' joins.
        Sql = Sql & " From ((Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode) Inner Join ErgRest On Ergaz.Ccode=ErgRest.Ccode"
        Sql = Sql & " And Ergaz.Ecode=ErgRest.Ecode Where Ergaz.Ccode='001' Order By Ergaz.Ccode,Ergaz.Ecode"

        ' A static cursor gives an accurate RecordCount, which both the empty check and the
        ' progress bar maximum rely on.
        Rslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If Rslt.RecordCount > 0 Then
            Probar.Value = 0
            Probar.Maximum = Rslt.RecordCount
            RowNo = 2
            ' Do...Loop Until checks EOF only after the first pass, so it is safe only because
            ' RecordCount > 0 was checked first. OneErgaz advances RowNo itself.
            Do
                OneErgaz(RowNo)
                Probar.Value = Probar.Value + 1
                Rslt.MoveNext()
            Loop Until Rslt.EOF
        Else
            ' With no employees, the export reports message 18 and still saves a workbook that
            ' holds only the header row.
            ErrMess(18, "", "", 0)
        End If

        Rslt.Close()
        ' Only columns B to Z are auto-fitted. Column A and the columns after Z keep the default
        ' width.
        Sheet.Columns("B:Z").AutoFit
        Sheet.SaveAs(FlName)

        Excel.Application.Quit()

        MsgBox("Η μεταφορά ολοκληρώθηκε.", MsgBoxStyle.Information, "Εξαγωγή στοιχείων")

EndXlsErgaz:

        Sheet = Nothing
        Book = Nothing
        Excel = Nothing

        Exit Sub

' With Resume Next, a failure at CreateObject or Open leaves later statements running against
' missing objects, so one error can show several message boxes.
BadXlsErgaz:

        MsgBox(Err.Description, MsgBoxStyle.Critical)
        Resume Next

    End Sub

    ''' <summary>
    ''' Styles header cell (1, CelNo) in bold 10-point Courier New with colour index 3, then
    ''' increments CelNo. Because CelNo is ByRef, the caller's counter moves to the next column.
    ''' </summary>
    Private Sub FixRest_XlsErgaz(ByRef CelNo As Short)

        Sheet.Cells(1, CelNo).Font.ColorIndex = 3
        Sheet.Cells(1, CelNo).Font.Bold = True
        Sheet.Cells(1, CelNo).Font.Name = "Courier New"
        Sheet.Cells(1, CelNo).Font.Size = 10

        CelNo = CelNo + 1

        Exit Sub

    End Sub

    ''' <summary>
    ''' Writes the current Rslt record into row RowNo, mapping coded values to Greek labels by field
    ''' index, then appends the computed salary and increments RowNo through the ByRef parameter.
    ''' </summary>
    Private Sub OneErgaz(ByRef RowNo As Integer)

        Dim EmpRs As New ADODB.Recordset

        For I = 0 To Rslt.Fields.Count - 1
            Sheet.Cells(RowNo, I + 1).Font.Name = "Courier New"
            Sheet.Cells(RowNo, I + 1).Font.Size = 10
            Select Case I
                ' Ymain value 1 prints the main-branch label. Any other value prints the branch
                ' label.
                Case 6
                    If Rslt.Fields(I).Value = 1 Then
                        Sheet.Cells(RowNo, I + 1).Value = "ΚΕΝΤΡΙΚΟ"
                    Else
                        Sheet.Cells(RowNo, I + 1).Value = "ΥΠΟΚΑΤΑΣΤΗΜΑ"
                    End If
                ' Field 11 is the literal '', so its column 12 ("Τροπος Πληρ.") is overwritten
                ' here with the payment mode. A non-blank account prints the bank label, a blank
                ' one prints cash, and the account itself goes to column 13.
                Case 12
                    If Trim(Rslt.Fields(I).Value) <> "" Then
                        Sheet.Cells(RowNo, I).Value = "ΜΕΣΩ ΤΡΑΠΕΖΑΣ"
                        Sheet.Cells(RowNo, I + 1).Value = Rslt.Fields(I).Value
                    Else
                        Sheet.Cells(RowNo, I).Value = "ΜΕΤΡΗΤΟΙΣ"
                        Sheet.Cells(RowNo, I + 1).Value = Rslt.Fields(I).Value
                    End If
                ' The latest departure date is not printed here. Any non-blank value just marks
                ' the column with the dismissal label, and the date itself appears again from
                ' field 33.
                Case 14
                    If Trim(Rslt.Fields(I).Value) <> "" Then
                        Sheet.Cells(RowNo, I + 1).Value = "ΑΠΟΛΥΣΗ"
                    End If
                ' Field 16 is a literal '' column that always prints the fixed "ΚΑΝΟΝΙΚΟΣ" label.
                ' The same holds for field 44.
                Case 16
                    Sheet.Cells(RowNo, I + 1).Value = "ΚΑΝΟΝΙΚΟΣ"
                ' Reorders an 8-character year-month-day string into day/month/year. For example,
                ' "ABCDEFGH" becomes "GH/EF/ABCD".
                Case 18
                    Sheet.Cells(RowNo, I + 1).Value = Mid(Rslt.Fields(I).Value, 7, 2) & "/" & Mid(Rslt.Fields(I).Value, 5, 2) & "/" & Mid(Rslt.Fields(I).Value, 1, 4)
                ' Keeps only the first 10 characters of the field.
                Case 19
                    Sheet.Cells(RowNo, I + 1).Value = Mid(Rslt.Fields(I).Value, 1, 10)
                ' These three fields all hold EypalOrom and share the 0–5 label table. Any other
                ' value leaves the cell empty.
                Case 21, 42, 73
                    Select Case Rslt.Fields(I).Value
                        Case 0
                            Sheet.Cells(RowNo, I + 1).Value = "ΗΜΕΡΟΜΙΣΘΙΟΣ"
                        Case 1
                            Sheet.Cells(RowNo, I + 1).Value = "ΥΠΑΛΛΗΛΟΣ"
                        Case 2
                            Sheet.Cells(RowNo, I + 1).Value = "ΩΡΟΜΙΣΘΙΟΣ"
                        Case 3
                            Sheet.Cells(RowNo, I + 1).Value = "ΕΛΕΥΘ.ΕΠΑΓΓΕΛΜ."
                        Case 4
                            Sheet.Cells(RowNo, I + 1).Value = "ΑΜΟΙΒΕΣ ΔΣ"
                        Case 5
                            Sheet.Cells(RowNo, I + 1).Value = "ΤΡΙΤΟΙ"
                    End Select
                Case 23
                    If Rslt.Fields(I).Value = 1 Then
                        Sheet.Cells(RowNo, I + 1).Value = "ΝΑΙ"
                    Else
                        Sheet.Cells(RowNo, I + 1).Value = "ΟΧΙ"
                    End If
                ' The stored birth date is taken as day-month-year digits, so "ABCDEFGH" becomes
                ' "AB/CD/EFGH". It does not use the year-first order of Case 18.
                Case 25
                    Sheet.Cells(RowNo, I + 1).Value = Mid(Rslt.Fields(I).Value, 1, 2) & "/" & Mid(Rslt.Fields(I).Value, 3, 2) & "/" & Mid(Rslt.Fields(I).Value, 5, 4)
                ' The latest departure date from field 33 is reordered as in Case 18, and only
                ' when it is non-blank.
                Case 33
                    If Trim(Rslt.Fields(I).Value) <> "" Then
                        Sheet.Cells(RowNo, I + 1).Value = Mid(Rslt.Fields(I).Value, 7, 2) & "/" & Mid(Rslt.Fields(I).Value, 5, 2) & "/" & Mid(Rslt.Fields(I).Value, 1, 4)
                    End If
                ' Divides the stored value by 300 and rounds with CInt, which rounds halves to
                ' even. For example, 900 gives 3 and 750 (2.5) gives 2.
                Case 34
                    Sheet.Cells(RowNo, I + 1).NumberFormat = "####0"
                    Sheet.Cells(RowNo, I + 1).Value = CInt(Rslt.Fields(I).Value / 300)
                Case 35
                    If Trim(Rslt.Fields(I).Value) <> "" Then
                        Sheet.Cells(RowNo, I + 1).Value = Rslt.Fields(I).Value
                    End If
                ' Codes 0–3 of EoikoKat map to the four marital-status labels. Any other code
                ' leaves the cell empty.
                Case 36
                    Select Case Rslt.Fields(I).Value
                        Case 0
                            Sheet.Cells(RowNo, I + 1).Value = "ΕΓΓΑΜΟΣ"
                        Case 1
                            Sheet.Cells(RowNo, I + 1).Value = "ΑΓΑΜΟΣ"
                        Case 2
                            Sheet.Cells(RowNo, I + 1).Value = "ΔΙΑΖΕΥΓΜΕΝΟΣ"
                        Case 3
                            Sheet.Cells(RowNo, I + 1).Value = "ΧΗΡΟΣ"
                    End Select
                ' Both fields hold Eorism. A value of 1 prints fixed-term, and anything else
                ' prints open-ended.
                Case 43, 71
                    If Rslt.Fields(I).Value = 1 Then
                        Sheet.Cells(RowNo, I + 1).Value = "ΟΡΙΣΜΕΝΟΥ ΧΡΟΝΟΥ"
                    Else
                        Sheet.Cells(RowNo, I + 1).Value = "ΑΟΡΙΣΤΟΥ ΧΡΟΝΟΥ"
                    End If
                Case 44
                    Sheet.Cells(RowNo, I + 1).Value = "ΚΑΝΟΝΙΚΟΣ"
                Case 45
                    If Rslt.Fields(I).Value = 1 Then
                        Sheet.Cells(RowNo, I + 1).Value = "ΝΑΙ"
                    Else
                        Sheet.Cells(RowNo, I + 1).Value = "ΟΧΙ"
                    End If
                ' EekdDat is reordered like the birth date, and only when it is non-blank.
                Case 47
                    If Trim(Rslt.Fields(I).Value) <> "" Then
                        Sheet.Cells(RowNo, I + 1).Value = Mid(Rslt.Fields(I).Value, 1, 2) & "/" & Mid(Rslt.Fields(I).Value, 3, 2) & "/" & Mid(Rslt.Fields(I).Value, 5, 4)
                    End If
                ' Reads characters 8–9 of Eflags as a number. Values 1 to 17 pick an education
                ' label, and anything else, including a string shorter than 8 characters (Val of
                ' "" is 0), leaves the cell empty.
                Case 49
                    Select Case Val(Mid(Rslt.Fields(I).Value, 8, 2))
                        Case 1
                            Sheet.Cells(RowNo, I + 1).Value = "ΑΕΙ"
                        Case 2
                            Sheet.Cells(RowNo, I + 1).Value = "ΑΛΛΟ"
                        Case 3
                            Sheet.Cells(RowNo, I + 1).Value = "ΓΥΜΝΑΣΙΟ"
                        Case 4
                            Sheet.Cells(RowNo, I + 1).Value = "ΔΕΝ ΠΗΓΕ ΣΧΟΛΕΙΟ"
                        Case 5
                            Sheet.Cells(RowNo, I + 1).Value = "ΔΗΜΟΤΙΚΟ"
                        Case 6
                            Sheet.Cells(RowNo, I + 1).Value = "ΔΙΔΑΚΤΟΡΙΚΟ"
                        Case 7
                            Sheet.Cells(RowNo, I + 1).Value = "ΕΝΙΑΙΟ ΛΥΚΕΙΟ"
                        Case 8
                            Sheet.Cells(RowNo, I + 1).Value = "ΙΕΚ ΜΕ ΠΙΣΤΟΠΟΙΗΣΗ"
                        Case 9
                            Sheet.Cells(RowNo, I + 1).Value = "ΙΕΚ ΧΩΡΙΣ ΠΙΣΤΟΠΟΙΗΣΗ"
                        Case 10
                            Sheet.Cells(RowNo, I + 1).Value = "ΜΑΘΗΤΕΙΑ"
                        Case 11
                            Sheet.Cells(RowNo, I + 1).Value = "ΜΕΤΑΠΤΥΧΙΑΚΟ"
                        Case 12
                            Sheet.Cells(RowNo, I + 1).Value = "ΠΟΛΥΚΛΑΔΙΚΟ"
                        Case 13
                            Sheet.Cells(RowNo, I + 1).Value = "ΤΕΕ Α ΚΥΚΛΟΥ"
                        Case 14
                            Sheet.Cells(RowNo, I + 1).Value = "ΤΕΕ Β ΚΥΚΛΟΥ"
                        Case 15
                            Sheet.Cells(RowNo, I + 1).Value = "ΤΕΙ"
                        Case 16
                            Sheet.Cells(RowNo, I + 1).Value = "ΤΕΔ"
                        Case 17
                            Sheet.Cells(RowNo, I + 1).Value = "ΤΕΣ"
                    End Select
                ' Egenos 0 prints male and any other value prints female.
                Case 50
                    If Rslt.Fields(I).Value = 0 Then
                        Sheet.Cells(RowNo, I + 1).Value = "ΑΝΔΡΑΣ"
                    Else
                        Sheet.Cells(RowNo, I + 1).Value = "ΓΥΝΑΙΚΑ"
                    End If
                ' Field 51 is the literal '', so this branch prints "ΝΑΙ" for every row.
                Case 51
                    If Trim(Rslt.Fields(I).Value) <> "" Then
                        Sheet.Cells(RowNo, I + 1).Value = "ΟΧΙ"
                    Else
                        Sheet.Cells(RowNo, I + 1).Value = "ΝΑΙ"
                    End If
                ' Field 56 is a literal '' placeholder. Its column instead gets Ypar and Ecode
                ' joined by a hyphen, matching the header "Κωδ.Υποκ.-Κωδ.Εργ.".
                Case 56
                    Sheet.Cells(RowNo, I + 1).Value = Rslt.Fields(3).Value & "-" & Rslt.Fields(0).Value
                Case Else
                    ' Integer-typed fields are right-aligned (-4152). Four-byte integers are
                    ' stored in hundredths and printed with two decimals, so 123456 becomes
                    ' 1,234.56. Small and tiny integers print as whole numbers, so a literal
                    ' numeric column reported as adInteger, such as 800, would print as 8.00.
                    If Rslt.Fields(I).Type = ADODB.DataTypeEnum.adSmallInt Or Rslt.Fields(I).Type = ADODB.DataTypeEnum.adInteger Or Rslt.Fields(I).Type = ADODB.DataTypeEnum.adUnsignedTinyInt Then
                        Sheet.Cells(RowNo, I + 1).HorizontalAlignment = -4152
                        If Rslt.Fields(I).Type = ADODB.DataTypeEnum.adInteger Then
                            Sheet.Cells(RowNo, I + 1).NumberFormat = "#,###,##0.00"
                            Sheet.Cells(RowNo, I + 1).Value = Rslt.Fields(I).Value / 100
                        Else
                            Sheet.Cells(RowNo, I + 1).NumberFormat = "####0"
                            Sheet.Cells(RowNo, I + 1).Value = Rslt.Fields(I).Value
                        End If
                    Else
                        ' Appending "" turns a Null field into an empty string before Trim, so
                        ' text columns never receive a Null.
                        Sheet.Cells(RowNo, I + 1).Value = Trim(Rslt.Fields(I).Value & "")
                    End If
            End Select
        Next I

        ' Reopens the employee's own Ergaz row for LoadKinErg, doubling any quote in the code
        ' before putting it in the SQL text.
        EmpRs.Open("Select * From Ergaz Where Ecode='" & Replace(Rslt.Fields(0).Value & "", "'", "''") & "' And Ccode='001'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        If EmpRs.RecordCount > 0 Then
            ' The salary is always worked out for the current year and month with pay type 0,
            ' whatever the employee's stored records hold.
            Kin.Ketos = Year(Now)
            Kin.Kmonth = Month(Now)
            Kin.Kapod = 0
            LoadKinErg(Kin, EmpRs, True, False, False, False, False)
            CalcMis(Kin, 1, False, False, False)
            ' The amount goes one column past the query fields, column 75 "Μισθος", and is stored
            ' in hundredths, so it is divided by 100.
            Sheet.Cells(RowNo, Rslt.Fields.Count + 1).NumberFormat = "#,###,##0.00"
            Sheet.Cells(RowNo, Rslt.Fields.Count + 1).Value = Kin.Sapod / 100
        End If

        EmpRs.Close()
        ' RowNo is ByRef, so the caller's counter moves to the next row. This happens even when
        ' the employee row is not found and the salary cell stays empty.
        RowNo = RowNo + 1
        EmpRs = Nothing

        Exit Sub

    End Sub

    ''' <summary>
    ''' Writes one row per stored pay record of company '001'. It follows the same setup, overwrite
    ''' prompt, save and cleanup path as XlsErgaz, but reloads and totals the shared Kin record for
    ''' each row.
    ''' </summary>
    Private Sub XlsKins()

        Dim CelNo As Short
        Dim RowNo As Integer

        On Error GoTo BadXlsKins

        Kin.Initialize()
        FlName = "C:\Kins.Xls"

        Excel = CreateObject("Excel.Application")
        Book = Excel.Workbooks.Add()
        Sheet = Excel.Worksheets(1)

        If Dir(FlName) <> "" Then
            If MsgBox("To αρχείο υπάρχει ήδη.", MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!") = vbCancel Then
                Excel.Application.Quit()
                GoTo EndXlsKins
            End If
            Kill(FlName)
        End If

        Excel.ErrorCheckingOptions.NumberAsText = True
        Sheet.Cells.HorizontalAlignment = -4131
        Sheet.Cells.NumberFormat = "@"

        ' The header order must match the column order OneKin writes, 25 columns in all.
        CelNo = 1
        Sheet.Cells(1, CelNo).Value = "A/A"
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Εταιρεια"
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Περιοδος"
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ημ.Μισθοδ.Περ."
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Υποκατ."
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Κωδικος"
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Επωνυμο"
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ονομα"
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ειδος Εργ."
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ημ.Μισθοδ.Περ."
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Μισθοδ.Περ."
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Χρήση"
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Μικτα"
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Εταιρεια"
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Λοιπές Αποδ."
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Ημ.Ασφ."
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "ΙΚΑ Εργαζ."
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "ΙΚΑ Εργοδ."
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Συνολο ΙΚΑ"
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "ΦΜΥ"
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Εισφ.Αλληλ."
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Αποζημ.ΙΚΑ"
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Κοστος"
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Καθαρες Αποδ."
        FixRest_XlsKins(CelNo)
        Sheet.Cells(1, CelNo).Value = "Πληρωτεο"
        FixRest_XlsKins(CelNo)

        ' The rows come out ordered by employee, then year, month and pay type. Fields 0–4 are the
        ' record key that fills Kin, and 5–8 are the names printed by OneKin.
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Cepon,Ypar,Eepon,Eonoma" & _
            " From ((Kins Inner Join Company On Kins.Ccode=Company.Ccode) Inner Join Ypo On Kins.Ccode=Ypo.Ccode and Kins.Kypo=Ypo.Ycode) Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode Where Kins.Ccode='001'" & _
            " Order By Kins.Ccode,Kins.Ecode,Ketos,Kmonth,Kapod"
        Rslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If Rslt.RecordCount > 0 Then
            Probar.Value = 0
            Probar.Maximum = Rslt.RecordCount
            RowNo = 2
            Do
                ' The key fields must be set before LoadKinKin, which reads the stored record for
                ' that key into Kin. CalcKinSums then fills the totals that OneKin prints.
                Kin.Ccode = Rslt.Fields(0).Value
                Kin.Ecode = Rslt.Fields(1).Value
                Kin.Ketos = Rslt.Fields(2).Value
                Kin.Kmonth = Rslt.Fields(3).Value
                Kin.Kapod = Rslt.Fields(4).Value
                LoadKinKin(Kin, False, False, True, False, False, False, False, False)
                CalcKinSums(Kin)
                ' CelNo is reused as the column counter. OneKin resets it to 1 and leaves it past
                ' the last column.
                OneKin(CelNo, RowNo)
                Probar.Value = Probar.Value + 1
                Rslt.MoveNext()
            Loop Until Rslt.EOF
        Else
            ErrMess(18, "", "", 0)
        End If

        Rslt.Close()
        Sheet.Columns("B:Z").AutoFit
        Sheet.SaveAs(FlName)

        Excel.Application.Quit()

        MsgBox("Η μεταφορά ολοκληρώθηκε.", MsgBoxStyle.Information, "Εξαγωγή στοιχείων")

EndXlsKins:

        Sheet = Nothing
        Book = Nothing
        Excel = Nothing

        Exit Sub

BadXlsKins:

        MsgBox(Err.Description, MsgBoxStyle.Critical)
        Resume Next

    End Sub

    ''' <summary>
    ''' Same styling and ByRef column advance as FixRest_XlsErgaz, used for this export's header
    ''' row.
    ''' </summary>
    Private Sub FixRest_XlsKins(ByRef CelNo As Short)

        Sheet.Cells(1, CelNo).Font.ColorIndex = 3
        Sheet.Cells(1, CelNo).Font.Bold = True
        Sheet.Cells(1, CelNo).Font.Name = "Courier New"
        Sheet.Cells(1, CelNo).Font.Size = 10

        CelNo = CelNo + 1

        Exit Sub

    End Sub

    ''' <summary>
    ''' Writes one pay-record row from Rslt and the totals already computed in Kin. Both counters
    ''' are ByRef: ColNo is reset to 1 and advanced across the 25 columns, and RowNo is incremented
    ''' at the end.
    ''' </summary>
    Private Sub OneKin(ByRef ColNo As Short, ByRef RowNo As Integer)

        ColNo = 1

        ' The running number is the row minus the header row, so row 2 prints 1.
        Sheet.Cells(RowNo, ColNo).Value = CStr(RowNo - 1)
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10
        Sheet.Cells(RowNo, ColNo).HorizontalAlignment = -4152
        Sheet.Cells(RowNo, ColNo).NumberFormat = "####0"

        ColNo = ColNo + 1

        Sheet.Cells(RowNo, ColNo).Value = Rslt.Fields(5).Value
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10

        ColNo = ColNo + 1

        ' Builds the first day of the record's month as a day-first string and passes that date to
        ' Mhnas. CDate reads the string with the current culture's date order.
        Sheet.Cells(RowNo, ColNo).Value = Mhnas(CDate("01/" & CStr(Kin.Kmonth) & "/" & CStr(Kin.Ketos)))
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10

        ColNo = ColNo + 1

        ' The last day of the record's month comes from GetMaxMonthDay. The same value is written
        ' again in column 10.
        Sheet.Cells(RowNo, ColNo).Value = Format(CDate(CStr(GetMaxMonthDay(Kin.Ketos, Kin.Kmonth)) & "/" & CStr(Kin.Kmonth) & "/" & CStr(Kin.Ketos)), "dd/MM/yyyy")
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10

        ColNo = ColNo + 1

        Sheet.Cells(RowNo, ColNo).Value = Rslt.Fields(6).Value
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10

        ColNo = ColNo + 1

        Sheet.Cells(RowNo, ColNo).Value = Rslt.Fields(1).Value
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10

        ColNo = ColNo + 1

        Sheet.Cells(RowNo, ColNo).Value = Rslt.Fields(7).Value
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10

        ColNo = ColNo + 1

        Sheet.Cells(RowNo, ColNo).Value = Rslt.Fields(8).Value
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10

        ColNo = ColNo + 1

        ' Uses the same 0–5 labels as OneErgaz, but reads Kin.IypalOrom from the loaded record
        ' instead of the employee row. Other values leave the cell empty.
        Select Case Kin.IypalOrom
            Case 0
                Sheet.Cells(RowNo, ColNo).Value = "ΗΜΕΡΟΜΙΣΘΙΟΣ"
            Case 1
                Sheet.Cells(RowNo, ColNo).Value = "ΥΠΑΛΛΗΛΟΣ"
            Case 2
                Sheet.Cells(RowNo, ColNo).Value = "ΩΡΟΜΙΣΘΙΟΣ"
            Case 3
                Sheet.Cells(RowNo, ColNo).Value = "ΕΛΕΥΘ.ΕΠΑΓΓΕΛΜ."
            Case 4
                Sheet.Cells(RowNo, ColNo).Value = "ΑΜΟΙΒΕΣ ΔΣ"
            Case 5
                Sheet.Cells(RowNo, ColNo).Value = "ΤΡΙΤΟΙ"
        End Select
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10

        ColNo = ColNo + 1

        Sheet.Cells(RowNo, ColNo).Value = Format(CDate(CStr(GetMaxMonthDay(Kin.Ketos, Kin.Kmonth)) & "/" & CStr(Kin.Kmonth) & "/" & CStr(Kin.Ketos)), "dd/MM/yyyy")
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10

        ColNo = ColNo + 1

        ' The pay-type code is turned into display text by FixApod.
        Sheet.Cells(RowNo, ColNo).Value = FixApod(Kin.Kapod)
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10

        ColNo = ColNo + 1

        Sheet.Cells(RowNo, ColNo).Value = CStr(Kin.Ketos)
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10
        Sheet.Cells(RowNo, ColNo).HorizontalAlignment = -4152
        Sheet.Cells(RowNo, ColNo).NumberFormat = "####0"

        ColNo = ColNo + 1

        ' Gross excludes KepidAxia(0). That amount goes separately into the other-pay column two
        ' cells later, so the two columns add back up to Sapod.
        Sheet.Cells(RowNo, ColNo).Value = (Kin.Sapod - Kin.KepidAxia(0)) / 100
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10
        Sheet.Cells(RowNo, ColNo).HorizontalAlignment = -4152
        Sheet.Cells(RowNo, ColNo).NumberFormat = "#,###,##0.00"

        ColNo = ColNo + 1

        ' Prints the fixed company code '001', matching the query filter.
        Sheet.Cells(RowNo, ColNo).Value = "001"
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10

        ColNo = ColNo + 1

        Sheet.Cells(RowNo, ColNo).Value = Kin.KepidAxia(0) / 100
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10

        ColNo = ColNo + 1

        Sheet.Cells(RowNo, ColNo).Value = CStr(Kin.Kdays)
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10
        Sheet.Cells(RowNo, ColNo).HorizontalAlignment = -4152
        Sheet.Cells(RowNo, ColNo).NumberFormat = "#,###,##0.00"

        ColNo = ColNo + 1

        ' Each contribution column adds the two entries of the first index of the two-dimensional
        ' array, stored in hundredths. For example, 1000 + 250 prints 12.50.
        Sheet.Cells(RowNo, ColNo).Value = (Kin.KergazAx(0, 0) + Kin.KergazAx(0, 1)) / 100
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10
        Sheet.Cells(RowNo, ColNo).HorizontalAlignment = -4152
        Sheet.Cells(RowNo, ColNo).NumberFormat = "#,###,##0.00"

        ColNo = ColNo + 1

        Sheet.Cells(RowNo, ColNo).Value = (Kin.KergodAx(0, 0) + Kin.KergodAx(0, 1)) / 100
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10
        Sheet.Cells(RowNo, ColNo).HorizontalAlignment = -4152
        Sheet.Cells(RowNo, ColNo).NumberFormat = "#,###,##0.00"

        ColNo = ColNo + 1

        ' The total is the employee share plus the employer share, so it always equals the sum of
        ' the two columns before it.
        Sheet.Cells(RowNo, ColNo).Value = (Kin.KergazAx(0, 0) + Kin.KergazAx(0, 1) + Kin.KergodAx(0, 0) + Kin.KergodAx(0, 1)) / 100
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10
        Sheet.Cells(RowNo, ColNo).HorizontalAlignment = -4152
        Sheet.Cells(RowNo, ColNo).NumberFormat = "#,###,##0.00"

        ColNo = ColNo + 1

        Sheet.Cells(RowNo, ColNo).Value = (Kin.Kfmy(0) + Kin.Kfmy(1)) / 100
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10
        Sheet.Cells(RowNo, ColNo).HorizontalAlignment = -4152
        Sheet.Cells(RowNo, ColNo).NumberFormat = "#,###,##0.00"

        ColNo = ColNo + 1

        Sheet.Cells(RowNo, ColNo).Value = Kin.KeisfAll / 100
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10
        Sheet.Cells(RowNo, ColNo).HorizontalAlignment = -4152
        Sheet.Cells(RowNo, ColNo).NumberFormat = "#,###,##0.00"

        ColNo = ColNo + 1

        Sheet.Cells(RowNo, ColNo).Value = Kin.Kepidoma / 100
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10
        Sheet.Cells(RowNo, ColNo).HorizontalAlignment = -4152
        Sheet.Cells(RowNo, ColNo).NumberFormat = "#,###,##0.00"

        ColNo = ColNo + 1

        ' The cost is Sapod plus the employer contributions. For example, 100000 + 22000 prints
        ' 1,220.00.
        Sheet.Cells(RowNo, ColNo).Value = (Kin.Sapod + Kin.KergodAx(0, 0) + Kin.KergodAx(0, 1)) / 100
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10
        Sheet.Cells(RowNo, ColNo).HorizontalAlignment = -4152
        Sheet.Cells(RowNo, ColNo).NumberFormat = "#,###,##0.00"

        ColNo = ColNo + 1

        ' Splhr is printed twice, here under the net-pay header and again under the payable
        ' header.
        Sheet.Cells(RowNo, ColNo).Value = Kin.Splhr / 100
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10
        Sheet.Cells(RowNo, ColNo).HorizontalAlignment = -4152
        Sheet.Cells(RowNo, ColNo).NumberFormat = "#,###,##0.00"

        ColNo = ColNo + 1

        Sheet.Cells(RowNo, ColNo).Value = Kin.Splhr / 100
        Sheet.Cells(RowNo, ColNo).Font.Name = "Courier New"
        Sheet.Cells(RowNo, ColNo).Font.Size = 10
        Sheet.Cells(RowNo, ColNo).HorizontalAlignment = -4152
        Sheet.Cells(RowNo, ColNo).NumberFormat = "#,###,##0.00"

        ColNo = ColNo + 1

        ' Moves the caller's row counter on, so the next record goes to the next line.
        RowNo = RowNo + 1

        Exit Sub

    End Sub

End Class
