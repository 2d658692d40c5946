' Checks the chart-of-accounts grid for gaps in its group-account structure and reports each gap
' found in its own modal warning. The click handler clears the error state first. It then runs the
' all-accounts check, the level-2 pass and the level-1 pass, in that order. Each level pass first
' confirms that its level is used at all, then that every account class "1" to "5" has a group
' account of that level, and finally calls its ordering check. The checks share no results with
' each other. Every failure calls FORM_MAIN.ChartError(1) and puts the warning icon on
' ButtonCheckStructure, so one failing check is enough to leave the icon set after a run.
Partial Public Class DialogChartDefinition
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Presence check for level 2. When at least one row has CONTROL_LEVEL2 in cell 4, each account
    ''' class "1" to "5" in cell 7 must have at least one such row. Each missing class raises its
    ''' own message box, so a chart lacking level 2 for both assets and equity shows two boxes one
    ''' after the other. Cells are read here by position, so reordering the grid's columns changes
    ''' what is compared.
    ''' </summary>
    Private Sub CheckIfLevel2IsComplete()
        Dim ContinueCheck As Boolean = True

        Dim HasRecords As Boolean

        Dim ErrorText_Level1 As String = String.Empty
        Dim ErrorCaption As String = String.Empty

        Dim ErrorText_Level2 As String = String.Empty
        Dim ErrorText_Level3 As String = String.Empty
        Dim ErrorText_Level4 As String = String.Empty
        Dim ErrorText_Level5 As String = String.Empty

        Dim r As DataGridViewRow

        Dim HasAssets, HasEquity, HasExpenses, HasLiabilities, HasRevenues As Boolean

        ' Only the exact codes listed pick a language. Any other value, such as "fr", falls to the
        ' English texts of Case Else, which are worded slightly differently from the "en" ones.
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                ErrorText_Level1 = "Level 2 control account for 'Assets' not defined!"
                ErrorCaption = "Error in Structure!"

                ErrorText_Level2 = "Level 2 control account for 'Liabilities' not defined!"
                ErrorText_Level3 = "Level 2 control account for 'Equity' not defined!"
                ErrorText_Level4 = "Level 2 control account for 'Revenues' not defined!"
                ErrorText_Level5 = "Level 2 control account for 'Expenses' not defined!"

            Case "de", "de-DE"

                ErrorText_Level1 = "Für die Kontoart 'Aktivkonto' wurde für Stufe 2 keine Kontengruppe definiert!"
                ErrorCaption = "Fehler in Kontenplanstruktur!"

                ErrorText_Level2 = "Für die Kontoart 'Passivkonto' (Fremdkapital) wurde für Stufe 2 keine Kontengruppe definiert!"
                ErrorText_Level3 = "Für die Kontoart 'Eigenkapital' wurde für Stufe 2 keine Kontengruppe definiert!"
                ErrorText_Level4 = "Für die Kontoart 'Ertragskonto' wurde für Stufe 2 keine Kontengruppe definiert!"
                ErrorText_Level5 = "Für die Kontoart 'Aufwandskonto' wurde für Stufe 2 keine Kontengruppe definiert!"
            Case Else
                ErrorText_Level1 = "Level 2 for 'Assets' not defined!"
                ErrorCaption = "Error in Structure!"

                ErrorText_Level2 = "Level 2 for 'Liabilities' not defined!"

                ErrorText_Level3 = "Level 2 for 'Equity' not defined!"
                ErrorText_Level4 = "Level 2 for 'Revenues' not defined!"

                ErrorText_Level5 = "Level 2 for 'Expenses' not defined!"
        End Select

        'check if any level 2 account is defined
        HasRecords = False

        ' The scan stops at the first match, since only existence matters here, not which row or
        ' how many. Every row's cell 4 must hold a value, because ToString is called on it
        ' directly.
        For Each r In TableChartAccountsDataGridView.Rows
            If r.Cells(4).Value.ToString = CONTROL_LEVEL2 Then
                HasRecords = True
                Exit For
            End If
        Next r

        ' A chart with no level-2 group accounts at all passes without any message, and its
        ' ordering check is skipped too. Level 2 is therefore optional, but once it is used it
        ' must cover all five classes. ContinueCheck is always True, so the ElseIf branch runs
        ' whenever a row was found.
        If HasRecords = False Then
            Exit Sub
        ElseIf HasRecords = ContinueCheck Then
            '#######################################################################################
            'check if assets are defined
            HasAssets = False

            ' AndAlso makes a row qualify only when it is a level-2 row and also belongs to class
            ' "1". Class codes are compared as strings, so only a cell whose text is exactly "1"
            ' counts.
            For Each r In TableChartAccountsDataGridView.Rows
                If r.Cells(4).Value.ToString = CONTROL_LEVEL2 AndAlso r.Cells(7).Value.ToString = "1" Then
                    HasAssets = True
                    Exit For
                End If
            Next r

            ' A failure does not stop the method. The remaining classes are still checked, and
            ' every failure repeats the same message, ChartError call and icon change.
            If HasAssets = False Then

                MessageBox.Show(ErrorText_Level1, _
                ErrorCaption, _
                 System.Windows.Forms.MessageBoxButtons.OK, _
                 System.Windows.Forms.MessageBoxIcon.Warning)
                ' ChartError gets 1 for each failure and 0 from ButtonCheckStructure_Click before
                ' a run, so one run may pass 1 to it several times.
                FORM_MAIN.ChartError(1)
                ' Nothing in these checks clears the icon again. It stays until the next click on
                ' ButtonCheckStructure resets it.
                ButtonCheckStructure.Image = My.Resources.warning16x16x32

            End If

            '#########################################################################
            'check if liabilities are defined
            HasLiabilities = False

            For Each r In TableChartAccountsDataGridView.Rows
                If r.Cells(4).Value.ToString = CONTROL_LEVEL2 AndAlso r.Cells(7).Value.ToString = "2" Then
                    HasLiabilities = True
                    Exit For
                End If
            Next r

            If HasLiabilities = False Then

                MessageBox.Show(ErrorText_Level2, _
                ErrorCaption, _
                System.Windows.Forms.MessageBoxButtons.OK, _
                System.Windows.Forms.MessageBoxIcon.Warning)
                FORM_MAIN.ChartError(1)
                ButtonCheckStructure.Image = My.Resources.warning16x16x32

            End If

            '#########################################################################
            'check if equity is defined
            HasEquity = False

            For Each r In TableChartAccountsDataGridView.Rows
                If r.Cells(4).Value.ToString = CONTROL_LEVEL2 AndAlso r.Cells(7).Value.ToString = "3" Then
                    HasEquity = True
                    Exit For
                End If
            Next r

            If HasEquity = False Then

                MessageBox.Show(ErrorText_Level3, _
                ErrorCaption, _
                System.Windows.Forms.MessageBoxButtons.OK, _
                System.Windows.Forms.MessageBoxIcon.Warning)
                FORM_MAIN.ChartError(1)
                ButtonCheckStructure.Image = My.Resources.warning16x16x32

            End If

            '#######################################################################
            'check if revenues are defined
            HasRevenues = False

            For Each r In TableChartAccountsDataGridView.Rows
                If r.Cells(4).Value.ToString = CONTROL_LEVEL2 AndAlso r.Cells(7).Value.ToString = "4" Then
                    HasRevenues = True
                    Exit For
                End If
            Next r

            If HasRevenues = False Then

                MessageBox.Show(ErrorText_Level4, _
                ErrorCaption, _
                System.Windows.Forms.MessageBoxButtons.OK, _
                System.Windows.Forms.MessageBoxIcon.Warning)
                FORM_MAIN.ChartError(1)
                ButtonCheckStructure.Image = My.Resources.warning16x16x32

            End If

            '#########################################################################
            'check if expenses are defined
            HasExpenses = False

            For Each r In TableChartAccountsDataGridView.Rows
                If r.Cells(4).Value.ToString = CONTROL_LEVEL2 AndAlso r.Cells(7).Value.ToString = "5" Then
                    HasExpenses = True
                    Exit For
                End If
            Next r

            If HasExpenses = False Then

                MessageBox.Show(ErrorText_Level5, _
                ErrorCaption, _
                System.Windows.Forms.MessageBoxButtons.OK, _
                System.Windows.Forms.MessageBoxIcon.Warning)
                FORM_MAIN.ChartError(1)
                ButtonCheckStructure.Image = My.Resources.warning16x16x32

            End If

            ' The ordering check runs after the presence checks even when some of them failed. A
            ' class that has rows but no level-2 row is therefore reported twice: once here as
            ' missing, and once as not being at the top of its group.
            CheckIfAccGroupsStartWithGroup2()
        End If
    End Sub


    ''' <summary>
    ''' Ordering check for level 2. For each class "1" to "5" it takes, in grid order, the first row
    ''' of that class whose Level is not CONTROL_LEVEL1, and requires that row to be a level-2 group
    ''' account. Example: class "1" rows ordered level 1, level 2, then ordinary accounts pass. Rows
    ''' ordered level 1, an ordinary account, then level 2 fail, because the ordinary account is the
    ''' first non-level-1 row found.
    ''' </summary>
    Private Sub CheckIfAccGroupsStartWithGroup2()
        Dim AccountClass As String
        Dim LevelString As String

        Dim ErrorText_Level1 As String = String.Empty
        Dim ErrorCaption As String = String.Empty

        Dim ErrorText_Level2 As String = String.Empty
        Dim ErrorText_Level3 As String = String.Empty
        Dim ErrorText_Level4 As String = String.Empty
        Dim ErrorText_Level5 As String = String.Empty

        Dim r As DataGridViewRow

        ' Unlike the presence check, the English texts here are the same for "en" and for any
        ' unmatched language code.
        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                ErrorText_Level1 = "Level 2 control account for 'Assets' must be on top of the account group!"
                ErrorCaption = "Error in Structure!"

                ErrorText_Level2 = "Level 2 control account for 'Liabilities' must be on top of the account group!"
                ErrorText_Level3 = "Level 2 control account for 'Equity' must be on top of the account group!"

                ErrorText_Level4 = "Level 2 control account for 'Revenues' must be on top of the account group!"
                ErrorText_Level5 = "Level 2 control account for 'Expenses' must be on top of the account group!"

            Case "de", "de-DE"
                ErrorText_Level1 = "Gruppenkonto für Stufe 2 in der Kontoart 'Aktivkonto' muß ganz oben am Anfang " & _
                                    "der jeweiligen Kontengruppe stehen!"
                ErrorCaption = "Fehler in Kontenplanstruktur!"

                ErrorText_Level2 = "Gruppenkonto für Stufe 2 in der Kontoart 'Passivkonto' muß ganz oben am Anfang " & _
                                    "der jeweiligen Kontengruppe stehen!"
                ErrorText_Level3 = "Gruppenkonto für Stufe 2 in der Kontoart 'Eigenkapital' muß ganz oben am Anfang " & _
                                    "der jeweiligen Kontengruppe stehen!"

                ErrorText_Level4 = "Gruppenkonto für Stufe 2 in der Kontoart 'Ertragskonto' muß ganz oben am Anfang " & _
                                    "der jeweiligen Kontengruppe stehen!"
                ErrorText_Level5 = "Gruppenkonto für Stufe 2 in der Kontoart 'Aufwandskonto' muß ganz oben am Anfang " & _
                                    "der jeweiligen Kontengruppe stehen!"
            Case Else
                ErrorText_Level1 = "Level 2 control account for 'Assets' must be on top of the account group!"
                ErrorCaption = "Error in Structure!"

                ErrorText_Level2 = "Level 2 control account for 'Liabilities' must be on top of the account group!"

                ErrorText_Level3 = "Level 2 control account for 'Equity' must be on top of the account group!"

                ErrorText_Level4 = "Level 2 control account for 'Revenues' must be on top of the account group!"

                ErrorText_Level5 = "Level 2 control account for 'Expenses' must be on top of the account group!"

        End Select

        'check if assets is at top-level within the account group - kann ein Unterkonto eines Hauptkontos sein aber keines unter einem Gruppenkonto !!!
        'assets
        AccountClass = String.Empty
        LevelString = String.Empty

        ' Rows are read in the order of the grid's Rows collection, which follows any sort applied
        ' to the grid. Sorting by another column can therefore change which row counts as first,
        ' and with it the result.
        For Each r In TableChartAccountsDataGridView.Rows
            AccountClass = r.Cells("AccountClassID").Value.ToString
            ' This uses And rather than AndAlso, so both sides are evaluated for every row. The
            ' "Level" cell must therefore hold a value on all rows, not only on rows of class "1".
            ' Columns are looked up here by the names "AccountClassID" and "Level", so those names
            ' must exist in the grid.
            If AccountClass = "1" And r.Cells("Level").Value.ToString <> CONTROL_LEVEL1 Then
                LevelString = r.Cells("Level").Value.ToString
                Exit For
            End If
        Next r

        ' Only the first qualifying row is judged. Later rows of the class may come in any order
        ' without triggering this message.
        If LevelString <> CONTROL_LEVEL2 Then

            MessageBox.Show(ErrorText_Level1, _
            ErrorCaption, _
            System.Windows.Forms.MessageBoxButtons.OK, _
            System.Windows.Forms.MessageBoxIcon.Warning)
            FORM_MAIN.ChartError(1)
            ButtonCheckStructure.Image = My.Resources.warning16x16x32

        End If

        'check if liablities is at top-level within the account group
        '"2"

        For Each r In TableChartAccountsDataGridView.Rows
            AccountClass = r.Cells("AccountClassID").Value.ToString
            ' Same test as above for class "2". The loops for classes "3" to "5" below differ only
            ' in the class code and the message shown.
            If AccountClass = "2" And r.Cells("Level").Value.ToString <> CONTROL_LEVEL1 Then
                LevelString = r.Cells("Level").Value.ToString
                Exit For
            End If
        Next r

        If LevelString <> CONTROL_LEVEL2 Then

            MessageBox.Show(ErrorText_Level2, _
            ErrorCaption, _
            System.Windows.Forms.MessageBoxButtons.OK, _
            System.Windows.Forms.MessageBoxIcon.Warning)
            FORM_MAIN.ChartError(1)
            ButtonCheckStructure.Image = My.Resources.warning16x16x32

        End If

        'check if equity is at top-level within the account group
        '"3"

        For Each r In TableChartAccountsDataGridView.Rows
            AccountClass = r.Cells("AccountClassID").Value.ToString
            If AccountClass = "3" And r.Cells("Level").Value.ToString <> CONTROL_LEVEL1 Then
                LevelString = r.Cells("Level").Value.ToString
                Exit For
            End If
        Next r

        If LevelString <> CONTROL_LEVEL2 Then

            MessageBox.Show(ErrorText_Level3, _
            ErrorCaption, _
            System.Windows.Forms.MessageBoxButtons.OK, _
            System.Windows.Forms.MessageBoxIcon.Warning)
            FORM_MAIN.ChartError(1)
            ButtonCheckStructure.Image = My.Resources.warning16x16x32

        End If

        'check if revenues is at top-level within the account group
        '"4"

        For Each r In TableChartAccountsDataGridView.Rows
            AccountClass = r.Cells("AccountClassID").Value.ToString
            If AccountClass = "4" And r.Cells("Level").Value.ToString <> CONTROL_LEVEL1 Then
                LevelString = r.Cells("Level").Value.ToString
                Exit For
            End If
        Next r

        If LevelString <> CONTROL_LEVEL2 Then

            MessageBox.Show(ErrorText_Level4, _
            ErrorCaption, _
            System.Windows.Forms.MessageBoxButtons.OK, _
            System.Windows.Forms.MessageBoxIcon.Warning)
            FORM_MAIN.ChartError(1)
            ButtonCheckStructure.Image = My.Resources.warning16x16x32

        End If

        'check if expenses is at top-level within the account group
        '"5"

        For Each r In TableChartAccountsDataGridView.Rows
            AccountClass = r.Cells("AccountClassID").Value.ToString
            If AccountClass = "5" And r.Cells("Level").Value.ToString <> CONTROL_LEVEL1 Then
                LevelString = r.Cells("Level").Value.ToString
                Exit For
            End If
        Next r

        If LevelString <> CONTROL_LEVEL2 Then

            MessageBox.Show(ErrorText_Level5, _
            ErrorCaption, _
            System.Windows.Forms.MessageBoxButtons.OK, _
            System.Windows.Forms.MessageBoxIcon.Warning)
            FORM_MAIN.ChartError(1)
            ButtonCheckStructure.Image = My.Resources.warning16x16x32

        End If


    End Sub

    ''' <summary>
    ''' Level-1 counterpart of CheckIfLevel2IsComplete. It is the same except that it tests
    ''' CONTROL_LEVEL1 in cell 4 and ends by calling CheckIfAccGroupsStartWithGroup1.
    ''' ButtonCheckStructure_Click runs it after the level-2 pass, so any level-2 messages appear
    ''' before the level-1 ones.
    ''' </summary>
    Private Sub CheckIfLevel1IsComplete()
        Dim ContinueCheck As Boolean = True

        Dim HasRecords As Boolean

        Dim ErrorText_Level1 As String = String.Empty
        Dim ErrorCaption As String = String.Empty

        Dim ErrorText_Level2 As String = String.Empty
        Dim ErrorText_Level3 As String = String.Empty
        Dim ErrorText_Level4 As String = String.Empty
        Dim ErrorText_Level5 As String = String.Empty

        Dim r As DataGridViewRow

        Dim HasAssets, HasEquity, HasExpenses, HasLiabilities, HasRevenues As Boolean

        Select Case FORM_MAIN.CurrentLanguage
            Case "en", "en-EN"
                ErrorText_Level1 = "Level 1 control account for 'Assets' not defined!"
                ErrorCaption = "Error in Structure!"

                ErrorText_Level2 = "Level 1 control account for 'Liabilities' not defined!"
                ErrorText_Level3 = "Level 1 control account for 'Equity' not defined!"
                ErrorText_Level4 = "Level 1 control account for 'Revenues' not defined!"
                ErrorText_Level5 = "Level 1 control account for 'Expenses' not defined!"

            Case "de", "de-DE"

                ErrorText_Level1 = "Für die Kontoart 'Aktivkonto' wurde für Stufe 1 keine Kontengruppe definiert!"
                ErrorCaption = "Fehler in Kontenplanstruktur!"

                ErrorText_Level2 = "Für die Kontoart 'Passivkonto' (Fremdkapital) wurde für Stufe 1 keine Kontengruppe definiert!"
                ErrorText_Level3 = "Für die Kontoart 'Eigenkapital' wurde für Stufe 1 keine Kontengruppe definiert!"
                ErrorText_Level4 = "Für die Kontoart 'Ertragskonto' wurde für Stufe 1 keine Kontengruppe definiert!"
                ErrorText_Level5 = "Für die Kontoart 'Aufwandskonto' wurde für Stufe 1 keine Kontengruppe definiert!"

            Case Else
                ErrorText_Level1 = "Level 1 control account for 'Assets' not defined!"
                ErrorCaption = "Error in Structure!"

                ErrorText_Level2 = "Level 1 control account for 'Liabilities' not defined!"
                ErrorText_Level3 = "Level 1 control account for 'Equity' not defined!"
                ErrorText_Level4 = "Level 1 control account for 'Revenues' not defined!"
                ErrorText_Level5 = "Level 1 control account for 'Expenses' not defined!"

        End Select


        'check if any level 1 account is defined
        HasRecords = False

        ' As with level 2, a chart that has no level-1 rows at all passes silently and skips the
        ' level-1 ordering check.
        For Each r In TableChartAccountsDataGridView.Rows
            If r.Cells(4).Value.ToString = CONTROL_LEVEL1 Then
                HasRecords = True
                Exit For
            End If
        Next r

        ' This early exit is the only way the method ends without reaching the ordering check.
        ' Every chart that has at least one level-1 row gets both checks.
        If HasRecords = False Then
            Exit Sub
        ElseIf HasRecords = ContinueCheck Then
            '#######################################################################################
            'check if assets are defined
            HasAssets = False

            For Each r In TableChartAccountsDataGridView.Rows
                If r.Cells(4).Value.ToString = CONTROL_LEVEL1 AndAlso r.Cells(7).Value.ToString = "1" Then
                    HasAssets = True
                    Exit For
                End If
            Next r

            If HasAssets = False Then

                MessageBox.Show(ErrorText_Level1, _
                ErrorCaption, _
                 System.Windows.Forms.MessageBoxButtons.OK, _
                 System.Windows.Forms.MessageBoxIcon.Warning)
                FORM_MAIN.ChartError(1)
                ButtonCheckStructure.Image = My.Resources.warning16x16x32

            End If

            '#########################################################################
            'check if liabilities are defined
            HasLiabilities = False

            For Each r In TableChartAccountsDataGridView.Rows
                If r.Cells(4).Value.ToString = CONTROL_LEVEL1 AndAlso r.Cells(7).Value.ToString = "2" Then
                    HasLiabilities = True
                    Exit For
                End If
            Next r

            If HasLiabilities = False Then

                MessageBox.Show(ErrorText_Level2, _
                ErrorCaption, _
                System.Windows.Forms.MessageBoxButtons.OK, _
                System.Windows.Forms.MessageBoxIcon.Warning)
                FORM_MAIN.ChartError(1)
                ButtonCheckStructure.Image = My.Resources.warning16x16x32

            End If

            '#########################################################################
            'check if equity is defined
            HasEquity = False

            For Each r In TableChartAccountsDataGridView.Rows
                If r.Cells(4).Value.ToString = CONTROL_LEVEL1 AndAlso r.Cells(7).Value.ToString = "3" Then
                    HasEquity = True
                    Exit For
                End If
            Next r

            If HasEquity = False Then

                MessageBox.Show(ErrorText_Level3, _
                ErrorCaption, _
                System.Windows.Forms.MessageBoxButtons.OK, _
                System.Windows.Forms.MessageBoxIcon.Warning)
                FORM_MAIN.ChartError(1)
                ButtonCheckStructure.Image = My.Resources.warning16x16x32

            End If

            '#######################################################################
            'check if revenues are defined
            HasRevenues = False

            For Each r In TableChartAccountsDataGridView.Rows
                If r.Cells(4).Value.ToString = CONTROL_LEVEL1 AndAlso r.Cells(7).Value.ToString = "4" Then
                    HasRevenues = True
                    Exit For
                End If
            Next r

            If HasRevenues = False Then

                MessageBox.Show(ErrorText_Level4, _
                ErrorCaption, _
                System.Windows.Forms.MessageBoxButtons.OK, _
                System.Windows.Forms.MessageBoxIcon.Warning)
                FORM_MAIN.ChartError(1)
                ButtonCheckStructure.Image = My.Resources.warning16x16x32

            End If

            '#########################################################################
            'check if expenses are defined
            HasExpenses = False

            For Each r In TableChartAccountsDataGridView.Rows
                If r.Cells(4).Value.ToString = CONTROL_LEVEL1 AndAlso r.Cells(7).Value.ToString = "5" Then
                    HasExpenses = True
                    Exit For
                End If
            Next r

            If HasExpenses = False Then

                MessageBox.Show(ErrorText_Level5, _
                ErrorCaption, _
                System.Windows.Forms.MessageBoxButtons.OK, _
                System.Windows.Forms.MessageBoxIcon.Warning)
                FORM_MAIN.ChartError(1)
                ButtonCheckStructure.Image = My.Resources.warning16x16x32

            End If

            ' This runs even when classes were reported missing. A class that has rows but no
            ' level-1 row is reported again by the ordering check, because its first row cannot
            ' then be a level-1 row.
            CheckIfAccGroupsStartWithGroup1()
        End If
    End Sub

    ''' <summary>
    ''' Level-1 twin of CheckIfAccGroupsStartWithGroup2: for each account class "1" to "5" the
    ''' first row of the class in grid order must be a level-1 group account.
    ''' </summary>
    Private Sub CheckIfAccGroupsStartWithGroup1()
        ' Holds the display names of classes 1 to 5 in that order. ClassNames(AccountClass - 1)
        ' maps the loop's class number onto them, so class 3 shows "Equity" or "Eigenkapital".
        Dim ClassNames() As String
        Dim ErrorCaption As String
        Dim LevelString As String

        ' Case Else catches every other code, so both variables are set on every path. "en" and
        ' unknown codes both get the English names.
        Select Case FORM_MAIN.CurrentLanguage
            Case "de", "de-DE"
                ClassNames = New String() {"Aktivkonto", "Passivkonto", "Eigenkapital", "Ertragskonto", "Aufwandskonto"}
                ErrorCaption = "Fehler in Kontenplanstruktur!"
            Case Else
                ClassNames = New String() {"Assets", "Liabilities", "Equity", "Revenues", "Expenses"}
                ErrorCaption = "Error in Structure!"
        End Select

        ' The class number is compared as text via AccountClass.ToString. Class 1 therefore
        ' matches the cell text "1", just as the literal "1" does in
        ' CheckIfAccGroupsStartWithGroup2.
        For AccountClass As Integer = 1 To 5
            ' LevelString is reset for each class, so a class with no rows at all is judged on an
            ' empty LevelString rather than on the previous class's row.
            LevelString = String.Empty

            ' Unlike the level-2 ordering check, no rows are skipped. The very first row of the
            ' class, whatever its level, must be the level-1 group account. Example: class "2"
            ' rows ordered level 1, then level 2, pass; a level-2 row placed first fails.
            For Each r As DataGridViewRow In TableChartAccountsDataGridView.Rows
                If r.Cells("AccountClassID").Value.ToString = AccountClass.ToString Then
                    LevelString = r.Cells("Level").Value.ToString
                    Exit For
                End If
            Next r

            ' Only the first row of each class is judged. Later rows may hold any level, including
            ' further level-1 rows.
            If LevelString <> CONTROL_LEVEL1 Then

                ' The message is built by inserting the class name into a fixed sentence rather
                ' than taken from five preset texts. Its wording matches the level-2 ordering
                ' messages, so both checks read alike to the user.
                Select Case FORM_MAIN.CurrentLanguage
                    Case "de", "de-DE"
                        MessageBox.Show("Gruppenkonto für Stufe 1 in der Kontoart '" & ClassNames(AccountClass - 1) & _
                                        "' muß ganz oben am Anfang der jeweiligen Kontengruppe stehen!", _
                                        ErrorCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Case Else
                        MessageBox.Show("Level 1 control account for '" & ClassNames(AccountClass - 1) & _
                                        "' must be on top of the account group!", _
                                        ErrorCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Select
                ' These side effects are the same ones the other checks use. A failure here
                ' therefore sets the same error state and icon that the click handler clears.
                FORM_MAIN.ChartError(1)
                ButtonCheckStructure.Image = My.Resources.warning16x16x32

            End If
        Next AccountClass

    End Sub

    ''' <summary>
    ''' Runs on demand the structure checks that closing the dialog runs.
    ''' </summary>
    Private Sub ButtonCheckStructure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCheckStructure.Click
        ' Clearing the error state and the icon first makes the icon shown afterwards reflect only
        ' this run. Any check that fails sets it again, and none of them clears it.
        FORM_MAIN.ChartError(0)
        ButtonCheckStructure.Image = Nothing
        ' The checks run in this fixed order, and each shows its own boxes. All-accounts messages
        ' therefore come first, then level 2, then level 1.
        Call CheckIfAllAccountsDefined()
        ' The level-2 pass finishes, including its ordering check, before the level-1 pass starts.
        ' Neither level pass returns a result, so a failure in one never prevents the next from
        ' running.
        Call CheckIfLevel2IsComplete()
        Call CheckIfLevel1IsComplete()
    End Sub


End Class
