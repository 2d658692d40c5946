Partial Class FormTransactions
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelDAcc As System.Windows.Forms.Label
    Friend WithEvents LabelCAcc As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonMemo As System.Windows.Forms.Button
    Friend WithEvents ButtonCalculator As System.Windows.Forms.Button
    Friend WithEvents ButtonPostToJournal As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelCC As System.Windows.Forms.Label
    Friend WithEvents DataSetTransactions As AccountPro3000.DataSetTransactions
    Friend WithEvents JournalTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents JournalTableTableAdapter As AccountPro3000.DataSetTransactionsTableAdapters.JournalTableTableAdapter
    Friend WithEvents DateDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents AmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents JournalDataIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VoucherTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CostCenterComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents JournalTableDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonEnter As System.Windows.Forms.Button
    Friend WithEvents CancelLineButton As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FCRateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FCAmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelRate As System.Windows.Forms.Label
    Friend WithEvents GroupBoxFC As System.Windows.Forms.GroupBox
    Friend WithEvents CreditAccountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DebitAccountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents LinkLabelDebitAcc As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelCreditAcc As System.Windows.Forms.LinkLabel
    Friend WithEvents LabelDebitBalance As System.Windows.Forms.Label
    Friend WithEvents LabelCreditBalance As System.Windows.Forms.Label
    Friend WithEvents ButtonChartCredit As System.Windows.Forms.Button
    Friend WithEvents ButtonChartDebit As System.Windows.Forms.Button

End Class
