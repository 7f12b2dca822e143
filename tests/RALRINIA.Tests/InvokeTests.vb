Imports System.Threading
Imports System.Windows.Forms
Imports RALRINIA

''' <summary>modInvoke from a worker thread: the get and the set run on the control's own thread.</summary>
Public Class InvokeTests

    ' Shows a form holding lbl on its own message-loop thread, runs test on this thread, closes.
    Private Shared Sub WithUiLabel(test As Action(Of Label, Integer))
        ' f, lbl and uiId are written on the UI thread and read here only after ready is
        ' signalled, so the wait below orders those writes before any read.
        Dim f As Form = Nothing, lbl As Label = Nothing, uiId As Integer
        Dim ready As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 f = New Form()
                                 lbl = New Label() With {.Text = "REGOLARE"}
                                 f.Controls.Add(lbl)
                                 uiId = Thread.CurrentThread.ManagedThreadId
                                 ' Shown is raised once the form is on screen and its message loop
                                 ' is running, so from then on Invoke from the test thread can be
                                 ' served.
                                 AddHandler f.Shown, Sub() ready.Set()
                                 Application.Run(f)
                             End Sub)
        ' A WinForms message loop needs an STA thread, and the apartment can only be set before
        ' Start.
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ' The 20-second bound makes a form that never shows fail the test instead of hanging it.
        Assert.True(ready.WaitOne(20000))
        Try
            ' Both tests rest on this: the test thread is not the label's thread, so the calls
            ' under test must marshal.
            Assert.True(lbl.InvokeRequired)
            test(lbl, uiId)
        Finally
            ' Close is marshalled to the UI thread, which ends Application.Run so the thread can
            ' finish and Join can return.
            f.Invoke(New Action(AddressOf f.Close))
            ui.Join(20000)
        End Try
    End Sub

    <Fact>
    Public Sub GetThreadSafePropertyReadsFromAnotherThread()
        WithUiLabel(Sub(lbl, uiId)
                        Assert.Equal("REGOLARE", GetThreadSafeProperty(lbl, Function() lbl.Text))
                        ' the lambda is evaluated on the control's thread
                        Assert.Equal(uiId, GetThreadSafeProperty(lbl, Function() Thread.CurrentThread.ManagedThreadId))
                    End Sub)
    End Sub

    <Fact>
    Public Sub SetThreadSafePropertySetsOnTheControlThread()
        WithUiLabel(Sub(lbl, uiId)
                        Dim setOn As Integer = -1
                        ' The handler runs on whichever thread changes Text and records that
                        ' thread's id.
                        AddHandler lbl.TextChanged, Sub() setOn = Thread.CurrentThread.ManagedThreadId
                        SetThreadSafeProperty(lbl, Function() lbl.Text, "ALLARME")
                        Assert.Equal(uiId, setOn)
                        ' The text is read back through Invoke on the label's own thread.
                        Assert.Equal("ALLARME", CStr(lbl.Invoke(New Func(Of String)(Function() lbl.Text))))
                    End Sub)
    End Sub
End Class
