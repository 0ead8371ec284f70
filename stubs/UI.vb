' Stand-in for the framework's UI settings: the enums and list event data its controls use.
Imports System.Runtime.CompilerServices

Namespace UI

    Public Enum CloseButtonType
        None
        Normal
        Image
        TitlebarImage
    End Enum

    Public Enum MinimizeBodyBehaviorType
        None
        DoNotMinimize
    End Enum

    Public Enum PopulateOnLoadOptions
        None
        FormLoad
    End Enum

    ''' <summary>
    ''' Handlers fill the values of the list query's parameters.
    ''' </summary>
    Public Class ListPopulatingEventArgs
        Inherits EventArgs
        Public ReadOnly Property Parameters As StrongBox(Of Object)() = {New StrongBox(Of Object)}
    End Class

End Namespace
