' Stands in for System.Management (WMI, which is not to be had here): answers the Win32_ classes that the program
' asks for from this machine's own data (/proc/cpuinfo, /sys/class/dmi/id, /etc/machine-id, /proc/mounts).
Imports System.IO
Imports System.Text.RegularExpressions

Namespace System.Management

    ''' <summary>A failed WMI request: an unknown class or query, or an object that is not found.</summary>
    Public Class ManagementException
        Inherits SystemException

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    ''' <summary>The instances that a query gives.</summary>
    Public Class ManagementObjectCollection
        Inherits ObjectModel.ReadOnlyCollection(Of ManagementObject)

        Friend Sub New(items As IList(Of ManagementObject))
            MyBase.New(items)
        End Sub
    End Class

    ''' <summary>Runs a "SELECT * FROM class" query.</summary>
    Public Class ManagementObjectSearcher

        Private ReadOnly query As String

        Public Sub New(queryString As String)
            query = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim m As Match = Regex.Match(query, "^\s*select\s+\*\s+from\s+(\w+)\s*$", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New ManagementException("Invalid query")
            Return New ManagementObjectCollection(Machine.Instances(m.Groups(1).Value))
        End Function
    End Class

    ''' <summary>
    ''' One instance of a class, its properties found by name (a property the machine does not tell is Nothing).
    ''' Made from a path such as win32_logicaldisk.deviceid="/", it reads its properties on Get.
    ''' </summary>
    Public Class ManagementObject

        Private ReadOnly path As String
        Private properties As Dictionary(Of String, Object)

        Public Sub New(path As String)
            Me.path = path
        End Sub

        Friend Sub New(properties As Dictionary(Of String, Object))
            Me.properties = properties
        End Sub

        ''' <summary>Finds the instance of the path's class whose key property has the path's value.</summary>
        Public Sub [Get]()
            Dim m As Match = Regex.Match(path, "^\s*(\w+)\.(\w+)\s*=\s*""(.*)""\s*$")
            If Not m.Success Then Throw New ManagementException("Invalid object path")
            properties = Machine.Instances(m.Groups(1).Value).Select(Function(o) o.properties).FirstOrDefault(
                Function(p) p.ContainsKey(m.Groups(2).Value) AndAlso String.Equals(CStr(p(m.Groups(2).Value)), m.Groups(3).Value, StringComparison.OrdinalIgnoreCase))
            If properties Is Nothing Then Throw New ManagementException("Not found")
        End Sub

        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                If properties Is Nothing Then [Get]()
                If Not properties.ContainsKey(propertyName) Then Throw New ManagementException("Not found")
                Return properties(propertyName)
            End Get
        End Property
    End Class

    ''' <summary>This machine's instances of the Win32_ classes that the program reads.</summary>
    Friend Module Machine

        Friend Function Instances(className As String) As List(Of ManagementObject)
            Dim list As New List(Of ManagementObject)
            Select Case className.ToLowerInvariant()
                Case "win32_processor"
                    ' The processor's signature (family, model, stepping) as CPUID lays it out.
                    Dim family As Integer = CInt(Val(CpuInfo("cpu family"))), model As Integer = CInt(Val(CpuInfo("model")))
                    Dim signature As Integer = (CInt(Val(CpuInfo("stepping"))) And 15) Or ((model And 15) << 4) Or (Math.Min(family, 15) << 8) _
                        Or ((model >> 4) << 16) Or (Math.Max(family - 15, 0) << 20)
                    list.Add(Instance("ProcessorId", signature.ToString("X16"), "Name", CpuInfo("model name"), "Manufacturer", CpuInfo("vendor_id")))
                Case "win32_baseboard"
                    list.Add(Instance("Product", Dmi("board_name"), "Manufacturer", Dmi("board_vendor")))
                Case "win32_bios"
                    list.Add(Instance("Version", Dmi("bios_version"), "Manufacturer", Dmi("bios_vendor")))
                Case "win32_operatingsystem"
                    list.Add(Instance("SerialNumber", ReadLine("/etc/machine-id")))
                Case "win32_videocontroller"
                    ' A graphics card as the kernel's DRM driver names it; none on a machine without one.
                    If Directory.Exists("/sys/class/drm") Then
                        For Each card As String In Directory.GetDirectories("/sys/class/drm", "card?")
                            Dim driver As String = ReadLine(Path.Combine(card, "device", "uevent"))
                            list.Add(Instance("Caption", If(driver Is Nothing, Path.GetFileName(card), driver.Replace("DRIVER=", ""))))
                        Next
                    End If
                Case "win32_diskdrive"
                    ' The whole disks; Linux does not tell their MBR signature without reading the raw disk.
                    For Each disk As String In Directory.GetDirectories("/sys/block").Where(Function(d) Not Regex.IsMatch(Path.GetFileName(d), "^(loop|ram|zram)"))
                        list.Add(Instance("Signature", Nothing, "Model", ReadLine(Path.Combine(disk, "device", "model"))))
                    Next
                Case "win32_logicaldisk"
                    ' Each mount point, with the drive type code that its file system gives.
                    For Each line As String In File.ReadAllLines("/proc/mounts")
                        Dim f As String() = line.Split(" "c)
                        Dim type As Integer = If(Regex.IsMatch(f(2), "^(nfs4?|cifs|smb3?|fuse\.sshfs|9p)$"), 4, If(Regex.IsMatch(f(2), "^(iso9660|udf)$"), 5,
                            If(Regex.IsMatch(f(2), "^(tmpfs|ramfs)$"), 6, If(f(0).StartsWith("/dev/") OrElse f(2) = "overlay", 3, 0))))
                        list.Add(Instance("DeviceID", f(1).Replace("\040", " "), "DriveType", CUInt(type), "FileSystem", f(2)))
                    Next
                Case Else
                    Throw New ManagementException("Invalid class")
            End Select
            Return list
        End Function

        ''' <summary>An instance from name, value, name, value...</summary>
        Private Function Instance(ParamArray nameValues As Object()) As ManagementObject
            Dim properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To nameValues.Length - 1 Step 2
                properties(CStr(nameValues(i))) = nameValues(i + 1)
            Next
            Return New ManagementObject(properties)
        End Function

        ''' <summary>The first processor's value of a /proc/cpuinfo field, or Nothing.</summary>
        Private Function CpuInfo(field As String) As String
            If Not File.Exists("/proc/cpuinfo") Then Return Nothing
            Return File.ReadLines("/proc/cpuinfo").Where(Function(l) l.Split(":"c)(0).Trim() = field).Select(Function(l) l.Substring(l.IndexOf(":"c) + 1).Trim()).FirstOrDefault()
        End Function

        Private Function Dmi(field As String) As String
            Return ReadLine("/sys/class/dmi/id/" & field)
        End Function

        ''' <summary>The first line of a file, trimmed; Nothing when it cannot be read or is empty.</summary>
        Private Function ReadLine(file As String) As String
            Try
                Dim line As String = IO.File.ReadLines(file).FirstOrDefault()?.Trim()
                Return If(String.IsNullOrEmpty(line), Nothing, line)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Return Nothing
            End Try
        End Function
    End Module

End Namespace
