' Shows a timestamped log of traffic and diagnostics that formBase reports, and lets the user type
' messages to send back. Load subscribes to formBase.WriteRequest and FormClosing removes that
' handler. Each event goes through DataFromFormBase to rtbWrite, which moves to the UI thread if
' needed and appends one labelled line. Typed input goes from btnSend through ProcessTextboxInput,
' which echoes it and raises SendToBase. Both paths call TrimTextBoxContents once the text passes
' maximumTextBoxLength, and received bytes in text mode are decoded with en, which is set at Load
' and can be changed by btnSetEncode.
Imports System.Runtime.InteropServices
Imports System.Text
Public Class formSerialMonitor
    ''' <summary>
    ''' Encoding for received bytes in text mode; it is Nothing until Load runs.
    ''' </summary>
    Private en As Encoding

    ''' <summary>
    ''' Raised with the typed text, including CR LF when chkCrLf is checked; ByRef lets a handler
    ''' change the string.
    ''' </summary>
    Public Event SendToBase(ByRef msg As String)

    ''' <summary>
    ''' Has the same signature as rtbWrite, so rtbWrite can pass itself to Control.Invoke.
    ''' </summary>
    Public Delegate Sub rtbDelegate(action As myGlobal.ActionCOM, ByRef msgToDisplay() As Byte, vector As myGlobal.Vector, info As myGlobal.info, msgdiag As String)

    Public Shared PortExist As Boolean

    Private colorReceive As Color = Color.Green
    Private colorTimeReceive As Color = Color.Blue
    Private colorTransmit As Color = Color.Red
    Private colorTimeTransmit As Color = Color.Black

    ''' <summary>
    ''' Character cap, copied into maximumTextBoxLength at Load; trimming keeps about half of it
    ''' (1,000,000).
    ''' </summary>
    Const MaxCharRichTextBox As Integer = 2000000
    Private maximumTextBoxLength As Integer

    Private receiveBuffer As String
    Private savedStartupLocal As Boolean

    Private userInputIndex As Integer

    ''' <summary>
    ''' Font last made by ProcessTextboxInput; it is disposed when a new one replaces it.
    ''' </summary>
    Private monitorFont As Font

    Private Sub rtbWrite(action As myGlobal.ActionCOM, ByRef msgToDisplay() As Byte, vector As myGlobal.Vector, info As myGlobal.info, msgdiag As String)
        'aggiunto il test per Lock. Se Lock non viene considerato, lo scrollamento non è corretto
        If rtbMonitor.InvokeRequired Then
            Dim d As New rtbDelegate(AddressOf rtbWrite)
            ' Invoke is synchronous, so the calling thread waits until the UI thread has appended
            ' the line.
            rtbMonitor.Invoke(d, New Object() {action, msgToDisplay, vector, info, msgdiag})
        Else
            Dim lenghtMessage As Integer
            ' The format puts a dot between minutes and seconds, so 14:05:09.123 appears as
            ' "14:05.09.123".
            Dim timeStr As String = DateTime.Now.ToString("HH:mm.ss.fff")
            Dim msg As String
            Dim myStr As String = ""
            Dim mystrHex As String = ""
            Dim d As DateTime = DateTime.Now
            msg = d.Hour.ToString & ":" & d.Minute.ToString & ":" & d.Second.ToString & "." & d.Millisecond.ToString & "  Date:" & d.Day.ToString & "/" & d.Month.ToString
            d.ToString("HH:mm.ss.fff")

            ' For Append the label is direction plus channel, padded to 10: DatiRicevuti over gsm
            ' gives "RX GSM  " and then "RX GSM    ". Any info other than the three timeouts and
            ' DatiRicevuti is labelled TX, and any vector other than TCP, UDP or GSM is labelled
            ' USB.
            Select Case action
                Case myGlobal.ActionCOM.Append

                    Select Case info
                        Case myGlobal.info.DatiRicevuti
                            myStr = "RX "
                        Case myGlobal.info.TimeOut1
                            myStr = "TIMEOUT1 "
                        Case myGlobal.info.TimeOut2
                            myStr = "TIMEOUT2 "
                        Case myGlobal.info.TimeOut3
                            myStr = "TIMEOUT3 "
                        Case Else
                            myStr = "TX "
                    End Select

                    Select Case vector
                        Case myGlobal.Vector.webTcp
                            myStr = myStr & "TCP  "
                        Case myGlobal.Vector.webUdp
                            myStr = myStr & "UDP  "
                        Case myGlobal.Vector.gsm
                            myStr = myStr & "GSM  "
                        Case Else
                            myStr = myStr & "USB  "
                    End Select
                    ' When Lock is checked mystrHex stays empty, so only the timestamp and label
                    ' are written.
                    If chkLock.Checked = False Then
                        If chkHex.Checked = True Then
                            ' Hex mode separates bytes with dashes: {&H41, &H00} becomes "41-00".
                            mystrHex = BitConverter.ToString(msgToDisplay)
                        Else
                            lenghtMessage = msgToDisplay.Length
                            Dim aChar() As Char
                            ReDim aChar(lenghtMessage)

                            ' Arrays are reference types, so msgTHex is the caller's array and the
                            ' dot substitution below also changes msgToDisplay.
                            Dim msgTHex As Byte() = msgToDisplay
                            en.GetChars(msgToDisplay, 0, lenghtMessage, aChar, 0)
                            'metto '.' al posto del byte 0x00
                            For i As Integer = 0 To msgToDisplay.Length - 1
                                ' Zero bytes become 0x2E, which is '.' in code page 437, so {&H41,
                                ' 0, &H42} shows as "A.B" instead of an embedded NUL.
                                If msgTHex(i) = 0 Then msgTHex(i) = &H2E
                            Next
                            mystrHex = en.GetChars(msgTHex)
                        End If
                    End If

                    rtbMonitor.AppendText(timeStr & " " & myStr.PadRight(10) & " " & mystrHex & vbCrLf)

                ' Setting only refreshes the status strip and appends nothing.
                Case myGlobal.ActionCOM.Setting
                    StatusStrip1.Update()
                ' Diagnostic text is written as given; myStr is empty here, so the label column is
                ' ten spaces.
                Case myGlobal.ActionCOM.DiagWeb, myGlobal.ActionCOM.MonitorWrite
                    mystrHex = msgdiag
                    rtbMonitor.AppendText(timeStr & " " & myStr.PadRight(10) & " " & mystrHex & vbCrLf)
            End Select

            ' Scrolling only when unlocked keeps the view still while the user reads older lines.
            If chkLock.Checked = False Then rtbMonitor.ScrollToCaret()

            If rtbMonitor.TextLength > maximumTextBoxLength Then
                TrimTextBoxContents()
            End If

        End If


    End Sub

    ''' <summary>
    ''' Handler for formBase.WriteRequest; it may be raised on any thread, which rtbWrite handles.
    ''' </summary>
    Private Sub DataFromFormBase(action As myGlobal.ActionCOM, ByRef msgToDisplay() As Byte, vector As myGlobal.Vector, info As myGlobal.info, msgdiag As String)
        rtbWrite(action, msgToDisplay, vector, info, msgdiag)
    End Sub

    Private Sub TrimTextBoxContents()
        'surviving half the size of maximumTextBoxLength

        Dim textBoxCopy As New RichTextBox
        ' With the default cap this is 1,000,000. For a TextLength of 2,000,050 the selection
        ' starts at 1,000,051, and everything before it is dropped.
        Dim textBoxHalfAmount = (maximumTextBoxLength \ 2)

        'copy the second half of the text into the copy
        rtbMonitor.Select((rtbMonitor.TextLength - textBoxHalfAmount + 1), textBoxHalfAmount)
        ' Copying through Rtf keeps the colours and fonts of the kept text.
        textBoxCopy.Rtf = rtbMonitor.SelectedRtf
        'delete the whole text in original textbox
        rtbMonitor.Clear()
        'textbox is empty copy the second half of the text back to original
        rtbMonitor.Rtf = textBoxCopy.Rtf
        textBoxCopy.Dispose()
        textBoxCopy = Nothing
        ' Moves the caret to the end so the next append and ScrollToCaret stay at the bottom.
        rtbMonitor.SelectionStart = rtbMonitor.TextLength

    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        rtbMonitor.Clear()
    End Sub

    Private Sub btnPlus_Click(sender As Object, e As EventArgs) Handles btnPlus.Click
        ' Steps of 0.2 while below 64, the upper limit RichTextBox accepts for ZoomFactor.
        If rtbMonitor.ZoomFactor < 64 Then rtbMonitor.ZoomFactor += 0.2F
    End Sub

    Private Sub btnMinus_Click(sender As Object, e As EventArgs) Handles btnMinus.Click
        ' Above 1 it steps by 0.2, below that by 0.0625: from 1.0 the next press gives 0.9375, and
        ' it stops once 0.125 is reached.
        If rtbMonitor.ZoomFactor > 1 Then
            rtbMonitor.ZoomFactor -= 0.2F
        ElseIf rtbMonitor.ZoomFactor > 0.125F Then
            rtbMonitor.ZoomFactor -= 0.0625F
        End If
    End Sub

    Private Sub btnRestoreFont_Click(sender As Object, e As EventArgs) Handles btnRestoreFont.Click
        rtbMonitor.ZoomFactor = 1
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click

        If chkCrLf.Checked Then
            ProcessTextboxInput(txtMsgSnd.Text & vbCrLf)
        Else
            ProcessTextboxInput(txtMsgSnd.Text)
        End If

    End Sub

    Private Sub ProcessTextboxInput(userinput As String)
        PortExist = True

        If PortExist Then

            Dim st As String
            ' Current time of day as a TimeSpan; 14:05:09.123 prints as "14:05:09.1230000".
            Dim ts As New TimeSpan(0, Now.Hour, Now.Minute, Now.Second, Now.Millisecond)
            st = ts.ToString

            If Not chkLock.Checked Then
                ' Write the userinput into the textbox
                rtbMonitor.SelectionColor = colorTimeTransmit 'timestamp color
                Dim oldFont As Font = monitorFont
                If chkBold.Checked Then
                    ' CInt rounds the size to a whole number, so a size of 8.25 becomes 8.
                    monitorFont = New Font(rtbMonitor.Font.FontFamily, CInt(rtbMonitor.Font.Size), FontStyle.Bold, rtbMonitor.Font.Unit)
                Else
                    monitorFont = New Font(rtbMonitor.Font.FontFamily, CInt(rtbMonitor.Font.Size), FontStyle.Regular, rtbMonitor.Font.Unit)
                End If
                rtbMonitor.Font = monitorFont
                ' The first time through there is no earlier font to dispose.
                If oldFont IsNot Nothing Then oldFont.Dispose()

                rtbMonitor.AppendText(vbCrLf & "Tx: " & st & " ")
                rtbMonitor.SelectionColor = colorTransmit 'message color
                Dim a1() As Byte = System.Text.Encoding.UTF8.GetBytes(userinput)
                If chkHex.Checked Then
                    Dim s As String = userinput
                    ' Hex echo uses UTF-8 bytes without dashes: "Hi" gives "4869" and "é" gives
                    ' "C3A9". Received bytes are decoded with en instead.
                    s = BitConverter.ToString(a1)
                    s = Replace(s, "-", "")
                    rtbMonitor.AppendText(s)
                Else
                    rtbMonitor.AppendText(userinput)
                End If

            End If

            ' Raised whether or not Lock is checked, always with the original text and never with
            ' its hex form.
            RaiseEvent SendToBase(userinput)

        End If
        If chkLock.Checked = False Then rtbMonitor.ScrollToCaret()

        If rtbMonitor.TextLength > maximumTextBoxLength Then
            TrimTextBoxContents()
        End If

        ' Records where the text ends after this send.
        userInputIndex = rtbMonitor.Text.Length

    End Sub

    Private Sub mnuCut_Click(sender As Object, e As EventArgs) Handles mnuCut.Click
        rtbMonitor.Cut()
    End Sub

    Private Sub mnuCopy_Click(sender As Object, e As EventArgs) Handles mnuCopy.Click
        rtbMonitor.Copy()
    End Sub

    Private Sub mnuPaste_Click(sender As Object, e As EventArgs) Handles mnuPaste.Click
        rtbMonitor.Paste()
    End Sub

    Private Sub formSerialMonitor_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed


    End Sub

    Private Sub formSerialMonitor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' Unsubscribing stops formBase from calling into the closing form; an
            ' InvalidComObjectException here is caught and ignored.
            RemoveHandler formBase.WriteRequest, AddressOf DataFromFormBase

        Catch ex As InvalidComObjectException
            ex.ToString()
        End Try

        formBase.btnLogOn.BringToFront()

    End Sub

    Private Sub formSerialMonitor_Load(sender As Object, e As EventArgs) Handles Me.Load
        maximumTextBoxLength = MaxCharRichTextBox

        ' Code page 437 assigns a character to every byte value, so any received byte can be
        ' decoded.
        en = System.Text.Encoding.GetEncoding(437) 'codifica Ibm
        AddHandler formBase.WriteRequest, AddressOf DataFromFormBase
        ' Manual start position is needed, or Windows ignores the Location set next.
        Me.StartPosition = FormStartPosition.Manual
        ' Places the form 150 pixels to the left of formBase's right edge and 80 pixels below its
        ' top.
        Me.Location = New Point(formBase.Left + formBase.Width - 150, formBase.Top + 80)

        ' In masked mode the send, encoding and hex controls are hidden. rtbMonitor moves up to
        ' chkPos.Top and grows by the same amount, so its bottom edge stays put: a top of 120 with
        ' chkPos at 40 adds 80 to the height.
        If formBase.MaskDataLog Then

            btnSend.Visible = False
            txtMsgSnd.Visible = False
            chkCrLf.Visible = False
            btnSetEncode.Visible = False
            txtValEncoding.Visible = False
            chkHex.Visible = False
            CheckBox1.Visible = False

            chkBold.Visible = False

            Dim tmp As Integer = rtbMonitor.Top - chkPos.Top
            rtbMonitor.Top = chkPos.Top
            rtbMonitor.Height += tmp

        End If

    End Sub

    Private Sub btnSetEncode_Click(sender As Object, e As EventArgs) Handles btnSetEncode.Click
        If txtValEncoding.Text <> "" Then
            Try
                ' Val reads only the leading number, so "850abc" gives 850; a code page that is
                ' not available throws and shows the message.
                Dim CodePage As Integer = CInt(Val(txtValEncoding.Text))
                en = System.Text.Encoding.GetEncoding(CodePage)
            Catch
                MsgBox("CODIFICA NON DISPONIBILE!", vbExclamation, "Attenzione")
            End Try
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            ' Read-only only stops typing in the log; rtbWrite and ProcessTextboxInput still
            ' append through code.
            rtbMonitor.ReadOnly = True
        Else
            rtbMonitor.ReadOnly = False
        End If

    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        ' Word wrap follows CheckBox2 directly.
        rtbMonitor.WordWrap = CheckBox2.Checked
    End Sub
End Class
