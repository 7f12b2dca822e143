Imports System.Threading
Imports System.Windows.Forms
Imports RALRINIA

''' <summary>Tests that create forms: one at a time, each on an STA thread (needs DISPLAY, e.g. Xvfb).</summary>
<CollectionDefinition("UI", DisableParallelization:=True)>
Public Class UiCollection
End Class

Friend Module Ui
    ''' <summary>Runs the action on a new STA thread and rethrows what it threw.</summary>
    Sub Run(action As Action)
        Dim err As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    action()
                                Catch ex As Exception
                                    err = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ' A job that hangs fails its test instead of stopping the run.
        If Not t.Join(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("the form's thread did not end")
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>Raises Click as a user's click does, also on a control that is not shown.</summary>
    Sub Click(c As Control)
        Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Raises a control's event as the user's input does (its protected On... method).</summary>
    Sub Raise(c As Control, onName As String, e As EventArgs)
        c.GetType().GetMethod(onName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>A designer control by its Name.</summary>
    Function Ctl(Of T As Control)(f As Form, name As String) As T
        Return CType(f.Controls.Find(name, True).Single(), T)
    End Function
End Module

''' <summary>The main window: it opens on the start panel, and the view switch builds its tabs.</summary>
<Collection("UI")>
Public Class FormBaseTests

    <Fact>
    Public Sub OpensOnTheStartPanel()
        Ui.Run(Sub()
                   Dim f As New formBase()
                   Try
                       f.Show()
                       Application.DoEvents()
                       Dim start = Ui.Ctl(Of Panel)(f, "pnlSERVER")
                       Assert.True(start.Visible)
                       Assert.Equal(0, f.Controls.GetChildIndex(start))
                       Assert.False(Ui.Ctl(Of TabControl)(f, "TabControl1").Visible)
                   Finally
                       f.Close()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub CentraleViewShowsHomeTestAndServiceTabs()
        Ui.Run(Sub()
                   ' Load, then TimerStart's tick: it fills the grids and ends the start-up.
                   Dim f = TestBoard.StartForm()
                   Try
                       Ui.Ctl(Of CheckBox)(f, "chkCentrale").Checked = True
                       Dim titles = Ui.Ctl(Of TabControl)(f, "TabControl1").TabPages.Cast(Of TabPage)().Select(Function(p) p.Text.Trim()).ToList()
                       Assert.Contains("CENTRALE HOME", titles)
                       Assert.Contains("TEST", titles)
                       Assert.Contains("SERVICE", titles)
                       Assert.False(Ui.Ctl(Of Panel)(f, "pnlSERVER").Visible)
                   Finally
                       f.Close()
                   End Try
               End Sub)
    End Sub
End Class
