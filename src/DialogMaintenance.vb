' Resets lock and in-progress flags stored in an OLE DB database and adjusts a few program
' settings from one dialog. OK_Button_Click validates the chosen option and asks for confirmation,
' then Reset runs the update for each checked radio button and reports success only if none of
' them threw. Every query helper shares OleDbConnection1 and OleDbCommand1: it opens the
' connection if it is closed, sets the command text, and closes the connection in Finally.
' DialogReset_Load must assign the connection string before the first query, which it does just
' before it fills ComboBoxCtrl.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO

Public Class DialogMaintenance
    Dim strConnectionPW As String = CStr(strConnPW())
    Public AllowShowKey As Boolean = False
    Public Version As String = String.Empty

    ''' <summary>
    ''' With no option chosen, or option 4 chosen without a combo box value, the click returns
    ''' silently without asking anything.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If RadioButton1.Checked = False And RadioButton2.Checked = False And _
           RadioButton3.Checked = False And RadioButton4.Checked = False Then
            Exit Sub
        End If
        If RadioButton4.Checked = True And ComboBoxCtrl.Text.ToString = String.Empty Then
            Exit Sub
        End If
        ' Only option 4 reads the combo box, so leftover text is cleared whenever another option
        ' is chosen.
        If RadioButton4.Checked = False And ComboBoxCtrl.Text.ToString <> String.Empty Then
            ComboBoxCtrl.Text = String.Empty
        End If
        Dim msg As String = String.Empty
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                msg = "Are you really sure that this setting can be reset?" & vbLf & _
                            "Improper system settings can cause system malfunctions!"
            Case "de", "de-DE"
                msg = "Sind Sie wirklich sicher dass diese Einstellung zurückgesetzt werden kann!" & vbLf & _
                            "Fehlerhafte Einstellungen können das korrekte Funktionieren des Systems beeinträchtigen!"
            Case Else
                msg = "Are you really sure that this setting can be reset?" & vbLf & _
                            "Improper system settings can cause system malfunctions!"
        End Select

        ' Button2 is the default, so pressing Enter answers No and nothing is reset.
        Select Case MessageBox.Show(msg, "AccountServer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            Case Windows.Forms.DialogResult.Yes
                'Reset!
                Reset()
                Exit Select
            Case Windows.Forms.DialogResult.No
                Exit Sub
        End Select

    End Sub
    ''' <summary>
    ''' Each checked option runs on its own. A failure is shown and recorded in ResetFailed, but the
    ''' later options still run, so one failed step does not stop the others.
    ''' </summary>
    Private Sub Reset()
        Dim ResetFailed As Boolean = False

        If RadioButton1.Checked = True Then
            Try
                If OleDbConnection1.State = ConnectionState.Closed Then
                    OleDbConnection1.Open()
                End If
                ' The concatenation builds "UPDATE SystemInfo SET SystemInUse = 0". It has no
                ' WHERE clause, so every SystemInfo row is updated.
                Dim StrSql As String = "UPDATE SystemInfo SET SystemInUse = " & CByte(0)
                OleDbCommand1.CommandText = StrSql
                OleDbCommand1.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                ResetFailed = True
            Finally
                OleDbConnection1.Close()
            End Try
        End If

        If RadioButton2.Checked = True Then
            Try
                PostingInProgress(0)
            Catch ex As Exception
                MsgBox(ex.Message)
                ResetFailed = True
            End Try
        End If

        If RadioButton3.Checked = True Then
            FORM_MAIN.ChartIsOpen(0)
        End If

        ' The key is saved before the combo box is cleared. The list is then reloaded from the
        ' database, so the released key drops out of the list, while the three table updates below
        ' still receive the saved value.
        If RadioButton4.Checked = True Then
            Dim CtrlToRelease As String = String.Empty
            If ComboBoxCtrl.Text.ToString <> String.Empty Then
                CtrlToRelease = ComboBoxCtrl.Text.ToString
                Try
                    ReleaseCharInUse(CtrlToRelease)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ResetFailed = True
                End Try
                ComboBoxCtrl.Text = String.Empty
            End If
            AddComboBoxCtrlItems()

            Try
                ReleaseStdTrans(CtrlToRelease)
            Catch ex As Exception
                MsgBox(ex.Message)
                ResetFailed = True
            End Try
            Try
                ReleaseVATPayable(CtrlToRelease)
            Catch ex As Exception
                MsgBox(ex.Message)
                ResetFailed = True
            End Try
            Try
                ReleaseVATReceivable(CtrlToRelease)
            Catch ex As Exception
                MsgBox(ex.Message)
                ResetFailed = True
            End Try

        End If
        ' This message appears only when the updates above took effect.
        If ResetFailed Then
            Exit Sub
        End If
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                MsgBox("Reset!")
            Case "de", "de-DE"
                MsgBox("Einstellung zurückgesetzt!")
            Case Else
                MsgBox("Reset!")
        End Select

    End Sub
    ''' <summary>
    ''' Clears the Ctrl column in StdTrans for rows matching the key. VATPayable and VATReceivable
    ''' use the same pattern. Errors are rethrown to Reset, and the Finally block empties the shared
    ''' parameter list so the next command starts without stale parameters.
    ''' </summary>
    Private Sub ReleaseStdTrans(ByVal CtrlToDelete)
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            Dim strSql As String = "UPDATE StdTrans SET Ctrl = NULL WHERE Ctrl = ?"
            OleDbCommand1.CommandText = strSql
            OleDbCommand1.Parameters.Clear()
            ' OLE DB binds parameters by position to the ? placeholders, so the "@Ctrl" name is
            ' not used for matching. One space is appended, so key "A" is compared as "A " and
            ' only matches values stored with that trailing space.
            OleDbCommand1.Parameters.AddWithValue("@Ctrl", CtrlToDelete & " ")
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        End Try
    End Sub
    Private Sub ReleaseVATPayable(ByVal CtrlToDelete)
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            Dim strSql As String = "UPDATE VATPayable SET Ctrl = NULL WHERE Ctrl = ?"
            OleDbCommand1.CommandText = strSql
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("@Ctrl", CtrlToDelete & " ")
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        End Try
    End Sub
    Private Sub ReleaseVATReceivable(ByVal CtrlToDelete)
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            Dim strSql As String = "UPDATE VATReceivable SET Ctrl = NULL WHERE Ctrl = ?"
            OleDbCommand1.CommandText = strSql
            OleDbCommand1.Parameters.Clear()
            OleDbCommand1.Parameters.AddWithValue("@Ctrl", CtrlToDelete & " ")
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The trimmed path is written to My.Settings only while CheckBoxUseConfigSettings is checked.
    ''' Otherwise the setting keeps its earlier value.
    ''' </summary>
    Private Sub DialogMaintenance_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case CheckBoxUseConfigSettings.Checked
            Case False
            Case True
                My.Settings.AssetServerProgramPath = TextBoxProgramPath.Text.ToString.Trim
        End Select
    End Sub

    ''' <summary>
    ''' The connection string must be set before AddComboBoxCtrlItems, because that method queries
    ''' through OleDbConnection1.
    ''' </summary>
    Private Sub DialogReset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strConnectionPW = CStr(strConnPW())
        OleDbConnection1.ConnectionString = strConnectionPW
        AddComboBoxCtrlItems()

        Select Case My.Settings.CompactDB
            Case False
                Panel1.BackgroundImage = My.Resources.Defraggross_gray
            Case True
                Panel1.BackgroundImage = My.Resources.Defraggross
        End Select

        Select Case CheckBoxUseConfigSettings.Checked
            Case True
                TextBoxProgramPath.Text = My.Settings.AssetServerProgramPath.ToString
            Case False
                TextBoxProgramPath.Text = ""
        End Select

        ' If DirectoryHidden throws, the error is ignored and CheckBoxHidden keeps its designer
        ' state.
        Try
            Select Case DialogSelectAccSystem.DirectoryHidden()
                Case False
                    CheckBoxHidden.Checked = False
                Case True
                    CheckBoxHidden.Checked = True
            End Select

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Errors are shown in a message box but not rethrown, so a failed reload never sets
    ''' ResetFailed in Reset. dsCtrl is disposed after every attempt.
    ''' </summary>
    Private Sub AddComboBoxCtrlItems()
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            LoadDataSetCtrl()
            CreateLockedCtrlList()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

            OleDbConnection1.Close()
            dsCtrl.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Only rows of dsCtrl table "Table1" whose fourth column (index 3) is True are listed, shown
    ''' by the text of their third column (index 2).
    ''' </summary>
    Private Sub CreateLockedCtrlList()
        ComboBoxCtrl.Items.Clear()
        For Each row As DataRow In dsCtrl.Tables("Table1").Rows
            If row.Item(3) = True Then
                ComboBoxCtrl.Items.Add(row.Item(2).ToString)
            End If
        Next
    End Sub
    Private Sub PostingInProgress(ByVal EinsOderO As Byte)
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            ' With argument 0 this becomes "UPDATE SystemInfo SET Posting = 0", updating every
            ' SystemInfo row.
            Dim SQLString As String = "UPDATE SystemInfo SET Posting = " & EinsOderO
            OleDbCommand1.CommandText = SQLString
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            OleDbConnection1.Close()
        End Try
    End Sub
    Private Sub ReleaseCharInUse(ByVal KeyChar As String)
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            Dim SQLString As String = "UPDATE Ctrl SET CharInUse = 0 WHERE KeyChar = ?"
            OleDbCommand1.CommandText = SQLString
            OleDbCommand1.Parameters.Clear()
            ' A Nothing key is sent as an empty string rather than as a null parameter. Unlike the
            ' three table updates, no space is appended here.
            OleDbCommand1.Parameters.AddWithValue("@KeyChar", If(KeyChar, String.Empty))
            OleDbCommand1.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            OleDbCommand1.Parameters.Clear()
            OleDbConnection1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' F11 and F12 toggle AllowShowKey. A press while it is False sets it True and stores "SE"
    ''' (F11) or "PRO" (F12). A press of either key while it is True only sets it False and leaves
    ''' Version unchanged. For example, F11 gives True/"SE", then F12 gives False/"SE", then F12
    ''' again gives True/"PRO".
    ''' </summary>
    Private Sub ComboBoxCtrl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxCtrl.KeyDown
        If e.KeyCode = Keys.F11 Then
            Select Case AllowShowKey
                Case False

                Case True
                    AllowShowKey = False
                    Exit Sub
            End Select
            AllowShowKey = True
            Version = "SE"
        End If
        If e.KeyCode = Keys.F12 Then
            Select Case AllowShowKey
                Case False

                Case True
                    AllowShowKey = False
                    Exit Sub
            End Select
            AllowShowKey = True
            Version = "PRO"
        End If

    End Sub

    ''' <summary>
    ''' Any exception from RepairAndCompact is discarded without a message.
    ''' </summary>
    Private Sub ButtonCompact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCompact.Click
        Try
            FORM_MAIN.RepairAndCompact()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CheckBoxUseConfigSettings_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUseConfigSettings.CheckedChanged
        Select Case CheckBoxUseConfigSettings.Checked
            Case True
                TextBoxProgramPath.Text = My.Settings.AssetServerProgramPath.ToString
            Case False
                TextBoxProgramPath.Text = ""
        End Select

    End Sub

    ''' <summary>
    ''' Click fires after the check state has toggled, so Checked is already the new value.
    ''' Assigning Attributes replaces the whole attribute set rather than adding or removing a
    ''' single flag. Errors are ignored, so the checkbox can disagree with the directory.
    ''' </summary>
    Private Sub CheckBoxHidden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxHidden.Click
        Try
            Select Case CheckBoxHidden.Checked
                Case False
                    Dim Directory1 As DirectoryInfo = New DirectoryInfo(BeltaVikDataRoot)
                    Directory1.Attributes = FileAttributes.Normal
                Case True
                    Dim Directory1 As DirectoryInfo = New DirectoryInfo(BeltaVikDataRoot)
                    Directory1.Attributes = FileAttributes.Hidden
            End Select


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The image follows My.Settings.CompactDB rather than the checkbox itself, using the same
    ''' gray/colored mapping as DialogReset_Load.
    ''' </summary>
    Private Sub CheckBoxDBCompact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxDBCompact.Click
        Select Case My.Settings.CompactDB
            Case False
                Panel1.BackgroundImage = My.Resources.Defraggross_gray
            Case True
                Panel1.BackgroundImage = My.Resources.Defraggross
        End Select
    End Sub

    ''' <summary>
    ''' The main form's assets button and its separator are always shown or hidden together.
    ''' </summary>
    Private Sub CheckBoxShowFAButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxShowFAButton.CheckedChanged
        Try
            Select Case CheckBoxShowFAButton.Checked
                Case True
                    FORM_MAIN.ToolStripButtonAssets.Visible = True
                    FORM_MAIN.ToolStripSeparator26.Visible = True
                Case False
                    FORM_MAIN.ToolStripButtonAssets.Visible = False
                    FORM_MAIN.ToolStripSeparator26.Visible = False
            End Select
        Catch ex As Exception

        End Try
    End Sub
End Class
