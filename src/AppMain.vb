Imports MicroFour.StrataFrame
Imports MicroFour.StrataFrame.Data
Imports MicroFour.StrataFrame.Application
Imports MicroFour.StrataFrame.UI
Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.Messaging

Public NotInheritable Class AppMain
    ''' <summary>
    ''' Main runs on an STA thread, which Windows Forms needs for the clipboard, drag-and-drop and
    ''' common dialogs. Once RunApplication returns, End stops the process outright.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Init visual style
        System.Windows.Forms.Application.EnableVisualStyles()

        ' Gateway event handler - Light edit
        AddHandler StrataFrameApplication.ShowGateway, AddressOf ShowGateway

        ' Initialize application event handler
        AddHandler StrataFrameApplication.InitializingApplication, AddressOf InitApplication

        ' Special event handlers for SetDefaultDataSources and UnhandledExceptionFound events
        AddHandler StrataFrameApplication.SetDataSources, AddressOf SetDataSources
        AddHandler StrataFrameApplication.UnhandledExceptionFound, AddressOf UnhandledExceptionFound

        ' Login and main form initialization event handler
        AddHandler StrataFrameApplication.ShowLoginAndInitializeForm, AddressOf ShowLoginAndInitMainForm

        ' Run the application
        StrataFrameApplication.RunApplication()
        End
    End Sub

    Private Shared Sub SetDataSources()
        ' Set your data sources in this event
    End Sub

    Private Shared Sub ShowGateway(ByVal e As ShowGatewayEventArgs)
        ' Closing the main form ends the application rather than showing the gateway again.
        e.ShowGatewayAfterMainFormClose = False
    End Sub

    Private Shared Sub ShowLoginAndInitMainForm(ByVal e As ShowLoginAndInitFormEventArgs)

    End Sub

    Private Shared Sub InitApplication(ByVal e As InitializingApplicationEventArgs)
        ' Add startup form class to collection of startup forms
        e.Forms.Add(GetType(MainForm))

        Localization.MessageKeyType = MessageKeyDataType.Standard
        ' The active language is looked up under the application's key, which here matches the
        ' namespace name.
        Localization.MessageLocaleID = Localization.GetActiveLanguage("ThemedContainerIconRedrawIssueExample")

    End Sub

    Private Shared Sub UnhandledExceptionFound(ByVal e As UnhandledExceptionFoundEventArgs)

    End Sub

End Class
