' Lets the user pick a WIA video device through the system selection dialog, records its
' descriptive properties, and captures a JPEG still from it. GetDevice must run first, because
' GrabPic calls ExecuteCommand on the device it stores in SelectedDevice. GrabPic writes the image
' to the first unused numbered file built from SavePath and the registry's JPEG extension. It also
' keeps the image bytes in CameraMemoryStream for later readers. Errors are shown to the user in
' message boxes rather than rethrown.
Imports System.IO
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports RenleTro
Imports RenleTro.Logger

Public Class clsCamera
    Private mSelectedDevice As WIA.Device
    Private mSavePath As String
    Private mDeviceName As String
    Private mDeviceMfg As String
    Private mDeviceDesc As String
    Private mDeviceWIAVersion As String
    Private mDeviceDriver As String
    Private mCameraMemoryStream As MemoryStream

    Public Property SelectedDevice() As WIA.Device
        Get
            Return mSelectedDevice
        End Get
        Set(ByVal value As WIA.Device)
            mSelectedDevice = value
        End Set
    End Property

    Public Property SavePath() As String
        Get
            Return mSavePath
        End Get
        Set(ByVal value As String)
            mSavePath = value
        End Set
    End Property

    Public Property DeviceName() As String
        Get
            Return mDeviceName
        End Get
        Set(ByVal value As String)
            mDeviceName = value
        End Set
    End Property

    Public Property DeviceMfg() As String
        Get
            Return mDeviceMfg
        End Get
        Set(ByVal value As String)
            mDeviceMfg = value
        End Set
    End Property

    Public Property DeviceDesc() As String
        Get
            Return mDeviceDesc
        End Get
        Set(ByVal value As String)
            mDeviceDesc = value
        End Set
    End Property

    Public Property DeviceWIAVersion() As String
        Get
            Return mDeviceWIAVersion
        End Get
        Set(ByVal value As String)
            mDeviceWIAVersion = value
        End Set
    End Property

    Public Property DeviceDriver() As String
        Get
            Return mDeviceDriver
        End Get
        Set(ByVal value As String)
            mDeviceDriver = value
        End Set
    End Property

    Public Property CameraMemoryStream() As MemoryStream
        Get
            Return mCameraMemoryStream
        End Get
        Set(ByVal value As MemoryStream)
            mCameraMemoryStream = value
        End Set
    End Property

    ''' <summary>
    ''' Returns True once the dialog finishes, whether or not a device was chosen. Callers tell the
    ''' cases apart by DeviceName, which reads "No Device!!!" when nothing was selected. Any
    ''' exception lands in the Catch, and the function falls through to its default of False.
    ''' </summary>
    Public Function GetDevice() As Boolean
        Try
            Dim c As WIA.CommonDialog = New WIA.CommonDialog()
            ' Passing True for CancelError makes a cancelled dialog raise an exception, which the
            ' Catch handles.
            Dim device = c.ShowSelectDevice(WIA.WiaDeviceType.VideoDeviceType, False, True)
            If device IsNot Nothing Then
                ' Only the five listed property names are copied. A field whose property this
                ' device lacks keeps its value from an earlier selection.
                For Each prop As WIA.Property In device.Properties
                    Select Case prop.Name
                        Case "Manufacturer"
                            DeviceMfg = prop.Value.ToString()
                        Case "Description"
                            DeviceDesc = prop.Value.ToString()
                        Case "Name"
                            DeviceName = prop.Value.ToString()
                        Case "WIA Version"
                            DeviceWIAVersion = prop.Value.ToString()
                        Case "Driver Version"
                            DeviceDriver = prop.Value.ToString()
                    End Select
                Next
                SelectedDevice = device
            Else
                DeviceName = "No Device!!!"
            End If
            Return True
        Catch ex As Exception
            ' An exception whose message is exactly this literal is handled silently; every other
            ' message is shown before DeviceName is reset.
            If ex.Message <> "PrivateProfileStringKey" Then
                MessageBox.Show("Error Getting Device! Is the device Connected? " & ex.Message, "Camera Function", MessageBoxButtons.OK, MessageBoxIcon.Warning,
                        MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
            End If
            DeviceName = "No Device!!!"
        End Try
    End Function

    ''' <summary>
    ''' SelectedDevice must be set by GetDevice first. Returns False if the command fails or if the
    ''' taken item offers no JPEG format.
    ''' </summary>
    Public Function GrabPic() As Boolean
        Dim img As WIA.Item
        Dim FileExtension As String
        Dim CRK As Microsoft.Win32.RegistryKey

        Try
            img = SelectedDevice.ExecuteCommand("{AF933CAC-ACAD-11D2-A093-00C04F72DC3C}")
        Catch ex As Exception
            MessageBox.Show("Error Grabbing Pic! Is the device Connected? " & ex.Message, "Camera Function", MessageBoxButtons.OK, MessageBoxIcon.Warning,
                        MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
            Exit Function
        End Try

        ' The extension comes from the MIME database entry in the registry, so saved names end in
        ' whatever that value holds.
        CRK = Registry.ClassesRoot.OpenSubKey("MIME\Database\Content Type\image/jpeg")
        FileExtension = CRK.GetValue("Extension")
        CRK.Close()

        ' Only a format equal to the JPEG format ID is transferred. If none matches, GrabPic is
        ' never assigned and returns False.
        For Each pic In img.Formats
            If pic = WIA.FormatID.wiaFormatJPEG Then
                Dim ItemNumber As Integer
                Dim ImgFile = img.Transfer(pic)
                ItemNumber = 1
                Dim LoopMe As Boolean = True
                While LoopMe
                    ' SavePath already ends in "\webcam.jpg", and the counter and extension are
                    ' appended after it. With extension ".jpg", the first candidate is
                    ' webcam.jpg1.jpg; if that exists, webcam.jpg2.jpg is tried next, and so on
                    ' until a free name is found.
                    Dim pic_save As String = SavePath & ItemNumber.ToString & FileExtension
                    If Not File.Exists(pic_save) Then
                        ImgFile.SaveFile(pic_save)
                        LoopMe = False
                    End If
                    ' The stream is rebuilt from the transferred bytes on each pass, so after the
                    ' loop it holds the image that was saved.
                    CameraMemoryStream = New MemoryStream(ImgFile.FileData.BinaryData)
                    ItemNumber += 1
                    GrabPic = True
                End While
            End If
        Next
    End Function

    Public Sub New()
        SavePath = System.Windows.Forms.Application.LocalUserAppDataPath & "\webcam.jpg"
    End Sub
End Class
