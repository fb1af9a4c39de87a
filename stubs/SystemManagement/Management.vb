' Stand-in for WMI (System.Management), a Windows service that Mono does not implement.
' It answers the three classes the program queries from this Linux machine's /proc and /sys:
' Win32_Processor, Win32_VideoController and MSAcpi_ThermalZoneTemperature.
Namespace System.Management

    Public Class ManagementException
        Inherits Exception
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class ManagementObject
        ''' <summary>
        ''' An unknown property name gives Nothing in this stub, while WMI's own indexer throws a
        ''' ManagementException for a property the object lacks.
        ''' </summary>
        Private ReadOnly values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public Property Item(ByVal propertyName As String) As Object
            Get
                Dim value As Object = Nothing
                values.TryGetValue(propertyName, value)
                Return value
            End Get
            Set(ByVal value As Object)
                values(propertyName) = value
            End Set
        End Property
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly query As String

        Public Sub New(ByVal queryString As String)
            query = queryString
        End Sub

        ''' <summary>
        ''' The scope argument is ignored in this stub, unlike System.Management, which queries the
        ''' namespace the scope names.
        ''' </summary>
        Public Sub New(ByVal scope As String, ByVal queryString As String)
            query = queryString
        End Sub

        ' "SELECT * FROM Class": the class is the word after FROM.
        Public Function [Get]() As ManagementObjectCollection
            ' Only the class name after FROM is used here; a property list or WHERE clause is
            ' ignored, whereas WMI would return only the matching objects and properties.
            Dim words As String() = query.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim className As String = words(Array.FindIndex(words, Function(w) w.ToLower = "from") + 1)
            Select Case className.ToLower
                Case "win32_processor"
                    Return Processors()
                Case "win32_videocontroller"
                    Return VideoControllers()
                Case "msacpi_thermalzonetemperature"
                    Return ThermalZones()
            End Select
            Throw New ManagementException("Invalid class")
        End Function

        Private Shared Function Processors() As ManagementObjectCollection
            Dim cpu As New ManagementObject
            Dim mhz As Double = 0
            For Each line As String In File.ReadAllLines("/proc/cpuinfo")
                Dim parts As String() = line.Split(New Char() {":"c}, 2)
                If parts.Length < 2 Then Continue For
                Select Case parts(0).Trim
                    Case "model name"
                        If cpu.Item("Name") Is Nothing Then cpu("Name") = parts(1).Trim
                    Case "cpu MHz"
                        If mhz = 0 Then mhz = Val(parts(1))
                End Select
            Next
            ' cpufreq gives the maximum in kHz where the kernel has it.
            Dim maxFreq As String = "/sys/devices/system/cpu/cpu0/cpufreq/cpuinfo_max_freq"
            If File.Exists(maxFreq) Then mhz = Val(File.ReadAllText(maxFreq)) / 1000
            cpu("MaxClockSpeed") = CInt(Math.Round(mhz))
            Dim result As New ManagementObjectCollection
            result.Add(cpu)
            Return result
        End Function

        Private Shared Function VideoControllers() As ManagementObjectCollection
            Dim result As New ManagementObjectCollection
            ' cardN is a device; cardN-HDMI-A-1 and the like are its connectors.
            For Each card As String In Entries("/sys/class/drm", "card*")
                Dim uevent As String = Path.Combine(card, "device/uevent")
                If IsNumeric(Path.GetFileName(card).Substring(4)) AndAlso File.Exists(uevent) Then
                    For Each line As String In File.ReadAllLines(uevent)
                        If line.StartsWith("DRIVER=") Then
                            Dim controller As New ManagementObject
                            controller("Name") = line.Substring(7)
                            result.Add(controller)
                        End If
                    Next
                End If
            Next
            Return result
        End Function

        ' CurrentTemperature is in tenths of a kelvin; the kernel gives millidegrees Celsius.
        Private Shared Function ThermalZones() As ManagementObjectCollection
            Dim result As New ManagementObjectCollection
            For Each zone As String In Entries("/sys/class/thermal", "thermal_zone*")
                Dim temp As String = Path.Combine(zone, "temp")
                If File.Exists(temp) Then
                    Dim info As New ManagementObject
                    info("CurrentTemperature") = CInt(Math.Round(Val(File.ReadAllText(temp)) / 100 + 2731.5))
                    result.Add(info)
                End If
            Next
            Return result
        End Function

        Private Shared Function Entries(ByVal folder As String, ByVal pattern As String) As String()
            If Not Directory.Exists(folder) Then Return New String() {}
            Dim found As String() = Directory.GetFileSystemEntries(folder, pattern)
            Array.Sort(found)
            Return found
        End Function
    End Class

End Namespace
