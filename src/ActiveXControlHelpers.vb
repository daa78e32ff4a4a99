''' <summary>
''' Hooks a handler to the LostFocus of a control and of all its children, including children
''' added later, so that the hosting ActiveX control learns when focus leaves any of them.
''' </summary>
Friend Module ActiveXControlHelpers
    Public Sub WireUpHandlers(ByVal ctl As Control, ByVal handler As EventHandler)
        AddHandler ctl.LostFocus, handler
        AddHandler ctl.ControlAdded, Sub(sender As Object, e As ControlEventArgs) WireUpHandlers(e.Control, handler)
        For Each child As Control In ctl.Controls
            WireUpHandlers(child, handler)
        Next
    End Sub
End Module
