''' <summary>
''' Named texts and setting values of the setup form. Translate gives a text in the station's
''' language; English is the only one the program carries, so a text comes back as it is.
''' </summary>
Public Module MultiLanguage
    ''' <summary>The setup form loads and saves the settings only while this is True.</summary>
    Public Const EnableTranslations As Boolean = True

    Public Function Translate(text As String) As String
        Return text
    End Function
End Module

''' <summary>
''' Employee ID types and station types as App.Configuration holds them (compared upper-cased),
''' and the setup form's captions.
''' </summary>
Public Class LanguageSection
    Public Const BarCode As String = "BARCODE"
    Public Const RFID As String = "RFID"
    Public Const OCR As String = "OCR"
    Public Const MonitorStationType As String = "RENVOTIX"
    Public Const ToolCribStationType As String = "TOOLCRIB"
    Public Const SetupFormUHFReaderTabCaption As String = "UHF Readers"
    Public Const ErrorLoading As String = "Error loading the settings: "
End Class

''' <summary>Message texts by name; GetMessage gives the text (English only).</summary>
Public Module TheApp
    Public Function GetMessage(msg As String) As String
        Return msg
    End Function
End Module

Public Class Msgs
    ''' <summary>The media type the station passes for a photo (a video is "VIDEO").</summary>
    Public Const MediaType_Image As String = "PHOTO"
End Class
