''' <summary>
''' Signature for handlers notified when a form item has been saved.
''' </summary>
Public Delegate Sub FormItemSavedEventHandler(ByVal sender As Object, ByVal e As FormItemSavedEventArgs)
