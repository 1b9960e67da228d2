Imports Vintasoft.Twain
''' <summary>
''' Acquires images through the Vintasoft device manager and passes each image on as a Bitmap
''' through TwainImageAcquired.
''' </summary>
Public Class cTwain

    Public WithEvents oTwain As Vintasoft.Twain.Device
    Public DeviceManager As Vintasoft.Twain.DeviceManager
    Public Event TwainImageAcquired(sender As System.Object, e As System.EventArgs, CurrentImage As System.Drawing.Image)

    ''' <summary>
    ''' Returns the selected device name,
    ''' shows the Source Select window when the device is not found or ForceSelectSource is set
    ''' </summary>
    ''' <param name="ForceSelectSource">Keep Default False as it's viable with Twain Vintasoft in order 
    ''' to skip showing the source select if the source name that you want exists</param>
    Public Function AcquireModal(ByVal strDeviceName As String, Optional ByVal ForceSelectSource As Boolean = False, Optional ByVal ShowAllTwainErrors As Boolean = False) As String
        Dim DeviceFound As Boolean = False
        Dim ret As String = ""
        Dim SelectedValue As Boolean
        Try
            ' Opened on every call. It is closed again by the cancel, fail and UI-closed handlers,
            ' or in the Catch block.
            DeviceManager.Open()

            DeviceFound = False
            For i As Integer = 0 To DeviceManager.Devices.Count - 1
                ' Exact, case-sensitive match on the product name.
                If DeviceManager.Devices(i).Info.ProductName = strDeviceName Then
                    DeviceManager.Devices.CurrentIndex = i
                    DeviceFound = True
                    Exit For
                End If
            Next
            SelectedValue = True
            If Not DeviceFound Or ForceSelectSource Then
                ' Select returns False when the user cancels, and then nothing is acquired.
                SelectedValue = DeviceManager.Devices.Select()
            End If
            If SelectedValue Then
                oTwain = DeviceManager.Devices.Current
                ret = DeviceManager.Devices.Current.Info.ProductName
                ' The device's own dialog runs modally. Closing it raises UserInterfaceClosed,
                ' which closes the manager.
                oTwain.ModalUI = True
                oTwain.ShowUI = True

                oTwain.Acquire()
            Else
                DeviceManager.Close()
            End If
        Catch exp As Exception
            If DeviceManager.State <> DeviceManagerState.Closed Then
                DeviceManager.Close()
            End If
            Throw (exp)
        End Try
        ' Name of the device actually used, so the caller can store it for next time. It is empty
        ' when the user cancels selection.
        Return (ret)
    End Function
    Public Sub New(ByVal HostApp As String, ByVal ParentForm As System.Windows.Forms.Form)
        'εγγραφή του προϊόντος
        Dim g As New Vintasoft.Twain.TwainGlobalSettings()
        g.Register("Sample User", "user@mail.example", "REGISTRATION_KEY")
        'Δημιουργία διαχειρηστή των DEVICES Twain
        DeviceManager = New Vintasoft.Twain.DeviceManager(ParentForm)
        ' A blank HostApp keeps the library's default product name.
        If HostApp.Trim <> "" Then
            DeviceManager.ApplicationProductName = HostApp
        End If

    End Sub

    'Event που ανακτά την εικόνα σαν αντικείμενο Drawing.Bitmap
    Private Sub oTwain_ImageAcquired(ByVal sender As Object, ByVal e As Vintasoft.Twain.ImageAcquiredEventArgs) Handles oTwain.ImageAcquired
        ' Converts to a Bitmap before raising, so handlers get a System.Drawing.Image.
        RaiseEvent TwainImageAcquired(sender, e, e.Image.GetAsBitmap)
    End Sub
    Private Sub oTwain_ScanCanceled(ByVal sender As Object, ByVal e As EventArgs) Handles oTwain.ScanCanceled
        DeviceManager.Close()
    End Sub
    Private Sub oTwain_ScanFailed(ByVal sender As Object, ByVal e As Vintasoft.Twain.ScanFailedEventArgs) Handles oTwain.ScanFailed
        DeviceManager.Close()
        System.Windows.Forms.MessageBox.Show(e.ErrorString, DeviceManager.ApplicationProductName)
    End Sub

    Private Sub oTwain_UserInterfaceClosed(ByVal sender As Object, ByVal e As EventArgs) Handles oTwain.UserInterfaceClosed
        DeviceManager.Close()
    End Sub

End Class
