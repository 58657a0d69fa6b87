' Gathers a snapshot of the host machine: a processor description, an operating-system name with a
' version suffix, and memory figures in megabytes. GetSystemInformation calls CPU, OS and Memory
' in that order and packs their results into one SYSTEM_INFO value. CPU and Memory have kernel32
' functions fill private structures through Declare statements, while OS reads only
' System.Environment.OSVersion. Each helper catches its own exceptions, passes them to
' ErrorEx.Handler and returns without rethrowing, so a failure in one part does not stop the
' others. No state is kept between calls.
#Region "standard SysInfoLib object model"

Friend Class SystemInformation

#Region "Constants"

    ''' <summary>
    ''' These codes are compared with wProcessorArchitecture in CPU; only the Intel, MIPS, Alpha and
    ''' PowerPC cases assign a description.
    ''' </summary>
    Private Const PROCESSOR_ARCHITECTURE_INTEL As Short = 0
    Private Const PROCESSOR_ARCHITECTURE_MIPS As Short = 1
    Private Const PROCESSOR_ARCHITECTURE_ALPHA As Short = 2
    Private Const PROCESSOR_ARCHITECTURE_PPC As Short = 3
    Private Const PROCESSOR_ARCHITECTURE_SHX As Short = 4
    Private Const PROCESSOR_ARCHITECTURE_ARM As Short = 5
    Private Const PROCESSOR_ARCHITECTURE_IA64 As Short = 6
    Private Const PROCESSOR_ARCHITECTURE_ALPHA64 As Short = 7
    Private Const PROCESSOR_ARCHITECTURE_MSIL As Short = 8
    Private Const PROCESSOR_ARCHITECTURE_UNKNOWN As Short = &HFFFFS

#End Region

#Region "Structures"

    ''' <summary>
    ''' Splits the leading 32-bit OEM field of the native structure into two 16-bit halves, so CPU
    ''' can read the architecture code from the first half.
    ''' </summary>
    Private Structure _OemId
        Dim wProcessorArchitecture As Short
        Dim wReserved As Short
    End Structure

    ''' <summary>
    ''' The field order and sizes mirror the native structure that GetSystemInfo fills through
    ''' ByRef, so no field may be moved or removed. The address and mask fields are pointer-sized.
    ''' </summary>
    Private Structure _SYSTEM_INFO
        Dim dwOemId As _OemId
        Dim dwPageSize As Integer
        Dim lpMinimumApplicationAddress As IntPtr
        Dim lpMaximumApplicationAddress As IntPtr
        Dim dwActiveProcessorMask As IntPtr
        ''' <summary>
        ''' CPU reads this count and appends it to the description only when it is above 1.
        ''' </summary>
        Dim dwNumberOfProcessors As Integer
        Dim dwProcessorType As Integer
        Dim dwAllocationGranularity As Integer
        ''' <summary>
        ''' The meaning of level and revision depends on the architecture, so CPU decodes them
        ''' separately in each architecture branch.
        ''' </summary>
        Dim wProcessorLevel As Short
        Dim wProcessorRevision As Short
    End Structure

    ''' <summary>
    ''' Layout for the older memory call; its counters are IntPtr so they match the pointer-sized
    ''' native fields, and Memory widens them with ToInt64 before dividing.
    ''' </summary>
    Private Structure _MEMORYSTATUS
        Dim dwLength As Integer
        Dim dwMemoryLoad As Integer
        Dim dwTotalPhys As IntPtr
        Dim dwAvailPhys As IntPtr
        Dim dwTotalPageFile As IntPtr
        Dim dwAvailPageFile As IntPtr
        Dim dwTotalVirtual As IntPtr
        Dim dwAvailVirtual As IntPtr
    End Structure

    ''' <summary>
    ''' Every counter here is 64-bit, so totals above 4 GB fit; Memory never reads
    ''' ullAvailExtendedVirtual.
    ''' </summary>
    Private Structure _MEMORYSTATUSEX
        Dim dwLength As Integer
        Dim dwMemoryLoad As Integer
        Dim ullTotalPhys As Long
        Dim ullAvailPhys As Long
        Dim ullTotalPageFile As Long
        Dim ullAvailPageFile As Long
        Dim ullTotalVirtual As Long
        Dim ullAvailVirtual As Long
        Dim ullAvailExtendedVirtual As Long
    End Structure

#End Region

#Region "Declarations"

    ''' <summary>
    ''' ByRef passes the caller's structure so the native function can fill it in place.
    ''' </summary>
    Private Declare Ansi Sub _GetSystemInfo Lib "kernel32" Alias "GetSystemInfo" (ByRef lpSystemInfo As _SYSTEM_INFO)

    Private Declare Ansi Sub _GlobalMemoryStatus Lib "kernel32.dll" Alias "GlobalMemoryStatus" (ByRef lpBuffer As _MEMORYSTATUS)

    Private Declare Ansi Sub _GlobalMemoryStatusEx Lib "kernel32.dll" Alias "GlobalMemoryStatusEx" (ByRef lpBuffer As _MEMORYSTATUSEX)

#End Region

#Region "Structures"

    ''' <summary>
    ''' Result returned to callers: two display strings from CPU and OS plus the figures from
    ''' Memory.
    ''' </summary>
    Friend Structure SYSTEM_INFO
        Dim CPU As String
        Dim OS As String
        Dim MEMORY As MEMORY_INFO
    End Structure

    Friend Structure MEMORY_INFO
        ''' <summary>
        ''' Load is copied straight from dwMemoryLoad, the percentage of physical memory in use; the
        ''' four sizes are whole megabytes, rounded down.
        ''' </summary>
        Dim Load As Integer
        Dim TotalPhysical As Long
        Dim AvailPhysical As Long
        Dim TotalVirtual As Long
        Dim AvailVirtual As Long
    End Structure

#End Region

#Region "Public"

    ''' <summary>
    ''' Every read reruns all three queries, so two reads can give different memory figures; nothing
    ''' is cached.
    ''' </summary>
    Friend ReadOnly Property GetSystemInformation() As SYSTEM_INFO
        Get
            Dim m_Info As SYSTEM_INFO
            m_Info.CPU = CPU()
            m_Info.OS = OS()
            m_Info.MEMORY = Memory()
            Return m_Info
        End Get
    End Property

#End Region

#Region "Private"

    Private Function Memory() As MEMORY_INFO
        Dim memoryInfo As New MEMORY_INFO ' we get win32 call for Memory info
        Dim memoryStatus As New _MEMORYSTATUS
        Dim memoryStatusEx As New _MEMORYSTATUSEX
        Try
            ' On Win32NT the Ex call with 64-bit counters is used; every other platform uses the
            ' older call with pointer-sized counters.
            Select Case System.Environment.OSVersion.Platform
                ' On NT the 64-bit Ex call is used; the native function checks dwLength against
                ' the structure size, so it is set before the call in both branches.
                Case System.PlatformID.Win32NT
                    ' NT System
                    ' Window 2000 or Windows NT 4.0
                    memoryStatusEx.dwLength = Len(memoryStatusEx)
                    _GlobalMemoryStatusEx(memoryStatusEx)
                    memoryInfo.Load = memoryStatusEx.dwMemoryLoad
                    ' Integer division by 1048576 (1024 × 1024) turns bytes into whole megabytes
                    ' and drops the remainder: 8589934592 bytes gives 8192, and 1572864 bytes
                    ' gives 1.
                    memoryInfo.AvailPhysical = memoryStatusEx.ullAvailPhys \ 1048576
                    memoryInfo.TotalPhysical = memoryStatusEx.ullTotalPhys \ 1048576
                    memoryInfo.AvailVirtual = memoryStatusEx.ullAvailVirtual \ 1048576
                    memoryInfo.TotalVirtual = memoryStatusEx.ullTotalVirtual \ 1048576
                Case Else
                    ' non NT system
                    ' Windows 95,98,ME
                    memoryStatus.dwLength = Runtime.InteropServices.Marshal.SizeOf(memoryStatus)
                    _GlobalMemoryStatus(memoryStatus)
                    memoryInfo.Load = memoryStatus.dwMemoryLoad
                    ' ToInt64 widens the pointer-sized counter so the division is done in Long
                    ' whether the process is 32-bit or 64-bit.
                    memoryInfo.AvailPhysical = memoryStatus.dwAvailPhys.ToInt64 \ 1048576
                    memoryInfo.TotalPhysical = memoryStatus.dwTotalPhys.ToInt64 \ 1048576
                    memoryInfo.AvailVirtual = memoryStatus.dwAvailVirtual.ToInt64 \ 1048576
                    memoryInfo.TotalVirtual = memoryStatus.dwTotalVirtual.ToInt64 \ 1048576
            End Select
        Catch ex As System.Exception
            ' Errors are handed to ErrorEx.Handler and memoryInfo is still returned, so any field
            ' not yet filled stays 0.
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            memoryStatusEx = Nothing
            memoryStatus = Nothing
        End Try
        ' memoryInfo is returned even after an exception, so fields not yet assigned stay 0.
        Return memoryInfo
    End Function

    ''' <summary>
    ''' Chooses a name from the platform family, then the major version, then the minor version, and
    ''' appends " v.major.minor.build" with the minor number padded to two digits by Right("00"
    ''' &amp; minor, 2); for example major 4, minor 10, build 1998 on the Win32Windows platform
    ''' gives "Windows 98 v.4.10.1998", and minor 0 becomes "00".
    ''' </summary>
    Private Function OS() As String
        Dim OPSYS As String
        Try
            ' QUERY Build Information
            Select Case System.Environment.OSVersion.Platform

                ' Win32S gets a fixed name with no version branch; the version suffix is still
                ' appended afterwards.
                Case System.PlatformID.Win32S
                    OPSYS = "Windows"

                Case System.PlatformID.Win32Windows
                    ' MS DOS family
                    Select Case System.Environment.OSVersion.Version.Major

                        ' For majors 1 to 3 in this family only the major number is shown in
                        ' brackets; the minor number appears only in the suffix.
                        Case 1
                            ' No MS FLAVOR FOUND ie WIN31
                            OPSYS = "Windows [" & System.Environment.OSVersion.Version.Major & "]"

                        Case 2
                            OPSYS = "Windows [" & System.Environment.OSVersion.Version.Major & "]"

                        Case 3
                            OPSYS = "Windows [" & System.Environment.OSVersion.Version.Major & "]"

                        Case 4
                            ' Find FLAVOR
                            Select Case System.Environment.OSVersion.Version.Minor

                                Case 0
                                    OPSYS = "Windows 95"

                                Case 10
                                    OPSYS = "Windows 98"

                                Case 90
                                    OPSYS = "Windows ME"

                                ' Any minor number not listed falls back to the generic "Windows
                                ' [major.minor]" form.
                                Case Else
                                    ' Default display general message
                                    OPSYS = "Windows [" & System.Environment.OSVersion.Version.Major & "." & System.Environment.OSVersion.Version.Minor & "]"

                            End Select

                        Case 5
                            ' Find FLAVOR
                            Select Case System.Environment.OSVersion.Version.Minor

                                Case 0
                                    OPSYS = "Windows 2000"

                                Case 1
                                    OPSYS = "Windows XP"

                                Case 2
                                    OPSYS = "Windows .NET Server"

                                Case Else
                                    ' Default display general message
                                    OPSYS = "Windows [" & System.Environment.OSVersion.Version.Major & "." & System.Environment.OSVersion.Version.Minor & "]"

                            End Select

                        ' Majors outside 1 to 5 give "UNKNOWN", which still receives the version
                        ' suffix.
                        Case Else
                            OPSYS = "UNKNOWN"

                    End Select

                Case System.PlatformID.Win32NT
                    ' NEW TECHNOLOGY family
                    Select Case System.Environment.OSVersion.Version.Major

                        Case 1
                            OPSYS = "Windows [" & System.Environment.OSVersion.Version.Major & "." & System.Environment.OSVersion.Version.Minor & "]"

                        Case 2
                            OPSYS = "Windows [" & System.Environment.OSVersion.Version.Major & "." & System.Environment.OSVersion.Version.Minor & "]"

                        Case 3
                            Select Case System.Environment.OSVersion.Version.Minor

                                ' In the NT family, major 3 is named only for minor 51 and major 4
                                ' only for minor 0; other minors take the bracketed form.
                                Case 51
                                    OPSYS = "Windows NT"

                                Case Else
                                    OPSYS = "Windows [" & System.Environment.OSVersion.Version.Major & "." & System.Environment.OSVersion.Version.Minor & "]"

                            End Select

                        Case 4
                            Select Case System.Environment.OSVersion.Version.Minor

                                Case 0
                                    OPSYS = "Windows NT"

                                Case Else
                                    OPSYS = "Windows [" & System.Environment.OSVersion.Version.Major & "." & System.Environment.OSVersion.Version.Minor & "]"

                            End Select

                        Case 5
                            ' Find FLAVOR
                            Select Case System.Environment.OSVersion.Version.Minor

                                Case 0
                                    ' The NT names carry an "[NT]" marker, which separates them
                                    ' from the same major.minor pairs in the Win32Windows branch.
                                    OPSYS = "Windows 2000 [NT]"

                                Case 1
                                    OPSYS = "Windows XP [NT]"

                                Case 2
                                    OPSYS = "Windows .NET Server [NT]"

                                Case Else
                                    ' Default display general message
                                    OPSYS = "Windows [" & System.Environment.OSVersion.Version.Major & "." & System.Environment.OSVersion.Version.Minor & "]"

                            End Select

                        Case Else
                            OPSYS = "UNKNOWN"

                    End Select

            End Select

            ' END OF OPERATING SYSTEM QUERY
            OPSYS = OPSYS & " v." & System.Environment.OSVersion.Version.Major & "." & Right("00" & System.Environment.OSVersion.Version.Minor, 2) & "." & System.Environment.OSVersion.Version.Build

        Catch ex As System.Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            ' Because the result is assigned in Finally, an exception leaves OPSYS without the
            ' suffix. A platform value that no Case matches leaves OPSYS as Nothing, which &
            ' treats as empty, so the result then starts with " v.".
            OS = OPSYS

        End Try
    End Function

    Private Function CPU() As String
        Dim strReply As String
        Dim sysinfo As New _SYSTEM_INFO
        Try
            ' A single call fills the whole structure; everything below reads only the sysinfo
            ' fields.
            _GetSystemInfo(sysinfo)
            Select Case sysinfo.dwOemId.wProcessorArchitecture
                Case PROCESSOR_ARCHITECTURE_INTEL
                    ' A nonzero level gives a generic string in which the revision's high byte is
                    ' the model and its low byte the stepping; for level 6 and revision 2567
                    ' (&H0A07) the result is "x86 Family 6 Model 10 Stepping 7".
                    If sysinfo.wProcessorLevel > 0 Then
                        strReply = "x86 Family " & sysinfo.wProcessorLevel & " Model " & ((sysinfo.wProcessorRevision \ 256) And &HFF) & " Stepping " & (sysinfo.wProcessorRevision And &HFF)
                    Else
                        ' A level of 0 falls back to the numeric processor type, and only the
                        ' three listed values get a name.
                        Select Case sysinfo.dwProcessorType
                            Case 386
                                strReply = "Intel 80386"
                            Case 486
                                strReply = "Intel 80486"
                            Case 586
                                strReply = "Intel Pentium"
                            Case Else
                                strReply = "Unknown CPU"
                        End Select
                    End If
                Case PROCESSOR_ARCHITECTURE_MIPS
                    ' For MIPS, Alpha and PowerPC, listed levels map to a model name and any other
                    ' level is shown as a plain number.
                    Select Case sysinfo.wProcessorLevel
                        Case 4
                            strReply = "MIPS R4000"
                        Case Else
                            strReply = "MIPS Level " & sysinfo.wProcessorLevel
                    End Select
                Case PROCESSOR_ARCHITECTURE_ALPHA
                    Select Case sysinfo.wProcessorLevel
                        Case 21064
                            strReply = "Alpha 21064"
                        Case 21066
                            strReply = "Alpha 21066"
                        Case 21164
                            strReply = "Alpha 21164"
                        Case Else
                            strReply = "Alpha Level " & sysinfo.wProcessorLevel
                    End Select
                Case PROCESSOR_ARCHITECTURE_PPC
                    Select Case sysinfo.wProcessorLevel
                        Case 1
                            strReply = "PPC 601"
                        Case 3
                            strReply = "PPC 603"
                        Case 4
                            strReply = "PPC 604"
                        Case 6
                            strReply = "PPC 603+"
                        Case 9
                            strReply = "PPC 604+"
                        Case 20
                            strReply = "PPC 620"
                        Case Else
                            strReply = "PPC Level " & sysinfo.wProcessorLevel
                    End Select
                Case PROCESSOR_ARCHITECTURE_SHX

                Case PROCESSOR_ARCHITECTURE_ARM

                Case PROCESSOR_ARCHITECTURE_IA64

                Case PROCESSOR_ARCHITECTURE_ALPHA64

                Case PROCESSOR_ARCHITECTURE_MSIL

                Case PROCESSOR_ARCHITECTURE_UNKNOWN

            End Select

            ' The count goes on a new line through vbCrLf, and it is added only when there is more
            ' than one processor, so single-processor text has no count line.
            If sysinfo.dwNumberOfProcessors > 1 Then
                strReply = strReply & vbCrLf & "Number of CPUs:" & sysinfo.dwNumberOfProcessors
            End If

            Return strReply

        Catch ex As System.Exception
            ' After the handler runs, the function ends without a Return, so the caller gets
            ' Nothing, the String default.
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)

        Finally

        End Try

    End Function

#End Region

End Class

#End Region
