''' <summary>
''' The form's link to the stand's USB HID driver (mcHID): the calls go to the driver, and the
''' driver's notifications reach the form's OnPlugged, OnUnplugged, OnChanged and OnRead on the
''' form's own (UI) thread.
''' </summary>
Public Module HIDDLLInterface

    Private HostForm As GARVEVEL_APP

    Public Function ConnectToHID(ByVal form As GARVEVEL_APP) As Boolean
        HostForm = form
        Return mcHID.HidDriver.hidConnect(AddressOf Notify)
    End Function

    Public Sub DisconnectFromHID()
        mcHID.HidDriver.hidDisconnect()
        HostForm = Nothing
    End Sub

    ' Called on the driver's thread; the form is told on its own thread, in the order received.
    Private Sub Notify(ByVal code As Integer, ByVal handle As Integer)
        Dim form As GARVEVEL_APP = HostForm
        If form Is Nothing OrElse form.IsDisposed OrElse Not form.IsHandleCreated Then Exit Sub
        Try
            form.BeginInvoke(New Action(Sub() Deliver(form, code, handle)))
        Catch ex As InvalidOperationException
        End Try
    End Sub

    Private Sub Deliver(ByVal form As GARVEVEL_APP, ByVal code As Integer, ByVal handle As Integer)
        If form.IsDisposed Then Exit Sub
        Select Case code
            Case mcHID.HidDriver.NOTIFY_PLUGGED : form.OnPlugged(handle)
            Case mcHID.HidDriver.NOTIFY_UNPLUGGED : form.OnUnplugged(handle)
            Case mcHID.HidDriver.NOTIFY_CHANGED : form.OnChanged()
            Case mcHID.HidDriver.NOTIFY_READ : form.OnRead(handle)
        End Select
    End Sub

    Public Function hidGetHandle(ByVal vendorID As Integer, ByVal productID As Integer) As Integer
        Return mcHID.HidDriver.hidGetHandle(vendorID, productID)
    End Function

    Public Function hidGetVendorID(ByVal handle As Integer) As Integer
        Return mcHID.HidDriver.hidGetVendorID(handle)
    End Function

    Public Function hidGetProductID(ByVal handle As Integer) As Integer
        Return mcHID.HidDriver.hidGetProductID(handle)
    End Function

    Public Sub hidSetReadNotify(ByVal handle As Integer, ByVal state As Boolean)
        mcHID.HidDriver.hidSetReadNotify(handle, state)
    End Sub

    ' buffer is the first byte of the 65-byte report; the driver fills the bytes after it too.
    Public Function hidRead(ByVal handle As Integer, ByRef buffer As Byte) As Boolean
        Return mcHID.HidDriver.hidRead(handle, buffer)
    End Function

    Public Function hidWriteEx(ByVal vendorID As Integer, ByVal productID As Integer, ByRef buffer As Byte) As Boolean
        Return mcHID.HidDriver.hidWriteEx(vendorID, productID, buffer)
    End Function

End Module
