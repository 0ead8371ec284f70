' Wraps an embedded header control in a user control that shows a client name and a project name
' beside a title and detail text. The constructor and SetProject both go through SetupTitles,
' which sets the project name, picks the client name (custom or default) and, when a format
' template is set, rebuilds the detail text from the project name. Title and DetailText pass
' straight through to the inner header, while ClientName and ProjectName read back what the label
' setters last wrote. SetLabels changes only the caption labels and, optionally, the widths of
' columns 0 and 2 of the info table.
Imports System.Drawing.Drawing2D

Public Class RamsProjectHeader
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime Then
            ' don't initialize the form header if we're in design mode... this is NOT what we want to design.
            Return
        End If

        ' This runs before any caller can set UseCustomClientName or DetailsFormatString, so the
        ' first pass always uses the default client name and leaves the detail text alone; later
        ' SetProject calls pick up those settings.
        SetupTitles(0)
    End Sub

    <System.ComponentModel.Category("RAMS: Configure Header")> _
       <System.ComponentModel.Description("The title that is displayed in the header.")> _
       Public Property Title() As String
        Get
            Return ramsHeader.Title
        End Get
        Set(ByVal value As String)
            ramsHeader.Title = value
        End Set
    End Property

    <System.ComponentModel.Category("RAMS: Configure Header")> _
       <System.ComponentModel.Description("The detail text that is displayed in the header.")> _
       Public Property DetailText() As String
        Get
            Return ramsHeader.DetailText
        End Get
        Set(ByVal value As String)
            ramsHeader.DetailText = value
        End Set
    End Property

    <System.ComponentModel.Category("RAMS: Configure Header")> _
      <System.ComponentModel.Description("The a String.Format template that is used to insert the project name into the details text.")> _
      <System.ComponentModel.DefaultValue("")> _
    Public Property DetailsFormatString() As String = String.Empty


    <System.ComponentModel.Category("RAMS: Configure Header")> _
        <System.ComponentModel.Description("Indicate that a custom client name is used instead of the one associated with the project.")> _
    Public Property UseCustomClientName() As Boolean

    <System.ComponentModel.Category("RAMS: Configure Header")> _
        <System.ComponentModel.Description("The custom client name to use instead of the one associated with the project.")> _
    Public Property CustomClientName() As String = String.Empty


    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ClientName() As String
        Get
            Return lblClientNameTitle.Text
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ProjectName() As String
        Get
            Return lblProjectNameTitle.Text
        End Get
    End Property


    Public Sub SetProject(ByVal projectID As Integer)
        SetupTitles(projectID)
    End Sub

    Public Sub SetProjectName(ByVal projectName As String)
        lblProjectNameTitle.Text = projectName
        ' The project name goes into the control's own Text as well as the label.
        Me.Text = projectName
    End Sub

    Public Sub SetClientName(ByVal clientName As String)
        lblClientNameTitle.Text = clientName
    End Sub

    Public Sub SetLabels(ByVal clientLabel As String, ByVal projectLabel As String)
        ' Passing 0 for both widths keeps the existing column sizing and changes only the
        ' captions.
        SetLabels(clientLabel, 0, projectLabel, 0)
    End Sub

    Public Sub SetLabels(ByVal clientLabel As String, ByVal clientWidth As Integer, ByVal projectLabel As String, ByVal projectWidth As Integer)
        Me.lblClient.Text = clientLabel
        Me.lblProject.Text = projectLabel

        ' A width of 0 or less leaves column 0 as it is; clientWidth 120 fixes both column 0 and
        ' the label at 120 pixels. Column 2 follows the same rule for the project label.
        If clientWidth > 0 Then
            tlpInfo.ColumnStyles(0).SizeType = SizeType.Absolute
            tlpInfo.ColumnStyles(0).Width = clientWidth
            lblClient.Width = clientWidth
        End If

        If projectWidth > 0 Then
            tlpInfo.ColumnStyles(2).SizeType = SizeType.Absolute
            tlpInfo.ColumnStyles(2).Width = projectWidth
            lblProject.Width = projectWidth
        End If

    End Sub

    ''' <summary>
    ''' Sets up the title/project information based on the current project within the manager.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetupTitles(ByVal projectID As Integer)
        Dim projectName As String = "Sample Project"
        Dim clientName As String = "A Client"

        SetProjectName(projectName)

        If UseCustomClientName Then
            ' With UseCustomClientName on and no name set, every setup pass stops here instead of
            ' showing an empty client.
            If CustomClientName.Length = 0 Then
                Throw New InvalidOperationException("The form cannot use a custom client name because no custom client name was defined.")
            End If

            SetClientName(CustomClientName)
        Else
            SetClientName(clientName)
        End If

        ' Templates that are only whitespace are ignored; "Estimate for {0}" with the project name
        ' "Sample Project" gives "Estimate for Sample Project".
        If DetailsFormatString.Trim().Length > 0 Then
            ramsHeader.DetailText = String.Format(DetailsFormatString, projectName)
        End If

    End Sub


End Class
