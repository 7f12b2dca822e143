''' <summary>
''' Free-running timer for clsComPort: every Interval ms it sets TimeOut, which the owner reads and
''' clears after each received chunk to tell a new message from a continuation.
''' </summary>
Public Class clsMyTimer
    Private WithEvents tmr As New System.Timers.Timer
    Private flagTimeOut As Integer

    Public Property Interval As Integer
        Get
            Return CInt(tmr.Interval)
        End Get
        Set(value As Integer)
            tmr.Interval = value
        End Set
    End Property

    Public Property TimeOut As Boolean
        Get
            Return Threading.Interlocked.CompareExchange(flagTimeOut, 0, 0) <> 0
        End Get
        Set(value As Boolean)
            Threading.Interlocked.Exchange(flagTimeOut, If(value, 1, 0))
        End Set
    End Property

    Public Property EnableTimer As Boolean
        Get
            Return tmr.Enabled
        End Get
        Set(value As Boolean)
            tmr.Enabled = value
        End Set
    End Property

    Private Sub tmr_Elapsed(sender As Object, e As Timers.ElapsedEventArgs) Handles tmr.Elapsed
        TimeOut = True
    End Sub
End Class
