Namespace My

    ''' <summary>
    ''' Additions to the generated settings class for running under Mono.
    ''' Mono's Windows Forms binding moves a changed setting into a bound control only when the
    ''' data source raises a "[Name]Changed" event (it ignores INotifyPropertyChanged). The events
    ''' below cover the settings the code writes while a control bound to them is open: the
    ''' colour scheme of FORM_MAIN, the backup folder of DialogBackUp and the current-date option
    ''' of DialogFormTransactionFormOptions.
    ''' Mono's settings provider writes an empty value for every setting still at its default, so
    ''' Save first marks each loaded value as set; the file then holds every value as text.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings

        Public Event BackColorChanged As EventHandler
        Public Event LabelForeColorChanged As EventHandler
        Public Event BackupFolderChanged As EventHandler
        Public Event SetCurrentDateChanged As EventHandler

        Protected Overrides Sub OnPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
            MyBase.OnPropertyChanged(sender, e)
            Select Case e.PropertyName
                Case "BackColor" : RaiseEvent BackColorChanged(Me, EventArgs.Empty)
                Case "LabelForeColor" : RaiseEvent LabelForeColorChanged(Me, EventArgs.Empty)
                Case "BackupFolder" : RaiseEvent BackupFolderChanged(Me, EventArgs.Empty)
                Case "SetCurrentDate" : RaiseEvent SetCurrentDateChanged(Me, EventArgs.Empty)
            End Select
        End Sub

        Public Overrides Sub Save()
            For Each value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
