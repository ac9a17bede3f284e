' Stand-in for WMI's System.Management, which Mono does not implement. A "disk" is a folder that
' appears under the folder named by the environment variable AUTOEPG_USB_ROOT: the folder's name
' is the drive name (for example "E:"), its interface type is USB. The watcher raises an instance
' creation event for each new folder; the associators queries lead from that disk to its partition
' and from the partition to the drive.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading

Namespace System.Management

    Public Class ManagementPath
        Public Property ClassName As String
    End Class

    ''' <summary>A WMI object: named properties and the class it belongs to.</summary>
    Public Class ManagementBaseObject
        Private ReadOnly m_Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property ClassPath As New ManagementPath()

        Public Sub New(className As String)
            ClassPath.ClassName = className
        End Sub

        ''' <summary>
        ''' A name with no stored value gives Nothing here, whereas System.Management throws a
        ''' ManagementException for a property the object lacks.
        ''' </summary>
        Default Public Property Item(name As String) As Object
            Get
                Dim value As Object = Nothing
                m_Properties.TryGetValue(name, value)
                Return value
            End Get
            Set(value As Object)
                m_Properties(name) = value
            End Set
        End Property
    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject

        Public Sub New(className As String)
            MyBase.New(className)
        End Sub
    End Class

    Public Class ObjectQuery
        Public ReadOnly Property QueryString As String

        Public Sub New(query As String)
            QueryString = query
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    ''' <summary>Answers the two associators queries: disk to partition, and partition to drive.</summary>
    Public Class ManagementObjectSearcher
        Private ReadOnly m_Query As ObjectQuery

        Public Sub New(query As ObjectQuery)
            m_Query = query
        End Sub

        ''' <summary>
        ''' Any query other than the two associators forms gives an empty collection, whereas
        ''' System.Management runs every valid WQL query and throws on a malformed one.
        ''' </summary>
        Public Function [Get]() As ManagementObjectCollection
            Dim result As New ManagementObjectCollection()
            Dim m As Match = Regex.Match(m_Query.QueryString, "ASSOCIATORS OF \{(\w+)\.DeviceID=""(.*)""\} WHERE AssocClass = (\w+)", RegexOptions.IgnoreCase)
            If Not m.Success Then Return result
            Dim drive As String = Nothing
            If m.Groups(1).Value = "Win32_DiskDrive" Then
                drive = UsbDisks.DriveOfDisk(m.Groups(2).Value.Replace("\\", "\"))
                If drive IsNot Nothing Then
                    Dim partition As New ManagementObject("Win32_DiskPartition")
                    partition("DeviceID") = UsbDisks.PartitionPrefix & drive
                    result.Add(partition)
                End If
            ElseIf m.Groups(1).Value = "Win32_DiskPartition" AndAlso m.Groups(2).Value.StartsWith(UsbDisks.PartitionPrefix) Then
                drive = m.Groups(2).Value.Substring(UsbDisks.PartitionPrefix.Length)
                If Directory.Exists(Path.Combine(UsbDisks.Root, drive)) Then
                    Dim logical As New ManagementObject("Win32_LogicalDisk")
                    logical("Name") = drive
                    result.Add(logical)
                End If
            End If
            Return result
        End Function
    End Class

    Friend Module UsbDisks
        Friend Const DiskPrefix As String = "\\.\PHYSICALDRIVE-"
        Friend Const PartitionPrefix As String = "Disk #0, Partition #"

        Friend Function Root() As String
            Return Environment.GetEnvironmentVariable("AUTOEPG_USB_ROOT")
        End Function

        Friend Function DriveOfDisk(diskName As String) As String
            If Root() Is Nothing OrElse Not diskName.StartsWith(DiskPrefix) Then Return Nothing
            Dim drive As String = diskName.Substring(DiskPrefix.Length)
            Return If(Directory.Exists(Path.Combine(Root(), drive)), drive, Nothing)
        End Function
    End Module

    Public Class EventArrivedEventArgs
        Inherits EventArgs

        Public ReadOnly Property NewEvent As ManagementBaseObject

        Public Sub New(newEvent As ManagementBaseObject)
            Me.NewEvent = newEvent
        End Sub
    End Class

    Public Delegate Sub EventArrivedEventHandler(sender As Object, e As EventArrivedEventArgs)

    ''' <summary>Raises, on a worker thread as WMI does, a creation event for each disk folder that appears.</summary>
    Public Class ManagementEventWatcher
        Implements IDisposable

        Public Event EventArrived As EventArrivedEventHandler

        Private m_Watcher As FileSystemWatcher
        Public ReadOnly Property Query As String

        ''' <summary>
        ''' The query is kept but never read: Start watches for new folders whatever it asks for.
        ''' System.Management delivers only the events that match the WQL query.
        ''' </summary>
        Public Sub New(query As String)
            Me.Query = query
        End Sub

        Public Sub Start()
            If String.IsNullOrEmpty(UsbDisks.Root()) OrElse Not Directory.Exists(UsbDisks.Root()) Then Return
            m_Watcher = New FileSystemWatcher(UsbDisks.Root()) With {.NotifyFilter = NotifyFilters.DirectoryName}
            AddHandler m_Watcher.Created, AddressOf OnCreated
            m_Watcher.EnableRaisingEvents = True
        End Sub

        Private Sub OnCreated(sender As Object, e As FileSystemEventArgs)
            Dim disk As New ManagementBaseObject("Win32_DiskDrive")
            disk("Name") = UsbDisks.DiskPrefix & e.Name
            disk("DeviceID") = disk("Name")
            disk("InterfaceType") = "USB"
            Dim creation As New ManagementBaseObject("__InstanceCreationEvent")
            creation("TargetInstance") = disk
            ThreadPool.QueueUserWorkItem(Sub() RaiseEvent EventArrived(Me, New EventArrivedEventArgs(creation)))
        End Sub

        Public Sub [Stop]()
            If m_Watcher IsNot Nothing Then m_Watcher.EnableRaisingEvents = False
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            [Stop]()
        End Sub
    End Class
End Namespace
