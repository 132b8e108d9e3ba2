Option Strict Off
Option Explicit On
Imports ADODB
Partial Module ConvMis

    ''' <summary>
    ''' Moves the stored program version forward one release at a time until it reaches ProgVer. It
    ''' runs every conversion step the database is missing, then checks the stored serial and data
    ''' version. Each If below reads the value that the If above it may have just set. A database
    ''' several releases behind therefore passes through every later step in one call. The blocks
    ''' must stay in ascending order: a step placed above the block that produces its version would
    ''' never run.
    ''' </summary>
    Public Sub CheckConvert()

        ' Opened only after the whole chain, to read GenParam once.
        Dim rs3 As New ADODB.Recordset

        ' The End statements below terminate the process directly and never pass through this
        ' handler. Errors raised by a ConvNNN call, a Trans call or an Execute jump to the label
        ' at the end of the sub.
        On Error GoTo CheckConv_err

        ' With no open connection there is no application database to convert, so the method
        ' returns before touching anything.
        If MisCon.State = ADODB.ObjectStateEnum.adStateClosed Then Exit Sub

        ' A connection pointing at "master" is not an application database, and nothing is
        ' converted or checked there.
        If MisCon.DefaultDatabase = "master" Then Exit Sub

        ' Both timers stop before any step runs, so no Tick is raised while the database is being
        ' converted. The early returns above happen before this point and leave the timers as they
        ' were.
        Main.IntTmr0.Enabled = False
        ' The timers stay off on every path that ends the process: a No answer, a serial or
        ' version failure, and the error handler all reach End without turning them back on. Only
        ' the success path near the end re-enables them.
        Main.StTmr.Enabled = False

        ' ShowMess decides whether the next converting step asks first. Starting True means the
        ' first such step in this call asks. A Yes then covers all the others. Rename-only and
        ' stamp-only steps never ask.
        ShowMess = True

        ' Versions are compared as text, not as numbers. That orders them correctly only while
        ' each value has one digit, a dot and two digits. "3.5" sorts below "3.50" and misses this
        ' range, and "10.00" sorts below "3.50" because '1' comes before '3'. Every range test in
        ' this method relies on that fixed shape. Here any value from "3.50" to "3.61" goes
        ' straight to "3.62", so those releases share the Conv362 step and skip nothing else.
        If Appl.PrgVer >= "3.50" And Appl.PrgVer <= "3.61" Then Appl.PrgVer = "3.62"
        ' A stored value below "3.50", such as "3.49", matches neither the range above, nor this
        ' test, nor any later one. It is left unchanged and reaches the final comparison with
        ' ProgVer exactly as it was read.
        If Appl.PrgVer = "3.62" Then
            ' ShowMess is not a local of this sub, but it is reset to True at the start of every
            ' call. A False left over from an earlier call therefore cannot suppress the first
            ' prompt of this one.
            If ShowMess = True Then
                ' The warning is a Critical Yes/No box with No as the default button, so Enter
                ' declines. Choosing No runs End, which stops the process at once: this step and
                ' all later ones are skipped. Steps already run in this call are not undone here.
                ' That includes renames and GenParam stamps made before the first step that asks.
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ' Cleared right after the first answer, so later steps in this call run without asking
            ' again.
            ShowMess = False
            ' The chain continues only if Conv362 leaves Appl.PrgVer at a value that a later If
            ' tests. If a conversion step left the version unchanged, no block below would match.
            ' The test at the end would then find it unequal to ProgVer and close the program. The
            ' same holds for every ConvNNN call below.
            Conv362()
        End If
        ' Releases with no data changes are only renamed. "3.63" becomes "3.64", then "3.65", then
        ' "3.66" on consecutive lines, and reaches Conv366 in the same call. No warning is shown
        ' for these renames.
        If Appl.PrgVer = "3.63" Then Appl.PrgVer = "3.64"
        ' Each rename reads the value the line above may have just written, so the order matters.
        ' If these three lines were reversed, a stored "3.63" would stop at "3.64" and match
        ' nothing further down the chain.
        If Appl.PrgVer = "3.64" Then Appl.PrgVer = "3.65"
        ' After this line, a database stored at "3.63", "3.64", "3.65" or "3.66" holds "3.66" in
        ' every case.
        If Appl.PrgVer = "3.65" Then Appl.PrgVer = "3.66"
        ' This block is reached by databases stored at "3.63" to "3.66". It is also reached by a
        ' "3.62" database whose Conv362 leaves one of those values. In that second case ShowMess
        ' is already False, so Conv366 runs without a second prompt.
        If Appl.PrgVer = "3.66" Then
            If ShowMess = True Then
                ' For a database stored at "3.63" to "3.66" this is the first prompt of the call,
                ' because the renames above never ask. For one coming from Conv362 the prompt is
                ' skipped.
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            ' Whatever Conv366 leaves in Appl.PrgVer is what the next If sees. A "3.67" goes
            ' through the rename to "3.68", while a "3.68" skips that rename and enters the
            ' Conv368 block directly.
            Conv366()
        End If
        ' A stored "3.67" has no conversion step of its own. It joins the "3.68" path here and so
        ' never runs Conv366.
        If Appl.PrgVer = "3.67" Then Appl.PrgVer = "3.68"
        If Appl.PrgVer = "3.68" Then
            If ShowMess = True Then
                ' The prompt wording is repeated inline in each prompted block rather than shared,
                ' so any change to it has to be made in every copy. The "5.92" block carries an
                ' extra line of its own.
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            ' Conv368 is followed directly by the "3.69" test with no rename in between. The chain
            ' continues only if Conv368 writes "3.69" or a value that a block further down
            ' matches.
            Conv368()
        End If
        ' No rename produces "3.69". This block is entered only by a stored "3.69" or by the value
        ' Conv368 leaves.
        If Appl.PrgVer = "3.69" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv369()
        End If
        ' A stored "3.70" is moved to "3.71" here, so it starts at Conv371 and skips Conv369.
        If Appl.PrgVer = "3.70" Then Appl.PrgVer = "3.71"
        If Appl.PrgVer = "3.71" Then
            If ShowMess = True Then
                ' The answer is not kept anywhere. Its only lasting effect is that ShowMess turns
                ' False just below, which silences every later prompt in this call.
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv371()
        End If
        If Appl.PrgVer = "3.72" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv372()
        End If
        ' Unlike the ConvNNN blocks, this block advances the version itself, after running
        ' TransKadEid.
        If Appl.PrgVer = "3.73" Then
            ' TransKadEid runs before the version moves to "3.74". There is no warning and
            ' ShowMess is not cleared, so the next converting step still asks.
            TransKadEid()
            ' This line is set only after TransKadEid returns. If TransKadEid raises, control
            ' jumps to CheckConv_err first, so the move to "3.74" never happens in that call.
            Appl.PrgVer = "3.74"
        End If
        ' These six renames run back to back. A database at any value from "3.74" to "3.79"
        ' reaches "3.80" within these lines, and a stored "3.73" arrives here too, straight after
        ' TransKadEid.
        If Appl.PrgVer = "3.74" Then Appl.PrgVer = "3.75"
        If Appl.PrgVer = "3.75" Then Appl.PrgVer = "3.76"
        If Appl.PrgVer = "3.76" Then Appl.PrgVer = "3.77"
        If Appl.PrgVer = "3.77" Then Appl.PrgVer = "3.78"
        If Appl.PrgVer = "3.78" Then Appl.PrgVer = "3.79"
        If Appl.PrgVer = "3.79" Then Appl.PrgVer = "3.80"

        ' A database stored at "3.73" sees its first prompt here, after TransKadEid has already
        ' changed the data. Answering No at this point ends the process with those changes kept.
        If Appl.PrgVer = "3.80" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            ' Conv380 is reached from every stored value from "3.73" to "3.80", and only its
            ' result decides whether the "3.81" block runs next.
            Conv380()
        End If
        ' Only an exact "3.81" enters here: either stored that way, or left by Conv380.
        If Appl.PrgVer = "3.81" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv381()
        End If
        ' The three renames carry "3.82", "3.83" and "3.84" on to "3.85", since those releases
        ' have no data step of their own.
        If Appl.PrgVer = "3.82" Then Appl.PrgVer = "3.83"
        If Appl.PrgVer = "3.83" Then Appl.PrgVer = "3.84"
        If Appl.PrgVer = "3.84" Then Appl.PrgVer = "3.85"
        If Appl.PrgVer = "3.85" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            ' Conv385 is reached from any stored value from "3.82" to "3.85". The "3.86" test that
            ' follows accepts only that exact value.
            Conv385()
        End If
        If Appl.PrgVer = "3.86" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv386()
        End If
        ' A stored "3.87" is moved onto the "3.88" path, so it never runs Conv386.
        If Appl.PrgVer = "3.87" Then Appl.PrgVer = "3.88"
        If Appl.PrgVer = "3.88" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv388()
        End If
        If Appl.PrgVer = "3.89" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv389()
        End If
        If Appl.PrgVer = "3.90" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv390()
        End If
        ' "3.91" and "3.92" are renamed up to "3.93" and share Conv393.
        If Appl.PrgVer = "3.91" Then Appl.PrgVer = "3.92"
        If Appl.PrgVer = "3.92" Then Appl.PrgVer = "3.93"
        If Appl.PrgVer = "3.93" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            ' Conv393 is reached from "3.91" to "3.93". Whatever it leaves is checked next by the
            ' "3.94" rename and then by the "3.95" block.
            Conv393()
        End If
        ' A stored "3.94" joins the "3.95" path and never runs Conv393.
        If Appl.PrgVer = "3.94" Then Appl.PrgVer = "3.95"
        If Appl.PrgVer = "3.95" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv395()
        End If
        If Appl.PrgVer = "3.96" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            ' Conv396 runs just before the "3.97" to "4.04" range test. Any value it leaves inside
            ' that range is folded to "4.04" and goes on to Conv404 in the same call.
            Conv396()
        End If
        ' Any value from "3.97" through "4.04" is set to "4.04", so those releases all run Conv404
        ' and nothing in between.
        If Appl.PrgVer >= "3.97" And Appl.PrgVer <= "4.04" Then Appl.PrgVer = "4.04"
        ' Because the range above is tested as text, values of an unusual shape inside it are also
        ' moved to "4.04". For example, "4.0" and "4" both sort between "3.97" and "4.04", so both
        ' are treated here as "4.04".
        If Appl.PrgVer = "4.04" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv404()
        End If
        ' "4.05" and "4.06" are renamed onto "4.07".
        If Appl.PrgVer = "4.05" Then Appl.PrgVer = "4.06"
        If Appl.PrgVer = "4.06" Then Appl.PrgVer = "4.07"
        If Appl.PrgVer = "4.07" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv407()
        End If
        ' Only an exact "4.08" enters here; no rename leads into it.
        If Appl.PrgVer = "4.08" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv408()
        End If
        ' A stored "4.09" joins at "4.10" and so never runs Conv408.
        If Appl.PrgVer = "4.09" Then Appl.PrgVer = "4.10"
        If Appl.PrgVer = "4.10" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv410()
        End If
        ' From here on the renames use multi-line If blocks. They behave exactly like the one-line
        ' form, each testing the value the block above may have set.
        If Appl.PrgVer = "4.11" Then
            Appl.PrgVer = "4.12"
        End If
        If Appl.PrgVer = "4.12" Then
            Appl.PrgVer = "4.13"
        End If
        If Appl.PrgVer = "4.13" Then
            Appl.PrgVer = "4.14"
        End If
        If Appl.PrgVer = "4.14" Then
            Appl.PrgVer = "4.15"
        End If
        If Appl.PrgVer = "4.15" Then
            Appl.PrgVer = "4.16"
        End If
        ' This block is reached from any stored value from "4.11" to "4.16" through the renames
        ' above. For example, "4.11" steps through "4.12", "4.13", "4.14" and "4.15" before it
        ' matches here.
        If Appl.PrgVer = "4.16" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv416()
        End If
        ' "4.17" and "4.18" skip ahead to "4.19", so a database at "4.17" never runs Conv416.
        If Appl.PrgVer = "4.17" Then
            Appl.PrgVer = "4.18"
        End If
        If Appl.PrgVer = "4.18" Then
            Appl.PrgVer = "4.19"
        End If
        If Appl.PrgVer = "4.19" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv419()
        End If
        ' "4.20" and "4.21" are carried to "4.22" with no data step.
        If Appl.PrgVer = "4.20" Then
            Appl.PrgVer = "4.21"
        End If
        If Appl.PrgVer = "4.21" Then
            Appl.PrgVer = "4.22"
        End If
        If Appl.PrgVer = "4.22" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv422()
        End If
        ' "4.23" to "4.26" pass through four renames to reach "4.27" and Conv427.
        If Appl.PrgVer = "4.23" Then
            Appl.PrgVer = "4.24"
        End If
        If Appl.PrgVer = "4.24" Then
            Appl.PrgVer = "4.25"
        End If
        If Appl.PrgVer = "4.25" Then
            Appl.PrgVer = "4.26"
        End If
        If Appl.PrgVer = "4.26" Then
            Appl.PrgVer = "4.27"
        End If
        If Appl.PrgVer = "4.27" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv427()
        End If
        ' "4.28" and "4.29" are renamed onto "4.30".
        If Appl.PrgVer = "4.28" Then
            Appl.PrgVer = "4.29"
        End If
        If Appl.PrgVer = "4.29" Then
            Appl.PrgVer = "4.30"
        End If
        If Appl.PrgVer = "4.30" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv430()
        End If
        ' "4.31" to "4.35" are carried by five renames to "4.36".
        If Appl.PrgVer = "4.31" Then
            Appl.PrgVer = "4.32"
        End If
        If Appl.PrgVer = "4.32" Then
            Appl.PrgVer = "4.33"
        End If
        If Appl.PrgVer = "4.33" Then
            Appl.PrgVer = "4.34"
        End If
        If Appl.PrgVer = "4.34" Then
            Appl.PrgVer = "4.35"
        End If
        If Appl.PrgVer = "4.35" Then
            Appl.PrgVer = "4.36"
        End If
        If Appl.PrgVer = "4.36" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv436()
        End If
        ' A database at "4.36" is asked once, at Conv436. If Conv436 leaves "4.37", it then runs
        ' Conv437 here without another prompt.
        If Appl.PrgVer = "4.37" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv437()
        End If
        ' "4.38" to "4.41" are renamed up to "4.42".
        If Appl.PrgVer = "4.38" Then
            Appl.PrgVer = "4.39"
        End If
        If Appl.PrgVer = "4.39" Then
            Appl.PrgVer = "4.40"
        End If
        If Appl.PrgVer = "4.40" Then
            Appl.PrgVer = "4.41"
        End If
        If Appl.PrgVer = "4.41" Then
            Appl.PrgVer = "4.42"
        End If
        If Appl.PrgVer = "4.42" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv442()
        End If
        ' "4.43" to "4.45" are renamed up to "4.46".
        If Appl.PrgVer = "4.43" Then
            Appl.PrgVer = "4.44"
        End If
        If Appl.PrgVer = "4.44" Then
            Appl.PrgVer = "4.45"
        End If
        If Appl.PrgVer = "4.45" Then
            Appl.PrgVer = "4.46"
        End If
        If Appl.PrgVer = "4.46" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv446()
        End If
        ' "4.47" and "4.48" are renamed onto "4.49".
        If Appl.PrgVer = "4.47" Then
            Appl.PrgVer = "4.48"
        End If
        If Appl.PrgVer = "4.48" Then
            Appl.PrgVer = "4.49"
        End If
        If Appl.PrgVer = "4.49" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv449()
        End If
        ' "4.49" to "4.52" each have their own prompted block with no renames between them. The
        ' chain passes through these four blocks only if each step leaves exactly the next value.
        If Appl.PrgVer = "4.50" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv450()
        End If
        If Appl.PrgVer = "4.51" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv451()
        End If
        If Appl.PrgVer = "4.52" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv452()
        End If
        ' "4.53" and "4.54" are renamed onto "4.55".
        If Appl.PrgVer = "4.53" Then
            Appl.PrgVer = "4.54"
        End If
        If Appl.PrgVer = "4.54" Then
            Appl.PrgVer = "4.55"
        End If
        If Appl.PrgVer = "4.55" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv455()
        End If
        If Appl.PrgVer = "4.56" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv456()
        End If
        ' "4.57" to "4.60" pass through four renames to "4.61".
        If Appl.PrgVer = "4.57" Then
            Appl.PrgVer = "4.58"
        End If
        If Appl.PrgVer = "4.58" Then
            Appl.PrgVer = "4.59"
        End If
        If Appl.PrgVer = "4.59" Then
            Appl.PrgVer = "4.60"
        End If
        If Appl.PrgVer = "4.60" Then
            Appl.PrgVer = "4.61"
        End If
        If Appl.PrgVer = "4.61" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv461()
        End If
        ' A stored "4.62" joins the "4.63" path and never runs Conv461.
        If Appl.PrgVer = "4.62" Then
            Appl.PrgVer = "4.63"
        End If
        If Appl.PrgVer = "4.63" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv463()
        End If
        ' "4.64" and "4.65" are renamed onto "4.66".
        If Appl.PrgVer = "4.64" Then
            Appl.PrgVer = "4.65"
        End If
        If Appl.PrgVer = "4.65" Then
            Appl.PrgVer = "4.66"
        End If
        If Appl.PrgVer = "4.66" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv466()
        End If
        ' "4.66" to "4.71" are six prompted blocks in a row. Once one of them has asked, the rest
        ' run without asking, each taking whatever value the step before it leaves.
        If Appl.PrgVer = "4.67" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv467()
        End If
        If Appl.PrgVer = "4.68" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv468()
        End If
        If Appl.PrgVer = "4.69" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv469()
        End If
        If Appl.PrgVer = "4.70" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv470()
        End If
        If Appl.PrgVer = "4.71" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv471()
        End If
        ' A stored "4.72" is moved to "4.73" and never runs Conv471.
        If Appl.PrgVer = "4.72" Then
            Appl.PrgVer = "4.73"
        End If
        If Appl.PrgVer = "4.73" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv473()
        End If
        ' "4.74" to "4.76" are renamed up to "4.77".
        If Appl.PrgVer = "4.74" Then
            Appl.PrgVer = "4.75"
        End If
        If Appl.PrgVer = "4.75" Then
            Appl.PrgVer = "4.76"
        End If
        If Appl.PrgVer = "4.76" Then
            Appl.PrgVer = "4.77"
        End If
        If Appl.PrgVer = "4.77" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv477()
        End If
        If Appl.PrgVer = "4.78" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv478()
        End If
        ' "4.79" is renamed onto "4.80".
        If Appl.PrgVer = "4.79" Then
            Appl.PrgVer = "4.80"
        End If
        If Appl.PrgVer = "4.80" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv480()
        End If
        If Appl.PrgVer = "4.81" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv481()
        End If
        ' "4.82" and "4.83" are carried to "4.84".
        If Appl.PrgVer = "4.82" Then
            Appl.PrgVer = "4.83"
        End If
        If Appl.PrgVer = "4.83" Then
            Appl.PrgVer = "4.84"
        End If
        If Appl.PrgVer = "4.84" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv484()
        End If
        ' "4.85" and "4.86" are carried to "4.87".
        If Appl.PrgVer = "4.85" Then
            Appl.PrgVer = "4.86"
        End If
        If Appl.PrgVer = "4.86" Then
            Appl.PrgVer = "4.87"
        End If
        If Appl.PrgVer = "4.87" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv487()
        End If
        If Appl.PrgVer = "4.88" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv488()
        End If
        ' "4.89" is renamed onto "4.90".
        If Appl.PrgVer = "4.89" Then
            Appl.PrgVer = "4.90"
        End If
        If Appl.PrgVer = "4.90" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv490()
        End If
        If Appl.PrgVer = "4.91" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv491()
        End If
        ' "4.92" to "4.97" pass through six renames to reach "4.98" and Conv498.
        If Appl.PrgVer = "4.92" Then
            Appl.PrgVer = "4.93"
        End If
        If Appl.PrgVer = "4.93" Then
            Appl.PrgVer = "4.94"
        End If
        If Appl.PrgVer = "4.94" Then
            Appl.PrgVer = "4.95"
        End If
        If Appl.PrgVer = "4.95" Then
            Appl.PrgVer = "4.96"
        End If
        If Appl.PrgVer = "4.96" Then
            Appl.PrgVer = "4.97"
        End If
        If Appl.PrgVer = "4.97" Then
            Appl.PrgVer = "4.98"
        End If
        If Appl.PrgVer = "4.98" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv498()
        End If
        If Appl.PrgVer = "4.99" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv499()
        End If
        ' The text comparison still orders correctly across the change of leading digit: "4.99" is
        ' below "5.00" because '4' sorts before '5' in the first character.
        If Appl.PrgVer = "5.00" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv500()
        End If
        ' "5.01" is renamed onto "5.02".
        If Appl.PrgVer = "5.01" Then
            Appl.PrgVer = "5.02"
        End If
        If Appl.PrgVer = "5.02" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv502()
        End If
        ' "5.03" to "5.05" are renamed up to "5.06".
        If Appl.PrgVer = "5.03" Then
            Appl.PrgVer = "5.04"
        End If
        If Appl.PrgVer = "5.04" Then
            Appl.PrgVer = "5.05"
        End If
        If Appl.PrgVer = "5.05" Then
            Appl.PrgVer = "5.06"
        End If
        If Appl.PrgVer = "5.06" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv506()
        End If
        If Appl.PrgVer = "5.07" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv507()
        End If
        ' "5.08" is renamed onto "5.09".
        If Appl.PrgVer = "5.08" Then
            Appl.PrgVer = "5.09"
        End If
        If Appl.PrgVer = "5.09" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv509()
        End If
        ' "5.10" to "5.13" are carried by four renames to "5.14".
        If Appl.PrgVer = "5.10" Then
            Appl.PrgVer = "5.11"
        End If
        If Appl.PrgVer = "5.11" Then
            Appl.PrgVer = "5.12"
        End If
        If Appl.PrgVer = "5.12" Then
            Appl.PrgVer = "5.13"
        End If
        If Appl.PrgVer = "5.13" Then
            Appl.PrgVer = "5.14"
        End If
        If Appl.PrgVer = "5.14" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv514()
        End If
        If Appl.PrgVer = "5.15" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv515()
        End If
        If Appl.PrgVer = "5.16" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv516()
        End If
        ' "5.17" to "5.19" are renamed up to "5.20".
        If Appl.PrgVer = "5.17" Then
            Appl.PrgVer = "5.18"
        End If
        If Appl.PrgVer = "5.18" Then
            Appl.PrgVer = "5.19"
        End If
        If Appl.PrgVer = "5.19" Then
            Appl.PrgVer = "5.20"
        End If
        If Appl.PrgVer = "5.20" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv520()
        End If
        If Appl.PrgVer = "5.21" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv521()
        End If
        ' "5.22" to "5.27" pass through six renames to "5.28".
        If Appl.PrgVer = "5.22" Then
            Appl.PrgVer = "5.23"
        End If
        If Appl.PrgVer = "5.23" Then
            Appl.PrgVer = "5.24"
        End If
        If Appl.PrgVer = "5.24" Then
            Appl.PrgVer = "5.25"
        End If
        If Appl.PrgVer = "5.25" Then
            Appl.PrgVer = "5.26"
        End If
        If Appl.PrgVer = "5.26" Then
            Appl.PrgVer = "5.27"
        End If
        If Appl.PrgVer = "5.27" Then
            Appl.PrgVer = "5.28"
        End If
        If Appl.PrgVer = "5.28" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv528()
        End If
        If Appl.PrgVer = "5.29" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv529()
        End If
        ' "5.30" to "5.37" have no step of their own and go straight to "5.38" for Conv538.
        If Appl.PrgVer >= "5.30" And Appl.PrgVer <= "5.37" Then Appl.PrgVer = "5.38"
        ' The range test just above catches "5.30" to "5.37". A "5.29" database falls into it only
        ' if Conv529 leaves a value in that range.
        If Appl.PrgVer = "5.38" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv538()
        End If
        If Appl.PrgVer = "5.39" Then
            ' Steps from here on also stamp GenParam. DbVer gets the literal "7.94" and PrSerNo
            ' gets the last five characters of the serial. The check at the end compares the
            ' stored DbVer with ProgVer, so the program opens only while this literal equals
            ' ProgVer. Every copy of this statement below, and the one for a blank DbVer, carries
            ' the same literal, so they all have to change together. The statement has no Where
            ' clause, so every GenParam row gets the same values. Replace doubles each single
            ' quote so a quote in the serial stays inside the SQL string: a tail of 12'45 is sent
            ' as '12''45'. Right returns the whole serial when it is shorter than five characters.
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            ' The stamp above has already been written when this assignment runs. If the next
            ' prompt, at "5.40", is the first of the call and the answer is No, the process ends
            ' with GenParam already holding DbVer "7.94" and the new PrSerNo.
            Appl.PrgVer = "5.40"
        End If
        If Appl.PrgVer = "5.40" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv540()
        End If
        If Appl.PrgVer = "5.41" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv541()
        End If
        ' This block writes the same stamp as the "5.39" block, for a stored "5.42" or for a value
        ' left by Conv541, before the version moves to "5.43".
        If Appl.PrgVer = "5.42" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "5.43"
        End If
        If Appl.PrgVer = "5.43" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv543()
        End If
        ' The range blocks below collapse releases that have no step of their own onto the next
        ' converting release, stamping GenParam on the way. Here "5.44" to "5.46" become "5.47".
        If Appl.PrgVer >= "5.44" And Appl.PrgVer <= "5.46" Then
            ' Every release in the range gets one identical stamp. After this block it makes no
            ' difference whether "5.44", "5.45" or "5.46" was stored.
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "5.47"
        End If
        If Appl.PrgVer = "5.47" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv547()
        End If
        ' "5.48" through "5.50" are set to "5.50", not to the following release. A database
        ' already at "5.50" therefore gets the stamp as well before Conv550 runs.
        If Appl.PrgVer >= "5.48" And Appl.PrgVer <= "5.50" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "5.50"
        End If
        If Appl.PrgVer = "5.50" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv550()
        End If
        ' "5.51" to "5.53" are stamped and moved to "5.54".
        If Appl.PrgVer >= "5.51" And Appl.PrgVer <= "5.53" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "5.54"
        End If
        If Appl.PrgVer = "5.54" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv554()
        End If
        ' This block handles a single value: only "5.55" is stamped and moved here. "5.56" itself
        ' is handled by Conv556 below.
        If Appl.PrgVer = "5.55" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "5.56"
        End If
        If Appl.PrgVer = "5.56" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv556()
        End If
        If Appl.PrgVer = "5.57" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "5.58"
        End If
        If Appl.PrgVer = "5.58" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv558()
        End If
        ' This range covers "5.59" to "5.62". A value left by Conv558 inside it lands here as
        ' well.
        If Appl.PrgVer >= "5.59" And Appl.PrgVer <= "5.62" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "5.63"
        End If
        If Appl.PrgVer = "5.63" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv563()
        End If
        ' No stamp runs for a database entering at "5.64". The first stamp it can meet is in the
        ' "5.65" block, and only if Conv564 leaves that value.
        If Appl.PrgVer = "5.64" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv564()
        End If
        If Appl.PrgVer = "5.65" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "5.66"
        End If
        If Appl.PrgVer = "5.66" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv566()
        End If
        ' "5.66" to "5.70" are five prompted blocks in a row with no stamp between them.
        If Appl.PrgVer = "5.67" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv567()
        End If
        If Appl.PrgVer = "5.68" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv568()
        End If
        If Appl.PrgVer = "5.69" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv569()
        End If
        If Appl.PrgVer = "5.70" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv570()
        End If
        ' "5.71" and "5.72" are stamped and moved to "5.73".
        If Appl.PrgVer >= "5.71" And Appl.PrgVer <= "5.72" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "5.73"
        End If
        If Appl.PrgVer = "5.73" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv573()
        End If
        If Appl.PrgVer = "5.74" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv574()
        End If
        ' The range "5.75" to "5.75" matches only "5.75" exactly.
        If Appl.PrgVer >= "5.75" And Appl.PrgVer <= "5.75" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "5.76"
        End If
        ' Like the "3.73" block, this one runs data routines without a prompt. A database stored
        ' at "5.76" is changed by TransIkaSpec, TransKadEid and then TransProgOaed before any
        ' question is shown, because the first prompt it can meet is at "5.78".
        If Appl.PrgVer = "5.76" Then
            ' TransIkaSpec and then TransKadEid run before the stamp and the move to "5.77".
            ' Neither shows the warning or clears ShowMess. TransKadEid also runs in the "3.73"
            ' step, so a database starting below "3.73" runs it twice in one call.
            TransIkaSpec()
            ' Any error in TransIkaSpec or TransKadEid skips the stamp and the version move below,
            ' because control goes straight to CheckConv_err.
            TransKadEid()
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            ' Setting "5.77" here lets the next block run TransProgOaed in the same call.
            Appl.PrgVer = "5.77"
        End If
        If Appl.PrgVer = "5.77" Then
            ' TransProgOaed also runs for "6.50", for "6.57" to "6.66" and in the "7.89" step,
            ' each under its own version test.
            TransProgOaed()
            ' The stamp follows TransProgOaed, so a failure inside TransProgOaed leaves both this
            ' stamp and the move to "5.78" undone for this call.
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "5.78"
        End If
        If Appl.PrgVer = "5.78" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv578()
        End If
        If Appl.PrgVer = "5.79" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv579()
        End If
        ' "5.80" to "5.83" are stamped and moved to "5.84".
        If Appl.PrgVer >= "5.80" And Appl.PrgVer <= "5.83" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "5.84"
        End If
        If Appl.PrgVer = "5.84" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv584()
        End If
        ' "5.85" to "5.89" are stamped and moved to "5.90".
        If Appl.PrgVer >= "5.85" And Appl.PrgVer <= "5.89" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "5.90"
        End If
        If Appl.PrgVer = "5.90" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv590()
        End If
        If Appl.PrgVer = "5.91" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv591()
        End If
        If Appl.PrgVer = "5.92" Then
            If ShowMess = True Then
                ' This message alone adds a line pointing the user to the bottom bar of the
                ' program to follow the conversion's progress.
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας." & vbCrLf & vbCrLf & "ΜΠΟΡΕΙΤΕ ΝΑ ΠΑΡΑΚΟΛΟΥΘΕΙΤΕ ΤΗΝ ΠΡΟΟΔΟ ΤΗΣ ΜΕΤΑΤΡΟΠΗΣ ΣΤΗΝ ΚΑΤΩ ΜΠΑΡΑ ΤΟΥ ΠΡΟΓΡΑΜΜΑΤΟΣ.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            ' Conv592 runs after the longer prompt only when "5.92" is the first prompted step of
            ' the call. Otherwise it runs with no message at all.
            Conv592()
        End If
        If Appl.PrgVer = "5.93" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv593()
        End If
        If Appl.PrgVer = "5.94" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv594()
        End If
        ' Only "5.95" is stamped and moved here. "5.96" goes to its own step.
        If Appl.PrgVer = "5.95" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "5.96"
        End If
        If Appl.PrgVer = "5.96" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv596()
        End If
        If Appl.PrgVer = "5.97" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv597()
        End If
        If Appl.PrgVer = "5.98" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv598()
        End If
        ' "5.99" to "6.02" need no step of their own; they are stamped and moved to "6.03".
        If Appl.PrgVer >= "5.99" And Appl.PrgVer <= "6.02" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "6.03"
        End If
        If Appl.PrgVer = "6.03" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv603()
        End If
        ' "6.04" and "6.05" share this block. A "6.04" here may be either stored or left by
        ' Conv603.
        If Appl.PrgVer >= "6.04" And Appl.PrgVer <= "6.05" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "6.06"
        End If
        If Appl.PrgVer = "6.06" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv606()
        End If
        ' "6.07" to "6.17" are stamped and moved to "6.18" for Conv618.
        If Appl.PrgVer >= "6.07" And Appl.PrgVer <= "6.17" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "6.18"
        End If
        If Appl.PrgVer = "6.18" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv618()
        End If
        ' "6.19" to "6.24" are stamped and moved to "6.25".
        If Appl.PrgVer >= "6.19" And Appl.PrgVer <= "6.24" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "6.25"
        End If
        If Appl.PrgVer = "6.25" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv625()
        End If
        ' "6.26" to "6.39" are stamped and moved to "6.40" for Conv640.
        If Appl.PrgVer >= "6.26" And Appl.PrgVer <= "6.39" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "6.40"
        End If
        If Appl.PrgVer = "6.40" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv640()
        End If
        ' "6.41" to "6.45" are moved to "6.46". The next test also accepts "6.47", which this
        ' range does not cover.
        If Appl.PrgVer >= "6.41" And Appl.PrgVer <= "6.45" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "6.46"
        End If
        ' A database at either "6.46" or "6.47" runs Conv646.
        If Appl.PrgVer = "6.46" Or Appl.PrgVer = "6.47" Then
            ' For a stored "6.47", Appl.PrgVer still holds "6.47" when Conv646 is called, because
            ' nothing renames it first.
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv646()
        End If
        If Appl.PrgVer >= "6.48" And Appl.PrgVer <= "6.54" Then
            ' Inside the "6.48" to "6.54" range, only a database at exactly "6.50" runs
            ' TransProgOaed; the others get only the stamp.
            If Appl.PrgVer = "6.50" Then TransProgOaed()
            ' This stamp is written for every value in the range, including "6.50" after
            ' TransProgOaed has run.
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            ' If Conv655 and Conv656 later leave a value from "6.57" to "6.66", TransProgOaed runs
            ' again in the block after. A database starting at "6.50" can therefore pass through
            ' it more than once in a single call.
            Appl.PrgVer = "6.55"
        End If
        If Appl.PrgVer = "6.55" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv655()
        End If
        If Appl.PrgVer = "6.56" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv656()
        End If
        If Appl.PrgVer >= "6.57" And Appl.PrgVer <= "6.70" Then
            ' Within "6.57" to "6.70", TransProgOaed runs only up to "6.66"; "6.67" to "6.70" get
            ' only the stamp. The inner test sees the version before it is overwritten with
            ' "6.71".
            If Appl.PrgVer <= "6.66" Then TransProgOaed()
            ' Example: a stored "6.60" is inside both the outer range and the inner "6.66" bound,
            ' so TransProgOaed runs, then this stamp, then the move to "6.71". A stored "6.68"
            ' gets only this stamp and the move.
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "6.71"
        End If
        If Appl.PrgVer = "6.71" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv671()
        End If
        If Appl.PrgVer = "6.72" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv672()
        End If
        ' "6.71" to "6.73" are three prompted blocks in a row. Whatever Conv673 leaves is tested
        ' next by the overlapping ranges below.
        If Appl.PrgVer = "6.73" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv673()
        End If
        ' This range and the next one overlap. "6.74" to "6.83" become "6.84" here, then fall into
        ' the next test and move on to "6.90". For them the stamp is written twice with identical
        ' values. "6.84" to "6.89" are caught only by the next block.
        If Appl.PrgVer >= "6.74" And Appl.PrgVer <= "6.83" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "6.84"
        End If
        If Appl.PrgVer >= "6.74" And Appl.PrgVer <= "6.89" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "6.90"
        End If
        If Appl.PrgVer = "6.90" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv690()
        End If
        ' Only "6.91" is stamped and moved to "6.92".
        If Appl.PrgVer = "6.91" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "6.92"
        End If
        If Appl.PrgVer = "6.92" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv692()
        End If
        ' "6.93" to "7.01" are stamped and moved to "7.02" for Conv702.
        If Appl.PrgVer >= "6.93" And Appl.PrgVer <= "7.01" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.02"
        End If
        If Appl.PrgVer = "7.02" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv702()
        End If
        If Appl.PrgVer = "7.03" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv703()
        End If
        ' "7.04" and "7.05" are stamped and moved to "7.06", which is handled by the unprompted
        ' Conv706.
        If Appl.PrgVer >= "7.04" And Appl.PrgVer <= "7.05" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.06"
        End If
        ' Conv706 runs without the warning and leaves ShowMess as it was. If this is the first
        ' step of the call, the next converting step still asks, after Conv706 has already run.
        ' Conv740 and Conv748 below behave the same way.
        If Appl.PrgVer = "7.06" Then Conv706()
        ' Either a stored "7.07" or "7.08", or the result of Conv706, lands here and is carried to
        ' "7.09".
        If Appl.PrgVer >= "7.07" And Appl.PrgVer <= "7.08" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.09"
        End If
        If Appl.PrgVer = "7.09" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv709()
        End If
        ' From "7.10" to "7.39" the chain alternates between a stamp range and one step. "7.10" to
        ' "7.14" feed Conv715, "7.16" to "7.23" feed Conv724, "7.25" to "7.33" feed Conv734, and
        ' "7.35" to "7.39" feed the unprompted Conv740.
        If Appl.PrgVer >= "7.10" And Appl.PrgVer <= "7.14" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.15"
        End If
        If Appl.PrgVer = "7.15" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv715()
        End If
        If Appl.PrgVer >= "7.16" And Appl.PrgVer <= "7.23" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.24"
        End If
        If Appl.PrgVer = "7.24" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv724()
        End If
        If Appl.PrgVer >= "7.25" And Appl.PrgVer <= "7.33" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.34"
        End If
        If Appl.PrgVer = "7.34" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv734()
        End If
        If Appl.PrgVer >= "7.35" And Appl.PrgVer <= "7.39" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.40"
        End If
        ' Conv740 runs without the warning and leaves ShowMess unchanged.
        If Appl.PrgVer = "7.40" Then Conv740()
        ' "7.41" and "7.42" are stamped and moved to "7.43".
        If Appl.PrgVer >= "7.41" And Appl.PrgVer <= "7.42" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.43"
        End If
        If Appl.PrgVer = "7.43" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv743()
        End If
        ' Only "7.44" is stamped and moved to "7.45".
        If Appl.PrgVer = "7.44" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.45"
        End If
        If Appl.PrgVer = "7.45" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv745()
        End If
        If Appl.PrgVer = "7.46" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv746()
        End If
        ' A stored "7.47" is stamped and moved to "7.48", and then Conv748 runs without a prompt
        ' on the next line.
        If Appl.PrgVer = "7.47" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.48"
        End If
        ' Conv748 runs without the warning and leaves ShowMess unchanged.
        If Appl.PrgVer = "7.48" Then Conv748()
        ' "7.49" to "7.52" are stamped and moved to "7.53", where the Params update runs.
        If Appl.PrgVer >= "7.49" And Appl.PrgVer <= "7.52" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.53"
        End If
        If Appl.PrgVer = "7.53" Then
            ' Only Params rows whose Etos is 2022 change. The six EEE columns are overwritten with
            ' these fixed values whatever they held, and rows for other years are not touched.
            ' This runs before the stamp and without the warning.
            MisCon.Execute("Update Params Set EEE1=4422,EEE2=198,EEE3=30,EEE7=4422,EEE8=198,EEE9=30 Where Etos=2022")
            ' The stamp comes after the Params update. If that update fails, the handler is
            ' reached before GenParam is touched in this block. Running the update twice gives the
            ' same stored values as running it once.
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.54"
        End If
        ' "7.54" to "7.56" are stamped and moved to "7.57". A database coming from the "7.53" step
        ' therefore gets the stamp twice, with identical values.
        If Appl.PrgVer >= "7.54" And Appl.PrgVer <= "7.56" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.57"
        End If
        If Appl.PrgVer = "7.57" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv757()
        End If
        ' Only "7.58" is stamped and moved to "7.59".
        If Appl.PrgVer = "7.58" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.59"
        End If
        If Appl.PrgVer = "7.59" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv759()
        End If
        ' "7.60" and "7.61" are stamped and moved to "7.62".
        If Appl.PrgVer >= "7.60" And Appl.PrgVer <= "7.61" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.62"
        End If
        If Appl.PrgVer = "7.62" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv762()
        End If
        If Appl.PrgVer = "7.63" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv763()
        End If
        ' Only "7.64" is stamped and moved to "7.65".
        If Appl.PrgVer = "7.64" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.65"
        End If
        If Appl.PrgVer = "7.65" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv765()
        End If
        ' "7.66" to "7.69" are stamped and moved to "7.70".
        If Appl.PrgVer >= "7.66" And Appl.PrgVer <= "7.69" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.70"
        End If
        If Appl.PrgVer = "7.70" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv770()
        End If
        ' "7.71" and "7.72" are stamped and moved to "7.73".
        If Appl.PrgVer >= "7.71" And Appl.PrgVer <= "7.72" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.73"
        End If
        If Appl.PrgVer = "7.73" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv773()
        End If
        ' Only "7.74" is stamped and moved to "7.75".
        If Appl.PrgVer = "7.74" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.75"
        End If
        If Appl.PrgVer = "7.75" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv775()
        End If
        If Appl.PrgVer = "7.76" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτε οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv776()
        End If
        ' Only "7.77" is stamped and moved to "7.78".
        If Appl.PrgVer = "7.77" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.78"
        End If
        ' "7.78" to "7.83" are six prompted blocks in a row with no stamp between them. The chain
        ' moves through them only while each step leaves exactly the next value.
        If Appl.PrgVer = "7.78" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτe οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv778()
        End If
        If Appl.PrgVer = "7.79" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτe οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv779()
        End If
        If Appl.PrgVer = "7.80" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτe οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv780()
        End If
        If Appl.PrgVer = "7.81" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτe οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv781()
        End If
        If Appl.PrgVer = "7.82" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτe οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv782()
        End If
        If Appl.PrgVer = "7.83" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτe οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv783()
        End If
        ' Only "7.84" is stamped and moved to "7.85".
        If Appl.PrgVer = "7.84" Then
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.85"
        End If
        ' "7.85" to "7.88" are four prompted blocks in a row. The next stop is the "7.89" block,
        ' which also runs TransProgOaed.
        If Appl.PrgVer = "7.85" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτe οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv785()
        End If
        If Appl.PrgVer = "7.86" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτe οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv786()
        End If
        If Appl.PrgVer = "7.87" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτe οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv787()
        End If
        If Appl.PrgVer = "7.88" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτe οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            Conv788()
        End If
        If Appl.PrgVer = "7.89" Then
            If ShowMess = True Then
                If MsgBox("Θα εκτελεστεί μετατροπή αρχείων της έκδοσης." & vbCrLf & "Βεβαιωθείτe οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε backup των αρχείων σας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then End
            End If
            ShowMess = False
            ' In the "7.89" step, TransProgOaed runs after the warning, followed by the stamp and
            ' the move to "7.90". Message 27 is raised only on this path, after the version has
            ' been set.
            TransProgOaed()
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Appl.PrgVer = "7.90"
            ' ErrMess is called after the move to "7.90". Once it returns, the range test below
            ' still sees "7.90" and finishes the chain in this call.
            ErrMess(27, "", "", 0)
        End If
        ' Last step of the chain: "7.90" to "7.93" are stamped and set to ProgVer. A value above
        ' "7.93" matches no block and is left as it was, so it must already equal ProgVer to pass
        ' the final test.
        If Appl.PrgVer >= "7.90" And Appl.PrgVer <= "7.93" Then
            ' For a database already stored at "7.90", "7.91", "7.92" or "7.93", this is the only
            ' stamp of the call. One coming from the "7.89" block gets it a second time, with
            ' identical values.
            MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            ' Unlike every other step, the target here is ProgVer rather than a literal. A
            ' database entering this block with "7.91" leaves it holding exactly ProgVer's value.
            Appl.PrgVer = ProgVer
        End If

        ' The caption keeps the first 25 characters of the current title, then adds the version,
        ' the full serial and a tag, then the first three characters of Hmera(Sdate) and the date
        ' as dd/MM/yyyy. The tag is added when the last five characters of the serial read as a
        ' number from 55000 through 55999. Val stops at the first non-digit, so "55A12" gives 55
        ' and no tag, while "55120" gets it. IIf evaluates both branches, which are plain literals
        ' here.
        Main.Text = Left(Main.Text, 25) & " | Ver. " & Appl.PrgVer & " | SN:" & Appl.SerialNo & IIf(Val(Right(Appl.SerialNo, 5)) >= 55000 And Val(Right(Appl.SerialNo, 5)) <= 55999, " (Εισαγωγική Εκδοση)", "") & " | " & Left(Hmera(Sdate), 3) & " " & Format(Sdate, "dd/MM/yyyy")

        ' Both flags start False before LoadAppl receives them.
        Dim LgRec As Boolean = False
        Dim Ltp As Boolean = False
        ' LoadAppl runs only after the whole chain, so it sees the database in its converted form.
        ' A False result ends the program before the serial and version checks.
        If Not LoadAppl(LgRec, Ltp) Then End

        ' Declared outside the If, so the final comparison can read it even when GenParam returned
        ' no rows.
        Dim rDbV As String = ""
        ' A keyset cursor is opened because ADO reports RecordCount as -1 on a forward-only
        ' cursor. That would make the test below false even when rows exist. The lock is
        ' read-only: this recordset only reads, and every fix goes through MisCon.Execute. Only
        ' the first row is examined.
        rs3.Open("Select DbVer,PrSerNo From GenParam", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' With an empty GenParam nothing is checked or written, and rDbV stays "".
        If rs3.RecordCount > 0 Then

            ' A Null or blank stored serial is filled with the last five characters of this
            ' installation's serial, so from then on the database carries that serial.
            If IsDBNull(rs3.Fields(1).Value) Then
                ' There is no Where clause, so every GenParam row receives the serial, even though
                ' only the first row's value was tested.
                MisCon.Execute("Update GenParam Set PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
            Else
                ' This branch is reached only for a non-Null value, so Trim receives real data.
                ' Option Strict Off lets the Object from Fields(1).Value pass to Trim without a
                ' cast.
                If Trim(rs3.Fields(1).Value) = "" Then
                    MisCon.Execute("Update GenParam Set PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
                Else
                    ' A stored serial must equal the last five characters of Appl.SerialNo after
                    ' trimming the stored side. Otherwise message 136 is shown and the program
                    ' ends. With MasterCode set, any stored serial is accepted and left as it is.
                    If Not MasterCode Then
                        ' Example: with Appl.SerialNo "AB-12345" the expected value is "12345". A
                        ' stored " 12345 " passes after trimming, while "12346" fails. A tail
                        ' containing a quote, such as "12'45", also matches, because the stamps
                        ' stored the quote once after the doubled form was read by SQL.
                        If Right(Appl.SerialNo, 5) <> Trim(rs3.Fields(1).Value) Then
                            ' Whatever ErrMess shows for message 136, the End that follows skips
                            ' the DbVer check, the final comparison and the timer restart.
                            ErrMess(136, "", "", 0)
                            End
                        End If
                    End If
                End If
            End If

            ' When DbVer is Null or blank, the literal "7.94" is written and rDbV is taken as ProgVer. The
            ' final test then compares only Appl.PrgVer with ProgVer on this run.
            If IsDBNull(rs3.Fields(0).Value) OrElse Trim(rs3.Fields(0).Value) = "" Then ' ΕΙΝΑΙ ΑΜΕΣΑ ΜΕΤΑ ΤΟ ΑΝΟΙΓΜΑ ΤΟΥ ΠΡΟΓΡΑΜΜΑΤΟΣ.
                ' The blank case writes only DbVer, again without a Where clause, using the same
                ' "7.94" literal as the stamps. On a later call this row is read back as "7.94",
                ' so from then on it passes only while ProgVer equals that value.
                MisCon.Execute("Update GenParam Set Dbver='7.94'")
                rDbV = ProgVer
            Else
                ' The value is taken without Trim, unlike the blank test above, so the stored text
                ' must equal ProgVer exactly, spaces included. Option Strict Off lets the Object
                ' value go into the String without a cast.
                rDbV = rs3.Fields(0).Value
            End If
        End If
        ' The recordset is closed before the final test, so it is no longer open whichever way
        ' that test goes.
        rs3.Close()
        ' Two values must both equal ProgVer here: the version the chain ended on, and the DbVer
        ' read from GenParam. If ProgVer were "7.94" and GenParam still held "7.93", message 73 is
        ' shown and the program ends. When GenParam had no rows, rDbV is still "", so this test
        ' always fails and the program closes.
        If Appl.PrgVer <> ProgVer Or Appl.PrgVer <> rDbV Then
            ErrMess(73, "", "", 0)
            End
        End If

        ' Reached only when every step and check has passed. StTmr always restarts. IntTmr0
        ' restarts only when InterEnable is 1, whatever state it had before this call.
        Main.StTmr.Enabled = True
        If Appl.InterEnable = 1 Then Main.IntTmr0.Enabled = True
        ' The reference is dropped only on the success path. Every End above leaves the process to
        ' reclaim the recordset.
        rs3 = Nothing
        ' Without this exit, the success path would fall into CheckConv_err, show a message box
        ' with an empty description and then run End.
        Exit Sub
' Any error after On Error jumps here. The remaining steps, the title update, the serial and
' version checks and the timer restart are all skipped. The error is shown, the recordset is
' closed if still open, LoadAppl saves the version reached so far, as it does above, so the next
' start goes on from there, and the program ends, so it does not go on with a partly converted
' database.
CheckConv_err:
        ' The error text is shown with the same Critical style and title as the conversion
        ' prompts.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        ' Turns the handler off before the cleanup below. An error raised while closing rs3 or in
        ' LoadAppl is therefore not routed back to this label.
        On Error GoTo 0
        ' rs3 can be open here only if the error came after rs3.Open and before rs3.Close near the
        ' end. Errors in the chain happen before the recordset is opened, so the state check
        ' avoids closing one that was never opened.
        If rs3.State <> ADODB.ObjectStateEnum.adStateClosed Then rs3.Close()
        ' The result of LoadAppl is not tested here; End follows in every case.
        LoadAppl(False)
        End
    End Sub
End Module
