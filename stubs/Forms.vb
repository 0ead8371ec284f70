' Stand-in for the framework's Windows Forms controls: the standard controls with the extra
' properties the designer files set. They bind to no business object.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports MicroFour.StrataFrame.UI

Namespace UI.Windows.Forms

    Public Enum ApplicationThemeEffects
        None
        BorderOnly
        BorderHighlight
        GradientBackTitle
    End Enum

    ''' <summary>
    ''' On Load it raises ParentFormLoading on the user controls inside it, raises Load, then
    ''' fills the lists whose PopulateOnFormLoad is not None.
    ''' </summary>
    Public Class StandardForm
        Inherits Form

        ''' <summary>
        ''' The stub never reads this key, so no permission check runs before the form shows; in
        ''' StrataFrame the key names the permission a user needs to view the form.
        ''' </summary>
        Public Property ViewSecurityKey As String = String.Empty

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            For Each control In AllControls(Me).OfType(Of UserControl)().ToList()
                control.OnParentFormLoading()
            Next
            MyBase.OnLoad(e)
            For Each list In AllControls(Me).OfType(Of IListControl)().ToList()
                If list.PopulateOnFormLoad <> PopulateOnLoadOptions.None Then list.Requery()
            Next
        End Sub

        Private Shared Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
            For Each child As Control In parent.Controls
                Yield child
                For Each descendant In AllControls(child)
                    Yield descendant
                Next
            Next
        End Function
    End Class

    Public Class UserControl
        Inherits System.Windows.Forms.UserControl
        Implements ISupportInitialize

        Public Event ParentFormLoading As EventHandler

        Public Property ParentContainer As ContainerControl

        Friend Sub OnParentFormLoading()
            RaiseEvent ParentFormLoading(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Label
        Inherits System.Windows.Forms.Label
        Public Property ParentContainer As ContainerControl
        Public Property IgnoreManageReadOnlyState As Boolean
    End Class

    Public Class Button
        Inherits System.Windows.Forms.Button
        Public Property ParentContainer As ContainerControl
    End Class

    Public Class Textbox
        Inherits System.Windows.Forms.TextBox
        Public Property BindingField As String = String.Empty
        Public Property BindingEditable As Boolean
        Public Property BusinessObjectEvaluated As Boolean
        Public Property DisabledBackColor As Color
        Public Property IgnoreManageReadOnlyState As Boolean
    End Class

    Public Class ThemedSplitContainer
        Inherits SplitContainer
    End Class

    Public Class ThemedToolStrip
        Inherits ToolStrip

        Public Sub New()
            MyBase.New()
        End Sub
    End Class

    Public Class ThemedPanel
        Inherits Panel

        Public Property GradientBegin As Color = SystemColors.Control
        Public Property GradientEnd As Color = SystemColors.ControlDark

        Public Sub New()
            ResizeRedraw = True
        End Sub

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            If Width = 0 OrElse Height = 0 Then Exit Sub
            Using brush As New LinearGradientBrush(ClientRectangle, GradientBegin, GradientEnd, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(brush, ClientRectangle)
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' The first item of a list: the description shown and the value it stands for.
    ''' </summary>
    Public Class ListTopMostItem
        Public Property TopMostDescription As String = String.Empty
        Public Property TopMostValue As String = String.Empty
    End Class

    Friend Interface IListControl
        ReadOnly Property PopulateOnFormLoad As PopulateOnLoadOptions
        Sub Requery()
    End Interface

    Public Class ComboBox
        Inherits System.Windows.Forms.ComboBox
        Implements IListControl

        Public Event ListPopulating(ByVal e As ListPopulatingEventArgs)

        Public Property ParentContainer As ContainerControl
        Public Property BindingField As String = String.Empty
        Public Property BusinessObjectEvaluated As Boolean
        Public Property PopulateOnFormLoad As PopulateOnLoadOptions = PopulateOnLoadOptions.FormLoad Implements IListControl.PopulateOnFormLoad

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property TopMostItem As New ListTopMostItem

        ''' <summary>
        ''' Lets the handlers fill the query's parameters, then lists the TopMostItem; the stand-in
        ''' has no other list source.
        ''' </summary>
        Public Sub Requery() Implements IListControl.Requery
            RaiseEvent ListPopulating(New ListPopulatingEventArgs)
            Dim items As New DataTable
            items.Columns.Add("Description")
            items.Columns.Add("Value")
            items.Rows.Add(TopMostItem.TopMostDescription, TopMostItem.TopMostValue)
            DisplayMember = "Description"
            ValueMember = "Value"
            DataSource = items
        End Sub
    End Class

    Public Class ListView
        Inherits System.Windows.Forms.ListView
        Implements IListControl

        Public Event ListPopulating(ByVal e As ListPopulatingEventArgs)

        Public Property ParentContainer As ContainerControl
        Public Property PopulateOnFormLoad As PopulateOnLoadOptions = PopulateOnLoadOptions.FormLoad Implements IListControl.PopulateOnFormLoad

        ''' <summary>
        ''' Lets the handlers fill the query's parameters, then empties the list; the stand-in has
        ''' no list source.
        ''' </summary>
        Public Sub Requery() Implements IListControl.Requery
            RaiseEvent ListPopulating(New ListPopulatingEventArgs)
            Items.Clear()
        End Sub
    End Class

End Namespace
