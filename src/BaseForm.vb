' Binds a standard form to one business object, fills it when the form loads, moves to a chosen
' record or a new row, keeps the window caption in step with the current record and raises
' FormItemSaved after each save. Callers store load and navigation settings through the Set
' methods or the shared Create and Config helpers before the form loads. OnLoad then runs
' AutoLoadData, the base load, AutoNav, the caption and SetControlStates, in that order. Handlers
' attached in the BusinessObject setter send later saves, navigation, editing-state changes and
' default-value requests into the same caption and control-state refresh.
Imports System.ComponentModel
Imports System.Text
Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.Data
Imports MicroFour.StrataFrame.UI.Windows.Forms

Partial Public Class BaseForm
    Inherits StandardForm

#Region "Event"
    Public Event FormItemSaved(ByVal sender As Object, ByVal e As FormItemSavedEventArgs)
    ''' <summary>
    ''' Overridable so a derived form can act on the save or change the arguments before subscribers
    ''' see them. It must call the base to keep raising the event.
    ''' </summary>
    Protected Overridable Sub OnFormItemSaved(ByVal e As FormItemSavedEventArgs)
        RaiseEvent FormItemSaved(Me, e)
    End Sub
#End Region

#Region "Constructors"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region "Properties And Variables"
    ''' <summary>
    ''' Holds the object whose events the form is subscribed to. It only changes through the
    ''' BusinessObject setter, apart from ResetBusinessObject.
    ''' </summary>
    Private _businessObject As BusinessLayer = Nothing
    Private _openForReturn As Boolean = False

    Private _itemNameProperty As String = String.Empty
    Private _titleTemplate As String = String.Empty
    Private _newItemName As String = String.Empty
    Private _noItemCaption As String = String.Empty

    ''' <summary>
    ''' Load and navigation settings. They are only read by CanAutoLoadBO, CanNavOnLoad,
    ''' AutoLoadData and AutoNav, so they must be set before OnLoad or ReloadData runs.
    ''' </summary>
    Private _dataEntry As Boolean
    Private _idToLoad As Integer
    Private _data As DataTable
    Private _navOnLoadToNewRecord As Boolean = False
    Private _idToNav As Integer = 0


    <Description("Set to main Business Object used by the form. This must be set to use the auto-caption feature and to use either the auto load or auto navigate features."), Category("RAMS: Business Object Setup")> _
    Public Property BusinessObject() As BusinessLayer
        Get
            Return _businessObject
        End Get
        Set(ByVal value As BusinessLayer)
            ' Each assignment moves the form's handlers from the object held before to the new one.
            If Not _businessObject Is Nothing Then
                RemoveHandler _businessObject.AfterSave, AddressOf BusinessObject_AfterSave
                RemoveHandler _businessObject.Navigated, AddressOf BusinessObject_Navigated
                RemoveHandler _businessObject.EditingStateChanged, AddressOf BusinessObject_EditingStateChanged
                RemoveHandler _businessObject.SetDefaultValues, AddressOf BusinessObject_SetDefaultValues
            End If
            _businessObject = value
            ' Assigning Nothing leaves the form detached from every business object event.
            If _businessObject Is Nothing Then Return

            AddHandler _businessObject.AfterSave, AddressOf BusinessObject_AfterSave
            AddHandler _businessObject.Navigated, AddressOf BusinessObject_Navigated
            AddHandler _businessObject.EditingStateChanged, AddressOf BusinessObject_EditingStateChanged
            AddHandler _businessObject.SetDefaultValues, AddressOf BusinessObject_SetDefaultValues
        End Set
    End Property

    <Category("RAMS: Close Method"), Description("Indicate if the form is used to return a value to a caller. This can be used programmatically to setup the form to return data, control navigation, etc.")> _
    Public Property OpenForReturn() As Boolean
        Get
            Return _openForReturn
        End Get
        Set(ByVal value As Boolean)
            _openForReturn = value
        End Set
    End Property

    <Category("RAMS: Auto-Caption Setup"), Description("Set the name of the property/field that holds the name that will display in the form's caption.")> _
    Public Property ItemNameProperty() As String
        Get
            Return _itemNameProperty
        End Get
        Set(ByVal value As String)
            _itemNameProperty = value
        End Set
    End Property

    <Category("RAMS: Auto-Caption Setup"), Description("The template used to add the current item's name to the form's caption. This should include a placeholder for the item name ('{0}'). If the placeholder doesn't exist, the template will be static."), DefaultValue("")> _
    Public Property TitleTemplate() As String
        Get
            Return _titleTemplate
        End Get
        Set(ByVal value As String)
            _titleTemplate = value
        End Set
    End Property

    <Category("RAMS: Auto-Caption Setup"), Description("The name of a new item. This is used with the TitleTemplate to build the form's caption when adding new items."), DefaultValue("")> _
    Public Property NewItemName() As String
        Get
            Return _newItemName
        End Get
        Set(ByVal value As String)
            _newItemName = value
        End Set
    End Property

    <Category("RAMS: Auto-Caption Setup"), Description("The caption to use if there is no current record. This would be the case if there are no records loaded and the BO is not on a new record."), DefaultValue("")> _
    Public Property NoItemCaption() As String
        Get
            Return _noItemCaption
        End Get
        Set(ByVal value As String)
            _noItemCaption = value
        End Set
    End Property

    ''' <summary>
    ''' Designer convention: the BusinessObject property is written into the designer code only when
    ''' one is assigned.
    ''' </summary>
    Private Function ShouldSerializeBusinessObject() As Boolean
        Return _businessObject IsNot Nothing
    End Function

    ''' <summary>
    ''' Designer reset entry point. It sets the field directly, so the setter's handler changes do
    ''' not run here.
    ''' </summary>
    Private Sub ResetBusinessObject()
        _businessObject = Nothing
    End Sub

#Region "Properties"

    Protected ReadOnly Property DataEntry() As Boolean
        Get
            Return _dataEntry
        End Get
    End Property

    Protected ReadOnly Property IDToLoad() As Integer
        Get
            Return _idToLoad
        End Get
    End Property

    Protected ReadOnly Property Data() As DataTable
        Get
            Return _data
        End Get
    End Property

    Protected ReadOnly Property NavOnLoadToNewRecord() As Boolean
        Get
            Return _navOnLoadToNewRecord
        End Get
    End Property

    Protected ReadOnly Property IDToNav() As Integer
        Get
            Return _idToNav
        End Get
    End Property

    ''' <summary>
    ''' Two ways can allow navigation. With a business object holding 3 rows and IDToNav 5, newNav
    ''' is True. With 0 rows and NavOnLoadToNewRecord set, blankNav is True. With 0 rows, IDToNav 5
    ''' and NavOnLoadToNewRecord False, both are False and nothing happens.
    ''' </summary>
    Protected ReadOnly Property CanNavOnLoad() As Boolean
        Get
            Dim newNav, blankNav As Boolean

            Dim isValidBO As Boolean = (Not BusinessObject Is Nothing)
            Dim hasIDToNav As Boolean = (IDToNav > 0)
            Dim hasRecords As Boolean = (isValidBO AndAlso BusinessObject.Count > 0)
            newNav = (isValidBO AndAlso hasIDToNav AndAlso hasRecords)
            blankNav = (isValidBO AndAlso NavOnLoadToNewRecord)

            Return newNav OrElse blankNav

        End Get
    End Property

    ''' <summary>
    ''' Any one load setting is enough once a business object exists. DataEntry alone qualifies, and
    ''' AutoLoadData then ends up adding a new record.
    ''' </summary>
    Protected ReadOnly Property CanAutoLoadBO() As Boolean
        Get
            If BusinessObject Is Nothing Then Return False
            Return (DataEntry OrElse IDToLoad > 0 OrElse Not Data Is Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Requires a business object and the name of the field that supplies the caption text.
    ''' </summary>
    Protected ReadOnly Property CanSetFormCaption() As Boolean
        Get
            Return (Not BusinessObject Is Nothing AndAlso Not String.IsNullOrEmpty(ItemNameProperty))
        End Get
    End Property
#End Region

#End Region

#Region "Public Data Load Methods"
    Public Sub SetDataEntry(ByVal value As Boolean)
        _dataEntry = value
    End Sub

    Public Sub SetIDToLoad(ByVal value As Integer)
        _idToLoad = value
    End Sub

    Public Sub SetDataToLoad(ByVal value As DataTable)
        _data = value
    End Sub

    ''' <summary>
    ''' Clears all three load settings, so CanAutoLoadBO turns False and the caller must fill the
    ''' business object itself.
    ''' </summary>
    Public Sub SetForceManualLoad()
        _data = Nothing
        _idToLoad = 0
        _dataEntry = False
    End Sub

    Public Sub SetIDToNav(ByVal value As Integer)
        _idToNav = value
    End Sub

    Public Sub SetNavOnLoadToNew(ByVal value As Boolean)
        _navOnLoadToNewRecord = value
    End Sub

    ''' <summary>
    ''' Returns True whenever auto-loading is allowed, because AutoLoadData is assumed to succeed. A
    ''' positive currID is stored as the new IDToNav, so it also applies to any later navigation
    ''' check.
    ''' </summary>
    Public Function ReloadData(ByVal currID As Integer) As Boolean
        Dim loadComplete As Boolean = False

        If Not CanAutoLoadBO Then Return loadComplete

        ' reload and load complete (for now, until I find a case where it isn't...)
        AutoLoadData()
        loadComplete = True

        ' Set the ID to navigate to and perform navigation
        If currID > 0 Then
            SetIDToNav(currID)
            If CanNavOnLoad Then AutoNav()
        End If

        Return loadComplete

    End Function

    Public Sub LoadSingleRecord(ByVal id As Integer)
        LoadSingleRecord(id, True)
    End Sub

    Public Sub LoadSingleRecord(ByVal id As Integer, ByVal navToID As Boolean)
        ' Clear existing data
        Dim strSQL As New StringBuilder(255)

        With strSQL
            .AppendLine("Select *")
            .AppendFormat("From {0}", Me.BusinessObject.TableName).Append(ControlChars.NewLine)
            .AppendFormat("Where {0} = @pk", Me.BusinessObject.PrimaryKeyField).Append(ControlChars.NewLine)
        End With

        Using commandQuery As New SqlClient.SqlCommand()
            commandQuery.CommandText = strSQL.ToString()
            commandQuery.Parameters.Add("@pk", SqlDbType.Int)
            commandQuery.Parameters("@pk").Value = id

            ' ReplaceExistingRecords lets a row that is already loaded be refreshed in place
            ' instead of appearing twice.
            BusinessObject.AppendDataTable(commandQuery, AppendDataTableOptions.ReplaceExistingRecords)
        End Using

        If navToID Then
            BusinessObject.NavigateToPrimaryKey(id)
        End If
    End Sub

    Public Sub SetControlStates()

    End Sub
#End Region

#Region "Shared Methods"
#Region "Creators"
    ''' <summary>
    ''' Each Create helper builds the form with its parameterless constructor and then applies the
    ''' matching Config method. The settings are therefore in place before the form is shown.
    ''' </summary>
    Public Shared Function CreateDataEntryForm(Of T As {New, BaseForm})() As T
        Dim newForm As New T
        ConfigDataEntryForm(newForm)
        Return newForm
    End Function

    ''' <summary>
    ''' Clears the id and the table, so AutoLoadData falls through to BusinessObject.Add and the
    ''' form opens on a blank record.
    ''' </summary>
    Public Shared Sub ConfigDataEntryForm(Of T As BaseForm)(ByRef form As T)
        With form
            .SetDataEntry(True)
            .SetIDToLoad(0)
            .SetDataToLoad(Nothing)
        End With
    End Sub

    Public Shared Function CreateSingleRecordForm(Of T As {New, BaseForm})(ByVal id As Integer) As T
        Dim newForm As New T
        ConfigSingleRecordForm(newForm, id)
        Return newForm
    End Function

    ''' <summary>
    ''' With IDToLoad set and no table, AutoLoadData fills the business object with that primary
    ''' key.
    ''' </summary>
    Public Shared Sub ConfigSingleRecordForm(Of T As BaseForm)(ByRef form As T, ByVal id As Integer)
        With form
            .SetIDToLoad(id)
            .SetDataEntry(False)
            .SetDataToLoad(Nothing)
        End With
    End Sub

    Public Shared Function CreateDataLoadedForm(Of T As {New, BaseForm})(ByVal data As DataTable) As T
        Dim newForm As New T
        ConfigDataLoadedForm(newForm, data)
        Return newForm
    End Function

    ''' <summary>
    ''' A supplied table takes priority in AutoLoadData over any IDToLoad left over from earlier
    ''' settings.
    ''' </summary>
    Public Shared Sub ConfigDataLoadedForm(Of T As BaseForm)(ByVal form As T, ByVal data As DataTable)
        With form
            .SetDataToLoad(data)
            .SetIDToLoad(0)
            .SetDataEntry(False)
        End With
    End Sub

    Public Shared Function CreateNavToNewForm(Of T As {New, BaseForm})() As T
        Dim newForm As New T
        ConfigNavToNewForm(newForm)
        Return newForm
    End Function

    ''' <summary>
    ''' IDToNav 0 together with NavOnLoadToNewRecord makes AutoNav add a new row after loading.
    ''' </summary>
    Public Shared Sub ConfigNavToNewForm(Of T As BaseForm)(ByRef form As T)
        With form
            .SetNavOnLoadToNew(True)
            .SetIDToNav(0)
        End With
    End Sub

    Public Shared Function CreateNavToRecordForm(Of T As {New, BaseForm})(ByVal id As Integer) As T
        Dim newForm As New T
        ConfigNavToRecordForm(newForm, id)
        Return newForm
    End Function

    Public Shared Sub ConfigNavToRecordForm(Of T As BaseForm)(ByRef form As T, ByVal id As Integer)
        With form
            .SetIDToNav(id)
            .SetNavOnLoadToNew(False)
        End With
    End Sub

    ''' <summary>
    ''' Loads the given table and then navigates to id within it. If the table turns out empty,
    ''' CanNavOnLoad is False and no navigation happens.
    ''' </summary>
    Public Shared Function CreateAutoLoadAndNavForm(Of T As {New, BaseForm})(ByVal data As DataTable, ByVal id As Integer) As T
        Dim newForm As New T
        ConfigDataLoadedForm(newForm, data)
        ConfigNavToRecordForm(newForm, id)
        Return newForm
    End Function
#End Region
#End Region

#Region "Private Functions"
    ''' <summary>
    ''' Overridable hook that by default reports every state as allowed.
    ''' </summary>
    Protected Overridable Function GetControlStateViaForm(ByVal item As Object, ByVal stateToCheck As ControlState) As Boolean
        Return True
    End Function
#End Region

#Region "Event Processing"
    Public Sub BusinessObject_AfterSave(ByVal e As AfterSaveUndoEventArgs)
        If CanSetFormCaption Then SetFormCaption()

        ' currID stays 0 when there is no current row, for example when CurrentRowIndex is -1.
        Dim currID As Integer
        If BusinessObject.CurrentRowIndex >= 0 Then
            currID = CType(BusinessObject.CurrentRow(BusinessObject.PrimaryKeyField), Integer)
        End If

        OnFormItemSaved(New FormItemSavedEventArgs(currID, e.RowsAffected))

        SetControlStates()

    End Sub

    Public Sub BusinessObject_Navigated(ByVal e As NavigatedEventArgs)
        If CanSetFormCaption Then SetFormCaption()

        SetControlStates()

    End Sub

    Public Sub BusinessObject_EditingStateChanged(ByVal e As EditingStateChangedEventArgs)

        SetControlStates()

    End Sub

    Public Sub BusinessObject_SetDefaultValues()
        OnSetDefaultValues()
    End Sub

    Protected Overridable Sub OnSetDefaultValues()
    End Sub

    ''' <summary>
    ''' Skipped in the designer so that opening the form at design time never touches data.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        If Me.DesignMode Then
            MyBase.OnLoad(e)
            Exit Sub
        End If

        ' The data is loaded before the base OnLoad raises Load, so Load handlers already see the
        ' records. Navigation follows afterwards.
        If CanAutoLoadBO Then AutoLoadData()
        MyBase.OnLoad(e)
        If CanNavOnLoad Then AutoNav()

        ' Set the form caption
        If Not BusinessObject Is Nothing AndAlso BusinessObject.Count = 0 Then
            SetFormCaption()
        End If

        SetControlStates()

    End Sub

    ''' <summary>
    ''' TitleTemplate is used as a format string. With "Customer - {0}", an added row whose
    ''' NewItemName is "New" gives "Customer - New", and a saved row uses the value of the
    ''' ItemNameProperty field.
    ''' </summary>
    Private Sub SetFormCaption()

        If Not CanSetFormCaption Then Exit Sub

        ' If we have an ItemName property,
        ' add item name to the Form Title bar

        Dim currName As String
        If BusinessObject.Count = 0 Then
            Me.Text = String.Format(TitleTemplate, NoItemCaption)
        ElseIf BusinessObject.CurrentRow.RowState = DataRowState.Added Then
            Me.Text = String.Format(TitleTemplate, NewItemName)
        Else
            currName = CType(BusinessObject.Item(ItemNameProperty), String)
            Me.Text = String.Format(TitleTemplate, currName)
        End If
    End Sub

    ''' <summary>
    ''' Priority order: a supplied table is copied after clearing the business object, otherwise a
    ''' positive IDToLoad is fetched by primary key, otherwise a new record is added.
    ''' </summary>
    Private Sub AutoLoadData()

        If Not CanAutoLoadBO Then Exit Sub

        If Not Data Is Nothing Then
            BusinessObject.CopyDataFrom(Data, BusinessCloneDataType.ClearAndFill)
        ElseIf IDToLoad > 0 Then
            BusinessObject.FillByPrimaryKey(IDToLoad)
        Else
            BusinessObject.Add()
        End If

    End Sub

    ''' <summary>
    ''' Any case that CanNavOnLoad accepts but that lacks rows or a positive IDToNav (the
    ''' NavOnLoadToNewRecord path) adds a new record instead of navigating.
    ''' </summary>
    Private Sub AutoNav()

        If Not CanNavOnLoad Then Exit Sub

        If BusinessObject.Count > 0 AndAlso IDToNav > 0 Then
            BusinessObject.NavigateToPrimaryKey(IDToNav)
        Else
            BusinessObject.Add()
        End If

    End Sub
#End Region

End Class
