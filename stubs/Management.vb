' Stand-in for System.Management (WMI), which Mono leaves unimplemented: only the members the
' registration form calls. It answers the classes the form asks for from this machine's own
' facts in /sys and /proc: Win32_DiskDrive, Win32_PhysicalMedia, Win32_Processor, Win32_BaseBoard
' and Win32_LogicalDisk. Compiled into the program in place of the framework's assembly.
Namespace Global.System.Management

    Public Class SelectQuery
        Public ReadOnly ClassName As String

        Public Sub New(ByVal className As String)
            Me.ClassName = className
        End Sub
    End Class

    Public Class ManagementObject
        Private ReadOnly Свойства As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly Путь As String

        Public Sub New()
        End Sub

        ''' <summary>A path such as win32_logicaldisk.deviceid="C:".</summary>
        Public Sub New(ByVal path As String)
            Путь = path
        End Sub

        Default Public Property Item(ByVal propertyName As String) As Object
            Get
                Return Свойства(propertyName)
            End Get
            Set(ByVal value As Object)
                Свойства(propertyName) = value
            End Set
        End Property

        ''' <summary>
        ''' Fills the object named by the path. Drive letters are mapped to the root file system, as
        ''' Mono maps Windows paths; its volume serial is the file system id that statvfs gives.
        ''' </summary>
        Public Sub [Get]()
            Dim части = Путь.Split("."c)
            If части.Length <> 2 OrElse Not части(0).Equals("Win32_LogicalDisk", StringComparison.OrdinalIgnoreCase) Then Throw New ArgumentException("Not found: " & Путь)
            Dim буфер(111) As Byte
            If statvfs("/", буфер) <> 0 Then Throw New IO.IOException("statvfs /")
            Me("VolumeSerialNumber") = BitConverter.ToUInt32(буфер, 64).ToString("X8")
        End Sub

        Private Declare Function statvfs Lib "libc" (ByVal path As String, ByVal buf As Byte()) As Integer
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly Класс As String = ""

        Public Sub New()
        End Sub

        ''' <summary>A query of the form "SELECT * FROM class".</summary>
        Public Sub New(ByVal queryString As String)
            Класс = queryString.Substring(queryString.ToUpperInvariant().LastIndexOf(" FROM ") + 6).Trim()
        End Sub

        Public Sub New(ByVal query As SelectQuery)
            Класс = query.ClassName
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim список As New ManagementObjectCollection
            Select Case Класс.ToLowerInvariant()
                Case "win32_diskdrive", "win32_physicalmedia"
                    ' Disks are the block devices backed by a device (not loop, zram and the like).
                    For Each диск In IO.Directory.GetDirectories("/sys/block").OrderBy(Function(d) d)
                        Dim путь = Ссылка(диск)
                        If путь.Contains("/virtual/") OrElse Not IO.Directory.Exists(IO.Path.Combine(диск, "device")) Then Continue For
                        Dim о As New ManagementObject
                        If Класс.ToLowerInvariant() = "win32_diskdrive" Then
                            о("Model") = If(Прочесть(IO.Path.Combine(диск, "device", "model")), IO.Path.GetFileName(Ссылка(IO.Path.Combine(диск, "device", "driver"))) & " " & IO.Path.GetFileName(диск))
                            о("InterfaceType") = If(путь.Contains("/usb"), "USB", If(путь.Contains("/ata"), "IDE", "SCSI"))
                        Else
                            о("SerialNumber") = If(Прочесть(IO.Path.Combine(диск, "serial")), Прочесть(IO.Path.Combine(диск, "device", "serial")))
                        End If
                        список.Add(о)
                    Next
                Case "win32_processor"
                    список.AddRange(Процессоры())
                Case "win32_baseboard"
                    ' A machine without DMI tables has no board to report.
                    If IO.Directory.Exists("/sys/class/dmi/id") Then
                        Dim о As New ManagementObject
                        о("SerialNumber") = If(Прочесть("/sys/class/dmi/id/board_serial"), "")
                        список.Add(о)
                    End If
            End Select
            Return список
        End Function

        ''' <summary>
        ''' One object per physical processor of /proc/cpuinfo. Its id is built as CPUID leaf 1
        ''' gives it: the feature bits of EDX (the first 32 flags the kernel lists, in bit order),
        ''' then the signature in EAX made of family, model and stepping.
        ''' </summary>
        Private Shared Function Процессоры() As List(Of ManagementObject)
            Dim биты = "fpu vme de pse tsc msr pae mce cx8 apic - sep mtrr pge mca cmov pat pse36 pn clflush - dts acpi mmx fxsr sse sse2 ss ht tm ia64 pbe".Split(" "c)
            Dim список As New List(Of ManagementObject), узлы As New HashSet(Of String)
            For Each блок In IO.File.ReadAllText("/proc/cpuinfo").Split(New String() {vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim п As New Dictionary(Of String, String)
                For Each строка In блок.Split(ChrW(10))
                    Dim i = строка.IndexOf(":"c)
                    If i > 0 Then п(строка.Substring(0, i).Trim()) = строка.Substring(i + 1).Trim()
                Next
                If Not п.ContainsKey("cpu family") OrElse Not узлы.Add(If(п.ContainsKey("physical id"), п("physical id"), "0")) Then Continue For
                Dim флаги = п("flags").Split(" "c)
                Dim edx As UInteger = 0
                For b = 0 To 31
                    If флаги.Contains(биты(b)) Then edx = edx Or (1UI << b)
                Next
                Dim семья = CUInt(п("cpu family")), модель = CUInt(п("model"))
                Dim eax As UInteger = CUInt(п("stepping")) Or ((модель And &HFUI) << 4) Or (Math.Min(семья, 15UI) << 8) Or
                    ((модель >> 4) << 16) Or ((семья - Math.Min(семья, 15UI)) << 20)
                Dim о As New ManagementObject
                о("ProcessorId") = edx.ToString("X8") & eax.ToString("X8")
                список.Add(о)
            Next
            Return список
        End Function

        Private Shared Function Прочесть(ByVal файл As String) As String
            Try
                Dim т = IO.File.ReadAllText(файл).Trim()
                Return If(т = "", Nothing, т)
            Catch
                Return Nothing
            End Try
        End Function

        ''' <summary>Where a link of /sys points, e.g. "../devices/virtual/block/loop0".</summary>
        Private Shared Function Ссылка(ByVal путь As String) As String
            Dim буфер(4095) As Byte
            Dim n = readlink(путь, буфер, New IntPtr(буфер.Length)).ToInt32()
            Return If(n > 0, Text.Encoding.UTF8.GetString(буфер, 0, n), "")
        End Function

        Private Declare Function readlink Lib "libc" (ByVal path As String, ByVal buf As Byte(), ByVal size As IntPtr) As IntPtr
    End Class

End Namespace
