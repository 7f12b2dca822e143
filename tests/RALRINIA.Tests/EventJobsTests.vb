Imports System.Drawing
Imports System.Windows.Forms
Imports RALRINIA

''' <summary>The event log read and the spontaneous events, board side played by TestBoard.</summary>
<Collection("UI")>
Public Class EventJobsTests

    ''' <summary>
    ''' The red the form paints active zones, areas and alarms with; the tests compare BackColor to
    ''' it by value.
    ''' </summary>
    Shared ReadOnly Red As Color = ColorTranslator.FromHtml("#FF0000")

    ''' <summary>An event as the board keeps it: seconds from 2000, code (TX bits + code), arg, source.</summary>
    Private Shared Function Ev(dat As Date, code As Integer, arg As Byte, src As Byte) As Byte()
        ' Each event is eight bytes in BitConverter's byte order: a 4-byte count of seconds since
        ' 1 January 2000, the 2-byte code, then arg and src. CUInt throws OverflowException for a
        ' date before 2000. The TX bits must fit the UShort, e.g. &H8000 Or 1130 = 33898.
        Return BitConverter.GetBytes(CUInt((dat - New Date(2000, 1, 1)).TotalSeconds)).Concat(BitConverter.GetBytes(CUShort(code))).Concat({arg, src}).ToArray()
    End Function

    Public Sub New()
        ' IdTable.mdb where the program reads it, as start.sh makes it
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        While Not IO.File.Exists(IO.Path.Combine(root, "stubs/OleDb/mkdb.sh"))
            root = IO.Path.GetDirectoryName(root.TrimEnd("/"c))
        End While
        ' The same mkdb.sh that DatabaseTests uses, pointed at that folder. WaitForExit makes sure
        ' the file exists before WithBoard starts the form.
        Dim db = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "TorvaDor/RALRINIA-4G/Database")
        Process.Start(New ProcessStartInfo("sh", """" & IO.Path.Combine(root, "stubs/OleDb/mkdb.sh") & """ """ & db & """") With {.UseShellExecute = False}).WaitForExit()
    End Sub

    <PtyFact>
    Public Sub EventLogReadInBlocksFillsTheGridWithItsTexts()
        BoardJobs2Tests.WithBoard(
            Sub(f, b)
                Dim t0 As New Date(2024, 5, 6, 7, 8, 9)
                ' two blocks of events, then none: the read stops at the empty one
                b.Turns("EVst") = New Concurrent.ConcurrentQueue(Of Byte())({
                    Ev(t0, &H8000 Or 1130, 5, 1).Concat(Ev(t0.AddSeconds(1), &H4000 Or 3130, 5, 1)).ToArray(),
                    Ev(t0.AddSeconds(2), &HC000 Or 1120, 3, 2).Concat(Ev(t0.AddSeconds(3), 1602, 0, 0)).ToArray()})
                f.rb1000.Checked = True
                Ui.Click(f.btnReadEvents)
                ' Each request asks for 6 events at the next index (0, 6, then 12), even though
                ' each answer holds only two events (16 bytes). The third request is the one the
                ' emptied queue answers.
                For Each ix In {0, 6, 12}
                    Dim r = BoardJobs2Tests.NextReq(b)
                    Assert.Equal({"REVst", ix.ToString(), "6"}, {BoardJobs2Tests.Ct(r), r.Index.ToString(), r.Count.ToString()})
                Next
                ' Four rows: two blocks of two events each.
                Assert.True(TestBoard.WaitFor(Function() f.dgrEv.Rows.Count = 4))
                Assert.Equal("LETTURA EVENTI COMPLETATA", f.lbl_Warning.Text)
                ' every event read
                Dim rows = f.dgrEv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Skip(1).Select(Function(c) c.Value))).ToList()
                ' As these rows show, the first digit of the code gives the phase (1 Evento, 3
                ' Ripristino) and its last three digits are the shown code. The top bits give the
                ' fifth column: &H8000 Si, &H4000 No, both -, neither ?.
                Assert.Equal({t0.ToString() & "|130|Evento|Allarme furto|Si|5 (zona)|1",
                              t0.AddSeconds(1).ToString() & "|130|Ripristino|Allarme furto|No|5 (zona)|1",
                              t0.AddSeconds(2).ToString() & "|120|Evento|Panico|-|3 (zona)|2",
                              t0.AddSeconds(3).ToString() & "|602|Evento|Test periodico|?|0|0"}, rows)
                ' the grid switch: the ID3X messages (none read), then the events again
                f.rbMessage.Checked = True
                ' The message view has no rows because none were read. Switching back shows the
                ' same four events, so changing the view does not lose what was read.
                Assert.Equal(0, f.dgrEv.Rows.Count)
                f.rbEvents.Checked = True
                Assert.Equal(4, f.dgrEv.Rows.Count)
            End Sub, sync:=True)
    End Sub

    <PtyFact>
    Public Sub SpontaneousEventIsAckedAndShownThenSosBlinkStops()
        BoardJobs2Tests.WithBoard(
            Sub(f, b)
                ' the CENTRALE view blinks the SOS label on a panic
                f.chkCentrale.Checked = True
                ' One unsolicited EVst frame carrying three events without TX bits: a zone 5
                ' burglary alarm, a closing with arg 5, and a panic on zone 3.
                Dim body = System.Text.Encoding.ASCII.GetBytes("EVst").Concat({CByte(0), CByte(3), CByte(24), CByte(0)}).
                    Concat(Ev(Date.Now, 1130, 5, 1)).Concat(Ev(Date.Now, 3401, 5, 1)).Concat(Ev(Date.Now, 1120, 3, 1)).Concat({CByte(0)}).ToArray()
                b.Send(b.Seal("S"c, body, 0))
                ' The program answers with a "+" frame before the warning text shows.
                Assert.Equal("+", BoardJobs2Tests.NextReq(b).Cmd)
                Assert.True(TestBoard.WaitFor(Function() f.lbl_Warning.Text.StartsWith("RX MSG  -  SEND ACK")))
                ' Zone labels are 0-based, so zone 5 is lblZone_Array(4) and the panic's zone 3 is
                ' lblZone_Array(2). Arg 5 is binary 101, so the closing marks areas A and C red
                ' and leaves B alone.
                Assert.Equal({Red, Red, Red, Red}, {f.lblZone_Array(4).BackColor, f.LabelA.BackColor, f.LabelC.BackColor, f.lblZone_Array(2).BackColor})
                Assert.NotEqual(Red, f.LabelB.BackColor)
                ' blinking: the colour changes by itself
                Dim c0 = f.lblSOS.BackColor
                Assert.True(TestBoard.WaitFor(Function() f.lblSOS.BackColor <> c0, 2))
                ' A click on the label stops the blink and leaves it red.
                Ui.Click(f.lblSOS)
                Assert.Equal(Red, f.lblSOS.BackColor)
                ' This wait is expected to run out, so its result is ignored; the colour must
                ' still be red afterwards.
                TestBoard.WaitFor(Function() f.lblSOS.BackColor <> Red, 1)
                Assert.Equal(Red, f.lblSOS.BackColor)
            End Sub, sync:=True)
    End Sub
End Class
