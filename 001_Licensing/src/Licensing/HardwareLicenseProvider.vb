' Supplies licenses to the .NET component-licensing system by overriding
' LicenseProvider.GetLicense and routing every request into ValidateLicense, which is declared in
' another part of this partial class. Shared state is created once in the static constructor and
' shared by all provider instances. Calls that reach ValidateLicense from this file all hold
' SyncRoot and are followed by LicenseTracker.Instance.Complete(). GetLicense uses the
' _licenseInProgress flag so that a request arriving while that flag is set gets a PendingLicense.
' EnsureInitialized performs one validation per process, and the two Format helpers build messages
' from resource strings plus the current context and assembly name.
#Region " Compilation Options "

Option Explicit On
Option Strict On
Option Infer Off

#End Region

Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Reflection
Imports System.Resources
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading

Namespace Licensing

    <DesignTimeVisible(False)> Partial Friend Class HardwareLicenseProvider
        Inherits LicenseProvider

#Region "** constants"
        Private Const ExpectedKey As Integer = 1718264361
        Private Const NormalizeScale As Double = 4.656612873077393E-10
        Private Const UnsignedScale As Double = 2.3283064365386963E-10
        Private Const SeedMultiplierA As UInt32 = 842502087UI
        Private Const SeedMultiplierB As UInt32 = 3579807591UI
        Private Const SeedIncrement As UInt32 = 273326509UI
        Private Const StateOne As UInt32 = 1UI
        Private Const StateTwo As UInt32 = 2UI
        Private Const ModeOne As UInt32 = 1UI
        Private Const ModeTwo As UInt32 = 2UI
        Private Const ModeThree As UInt32 = 3UI
        Private Const ModeFour As UInt32 = 4UI
#End Region

#Region "** fields"
        ''' <summary>
        ''' Lock object taken around every ValidateLicense call in this file (OnDoWork,
        ''' EnsureInitialized) and around OnWorkCompleted, so those validations and completions
        ''' never overlap.
        ''' </summary>
        Friend Shared SyncRoot As Object
        Friend Shared InitLock As Object
        Private Shared CachedLicenses As SortedList
        ''' <summary>
        ''' Set by GetLicense before validation starts and cleared on its synchronous path; while it
        ''' is True, GetLicense returns a PendingLicense without validating again.
        ''' </summary>
        Private Shared PendingRequests As SortedList
        Private Shared _licenseInProgress As Boolean
        ''' <summary>
        ''' Set by EnsureInitialized to make its validation a one-time action for the process.
        ''' </summary>
        Private Shared _initialized As Boolean
#End Region

#Region "** license key"
        Friend Shared LicenseBytes As Byte()
#End Region

#Region "** vars"
        ''' <summary>
        ''' Instance fields rather than Shared, so each provider object carries its own copy of this
        ''' state.
        ''' </summary>
        Private _randomStateA As UInteger
        Private _randomStateB As UInteger
        Private _randomStateC As UInteger
        Private _randomStateD As UInteger
        Private _randomStateE As UInteger
#End Region

        Friend Shared EncryptionKey As Byte()
        Friend Shared EncryptionIV As Byte()

        Friend Shared KeyPrefix As String
        Friend Shared LicenseSecret As String

#Region "** vars"
        Private Shared _checkTimer As System.Timers.Timer
        Private Shared LastCheckTime As DateTime
#End Region

#Region "** vars"
        Private Shared LicenseData As Byte()
        Private Shared _licenseValid As Boolean
#End Region

#Region "** vars"
        Private Shared _licenseUser As String
        Private Shared _licenseCompany As String
        Private Shared _cachedKey As String
        Private Shared _cachedSeed As String
#End Region

#Region "** state"
        Private Shared _isTrial As Boolean
        Private Shared _isLocked As Boolean
        Private Shared _unlockLock As Object
        Private Shared _isExpired As Boolean
#End Region

#Region "** fields"
        Friend Shared IsLicensed As Boolean
        Friend Shared LicenseIndex As Integer
        Friend Shared CurrentSession As LicenseCheckInput
        Private Shared _licenseOwner As String

#Region "** fields"
        Friend Shared DefaultStorageName As String
        Friend Shared AlternateStorageName As String
        Private Shared _cachedSerialNumber As String
        Private Shared _hasSeats As Boolean
        Private Shared _cachedBoardId As String
        Private Shared _boardIdLoaded As Boolean
        Private Shared _cachedDiskId As String
        Private Shared _diskIdLoaded As Boolean
        Private Shared _cachedMacAddress As String
#End Region

#End Region

#Region "** fields"
        Private Shared _isRevoked As Boolean
        Private Shared _licenseFeatures As Hashtable
        Private Shared _cachedUuid As String
        Private Shared _hasFeatures As Boolean
        Private Shared _cachedMotherboardName As String
        Private Shared _isEvaluation As Boolean
        Private Shared _cachedDeviceSerial As String
        Private Shared _deviceSerialLoaded As Boolean
        Private Shared _deviceCache As Hashtable
        Private Shared _activationCode As String
        Private Shared _driveSerialLoaded As Boolean
#End Region

        Private Shared _cachedDeviceName As String
        Private Shared _deviceNameLoaded As Boolean

#Region "** methods:Native"
        ''' <summary>
        ''' Win32 imports. The CreateFile overload returning UInt32 matches ReadFile, WriteFile,
        ''' GetFileSize and CloseHandle, which all take the handle as UInt32; the second CreateFile
        ''' overload returns an IntPtr instead.
        ''' </summary>
        <DllImport("user32.dll", EntryPoint:="EnableWindow")> Friend Shared Function EnableWindow(ByVal hWnd As IntPtr, ByVal enable As Boolean) As Boolean
        End Function

        <DllImport("kernel32.dll", EntryPoint:="GetModuleFileName", SetLastError:=True)> Public Shared Function GetModuleFileName(<[In]()> ByVal hModule As IntPtr, <Out()> ByVal fileName As StringBuilder, <[In](), MarshalAs(UnmanagedType.U4)> ByVal size As Int32) As UInt32
        End Function

        <DllImport("kernel32.dll", EntryPoint:="TerminateProcess", CharSet:=CharSet.Auto, SetLastError:=True)> Friend Shared Function TerminateProcess(ByVal hProcess As IntPtr, ByVal exitCode As Int32) As Boolean
        End Function

        <DllImport("kernel32.dll", EntryPoint:="GetCurrentProcess", CharSet:=CharSet.Ansi, SetLastError:=True)> Friend Shared Function GetCurrentProcess() As IntPtr
        End Function

        <DllImport("kernel32", EntryPoint:="GetFileSize", SetLastError:=True)> Private Shared Function GetFileSize(ByVal hFile As UInt32, ByVal fileSizeHigh As IntPtr) As UInt32
        End Function
        <DllImport("kernel32", EntryPoint:="ReadFile", SetLastError:=True)> Private Shared Function ReadFile(ByVal hFile As UInt32, ByVal buffer As Byte(), ByVal bytesToRead As UInt32, ByRef bytesRead As UInt32, ByVal overlapped As IntPtr) As UInt32
        End Function
        <DllImport("kernel32", EntryPoint:="CreateFile", SetLastError:=True)> Private Shared Function CreateFile(ByVal fileName As String, ByVal desiredAccess As UInt32, ByVal shareMode As UInt32, ByVal securityAttributes As IntPtr, ByVal creationDisposition As UInt32, ByVal flagsAndAttributes As UInt32, ByVal templateFile As IntPtr) As UInt32
        End Function
        <DllImport("kernel32.dll", EntryPoint:="CreateFile")> Private Shared Function CreateFile(ByVal fileName As String, ByVal desiredAccess As UInt32, ByVal shareMode As Int32, ByVal securityAttributes As IntPtr, ByVal creationDisposition As Int32, ByVal flagsAndAttributes As Int32, ByVal templateFile As IntPtr) As IntPtr
        End Function

        <DllImport("kernel32.dll", EntryPoint:="WriteFile", SetLastError:=True)> Private Shared Function WriteFile(ByVal hFile As UInt32, ByVal buffer As Byte(), ByVal bytesToWrite As UInt32, ByRef bytesWritten As UInt32, ByVal overlapped As IntPtr) As Boolean
        End Function
        <DllImport("kernel32.dll", EntryPoint:="CloseHandle", SetLastError:=True)> Private Shared Function CloseHandle(ByVal handle As UInt32) As Boolean
        End Function

        ''' <summary>
        ''' bufferLength is passed ByRef so the native call can report the buffer size it needs or
        ''' used.
        ''' </summary>
        <DllImport("iphlpapi.dll", EntryPoint:="GetAdaptersInfo", CharSet:=CharSet.Ansi)> Friend Shared Function GetAdaptersInfo(ByVal adapterInfo As IntPtr, ByRef bufferLength As Long) As Integer
        End Function
#End Region

#Region "** static constructor"

        ''' <summary>
        ''' Runs once before first use of the type and gives every shared field a defined value: new
        ''' lock objects and collections, empty strings and arrays, and False flags.
        ''' </summary>
        Shared Sub New()
            HardwareLicenseProvider.SyncRoot = New Object
            HardwareLicenseProvider.InitLock = New Object
            HardwareLicenseProvider.CachedLicenses = New SortedList
            HardwareLicenseProvider.PendingRequests = New SortedList
            HardwareLicenseProvider._licenseInProgress = False
            HardwareLicenseProvider._initialized = False
            HardwareLicenseProvider.LicenseBytes = New Byte() {}

            ' Fixed sizes of 32 and 16 bytes; the arrays start zero-filled, and nothing in this
            ' file writes to them.
            HardwareLicenseProvider.EncryptionKey = New Byte(31) {}
            HardwareLicenseProvider.EncryptionIV = New Byte(15) {}
            HardwareLicenseProvider.KeyPrefix = ""
            HardwareLicenseProvider.LicenseSecret = ""
            HardwareLicenseProvider.LicenseData = New Byte() {}
            HardwareLicenseProvider._licenseValid = False

            HardwareLicenseProvider._licenseUser = String.Empty
            HardwareLicenseProvider._licenseCompany = String.Empty
            HardwareLicenseProvider._cachedKey = String.Empty
            HardwareLicenseProvider._cachedSeed = String.Empty
            HardwareLicenseProvider._isTrial = False
            HardwareLicenseProvider._isLocked = False
            HardwareLicenseProvider._unlockLock = New Object
            HardwareLicenseProvider._isExpired = False

            HardwareLicenseProvider.IsLicensed = False

            ' Starts at -1 rather than 0, unlike the other numeric and flag defaults.
            HardwareLicenseProvider.LicenseIndex = -1
            HardwareLicenseProvider.CurrentSession = Nothing
            HardwareLicenseProvider._licenseOwner = Nothing

            HardwareLicenseProvider.DefaultStorageName = ""
            HardwareLicenseProvider.AlternateStorageName = ""
            HardwareLicenseProvider._cachedSerialNumber = ""
            HardwareLicenseProvider._hasSeats = False
            HardwareLicenseProvider._cachedBoardId = ""
            HardwareLicenseProvider._boardIdLoaded = False
            HardwareLicenseProvider._cachedDiskId = ""
            HardwareLicenseProvider._diskIdLoaded = False
            HardwareLicenseProvider._cachedMacAddress = ""

            HardwareLicenseProvider._isRevoked = False
            HardwareLicenseProvider._licenseFeatures = New Hashtable
            HardwareLicenseProvider._driveHashes = New Hashtable
            HardwareLicenseProvider._cachedUuid = ""
            HardwareLicenseProvider._hasFeatures = False
            HardwareLicenseProvider._cachedMotherboardName = ""
            HardwareLicenseProvider._isEvaluation = False
            HardwareLicenseProvider._cachedDeviceSerial = ""
            HardwareLicenseProvider._deviceSerialLoaded = False
            HardwareLicenseProvider._deviceCache = New Hashtable
            HardwareLicenseProvider._activationCode = ""
            HardwareLicenseProvider._driveSerialLoaded = False
            HardwareLicenseProvider._cachedDeviceName = ""
            HardwareLicenseProvider._deviceNameLoaded = False

        End Sub

#End Region

#Region "** methods:private"
        ''' <summary>
        ''' Returns the constant through a method call, so the comparison in GetLicense goes through
        ''' a call instead of comparing the constant with itself.
        ''' </summary>
        Private Shared Function GetExpectedKey() As Integer
            Return ExpectedKey
        End Function


        ''' <summary>
        ''' Worker body for the background path. The argument array must hold, in order, the
        ''' context, the license type, the instance and a Boolean, exactly as GetLicense packs it.
        ''' The two TryCast calls yield Nothing for elements of the wrong type, but DirectCast
        ''' throws if element 3 is not a Boolean.
        ''' </summary>
        Private Sub OnDoWork(ByVal sender As Object, ByVal args As System.ComponentModel.DoWorkEventArgs)
            Dim workArgs As Object() = DirectCast(args.Argument, Object())
            Dim context As LicenseContext = TryCast(workArgs(0), LicenseContext)
            Dim licenseType As Type = TryCast(workArgs(1), Type)
            Dim instance As Object = workArgs(2)
            Dim allowExceptions As Boolean = DirectCast(workArgs(3), Boolean)
            ' The result is stored in args.Result, which the worker hands to
            ' RunWorkerCompletedEventArgs.Result; OnWorkCompleted does not read it.
            SyncLock HardwareLicenseProvider.SyncRoot
                args.Result = ValidateLicense(context, licenseType, instance, allowExceptions, False, False, False, "", "", Nothing, False, False, False)
            End SyncLock
        End Sub

        ''' <summary>
        ''' Completion handler for the worker. It marks the tracker complete under the same lock
        ''' that OnDoWork holds, so Complete cannot run while a validation is still inside the lock.
        ''' </summary>
        Private Sub OnWorkCompleted(ByVal sender As Object, ByVal args As System.ComponentModel.RunWorkerCompletedEventArgs)
            SyncLock HardwareLicenseProvider.SyncRoot
                LicenseTracker.Instance.Complete()
            End SyncLock
        End Sub
#End Region

#Region "** methods:overrides"
        ''' <summary>
        ''' Entry point called by LicenseManager. It records the request on the tracker, rejects
        ''' re-entry with a PendingLicense, and decides between background and synchronous
        ''' validation. On the synchronous path it returns whatever ValidateLicense produces.
        ''' </summary>
        Public Overrides Function GetLicense(ByVal context As LicenseContext, ByVal licenseType As Type, ByVal instance As Object, ByVal allowExceptions As Boolean) As License

            ' Set before the in-progress check, so even a request that is turned away with a
            ' PendingLicense is recorded on the tracker.
            LicenseTracker.Instance.IsRequested = True

            ' For example, a second control licensed while the first validation is still running
            ' gets a PendingLicense with an empty key instead of starting another validation.
            If HardwareLicenseProvider._licenseInProgress Then
                Return New PendingLicense(Me, "")
            End If

            HardwareLicenseProvider._licenseInProgress = True

            Dim runInBackground As Boolean = True

            ' A design-time context, as in a form designer, always forces synchronous validation.
            ' A Nothing context leaves runInBackground True.
            If (context IsNot Nothing) AndAlso (context.UsageMode = LicenseUsageMode.Designtime) Then
                runInBackground = False
            End If

            If GetExpectedKey() <> ExpectedKey Then
                If runInBackground Then
                    ' The worker receives the four GetLicense arguments as one object array, in
                    ' the order OnDoWork unpacks them. The caller gets a PendingLicense right
                    ' away, and completion is signalled later from OnWorkCompleted.
                    Dim worker As System.ComponentModel.BackgroundWorker = New System.ComponentModel.BackgroundWorker()

                    AddHandler worker.DoWork, AddressOf OnDoWork

                    AddHandler worker.RunWorkerCompleted, AddressOf OnWorkCompleted

                    worker.RunWorkerAsync(New Object() {context, licenseType, instance, allowExceptions})

                    Return New PendingLicense(Me, "")
                End If
            End If

            ' The last nine arguments are fixed here and match those passed in OnDoWork, so both
            ' paths validate with the same options.
            Dim lic As License = ValidateLicense(context, licenseType, instance, allowExceptions, False, False, False, "", "", Nothing, False, False, False)
            ' Cleared only after validation returns, so requests made during a synchronous
            ' validation still receive PendingLicense.
            HardwareLicenseProvider._licenseInProgress = False
            ' Unlike OnDoWork and EnsureInitialized, this path calls ValidateLicense and Complete
            ' without holding SyncRoot.
            LicenseTracker.Instance.Complete()
            Return lic

        End Function
#End Region

#Region "** methods:public"

        ''' <summary>
        ''' Runs a single validation for the process with no LicenseContext, a type resolved from a
        ''' handle, and True passed both as the instance and for allowExceptions.
        ''' </summary>
        Friend Shared Sub EnsureInitialized()
            If Not HardwareLicenseProvider._initialized Then
                ' The flag is set before the lock is taken, so a second caller returns immediately
                ' even while the first caller's validation is still running inside the lock.
                HardwareLicenseProvider._initialized = True
                SyncLock HardwareLicenseProvider.SyncRoot
                    ' Validation runs on a throwaway provider instance created just for this call.
                    Call New HardwareLicenseProvider().ValidateLicense(Nothing, Type.GetTypeFromHandle(TypeHandles.TypeTokenResolver.ResolveTypeHandle(33554467)), True, True, False, False, False, "", "", Nothing, False, False, False)
                    LicenseTracker.Instance.Complete()
                End SyncLock
            End If
        End Sub

        ''' <summary>
        ''' Builds an error message from format string 1470. Argument 0 is the name from
        ''' GetContextName for the current LicenseManager context; argument 1 is this assembly's
        ''' simple name, then separator string 1496, then the message.
        ''' </summary>
        Friend Shared Function FormatLicenseError(ByVal message As String) As String
            Dim context As LicenseContext = LicenseManager.CurrentContext
            Dim contextName As String = HardwareLicenseProvider.GetContextName(context)
            Return String.Format(ResourceStrings.StringTable.GetString(1470), contextName, GetType(HardwareLicenseProvider).Assembly.GetName().Name + ResourceStrings.StringTable.GetString(1496) + message)
        End Function

        ''' <summary>
        ''' Same layout as FormatLicenseError, but with format string 1502, so errors and warnings
        ''' differ only in their outer wording.
        ''' </summary>
        Friend Shared Function FormatLicenseWarning(ByVal message As String) As String
            Dim context As LicenseContext = LicenseManager.CurrentContext
            Dim contextName As String = HardwareLicenseProvider.GetContextName(context)
            Return String.Format(ResourceStrings.StringTable.GetString(1502), contextName, GetType(HardwareLicenseProvider).Assembly.GetName().Name + ResourceStrings.StringTable.GetString(1496) + message)
        End Function

#End Region

    End Class

End Namespace
