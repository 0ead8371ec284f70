' Stand-in for the framework's business layer: keeps its rows in a DataTable and reads them
' through the connection in Data.DataSources.
Imports System.Data.Common
Imports MicroFour.StrataFrame.Data

Namespace Business

    Public Enum BusinessEditingState
        Idle
    End Enum

    Public Enum BusinessCloneDataType
        ClearAndFill = 0
    End Enum

    Public Enum AppendDataTableOptions
        AppendAll = 0
        ReplaceExistingRecords = 1
    End Enum

    Public Class AfterSaveUndoEventArgs
        Inherits EventArgs
        Public Property RowsAffected As Integer
    End Class

    Public Class NavigatedEventArgs
        Inherits EventArgs
    End Class

    Public Class EditingStateChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class BusinessLayer
        ''' <summary>
        ''' The stub has no Save, so AfterSave is never raised here; in StrataFrame a business
        ''' object raises it after a save.
        ''' </summary>
        Public Event AfterSave(ByVal e As AfterSaveUndoEventArgs)
        Public Event Navigated(ByVal e As NavigatedEventArgs)
        ''' <summary>
        ''' EditingStateChanged is never raised in this stub. StrataFrame raises it when the editing
        ''' state changes.
        ''' </summary>
        Public Event EditingStateChanged(ByVal e As EditingStateChangedEventArgs)
        Public Event SetDefaultValues()

        Private _rows As New DataTable
        Private _currentRowIndex As Integer = -1

        Public Property TableName As String
        Public Property PrimaryKeyField As String

        Public ReadOnly Property Count As Integer
            Get
                Return _rows.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' -1 when there is no current row.
        ''' </summary>
        Public ReadOnly Property CurrentRowIndex As Integer
            Get
                Return _currentRowIndex
            End Get
        End Property

        Public ReadOnly Property CurrentRow As DataRow
            Get
                Return _rows.Rows(_currentRowIndex)
            End Get
        End Property

        Public Property Item(ByVal fieldName As String) As Object
            Get
                Return CurrentRow(fieldName)
            End Get
            Set(ByVal value As Object)
                CurrentRow(fieldName) = value
            End Set
        End Property

        ''' <summary>
        ''' An object with no columns yet takes them from TableName in the data source. New rows take
        ''' the temporary keys -1, -2, ... as they are not saved.
        ''' </summary>
        Public Sub Add()
            If _rows.Columns.Count = 0 AndAlso DataSources.Connection IsNot Nothing Then
                _rows = Query(String.Format("Select * From {0} Where 1 = 0", TableName), New Dictionary(Of String, Object))
            End If
            With _rows.Columns(PrimaryKeyField)
                .AutoIncrement = True
                .AutoIncrementSeed = -1
                .AutoIncrementStep = -1
            End With
            _rows.Rows.Add(_rows.NewRow())
            _currentRowIndex = Count - 1
            ' Add leaves the editing state unchanged in this stub, unlike StrataFrame, where Add
            ' puts the object into its adding state.
            RaiseEvent SetDefaultValues()
            RaiseEvent Navigated(New NavigatedEventArgs)
        End Sub

        Public Sub NavigateToPrimaryKey(ByVal id As Object)
            Dim index As Integer = IndexOfKey(id)
            If index < 0 Then Exit Sub
            MoveTo(index)
        End Sub

        Public Sub CopyDataFrom(ByVal data As DataTable, ByVal cloneType As BusinessCloneDataType)
            _rows = data.Copy()
            MoveTo(0)
        End Sub

        Public Sub FillByPrimaryKey(ByVal id As Object)
            _rows = Query(String.Format("Select * From {0} Where {1} = @pk", TableName, PrimaryKeyField),
                          New Dictionary(Of String, Object) From {{"@pk", id}})
            MoveTo(0)
        End Sub

        ''' <summary>
        ''' Runs the command's text and parameters on the data source; the current row stays.
        ''' </summary>
        Public Sub AppendDataTable(ByVal command As DbCommand, ByVal options As AppendDataTableOptions)
            Dim parameters = command.Parameters.Cast(Of DbParameter)().ToDictionary(Function(p) p.ParameterName, Function(p) p.Value)
            Dim newRows As DataTable = Query(command.CommandText, parameters)
            If _rows.Columns.Count = 0 Then _rows = newRows.Clone()

            For Each row As DataRow In newRows.Rows
                Dim index As Integer = IndexOfKey(row(PrimaryKeyField))
                If index >= 0 AndAlso options = AppendDataTableOptions.ReplaceExistingRecords Then
                    _rows.Rows(index).ItemArray = row.ItemArray
                    _rows.Rows(index).AcceptChanges()
                Else
                    _rows.ImportRow(row)
                End If
            Next
        End Sub

        Private Sub MoveTo(ByVal index As Integer)
            _currentRowIndex = If(index < Count, index, -1)
            RaiseEvent Navigated(New NavigatedEventArgs)
        End Sub

        Private Function IndexOfKey(ByVal id As Object) As Integer
            Dim key As Object = Convert.ChangeType(id, _rows.Columns(PrimaryKeyField).DataType)
            For index As Integer = 0 To Count - 1
                If key.Equals(_rows.Rows(index)(PrimaryKeyField)) Then Return index
            Next
            Return -1
        End Function

        Private Shared Function Query(ByVal sql As String, ByVal parameters As Dictionary(Of String, Object)) As DataTable
            If DataSources.Connection Is Nothing Then
                Throw New InvalidOperationException("No data source is set: assign DataSources.Connection first.")
            End If

            Using command As DbCommand = DataSources.Connection.CreateCommand()
                command.CommandText = sql
                For Each pair In parameters
                    Dim parameter As DbParameter = command.CreateParameter()
                    parameter.ParameterName = pair.Key
                    parameter.Value = pair.Value
                    command.Parameters.Add(parameter)
                Next
                Dim result As New DataTable
                Using reader As DbDataReader = command.ExecuteReader()
                    result.Load(reader)
                End Using
                Return result
            End Using
        End Function
    End Class

End Namespace
