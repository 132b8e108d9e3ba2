' A rich-text editor window, opened as an MDI child of Main, that loads an RTF file into Rkeim,
' formats the selection from toolbar buttons and combo boxes, and saves the text re-encoded for
' Greek. KeimChng tracks unsaved edits: typing and formatting set it, loading and saving clear it,
' and Exodos checks it before closing. LoadFlName, SaveFlName and the shared GlbPath carry the
' file name and folder between the open and save dialogs. Load fills Rwidth and hooks every
' control's Click, and the first Activated then picks the default width, size and alignment.
Imports VB = Microsoft.VisualBasic
Imports System.Collections.Generic
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class KeimDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by typing and by formatting commands, cleared after a load or save; while it is True,
    ''' Exodos asks before closing.
    ''' </summary>
    Dim KeimChng As Boolean 'Αλλαγή κειμένου
    ''' <summary>
    ''' Path of the last loaded file; SaveFl proposes it as the name and skips the overwrite warning
    ''' when saving back to it.
    ''' </summary>
    Dim LoadFlName As String 'Name of Loaded file
    Dim SaveFlName As String 'Name of Saved file
    ''' <summary>
    ''' Activated fires each time the window regains focus, so this flag limits the default setup to
    ''' the first time.
    ''' </summary>
    Dim Activd As Boolean 'Window already activated

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The form becomes a child of Main before it is shown, and Main is shown so the child has
        ' a visible container.
        MdiParent = Main
        Main.Show()
    End Sub

    Private Sub KeimDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the editor also closes the KeimPrt and KeimScr windows.
        KeimPrt.Close()
        KeimScr.Close()
    End Sub

    Private Sub Ralign_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ralign.SelectedIndexChanged
        ' The index is used as a HorizontalAlignment value (0 Left, 1 Right, 2 Center), so the
        ' combo items must stay in that order.
        Rkeim.SelectionAlignment() = Ralign.SelectedIndex
        Rkeim.Focus()
    End Sub


    Private Sub SelColor()
        ' Any error in the color dialog jumps silently to Errl, and focus returns to the text
        ' either way.
        On Error GoTo Errl
        If ComDlgColor.ShowDialog = System.Windows.Forms.DialogResult.OK Then Rkeim.SelectionColor = ComDlgColor.Color : KeimChng = True
Errl:
        Rkeim.Focus()
        On Error GoTo 0
    End Sub
    Private Sub SelFont()
        On Error GoTo Errl
        ' The dialog opens with its previous font but with the form's font name.
        ComDlgFont.Font = FontChangeName(ComDlgFont.Font, Font.Name)
        ' 2 is DialogResult.Cancel.
        If ComDlgFont.ShowDialog = 2 Then Return

        ' Each FontChange call builds a font from the current selection font with one property
        ' replaced, so the five calls carry over name, bold, size, italic and underline one at a
        ' time.
        Rkeim.SelectionFont = FontChangeName(Rkeim.SelectionFont, ComDlgFont.Font.Name)
        Rkeim.SelectionFont = FontChangeBold(Rkeim.SelectionFont, ComDlgFont.Font.Bold)
        Rkeim.SelectionFont = FontChangeSize(Rkeim.SelectionFont, ComDlgFont.Font.Size)
        Rkeim.SelectionFont = FontChangeItalic(Rkeim.SelectionFont, ComDlgFont.Font.Italic)
        Rkeim.SelectionFont = FontChangeUnderline(Rkeim.SelectionFont, ComDlgFont.Font.Underline)
        KeimChng = True
        Rkeim.Focus()
        Exit Sub
Errl:
        MsgBox(Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
        Rkeim.Focus()
        On Error GoTo 0
    End Sub

    Private Sub KeimDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        ' This runs on the first activation only; setting these indexes fires their change handlers, so
        ' size 10 and left alignment are applied to the current selection.
        If Activd Then Exit Sub
        Activd = True
        ' Rwidth items start at 80, so index 10 is 90 characters, giving a margin of 90 * 121 =
        ' 10890 twips, the same value set directly below.
        Rwidth.SelectedIndex = 10
        Rsize.SelectedIndex = 4
        Ralign.SelectedIndex = 0
        Rkeim.RightMargin() = TwipsToPixelsX(10890)

    End Sub

    Private Sub KeimDt_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim Keyascii As Short = Asc(eventArgs.KeyChar)
        ' Escape (code 27) goes through Exodos, like the exit button.
        If Keyascii = 27 Then
            Exodos()
        End If
        eventArgs.KeyChar = Chr(Keyascii)
        If Keyascii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicking any control, except buttons and controls whose name starts with "Find", brings
        ' this window to the front among the MDI children.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub

    Private Sub KeimDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim l As New List(Of Control)
        ' GetNextControl walks the tab order from the form itself, collecting nested controls as
        ' well, so each one gets the ForAll_Click handler.
        Dim c As Control = Me.GetNextControl(Me, True)
        l.Add(c)
        While c IsNot Nothing
            c = Me.GetNextControl(c, True)
            If c IsNot Nothing Then l.Add(c)
        End While
        For Each ct As Control In l
            AddHandler ct.Click, AddressOf ForAll_Click
        Next
        ' Places the window 50 twips down and 100 twips across inside the parent.
        Top = TwipsToPixelsY(50)
        Left = TwipsToPixelsX(100)

        Call FixColors(Me)

        Dim i As Short
        ' Rwidth holds widths 80 to 300, so an item's index is its value minus 80.
        For i = 80 To 300 'hyp alt. διαχείρισης με VSB
            Rwidth.Items().Add(i)
        Next i
        KeimChng = False
        LoadFlName = ""
        SaveFlName = ""
    End Sub


    Private Sub Rkeim_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Rkeim.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' F1 opens the help window as an MDI child; Handled keeps the RichTextBox from acting on
        ' the key.
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            eventArgs.Handled = True
            KeimHlp.MdiParent = Main
            KeimHlp.Show()
        End If
    End Sub

    Private Sub Rkeim_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Rkeim.KeyPress
        Dim Keyascii As Short = Asc(eventArgs.KeyChar)
        ' Typed characters mark the text as changed; toolbar formatting sets this flag as well.
        KeimChng = True
        eventArgs.KeyChar = Chr(Keyascii)
        If Keyascii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub Rsize_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Rsize.SelectedIndexChanged
        ' The item text is read as a point size; when the selection mixes fonts, SelectionFont is
        ' Nothing and the size is left alone.
        If Rkeim.SelectionFont IsNot Nothing Then Rkeim.SelectionFont = FontChangeSize(Rkeim.SelectionFont, CDec(GetItemString(Rsize, Rsize.SelectedIndex)))
        Rkeim.Focus()
    End Sub
    Private Sub Rwidth_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Rwidth.SelectedIndexChanged
        ' Width in characters becomes twips at 121 per character, then pixels; for example 80
        ' gives 9680 twips.
        Rkeim.RightMargin() = TwipsToPixelsX(GetItemString(Rwidth, Rwidth.SelectedIndex) * 121)
        Rkeim.Focus()
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button10.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        ' The command is chosen by the button's 1-based position in its toolstrip, not by its
        ' name, so reordering the toolstrip changes what each button does.
        Select Case Button.Owner.Items.IndexOf(Button) + 1
            Case 1
                LoadFl()
            Case 2
                SaveFl()
            Case 3
                ' The print window opens only when the text has non-blank content.
                If Trim(Rkeim.Text) <> "" Then
                    KeimPrt.MdiParent = Main
                    KeimPrt.Show()
                End If
            Case 4
                'Εμφάνιση κειμένου με επιλογές.
                SelFont()
            Case 5
                ' Bold is toggled for the whole selection, based on the selection font's current
                ' state.
                If Rkeim.SelectionFont IsNot Nothing Then Rkeim.SelectionFont = FontChangeBold(Rkeim.SelectionFont, Not Rkeim.SelectionFont.Bold) : KeimChng = True
                Rkeim.Focus()
            Case 6
                If Rkeim.SelectionFont IsNot Nothing Then Rkeim.SelectionFont = FontChangeItalic(Rkeim.SelectionFont, Not Rkeim.SelectionFont.Italic) : KeimChng = True
                Rkeim.Focus()
            Case 7
                If Rkeim.SelectionFont IsNot Nothing Then Rkeim.SelectionFont = FontChangeUnderline(Rkeim.SelectionFont, Not Rkeim.SelectionFont.Underline) : KeimChng = True
                Rkeim.Focus()
            Case 8
                SelColor()
            Case 9
                KeimHlp.MdiParent = Main
                KeimHlp.Show()
            Case 10
                Exodos()
        End Select
    End Sub

    Private Sub Exodos()
        If KeimChng Then
            ' Answering Yes leaves the window open so the user can save; No closes it and discards
            ' the changes.
            If MsgBox("Θέλετε να αποθηκεύσετε τις αλλαγές του κειμένου;", VB.MsgBoxStyle.Information + VB.MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = VB.MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    ' Mono's RichTextBox writes a character above 255 as \' and its code in hex (Η as \'397), which
    ' RTF reads as \'39 and "7" in code page 1252; here the text is written in code page 1253, as
    ' Greek Windows writes it (Η as \'c7). SqlEkt saves its query through this too.
    Public Shared Function KeimRtf(ByVal R As RichTextBox) As String
        ' The header's code page moves to 1253 and font charset 0 becomes 161 (Greek).
        KeimRtf = R.Rtf.Replace("\ansicpg1252", "\ansicpg1253").Replace("\fcharset0", "\fcharset161")
        For Each C As Char In R.Text.Distinct()
            ' For each distinct non-ASCII character, its unpadded uppercase Unicode hex escape is
            ' swapped for its code page 1253 byte in lowercase hex; for example α, U+03B1, turns
            ' "\'3B1" into "\'e1".
            If AscW(C) > 127 Then KeimRtf = KeimRtf.Replace("\'" & Hex(AscW(C)), "\'" & LCase(Hex(System.Text.Encoding.GetEncoding(1253).GetBytes(C)(0))))
        Next
    End Function

    Private Sub SaveFl()

        'Δύο παράμετροι στον Dialog αποθήκευσης  
        'αναρωτιέμαι αν Ερωτηθεί ο χρήστης.
        'This opens the "SAVE AS" dialog box.
        Dim SPos As Short
        On Error GoTo Errl
        ComDlgOpen.Title() = "Ονομα αρχείου"
        ComDlgSave.Title = "Ονομα αρχείου"
        ComDlgOpen.FileName() = LoadFlName
        ' The save dialog proposes the name of the loaded file.
        ComDlgSave.FileName() = LoadFlName

        Dim slshp As Short
        ' When GlbPath is set, the folder part of the proposed name is replaced by GlbPath and the
        ' text after the last backslash is kept; a name with no backslash is left as it is.
        If GlbPath <> "" Then
            slshp = Len(ComDlgOpen.FileName)
            For SPos = slshp To 1 Step -1
                If Mid(ComDlgOpen.FileName, SPos, 1) = "\" Then
                    ComDlgOpen.FileName() = GlbPath + VB.Right(ComDlgOpen.FileName, Len(ComDlgOpen.FileName) - SPos)
                    ComDlgSave.FileName() = ComDlgOpen.FileName
                    Exit For
                End If
            Next SPos
        End If


        'OK Put in the dialog filter Text
        If ComDlgSave.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
            MsgBox("Η ενέργεια ακυρώθηκε.")
            Exit Sub
        End If

        ' Copied into ComDlgOpen so the folder parsing below reads the chosen name.
        ComDlgOpen.FileName() = ComDlgSave.FileName

        slshp = Len(ComDlgOpen.FileName)
        ' GlbPath becomes the chosen folder, including its trailing backslash, so the next load
        ' and save start there.
        For SPos = slshp To 1 Step -1
            If Mid(ComDlgOpen.FileName, SPos, 1) = "\" Then
                GlbPath = VB.Left(ComDlgOpen.FileName, SPos)
                Exit For
            End If
        Next SPos
        SaveFlName = ComDlgOpen.FileName
        ' The overwrite warning appears only when the file exists and is not the loaded one, and
        ' Cancel is the default button.
        If Dir(SaveFlName, FileAttribute.Normal) <> "" And LoadFlName <> SaveFlName Then
            If MsgBox("To αρχείο υπάρχει ήδη.", vbOKCancel + vbDefaultButton2 + vbCritical, "ΠΡΟΣΟΧΗ !!!") = VB.MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If
        IO.File.WriteAllText(SaveFlName, KeimRtf(Rkeim))
        KeimChng = False
        Exit Sub
Errl:
        MsgBox(Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
        On Error GoTo 0
    End Sub
    Private Sub LoadFl()
        On Error GoTo Errl
        ComDlgOpen.Title = "Ονομα αρχείου"
        ComDlgSave.Title = "Ονομα αρχείου"
        ComDlgOpen.InitialDirectory() = GlbPath
        ComDlgSave.InitialDirectory() = GlbPath

        ComDlgOpen.FileName() = ""
        ComDlgSave.FileName() = ""
        ' The filter also offers .Txt and .Doc, but LoadFile reads the file as RTF, so a file that
        ' is not valid RTF raises an error handled at Errl.
        ComDlgOpen.Filter() = "Text(*.Txt,*.Doc,*.Rtf)|*.Txt;*.Doc;*.Rtf;"
        ComDlgSave.Filter() = "Text(*.Txt,*.Doc,*.Rtf)|*.Txt;*.Doc;*.Rtf;"

        'OK Put in the dialog filter Text
        Dim SPos As Short
        ' 2 is DialogResult.Cancel.
        If ComDlgOpen.ShowDialog() = 2 Then
            MsgBox("Η ενέργεια ακυρώθηκε.")
            Exit Sub
        End If

        ComDlgSave.FileName() = ComDlgOpen.FileName

        ' GlbPath is taken from a loaded file only while it is still empty, so later loads do not
        ' move it.
        If GlbPath = "" Then
            Dim slshp As Short
            slshp = Len(ComDlgOpen.FileName())
            For SPos = slshp To 1 Step -1
                If Mid(ComDlgOpen.FileName, SPos, 1) = "\" Then
                    GlbPath += VB.Left(ComDlgOpen.FileName(), SPos)
                    Exit For
                End If
            Next SPos
        End If

        Rkeim.LoadFile(ComDlgOpen.FileName, System.Windows.Forms.RichTextBoxStreamType.RichText)
        LoadFlName = ComDlgOpen.FileName
        ' A freshly loaded text counts as unchanged.
        KeimChng = False
        Exit Sub
Errl:
        MsgBox(Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
        On Error GoTo 0
    End Sub
End Class
