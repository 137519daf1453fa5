''' <summary>
''' Delegate signature for handlers of a message event carrying BaseMessageEventArgs.
''' </summary>
Public Delegate Sub BaseMessageEventHandler(sender As Object, e As BaseMessageEventArgs)
