''' <summary>
''' The rules that the program's forms rest on: vendor change, list requeries and the project header.
''' </summary>
Public Class RuleTests
    Inherits WindowTests

    <Test> Public Sub VendorChanging_CancelKeepsTheOldVendor()
        Dim form = Shown(New ReqRemediationForm(3, 7))
        ' Setting this before the handlers are attached lets the change go through, so 4 is the
        ' value that the cancelled change must keep.
        form.VendorID = 4
        Dim changed As Boolean
        ' Cancelling in VendorChanging must stop the change before VendorChanged fires and before
        ' the summary panel gets the new vendor, as the three asserts check.
        AddHandler form.VendorChanging, Sub(sender, e) e.Cancel = True
        AddHandler form.VendorChanged, Sub() changed = True

        form.VendorID = 9

        Assert.That(form.VendorID, [Is].EqualTo(4))
        Assert.That(changed, [Is].False)
        Assert.That(form.RemediationSummaryPanel1.VendorID, [Is].EqualTo(4))
    End Sub

    <Test> Public Sub Scores_AreRequeriedOnlyWhenTheProjectChanges()
        Dim form = Shown(New ReqRemediationForm(3, 7))
        Dim panel = form.RemediationSummaryPanel1
        Dim projects As New List(Of Object)
        ' This records the first query parameter, the project ID, each time the score list is
        ' about to be repopulated.
        AddHandler panel.cboScore.ListPopulating, Sub(e) projects.Add(e.Parameters(0).Value)

        panel.ProjectID = 5
        ' Setting the same project again must not requery, so only one 5 is expected.
        panel.ProjectID = 5
        ' Clearing the remediation requeries with project 0, which gives the expected list of 5
        ' then 0.
        panel.ClearRemediation()

        Assert.That(projects, [Is].EqualTo({5, 0}))
    End Sub

    <Test> Public Sub Details_LoadOnlyWithVendorAndRequirementKey()
        Dim form = Shown(New ReqRemediationForm(3, 7))
        Dim panel = form.RemediationSummaryPanel1
        Dim keys As New List(Of Object)
        AddHandler panel.lvwDetails.ListPopulating, Sub(e) keys.Add(e.Parameters(0).Value)

        ' When either the second or the third argument is 0, no details query is made.
        panel.LoadRemediation(3, 0, 7)
        panel.LoadRemediation(3, 2, 0)
        Assert.That(keys, [Is].Empty)

        ' With both of them nonzero, one query runs, and its first parameter is the third
        ' argument, 7.
        panel.LoadRemediation(3, 2, 7)
        Assert.That(keys, [Is].EqualTo({7}))
    End Sub

    <Test> Public Sub ProjectHeader_UsesTheCustomClientNameAndThrowsWithoutOne()
        Dim header As New RamsProjectHeader With {.UseCustomClientName = True, .CustomClientName = "Own Client"}
        header.SetProject(1)
        Assert.That(header.ClientName, [Is].EqualTo("Own Client"))

        header.CustomClientName = String.Empty
        ' While UseCustomClientName is True, an empty custom name or one never set makes
        ' SetProject throw.
        Assert.Throws(Of InvalidOperationException)(Sub() header.SetProject(1))
        Assert.Throws(Of InvalidOperationException)(Sub() Call New RamsProjectHeader With {.UseCustomClientName = True}.SetProject(1))
    End Sub

    <Test> Public Sub ProjectHeader_DetailsFormatStringLeavesDetailTextWhenBlank()
        ' A format string of only whitespace counts as blank, so SetProject keeps the DetailText
        ' already set.
        Dim header As New RamsProjectHeader With {.DetailText = "As designed", .DetailsFormatString = "  "}
        header.SetProject(1)
        Assert.That(header.DetailText, [Is].EqualTo("As designed"))

        header.DetailsFormatString = "Tasks for {0}"
        header.SetProject(1)
        Assert.That(header.DetailText, [Is].EqualTo("Tasks for Sample Project"))
    End Sub

    <Test> Public Sub ProjectHeader_SetLabelsSizesOnlyColumnsGivenAWidth()
        Dim header As New RamsProjectHeader
        ' A width of 0 leaves that label's column alone, so column 2 keeps 70 while column 0
        ' becomes 90.
        header.SetLabels("Customer:", 90, "Job:", 0)
        Assert.That(header.tlpInfo.ColumnStyles(0).Width, [Is].EqualTo(90))
        Assert.That(header.tlpInfo.ColumnStyles(2).Width, [Is].EqualTo(70))

        ' The overload without widths changes no column width, so column 0 stays at 90.
        header.SetLabels("Client:", "Project:")
        Assert.That(header.tlpInfo.ColumnStyles(0).Width, [Is].EqualTo(90))
    End Sub
End Class
