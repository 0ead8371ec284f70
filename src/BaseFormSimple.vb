' Shows a fixed message box whenever tcVendorSelection raises CloseButtonClicked; nothing else
' happens.
Imports MicroFour.StrataFrame
Imports MicroFour.StrataFrame.UI

Public Class BaseFormSimple

    Private Sub tcVendorSelection_CloseButtonClicked() Handles tcVendorSelection.CloseButtonClicked
        MessageBox.Show("base form close clicked")
    End Sub
End Class
