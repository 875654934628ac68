Imports System.IO
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Xml

Namespace GardeNix

    ''' <summary>
    ''' Shared helpers for registry access, file moves and renames, MIME lookup, XML setup,
    ''' formatting, DataSet sorting and exception chains; most helpers wrap a failure in a new
    ''' Exception whose message names the failing method and which keeps the original as
    ''' InnerException.
    ''' </summary>
    Public Class Utilities

        ''' <summary>
        ''' getFilePathBits fills these fields from one path string; Path keeps its trailing
        ''' separator, so Path &amp; Filename rebuilds the input.
        ''' </summary>
        Public Structure tFilePathBits
            Public Filename As String
            Public FilenameNoExt As String
            Public Extension As String
            Public Path As String
            Public PathAndFilenameNoExt As String
        End Structure


        ''' <summary>
        ''' Because this is declared WithEvents, each time ShowSplashScreen assigns a new worker,
        ''' the Handles clause on bwSplashy_DoWork is attached to that new instance.
        ''' </summary>
        Public Shared WithEvents bwSplashy As BackgroundWorker

        ''' <summary>
        ''' Reads a value under HKEY_CURRENT_USER as a string; if the key or the value is missing,
        ''' OpenSubKey or GetValue yields Nothing and the ToString call throws, which is then
        ''' wrapped.
        ''' </summary>
        Public Shared Function RegGetValue(ByVal strPath _
                                           As String, ByVal strEntry As String) As String
            Dim regSubKey As RegistryKey = Nothing
            Try
                regSubKey = Registry.CurrentUser.OpenSubKey(strPath)
                RegGetValue = _
                    regSubKey.GetValue(strEntry).ToString
            Catch ex As Exception
                ' New StackFrame() describes the current method, so the message carries this
                ' method's name in quotes; the original error stays as InnerException.
                Throw New Exception(Constants.Q & New StackFrame().GetMethod().Name & Constants.Q & Constants._INSIDE_THIS_METHOD, ex)
            Finally
                If Not regSubKey Is Nothing Then
                    regSubKey.Close()
                End If
                regSubKey = Nothing
            End Try
        End Function

        ''' <summary>
        ''' CreateSubKey creates the key under HKEY_CURRENT_USER, or opens it if it exists, and the
        ''' Using block releases the handle at once. On failure the exception is rethrown, so
        ''' callers get True or an exception, never False.
        ''' </summary>
        Public Shared Function RegCreateKey( _
                               ByVal strKey As String) As Boolean
            Try
                Using regNewKey As RegistryKey = Registry.CurrentUser.CreateSubKey(strKey)
                End Using
                RegCreateKey = True
            Catch ex As Exception
                RegCreateKey = False
                Throw New Exception(Constants.Q & New StackFrame().GetMethod().Name & Constants.Q & Constants._INSIDE_THIS_METHOD, ex)
            End Try
        End Function

        ''' <summary>
        ''' The key must already exist, because OpenSubKey returns Nothing otherwise and SetValue
        ''' then fails; call RegCreateKey first for a new key. The data is stored as a string value.
        ''' </summary>
        Public Shared Function RegSetValue(ByVal strKey As String, _
                        ByVal strValue As String, _
                        ByVal strData As String) _
                        As Boolean
            Dim regSubKey As RegistryKey = Nothing
            Try
                regSubKey = Registry.CurrentUser.OpenSubKey(strKey, True)
                regSubKey.SetValue(strValue, strData)
                RegSetValue = True
            Catch ex As Exception
                Throw New Exception(Constants.Q & New StackFrame().GetMethod().Name & Constants.Q & Constants._INSIDE_THIS_METHOD, ex)
            Finally
                If Not regSubKey Is Nothing Then
                    regSubKey.Close()
                End If
                regSubKey = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Splits both full paths with getFilePathBits and delegates to the four-argument overload,
        ''' which does the collision renaming.
        ''' </summary>
        Public Shared Function ExtendedFileMove(ByVal oldFilePath As String, ByVal newFilePath As String) As String
            Try
                Return ExtendedFileMove(getFilePathBits(oldFilePath).Path, getFilePathBits(oldFilePath).Filename, getFilePathBits(newFilePath).Path, getFilePathBits(newFilePath).Filename)
            Catch ex As Exception
                Throw ex
            End Try
        End Function
        ''' <summary>
        ''' Splits only the source path; the destination folder and name are given separately.
        ''' </summary>
        Public Shared Function ExtendedFileMove(ByVal oldFilePath As String, ByVal newPath As String, newFileName As String) As String
            Try
                Return ExtendedFileMove(getFilePathBits(oldFilePath).Path, getFilePathBits(oldFilePath).Filename, newPath, newFileName)
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Moves a file and returns the file name actually used, which may differ from newFileName
        ''' when the target already exists.
        ''' </summary>
        Public Shared Function ExtendedFileMove(ByVal oldPath As String, ByVal oldFileName As String, ByVal newPath As String, ByVal newFileName As String) As String
            Dim i As Integer = 1
            Try
                ' The path and name are joined by plain concatenation below, so each folder must
                ' end with a backslash.
                If Not oldPath.EndsWith("\") Then oldPath = oldPath & "\"
                If Not newPath.EndsWith("\") Then newPath = newPath & "\"

                If Not File.Exists(oldPath & oldFileName) Then
                    Throw New Exception("File was not found in folder.")
                End If
                ' On a collision a numeric suffix is inserted before the extension. For example,
                ' if report.pdf and report_1.pdf both exist in the target, the loop moves on to
                ' report_2.pdf. Only the name parts of oldPath & newFileName are used, not its
                ' folder.
                If File.Exists(newPath & newFileName) Then 'rename it 
                    Dim newFileNameIfNeeded As String = Utilities.getFilePathBits(oldPath & newFileName).FilenameNoExt & "_" & i & "." & Utilities.getFilePathBits(oldPath & newFileName).Extension
                    ' Each pass replaces "_i." with "_(i+1)." and advances i, so the suffix keeps
                    ' climbing until a free name is found.
                    While File.Exists(newPath & newFileNameIfNeeded)
                        Try
                            newFileNameIfNeeded = newFileNameIfNeeded.Replace("_" & i.ToString & ".", "_" & (i + 1).ToString & ".")
                        Catch ex As Exception
                            Throw New Exception("Unable to rename file as it already exists.", ex)
                        End Try
                        i += 1
                    End While
                    File.Move(oldPath & oldFileName, newPath & newFileNameIfNeeded)
                    Return newFileNameIfNeeded
                Else
                    File.Move(oldPath & oldFileName, newPath & newFileName)
                    Return newFileName
                End If
            Catch ex As Exception
                Throw New Exception(Constants.Q & New StackFrame().GetMethod().Name & Constants.Q & Constants._INSIDE_THIS_METHOD, ex)
            End Try
        End Function
        ''' <summary>
        ''' Starts the worker without waiting, so the caller carries on while DoWork runs on a
        ''' thread-pool thread.
        ''' </summary>
        Public Shared Sub ShowSplashScreen()
            bwSplashy = New BackgroundWorker
            bwSplashy.RunWorkerAsync()
        End Sub
        ''' <summary>
        ''' Runs on the worker's background thread, not the thread that called ShowSplashScreen.
        ''' </summary>
        Public Shared Sub bwSplashy_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwSplashy.DoWork
            Dim splash As New frmSplash
            splash.Show()
        End Sub
#Region "MIME"
        ''' <summary>
        ''' Maps a file extension to a MIME type, returning "" when none is found. Dots are removed
        ''' and the text is uppercased first, so ".Jpg" and "jpg" both reach the JPEG case.
        ''' </summary>
        Public Shared Function getMIMEType(ByVal strFileType As String) As String
            Try
                getMIMEType = ""
                strFileType = strFileType.Replace(".", "").ToUpper()
                Select Case strFileType
                    Case "BIN"
                        getMIMEType = Constants.AppMIMETypes.Bin
                    Case "EXE"
                        getMIMEType = Constants.AppMIMETypes.Bin
                    Case "GIF"
                        getMIMEType = Constants.AppMIMETypes.Gif
                    Case "PDF"
                        getMIMEType = Constants.AppMIMETypes.Pdf
                    Case "PPT"
                        getMIMEType = Constants.AppMIMETypes.Ppt
                    Case "JPEG", "JPG"
                        getMIMEType = Constants.AppMIMETypes.Jpeg
                    Case "TIF", "TIFF"
                        getMIMEType = Constants.AppMIMETypes.Tiff
                    Case "DOC", "DOCX"
                        getMIMEType = Constants.AppMIMETypes.Doc
                    Case "XLS", "XLSX"
                        getMIMEType = Constants.AppMIMETypes.Xls
                    Case "RTF"
                        getMIMEType = Constants.AppMIMETypes.Rtf
                    ' Any other extension is looked up in the current user's registry class entry
                    ' for that extension. Errors there are swallowed, so an unknown type leaves
                    ' the result as "".
                    Case Else
                        Try
                            getMIMEType = RegGetValue("SOFTWARE\Classes\." & strFileType & "\", "Content Type")
                        Catch ex As Exception

                        End Try

                End Select
                ' Ensures callers always get a string, never Nothing.
                If getMIMEType Is Nothing Then
                    getMIMEType = ""
                End If
            Catch ex As Exception
                Throw New Exception(Constants.Q & New StackFrame().GetMethod().Name & Constants.Q & Constants._INSIDE_THIS_METHOD, ex)
            End Try
        End Function
#End Region
        ''' <summary>
        ''' Returns an empty document whose first child is the UTF-8 XML declaration, so callers
        ''' append their root element after it; PreserveWhitespace keeps whitespace nodes when the
        ''' document is loaded or saved.
        ''' </summary>
        Public Shared Function setupXMLDocument() As XmlDocument
            'setup XML doc
            Try
                setupXMLDocument = New XmlDocument
                setupXMLDocument.PreserveWhitespace = True
                setupXMLDocument.AppendChild(setupXMLDocument.CreateXmlDeclaration("1.0", "UTF-8", Nothing))
            Catch ex As Exception
                Throw New Exception(Constants.Q & New StackFrame().GetMethod().Name & Constants.Q & Constants._INSIDE_THIS_METHOD, ex)
            End Try
        End Function
        ''' <summary>
        ''' Formats a second count as hh:mm:ss. For example, 3725 gives secs 5, mins 62 Mod 60 = 2
        ''' and hours 1, which yields "01:02:05". Hours are not wrapped, so 90000 gives "25:00:00".
        ''' </summary>
        Public Shared Function SecondsToTime(ByVal seconds As Integer) As String
            Try
                Dim secs As Integer = seconds Mod 60
                Dim mins As Integer = (seconds \ 60) Mod 60
                Dim hours As Integer = (seconds \ 60) \ 60
                SecondsToTime = Format(hours, "00") & ":" & Format(mins, "00") & ":" & Format(secs, "00")
            Catch
                ' On any error the zero time is returned instead of an exception.
                SecondsToTime = "00:00:00"
            End Try
        End Function
        ''' <summary>
        ''' Renames a file to the new extension and returns the new path. Both inputs are uppercased
        ''' first, so "c:\a\b.txt" with "pdf" returns "C:\A\B.PDF". Path.ChangeExtension adds the
        ''' dot itself.
        ''' </summary>
        Public Shared Function ChangeFileExtension(ByVal FileLocation As String, ByVal Ext As String) As String
            Try
                FileLocation = FileLocation.ToUpper
                Ext = Ext.ToUpper
                Dim NewFileName As String = System.IO.Path.ChangeExtension(FileLocation, Ext)
                File.Move(FileLocation, NewFileName)
                ChangeFileExtension = NewFileName
            Catch ex As Exception
                Throw New Exception(Constants.Q & New StackFrame().GetMethod().Name & Constants.Q & Constants._INSIDE_THIS_METHOD, ex)
            End Try
        End Function
        ''' <summary>
        ''' Concatenates str times times; zero or a negative count returns "". For example,
        ''' strRepeat("0", 2) gives "00", which the encryption code uses for left padding.
        ''' </summary>
        Public Shared Function strRepeat(ByVal str As String, ByVal times As Integer) As String
            strRepeat = ""
            Try
                For i As Integer = 1 To times
                    strRepeat &= str
                Next
            Catch ex As Exception
                Throw New Exception(Constants.Q & New StackFrame().GetMethod().Name & Constants.Q & Constants._INSIDE_THIS_METHOD, ex)
            End Try
        End Function
        ''' <summary>
        ''' Nothing and DBNull are False, a numeric value is True unless CLng makes it 0, and any
        ''' other value is True only if its trimmed text is "true" in any case, so "Yes" gives
        ''' False.
        ''' </summary>
        Public Shared Function anythingToBoolean(ByVal sValue As Object) As Boolean
            Try
                If sValue Is Nothing Then Return False
                If sValue Is System.DBNull.Value Then Return False
                ' CLng rounds, so "0.4" becomes 0 and gives False, while "0.6" becomes 1 and gives
                ' True.
                If IsNumeric(sValue) Then
                    If CLng(sValue) = 0 Then
                        Return False
                    Else
                        Return True
                    End If
                End If
                If sValue.ToString.Trim.ToUpper = "TRUE" Then Return True
                Return False
            Catch ex As Exception
                Throw New Exception(Constants.Q & New StackFrame().GetMethod().Name & Constants.Q & Constants._INSIDE_THIS_METHOD, ex)
            End Try
        End Function
        ''' <summary>
        ''' Each step has its own Try, so a failed step leaves its field at its default value and
        ''' the later steps still run.
        ''' </summary>
        Public Shared Function getFilePathBits(ByVal strFilepath As String) As tFilePathBits
            Try
                ' With no separator, LastIndexOf gives -1, so the whole string becomes Filename
                ' and Path (below) becomes "".
                getFilePathBits.Filename = strFilepath.Substring(strFilepath.LastIndexOf(Constants.FSBackslash) + 1)
            Catch
            End Try
            Try
                ' The extension is taken after the last dot, so "a.b.txt" gives "txt"; with no dot
                ' it is "".
                If getFilePathBits.Filename.LastIndexOf(".") >= 0 Then getFilePathBits.Extension = getFilePathBits.Filename.Substring(getFilePathBits.Filename.LastIndexOf(".") + 1) Else getFilePathBits.Extension = ""
            Catch
            End Try
            Try
                ' With no dot, Substring(0, -1) throws, and the catch makes the name without
                ' extension equal to the full file name.
                getFilePathBits.FilenameNoExt = getFilePathBits.Filename.Substring(0, getFilePathBits.Filename.LastIndexOf("."))
            Catch
                getFilePathBits.FilenameNoExt = getFilePathBits.Filename
            End Try
            Try
                getFilePathBits.Path = strFilepath.Substring(0, strFilepath.LastIndexOf(Constants.FSBackslash) + 1)
            Catch
            End Try
            Try
                getFilePathBits.PathAndFilenameNoExt = getFilePathBits.Path & getFilePathBits.FilenameNoExt
            Catch

            End Try
        End Function
        ''' <summary>
        ''' Returns a new DataSet holding only the first table's rows in the order given by
        ''' sortOrder, which uses DataView.Sort syntax such as "Name ASC". The DataSet passed in is
        ''' disposed in Finally, so callers must not reuse it.
        ''' </summary>
        Public Shared Function SortDataSet(ByVal oDS As DataSet, ByVal sortOrder As String) As DataSet
            Dim dv As DataView = Nothing
            Try
                dv = oDS.Tables(0).DefaultView
                dv.Sort = sortOrder
                ' Clone copies the schema but no rows, so rows are imported one by one in the
                ' view's sorted order.
                Dim newDS As DataSet = oDS.Clone
                For i As Integer = 0 To oDS.Tables(0).Rows.Count - 1
                    newDS.Tables(0).ImportRow(dv.Item(i).Row)
                Next
                Return newDS
            Catch ex As Exception
                Throw New Exception(Constants.Q & New StackFrame().GetMethod().Name & Constants.Q & Constants._INSIDE_THIS_METHOD, ex)
            Finally
                If Not dv Is Nothing Then
                    dv.Dispose()
                End If
                dv = Nothing
                If Not oDS Is Nothing Then
                    oDS.Dispose()
                End If
                oDS = Nothing
            End Try
        End Function
#Region "Exceptions"
        ''' <summary>
        ''' Iterates through the exception to print all relevant information.
        ''' </summary>
        ''' <param name="ex">The exception that was thrown.</param>
        ''' <returns>The full exception details (string).</returns>
        Public Shared Function getFullErrorMessage(ByVal ex As Exception) As String

            Dim fullExceptionMessage As String = String.Empty
            Dim exception As Exception = ex
            Do
                If exception.TargetSite Is Nothing = False Then
                    'Add on Class, Function, Exception type and Message
                    fullExceptionMessage &= "Class.Function: " & exception.TargetSite.ReflectedType.FullName & "." & exception.TargetSite.Name & " throws " & exception.GetType().Name & " Msg: " & exception.Message & vbCrLf
                Else
                    'Add on Exception type and Message
                    fullExceptionMessage &= "Exception: " & exception.GetType().Name & " Msg: " & exception.Message & vbCrLf
                End If
                ' Walks the InnerException chain, adding one line per level from the outermost
                ' exception inward.
                exception = exception.InnerException
                If Not exception Is Nothing Then Continue Do
                exception = Nothing
                Exit Do
            Loop
            Return fullExceptionMessage

        End Function
        ''' <summary>
        ''' Returns True if any exception in the chain, starting with exToSearch itself, has exactly
        ''' the runtime type of exToFind. Only the type of exToFind is used, and derived types do
        ''' not match.
        ''' </summary>
        Public Shared Function searchExceptions(exToSearch As Exception, exToFind As Exception) As Boolean
            Dim currEx As Exception = exToSearch
            Dim exFound As Boolean
            Do
                If currEx.GetType().Equals(exToFind.GetType()) Then
                    exFound = True
                End If
                currEx = currEx.InnerException
                If currEx Is Nothing Or exFound Then Exit Do
            Loop
            currEx = Nothing
            Return exFound
        End Function
        ''' <summary>
        ''' Same type test as searchExceptions, but returns the first matching exception in the
        ''' chain, or Nothing when none matches.
        ''' </summary>
        Public Shared Function getInnerException(exToSearch As Exception, exToGet As Exception) As Exception
            Dim currEx As Exception = exToSearch
            Do Until currEx Is Nothing
                If currEx.GetType().Equals(exToGet.GetType()) Then Return currEx
                currEx = currEx.InnerException
            Loop
            Return Nothing
        End Function
#End Region
        ''' <summary>
        ''' Shows a message box on its own new thread so the caller is not blocked; the button
        ''' result is discarded.
        ''' </summary>
        Public Class FreeThreadMsgbox

            ''' <summary>
            ''' Holds only the most recently started thread; each Show call overwrites it.
            ''' </summary>
            Private Shared thrd As System.Threading.Thread

            Public Shared Sub Show(ByVal Prompt As String, Optional ByVal Buttons As Microsoft.VisualBasic.MsgBoxStyle = Microsoft.VisualBasic.MsgBoxStyle.OkOnly, Optional ByVal Title As String = "")
                thrd = New Threading.Thread(Sub() MsgBox(Prompt, Buttons, Title))
                thrd.Start()
            End Sub

        End Class
#Region "Encryption"

        ''' <summary>
        ''' A reversible text cipher. The output is two hex digits encoding a layout bit pattern,
        ''' the ciphertext as two hex digits per character, and eight key characters placed before
        ''' or after the ciphertext according to that pattern.
        ''' </summary>
        Public Class ALPEncryption

            ''' <summary>
            ''' Length of the key, and the cycle length of the key index in both cipher loops.
            ''' </summary>
            Const longNumBytes As Long = 8

            Public Shared Function DecryptWithALP(ByVal strdata As String) As String
                'Algorithm
                'Break key into 8 bytes
                'Assign a positive or negative cipher program
                'Loop until all has been decoded, 2 hex char per loop
                '    Convert 2 char back to a byte
                '    Decode the byte
                '    Append to the decrypted string
                'The resulting string will be the original data
                Try
                    Dim decryptedstring As String = ""
                    Dim key As String = ""
                    Dim curcipher As Integer = 0
                    Dim cipherprogram As Boolean
                    Dim temp As Integer = 0
                    Dim decipherB As String = ""
                    ' An empty input is returned as "" before any parsing.
                    If Len(strdata) = 0 Then
                        Return ""
                    End If

                    'get prefix
                    key = Microsoft.VisualBasic.Right$(strRepeat("0", 8) & _
                                            NumberToBitString(
                                            CLng(("&H" & _
                                            Microsoft.VisualBasic.Left$(strdata, 2)))), 8)

                    ' Drops the two-digit layout prefix, which was turned into an 8-character bit
                    ' string padded on the left, since NumberToBitString omits leading zeros.
                    strdata = Microsoft.VisualBasic.Right$(strdata, Microsoft.VisualBasic.Len(strdata) - 2)

                    'create cipher program
                    curcipher = 8
                    ' Undoes the key placement by walking bits 8 down to 1: a "1" takes the first
                    ' character and a "0" takes the last, and each is prepended. This rebuilds the
                    ' key in its original order in decryptedstring, which from here on holds the
                    ' key, not plain text.
                    Do Until curcipher < 1
                        If Microsoft.VisualBasic.Mid$(key, _
                                       curcipher, 1) = "1" Then
                            'positive cipher
                            decryptedstring = _
                            Microsoft.VisualBasic.Left$(strdata, 1) & decryptedstring

                            strdata = _
                            Microsoft.VisualBasic.Right$(strdata, _
                            Microsoft.VisualBasic.Len(strdata) - 1)
                        Else
                            'negative cipher
                            decryptedstring = _
                            Microsoft.VisualBasic.Right$(strdata, 1) & decryptedstring

                            strdata = _
                            Microsoft.VisualBasic.Left$(strdata, _
                            Microsoft.VisualBasic.Len(strdata) - 1)
                        End If
                        curcipher = curcipher - 1
                    Loop

                    'decrypt data
                    curcipher = 0
                    cipherprogram = False
                    ' Whatever remains is ciphertext, read two hex digits per character.
                    Do Until Microsoft.VisualBasic.Len(strdata) = 0
                        cipherprogram = Not (cipherprogram)
                        curcipher = curcipher + 1
                        If curcipher > longNumBytes Then curcipher = 1
                        ' Mirrors the encryption: odd positions subtract the key character code
                        ' and even positions add it, with the key index cycling from 1 to 8. For
                        ' example, "74" (116) with key character "3" (51) at an odd position gives
                        ' 65, which is "A".
                        temp = CInt(IIf(cipherprogram, _
                                    CInt(("&H" + _
                                    Microsoft.VisualBasic.Left$(strdata, 2))) - _
                                    Asc(Microsoft.VisualBasic.Mid$(decryptedstring, _
                                    curcipher, 1)), CInt(("&H" + _
                                    Microsoft.VisualBasic.Left$(strdata, 2))) + _
                                    Asc(Microsoft.VisualBasic.Mid$(decryptedstring, _
                                    curcipher, 1))))
                        ' Applies the same wrap as the encryption: subtract 255 when above 255,
                        ' add 255 when negative.
                        If temp > 255 Then
                            temp = temp - 255
                        Else
                            If temp < 0 Then temp = temp + 255
                        End If
                        decipherB = decipherB + _
                        CStr(Microsoft.VisualBasic.Chr(temp))
                        strdata = _
                        Microsoft.VisualBasic.Right$(strdata, _
                        Microsoft.VisualBasic.Len(strdata) - 2)
                    Loop

                    DecryptWithALP = decipherB

                Catch ex As Exception
                    Throw New Exception(Constants.Q & New StackFrame().GetMethod().Name & Constants.Q & _
Constants._INSIDE_THIS_METHOD, ex)
                End Try
            End Function

            ''' <summary>
            ''' The output depends on a fresh random key on each call, so the same input encrypts to
            ''' different strings; DecryptWithALP reads the key back from the output itself.
            ''' </summary>
            Public Shared Function EncryptWithALP(ByVal strdata As String) As String
                'Algorithm
                '   First 2 characters contain the key layout code
                '   Next comes the ciphered data of no desired length
                'Description for ciphering process
                '   For every byte running on the string do this
                '       Mix it with a byte of the key
                '       Check if the result is greater than 255 or negative
                '           Subject result by 255 if greater than 255
                '           Add 255 to result if it is negative
                'Description for redundency elimination process
                '   Loop until data is eliminated
                '   Overwrite the original data with rearranged data

                Dim key As String = ""
                Dim algocode As String = ""
                Dim i As Integer
                Dim cipherprogram As Boolean
                Dim temp As Integer
                Dim ciphered As String = ""

                'Check for empty data
                If Len(strdata) = 0 Then
                    Return ""
                End If

                'Generate key file =========================================
                Randomize()
                ' Each pass adds one key character from "0" to "F" and one layout digit. The digit
                ' is CInt(2 * Rnd()), so it can be "0", "1" or "2", and only "1" is treated as a
                ' set bit below.
                For i = 1 To 8
                    key = key & Microsoft.VisualBasic.Trim$(Hex$(Int(16 * Rnd())))
                    algocode = algocode & _
                        Microsoft.VisualBasic.Trim$( _
                        CStr(CInt(2 * Rnd())))
                Next i

                'Encode data ===============================================
                i = 0
                ' Consumes the input one character at a time from the left, so the loop ends when
                ' the string is empty.
                Do Until Len(strdata) = 0
                    cipherprogram = Not (cipherprogram)
                    i = i + 1
                    If i > longNumBytes Then i = 1
                    ' Odd positions add the key character code and even positions subtract it. For
                    ' example, "A" (65) with key character "3" (51) at position 1 gives 116, which
                    ' is written as hex "74".
                    temp = CInt(IIf(cipherprogram, _
                                Asc(Microsoft.VisualBasic.Left$(strdata, 1)) + _
                                Asc(Microsoft.VisualBasic.Mid(key, i, 1)), _
                                Asc(Microsoft.VisualBasic.Left$(strdata, 1)) - _
                                Asc(Microsoft.VisualBasic.Mid(key, i, 1))))
                    If temp > 255 Then
                        temp = temp - 255
                    Else
                        If temp < 0 Then temp = temp + 255
                    End If
                    ' Left-pads with a zero so that each character always takes exactly two hex
                    ' digits, which the decryption relies on.
                    ciphered = ciphered + _
                        Microsoft.VisualBasic.Right$(strRepeat("0", 2) & _
                                Microsoft.VisualBasic.Hex(temp), 2)
                    strdata = Microsoft.VisualBasic.Right$(strdata, _
                              Microsoft.VisualBasic.Len(strdata) - 1)
                Loop

                'Reconstruct key, psuedo randomly
                For i = 1 To 8
                    ' A "1" moves the key character to the front and anything else moves it to the
                    ' end. Characters placed at the front end up in reverse order, which the
                    ' decryption's 8-to-1 walk undoes.
                    If CStr(Microsoft.VisualBasic.Mid$(algocode, i, 1)) = "1" Then
                        ciphered = Microsoft.VisualBasic.Mid$(key, i, 1) & ciphered
                    Else
                        ciphered = ciphered & Microsoft.VisualBasic.Mid$(key, i, 1)
                    End If
                Next i

                'return key (long) + ciphered data, and ensure length is at least 2
                EncryptWithALP = Microsoft.VisualBasic.Right$(strRepeat("0", 2) & Microsoft.VisualBasic.Hex(BitStringToNumber(algocode)), 2) & ciphered
            End Function

            ''' <summary>
            ''' The rightmost character is bit 0, and only "1" counts, so any other digit adds
            ''' nothing. For example, "10000001" gives 128 + 1 = 129, written as the prefix "81".
            ''' </summary>
            Private Shared Function BitStringToNumber(ByVal bits As String) As Double
                'convert 8 bit to int
                'Use: bit configuration to int conversion,
                'e.g: 100 1011 = 2^6 + 2^3 + 2^1 + 2^0 = 64 + 8 + 2 + 1 = 75
                Dim i As Integer
                BitStringToNumber = 0
                Do While Len(bits) <> 0
                    BitStringToNumber = BitStringToNumber + (CInt(IIf(Microsoft.VisualBasic.Right$(bits, 1) = "1", 2 ^ i, 0)))
                    bits = Microsoft.VisualBasic.Left$(bits, Microsoft.VisualBasic.Len(bits) - 1)
                    i = i + 1
                Loop
            End Function

            ''' <summary>
            ''' Emits only as many bits as the value needs, with no leading zeros: 75 gives
            ''' "1001011" and 0 gives "". The caller pads the result to 8 characters.
            ''' </summary>
            Private Shared Function NumberToBitString(ByVal value As Double) As String
                'convert int to 8 bit
                'Use: int to bit configuration conversion
                'e.g: 75 = "01001011"
                Dim i As Integer
                NumberToBitString = ""
                Do While 2 ^ i <= value
                    ' Tests bit i of the value and prepends it, so the most significant bit ends
                    ' up first.
                    NumberToBitString = CStr(IIf((CLng(2 ^ i) And CLng(value)) > 0, "1", "0")) + NumberToBitString
                    i = i + 1
                Loop
            End Function

        End Class

#End Region

        Public Enum myMailFormat
            Text
            HTML
        End Enum

    End Class

End Namespace
