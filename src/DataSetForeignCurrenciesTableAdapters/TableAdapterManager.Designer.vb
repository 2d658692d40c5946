Namespace DataSetForeignCurrenciesTableAdapters
    
    '''<summary>
    '''TableAdapterManager ist für die Verwaltung aller TableAdapter in diesem Dataset zuständig.
    '''Die Hauptaufgabe der TableAdapterManager-Klasse ist es, Einfüge-, UPDATE- und DELETE-Anweisungen
    '''in der richtigen Reihenfolge auszuführen.
    '''</summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.ToolboxItem(true),  _
     System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapterManager")>  _
    Public Class TableAdapterManager
        Inherits System.ComponentModel.Component
        
        Private _updateOrder As UpdateOrderOption
        
        Private _forCurDefinitionTableAdapter As ForCurDefinitionTableAdapter
        
        Private _forCurAccountsTableAdapter As ForCurAccountsTableAdapter
        
        Private _backupDataSetBeforeUpdate As Boolean
        
        Private _connection As System.Data.IDbConnection
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UpdateOrder() As UpdateOrderOption
            Get
                Return Me._updateOrder
            End Get
            Set
                Me._updateOrder = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ForCurDefinitionTableAdapter() As ForCurDefinitionTableAdapter
            Get
                Return Me._forCurDefinitionTableAdapter
            End Get
            Set
                If ((Not (Me._forCurDefinitionTableAdapter) Is Nothing)  _
                            AndAlso (Me.TableAdapterInstanceCount = 1)) Then
                    Me._forCurDefinitionTableAdapter = value
                    Return
                End If
                If ((Not (value) Is Nothing)  _
                            AndAlso (Not (Me.MatchTableAdapterConnection(value.Connection)) = true)) Then
                    Throw New System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss die"& _
                            " gleiche Verbindungszeichenfolge verwendet werden.")
                Else
                    Me._forCurDefinitionTableAdapter = value
                End If
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ForCurAccountsTableAdapter() As ForCurAccountsTableAdapter
            Get
                Return Me._forCurAccountsTableAdapter
            End Get
            Set
                If ((Not (Me._forCurAccountsTableAdapter) Is Nothing)  _
                            AndAlso (Me.TableAdapterInstanceCount = 1)) Then
                    Me._forCurAccountsTableAdapter = value
                    Return
                End If
                If ((Not (value) Is Nothing)  _
                            AndAlso (Not (Me.MatchTableAdapterConnection(value.Connection)) = true)) Then
                    Throw New System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss die"& _
                            " gleiche Verbindungszeichenfolge verwendet werden.")
                Else
                    Me._forCurAccountsTableAdapter = value
                End If
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BackupDataSetBeforeUpdate() As Boolean
            Get
                Return Me._backupDataSetBeforeUpdate
            End Get
            Set
                Me._backupDataSetBeforeUpdate = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public Property Connection() As System.Data.IDbConnection
            Get
                If (Not (Me._connection) Is Nothing) Then
                    Return Me._connection
                End If
                If ((Not (Me._forCurDefinitionTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._forCurDefinitionTableAdapter.Connection) Is Nothing)) Then
                    Return Me._forCurDefinitionTableAdapter.Connection
                End If
                If ((Not (Me._forCurAccountsTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._forCurAccountsTableAdapter.Connection) Is Nothing)) Then
                    Return Me._forCurAccountsTableAdapter.Connection
                End If
                Return Nothing
            End Get
            Set
                Me._connection = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property TableAdapterInstanceCount() As Integer
            Get
                Dim count As Integer = 0
                If (Not (Me._forCurDefinitionTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._forCurAccountsTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                Return count
            End Get
        End Property
        
        '''<summary>
        '''Aktualisierungsfunktionen für alle Tabellen werden in der Update-Hierarchie-Reihenfolge aufgerufen.
        '''</summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function UpdateUpdatedRows(ByVal dataSet As DataSetForeignCurrencies, ByVal allChangedRows As System.Collections.Generic.List(Of System.Data.DataRow), ByVal allAddedRows As System.Collections.Generic.List(Of System.Data.DataRow)) As Integer
            Dim result As Integer = 0
            If (Not (Me._forCurDefinitionTableAdapter) Is Nothing) Then
                Dim updatedRows() As System.Data.DataRow = dataSet.ForCurDefinition.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._forCurDefinitionTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._forCurAccountsTableAdapter) Is Nothing) Then
                Dim updatedRows() As System.Data.DataRow = dataSet.ForCurAccounts.Select(Nothing, Nothing, System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._forCurAccountsTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            Return result
        End Function
        
        '''<summary>
        '''Aktualisierungsfunktionen für alle Tabellen werden in der Update-Hierarchie-Reihenfolge aufgerufen.
        '''</summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function UpdateInsertedRows(ByVal dataSet As DataSetForeignCurrencies, ByVal allAddedRows As System.Collections.Generic.List(Of System.Data.DataRow)) As Integer
            Dim result As Integer = 0
            If (Not (Me._forCurDefinitionTableAdapter) Is Nothing) Then
                Dim addedRows() As System.Data.DataRow = dataSet.ForCurDefinition.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._forCurDefinitionTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._forCurAccountsTableAdapter) Is Nothing) Then
                Dim addedRows() As System.Data.DataRow = dataSet.ForCurAccounts.Select(Nothing, Nothing, System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._forCurAccountsTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            Return result
        End Function
        
        '''<summary>
        '''Löschfunktionen für alle Tabellen werden in umgekehrter Update-Hierarchie-Reihenfolge aufgerufen.
        '''</summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function UpdateDeletedRows(ByVal dataSet As DataSetForeignCurrencies, ByVal allChangedRows As System.Collections.Generic.List(Of System.Data.DataRow)) As Integer
            Dim result As Integer = 0
            If (Not (Me._forCurAccountsTableAdapter) Is Nothing) Then
                Dim deletedRows() As System.Data.DataRow = dataSet.ForCurAccounts.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._forCurAccountsTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._forCurDefinitionTableAdapter) Is Nothing) Then
                Dim deletedRows() As System.Data.DataRow = dataSet.ForCurDefinition.Select(Nothing, Nothing, System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._forCurDefinitionTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            Return result
        End Function
        
        '''<summary>
        '''Entfernt Zeilen aus dem geänderten Zeilenarray, das dem angefügten Zeilenarray gleicht.
        '''</summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function GetRealUpdatedRows(ByVal updatedRows() As System.Data.DataRow, ByVal allAddedRows As System.Collections.Generic.List(Of System.Data.DataRow)) As System.Data.DataRow()
            If ((updatedRows Is Nothing)  _
                        OrElse (updatedRows.Length < 1)) Then
                Return updatedRows
            End If
            If ((allAddedRows Is Nothing)  _
                        OrElse (allAddedRows.Count < 1)) Then
                Return updatedRows
            End If
            Dim realUpdatedRows As System.Collections.Generic.List(Of System.Data.DataRow) = New System.Collections.Generic.List(Of System.Data.DataRow)()
            Dim i As Integer
            For i = 0 To (updatedRows.Length - 1)
                Dim row As System.Data.DataRow = updatedRows(i)
                If (allAddedRows.Contains(row) = false) Then
                    realUpdatedRows.Add(row)
                End If
            Next
            Return realUpdatedRows.ToArray
        End Function
        
        '''<summary>
        '''Alle TableAdapters in diesem Objekt entsprechen der Reihenfolge der Einfüge-, UPDATE- und DELETE-Anweisungen.
        '''</summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function UpdateAll(ByVal dataSet As DataSetForeignCurrencies) As Integer
            If (dataSet Is Nothing) Then
                Throw New System.ArgumentNullException("dataSet")
            End If
            If (dataSet.HasChanges = false) Then
                Return 0
            End If
            Dim workConnection As System.Data.IDbConnection = Me.Connection
            If (workConnection Is Nothing) Then
                Throw New System.ApplicationException("TableAdapterManager enthält keine Verbindungsinformationen. Legen Sie jede TableAdapterM"& _
                        "anager TableAdapter-Eigenschaft auf eine gültige TableAdapter-Instanz fest.")
            End If
            Dim workConnOpened As Boolean = false
            If ((workConnection.State And System.Data.ConnectionState.Closed)  _
                        = System.Data.ConnectionState.Closed) Then
                workConnection.Open
                workConnOpened = true
            End If
            Dim workTransaction As System.Data.IDbTransaction = workConnection.BeginTransaction
            If (workTransaction Is Nothing) Then
                Throw New System.ApplicationException("Die Transaktion kann nicht gestartet werden. Die aktuelle Datenverbindung unterstützt"& _
                        " keine Transaktionen, oder der aktuelle Zustand lässt den Start der Transaktion"& _
                        " nicht zu.")
            End If
            Dim allChangedRows As System.Collections.Generic.List(Of System.Data.DataRow) = New System.Collections.Generic.List(Of System.Data.DataRow)()
            Dim allAddedRows As System.Collections.Generic.List(Of System.Data.DataRow) = New System.Collections.Generic.List(Of System.Data.DataRow)()
            Dim adaptersWithAcceptChangesDuringUpdate As System.Collections.Generic.List(Of System.Data.Common.DataAdapter) = New System.Collections.Generic.List(Of System.Data.Common.DataAdapter)()
            Dim revertConnections As System.Collections.Generic.Dictionary(Of Object, System.Data.IDbConnection) = New System.Collections.Generic.Dictionary(Of Object, System.Data.IDbConnection)()
            Dim result As Integer = 0
            Dim backupDataSet As System.Data.DataSet = Nothing
            If Me.BackupDataSetBeforeUpdate Then
                backupDataSet = New System.Data.DataSet()
                backupDataSet.Merge(dataSet)
            End If
            Try 
                '---- Für das Update wird die Verbindung verwendet
                If (Not (Me._forCurDefinitionTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._forCurDefinitionTableAdapter, Me._forCurDefinitionTableAdapter.Connection)
                    Me._forCurDefinitionTableAdapter.Connection = CType(workConnection,System.Data.OleDb.OleDbConnection)
                    Me._forCurDefinitionTableAdapter.Transaction = CType(workTransaction,System.Data.OleDb.OleDbTransaction)
                    If Me._forCurDefinitionTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._forCurDefinitionTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._forCurDefinitionTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._forCurAccountsTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._forCurAccountsTableAdapter, Me._forCurAccountsTableAdapter.Connection)
                    Me._forCurAccountsTableAdapter.Connection = CType(workConnection,System.Data.OleDb.OleDbConnection)
                    Me._forCurAccountsTableAdapter.Transaction = CType(workTransaction,System.Data.OleDb.OleDbTransaction)
                    If Me._forCurAccountsTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._forCurAccountsTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._forCurAccountsTableAdapter.Adapter)
                    End If
                End If
                '---- Aktualisierung in der Hierarchie ausführen
                If (Me.UpdateOrder = UpdateOrderOption.UpdateInsertDelete) Then
                    result = (result + Me.UpdateUpdatedRows(dataSet, allChangedRows, allAddedRows))
                    result = (result + Me.UpdateInsertedRows(dataSet, allAddedRows))
                Else
                    result = (result + Me.UpdateInsertedRows(dataSet, allAddedRows))
                    result = (result + Me.UpdateUpdatedRows(dataSet, allChangedRows, allAddedRows))
                End If
                result = (result + Me.UpdateDeletedRows(dataSet, allChangedRows))
                workTransaction.Commit
                '---- addierte Zeilen akzeptieren
                If (0 < allAddedRows.Count) Then
                    Dim rows((allAddedRows.Count) - 1) As System.Data.DataRow
                    allAddedRows.CopyTo(rows)
                    Dim i As Integer
                    For i = 0 To (rows.Length - 1)
                        Dim row As System.Data.DataRow = rows(i)
                        row.AcceptChanges
                    Next
                End If
                '---- geänderte Zeilen akzeptieren
                If (0 < allChangedRows.Count) Then
                    Dim rows((allChangedRows.Count) - 1) As System.Data.DataRow
                    allChangedRows.CopyTo(rows)
                    Dim i As Integer
                    For i = 0 To (rows.Length - 1)
                        Dim row As System.Data.DataRow = rows(i)
                        row.AcceptChanges
                    Next
                End If
            Catch ex As System.Exception
                workTransaction.Rollback
                '---- Dataset-Status zurücksetzen
                If Me.BackupDataSetBeforeUpdate Then
                    dataSet.Clear
                    dataSet.Merge(backupDataSet)
                Else
                    If (0 < allAddedRows.Count) Then
                        Dim rows((allAddedRows.Count) - 1) As System.Data.DataRow
                        allAddedRows.CopyTo(rows)
                        Dim i As Integer
                        For i = 0 To (rows.Length - 1)
                            Dim row As System.Data.DataRow = rows(i)
                            row.AcceptChanges
                            row.SetAdded
                        Next
                    End If
                End If
                Throw ex
            Finally
                If workConnOpened Then
                    workConnection.Close
                End If
                If (Not (Me._forCurDefinitionTableAdapter) Is Nothing) Then
                    Me._forCurDefinitionTableAdapter.Connection = CType(revertConnections(Me._forCurDefinitionTableAdapter),System.Data.OleDb.OleDbConnection)
                    Me._forCurDefinitionTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._forCurAccountsTableAdapter) Is Nothing) Then
                    Me._forCurAccountsTableAdapter.Connection = CType(revertConnections(Me._forCurAccountsTableAdapter),System.Data.OleDb.OleDbConnection)
                    Me._forCurAccountsTableAdapter.Transaction = Nothing
                End If
                If (0 < adaptersWithAcceptChangesDuringUpdate.Count) Then
                    Dim adapters((adaptersWithAcceptChangesDuringUpdate.Count) - 1) As System.Data.Common.DataAdapter
                    adaptersWithAcceptChangesDuringUpdate.CopyTo(adapters)
                    Dim i As Integer
                    For i = 0 To (adapters.Length - 1)
                        Dim adapter As System.Data.Common.DataAdapter = adapters(i)
                        adapter.AcceptChangesDuringUpdate = true
                    Next
                End If
            End Try
            Return result
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overridable Function MatchTableAdapterConnection(ByVal inputConnection As System.Data.IDbConnection) As Boolean
            If (Not (Me._connection) Is Nothing) Then
                Return true
            End If
            If ((Me.Connection Is Nothing)  _
                        OrElse (inputConnection Is Nothing)) Then
                Return true
            End If
            If String.Equals(Me.Connection.ConnectionString, inputConnection.ConnectionString, System.StringComparison.Ordinal) Then
                Return true
            End If
            Return false
        End Function
        
        Public Enum UpdateOrderOption
            
            InsertUpdateDelete = 0
            
            UpdateInsertDelete = 1
        End Enum
    End Class
End Namespace
