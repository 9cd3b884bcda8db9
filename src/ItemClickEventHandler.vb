' Declares a click-event delegate whose argument class adds no data.
#Region "Custom EventHandler for Shape_Items"
Public Delegate Sub ItemClickEventHandler(sender As Object, eventArgs As ItemClickEventArgs)
#End Region
''' <summary>
''' Adds no members to EventArgs.
''' </summary>
Public Class ItemClickEventArgs
    Inherits EventArgs
End Class
