' Stand-in for the framework's application host: raises the start-up events, opens the first
' form that InitializingApplication names and runs it until it closes.
Namespace Application

    Public NotInheritable Class StrataFrameApplication
        Public Shared Event ShowGateway(ByVal e As ShowGatewayEventArgs)
        Public Shared Event InitializingApplication(ByVal e As InitializingApplicationEventArgs)
        Public Shared Event SetDataSources()
        Public Shared Event ShowLoginAndInitializeForm(ByVal e As ShowLoginAndInitFormEventArgs)
        Public Shared Event UnhandledExceptionFound(ByVal e As UnhandledExceptionFoundEventArgs)

        Public Shared Sub RunApplication()
            AddHandler System.Windows.Forms.Application.ThreadException,
                Sub(sender, e) RaiseEvent UnhandledExceptionFound(New UnhandledExceptionFoundEventArgs(e.Exception))

            Dim gateway As New ShowGatewayEventArgs
            Dim init As New InitializingApplicationEventArgs
            RaiseEvent ShowGateway(gateway)
            RaiseEvent InitializingApplication(init)
            RaiseEvent SetDataSources()
            RaiseEvent ShowLoginAndInitializeForm(New ShowLoginAndInitFormEventArgs)

            Do
                System.Windows.Forms.Application.Run(CType(Activator.CreateInstance(init.Forms(0)), Form))
                If Not gateway.ShowGatewayAfterMainFormClose Then Exit Do
                RaiseEvent ShowGateway(gateway)
            Loop
        End Sub
    End Class

    Public Class ShowGatewayEventArgs
        Public Property ShowGatewayAfterMainFormClose As Boolean = True
    End Class

    Public Class InitializingApplicationEventArgs
        Public ReadOnly Property Forms As New List(Of Type)
    End Class

    Public Class ShowLoginAndInitFormEventArgs
    End Class

    Public Class UnhandledExceptionFoundEventArgs
        Public Sub New(ByVal ex As Exception)
            Exception = ex
        End Sub

        Public ReadOnly Property Exception As Exception
    End Class

End Namespace

Namespace Messaging

    Public Enum MessageKeyDataType
        Standard = 0
    End Enum

    Public NotInheritable Class Localization
        Public Shared Property MessageKeyType As MessageKeyDataType
        Public Shared Property MessageLocaleID As Integer

        ''' <summary>
        ''' The stand-in keeps no per-application language setting: it answers the current UI
        ''' culture's id.
        ''' </summary>
        Public Shared Function GetActiveLanguage(ByVal applicationKey As String) As Integer
            Return Globalization.CultureInfo.CurrentUICulture.LCID
        End Function
    End Class

End Namespace
