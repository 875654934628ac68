Public Class frmShowPhotoLarge

    Dim strFilePath As String

    Public Sub New(ByVal FilePath As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        strFilePath = FilePath

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub frmShowPhotoLarge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' With the parameterless constructor strFilePath is Nothing, so no image is shown.
        picPhotoLarge.ImageLocation = strFilePath
    End Sub
End Class
