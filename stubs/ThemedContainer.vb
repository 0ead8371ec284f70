' Stand-in for the framework's ThemedContainer: a panel under a gradient title bar whose close
' button is plain text or an image that follows the mouse.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports MicroFour.StrataFrame.UI

Namespace UI.Windows.Forms

    Public Class ThemedContainer
        Inherits Panel
        Implements ISupportInitialize

        Private Const TitleHeight As Integer = 24
        Private _title As String = String.Empty
        Private WithEvents _closeButton As New System.Windows.Forms.Button With {
            .Size = New Size(20, 20), .TabStop = False, .FlatStyle = FlatStyle.Flat, .Visible = False,
            .Anchor = AnchorStyles.Top Or AnchorStyles.Right, .BackColor = Color.Transparent}

        Public Event CloseButtonClicked As EventHandler

        Public Property TitleForeColor As Color = Color.White
        Public Property TitlePrimaryColor As Color = SystemColors.ActiveCaption
        Public Property TitleSecondaryColor As Color = SystemColors.GradientActiveCaption
        Public Property CloseButtonStyle As CloseButtonType
        Public Property CloseButtonNormalImage As Image
        Public Property CloseButtonHotImage As Image
        Public Property CloseButtonPressedImage As Image
        Public Property SpecialEffect As ApplicationThemeEffects
        Public Property MinimizeBodyBehavior As MinimizeBodyBehaviorType
        Public Property ParentContainer As ContainerControl

        Public Sub New()
            ResizeRedraw = True
            Controls.Add(_closeButton)
        End Sub

        Public Property Title As String
            Get
                Return _title
            End Get
            Set(ByVal value As String)
                _title = value
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' Sets the close button up once the designer has set the style and the images.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _closeButton.Location = New Point(Width - _closeButton.Width - 2, 2)
            _closeButton.Visible = CloseButtonStyle <> CloseButtonType.None
            _closeButton.FlatAppearance.BorderSize = If(CloseButtonStyle = CloseButtonType.Normal, 1, 0)
            _closeButton.Text = If(CloseButtonStyle = CloseButtonType.Normal, "X", String.Empty)
            ShowCloseImage(CloseButtonNormalImage)
        End Sub

        Private Sub ShowCloseImage(ByVal image As Image)
            If CloseButtonStyle = CloseButtonType.Image OrElse CloseButtonStyle = CloseButtonType.TitlebarImage Then
                _closeButton.Image = image
            End If
        End Sub

        Private Sub CloseButton_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles _closeButton.MouseEnter, _closeButton.MouseUp
            ShowCloseImage(CloseButtonHotImage)
        End Sub

        Private Sub CloseButton_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles _closeButton.MouseLeave
            ShowCloseImage(CloseButtonNormalImage)
        End Sub

        Private Sub CloseButton_MouseDown(ByVal sender As Object, ByVal e As EventArgs) Handles _closeButton.MouseDown
            ShowCloseImage(CloseButtonPressedImage)
        End Sub

        Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _closeButton.Click
            RaiseEvent CloseButtonClicked(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Width = 0 Then Exit Sub
            Dim bar As New Rectangle(0, 0, Width, TitleHeight)
            Using brush As New LinearGradientBrush(bar, TitlePrimaryColor, TitleSecondaryColor, LinearGradientMode.Horizontal),
                  text As New SolidBrush(TitleForeColor),
                  font As New Font(Me.Font, FontStyle.Bold)
                e.Graphics.FillRectangle(brush, bar)
                e.Graphics.DrawString(Title, font, text, 4, 5)
            End Using
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, TitleSecondaryColor, ButtonBorderStyle.Solid)
        End Sub
    End Class

    ''' <summary>
    ''' A gradient band with a title, a line of detail text and an image.
    ''' </summary>
    Public Class GradientFormHeader
        Inherits Control

        Public Property DetailText As String = String.Empty
        Public Property HeaderImage As Image
        Public Property PrimaryGradient As Color = Color.SteelBlue
        Public Property SecondaryGradient As Color = Color.White
        Public Property GradientDirection As LinearGradientMode = LinearGradientMode.Horizontal
        Public Property TitleShadowColor As Color = Color.Gray
        Public Property PropertyToLocalize As String = String.Empty
        Public Property ParentContainer As ContainerControl
        Public Property Title As String = String.Empty

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If Width = 0 OrElse Height = 0 Then Exit Sub
            Using brush As New LinearGradientBrush(ClientRectangle, PrimaryGradient, SecondaryGradient, GradientDirection),
                  titleFont As New Font(Font.FontFamily, 14, FontStyle.Bold),
                  shadow As New SolidBrush(TitleShadowColor)
                e.Graphics.FillRectangle(brush, ClientRectangle)
                If HeaderImage IsNot Nothing Then e.Graphics.DrawImage(HeaderImage, Width - HeaderImage.Width - 8, 8)
                e.Graphics.DrawString(Title, titleFont, shadow, 10, 7)
                e.Graphics.DrawString(Title, titleFont, Brushes.Black, 9, 6)
                e.Graphics.DrawString(DetailText, Font, Brushes.Black, 12, 34)
            End Using
        End Sub
    End Class

End Namespace
