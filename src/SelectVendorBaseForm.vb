''' <summary>
''' Declares shared enums for control state, search setup, column flags, views and dialog buttons,
''' plus a base form for picking a vendor. In the vendor flow, the combo's list population receives
''' ProjectID as its first parameter. A selection change writes VendorID through its property
''' setter, which raises the cancellable VendorChanging event before storing the value and
''' VendorChanged after. The handler then derives VendorName from VendorID and formats the box title
''' from it. A cancelled change therefore leaves the name and title built from the previous ID.
''' </summary>
Public Enum ControlStateAction
    Normal = 0
    Disable = 1
    Hide = 2
End Enum

Public Enum ControlState
    None = 0
    Visibility = 1
    Enabled = 2
    ''' <summary>
    ''' Both is the bitwise union of the other two members, value 3.
    ''' </summary>
    Both = Visibility Or Enabled
End Enum

Public Delegate Function ControlStateCallback(ByVal item As Object, ByVal stateToCheck As ControlState) As Boolean

Public Enum SearchValueType
    Text
    LongText
    Number
    Calendar
    Time
    DateTime
    Field
    SearchOperator
    ''' <summary>
    ''' Negative values keep these markers outside the 0 to 7 range the preceding members take by
    ''' default.
    ''' </summary>
    Mixed = -1
    Unknown = -2
End Enum

Public Enum SearchTokenSource
    User
    Code
End Enum

Public Enum SearchValueSource
    User
    List
End Enum

Public Enum SearchListSource
    Enumeration
    AppList
    BusinessObject
    Custom
End Enum

Public Enum StandardSearchTemplate
    TextStartsWith
    TextEndsWith
    TextContains
    TextPattern
    TextEquals
    TextInList
    NumberEquals
    NumberNotEquals
    NumberInList
    NumberBetween
    NumberComparison
    DateEquals
    DateNotEquals
    DateInList
    DateBetween
    DateComparison
End Enum

Public Enum SearchFieldPresentationMode
    SingleField
    SelectField
End Enum

Public Enum SearchControlType
    FieldLabel
    FieldSelector
    TemplateSelector
    ValueEntry
    ValueList
    AddField
    UserInfo
    RemoveButton
End Enum


Public Enum SearchSelectType
    SelectColumns
    PKColumns
    BOColumns
End Enum

<Flags()> Public Enum SearchColumnTypes
    Unknown = 0
    SelectColumn = 1
    SortColumn = 2
    ListColumn = 4
    ''' <summary>
    ''' The bits are distinct, so adding them equals Or-ing them: 1 + 2 + 4 = 7.
    ''' </summary>
    StandardColumn = SelectColumn + SortColumn + ListColumn
End Enum

Public Enum ViewOption
    Both = 0
    List = 1
    Details = 2
End Enum

Public Enum RequiredFieldsShown
    Never = 0
    OnAdd = 1
    OnEdit = 2
    ''' <summary>
    ''' Always is numerically OnAdd plus OnEdit (1 + 2 = 3).
    ''' </summary>
    Always = 3
End Enum

Public Enum ReselectNodeType
    Related
    RelatedNotCurrent
    Current
    Parent
    FirstInTree
End Enum

<System.Flags()> Public Enum StandardSearchButtons
    None = 0
    Close = 1
    ReturnOK = 2
    ReturnCancel = 4
    ''' <summary>
    ''' ReturnOK Or ReturnCancel gives 2 Or 4 = 6.
    ''' </summary>
    BothOKCancel = ReturnOK Or ReturnCancel
End Enum

Public Class SelectVendorBaseForm

#Region "Events"
    Public Event VendorChanging As System.ComponentModel.CancelEventHandler
    Public Event VendorChanged As EventHandler

    Protected Overridable Sub OnVendorChanging(ByVal e As System.ComponentModel.CancelEventArgs)
        RaiseEvent VendorChanging(Me, e)
    End Sub

    Protected Overridable Sub OnVendorChanged(ByVal e As EventArgs)
        RaiseEvent VendorChanged(Me, e)
    End Sub

#End Region
#Region "Properties"

    ''' <summary>
    ''' DefaultValue only tells the designer which value needs no serialization, so it must match
    ''' the field initializer below.
    ''' </summary>
    <System.ComponentModel.DefaultValue("Vendor: {0}"), _
     System.ComponentModel.Description("Define the template used to build the title of the vendor box. This is a String.Format template and {0} is used to place the vendor name within the title."), _
     System.ComponentModel.Category("RAMS: Vendor Area")> Public Property VendorTitleTemplate() As String
        Get
            Return _vendorTitleTemplate
        End Get
        Set(ByVal value As String)
            _vendorTitleTemplate = value
        End Set
    End Property 'VendorTitleTemplate
    Private _vendorTitleTemplate As String = "Vendor: {0}"

    <System.ComponentModel.Browsable(False)> Public Property VendorID() As Integer
        Get
            Return _vendorID
        End Get
        Set(ByVal value As Integer)
            Dim e As System.ComponentModel.CancelEventArgs = New System.ComponentModel.CancelEventArgs
            ' Handlers may set Cancel, and the setter raises this even when the value is
            ' unchanged.
            OnVendorChanging(e)
            If Not e.Cancel Then
                ' The ID is stored and VendorChanged is raised only when no handler cancelled.
                _vendorID = value
                OnVendorChanged(New EventArgs)
            End If
        End Set
    End Property 'VendorID
    Private _vendorID As Integer

    ''' <summary>
    ''' This is read-only here and is changed only through SetVendorName.
    ''' </summary>
    Public ReadOnly Property VendorName() As String
        Get
            Return _vendorName
        End Get
    End Property 'VendorName
    Private _vendorName As String = String.Empty

    <System.ComponentModel.DefaultValue("<No Vendor Selected>"), _
     System.ComponentModel.Description("Set the text used when no vendor is selected."), _
     System.ComponentModel.Category("RAMS: Vendor Area")> Public Property NoVendorName() As String
        Get
            Return _noVendorName
        End Get
        Set(ByVal value As String)
            _noVendorName = value

        End Set
    End Property 'NoVendorName
    Private _noVendorName As String = "<No Vendor Selected>"

#End Region

#Region "Event Handlers"

    Private Sub cboSelectVendor_ListPopulating(ByVal e As MicroFour.StrataFrame.UI.ListPopulatingEventArgs) Handles cboSelectVendor.ListPopulating
        ' Assumes the list query defines at least one parameter, and fills the first one with the
        ' project.
        e.Parameters(0).Value = ProjectID
    End Sub

    Private Sub cboSelectVendor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSelectVendor.SelectedIndexChanged
        ' If nothing is selected, SelectedValue is Nothing, CType yields 0, and the name falls
        ' back to NoVendorName.
        VendorID = CType(cboSelectVendor.SelectedValue, Integer)
        SetVendorName(VendorID)
        ' For example, with the default template and no vendor, the title becomes "Vendor: <No
        ' Vendor Selected>".
        tcVendorSelection.Title = String.Format(VendorTitleTemplate, VendorName)
    End Sub

    Private Sub tcVendorSelection_CloseButtonClicked() Handles tcVendorSelection.CloseButtonClicked
        Select Case VendorID
            Case 0

        End Select
    End Sub

#End Region

#Region "Procedures"

    ''' <summary>
    ''' Zero or negative IDs keep the placeholder, and any positive ID gets the fixed name text.
    ''' </summary>
    Private Sub SetVendorName(ByVal vendorID As Integer)
        _vendorName = NoVendorName
        If vendorID > 0 Then
            _vendorName = "Some Vendor"
        End If
    End Sub

#End Region
End Class
