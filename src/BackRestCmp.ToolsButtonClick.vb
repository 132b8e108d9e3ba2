' Handles the form's three toolbar buttons and provides helpers for backup and restore. The
' clicked button's position picks backup, restore or exit, and PopSelected is set before the
' backup or restore routine runs. DelayBack advances the progress bar for about fifteen seconds
' while the form stays responsive. CheckDatabaseVer walks the tables of two open ADODB connections
' and reports, through ErrMess(87), any shared table whose column counts differ.
Imports ADODB
Partial Public Class BackRestCmp
    Inherits System.Windows.Forms.Form

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Item As ToolStripItem = CType(eventSender, ToolStripItem)
        ' The action depends on the button's position in its strip, so reordering the toolbar
        ' changes what each button does.
        Dim Index As Integer = Item.Owner.Items.IndexOf(Item)
        Select Case Index
            Case 0
                PopSelected = 1
                BackAllCmp()
            Case 1
                PopSelected = 2
                RestAllCmp()
            Case 2
                Exodos()
        End Select
    End Sub
    Private Sub DelayBack()
        Dim stTime As Integer
        Dim SubTime As Integer
        ProgBar.Minimum = 0
        ProgBar.Value = 0
        SubTime = 0
        ProgBar.Maximum = 15
        ' Time is counted in seconds since midnight. Math.Abs below makes a midnight crossing end
        ' the wait at once: a start of 86395 and a current time of 5 give 86390.
        stTime = Hour(TimeOfDay) * 3600 + Minute(TimeOfDay) * 60 + Second(TimeOfDay)
        Do
            System.Windows.Forms.Application.DoEvents()
            ' This keeps Value within the bar's Maximum of 15.
            If SubTime <= 15 Then
                ProgBar.Value = SubTime
            End If
            SubTime = Math.Abs(Hour(TimeOfDay) * 3600 + Minute(TimeOfDay) * 60 + Second(TimeOfDay) - stTime)
        Loop While SubTime < 15

    End Sub

    Private Function CheckDatabaseVer(ByVal MainCon As Connection, ByVal BackCon As Connection) As Boolean

        Dim MainCn As New Recordset
        Dim BackCn As New Recordset
        Dim RecMain As New Recordset
        Dim RecBackUp As New Recordset

        Dim BoolState As Boolean

        BoolState = True

        MainCn = MainCon.OpenSchema(SchemaEnum.adSchemaTables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        BackCn = BackCon.OpenSchema(SchemaEnum.adSchemaTables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        MainCn.MoveFirst()
        Do
            ' Field 2 of the tables schema is the table name, and tables whose names start with
            ' "Kad" are not compared.
            If Strings.Left(Trim(MainCn.Fields(2).Value), 3) <> "Kad" Then
                BackCn.MoveFirst()

                Do
                    If Trim(MainCn.Fields(2).Value) = Trim(BackCn.Fields(2).Value) Then


                        RecMain = MainCon.OpenSchema(SchemaEnum.adSchemaColumns, New Object() {Nothing, Nothing, MainCn.Fields(2).Value, Nothing})
                        RecBackUp = BackCon.OpenSchema(SchemaEnum.adSchemaColumns, New Object() {Nothing, Nothing, BackCn.Fields(2).Value, Nothing})

                        ' Only the number of columns is compared, not their names or types.
                        If Not RecMain.RecordCount.Equals(RecBackUp.RecordCount) Then
                            BoolState = False
                        End If

                        RecBackUp.Close()
                        RecMain.Close()

                        Exit Do

                    End If
                    BackCn.MoveNext()
                Loop While Not BackCn.EOF
                ' The first mismatch stops the outer scan.
                If BoolState = False Then
                    Exit Do
                End If
            End If
            MainCn.MoveNext()
        Loop While Not MainCn.EOF

        BackCn.Close()
        MainCn.Close()
        If BoolState = False Then
            ErrMess(87)
        End If


        CheckDatabaseVer = BoolState


    End Function


End Class
