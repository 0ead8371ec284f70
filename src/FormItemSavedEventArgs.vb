' Event data holding an item ID and an affected-row count; the parameterless constructor leaves
' both at zero until the properties are set.
Imports System
Public Class FormItemSavedEventArgs
    Inherits EventArgs

    Private _itemID As Int32
    Private _rowsAffected As Integer

    Public Sub New()

    End Sub

    Public Sub New(ByVal id As Int32, ByVal rowsAffected As Integer)
        ItemID = id
        ' Me. is required because VB names are case-insensitive, so without it the parameter
        ' rowsAffected would just be assigned to itself.
        Me.RowsAffected = rowsAffected
    End Sub

    Public Property ItemID() As Int32
        Get
            Return _itemID
        End Get
        Set(ByVal value As Int32)
            _itemID = value
        End Set
    End Property

    Public Property RowsAffected() As Integer
        Get
            Return _rowsAffected
        End Get
        Set(ByVal value As Integer)
            _rowsAffected = value
        End Set
    End Property


End Class
