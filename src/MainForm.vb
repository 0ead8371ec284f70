''' <summary>
''' Shows a message when tcRequirementInfo raises CloseButtonClicked, and opens a new, modeless
''' ReqRemediationForm built with 0 when btnShowRem is clicked.
''' </summary>
Public Class MainForm

    Private Sub tcRequirementInfo_CloseButtonClicked() Handles tcRequirementInfo.CloseButtonClicked
        MessageBox.Show("Local close button closed")
    End Sub

    Private Sub btnShowRem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowRem.Click
        Dim frmForm As ReqRemediationForm

        frmForm = New ReqRemediationForm(0)
        frmForm.Show()
    End Sub
End Class
