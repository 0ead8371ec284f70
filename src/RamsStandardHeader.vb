Public Class RamsStandardHeader
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Title and DetailText only pass through to the inner gradient header; this control stores
    ''' neither.
    ''' </summary>
    Public Property Title() As String
        Get
            Return Me.ramsHeader.Title
        End Get
        Set(ByVal Value As String)
            Me.ramsHeader.Title = Value
        End Set
    End Property

    Public Property DetailText() As String
        Get
            Return Me.ramsHeader.DetailText
        End Get
        Set(ByVal Value As String)
            Me.ramsHeader.DetailText = Value
        End Set
    End Property

End Class
