' A user control that shows a remediation summary for one project, vendor and requirement, and
' expects to be hosted on a BaseForm. LoadRemediation stores the three keys and then reloads the
' details list. Setting ProjectID raises ProjectIDChanged, and this control handles that event
' itself to requery the score combo. The ListPopulating handlers supply the stored keys as the
' first query parameter whenever a list is requeried. Toolbar enabled states come from
' GetControlStateViaForm, and the control asks the host form to refresh them when it loads and
' whenever the list selection changes.
Imports MicroFour.StrataFrame.UI.Windows.Forms

Public Class RemediationSummaryPanel
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.UserControl

#Region " Events "

    Public Event ProjectIDChanged As EventHandler

#End Region

#Region " Constructors "

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region " Fields "

    Private _securityKey As String = String.Empty             ' fields for the DesignTime properties
    Private _vendorID As Integer                              ' this collection of fields represents the target
    Private _requirementKey As Integer                        ' object of this control
    Private _projectID As Integer
    ''' <summary>
    ''' Holds the value ProjectID had just before its latest assignment, so LoadScores can tell
    ''' whether the project really changed.
    ''' </summary>
    Private _oldProjectID As Integer
    Private _parentBaseForm As BaseForm
    ''' <summary>
    ''' The toolbar button's own Text records whether the audit pane is shown; these captions are
    ''' what that text is compared against.
    ''' </summary>
    Private _showAuditCaption As String = "Show Auditing"
    Private _hideAuditCaption As String = "Hide Auditing"

#End Region

#Region " Properties "

    <System.ComponentModel.Category("RAMS: Remediation Summary Setup")> _
    <System.ComponentModel.DefaultValueAttribute("")> _
    <System.ComponentModel.DescriptionAttribute("Enter the SecurityKey required for the user to access the data on the panel.")> _
    Public Property SecurityKey() As String
        Get
            Return _securityKey
        End Get
        Set(ByVal value As String)
            _securityKey = value
        End Set
    End Property

    <System.ComponentModel.BrowsableAttribute(False)> _
    Public Property VendorID() As Integer
        Get
            Return _vendorID
        End Get
        Set(ByVal value As Integer)
            _vendorID = value
        End Set
    End Property

    <System.ComponentModel.BrowsableAttribute(False)> _
    Public Property RequirementKey() As Integer
        Get
            Return _requirementKey
        End Get
        Set(ByVal value As Integer)
            _requirementKey = value
        End Set
    End Property

    <System.ComponentModel.BrowsableAttribute(False)> _
    Public Property ProjectID() As Integer
        Get
            Return _projectID
        End Get
        Set(ByVal value As Integer)

            ' The old value must be captured before the new one is stored, because the handler
            ' that runs during OnProjectIDChanged compares the two.
            OldProjectID = _projectID

            _projectID = value

            ' Raised on every assignment, even when the value does not change; LoadScores decides
            ' whether any work is needed.
            OnProjectIDChanged(New EventArgs)

        End Set
    End Property


    Private Property OldProjectID() As Integer
        Get
            Return _oldProjectID
        End Get
        Set(ByVal value As Integer)
            _oldProjectID = value
        End Set
    End Property

    Private Property ParentBaseForm() As BaseForm
        Get
            Return _parentBaseForm
        End Get
        Set(ByVal value As BaseForm)
            _parentBaseForm = value
        End Set
    End Property

    Private ReadOnly Property ShowAuditCaption() As String
        Get
            Return _showAuditCaption
        End Get
    End Property

    Private ReadOnly Property HideAuditCaption() As String
        Get
            Return _hideAuditCaption
        End Get
    End Property

#End Region

#Region " Methods "

    Public Sub LoadRemediation(ByVal newProjectID As Integer, ByVal newVendorID As Integer, ByVal newRequirementKey As Integer)

        ' set all the state values

        ProjectID = newProjectID
        ' ProjectID is assigned first, so the score combo may be requeried before VendorID and
        ' RequirementKey hold their new values.
        VendorID = newVendorID
        RequirementKey = newRequirementKey

        ' load the data

        LoadData()
    End Sub

    ''' <summary>
    ''' Setting ProjectID to 0 still raises ProjectIDChanged, so the scores are requeried if the
    ''' project was nonzero; the details list is not reloaded here.
    ''' </summary>
    Public Sub ClearRemediation()

        ProjectID = 0
        VendorID = 0
        RequirementKey = 0

    End Sub

    Public Function GetControlStateViaForm(ByVal item As Object, ByVal stateToCheck As ControlState) As Boolean

        ' Initialize the parameters
        Dim itemState As Boolean = True
        ' A False result means the control is disabled. Any item not matched below, or any state
        ' other than Enabled, falls through with the initial True.
        Dim revisionEditState As Boolean = True
        Dim editingState As MicroFour.StrataFrame.Business.BusinessEditingState = MicroFour.StrataFrame.Business.BusinessEditingState.Idle
        ' True when editingState is Idle. Example: with editingState Idle, Save, Undo and Toggle
        ' Audit get Not True = False, while Edit gets True AndAlso True = True.
        Dim revisionNoneEditState As Boolean = (editingState = MicroFour.StrataFrame.Business.BusinessEditingState.Idle)
        Dim securityState As Boolean = True
        ' An item counts as selected only when revisionEditState is True and the list has at least
        ' one selected row.
        Dim itemSelected As Boolean = revisionEditState AndAlso lvwDetails.SelectedItems.Count > 0

        ' keep track of if we actually need to respond to this state check or not
        Dim changeControlState As Boolean = False

#Region " Enabled State "

        If stateToCheck = ControlState.Enabled Then

            If item Is tsbEdit Then
                itemState = revisionEditState AndAlso revisionNoneEditState
                changeControlState = True
            End If

            If item Is tsbSave Then
                itemState = Not (revisionNoneEditState)
                changeControlState = True
            End If

            If item Is tsbUndo Then
                itemState = Not (revisionNoneEditState)
                changeControlState = True
            End If

            If item Is tsbToggleAudit Then
                itemState = Not (revisionNoneEditState)
                changeControlState = True
            End If

            ' This item does not set changeControlState, so securityState is not applied to its
            ' result.
            If item Is tsbViewDetails Then
                itemState = itemSelected
            End If

            If item Is tsbAddDetail Then
                itemState = revisionEditState
                changeControlState = True
            End If

            If item Is tsbRemoveDetail Then
                itemState = itemSelected
                changeControlState = True
            End If

            ' This item does not set changeControlState, so the security check below is skipped
            ' for it too.
            If item Is tsbRefresh Then
                itemState = revisionNoneEditState
            End If

        End If

#End Region

        ' The security state is applied only to items that set the flag above.
        If changeControlState = True Then
            itemState = itemState AndAlso securityState
        End If

        Return itemState

    End Function

#End Region

#Region " Events "

    Private Sub RemediationSummaryPanel_ParentFormLoading() Handles MyBase.ParentFormLoading

        ' collapse the audit area while the toggle button offers to show it
        If tsbToggleAudit.Text = ShowAuditCaption AndAlso Not tscAuditing.Panel2Collapsed Then
            tscAuditing.Panel2Collapsed = True
        End If
        ' Fails early if the host form is not a BaseForm, because the steps below cast to BaseForm
        ' and call its members.
        If Not GetType(BaseForm).IsAssignableFrom(Me.ParentForm.GetType) Then
            Throw New InvalidOperationException("This form cannot accept a RemediationSummaryPanel because does not inherit from BaseForm.")
        End If

        ' setup the members (kinda like an "as" statement since we just typechecked)
        ParentBaseForm = CType(Me.ParentForm, BaseForm)

        ' pass the security key of the panel on to the host form
        ParentBaseForm.ViewSecurityKey = SecurityKey

        ' Runs once the security key has been passed on, so the first control-state pass on the
        ' host form can take that key into account.
        ParentBaseForm.SetControlStates()

    End Sub

    Private Sub lvwDetails_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwDetails.SelectedIndexChanged
        ' itemSelected depends on the list selection, so the host form is asked to recompute its
        ' control states each time the selection changes.
        ParentBaseForm.SetControlStates()
    End Sub

    Private Sub cboScore_ListPopulating(ByVal e As MicroFour.StrataFrame.UI.ListPopulatingEventArgs) Handles cboScore.ListPopulating
        ' Requery draws the first query parameter from here, so the score list is always filtered
        ' by the current ProjectID.
        e.Parameters(0).Value = ProjectID
    End Sub

    Private Sub cboRemediationAction_ListPopulating(ByVal e As MicroFour.StrataFrame.UI.ListPopulatingEventArgs) Handles cboRemediationAction.ListPopulating
        e.Parameters(0).Value = "RemediationAction"
    End Sub

    Private Sub lvwDetails_ListPopulating(ByVal e As MicroFour.StrataFrame.UI.ListPopulatingEventArgs) Handles lvwDetails.ListPopulating
        ' The details query is keyed by RequirementKey. It is read when lvwDetails.Requery runs in
        ' LoadData.
        e.Parameters(0).Value = RequirementKey
    End Sub


    Private Sub tsbEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEdit.Click


    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click

    End Sub

    Private Sub tsbUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbUndo.Click

    End Sub

    Private Sub tsbViewDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbViewDetails.Click


    End Sub

    Private Sub tsbAddDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddDetail.Click


    End Sub

    Private Sub tsbRemoveDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRemoveDetail.Click

    End Sub

    Private Sub tsbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRefresh.Click
        ' refresh from the database without saving anything we have in progress
        LoadData()
    End Sub

    Private Sub tsbToggleAudit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToggleAudit.Click
        ' The current caption decides the direction: "Show Auditing" expands the audit pane and
        ' flips the caption, and anything else collapses it.
        If tsbToggleAudit.Text = ShowAuditCaption Then
            tscAuditing.Panel2Collapsed = False
            tsbToggleAudit.Text = HideAuditCaption
        Else
            tscAuditing.Panel2Collapsed = True
            tsbToggleAudit.Text = ShowAuditCaption
        End If
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click

        Me.ParentForm.Close()

    End Sub

    Private Sub RemediationSummaryPanel_ProjectIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ProjectIDChanged
        LoadScores()

    End Sub
    Private Sub LoadScores()

        ' Requeries only when the value really changed. For example, setting ProjectID from 5 to 5
        ' skips the query, while 5 to 7 runs it.
        If (OldProjectID <> ProjectID) Then
            ' go get the scores related to the project
            cboScore.Requery()
        End If

    End Sub


    Private Sub LoadData()
        ' if something isn't set up in this object which is required, do not try to load data
        If VendorID = 0 OrElse RequirementKey = 0 Then
            Return
        End If
        ' load the details ListView
        lvwDetails.Requery()
    End Sub
#End Region

#Region " Methods "
    ''' <summary>
    ''' Protected so that derived controls can raise the event, and because this class handles its
    ''' own event, every ProjectID assignment reaches LoadScores.
    ''' </summary>
    Protected Sub OnProjectIDChanged(ByVal e As EventArgs)
        RaiseEvent ProjectIDChanged(Me, e)
    End Sub
#End Region

End Class
