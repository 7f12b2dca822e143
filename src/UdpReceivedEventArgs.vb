Imports System.Net

''' <summary>
''' A datagram and its sender (formBase.DataFromUDP).
''' </summary>
Public Class UdpReceivedEventArgs
    Inherits EventArgs

    Public Property EP As IPEndPoint
    Public Property DATA As Byte()
End Class
