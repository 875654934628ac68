Namespace GardeNix
    ''' <summary>
    ''' Text and MIME types shared by Utilities.
    ''' </summary>
    Public NotInheritable Class Constants
        ''' <summary>Quote put around a method name in error messages.</summary>
        Public Const Q As String = """"
        ''' <summary>Follows the quoted method name in error messages.</summary>
        Public Const _INSIDE_THIS_METHOD As String = " failed inside this method."
        ''' <summary>Separator the file-path helpers split on.</summary>
        Public Const FSBackslash As String = "\"

        Public NotInheritable Class AppMIMETypes
            Public Const Bin As String = "application/octet-stream"
            Public Const Gif As String = "image/gif"
            Public Const Pdf As String = "application/pdf"
            Public Const Ppt As String = "application/vnd.ms-powerpoint"
            Public Const Jpeg As String = "image/jpeg"
            Public Const Tiff As String = "image/tiff"
            Public Const Doc As String = "application/msword"
            Public Const Xls As String = "application/vnd.ms-excel"
            Public Const Rtf As String = "application/rtf"
        End Class
    End Class
End Namespace
