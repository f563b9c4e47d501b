''' <summary>
''' Signature for handlers of events that carry a ClipboardEventArgs.
''' </summary>
Public Delegate Sub ClipboardEventHandler(ByVal sender As Object, ByVal ev As ClipboardEventArgs)

''' <summary>
''' Carries the clipboard's text with a clipboard event.
''' </summary>
Public Class ClipboardEventArgs
    Inherits EventArgs

    Public Sub New(ByVal text As String)
        Me.Text = text
    End Sub

    ''' <summary>
    ''' The clipboard's text.
    ''' </summary>
    Public ReadOnly Property Text As String
End Class
