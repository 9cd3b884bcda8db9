''' <summary>Raise Event 'SelectedIndexChanged' for Control</summary>
Public Delegate Sub SelectionChangedEventHandler(sender As Object, eventArgs As SelectionChangedEventArgs)
Public Class SelectionChangedEventArgs
    Inherits EventArgs
End Class
