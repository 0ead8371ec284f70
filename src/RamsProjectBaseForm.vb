' Base form that carries one project ID and applies it in two places: the header shows that
' project when the form loads, and OnSetDefaultValues writes it into the business object's column
' named by FKField. SetProjectID is the only way the ID is set, so it must be called before the
' form loads, or the header is left unchanged. CurrentID reads the primary key of the business
' object's current row.
Imports System
Imports System.ComponentModel

Public Class RamsProjectBaseForm
    Inherits BaseForm

#Region "Private Fields"
    Private _projectID As Integer
    ''' <summary>
    ''' An empty or blank name means OnSetDefaultValues writes no project ID.
    ''' </summary>
    Private _fkField As String = String.Empty
#End Region

#Region "Public Constructor"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region

#Region "Protected Properties"
    ''' <summary>
    ''' Zero means no project was set; UpdateHeader then skips the header.
    ''' </summary>
    Protected ReadOnly Property ProjectID() As Integer
        Get
            Return _projectID
        End Get
    End Property
#End Region

#Region "Public Properties"
    <Category("RAMS: Project Editor"), Description("Set the name of the field that is the FK field for the Project ID.")> _
    Public Property FKField() As String
        Get
            Return _fkField
        End Get
        Set(ByVal value As String)
            _fkField = value
        End Set
    End Property

    <Category("RAMS: Configure Header"), Description("Indicate that a custom client name is used instead of the one associated with the project.")> _
    Public Property UseCustomClientName() As Boolean
        Get
            Return ramsHeader.UseCustomClientName
        End Get
        Set(ByVal value As Boolean)
            ramsHeader.UseCustomClientName = value
        End Set
    End Property

    <Category("RAMS: Configure Header"), Description("The custom client name to use instead of the one associated with the project.")> _
    Public Property CustomClientName() As String
        Get
            Return ramsHeader.CustomClientName
        End Get
        Set(ByVal value As String)
            ramsHeader.CustomClientName = value
        End Set
    End Property

    <Browsable(False)> _
    Public ReadOnly Property CurrentID() As Integer
        Get
            ' Returns 0 when there is no business object or no current row, so 0 also stands for
            ' "nothing selected".
            If (BusinessObject Is Nothing) Then Return 0
            If (BusinessObject.CurrentRowIndex < 0) Then Return 0
            ' DirectCast throws InvalidCastException if the key value is not a boxed Integer.
            Return DirectCast(BusinessObject.Item(BusinessObject.PrimaryKeyField), Integer)
        End Get
    End Property
#End Region

#Region "Public Methods"
    Public Sub SetProjectID(ByVal projectID As Integer)
        _projectID = projectID
    End Sub
#End Region

#Region "Private Methods"
    Private Sub UpdateHeader(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If (ProjectID <> 0) Then
            ramsHeader.SetProject(ProjectID)
        End If
    End Sub
#End Region

#Region "Protected Methods"
    Protected Overrides Sub OnSetDefaultValues()

        ' The name is trimmed first, so "  " is treated as unset, just like Nothing or "".
        If (Me.FKField Is Nothing OrElse Me.FKField.Trim.Length = 0) Then Exit Sub
        ' The ID is written even when it is still 0.
        Me.BusinessObject.Item(Me.FKField) = ProjectID

    End Sub
#End Region

End Class
