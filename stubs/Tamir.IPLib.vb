' Stand-in for Tamir.IPLib (SharpPcap), the packet capture library: no capture driver is rebuilt.
' Only the types RalvaLia names and a TCP packet that carries its payload.
Namespace Tamir.IPLib
    Public Class PcapDevice
    End Class

    Public Class PcapDeviceList
        Inherits List(Of PcapDevice)
    End Class
End Namespace

Namespace Tamir.IPLib.Packets
    Public Class TCPPacket
        Public ReadOnly Property Data As Byte()
        Public ReadOnly Property SequenceNumber As Long

        Public Sub New(ByVal sequenceNumber As Long, ByVal data As Byte())
            Me.SequenceNumber = sequenceNumber
            Me.Data = data
        End Sub
    End Class
End Namespace
