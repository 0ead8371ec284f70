' Shows one requirement's remediation summary on top of a vendor-selection base form. The
' constructors store the project and the requirement key, then fill the header labels. Each vendor
' change reloads the summary panel using the project, the vendor and that key.
Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.UI

Public Class ReqRemediationForm
    Inherits ThemedContainerIconRedrawIssueExample.SelectVendorBaseForm

    Public Sub New(ByVal requirementKey As Integer)
        ' Callers with no project pass 0 as the project ID.
        Me.New(0, requirementKey)
    End Sub

    Public Sub New(ByVal projectID As Integer, ByVal requirementKey As Integer)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        Me.SetProjectID(projectID)
        Me.InitializeComponent()
        
        ' Add any initialization after the InitializeComponent() call.
        

        tcVendorSelection.SendToBack()
        ramsHeader.SendToBack()

        ' The panel holds the only copy of the requirement key, which the close and vendor-change
        ' handlers read back.
        RemediationSummaryPanel1.RequirementKey = requirementKey

        Dim requirementName As String = "Some Requirement"

        ' The designer title is used as a format string, so "{0}" in it becomes the requirement
        ' name.
        tcRequirementInfo.Title = String.Format(tcRequirementInfo.Title, requirementName)
        lblRequirementKey.Text = requirementKey.ToString
        lblRequirementName.Text = requirementName

    End Sub

    Private Sub tcRequirementInfo_CloseButtonClicked() Handles tcRequirementInfo.CloseButtonClicked
        'Chances are there is no remediation data when the requirement key is unset.
        If RemediationSummaryPanel1.RequirementKey = 0 Then Exit Sub

        If MyBase.Modal Then
            MessageBox.Show("Requirement details...")
        Else
            MessageBox.Show("Requirement details...")
        End If
    End Sub

    Private Sub ReqRemediationForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Repaints the requirement header on every resize step, not only when resizing ends.
        tcRequirementInfo.Update()
    End Sub

    Private Sub ReqRemediationForm_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd

    End Sub

    Private Sub ReqRemediationForm_VendorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VendorChanged
        ' Passes the key stored on the panel, so the reload always uses the requirement given to
        ' the constructor.
        RemediationSummaryPanel1.LoadRemediation(Me.ProjectID, Me.VendorID, RemediationSummaryPanel1.RequirementKey)
    End Sub
End Class
