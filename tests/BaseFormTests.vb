Imports Mono.Data.Sqlite
Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.Data

''' <summary>
''' BaseForm's load modes, captions and events on RamsProjectBaseForm, with a business object
''' over an in-memory SQLite table.
''' </summary>
Public Class BaseFormTests
    Inherits WindowTests

    ''' <summary>
    ''' Shared through DataSources.Connection, which every business-layer query reads; the in-memory
    ''' database exists only while this connection stays open.
    ''' </summary>
    Private _connection As SqliteConnection

    <SetUp> Public Sub OpenDataSource()
        _connection = New SqliteConnection("Data Source=:memory:")
        _connection.Open()
        Using command = _connection.CreateCommand()
            ' Both seeded rows belong to project 3, with keys 1 and 2.
            command.CommandText = "Create Table Remediation (RemediationID INT PRIMARY KEY, ProjectID INT, Name TEXT);" &
                "Insert Into Remediation Values (1, 3, 'Patch servers'), (2, 3, 'Scan network')"
            command.ExecuteNonQuery()
        End Using
        ' Set only once the table exists, because the business layer throws
        ' InvalidOperationException on any query while Connection is Nothing.
        DataSources.Connection = _connection
    End Sub

    <TearDown> Public Sub CloseDataSource()
        ' Cleared before disposal so that no later test reaches a closed connection through the
        ' shared property.
        DataSources.Connection = Nothing
        _connection.Dispose()
    End Sub

    ''' <summary>
    ''' Project 8 differs from the seeded rows' 3, so a ProjectID of 8 can only come from
    ''' SetProjectID. Returning the form lets a factory call be wrapped in place, and calling this
    ''' again swaps in a new business object.
    ''' </summary>
    Private Shared Function Configured(ByVal form As RamsProjectBaseForm) As RamsProjectBaseForm
        form.BusinessObject = New BusinessLayer With {.TableName = "Remediation", .PrimaryKeyField = "RemediationID"}
        form.FKField = "ProjectID"
        form.SetProjectID(8)
        form.ItemNameProperty = "Name"
        form.TitleTemplate = "Remediation - {0}"
        form.NewItemName = "New"
        form.NoItemCaption = "None"
        Return form
    End Function

    Private Function AllRows() As DataTable
        Dim rows As New DataTable
        Using command = _connection.CreateCommand()
            command.CommandText = "Select * From Remediation"
            rows.Load(command.ExecuteReader())
        End Using
        Return rows
    End Function

    <Test> Public Sub DataEntryForm_AddsARowForTheProject()
        Dim form = Shown(Configured(BaseForm.CreateDataEntryForm(Of RamsProjectBaseForm)()))

        Assert.That(form.BusinessObject.Count, [Is].EqualTo(1))
        ' The new row is expected to get project 8 through FKField, and the caption is expected to
        ' use NewItemName.
        Assert.That(form.BusinessObject.Item("ProjectID"), [Is].EqualTo(8))
        Assert.That(form.Text, [Is].EqualTo("Remediation - New"))
    End Sub

    <Test> Public Sub SingleRecordForm_FillsByIdAndShowsItsName()
        Dim form = Shown(Configured(BaseForm.CreateSingleRecordForm(Of RamsProjectBaseForm)(2)))

        Assert.That(form.BusinessObject.Count, [Is].EqualTo(1))
        Assert.That(form.CurrentID, [Is].EqualTo(2))
        Assert.That(form.Text, [Is].EqualTo("Remediation - Scan network"))
    End Sub

    <Test> Public Sub DataLoadedForm_NavigatesToTheId()
        Dim form = Shown(Configured(BaseForm.CreateAutoLoadAndNavForm(Of RamsProjectBaseForm)(AllRows(), 2)))

        ' The stub's IndexOfKey converts 2 to the key column's type before comparing, which finds
        ' it at index 1.
        Assert.That(form.BusinessObject.Count, [Is].EqualTo(2))
        Assert.That(form.CurrentID, [Is].EqualTo(2))
        Assert.That(form.Text, [Is].EqualTo("Remediation - Scan network"))
    End Sub

    <Test> Public Sub NavToNewForm_AddsARow()
        Dim form = Shown(Configured(BaseForm.CreateNavToNewForm(Of RamsProjectBaseForm)()))

        ' The row is Added because the stub puts NewRow into the table without accepting changes.
        Assert.That(form.BusinessObject.CurrentRow.RowState, [Is].EqualTo(DataRowState.Added))
        Assert.That(form.Text, [Is].EqualTo("Remediation - New"))
    End Sub

    <Test> Public Sub ReloadData_NavigatesToTheIdGivenAndNeedsALoadSource()
        Dim form = Shown(Configured(BaseForm.CreateDataLoadedForm(Of RamsProjectBaseForm)(AllRows())))
        ' With no id given, CopyDataFrom leaves the first row, key 1, current.
        Assert.That(form.CurrentID, [Is].EqualTo(1))

        Assert.That(form.ReloadData(2), [Is].True)
        Assert.That(form.CurrentID, [Is].EqualTo(2))

        form.SetForceManualLoad()
        Assert.That(form.ReloadData(1), [Is].False)
        Assert.That(form.CurrentID, [Is].EqualTo(2))
    End Sub

    <Test> Public Sub LoadSingleRecord_AppendsTheRowItsSqlSelects()
        Dim form = Shown(Configured(New RamsProjectBaseForm))
        form.LoadSingleRecord(2)
        form.LoadSingleRecord(1, False)
        form.LoadSingleRecord(2)

        ' Loading key 2 twice must not leave two copies. In the stub a key that is already held is
        ' overwritten only under ReplaceExistingRecords; AppendAll would import it again, for a
        ' count of 3.
        Assert.That(form.BusinessObject.Count, [Is].EqualTo(2))
        Assert.That(form.CurrentID, [Is].EqualTo(2))
    End Sub

    <Test> Public Sub NoRows_ShowsNoItemCaption()
        Dim form = Shown(Configured(BaseForm.CreateSingleRecordForm(Of RamsProjectBaseForm)(99)))

        ' No row has key 99, so the stub's MoveTo(0) leaves the current index at -1. The form is
        ' expected to answer 0 and to show NoItemCaption.
        Assert.That(form.CurrentID, [Is].EqualTo(0))
        Assert.That(form.Text, [Is].EqualTo("Remediation - None"))
    End Sub

    <Test> Public Sub BusinessObject_ReplacedOrClearedNoLongerHearsTheOldObject()
        Dim form = Shown(Configured(BaseForm.CreateSingleRecordForm(Of RamsProjectBaseForm)(2)))
        Dim first = form.BusinessObject
        Configured(form)

        ' Add raises SetDefaultValues and Navigated on the replaced object; the unchanged caption
        ' shows that the form no longer handles them.
        first.Add()
        Assert.That(form.Text, [Is].EqualTo("Remediation - Scan network"))
        form.BusinessObject = Nothing
    End Sub

    <Test> Public Sub AfterSave_RaisesFormItemSavedWithIdAndRows()
        Dim form = Shown(Configured(BaseForm.CreateSingleRecordForm(Of RamsProjectBaseForm)(2)))
        Dim saved As FormItemSavedEventArgs = Nothing
        AddHandler form.FormItemSaved, Sub(sender, e) saved = e

        ' The handler is called directly, so nothing is written to the table; ItemID is expected
        ' to be the current key, 2.
        form.BusinessObject_AfterSave(New AfterSaveUndoEventArgs With {.RowsAffected = 1})

        Assert.That(saved.ItemID, [Is].EqualTo(2))
        Assert.That(saved.RowsAffected, [Is].EqualTo(1))
    End Sub
End Class
