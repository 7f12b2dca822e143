' Stands in for System.Management.ManagementEventWatcher, WqlEventQuery and EventArrivedEventArgs
' (WMI event subscriptions), which Mono does not implement. For Win32_DeviceChangeEvent it polls
' the PNP_DEVICES list (see ManagementObjectSearcher.vb) and raises EventArrived with EventType 2
' when the list gains a device and 3 when it loses one, on its own thread as WMI does.
Namespace Global.System.Management

    Public Class WqlEventQuery
        Friend ReadOnly EventClassName As String

        Public Sub New(ByVal queryOrEventClassName As String)
            EventClassName = PnpDevices.ClassOf(queryOrEventClassName)
        End Sub
    End Class

    Public Class EventArrivedEventArgs
        Inherits EventArgs
        Private ReadOnly m_NewEvent As ManagementBaseObject

        Friend Sub New(ByVal newEvent As ManagementBaseObject)
            m_NewEvent = newEvent
        End Sub

        Public ReadOnly Property NewEvent As ManagementBaseObject
            Get
                Return m_NewEvent
            End Get
        End Property
    End Class

    Public Class ManagementEventWatcher
        Implements IDisposable
        Private Const PollMs As Integer = 500
        Private ReadOnly query As WqlEventQuery
        Private running As Boolean
        Private poller As Threading.Thread
        Private before As List(Of String)

        Public Event EventArrived(ByVal sender As Object, ByVal e As EventArrivedEventArgs)

        Public Sub New(ByVal query As WqlEventQuery)
            Me.query = query
        End Sub

        Public Sub Start()
            If Not String.Equals(query.EventClassName, "Win32_DeviceChangeEvent", StringComparison.OrdinalIgnoreCase) Then
                Throw New ManagementException("Invalid class")
            End If
            If running Then Return
            running = True
            ' Changes count from now on.
            before = PnpDevices.Lines()
            poller = New Threading.Thread(AddressOf Poll) With {.IsBackground = True, .Name = "WMI watcher"}
            poller.Start()
        End Sub

        ' No join: a handler may be waiting on the thread that stops the watcher.
        Public Sub [Stop]()
            running = False
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            [Stop]()
        End Sub

        Private Sub Poll()
            Do While before Is Nothing AndAlso running
                Threading.Thread.Sleep(PollMs)
                before = PnpDevices.Lines()
            Loop
            Do While running
                Threading.Thread.Sleep(PollMs)
                Dim now As List(Of String) = PnpDevices.Lines()
                If now Is Nothing Then Continue Do
                If before.Except(now).Any() Then Raise(3)
                If now.Except(before).Any() Then Raise(2)
                before = now
            Loop
        End Sub

        Private Sub Raise(ByVal eventType As UShort)
            If Not running Then Return
            Dim ev As New ManagementBaseObject()
            ev.values("EventType") = eventType
            RaiseEvent EventArrived(Me, New EventArrivedEventArgs(ev))
        End Sub
    End Class

End Namespace
