Imports System.Globalization
Imports MicroFour.StrataFrame.Application
Imports MicroFour.StrataFrame.Messaging
Imports MicroFour.StrataFrame.UI
Imports MicroFour.StrataFrame.UI.Windows.Forms

''' <summary>
''' One test for each thing the program does, through its own forms.
''' </summary>
Public Class ProgramTests
    Inherits WindowTests

    <Test> Public Sub Start_OpensMainFormAndEndsWhenItCloses()
        ' The handlers that AppMain.Main registers before it calls RunApplication.
        Dim handlers As New Dictionary(Of String, String) From {
            {"ShowGateway", "ShowGateway"}, {"InitializingApplication", "InitApplication"},
            {"SetDataSources", "SetDataSources"}, {"UnhandledExceptionFound", "UnhandledExceptionFound"},
            {"ShowLoginAndInitializeForm", "ShowLoginAndInitMainForm"}}
        ' Each entry removes one handler, which was attached with Nothing as its target because
        ' the events are Shared; handlers left attached would also run in later tests.
        Dim registered As New List(Of Action)
        For Each pair In handlers
            Dim eventInfo = GetType(StrataFrameApplication).GetEvent(pair.Key)
            Dim handler = [Delegate].CreateDelegate(eventInfo.EventHandlerType, GetType(AppMain).GetMethod(pair.Value, Hidden))
            eventInfo.AddEventHandler(Nothing, handler)
            registered.Add(Sub() eventInfo.RemoveEventHandler(Nothing, handler))
        Next

        Dim opened As New List(Of Form)
        ' RunApplication blocks inside Application.Run, so this WinForms timer, ticking on that
        ' same message loop every 100 ms, is what ends the test by closing whatever is open.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    ' ToList copies the forms first, since closing a form removes it from
                    ' OpenForms during the loop.
                    For Each form In Application.OpenForms.Cast(Of Form)().ToList()
                        opened.Add(form)
                        form.Close()
                    Next
                End Sub
            timer.Start()
            ' The stub reopens init.Forms(0) while ShowGatewayAfterMainFormClose stays True, which
            ' is its default, so this call returns only if the ShowGateway handler turns it off.
            StrataFrameApplication.RunApplication()
        End Using
        registered.ForEach(Sub(remove) remove())

        ' Single also fails if the main form opened twice, so the assert proves it was shown
        ' exactly once.
        Assert.That(opened.Single(), [Is].TypeOf(Of MainForm))
        ' The stub's GetActiveLanguage answers the current UI culture's id, and MessageLocaleID is
        ' expected to hold that id after start-up.
        Assert.That(Localization.MessageLocaleID, [Is].EqualTo(CultureInfo.CurrentUICulture.LCID))
    End Sub

    <Test> Public Sub MainWindow_ShowsItsBoxesAndTheCloseImagesFollowTheMouse()
        Dim form = Shown(New MainForm)
        Assert.That(form.GradientFormHeader1.Title, [Is].EqualTo("Test of ThemedContainer"))
        Assert.That(form.GradientFormHeader1.DetailText, [Is].EqualTo("Test how icons are redrawn"))
        Assert.That(form.tcVendorSelection.Title, [Is].EqualTo("Vendor: {0}"))
        ' "X" shows that the vendor box uses the Normal style, which in the stub means text and
        ' never an image.
        Assert.That(CloseButton(form.tcVendorSelection).Text, [Is].EqualTo("X"))
        Assert.That(form.tcRequirementInfo.Title, [Is].EqualTo("Requirement: {0}"))
        Assert.That(form.Label4.Text, [Does].StartWith("This window tests"))
        Assert.That(form.btnShowRem.Text, [Is].EqualTo("Show Problem Form"))

        Dim box = form.tcRequirementInfo
        Dim button = CloseButton(box)
        ' In the stub, images follow the mouse only under the Image and TitlebarImage styles:
        ' normal after EndInit, hot on MouseEnter, pressed on MouseDown, and normal again on
        ' MouseLeave.
        Assert.That(button.Image, [Is].SameAs(box.CloseButtonNormalImage))
        Mouse(button, "MouseEnter")
        Assert.That(button.Image, [Is].SameAs(box.CloseButtonHotImage))
        Mouse(button, "MouseDown")
        Assert.That(button.Image, [Is].SameAs(box.CloseButtonPressedImage))
        Mouse(button, "MouseLeave")
        Assert.That(button.Image, [Is].SameAs(box.CloseButtonNormalImage))
    End Sub

    <Test> Public Sub MainWindow_RequirementClose_ShowsLocalMessage()
        Dim form = Shown(New MainForm)
        ' Each box's close button is expected to bring up a different message: this box its own,
        ' the vendor box the form's.
        Assert.That(MessageShownBy(AddressOf CloseButton(form.tcRequirementInfo).PerformClick), [Is].EqualTo("Local close button closed"))
    End Sub

    <Test> Public Sub MainWindow_VendorClose_ShowsBaseFormMessage()
        Dim form = Shown(New MainForm)
        Assert.That(MessageShownBy(AddressOf CloseButton(form.tcVendorSelection).PerformClick), [Is].EqualTo("base form close clicked"))
    End Sub

    <Test> Public Sub ShowProblemForm_OpensANewNonModalFormOnEachClick()
        Dim form = Shown(New MainForm)
        ' Two clicks are expected to give two forms. Modal being False for both means neither was
        ' shown as a dialog, which would block PerformClick until closed.
        form.btnShowRem.PerformClick()
        form.btnShowRem.PerformClick()

        Dim problems = Application.OpenForms.OfType(Of ReqRemediationForm)().ToList()
        Assert.That(problems.Count, [Is].EqualTo(2))
        Assert.That(problems.All(Function(p) p.Visible AndAlso Not p.Modal))
    End Sub

    <Test> Public Sub ProblemForm_ShowsHeaderBoxesAndCollapsedAudit()
        Dim form As New ReqRemediationForm(0)
        ' Set before the load, the panel's key is expected to reach the form's ViewSecurityKey.
        form.RemediationSummaryPanel1.SecurityKey = "RemediationView"
        Shown(form)

        Assert.That(form.ramsHeader.Title, [Is].EqualTo("Requirement Remediation"))
        Assert.That(form.ramsHeader.DetailText, [Is].EqualTo("View vendor remediations for a requirement."))
        Assert.That(form.ramsHeader.ProjectName, [Is].EqualTo("Sample Project"))
        Assert.That(form.ramsHeader.ClientName, [Is].EqualTo("A Client"))
        Assert.That(form.tcRequirementInfo.Title, [Is].EqualTo("Requirement: Some Requirement"))
        Assert.That(form.lblRequirementKey.Text, [Is].EqualTo("0"))
        Assert.That(form.lblRequirementName.Text, [Is].EqualTo("Some Requirement"))
        Assert.That(form.RemediationSummaryPanel1.tscAuditing.Panel2Collapsed, [Is].True)
        Assert.That(form.ViewSecurityKey, [Is].EqualTo("RemediationView"))
    End Sub

    <Test> Public Sub ProblemForm_WithProjectSetsHeaderUpAgainOnLoad()
        Dim form As New ReqRemediationForm(3, 7)
        ' Changed before the load; the expected detail text shows the header being set up again on
        ' load with this format and the project name.
        form.ramsHeader.DetailsFormatString = "Remediations for {0}"
        Shown(form)

        Assert.That(form.ramsHeader.DetailText, [Is].EqualTo("Remediations for Sample Project"))
    End Sub

    <Test> Public Sub VendorChoice_LoadsRemediationAndNamesTheVendor()
        Dim form As New ReqRemediationForm(3, 7)
        Dim listedFor As Object = Nothing
        ' Attached before Shown because, after Load, the stub StandardForm requeries each list
        ' whose PopulateOnFormLoad is not None, and Requery raises ListPopulating first. The first
        ' parameter is expected to be the constructor's first argument, 3.
        AddHandler form.cboSelectVendor.ListPopulating, Sub(e) listedFor = e.Parameters(0).Value
        Shown(form)

        Assert.That(listedFor, [Is].EqualTo(3))
        Assert.That(form.tcVendorSelection.Title, [Is].EqualTo("Vendor: <No Vendor Selected>"))

        ' The stub's list is a DataTable of Description and Value strings that holds only the
        ' TopMostItem row, so this row becomes index 1. Selecting it is expected to give the
        ' integer VendorID 12 from the string "12".
        CType(form.cboSelectVendor.DataSource, DataTable).Rows.Add("Acme", "12")
        form.cboSelectVendor.SelectedIndex = 1

        Assert.That(form.VendorID, [Is].EqualTo(12))
        Assert.That(form.RemediationSummaryPanel1.VendorID, [Is].EqualTo(12))
        ' The title is expected to name a vendor other than "Acme", so it does not come from the
        ' list's description.
        Assert.That(form.tcVendorSelection.Title, [Is].EqualTo("Vendor: Some Vendor"))

        form.VendorID = 4
        Assert.That(form.RemediationSummaryPanel1.VendorID, [Is].EqualTo(4))
    End Sub

    <Test> Public Sub ProblemForm_RequirementClose_ShowsDetailsOnlyForAKey()
        Dim unset = Shown(New ReqRemediationForm(0))
        ' No message is expected for key 0, while key 5 brings up the details message.
        Assert.That(MessageShownBy(AddressOf CloseButton(unset.tcRequirementInfo).PerformClick), [Is].Null)

        Dim keyed = Shown(New ReqRemediationForm(5))
        Assert.That(MessageShownBy(AddressOf CloseButton(keyed.tcRequirementInfo).PerformClick), [Is].EqualTo("Requirement details..."))
    End Sub

    <Test> Public Sub Toolbar_TogglesAuditRefreshesDetailsAndCloses()
        Dim form = Shown(New ReqRemediationForm(3, 7))
        Dim panel = form.RemediationSummaryPanel1
        panel.tsbToggleAudit.PerformClick()
        Assert.That(panel.tscAuditing.Panel2Collapsed, [Is].False)
        Assert.That(panel.tsbToggleAudit.Text, [Is].EqualTo("Hide Auditing"))
        panel.tsbToggleAudit.PerformClick()
        Assert.That(panel.tscAuditing.Panel2Collapsed, [Is].True)
        Assert.That(panel.tsbToggleAudit.Text, [Is].EqualTo("Show Auditing"))

        form.VendorID = 2
        Dim requeried As Integer
        ' Added after the load-time requery, so only the refresh click is counted.
        AddHandler panel.lvwDetails.ListPopulating, Sub() requeried += 1
        panel.tsbRefresh.PerformClick()
        Assert.That(requeried, [Is].EqualTo(1))

        Dim painted As Integer
        AddHandler form.tcRequirementInfo.Paint, Sub() painted += 1
        ' The stub ThemedContainer sets ResizeRedraw, so a size change that reaches the box
        ' invalidates all of it, title bar included.
        form.Width += 40
        Assert.That(painted, [Is].GreaterThan(0), "the requirement box repaints during the resize")

        panel.tsbClose.PerformClick()
        Assert.That(form.Visible, [Is].False)
    End Sub

    <Test> Public Sub ButtonRules_FollowSelectionOfADetail()
        Dim form = Shown(New ReqRemediationForm(3, 7))
        Dim panel = form.RemediationSummaryPanel1
        Dim enabled = Function(item As Object) panel.GetControlStateViaForm(item, ControlState.Enabled)

        ' With no detail selected, Save, Undo and the audit toggle are expected to be disabled
        ' while Save stays visible, and View and Remove are expected to be disabled too.
        Assert.That(enabled(panel.tsbEdit), [Is].True)
        Assert.That(enabled(panel.tsbSave) OrElse enabled(panel.tsbUndo) OrElse enabled(panel.tsbToggleAudit), [Is].False)
        Assert.That(enabled(panel.tsbAddDetail) AndAlso enabled(panel.tsbRefresh), [Is].True)
        Assert.That(enabled(panel.tsbViewDetails) OrElse enabled(panel.tsbRemoveDetail), [Is].False)
        Assert.That(panel.GetControlStateViaForm(panel.tsbSave, ControlState.Visibility), [Is].True)

        ' Items.Add returns the new item, so this selects a detail in one step, which is expected
        ' to enable View and Remove.
        panel.lvwDetails.Items.Add("today").Selected = True
        Assert.That(enabled(panel.tsbViewDetails) AndAlso enabled(panel.tsbRemoveDetail), [Is].True)
    End Sub

    <Test> Public Sub HostCheck_PanelOnAFormThatIsNoBaseFormThrowsOnLoad()
        ' The host is a StandardForm, not a BaseForm, and the panel is expected to reject it when
        ' the host loads.
        Dim host As New StandardForm
        host.Controls.Add(New RemediationSummaryPanel)
        Dim thrown As Exception = Nothing
        Dim handler As Threading.ThreadExceptionEventHandler = Sub(sender, e) thrown = e.Exception
        AddHandler Application.ThreadException, handler
        ' The test expects the load-time exception to reach Application.ThreadException rather
        ' than escape Show, so the handler is attached only around this call.
        host.Show()
        RemoveHandler Application.ThreadException, handler

        Assert.That(thrown, [Is].TypeOf(Of InvalidOperationException))
    End Sub
End Class
