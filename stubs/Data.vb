' Stand-in for the framework's data-source settings: the one ADO.NET connection that the
' business objects read through (the place a SetDataSources handler sets it).
Imports System.Data.Common

Namespace Data

    Public NotInheritable Class DataSources
        Public Shared Property Connection As DbConnection
    End Class

End Namespace
