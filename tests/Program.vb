' The tests share the program's state (its modules, forms and database), so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' How the tests reach the program. Every call runs on one thread, as the program runs on its UI
''' thread (its default form instances are per thread). That thread works in the Greek culture the
''' program is written for (decimal comma, dd/MM/yyyy). The message boxes and other modal dialogs
''' the program opens are answered with <see cref="AnswerForm"/> and their texts kept in
''' <see cref="Shown"/>. Before the first call the shipped data beside the program is restored from
''' the build's pristine copies and the program is started by showing Main (Main_Load: LoadAppl,
''' Connect ...), then given what the login gives it: the user and the working date's Params.
''' </summary>
Public Module Prog
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private UiThread As Thread
    ' Set when the program did not start or its thread stopped returning: later tests fail at once.
    Private Broken As Exception

    ''' <summary>
    ''' The texts of the message boxes shown (each answered Yes, or OK), the modal forms opened
    ''' (cancelled) and the exceptions let out during the current Run.
    ''' </summary>
    Public ReadOnly Shown As New List(Of String)

    ''' <summary>
    ''' For the current Run only: a test's own answer to the modal forms the program opens. When it
    ''' returns True the form was answered by it, and is neither cancelled nor kept in Shown.
    ''' </summary>
    Public AnswerForm As Func(Of Form, Boolean)

    ''' <summary>The program's folder: where it reads Appl.Bt and MisAna.Mdb.</summary>
    Public ReadOnly Property ProgDir As String
        Get
            Return Global.Norneto.My.MyProject.Application.Info.DirectoryPath
        End Get
    End Property

    ''' <summary>The program's default form instances (Main, LbCompDt ...), as its own code names them.</summary>
    Friend ReadOnly Property Forms As Global.Norneto.My.MyProject.MyForms
        Get
            Return Global.Norneto.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs Body on the program's thread and rethrows what it throws.</summary>
    Public Sub Run(ByVal Body As Action)
        SyncLock Work
            If UiThread Is Nothing Then
                UiThread = New Thread(AddressOf Loop_) With {.IsBackground = True}
                UiThread.SetApartmentState(ApartmentState.STA)
                UiThread.Start()
                Try
                    Call_(AddressOf Start)
                Catch Ex As Exception
                    Broken = Ex
                End Try
            End If
            If Broken IsNot Nothing Then Throw New InvalidOperationException("The program is not usable.", Broken)
            Call_(Sub()
                      Shown.Clear()
                      AnswerForm = Nothing
                      Try
                          Body()
                          Application.DoEvents()
                      Finally
                          ' What a test opened is closed, so the next one starts from Main alone.
                          For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
                              If Not TypeOf F Is Main Then F.Close()
                          Next
                      End Try
                  End Sub)
        End SyncLock
    End Sub

    Private Sub Call_(ByVal Body As Action)
        Dim Failure As Exception = Nothing
        Using Done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Try
                             Body()
                         Catch Ex As Exception
                             Failure = Ex
                         End Try
                         Done.Set()
                     End Sub)
            If Not Done.Wait(TimeSpan.FromMinutes(3)) Then
                Broken = New TimeoutException("The program did not return.")
                Throw Broken
            End If
        End Using
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    Private Sub Loop_()
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("el-GR")
        ' An exception a handler lets out is kept and the program goes on, as after Continue in the
        ' dialog Windows shows (Mono, with no handler, would end the message loops).
        AddHandler Application.ThreadException, Sub(S, E) Shown.Add("Unhandled " & E.Exception.GetType().Name & ": " & E.Exception.Message)
        Dim Closer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler Closer.Tick, AddressOf CloseDialogs
        Closer.Start()
        For Each Job As Action In Work.GetConsumingEnumerable()
            Job()
        Next
    End Sub

    ' The modal forms the last tick saw.
    Private Seen As New List(Of Form)

    ' Runs inside the modal loop of a dialog the program opened. Mono's message box keeps its text
    ' in msgbox_text. A dialog is answered from the tick after the one that first saw it, as a user
    ' answers one once it is up: the timers its opening started (the browser's page load) have run.
    ' What an answer throws (a form the same tick closed, say) is kept like the program's own: out of
    ' a Tick, Mono's timer would never fire again and the next dialog would wait.
    Private Sub CloseDialogs(ByVal Sender As Object, ByVal E As EventArgs)
        Dim Modal As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(F) F.Modal).ToList()
        For Each F As Form In Modal
            Try
                If Not Seen.Contains(F) Then Continue For
                If AnswerForm IsNot Nothing AndAlso AnswerForm(F) Then Continue For
                Dim Text As Reflection.FieldInfo = F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                If Text IsNot Nothing Then
                    Shown.Add(CStr(Text.GetValue(F)))
                    F.DialogResult = DialogResult.Yes
                Else
                    Shown.Add(F.Name & ": " & F.Text)
                    F.DialogResult = DialogResult.Cancel
                End If
            Catch Ex As Exception
                Shown.Add("Unhandled " & Ex.GetType().Name & ": " & Ex.Message)
            End Try
        Next
        Seen = Modal
    End Sub

    Private Sub Start()
        If Not String.Equals(ProgDir, Path.GetDirectoryName(GetType(Prog).Assembly.Location), StringComparison.Ordinal) Then
            Throw New InvalidOperationException("The program's folder is " & ProgDir & ", not the tests' folder.")
        End If
        Restore("MisAna.Mdb")
        Restore("Appl.Bt")
        Restore("Param.Bt")
        ' Main_Load starts the program. Main_Activated's login is left out: cancelled, it ends the process.
        Forms.Main.HasFormBeenActivatedOnce = True
        Global.Norneto.My.MyApplication.KeepActiveControls(Forms.Main)
        Global.Norneto.My.MyApplication.UseWindowsGreek()
        Forms.Main.Show()
        If MisCon.State <> ADODB.ObjectStateEnum.adStateOpen Or Shown.Count > 0 Then Throw New InvalidOperationException("Main_Load failed: " & String.Join(" | ", Shown))
        ' What the login then does for the administrator while no password is set, with the
        ' working date typed as 15/03/2022 (a year the shipped Params and the forms' year lists have).
        Suser = 9
        Sdate = #3/15/2022#
        Lbprog.LoadParam(Year(Sdate))
    End Sub

    ''' <summary>Copies the build's pristine copy of a shipped file over the one beside the program.</summary>
    Public Sub Restore(ByVal Name As String)
        ' tests/bin/<Configuration>/net48 -> src/obj/<Configuration>/net48/data
        Dim Config As String = Path.GetFileName(Path.GetDirectoryName(ProgDir))
        Dim Pristine As String = Path.GetFullPath(Path.Combine(ProgDir, "..", "..", "..", "..", "src", "obj", Config, "net48", "data", Name))
        File.Copy(Pristine, Path.Combine(ProgDir, Name), True)
    End Sub

    ''' <summary>
    ''' Runs Lbmodule.LoadParam as the start does. It marks Mult.Bt as not open, as at a start; in
    ''' this session it stays open (file 99), and the next login (OpenMulti) would end the program
    ''' opening it again, so the mark is kept.
    ''' </summary>
    Public Sub LoadParamKeepingMult()
        Dim Opened As Reflection.FieldInfo = GetType(Lbmodule).GetField("MultOpened", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Dim Was As Object = Opened.GetValue(Nothing)
        Lbmodule.LoadParam()
        Opened.SetValue(Nothing, Was)
    End Sub

    ''' <summary>Types Text into a control of a shown form as a user does: enter it, type, leave it.</summary>
    Public Sub TypeInto(ByVal Frm As ContainerControl, ByVal Ctl As Control, ByVal Text As String)
        Frm.ActiveControl = Ctl
        Ctl.Text = Text
        Frm.ActiveControl = Nothing
    End Sub

    ''' <summary>Presses Key on a shown form whose KeyPreview is on: its KeyDown handler gets it first.</summary>
    Public Sub Press(ByVal Frm As Form, ByVal Key As Keys)
        Raise(Frm, "OnKeyDown", New KeyEventArgs(Key))
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a control that has no PerformClick (a picture) as a user does.</summary>
    Public Sub ClickOn(ByVal Ctl As Control)
        Raise(Ctl, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Raises a control's own event through its On... method, as the user's input does.</summary>
    Public Sub Raise(ByVal Ctl As Control, ByVal Method As String, ByVal E As EventArgs)
        GetType(Control).GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ctl, {E})
    End Sub

    ''' <summary>A field (PrtLines, PrtKeys, PrtCount ...) of the one print preview (Lbprint) open.</summary>
    Public Function Preview(ByVal Field As String) As Object
        Dim P As Lbprint = Application.OpenForms.OfType(Of Lbprint)().Single()
        Return GetType(Lbprint).GetField(Field, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(P)
    End Function

    ''' <summary>The first column of the first row a query returns through the program's connection.</summary>
    Public Function Scalar(ByVal Sql As String) As Object
        Dim Rs As New ADODB.Recordset
        Rs.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        Try
            Return If(Rs.RecordCount > 0, Rs.Fields(0).Value, Nothing)
        Finally
            Rs.Close()
        End Try
    End Function
End Module
