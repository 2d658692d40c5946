<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DialogCloseOpenBooks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The field initializers below, such as strConnPW and User, run before InitializeComponent in
    ''' this constructor, so none of them can rely on a control of this form.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the components throws.
        Try
            ' InitializeComponent never assigns components, so the Nothing check is what stops
            ' this line from throwing. When disposing is False the call comes from a finalizer,
            ' where other managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogCloseOpenBooks))
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.GroupBoxSystemName = New System.Windows.Forms.GroupBox
        Me.LabelSystemName = New System.Windows.Forms.Label
        Me.TextBoxSystemName = New System.Windows.Forms.TextBox
        Me.ButtonOpenNewYear = New System.Windows.Forms.Button
        Me.ButtonUpdateNewYear = New System.Windows.Forms.Button
        Me.GroupBoxPeriod = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.DateTimePickerFrom = New System.Windows.Forms.DateTimePicker
        Me.DateTimePickerTo = New System.Windows.Forms.DateTimePicker
        Me.GroupBoxDataDir = New System.Windows.Forms.GroupBox
        Me.TextBoxDataDirectory = New System.Windows.Forms.TextBox
        Me.OleDbConnectionOldYear = New System.Data.OleDb.OleDbConnection
        Me.OleDbCommandNewYear = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnectionNewYear = New System.Data.OleDb.OleDbConnection
        Me.OleDbCommandOldYear = New System.Data.OleDb.OleDbCommand
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.OleDbConnectionMetaData = New System.Data.OleDb.OleDbConnection
        Me.OleDbCommandMetaData = New System.Data.OleDb.OleDbCommand
        Me.GroupBoxSystemName.SuspendLayout()
        Me.GroupBoxPeriod.SuspendLayout()
        Me.GroupBoxDataDir.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonCancel
        '
        resources.ApplyResources(Me.ButtonCancel, "ButtonCancel")
        Me.ButtonCancel.CausesValidation = False
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Name = "ButtonCancel"
        '
        'GroupBoxSystemName
        '
        Me.GroupBoxSystemName.Controls.Add(Me.LabelSystemName)
        Me.GroupBoxSystemName.Controls.Add(Me.TextBoxSystemName)
        Me.GroupBoxSystemName.Controls.Add(Me.ButtonOpenNewYear)
        Me.GroupBoxSystemName.Controls.Add(Me.ButtonUpdateNewYear)
        resources.ApplyResources(Me.GroupBoxSystemName, "GroupBoxSystemName")
        Me.GroupBoxSystemName.Name = "GroupBoxSystemName"
        Me.GroupBoxSystemName.TabStop = False
        '
        'LabelSystemName
        '
        resources.ApplyResources(Me.LabelSystemName, "LabelSystemName")
        Me.LabelSystemName.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LabelSystemName.Name = "LabelSystemName"
        '
        'TextBoxSystemName
        '
        Me.TextBoxSystemName.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.TextBoxSystemName, "TextBoxSystemName")
        Me.TextBoxSystemName.Name = "TextBoxSystemName"
        '
        'ButtonOpenNewYear
        '
        resources.ApplyResources(Me.ButtonOpenNewYear, "ButtonOpenNewYear")
        Me.ButtonOpenNewYear.Name = "ButtonOpenNewYear"
        Me.ButtonOpenNewYear.UseVisualStyleBackColor = True
        '
        'ButtonUpdateNewYear
        '
        resources.ApplyResources(Me.ButtonUpdateNewYear, "ButtonUpdateNewYear")
        Me.ButtonUpdateNewYear.Name = "ButtonUpdateNewYear"
        Me.ButtonUpdateNewYear.UseVisualStyleBackColor = True
        '
        'GroupBoxPeriod
        '
        Me.GroupBoxPeriod.Controls.Add(Me.Label3)
        Me.GroupBoxPeriod.Controls.Add(Me.Label2)
        Me.GroupBoxPeriod.Controls.Add(Me.DateTimePickerFrom)
        Me.GroupBoxPeriod.Controls.Add(Me.DateTimePickerTo)
        resources.ApplyResources(Me.GroupBoxPeriod, "GroupBoxPeriod")
        Me.GroupBoxPeriod.Name = "GroupBoxPeriod"
        Me.GroupBoxPeriod.TabStop = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'DateTimePickerFrom
        '
        Me.DateTimePickerFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePickerFrom, "DateTimePickerFrom")
        Me.DateTimePickerFrom.Name = "DateTimePickerFrom"
        '
        'DateTimePickerTo
        '
        Me.DateTimePickerTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePickerTo, "DateTimePickerTo")
        Me.DateTimePickerTo.Name = "DateTimePickerTo"
        '
        'GroupBoxDataDir
        '
        Me.GroupBoxDataDir.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBoxDataDir.Controls.Add(Me.TextBoxDataDirectory)
        resources.ApplyResources(Me.GroupBoxDataDir, "GroupBoxDataDir")
        Me.GroupBoxDataDir.Name = "GroupBoxDataDir"
        Me.GroupBoxDataDir.TabStop = False
        '
        'TextBoxDataDirectory
        '
        Me.TextBoxDataDirectory.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.TextBoxDataDirectory, "TextBoxDataDirectory")
        Me.TextBoxDataDirectory.Name = "TextBoxDataDirectory"
        Me.TextBoxDataDirectory.ReadOnly = True
        '
        'OleDbCommandNewYear
        '
        Me.OleDbCommandNewYear.Connection = Me.OleDbConnectionNewYear
        '
        'OleDbConnectionNewYear
        '
        Me.OleDbConnectionNewYear.ConnectionString = My.MySettings.Default.RendaToConnectionStringConfig
        '
        'OleDbCommandOldYear
        '
        Me.OleDbCommandOldYear.Connection = Me.OleDbConnectionOldYear
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ButtonCancel)
        Me.TabPage1.Controls.Add(Me.GroupBoxSystemName)
        Me.TabPage1.Controls.Add(Me.GroupBoxPeriod)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GroupBoxDataDir)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        '
        'OleDbCommandMetaData
        '
        Me.OleDbCommandMetaData.Connection = Me.OleDbConnectionMetaData
        '
        'DialogCloseOpenBooks
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogCloseOpenBooks"
        Me.ShowInTaskbar = False
        Me.GroupBoxSystemName.ResumeLayout(False)
        Me.GroupBoxSystemName.PerformLayout()
        Me.GroupBoxPeriod.ResumeLayout(False)
        Me.GroupBoxPeriod.PerformLayout()
        Me.GroupBoxDataDir.ResumeLayout(False)
        Me.GroupBoxDataDir.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' CausesValidation is False and DialogResult is Cancel, and the form uses this button as its
    ''' CancelButton. Esc or a click therefore closes the dialog with Cancel and runs no validation
    ''' on the other controls.
    ''' </summary>
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBoxSystemName As System.Windows.Forms.GroupBox
    Friend WithEvents LabelSystemName As System.Windows.Forms.Label
    Friend WithEvents TextBoxSystemName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Format Short shows only the date part, but Value still carries a time of day, so code that
    ''' compares these dates must allow for it.
    ''' </summary>
    Friend WithEvents DateTimePickerFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBoxDataDir As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' ReadOnly is set in InitializeComponent, so the user cannot type a path here and only code
    ''' can change the text.
    ''' </summary>
    Friend WithEvents TextBoxDataDirectory As System.Windows.Forms.TextBox
    ''' <summary>
    ''' InitializeComponent sets no ConnectionString here, unlike the new-year connection.
    ''' OleDbCommandOldYear is bound to this connection, so it needs a connection string before it
    ''' can open.
    ''' </summary>
    Friend WithEvents OleDbConnectionOldYear As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Its ConnectionString is copied from the application setting once, when InitializeComponent
    ''' runs, and OleDbCommandNewYear is bound to it.
    ''' </summary>
    Friend WithEvents OleDbConnectionNewYear As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommandNewYear As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbCommandOldYear As System.Data.OleDb.OleDbCommand
    Friend WithEvents ButtonOpenNewYear As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdateNewYear As System.Windows.Forms.Button
    ''' <summary>
    ''' Its SelectedIndex decides which help topic F1 opens in the KeyDown handler. A new or
    ''' reordered tab page changes that mapping.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Like the old-year connection, this one gets no ConnectionString in InitializeComponent, and
    ''' OleDbCommandMetaData is bound to it.
    ''' </summary>
    Friend WithEvents OleDbConnectionMetaData As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommandMetaData As System.Data.OleDb.OleDbCommand

    ''' <summary>
    ''' Evaluated once when the form is constructed; Load reads it again before the dialog is shown.
    ''' </summary>
    Dim strConnPW As String = Module1_DBInfo.strConnPW()
    Dim strConnOldYear As String
    Dim dblPLAccBalance As Double
    Dim strOpeningBalanceDate As String
    ''' <summary>
    ''' Taken at construction and upper-cased, so later comparisons with this value do not depend on
    ''' case.
    ''' </summary>
    Dim User As String = My.User.Name.ToUpper
    Dim BALANCEFORWARD As String = String.Empty
    Dim OpenBalAccBalance As Double
    Dim strOpenBalAccBalance As String
    Dim SQLUpdateOpenAccBal As String
    Dim SQLMinID As String
    Dim SQLMaxID As String
    ''' <summary>
    ''' Being fields, these row IDs keep their values between calls for the life of the dialog, so
    ''' code that reuses them must reset them itself.
    ''' </summary>
    Dim RowIDMin As Int32 = 0
    Dim RowIDMax As Int32 = 0
    Dim RowIDCurrent As Int32 = 0
    Dim SQLAccBal As String
    Dim dblCurrRowBalance As Double
    Dim strCurrRowBalance As String
    Dim SQLUpdateBal As String
    Dim SQLFCAccBal As String
    Dim dblCurrFCRowBalance As Double
    Dim strCurrFCRowBalance As String
    Dim SQLUpdateFCBal As String
    Dim ProfitLossAccNumber As String
    Dim dblProfitLossAccBalance As Double = 0

    ''' <summary>
    ''' Both data sets are created empty with the form and shared by all its methods. Tables filled
    ''' into them stay until cleared or until the form is gone.
    ''' </summary>
    Dim dsCurrentYearChart As New DataSet
    Dim dsNextYearChart As New DataSet

    Private Sub DialogCloseOpenBooks_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Resets this form's cursor when it closes, so any cursor set while the dialog worked is
        ' not left on it.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub DialogCloseOpenBooks_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' This handler only sees F1 because KeyPreview is set to True in InitializeComponent;
        ' without it the focused control would take the key first.
        If (e.KeyCode = Keys.F1) Then
            ' The help topic follows the selected tab: index 0 is the page with system name and
            ' period, index 1 the page with the data directory.
            Select Case (TabControl1.SelectedIndex)
                Case 0
                    ' Language codes are matched exactly, so a value such as "de-AT" falls to Case
                    ' Else and opens the English help.
                    Select Case (FORM_MAIN.CurrentLanguage)
                        Case "en", "en-US"
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                            ' The first call opens the help file at its contents; this second call
                            ' then moves to the keyword index entry for the topic.
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Year-End-Entries")
                        ' The German branch opens the German help file with a German keyword. Each
                        ' ShowHelp pair must name the same file, or the index lookup opens a
                        ' different file from the one shown at its contents.
                        Case "de", "de-DE"
                            Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Jahresabschluss")
                        ' Any language other than the listed English and German codes gets the
                        ' English help, the same as the first case.
                        Case Else
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Year-End-Entries")
                    End Select
                ' The second tab uses the same language matching as the first, with the database
                ' path topic in place of the year-end topic.
                Case 1
                    Select Case (FORM_MAIN.CurrentLanguage)
                        Case "en", "en-US"
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Database Path")
                        Case "de", "de-DE"
                            Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpDE.chm", HelpNavigator.KeywordIndex, "Datenbankverzeichnis")
                        Case Else
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.TableOfContents)
                            Help.ShowHelp(Me, "ASHelpEN.chm", HelpNavigator.KeywordIndex, "Database Path")
                    End Select
            End Select
        End If
    End Sub

    Private Sub DialogCloseOpenBooks_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Read again here, so a value that changed between construction and showing the dialog is
        ' used instead of the one from the field initializer.
        strConnPW = Module1_DBInfo.strConnPW()

        ' Load runs once, before the form is first shown, so this call completes before the user
        ' can touch the date pickers.
        SetDateTimePickerMinMaxDate()
    End Sub
End Class
