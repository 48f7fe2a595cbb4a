Imports System.Net.NetworkInformation

''' <summary>
''' One network interface of the machine and its current download and upload speed, in bytes per
''' second, as measured by the NetworkMonitor watching it.
''' </summary>
Public Class NetworkAdapter
    Friend ReadOnly NetInterface As NetworkInterface
    Private _lastReceived As Long
    Private _lastSent As Long
    Private _lastTime As DateTime

    Friend Sub New(ni As NetworkInterface)
        NetInterface = ni
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return NetInterface.Name
        End Get
    End Property

    Public Property DownloadSpeed As Double
    Public Property UploadSpeed As Double

    Friend Sub Init()
        Dim stats = NetInterface.GetIPv4Statistics()
        _lastReceived = stats.BytesReceived
        _lastSent = stats.BytesSent
        _lastTime = DateTime.UtcNow
        DownloadSpeed = 0
        UploadSpeed = 0
    End Sub

    Friend Sub Refresh()
        Dim stats = NetInterface.GetIPv4Statistics()
        Dim now As DateTime = DateTime.UtcNow
        Dim seconds As Double = (now - _lastTime).TotalSeconds
        If seconds > 0 Then
            DownloadSpeed = Math.Max(0, stats.BytesReceived - _lastReceived) / seconds
            UploadSpeed = Math.Max(0, stats.BytesSent - _lastSent) / seconds
        End If
        _lastReceived = stats.BytesReceived
        _lastSent = stats.BytesSent
        _lastTime = now
    End Sub

    Public Overrides Function ToString() As String
        Return Name
    End Function
End Class

''' <summary>
''' Lists the machine's network interfaces (loopback left out) and, once a second, measures the
''' speed of those it is told to watch.
''' </summary>
Public Class NetworkMonitor
    Private ReadOnly _adapters As NetworkAdapter()
    Private ReadOnly _watched As New List(Of NetworkAdapter)
    Private ReadOnly _timer As New System.Timers.Timer(1000)

    Public Sub New()
        _adapters = NetworkInterface.GetAllNetworkInterfaces().
            Where(Function(ni) ni.NetworkInterfaceType <> NetworkInterfaceType.Loopback).
            Select(Function(ni) New NetworkAdapter(ni)).ToArray()
        AddHandler _timer.Elapsed, Sub()
                                       SyncLock _watched
                                           For Each adapter In _watched
                                               adapter.Refresh()
                                           Next
                                       End SyncLock
                                   End Sub
    End Sub

    Public ReadOnly Property Adapters As NetworkAdapter()
        Get
            Return _adapters
        End Get
    End Property

    Public Sub StartMonitoring(adapter As NetworkAdapter)
        SyncLock _watched
            If Not _watched.Contains(adapter) Then
                adapter.Init()
                _watched.Add(adapter)
            End If
        End SyncLock
        _timer.Enabled = True
    End Sub

    Public Sub StopMonitoring()
        _timer.Enabled = False
        SyncLock _watched
            _watched.Clear()
        End SyncLock
    End Sub
End Class
