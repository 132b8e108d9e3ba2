' Provides form helpers and a number speller. ConvToDos remaps the characters of a string through
' WinToDos. CountCtrls styles input fields and labels on a form and counts the fields. KeyUp and
' KeyDown use that count of TextBox, ComboBox, RichTextBox and CheckBox controls to move focus
' backward or forward by TabIndex, sharing the module-level TabIdx and TabIdxFnd across their
' recursive calls. LoadImages and LoadPrtImages read toolbar icons from PNG files in the
' application folder, and Olografos spells an amount given in cents as Greek words in euro and
' cents.
Imports System.Windows
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6


Partial Module Lbmodule

    ''' <summary>
    ''' Only when Gram is 2 is each character replaced by Chr of the WinToDos entry at its Asc code.
    ''' For any other Gram the text comes back unchanged.
    ''' </summary>
    Public Function ConvToDos(ByVal OneStr As String, ByVal Gram As Short) As String
        If Gram = 2 Then
            For I = 1 To Len(OneStr)
                ' The Mid$ statement overwrites one character in place. OneStr is ByVal, so the
                ' caller's string is not altered.
                Mid$(OneStr, I, 1) = Chr(WinToDos(Asc(Mid$(OneStr, I, 1))))
            Next I
        End If
        ConvToDos = OneStr
        Return ConvToDos
    End Function
    ''' <summary>
    ''' Walks the control tree depth first and adds to Cnt, which is ByRef and never reset here, so
    ''' the caller must start it at the value it wants to add to.
    ''' </summary>
    Public Sub CountCtrls(ByVal Ctrl As Windows.Forms.Control, ByRef Cnt As Short)
        Dim I As Short
        Dim lb As Label
        Dim tb As TextBox
        Dim tsb As ToolStrip
        For I = 0 To Ctrl.Controls.Count - 1
            ' Each TextBox, ComboBox, RichTextBox or CheckBox adds one to Cnt. Only TextBoxes are
            ' restyled, to a fixed 20-pixel height with a single border.
            If TypeOf Ctrl.Controls(I) Is TextBox Or TypeOf Ctrl.Controls(I) Is ComboBox Or TypeOf Ctrl.Controls(I) Is RichTextBox Or TypeOf Ctrl.Controls(I) Is CheckBox Then
                If TypeOf Ctrl.Controls(I) Is TextBox Then
                    Ctrl.Controls(I).AutoSize = False
                    Ctrl.Controls(I).Height = 20
                    tb = Ctrl.Controls(I)
                    tb.BorderStyle = BorderStyle.FixedSingle
                End If
                Cnt += 1
            ElseIf TypeOf Ctrl.Controls(I) Is Label And Left(Ctrl.Controls(I).Name, 3) <> "Lbl" Then
                lb = Ctrl.Controls(I)
                If Left(lb.Name, 4) <> "Warn" Then lb.Height = 20
                lb.BorderStyle = BorderStyle.FixedSingle
            Else
                ' Input controls and restyled labels are not searched for children. Any other
                ' control with children is searched recursively with the same counter.
                If Ctrl.Controls(I).Controls.Count Then CountCtrls(Ctrl.Controls(I), Cnt)
            End If
            ' This check is separate from the chain above, so a ToolStrip is first searched
            ' through the Else branch and then adds one to Cnt per item.
            If TypeOf Ctrl.Controls(I) Is ToolStrip Then
                tsb = Ctrl.Controls(I)
                Cnt += tsb.Items.Count
            End If
        Next I
    End Sub
    ''' <summary>
    ''' Moves focus to the previous enabled, visible input field by TabIndex, wrapping from 0 to
    ''' FldCnt - 1. The target is kept in the module-level TabIdx, so nested calls share it, and
    ''' TabIdxFnd stops every level once a field has focus.
    ''' </summary>
    Public Sub KeyUp(ByVal Ctrl As Windows.Forms.Control, ByVal FldCnt As Short, ByVal TabIndex As Integer, Optional ByVal Start As Boolean = True)
        Dim TabCtrl As TabControl
        If Start Then
            ' Only the outermost call sets the target. Recursive calls pass Start False and keep
            ' the shared TabIdx.
            TabIdx = TabIndex - 1
            TabIdxFnd = False
        End If
        ' Example: with TabIndex 0, TabIdx becomes -1 and then wraps to FldCnt - 1, the last
        ' field.
        If TabIdx < 0 Then
            TabIdx = FldCnt - 1
            TabIndex = FldCnt - 2
        End If
        Dim I As Short = 0
        Do
            If TypeOf Ctrl.Controls(I) Is TextBox Or TypeOf Ctrl.Controls(I) Is ComboBox Or TypeOf Ctrl.Controls(I) Is RichTextBox Or TypeOf Ctrl.Controls(I) Is CheckBox Then
                If Ctrl.Controls(I).TabIndex = TabIdx Then
                    If Ctrl.Controls(I).Visible = False Then 'Probably Within a Tab
                        ' A hidden field is taken to sit on an unselected tab. The search starts
                        ' at the grandparent and climbs until it finds a TabControl or reaches the
                        ' Form.
                        Dim TmpCtrl As Windows.Forms.Control = Ctrl.Controls(I).Parent.Parent
                        Do While TypeOf TmpCtrl Is TabControl = False
                            TmpCtrl = TmpCtrl.Parent
                            If TypeOf TmpCtrl Is Form Then Exit Do
                        Loop
                        If TypeOf TmpCtrl Is TabControl Then
                            TabCtrl = TmpCtrl
                            ' The tab page is chosen from the parent's name. If its last two
                            ' characters read as 10, page 10 is selected; otherwise its last
                            ' character gives the page index. Example: a parent ending in "5"
                            ' selects page 5.
                            If Val(Right(Ctrl.Controls(I).Parent.Name, 2)) = 10 Then
                                TabCtrl.SelectedIndex = Val(Right(Ctrl.Controls(I).Parent.Name, 2))
                            Else
                                TabCtrl.SelectedIndex = Val(Right(Ctrl.Controls(I).Parent.Name, 1))
                            End If
                        End If
                    End If
                    ' Selecting the tab can make the field visible, so visibility is tested again
                    ' here.
                    If Ctrl.Controls(I).Enabled = True And Ctrl.Controls(I).Visible = True Then
                        Ctrl.Controls(I).Focus()
                        TabIdxFnd = True
                        Exit Do
                    Else
                        I = -1
                        If TabIdx = 0 Then
                            TabIdx = FldCnt - 1
                        Else
                            TabIdx -= 1
                        End If
                    End If
                End If
            Else
                If Ctrl.Controls(I).Controls.Count Then
                    ' The TabIndex argument is not read when Start is False. The nested call works
                    ' from the shared TabIdx.
                    KeyUp(Ctrl.Controls(I), FldCnt, TabIdx + 1, False)
                    If TabIdxFnd Then Exit Do
                End If
            End If
            I += 1
        Loop Until I > Ctrl.Controls.Count - 1
        ' When a full scan of the form finds no focusable field, the target is lowered by one and
        ' the whole form is scanned again. This repeats until some field takes focus.
        If TypeOf Ctrl Is Form And TabIdxFnd = False And Start Then
            TabIdx -= 1
            Do While True
                KeyUp(Ctrl, FldCnt, TabIdx, False)
                If TabIdxFnd Then Exit Do
                TabIdx -= 1
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Mirrors KeyUp but moves forward. The target wraps from FldCnt back to 0, and the same shared
    ''' TabIdx and TabIdxFnd coordinate the recursive calls.
    ''' </summary>
    Public Sub KeyDown(ByVal Ctrl As Windows.Forms.Control, ByVal FldCnt As Short, ByVal TabIndex As Integer, Optional ByVal Start As Boolean = True)
        Dim TabCtrl As TabControl
        If Start Then
            TabIdx = TabIndex + 1
            TabIdxFnd = False
        End If
        ' Example: with FldCnt 12 and TabIndex 11, TabIdx becomes 12 and wraps to 0, the first
        ' field.
        If TabIdx = FldCnt Then
            TabIdx = 0
            TabIndex = -1
        End If
        Dim I As Short = 0
        Do
            If TypeOf Ctrl.Controls(I) Is TextBox Or TypeOf Ctrl.Controls(I) Is ComboBox Or TypeOf Ctrl.Controls(I) Is RichTextBox Or TypeOf Ctrl.Controls(I) Is CheckBox Then
                If Ctrl.Controls(I).TabIndex = TabIdx Then
                    If Ctrl.Controls(I).Visible = False Then 'Probably Within a Tab
                        Dim TmpCtrl As Windows.Forms.Control = Ctrl.Controls(I).Parent.Parent
                        Do While TypeOf TmpCtrl Is TabControl = False
                            TmpCtrl = TmpCtrl.Parent
                            If TypeOf TmpCtrl Is Form Then Exit Do
                        Loop
                        If TypeOf TmpCtrl Is TabControl Then
                            TabCtrl = TmpCtrl
                            If Val(Right(Ctrl.Controls(I).Parent.Name, 2)) = 10 Then
                                TabCtrl.SelectedIndex = Val(Right(Ctrl.Controls(I).Parent.Name, 2))
                            Else
                                TabCtrl.SelectedIndex = Val(Right(Ctrl.Controls(I).Parent.Name, 1))
                            End If
                        End If
                    End If
                    If Ctrl.Controls(I).Enabled = True And Ctrl.Controls(I).Visible = True Then
                        TabIdxFnd = True
                        Ctrl.Controls(I).Focus()
                        Exit Do
                    Else
                        ' The scan restarts from the first child with the next higher TabIdx,
                        ' wrapping past FldCnt - 1 to 0.
                        I = -1
                        TabIdx += 1
                        If TabIdx > FldCnt - 1 Then
                            TabIdx = 0
                            TabIndex = -1
                        End If
                    End If
                End If
            Else
                If Ctrl.Controls(I).Controls.Count Then
                    KeyDown(Ctrl.Controls(I), FldCnt, TabIdx - 1, False)
                    If TabIdxFnd Then Exit Do
                End If
            End If
            I += 1
        Loop Until I > Ctrl.Controls.Count - 1
        If TypeOf Ctrl Is Form And TabIdxFnd = False And Start Then
            ' Unlike KeyUp, the retry restarts at TabIdx 0 and counts upward. The -1 passed below
            ' is ignored because Start is False.
            TabIdx = 0
            Do While True
                KeyDown(Ctrl, FldCnt, -1, False)
                If TabIdxFnd Then Exit Do
                TabIdx += 1
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Loads eleven PNG files from the application folder under short keys and binds the list to
    ''' the toolbar. If any file is missing, Image.FromFile throws and the remaining images are not
    ''' loaded.
    ''' </summary>
    Public Sub LoadImages(ByRef Frm As Windows.Forms.Form, ByRef ImgLst As ImageList, ByRef Tools As ToolStrip)
        Dim Img As System.Drawing.Image
        Img = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Select.png")
        ImgLst.Images.Add("Sel", Img)
        Img = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/New.png")
        ImgLst.Images.Add("New", Img)
        Img = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Upd.png")
        ImgLst.Images.Add("Upd", Img)
        Img = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Delete.png")
        ImgLst.Images.Add("Del", Img)
        Img = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Print.png")
        ImgLst.Images.Add("Prt", Img)
        Img = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Copy.png")
        ImgLst.Images.Add("Cpy", Img)
        Img = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/PgUp.png")
        ImgLst.Images.Add("PUp", Img)
        Img = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/RowUp.png")
        ImgLst.Images.Add("Rup", Img)
        Img = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/RowDn.png")
        ImgLst.Images.Add("Rdn", Img)
        Img = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/PgDn.png")
        ImgLst.Images.Add("Pdn", Img)
        Img = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Exit.png")
        ImgLst.Images.Add("Ext", Img)
        Img = Nothing
        ' The images are shown at 36 by 36 pixels in 32-bit colour.
        ImgLst.ImageSize = New Size(36, 36)
        ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Tools.ImageList = ImgLst
        ' Each toolbar item takes the image at its own position, so item order must match load
        ' order. Item 0 gets Select.png, item 1 New.png, and so on up to Exit.png at 10.
        For I = 0 To Tools.Items.Count - 1
            Tools.Items(I).ImageIndex = I
        Next I
    End Sub
    ''' <summary>
    ''' Sets icons, and for some buttons tooltips, directly on the first toolbar items according to
    ''' LoadType. Cases 3 and 5 need at least four and five items. Any LoadType outside 0 to 5
    ''' changes nothing.
    ''' </summary>
    Public Sub LoadPrtImages(ByRef Frm As Windows.Forms.Form, ByVal LoadType As Byte, ByRef ImgLst As ImageList, ByRef Tools As ToolStrip)

        Select Case LoadType
            Case 0
                Tools.Items(0).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Screen.png")
                Tools.Items(1).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Print.png")
                Tools.Items(2).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Exit.png")
            Case 1
                Tools.Items(0).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Save.png")
                Tools.Items(0).ToolTipText = "Αρχείο"
                Tools.Items(1).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Internet.png")
                Tools.Items(1).ToolTipText = "Ηλεκτρονική Αποστολή"
                Tools.Items(2).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Exit.png")
            Case 2
                Tools.Items(0).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Screen.png")
                Tools.Items(1).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Save.png")
                Tools.Items(1).ToolTipText = "Αρχείο Εισφορών"
                Tools.Items(2).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Exit.png")
            Case 3
                Tools.Items(0).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Screen.png")
                Tools.Items(1).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Print.png")
                Tools.Items(2).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Save.png")
                Tools.Items(3).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Exit.png")
            Case 4
                Tools.Items(0).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Screen.png")
                Tools.Items(1).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Internet.png")
                Tools.Items(1).ToolTipText = "Ηλεκτρονική Αποστολή"
                Tools.Items(2).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Exit.png")
            Case 5
                Tools.Items(0).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Screen.png")
                Tools.Items(1).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Print.png")
                Tools.Items(2).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Save.png")
                Tools.Items(3).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Internet.png")
                Tools.Items(4).Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Exit.png")
            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' Writes into Ologr the Greek words for Number read as cents. Example: 123456 gives "ΧΙΛΙΑ
    ''' ΔΙΑΚΟΣΙΑ ΤΡΙΑΝΤΑ ΤΕΣΣΕΡΑ EURO ΚΑΙ ΠΕΝΗΝΤΑ ΕΞΗ ΛΕΠΤΑ ", trailing space included.
    ''' </summary>
    Public Sub Olografos(ByRef Ologr As String, ByVal Number As Integer)
        ' Metr rows, indexed by digit minus one: 0 neuter hundreds, 1 feminine hundreds for
        ' thousands, 2 tens, 3 neuter units, 4 feminine units for thousands.
        Dim Metr(4, 8) As String
        Dim Mon_Dekad(4) As String

        Ologr = ""

        ' Zero yields "ΜΗΔΕΝ " alone, with no currency word.
        If Number = 0 Then
            Ologr = "ΜΗΔΕΝ "
        Else
            Metr(0, 0) = "ΕΚΑΤΟΝ "
            Metr(0, 1) = "ΔΙΑΚΟΣΙΑ "
            Metr(0, 2) = "ΤΡΙΑΚΟΣΙΑ "
            Metr(0, 3) = "ΤΕΤΡΑΚΟΣΙΑ "
            Metr(0, 4) = "ΠΕΝΤΑΚΟΣΙΑ "
            Metr(0, 5) = "ΕΞΑΚΟΣΙΑ "
            Metr(0, 6) = "ΕΠΤΑΚΟΣΙΑ "
            Metr(0, 7) = "ΟΚΤΑΚΟΣΙΑ "
            Metr(0, 8) = "ΕΝΝΙΑΚΟΣΙΑ "

            Metr(1, 0) = "ΕΚΑΤΟΝ "
            Metr(1, 1) = "ΔΙΑΚΟΣΙΕΣ "
            Metr(1, 2) = "ΤΡΙΑΚΟΣΙΕΣ "
            Metr(1, 3) = "ΤΕΤΡΑΚΟΣΙΕΣ "
            Metr(1, 4) = "ΠΕΝΤΑΚΟΣΙΕΣ "
            Metr(1, 5) = "ΕΞΑΚΟΣΙΕΣ "
            Metr(1, 6) = "ΕΠΤΑΚΟΣΙΕΣ "
            Metr(1, 7) = "ΟΚΤΑΚΟΣΙΕΣ "
            Metr(1, 8) = "ΕΝΝΙΑΚΟΣΙΕΣ "

            Metr(2, 0) = "ΔΕΚΑ "
            Metr(2, 1) = "ΕΙΚΟΣΙ "
            Metr(2, 2) = "ΤΡΙΑΝΤΑ "
            Metr(2, 3) = "ΣΑΡΑΝΤΑ "
            Metr(2, 4) = "ΠΕΝΗΝΤΑ "
            Metr(2, 5) = "ΕΞΗΝΤΑ "
            Metr(2, 6) = "ΕΒΔΟΜΗΝΤΑ "
            Metr(2, 7) = "ΟΓΔΟΝΤΑ "
            Metr(2, 8) = "ΕΝΕΝΗΝΤΑ "

            Metr(3, 0) = "ENA "
            Metr(3, 1) = "ΔΥΟ "
            Metr(3, 2) = "ΤΡΙΑ "
            Metr(3, 3) = "ΤΕΣΣΕΡΑ "
            Metr(3, 4) = "ΠΕΝΤΕ "
            Metr(3, 5) = "ΕΞΗ "
            Metr(3, 6) = "ΕΠΤΑ "
            Metr(3, 7) = "ΟΚΤΩ "
            Metr(3, 8) = "ΕΝΝΙΑ "

            Metr(4, 0) = "ΜΙΑ "
            Metr(4, 1) = "ΔΥΟ "
            Metr(4, 2) = "ΤΡΕΙΣ "
            Metr(4, 3) = "ΤΕΣΣΕΡΕΙΣ "
            Metr(4, 4) = "ΠΕΝΤΕ "
            Metr(4, 5) = "ΕΞΗ "
            Metr(4, 6) = "ΕΠΤΑ "
            Metr(4, 7) = "ΟΚΤΩ "
            Metr(4, 8) = "ΕΝΝΙΑ "


            If Number < 0 Then
                Ologr = "ΜΕΙΟΝ "
                Number = Number * -1
            End If

            ' The euro part is padded to 12 digits and read as four groups of three: billions,
            ' millions, thousands and units. Example: 123456 gives "000000001234". An Integer
            ' input keeps euros below 22 million, so the first group is 000.
            Mon_Dekad(3) = New String("0", 12 - Len(CStr(Number \ 100))) & Number \ 100
            ' Cents are padded to two digits. Example: 5 cents gives "05".
            Mon_Dekad(4) = New String("0", 2 - Len(CStr(Number Mod 100))) & Number Mod 100

            If Not Mid(Mon_Dekad(3), 1, 3) = "000" Then

                If Not Mid(Mon_Dekad(3), 1, 1) = "0" Then
                    Ologr = Ologr & Metr(0, Val(Mid(Mon_Dekad(3), 1, 1)) - 1)
                    ' An exact hundred drops the last two characters of "ΕΚΑΤΟΝ " and adds a
                    ' space, giving "ΕΚΑΤΟ ". Any other value keeps "ΕΚΑΤΟΝ" before the tens.
                    If Mid(Mon_Dekad(3), 1, 3) = "100" Then
                        Ologr = Microsoft.VisualBasic.Left(Ologr, Len(Ologr) - 2) + " "
                    End If
                End If

                ' Eleven and twelve have single words. Other values from 13 to 19 combine "ΔΕΚΑ "
                ' with a unit word. Example: 13 gives "ΔΕΚΑ ΤΡΙΑ ".
                If Mid(Mon_Dekad(3), 2, 2) = "11" Or Mid(Mon_Dekad(3), 2, 2) = "12" Then

                    If Mid(Mon_Dekad(3), 2, 2) = "11" Then
                        Ologr = Ologr & "ΕΝΤΕΚΑ "
                    Else
                        Ologr = Ologr & "ΔΩΔΕΚΑ "
                    End If

                Else

                    If Not Mid(Mon_Dekad(3), 2, 1) = "0" Then
                        Ologr = Ologr & Metr(2, Val(Mid(Mon_Dekad(3), 2, 1)) - 1)
                    End If

                    If Not Mid(Mon_Dekad(3), 3, 1) = "0" Then
                        Ologr = Ologr & Metr(3, Val(Mid(Mon_Dekad(3), 3, 1)) - 1)
                    End If

                End If

                ' A group of exactly 001 takes the singular word, and any other nonzero group
                ' takes the plural.
                If Not Mid(Mon_Dekad(3), 1, 3) = "001" Then
                    Ologr = Ologr & "ΔΙΣΕΚΑΤΟΜΥΡΙA "
                Else
                    Ologr = Ologr & "ΔΙΣΕΚΑΤΟΜΥΡΙ0 "
                End If

            End If

            If Not Mid(Mon_Dekad(3), 4, 3) = "000" Then

                If Not Mid(Mon_Dekad(3), 4, 1) = "0" Then
                    Ologr = Ologr & Metr(0, Val(Mid(Mon_Dekad(3), 4, 1)) - 1)
                    If Mid(Mon_Dekad(3), 4, 3) = "100" Then
                        Ologr = Microsoft.VisualBasic.Left(Ologr, Len(Ologr) - 2) + " "
                    End If
                End If

                If Mid(Mon_Dekad(3), 5, 2) = "11" Or Mid(Mon_Dekad(3), 5, 2) = "12" Then

                    If Mid(Mon_Dekad(3), 5, 2) = "11" Then
                        Ologr = Ologr & "ΕΝΤΕΚΑ "
                    Else
                        Ologr = Ologr & "ΔΩΔΕΚΑ "
                    End If

                Else

                    If Not Mid(Mon_Dekad(3), 5, 1) = "0" Then
                        Ologr = Ologr & Metr(2, Val(Mid(Mon_Dekad(3), 5, 1)) - 1)
                    End If

                    If Not Mid(Mon_Dekad(3), 6, 1) = "0" Then
                        Ologr = Ologr & Metr(3, Val(Mid(Mon_Dekad(3), 6, 1)) - 1)
                    End If

                End If

                If Not Mid(Mon_Dekad(3), 4, 3) = "001" Then
                    Ologr = Ologr & "ΕΚΑΤΟΜΥΡΙA "
                Else
                    Ologr = Ologr & "ΕΚΑΤΟΜΥΡΙ0 "
                End If

            End If

            If Not Mid(Mon_Dekad(3), 7, 3) = "000" Then

                ' One thousand is the single word "ΧΙΛΙΑ " with no count before it. Other counts
                ' use the feminine rows and end with "ΧΙΛΙΑΔΕΣ ". Example: 3 gives "ΤΡΕΙΣ ΧΙΛΙΑΔΕΣ
                ' ".
                If Mid(Mon_Dekad(3), 7, 3) = "001" Then
                    Ologr = Ologr & "ΧΙΛΙΑ "
                Else

                    If Not Mid(Mon_Dekad(3), 7, 1) = "0" Then
                        Ologr = Ologr & Metr(1, Val(Mid(Mon_Dekad(3), 7, 1)) - 1)
                        If Mid(Mon_Dekad(3), 7, 3) = "100" Then
                            Ologr = Microsoft.VisualBasic.Left(Ologr, Len(Ologr) - 2) + " "
                        End If
                    End If

                    If Mid(Mon_Dekad(3), 8, 2) = "11" Or Mid(Mon_Dekad(3), 8, 2) = "12" Then

                        If Mid(Mon_Dekad(3), 8, 2) = "11" Then
                            Ologr = Ologr & "ΕΝΤΕΚΑ "
                        Else
                            Ologr = Ologr & "ΔΩΔΕΚΑ "
                        End If

                    Else

                        If Not Mid(Mon_Dekad(3), 8, 1) = "0" Then
                            Ologr = Ologr & Metr(2, Val(Mid(Mon_Dekad(3), 8, 1)) - 1)
                        End If

                        If Not Mid(Mon_Dekad(3), 9, 1) = "0" Then
                            ' The units digit of the thousands group comes from the feminine row.
                            ' Example: 2 gives "ΔΥΟ " and 4 gives "ΤΕΣΣΕΡΕΙΣ ".
                            Ologr = Ologr & Metr(4, Val(Mid(Mon_Dekad(3), 9, 1)) - 1)
                        End If

                    End If

                    Ologr = Ologr & "ΧΙΛΙΑΔΕΣ "

                End If

            End If

            If Not Mid(Mon_Dekad(3), 10, 3) = "000" Then

                If Not Mid(Mon_Dekad(3), 10, 1) = "0" Then
                    Ologr = Ologr & Metr(0, Val(Mid(Mon_Dekad(3), 10, 1)) - 1)
                    If Mid(Mon_Dekad(3), 10, 3) = "100" Then
                        Ologr = Microsoft.VisualBasic.Left(Ologr, Len(Ologr) - 2) + " "
                    End If
                End If

                If Mid(Mon_Dekad(3), 11, 2) = "11" Or Mid(Mon_Dekad(3), 11, 2) = "12" Then

                    If Mid(Mon_Dekad(3), 11, 2) = "11" Then
                        Ologr = Ologr & "ΕΝΤΕΚΑ "
                    Else
                        Ologr = Ologr & "ΔΩΔΕΚΑ "
                    End If

                Else

                    If Not Mid(Mon_Dekad(3), 11, 1) = "0" Then
                        Ologr = Ologr & Metr(2, Val(Mid(Mon_Dekad(3), 11, 1)) - 1)
                    End If

                    If Not Mid(Mon_Dekad(3), 12, 1) = "0" Then
                        Ologr = Ologr & Metr(3, Val(Mid(Mon_Dekad(3), 12, 1)) - 1)
                    End If

                End If

            End If


            ' "EURO " is added only when some words come before it.
            If Trim(Ologr) <> "" Then Ologr = Ologr & "EURO "

            ' Nonzero cents add "ΚΑΙ ", the cents in words using the same 11 and 12 rule, and
            ' "ΛΕΠΤΑ ". Example: "56" gives "ΚΑΙ ΠΕΝΗΝΤΑ ΕΞΗ ΛΕΠΤΑ ".
            If Mon_Dekad(4) <> "00" Then
                Ologr = Ologr & "ΚΑΙ "

                If Mon_Dekad(4) = "11" Or Mid(Mon_Dekad(4), 1, 2) = "12" Then

                    If Mon_Dekad(4) = "11" Then
                        Ologr = Ologr & "ΕΝΤΕΚΑ "
                    Else
                        Ologr = Ologr & "ΔΩΔΕΚΑ "
                    End If

                Else

                    If Not Mid(Mon_Dekad(4), 1, 1) = "0" Then
                        Ologr = Ologr & Metr(2, Val(Mid(Mon_Dekad(4), 1, 1)) - 1)
                    End If

                    If Not Mid(Mon_Dekad(4), 2, 1) = "0" Then
                        Ologr = Ologr & Metr(3, Val(Mid(Mon_Dekad(4), 2, 1)) - 1)
                    End If

                End If

                Ologr = Ologr & "ΛΕΠΤΑ "

            End If

        End If
    End Sub

End Module
