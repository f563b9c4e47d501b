''' <summary>
''' Signature for handlers of events that carry a ClipboardEventArgs.
''' </summary>
Public Delegate Sub ClipboardEventHandler(ByVal sender As Object, ByVal ev As ClipboardEventArgs)
