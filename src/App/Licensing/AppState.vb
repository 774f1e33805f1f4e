' Holds application-wide licensing state in shared fields and builds a machine fingerprint from
' the first physical drive and from WMI. ReadDriveInfo runs the disk path. OpenDrive gets a
' handle, then TryReadHealth sends a version query and picks the identify command byte kept in
' identifyCommand. An identify request follows, and two fields of its reply are cleaned and passed
' through Scramble, with one also going through ToHexString. PadTo16 and GetLabel supply filler
' text so fingerprint pieces reach fixed lengths, and TextMixer holds two character-code
' transforms that multiply or divide each code by the trimmed length plus one.
Namespace App.Licensing
''' <summary>
''' Shared fields are set once, when the class is first used, from string-table entries. Several
''' flags are typed Object but start as Boolean values, so readers must convert them.
''' </summary>
Friend Class AppState

    Friend Shared LicenseKey As String = Localization.StringTable.GetString1010()
    Friend Shared UserName As String = Localization.StringTable.GetString1011()
    Friend Shared CompanyName As String = Localization.StringTable.GetString1012()
    Friend Shared ContactEmail As String = Localization.StringTable.GetString1013()
    Friend Shared ProductVersion As String = Localization.StringTable.GetString1014()
    Friend Shared BuildNumber As String = Localization.StringTable.GetString1015()
    Public Shared HelpUrl As String = Localization.StringTable.GetString1016()
    Public Shared SupportUrl As String = Localization.StringTable.GetString1017()
    Public Shared UpdateUrl As String = Localization.StringTable.GetString1018()
    ''' <summary>
    ''' ServerAddress and ProxyAddress, on the next line, start with the same string-table entry as
    ''' CompanyName rather than entries of their own.
    ''' </summary>
    Friend Shared ServerAddress As String = Localization.StringTable.GetString1012()
    Friend Shared ProxyAddress As String = Localization.StringTable.GetString1012()
    ''' <summary>
    ''' Trial length in days, stored as a Double so it can hold fractional periods; it starts at 30.
    ''' </summary>
    Friend Shared TrialDays As Double = 30.0
    Friend Shared IsRegistered As Boolean = False
    ''' <summary>
    ''' The text fields from here to Note all start from GetString81, which the rest of this code
    ''' also uses as its default or no-result value.
    ''' </summary>
    Friend Shared ActivationCode As String = Localization.StringTable.GetString81()
    Friend Shared StatusMessage As String = Localization.StringTable.GetString81()
    Friend Shared ErrorMessage As String = Localization.StringTable.GetString81()
    Friend Shared DisplayName As String = Localization.StringTable.GetString81()
    Friend Shared Description As String = Localization.StringTable.GetString81()
    Friend Shared Comment As String = Localization.StringTable.GetString81()
    Friend Shared Note As String = Localization.StringTable.GetString81()
    Friend Shared FailureCount As Integer = 0
    Friend Shared IsLicensed As Object = False
    ''' <summary>
    ''' Edition is BuildInfo.A converted to text when the class is first set up.
    ''' </summary>
    Friend Shared Edition As String = BuildInfo.A.ToString
    Friend Shared CurrentMode As LicenseMode = LicenseMode.a
    Friend Shared IsExpired As Object = False
    Friend Shared IsOffline As Boolean = False
    Friend Shared IsEnabled As Object = True
    Friend Shared IsBlocked As Object = False
    Friend Shared ProxyUser As String = Localization.StringTable.GetString1019()
    Friend Shared ProxyPassword As String = Localization.StringTable.GetString1020()
    ''' <summary>
    ''' The four dates have no initializer, so they hold the default DateTime value until code
    ''' assigns them.
    ''' </summary>
    Friend Shared FirstRunDate As System.DateTime
    Friend Shared LastCheckDate As System.DateTime
    Friend Shared ExpiryDate As System.DateTime
    Friend Shared LastSeenDate As System.DateTime

End Class

''' <summary>
''' Opens physical drive handles and sends SMART ioctls through DeviceIoControl. The only
''' per-instance state is identifyCommand, so on one instance TryReadHealth should run before the
''' identify request that uses that field.
''' </summary>
Friend Class DriveProbe

    ''' <summary>
    ''' Win32 access, share and ioctl constants. QueryDriveStatus writes several of the byte values
    ''' below as decimal literals instead of using these names.
    ''' </summary>
    Private Const GENERIC_READ As Integer = &H80000000
    Private Const GENERIC_WRITE As Integer = &H40000000
    Private Const FILE_SHARE_READ As Integer = 1
    Private Const FILE_SHARE_WRITE As Integer = 2
    Private Const CAP_IDE_ID_FUNCTION As Integer = 1
    Private Const OPEN_EXISTING As Integer = 3
    Private Const INVALID_HANDLE_VALUE As Integer = -1
    Private Const CAP_IDE_ATAPI_ID As Short = 2
    Private Const SMART_RCV_DRIVE_DATA As Integer = &H7C088
    Private Const SMART_SEND_DRIVE_COMMAND As Integer = &H7C084
    Private Const SMART_GET_VERSION As Integer = &H74080
    Private Const SMART_CYL_LOW As Byte = &H4F
    Private Const SMART_CYL_HI As Byte = &HC2
    Private Const IDENTIFY_BUFFER_SIZE As Integer = &H200
    ''' <summary>
    ''' Sixteen bytes larger than the 512-byte identify block; ReadDriveInfo allocates this much for
    ''' the reply.
    ''' </summary>
    Private Const OUTPUT_BUFFER_SIZE As Integer = &H210
    Private Const ID_CMD As Integer = &HEC
    Private Const ATAPI_ID_CMD As Integer = &HA1
    Private Const IDE_ATA_IDENTIFY As Integer = &HEC
    Private Const SMART_CMD As Byte = &HB0
    Private Const ENABLE_SMART As Byte = &HD8

    ''' <summary>
    ''' Handles are Integer here to match the Integer that CreateFile returns.
    ''' </summary>
    <Runtime.InteropServices.DllImport("Kernel32.dll", SetLastError:=True)>
    Public Shared Function CloseHandle(ByVal hObject As Integer) As Boolean
    End Function
    <Runtime.InteropServices.DllImport("Kernel32.dll", SetLastError:=True)>
    Public Shared Function CreateFile(ByVal lpFileName As String, _
                                      ByVal dwDesiredAccess As Integer, _
                                      ByVal dwShareMode As Integer, _
                                      ByVal lpSecurityAttributes As Integer, _
                                      ByVal dwCreationDisposition As Integer, _
                                      ByVal dwFlagsAndAttributes As Integer, _
                                      ByVal hTemplateFile As Integer) As Integer
    End Function
    ''' <summary>
    ''' Buffers passed here are unmanaged blocks from AllocHGlobal, and callers treat a return value
    ''' above zero as success.
    ''' </summary>
    <Runtime.InteropServices.DllImport("Kernel32.dll", SetLastError:=True)>
    Public Shared Function DeviceIoControl(ByVal hDevice As Integer, _
                                           ByVal dwIoControlCode As Integer, ByVal lpInBuffer As IntPtr, _
                                           ByVal nInBufferSize As Integer, _
                                           ByVal lpOutBuffer As IntPtr, _
                                           ByVal nOutBufferSize As Integer, _
                                           ByRef lpBytesReturned As Integer, _
                                           ByVal lpOverlapped As IntPtr) As Integer
    End Function
    <Runtime.InteropServices.DllImport("user32.dll", SetLastError:=True)>
    Public Shared Function SetWindowText(ByVal hWnd As System.IntPtr, ByVal text As String)
    End Function

    ''' <summary>
    ''' Starts with the ATA identify command (&amp;HEC) until TryReadHealth reports the bus type.
    ''' </summary>
    Sub New()
        identifyCommand = ID_CMD
    End Sub

    ''' <summary>
    ''' Fills the two ByRef outputs from drive 0's identify data. If any step fails, both outputs
    ''' keep the default they are given at the start.
    ''' </summary>
    Friend Sub ReadDriveInfo(ByRef _Product As String, ByRef _ProductRevision As String)

        Dim hDevice As IntPtr
        Dim hBuffer As IntPtr
        Dim ret As Integer = -1
        Dim query As DriveCommand
        Dim deviceDescriptor As DriveIdentity
        Dim bytesReturned As Integer
        Try

            _Product = Localization.StringTable.GetString81()
            _ProductRevision = Localization.StringTable.GetString81()

            ' Only drive 0 is probed. OpenDrive returns -1 both off Windows NT and when CreateFile
            ' fails.
            ret = OpenDrive(0)

            If ret = -1 Then
                Return
            End If

            ' TryReadHealth has to succeed first because it sets identifyCommand, which goes into
            ' query.revision below.
            If Not TryReadHealth(ret) Then
                Return
            End If

            query = New DriveCommand

            deviceDescriptor = New DriveIdentity

            ' The request buffer length equals the 512-byte identify size, and revision carries
            ' the command byte chosen by TryReadHealth.
            query.propertyID = IDENTIFY_BUFFER_SIZE
            query.dStart = 0
            query.queryType = 0
            query.mfgHrs = 1
            query.index = 1
            query.dBuffer = 0
            query.hStart = 0
            query.lBuffer = 160
            query.revision = identifyCommand

            hDevice = Runtime.InteropServices.Marshal.AllocHGlobal(Runtime.InteropServices.Marshal.SizeOf(query))

            Runtime.InteropServices.Marshal.StructureToPtr(query, hDevice, False)

            hBuffer = Runtime.InteropServices.Marshal.AllocHGlobal(OUTPUT_BUFFER_SIZE)

            ' A zero return skips parsing and leaves both outputs at their defaults.
            If DeviceIoControl(ret, SMART_RCV_DRIVE_DATA, hDevice, Runtime.InteropServices.Marshal.SizeOf(query), hBuffer, OUTPUT_BUFFER_SIZE, bytesReturned, IntPtr.Zero) > 0 Then

                Dim wID(IDENTIFY_BUFFER_SIZE - 1) As Byte

                ' Copies 511 bytes (IDENTIFY_BUFFER_SIZE - 1) into a 512-byte array, so the last
                ' array byte stays zero.
                Runtime.InteropServices.Marshal.Copy(hBuffer, wID, 0, IDENTIFY_BUFFER_SIZE - 1)

                Dim DD_TS As Object

                ' DriveIdentity is marshalled starting at byte offset 19 of the copied reply.
                DD_TS = Runtime.InteropServices.Marshal.PtrToStructure(Runtime.InteropServices.Marshal.UnsafeAddrOfPinnedArrayElement(wID, 19), deviceDescriptor.GetType)

                Dim t As String

                If DD_TS Is Nothing Then
                    deviceDescriptor = New DriveIdentity
                Else
                    deviceDescriptor = CType(DD_TS, DriveIdentity)
                End If

                wID = Nothing

                ' The product field feeds _ProductRevision and productID feeds _Product. Each has
                ' GetString878 and every "1" character removed before Scramble.
                t = deviceDescriptor.product.Replace(Localization.StringTable.GetString878(), Localization.StringTable.GetString81())

                ' CStr(1) is the text "1", so each digit one is stripped.
                t = t.Replace(CStr(1), Localization.StringTable.GetString81())

                _ProductRevision = Scramble(t)

                t = deviceDescriptor.productID.Replace(Localization.StringTable.GetString878(), Localization.StringTable.GetString81())

                t = t.Replace(CStr(1), Localization.StringTable.GetString81())

                ' _Product also passes through ToHexString, which keeps at most eight characters
                ' and pads to 16.
                _Product = ToHexString(Scramble(t))

            End If
        Finally

            ' Runs on every exit path, including the early returns that happen before any
            ' allocation.
            Runtime.InteropServices.Marshal.FreeHGlobal(hDevice)
            Runtime.InteropServices.Marshal.FreeHGlobal(hBuffer)
            CloseHandle(ret)

        End Try

    End Sub

    ''' <summary>
    ''' Maps indexes 0 to 15 to fixed string-table entries, and any other index returns GetString81.
    ''' Scramble and PadTo16 pass the current string length as the index, so the filler appended
    ''' depends on how long the string already is.
    ''' </summary>
    Public Function GetLabel(ByVal index As Integer) As String

        Dim result As String = Localization.StringTable.GetString81()

        Select Case index

            Case 0

                result = Localization.StringTable.GetString1021()

                Exit Select

            Case 1

                result = Localization.StringTable.GetString15()

                Exit Select

            Case 2

                result = Localization.StringTable.GetString1022()

                Exit Select

            Case 3

                result = Localization.StringTable.GetString1023()

                Exit Select

            Case 4

                result = Localization.StringTable.GetString1024()

                Exit Select

            Case 5

                result = Localization.StringTable.GetString1025()

                Exit Select

            Case 6

                result = Localization.StringTable.GetString1026()

                Exit Select

            Case 7

                result = Localization.StringTable.GetString1027()

                Exit Select

            Case 8

                result = Localization.StringTable.GetString1028()

                Exit Select

            Case 9

                result = Localization.StringTable.GetString1029()

                Exit Select

            Case 10

                result = Localization.StringTable.GetString186()

                Exit Select

            Case 11

                result = Localization.StringTable.GetString1030()

                Exit Select

            Case 12

                result = Localization.StringTable.GetString1031()

                Exit Select

            Case 13

                result = Localization.StringTable.GetString1032()

                Exit Select

            Case 14

                result = Localization.StringTable.GetString1033()

                Exit Select

            Case 15

                result = Localization.StringTable.GetString1034()

                Exit Select

        End Select

        Return result

    End Function

    ''' <summary>
    ''' Pads short input to at least eight characters, then rewrites pairs of characters in place.
    ''' For example, a 5-character input gets GetLabel(5), then labels for each new length, until
    ''' the length is 8 or more.
    ''' </summary>
    Public Function Scramble(ByVal value As String) As String

        Do While value.Length < 8

            value += GetLabel(value.Length)

        Loop

        Dim chars As Char()

        chars = value.ToCharArray

        Dim pos As Integer = 0

        ' With 8 characters pos takes 1, 4 and 7, so indexes 0-1, 3-4 and 6-7 are rewritten while
        ' 2 and 5 are left unchanged.
        For pos = 1 To chars.Length - 1 Step 3

            ' In Visual Basic ^ is exponentiation. Each step raises Val of one character to the
            ' power of Val of the other, and the third step reads the results of the first two, so
            ' these three lines must stay in this order.
            chars(pos - 1) = ChrW(CInt(CInt(Val(chars(pos - 1))) ^ Val(chars(pos))))

            chars(pos) = ChrW(CInt(CInt(Val(chars(pos - 1))) ^ Val(chars(pos))))

            chars(pos - 1) = ChrW(CInt(CInt(Val(chars(pos - 1))) ^ Val(chars(pos))))

        Next

        value = New String(chars)

        chars = Nothing

        Return value

    End Function

    ''' <summary>
    ''' Converts up to the first eight characters to numbers with Val, formats each with
    ''' string-table format GetString1035, pads through PadTo16, then upper-cases everything, filler
    ''' labels included.
    ''' </summary>
    Public Function ToHexString(ByVal value As String) As String

        ' Nothing or the default string returns the default at once.
        If value Is Nothing Or value = Localization.StringTable.GetString81() Then Return Localization.StringTable.GetString81()

        Dim chars As Char()

        chars = value.ToCharArray

        Dim index As Integer = 0

        value = Localization.StringTable.GetString81()

        ' The loop stops at whichever comes first, the input length or eight characters.
        Do While index < chars.Length And index < 8

            value &= CInt(Val(chars(index))).ToString(Localization.StringTable.GetString1035())

            index += 1

        Loop

        chars = Nothing

        Call PadTo16(value)

        value = value.ToUpper

        Return value

    End Function

    ''' <summary>
    ''' Sends one SMART command with SMART_SEND_DRIVE_COMMAND and returns only whether
    ''' DeviceIoControl succeeded. The reply is marshalled into status but is not passed back.
    ''' </summary>
    Public Function QueryDriveStatus(ByVal driveHandle As Integer) As Boolean

        Dim command As DriveCommand

        command = New DriveCommand

        Dim status As SmartStatusBuffer

        status = New SmartStatusBuffer

        Dim bytesReturned As Integer = 0

        command.propertyID = 0

        ' 216, 79, 194 and 176 equal ENABLE_SMART, SMART_CYL_LOW, SMART_CYL_HI and SMART_CMD
        ' written in decimal.
        command.queryType = 216

        command.mfgHrs = 1

        command.index = 1

        command.dBuffer = 79

        command.hStart = 194

        command.lBuffer = 160

        command.revision = 176

        command.dStart = 0

        Dim hDevice = Runtime.InteropServices.Marshal.AllocHGlobal(Runtime.InteropServices.Marshal.SizeOf(command))

        Dim hOutBuffer = Runtime.InteropServices.Marshal.AllocHGlobal(Runtime.InteropServices.Marshal.SizeOf(status))

        Runtime.InteropServices.Marshal.StructureToPtr(command, hDevice, True)

        Runtime.InteropServices.Marshal.StructureToPtr(status, hOutBuffer, True)

        If DeviceIoControl(driveHandle, SMART_SEND_DRIVE_COMMAND, hDevice, Runtime.InteropServices.Marshal.SizeOf(command), hOutBuffer, Runtime.InteropServices.Marshal.SizeOf(status), bytesReturned, IntPtr.Zero) > 0 Then

            Dim S_TS As Object

            S_TS = Runtime.InteropServices.Marshal.PtrToStructure(hOutBuffer, status.GetType)

            If S_TS Is Nothing Then
                status = New SmartStatusBuffer
            Else
                status = CType(S_TS, SmartStatusBuffer)
            End If

            ' There is no Finally, so each branch frees both blocks itself.
            Runtime.InteropServices.Marshal.FreeHGlobal(hDevice)

            Runtime.InteropServices.Marshal.FreeHGlobal(hOutBuffer)

            Return True

        Else

            Runtime.InteropServices.Marshal.FreeHGlobal(hDevice)

            Runtime.InteropServices.Marshal.FreeHGlobal(hOutBuffer)

            Return False

        End If

    End Function

    ''' <summary>
    ''' Sends SMART_GET_VERSION with no input buffer and, on success, sets identifyCommand from the
    ''' bus type bits. For example, busType &amp;H12 And &amp;H10 gives &amp;H10, so ATAPI_ID_CMD
    ''' (&amp;HA1) is used, while busType 3 gives 0 and ID_CMD (&amp;HEC).
    ''' </summary>
    Public Function TryReadHealth(ByVal driveHandle As Integer) As Boolean

        Dim bytesReturned As Integer = 0

        Dim versionInfo As DriveStatusBuffer

        versionInfo = New DriveStatusBuffer

        Dim hDevice = Runtime.InteropServices.Marshal.AllocHGlobal(Runtime.InteropServices.Marshal.SizeOf(versionInfo))

        Runtime.InteropServices.Marshal.StructureToPtr(versionInfo, hDevice, True)

        If DeviceIoControl(driveHandle, SMART_GET_VERSION, IntPtr.Zero, 0, hDevice, Runtime.InteropServices.Marshal.SizeOf(versionInfo), bytesReturned, IntPtr.Zero) > 0 Then

            Dim D_TS As Object

            D_TS = Runtime.InteropServices.Marshal.PtrToStructure(hDevice, versionInfo.GetType)

            If D_TS Is Nothing Then
                versionInfo = New DriveStatusBuffer
            Else
                versionInfo = CType(D_TS, DriveStatusBuffer)
            End If

            ' A zero busType leaves identifyCommand unchanged, but the method still returns True.
            If versionInfo.busType > 0 Then

                If (CInt(versionInfo.busType) And &H10) > 0 Then
                    identifyCommand = ATAPI_ID_CMD
                Else
                    identifyCommand = ID_CMD
                End If

            End If

            Runtime.InteropServices.Marshal.FreeHGlobal(hDevice)

            Return True

        Else

            Runtime.InteropServices.Marshal.FreeHGlobal(hDevice)

            Return False

        End If

    End Function

    ''' <summary>
    ''' The path is string-table prefix GetString1036 followed by the drive number, opened for read
    ''' and write with shared access. On any other platform CreateFile is skipped and -1 comes back,
    ''' the same value as INVALID_HANDLE_VALUE.
    ''' </summary>
    Friend Function OpenDrive(ByVal driveNumber As Integer) As Integer
        Dim ret As Integer = -1

        If Environment.OSVersion.Platform = PlatformID.Win32NT Then

            ret = CreateFile(Localization.StringTable.GetString1036() & driveNumber.ToString, GENERIC_READ Or GENERIC_WRITE, FILE_SHARE_READ Or FILE_SHARE_WRITE, 0, OPEN_EXISTING, 0, 0)

        End If

        Return ret

    End Function

    ''' <summary>
    ''' Appends one GetLabel for each position from the trimmed length up to 15. For example, a
    ''' trimmed length of 10 appends labels 10 to 15, and a length of 16 or more appends nothing.
    ''' Trailing spaces stay in value because Trim is used only for the count.
    ''' </summary>
    Friend Sub PadTo16(ByRef value As String)

        For index As Integer = value.Trim.Length To 15

            value &= GetLabel(index)

        Next

    End Sub

    ''' <summary>
    ''' Runs WMI query GetString1037 and copies property GetString1038 from the first non-null
    ''' result; with no results, value keeps what was passed in. The Finally pads to 16 even when
    ''' Get throws, and with no Catch the exception still propagates afterward.
    ''' </summary>
    Friend Sub ReadWmiProperty(ByRef value As String)

        Dim searcher As System.Management.ManagementObjectSearcher

        searcher = New System.Management.ManagementObjectSearcher(Localization.StringTable.GetString1037())

        Dim col As System.Management.ManagementObjectCollection

        Dim moReturn As System.Management.ManagementObject

        Try
            col = searcher.Get()

            For Each moReturn In col

                If moReturn IsNot Nothing Then

                    value = moReturn.GetPropertyValue(Localization.StringTable.GetString1038()).ToString

                    Exit For

                End If

            Next

            col = Nothing

        Finally

            searcher = Nothing

            Call PadTo16(value)

        End Try

    End Sub

    ''' <summary>
    ''' Takes property GetString1041 from the first instance whose GetString1040 property converts
    ''' to True. Any exception resets value to the default, and on every path all occurrences of
    ''' GetString972 are then removed.
    ''' </summary>
    Friend Sub ReadWmiInstance(ByRef value As String)

        Try

            Dim wmiClass As System.Management.ManagementClass

            wmiClass = New System.Management.ManagementClass(Localization.StringTable.GetString1039())

            Dim col As System.Management.ManagementObjectCollection

            col = wmiClass.GetInstances

            Dim obj As Management.ManagementObject

            For Each obj In col

                If CBool(obj(Localization.StringTable.GetString1040())) Then

                    value = obj(Localization.StringTable.GetString1041()).ToString

                    Exit For

                End If

            Next

            col = Nothing
            wmiClass = Nothing

        Catch

            value = Localization.StringTable.GetString81()

        Finally

            value = value.Replace(Localization.StringTable.GetString972(), Localization.StringTable.GetString81())

        End Try

    End Sub

    ''' <summary>
    ''' Shared, so callers need no DriveProbe instance to set a window's caption.
    ''' </summary>
    Friend Shared Sub SetWindowTitle(ByVal hWnd As System.IntPtr, ByVal text As String)

        SetWindowText(hWnd, text)

    End Sub

    ''' <summary>
    ''' Set to ID_CMD by the constructor and possibly changed to ATAPI_ID_CMD by TryReadHealth. It
    ''' is read when ReadDriveInfo builds the identify query.
    ''' </summary>
    Private identifyCommand As Byte

End Class

''' <summary>
''' A stateless pair of transforms over character codes, each using the trimmed length n.
''' </summary>
Friend Class TextMixer

    Friend Function MixCharacters(ByVal value As String) As String

        Dim result As String = Localization.StringTable.GetString81()

        ' Nothing or the default string returns the default without any transform.
        If value Is Nothing Or value = Localization.StringTable.GetString81() Then Return result

        value = value.Trim

        Dim chars As Char()

        chars = value.ToCharArray

        Dim code As Integer = 0
        Dim length As Integer = chars.Length

        For index As Integer = 0 To chars.Length - 1

            code = Convert.ToInt32(chars(index))

            ' The result is code times (n + 1). For example, "ab" has n = 2, so 'a' (97) becomes
            ' 291 and 'b' (98) becomes 294.
            code = code + (code * length)

            chars(index) = ChrW(code)

        Next

        result = New String(chars)

        chars = Nothing

        Return result

    End Function

    Friend Function ScaleCharacters(ByVal value As String) As String

        Dim result As String = Localization.StringTable.GetString81()

        If value Is Nothing Or value = Localization.StringTable.GetString81() Then Return result

        value = value.Trim

        Dim chars As Char()

        chars = value.ToCharArray

        Dim code As Integer = 0

        Dim length As Integer = chars.Length

        For index As Integer = 0 To length - 1

            code = Convert.ToInt32(chars(index))

            ' Divides by n + 1 and rounds with CInt. So 291 with n = 2 gives 97, undoing
            ' MixCharacters when the trimmed length is the same, and 100 / 3 rounds to 33.
            code = CInt(code / (length + 1))

            chars(index) = ChrW(code)

        Next

        result = New String(chars)

        chars = Nothing

        Return result

    End Function

End Class

End Namespace
