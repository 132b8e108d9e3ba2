''' <summary>
''' Main's menus: the side menu's 14 top items laid out where they can be clicked, in both
''' orientations (Επιλογή Μενού), and the user's tool bar (Δημιουργία Μπάρας Εργασίας) made
''' from menu jobs, used, saved in Appl.Bt at the exit and loaded again after the next login.
''' </summary>
Public Class MenuTests
    Private Shared Function Top(ByVal I As Integer) As ToolStripItem
        Return Forms.Main.MainMnu.Items(I)
    End Function

    ' Each top item is drawn (placed on the strip itself) and has a place of its own.
    Private Shared Sub AssertAllPlaced()
        For I = 1 To 14
            Assert.Equal(ToolStripItemPlacement.Main, Top(I).Placement)
            If I > 1 Then Assert.False(Top(I).Bounds.IntersectsWith(Top(I - 1).Bounds), "item " & I)
        Next
    End Sub

    ' After the start: Main_Load set the items' heights while the strip could not be laid out, and the
    ' first Resize after the login (the maximize) left the strip's size as it was.
    <Fact>
    Public Sub TheSideMenuIsLaidOutAgainWhenTheWindowIsSized()
        Run(Sub()
                Forms.Main.ClientSize = New Drawing.Size(1200, 500)
                Forms.Main.MainMnu.SuspendLayout()
                Forms.Main.ClientSize = New Drawing.Size(1200, 900)
                Forms.Main.MainMnu.ResumeLayout(False)
                Raise(Forms.Main, "OnResize", EventArgs.Empty)
                AssertAllPlaced()
            End Sub)
    End Sub

    ' Επιλογή Μενού › Οριζόντιο Μενού in a short window, where the side menu had overflowed, then
    ' › Κάθετο Μενού.
    <Fact>
    Public Sub BothMenuChoicesPlaceEveryTopItem()
        Run(Sub()
                Forms.Main.ClientSize = New Drawing.Size(1200, 400)
                Try
                    Forms.Main.Mn1700.PerformClick()
                    Assert.Equal(DockStyle.Top, Forms.Main.MainMnu.Dock)
                    AssertAllPlaced()
                    Forms.Main.ClientSize = New Drawing.Size(1200, 900)
                Finally
                    Forms.Main.Mn1701.PerformClick()
                End Try
                Assert.Equal(DockStyle.Left, Forms.Main.MainMnu.Dock)
                AssertAllPlaced()
                Assert.Empty(Shown)
            End Sub)
    End Sub

    ' Εξατομίκευση › Safety (theme 12) and › Quantum (16), each the theme the next start (GetTheme)
    ' reads back from the background colour saved.
    <Fact>
    Public Sub EachDarkThemeIsTheOneTheNextStartRestores()
        Run(Sub()
                Dim Was As Integer = Param.Colors(7)
                Try
                    For Each Item As ToolStripMenuItem In {Forms.Main.Mn1012, Forms.Main.Mn1016}
                        Item.PerformClick()
                        ThemeNumber = 0
                        GetType(Main).GetMethod("GetTheme", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forms.Main, Nothing)
                        Assert.Equal(CInt(Mid(Item.Name, 5, 2)), CInt(ThemeNumber))
                    Next
                Finally
                    Param.Colors(7) = Was
                    Restore("Param.Bt")
                End Try
            End Sub)
    End Sub

    ' Βοηθητικές › Γενικές Εργασίες › Δημιουργία Μπάρας Εργασίας, then Κύριες Εργασίες › Ταμεία and
    ' › Υποκαταστήματα ΙΚΑ, and Δημιουργία Μπάρας Εργασίας again.
    Private Shared Function MakeBar() As ToolStrip
        Forms.Main.Mn62516.PerformClick()
        Forms.Main.Mn1105.PerformClick()
        Forms.Main.Mn1106.PerformClick()
        Forms.Main.Mn62516.PerformClick()
        Return Forms.UserBut.UserTools
    End Function

    Private Shared Sub ClickButton(ByVal T As ToolStrip, ByVal I As Integer, ByVal Opens As String)
        ' A click on a button raises its strip's ItemClicked.
        GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(T, {New ToolStripItemClickedEventArgs(T.Items(I))})
        Assert.Contains(Opens, Application.OpenForms.Cast(Of Form).Select(Function(F) F.Name))
    End Sub

    <Fact>
    Public Sub ButtonsMadeInBuildModeOpenTheirJobs()
        Run(Sub()
                Try
                    Dim T As ToolStrip = MakeBar()
                    Assert.False(BuildUserTool)
                    Assert.True(Forms.UserBut.Visible)
                    Assert.Equal({"Ταμεία", "Υποκαταστήματα ΙΚΑ"}, T.Items.Cast(Of ToolStripItem).Select(Function(B) B.Text))
                    ClickButton(T, 0, "TamSrch")
                    ClickButton(T, 1, "IkaSrch")
                    Assert.Empty(Shown)
                Finally
                    BuildUserTool = False
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub TheBarSavedAtTheExitIsLoadedAtTheNextStart()
        Run(Sub()
                Dim Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                Try
                    MakeBar()
                    GetType(Main).GetMethod("SaveUserBut", Flags).Invoke(Forms.Main, Nothing)
                    ' The next start: a new bar, Appl.Bt read, then the login's LoadUserBut.
                    Forms.UserBut.Close()
                    Assert.True(LoadAppl(True))
                    GetType(Main).GetMethod("LoadUserBut", Flags).Invoke(Forms.Main, Nothing)
                    Dim T As ToolStrip = Forms.UserBut.UserTools
                    Assert.True(Forms.UserBut.Visible)
                    Assert.Equal({"Ταμεία", "Υποκαταστήματα ΙΚΑ"}, T.Items.Cast(Of ToolStripItem).Select(Function(B) B.Text))
                    ClickButton(T, 1, "IkaSrch")
                    Assert.Empty(Shown)
                Finally
                    BuildUserTool = False
                    Forms.UserBut.Dispose()
                    Restore("Appl.Bt")
                    LoadAppl(True)
                End Try
            End Sub)
    End Sub

    ' Menu rights: user 0, whose rights leave out Εργαζόμενοι (Mn1104) and Κινήσεις (Mn5600), logs in
    ' (toolbar 13): the toolbar's employees button is off, the agreements button beside it on.
    <Fact>
    Public Sub TheToolbarFollowsTheUsersMenuRights()
        Run(Sub()
                Dim Items As New List(Of ToolStripItem)
                Dim Add As Action(Of ToolStripItemCollection) = Sub(C)
                                                                     For Each I As ToolStripItem In C
                                                                         Items.Add(I)
                                                                         If TypeOf I Is ToolStripMenuItem Then Add(CType(I, ToolStripMenuItem).DropDownItems)
                                                                     Next
                                                                 End Sub
                Add(Forms.Main.MainMnu.Items) : Add(Forms.Main.MainTools.Items)
                Dim Was As Boolean() = Items.Select(Function(I) I.Enabled).ToArray()
                For J As Integer = 0 To UBound(Param.MnuJobs, 2)
                    Param.MnuJobs(0, J) = If(J = 104 Or J = 600, 0, 1)
                Next
                Param.PassWrd(0) = "ΧΡΗΣΤΗΣ0  "
                Try
                    AnswerForm = ShiftTests.Login("ΧΡΗΣΤΗΣ0")
                    Forms.Main.MainTools.Items(13).PerformClick()
                    Assert.Equal(0, Suser)
                    Forms.Main.Enabled = True ' As the program's idle handler (EnableForms) does.
                    Dim T As ToolStripItemCollection = Forms.Main.MainTools.Items
                    Assert.Equal({True, True, True, False, True, False, Forms.Main.Mn7700.Enabled}, {T(0).Enabled, T(1).Enabled, T(2).Enabled, T(3).Enabled, T(4).Enabled, T(6).Enabled, T(7).Enabled})
                Finally
                    Param.PassWrd(0) = Space(10) : Suser = 9
                    For K As Integer = 0 To Items.Count - 1
                        Items(K).Enabled = Was(K)
                    Next
                    Forms.Main.WindowState = FormWindowState.Normal
                    Forms.Main.Enabled = True
                End Try
            End Sub)
    End Sub

    ' Menu rights for user 1, saved twice in design mode with nothing unticked: every right stays given.
    ' Κάρτα Εργασίας's two items, left also in Έντυπα/Βεβαιώσεις under Mono, were stored as 0.
    <Fact>
    Public Sub TwoSavesKeepEveryRightNotUnticked()
        Run(Sub()
                For J As Integer = 0 To UBound(Param.MnuJobs, 2)
                    Param.MnuJobs(1, J) = 1
                Next
                AnswerForm = Function(D As Form)
                                 If D.Text <> "Επιλογή Χρήστη" Then Return False
                                 D.Controls.OfType(Of TextBox)().Single().Text = "1"
                                 D.Controls.OfType(Of Button)().First(Function(B) B.Text = "OK").PerformClick()
                                 Return True
                             End Function
                Try
                    For I As Integer = 1 To 2
                        ProgramMenu(511)
                        Forms.Main.Exodos()
                    Next
                    Assert.Empty(Enumerable.Range(0, UBound(Param.MnuJobs, 2) + 1).Where(Function(J) Param.MnuJobs(1, J) <> 1))
                Finally
                    MnuDezine = False : Suser = 9
                End Try
            End Sub)
    End Sub
End Class
