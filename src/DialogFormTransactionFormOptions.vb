''' <summary>
''' Shows transaction options from My.Settings as radio buttons and writes the chosen voucher-number
''' mode back to My.Settings as soon as one of its three mode buttons is clicked. On load, saved
''' settings pick the skip-post, voucher and tab-stop buttons. The voucher Yes/No choice enables or
''' disables the three mode buttons. OK and Cancel only set DialogResult and close, so nothing here
''' undoes mode settings written before Cancel.
''' </summary>
Public Class DialogFormTransactionFormOptions

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub RadioButtonYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonVoucherYes.CheckedChanged

        'subrutine keterkaitan radio buttoon voucher number
        Select Case RadioButtonVoucherYes.Checked
            Case False
                ' While voucher numbering is off, the mode buttons are greyed out, but their saved
                ' flags keep their last values.
                RadioButtonIncrement.Enabled = False
                RadioButtonKeepLast.Enabled = False
                RadioButtonEmpty.Enabled = False

            Case True
                RadioButtonIncrement.Enabled = True
                RadioButtonKeepLast.Enabled = True
                RadioButtonEmpty.Enabled = True

        End Select
    End Sub

    ''' <summary>
    ''' Checking a button here can raise RadioButtonYes_CheckedChanged, which keeps the mode
    ''' buttons' Enabled state in step.
    ''' </summary>
    Private Sub DialogFormTransactionsOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'checked toCheck radio button Skip Post At Save 
        If My.Settings.SkipPostYes = False Then
            ' A False SkipPostYes selects the No button; for the other two settings, True selects
            ' the first button.
            RadioButtonSkipNo.Checked = True
        Else
            RadioButtonSkipYes.Checked = True
        End If

        'checked toCheck radio button Select Voucher Number 
        If My.Settings.RadioButtonVoucherYes = True Then
            RadioButtonVoucherYes.Checked = True
        Else
            RadioButtonVoucherNo.Checked = True
            ' Checking VoucherNo need not raise a change event on VoucherYes, so the mode buttons
            ' are disabled here directly.
            RadioButtonIncrement.Enabled = False
            RadioButtonKeepLast.Enabled = False
            RadioButtonEmpty.Enabled = False
        End If

        'checked toCheck radio button Tab Stop On 
        If My.Settings.RadioButtonEnterKey = True Then
            RadioButtonEnterKey.Checked = True
        Else
            RadioButtonTabKey.Checked = True
        End If

    End Sub

    Private Sub RadioButtonIncrement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonIncrement.Click
        RadioButtonIncrement.Checked = True
        ' Each mode click sets exactly one of the three voucher flags True and clears the other
        ' two, so only one mode is ever saved at a time.
        My.Settings.VoucherIncrementAuto = True
        My.Settings.VoucherKeepLast = False
        My.Settings.VoucherEmptyField = False
    End Sub

    Private Sub RadioButtonKeepLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonKeepLast.Click
        RadioButtonKeepLast.Checked = True
        My.Settings.VoucherIncrementAuto = False
        My.Settings.VoucherKeepLast = True
        My.Settings.VoucherEmptyField = False
    End Sub

    Private Sub RadioButtonEmpty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonEmpty.Click
        RadioButtonEmpty.Checked = True
        My.Settings.VoucherIncrementAuto = False
        My.Settings.VoucherKeepLast = False
        My.Settings.VoucherEmptyField = True
    End Sub

    Private Sub RadioButtonVoucherYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonVoucherYes.Click
        RadioButtonVoucherYes.Checked = True
    End Sub

    Private Sub RadioButtonVoucherNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonVoucherNo.Click
        RadioButtonVoucherNo.Checked = True
    End Sub
End Class
