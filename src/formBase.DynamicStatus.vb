' Decodes a dynamic status message held in a parameter object's byte buffer and pushes the result
' onto the form: area, zone, input, output, siren, power, battery, tamper and diagnostic
' indicators, plus a short text summary in dynamicStatusString. The buffer is a run of sections.
' Each has an 8-byte header (a 4-character ASCII name, two single bytes, and a 16-bit
' little-endian length) followed by its payload. A Select Case on the name picks the decoder, and
' each branch then moves the read cursor past the payload so the next header lines up. Decoded
' state goes back into the parameter tables and, for outputs and sirens, into ParDOWN, while
' events are appended to the myEv ring buffer; the whole walk runs under SyncLock on the form.
#Region "Imports"

Imports System.Data.SqlTypes
Imports System.Drawing
Imports System.IO.Ports
Imports System.Management
Imports System.Text
Imports RALRINIA.MyTypes

#End Region ' Imports
Partial Public Class formBase
  Inherits System.Windows.Forms.Form


#Region "Public function"

#Region "Stati"
#End Region ' Stati

  ''' <summary>
  ''' Funzione che decodifica il messaggio dinamico status cambiamento.
  ''' Nota: deve essere DICHIARATO come SINCRONO "LOCK"
  ''' </summary>
  ''' <param name="myPar">Parametri di comunicazione</param>
  ''' <returns>Vero se la decodifica e' andata a buon fine, Falso in caso contrario</returns>
  Private Function CaseDynamicStatus(ByRef myPar As MyParam, ByVal mgOffs As Integer) As Boolean

    ' Locking on the form instance serialises this decoder with any other code that locks Me. The
    ' walk rewrites shared members (dynamicStatusString, the myEv counters, the zone tables and
    ' the labels), and a second message interleaved with this one would mix its sections into the
    ' same state.
    SyncLock Me

      ' Each call starts a fresh summary. The section branches below append short tags such as "
      ' Ingressi:" or " Rete:" in the order the sections appear in the buffer.
      dynamicStatusString = ""

      ' Stays True unless a section has an empty name or an exception is raised while decoding.
      ' Sections processed before the failure keep their effects on the UI and tables.
      Dim ret As Boolean = True

      Dim step_ret As Integer = 0
      Dim par1 As MyParam
      par1 = myPar

      step_ret = 1
      ' Read cursor into memoDynamic. Every branch must advance it by exactly the bytes its
      ' section owns, or the following header is read from the wrong place.
      Dim memoryStart As Integer = 0
      ' Despite its name, crc first holds the header's fifth byte, which INst uses as the starting
      ' offset of its 16 alarm bytes. EVst reuses it as the event counter, and ZNst uses it as a
      ' bit counter.
      Dim crc As Integer = 0
      ' Holds the header's sixth byte. Most branches treat it as an item count or as a presence
      ' flag, while INst and EVst overwrite it from sectionLen.
      Dim section As Integer = 0
      Dim sectionLen As Integer = 0
      Dim typeSection As Byte() = New Byte(4 - 1) {}
      Dim typeSectionName As String = ""
      Dim temp As Byte() = New Byte(256 - 1) {}

      ' The walk stops once the cursor reaches numByteDynamic. Because the test sits at the bottom
      ' of the Do loop, the first header is read even when numByteDynamic is 0.
      Dim memoryEnd As Integer = par1.numByteDynamic
      Try
        Do
          step_ret = 2
          ' Header layout, 8 bytes: 4 ASCII name bytes, the fifth byte (crc), the sixth byte
          ' (section), then a 16-bit length with the low byte first.
          Array.Copy(par1.memoDynamic, memoryStart, typeSection, 0, 4)
          typeSectionName = System.Text.Encoding.ASCII.GetString(typeSection)
          memoryStart += 4

          crc = par1.memoDynamic(memoryStart)
          memoryStart += 1
          section = par1.memoDynamic(memoryStart)
          memoryStart += 1

          ' The length is little-endian: bytes &H10, &H01 give 1 * 256 + 16 = 272 payload bytes.
          sectionLen = par1.memoDynamic(memoryStart + 1) * 256 + par1.memoDynamic(memoryStart)
          memoryStart += 2
          For i1 As Integer = 0 To 255
            temp(i1) = 0
          Next

          ' An empty name ends the walk with False. A zero length just moves on to the next
          ' header, since the cursor is already past the 8 header bytes.
          If typeSectionName <> "" Then
            If (sectionLen > 0) Then
              ' Names are compared exactly and case-sensitively. An unrecognised name falls to
              ' Case Else, where its payload is skipped so later sections stay aligned.
              Select Case typeSectionName
                Case "INst"
                  ' Notifica stato ingressi
                  section = sectionLen
                  ' INst inputs: the whole payload is one byte per input. With at least 8 bytes,
                  ' all 16 input labels are first reset to REGOLARE/green, and then each alarm
                  ' byte equal to 255 turns its label to ALLARME/red. Shorter payloads leave the
                  ' labels untouched.
                  If (section >= 8) Then
                    SetThreadSafeProperty(lblInput1, Function() lblInput1.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput1, Function() lblInput1.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput2, Function() lblInput2.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput2, Function() lblInput2.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput3, Function() lblInput3.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput3, Function() lblInput3.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput4, Function() lblInput4.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput4, Function() lblInput4.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput5, Function() lblInput5.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput5, Function() lblInput5.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput6, Function() lblInput6.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput6, Function() lblInput6.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput7, Function() lblInput7.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput7, Function() lblInput7.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput8, Function() lblInput8.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput8, Function() lblInput8.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput9, Function() lblInput9.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput9, Function() lblInput9.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput10, Function() lblInput10.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput10, Function() lblInput10.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput11, Function() lblInput11.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput11, Function() lblInput11.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput12, Function() lblInput12.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput12, Function() lblInput12.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput13, Function() lblInput13.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput13, Function() lblInput13.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput14, Function() lblInput14.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput14, Function() lblInput14.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput15, Function() lblInput15.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput15, Function() lblInput15.BackColor, Color.LightGreen)
                    SetThreadSafeProperty(lblInput16, Function() lblInput16.Text, "REGOLARE")
                    SetThreadSafeProperty(lblInput16, Function() lblInput16.BackColor, Color.LightGreen)
                    dynamicStatusString &= " Ingressi:"

                    ' The summary gets one character per payload byte, A for 255 and C for
                    ' anything else, so a 16-byte payload yields 16 characters.
                    For i1 As Integer = 0 To section - 1
                      If (par1.memoDynamic(memoryStart + i1) = 255) Then
                        dynamicStatusString &= "A"
                      Else
                        dynamicStatusString &= "C"
                      End If
                    Next
                    ' The 16 alarm checks start at payload offset crc (the header's fifth byte)
                    ' and step by one. With crc = 0, bytes 0-15 drive lblInput1-16; with crc = 2,
                    ' lblInput1 reads byte 2 and lblInput16 reads byte 17.
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput1, Function() lblInput1.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput1, Function() lblInput1.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput2, Function() lblInput2.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput2, Function() lblInput2.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput3, Function() lblInput3.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput3, Function() lblInput3.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput4, Function() lblInput4.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput4, Function() lblInput4.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput5, Function() lblInput5.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput5, Function() lblInput5.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput6, Function() lblInput6.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput6, Function() lblInput6.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput7, Function() lblInput7.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput7, Function() lblInput7.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput8, Function() lblInput8.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput8, Function() lblInput8.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput9, Function() lblInput9.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput9, Function() lblInput9.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput10, Function() lblInput10.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput10, Function() lblInput10.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput11, Function() lblInput11.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput11, Function() lblInput11.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput12, Function() lblInput12.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput12, Function() lblInput12.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput13, Function() lblInput13.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput13, Function() lblInput13.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput14, Function() lblInput14.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput14, Function() lblInput14.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput15, Function() lblInput15.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput15, Function() lblInput15.BackColor, Color.Red)
                    End If
                    crc += 1
                    If (par1.memoDynamic(memoryStart + crc) = 255) Then
                      SetThreadSafeProperty(lblInput16, Function() lblInput16.Text, "ALLARME")
                      SetThreadSafeProperty(lblInput16, Function() lblInput16.BackColor, Color.Red)
                    End If
                  End If
                  ' Skips by sectionLen (copied into section above), whether or not the payload
                  ' was decoded.
                  memoryStart += section

                Case "EVst"
                  'Nottifica eventi area e diagnostica
                  dynamicStatusString &= " EVst:???"
                  ' These decode outputs are declared once per EVst section and are not reset
                  ' inside the event loop below. Each event therefore starts with whatever values
                  ' the previous event left in them.
                  Dim ControllerIndex As myGlobal.InfoPerif = myGlobal.InfoPerif.unknow
                  Dim PeriphIndex As Integer = 0
                  Dim StatusIndex As myGlobal.Status = myGlobal.Status.normal
                  Dim InfoDescIndex As UInteger = &H0
                  Dim codeEv As Integer = 0
                  Dim argEv As Byte = 0
                  Dim sourceEv As Byte = 0

                  ' Events are written into the myEv.memoMsg ring buffer starting at the current
                  ' write position numEventMsg. indexMsg follows the same slot.
                  Dim indexMsg As Integer = myEv.numEventMsg
                  Dim msgDyn As Byte() = New Byte(8 - 1) {}
                  ' Each event takes 8 bytes, so the count is the integer quotient: a sectionLen
                  ' of 20 gives 2 events. memoryStart advances 8 per event, then past the
                  ' leftover bytes.
                  section = sectionLen \ 8
                  Dim NumEvent As Integer = section - 1

                  ' crc is reused here as the event counter. With NumEvent = -1 (fewer than 8
                  ' payload bytes), the loop body never runs.
                  For crc = 0 To NumEvent

                    ' Event record, 8 bytes: a 4-byte dat read by BitConverter in the machine's
                    ' byte order, a 2-byte code with the low byte first, then the arg and source
                    ' bytes.
                    Array.Copy(par1.memoDynamic, memoryStart, msgDyn, 0, 4)
                    myEv.memoMsg(indexMsg).dat = BitConverter.ToUInt32(msgDyn, 0)
                    myEv.memoMsg(indexMsg).code = par1.memoDynamic(memoryStart + 4) + par1.memoDynamic(memoryStart + 5) * 256
                    codeEv = myEv.memoMsg(indexMsg).code
                    myEv.memoMsg(indexMsg).arg = par1.memoDynamic(memoryStart + 6)
                    argEv = myEv.memoMsg(indexMsg).arg
                    myEv.memoMsg(indexMsg).source = par1.memoDynamic(memoryStart + 7)
                    sourceEv = myEv.memoMsg(indexMsg).source
                    myEv.numEventMsg += 1
                    indexMsg += 1
                    ' Wraparound example: if MAXMSG were 100, writing slot 99 makes numEventMsg
                    ' 100. Both counters then reset to 0, so the next event overwrites the oldest
                    ' slot.
                    If (myEv.numEventMsg >= myEv.MAXMSG) Then
                      myEv.numEventMsg = 0
                      indexMsg = 0
                    End If
                    ' numDisplayMsg counts stored events up to MAXMSG and then stays there, so it
                    ' tells how many ring slots hold events.
                    If (myEv.numDisplayMsg < myEv.MAXMSG) Then
                      myEv.numDisplayMsg += 1
                    End If
                    ' Only events accepted by DecodeInfo update areas, zones or diagnostics.
                    ' Rejected events are still kept in the ring buffer above.
                    If (myEv.DecodeInfo(ControllerIndex, PeriphIndex, StatusIndex, codeEv, argEv, sourceEv, InfoDescIndex)) Then

                      ' Area events: argEv is a bitmask, with bit 0 for area A, bit 1 for B and
                      ' bit 2 for C, so argEv = 5 touches A and C. Only the values 1 to 7 are
                      ' listed, so an argEv with any higher bit set, such as &H9, matches none of
                      ' the cases.
                      If (ControllerIndex = myGlobal.InfoPerif.Area) Then
                        If (StatusIndex = myGlobal.Status.active) Then
                          Select Case argEv
                            Case &H1, &H3, &H5, &H7
                              LabelA.BackColor = ColorTranslator.FromHtml(active)
                              par1.StatusAreaA = True
                          End Select
                          Select Case argEv
                            Case &H2, &H3, &H6, &H7
                              LabelB.BackColor = ColorTranslator.FromHtml(active)
                              par1.StatusAreaB = True
                          End Select
                          Select Case argEv
                            Case &H4, &H5, &H6, &H7
                              LabelC.BackColor = ColorTranslator.FromHtml(active)
                              par1.StatusAreaC = True
                          End Select
                        Else
                          ' Non-active area events clear the same bits: the labels are painted
                          ' #9ACD32 and the StatusArea flags are set False.
                          Select Case argEv
                            Case &H1, &H3, &H5, &H7
                              LabelA.BackColor = ColorTranslator.FromHtml("#9ACD32")
                              par1.StatusAreaA = False
                          End Select
                          Select Case argEv
                            Case &H2, &H3, &H6, &H7
                              LabelB.BackColor = ColorTranslator.FromHtml("#9ACD32")
                              par1.StatusAreaB = False
                          End Select
                          Select Case argEv
                            Case &H4, &H5, &H6, &H7
                              LabelC.BackColor = ColorTranslator.FromHtml("#9ACD32")
                              par1.StatusAreaC = False
                          End Select
                        End If
                      End If
                      ' Zone events: PeriphIndex arrives 1-based and is turned into a 0-based zone
                      ' index, so PeriphIndex 1 maps to lblZone_Array(0). Only table 7 is written,
                      ' and the colour is then recomputed from tables 6, 7, 5, 4 and 3.
                      If (ControllerIndex = myGlobal.InfoPerif.Zona) Then
                        PeriphIndex -= 1
                        If StatusIndex = myGlobal.Status.active Then
                          par1.TableStatus(7).tb(PeriphIndex) = True
                        Else
                          par1.TableStatus(7).tb(PeriphIndex) = False
                        End If

                        ' Colour priority, kept identical in the ZNst branch: table 6 gives the
                        ' excluded colour, then table 7 or 5 gives active, then table 4 or 3 gives
                        ' #FFD700, otherwise #9ACD32. A zone set in both table 6 and table 7
                        ' therefore shows as excluded.
                        If par1.TableStatus(6).tb(PeriphIndex) Then
                          lblZone_Array(PeriphIndex).BackColor = ColorTranslator.FromHtml(excluded)
                          lblZoneColor_Array(PeriphIndex) = ColorTranslator.FromHtml(excluded)
                        ElseIf par1.TableStatus(7).tb(PeriphIndex) Or par1.TableStatus(5).tb(PeriphIndex) Then
                          lblZone_Array(PeriphIndex).BackColor = ColorTranslator.FromHtml(active)
                          lblZoneColor_Array(PeriphIndex) = ColorTranslator.FromHtml(active)
                        ElseIf par1.TableStatus(4).tb(PeriphIndex) Or par1.TableStatus(3).tb(PeriphIndex) Then
                          lblZone_Array(PeriphIndex).BackColor = ColorTranslator.FromHtml("#FFD700")
                          lblZoneColor_Array(PeriphIndex) = ColorTranslator.FromHtml("#FFD700")
                        Else
                          lblZone_Array(PeriphIndex).BackColor = ColorTranslator.FromHtml("#9ACD32")
                          lblZoneColor_Array(PeriphIndex) = ColorTranslator.FromHtml("#9ACD32")
                        End If
                      ElseIf (ControllerIndex = myGlobal.InfoPerif.Diag) Then
                        ' Diagnostic events: InfoDescIndex is tested bit by bit in a fixed order
                        ' (2, 1, &H4, &H40, &H8, &H10, &H20, &H80), and only the first set bit is
                        ' handled. For example, InfoDescIndex = 3 updates the battery display and
                        ' ignores the mains bit.
                        If (StatusIndex = myGlobal.Status.active) Then
                          If (InfoDescIndex And 2) > 0 Then
                            'Diag batterie
                            DisplayBatt(255)
                          ElseIf (InfoDescIndex And 1) > 0 Then
                            'Diag alimentazione da rete elettrica
                            DisplayAC(1)
                          ElseIf ((InfoDescIndex And &H4) > 0) Then
                            'Diag cassaforte
                            DisplayTamper(255)
                          ElseIf (InfoDescIndex And &H40) > 0 Then
                            'Diag panico
                            myPar.DiagSos = True
                            DisplayPanic(255)
                            ' A panic with a non-zero PeriphIndex also marks that 1-based zone in
                            ' table 7. It paints the zone active directly, skipping the priority
                            ' check used for zone events; the panic flag itself is written on
                            ' myPar, not par1.
                            If (PeriphIndex > 0) Then
                              PeriphIndex -= 1
                              par1.TableStatus(7).tb(PeriphIndex) = True
                              lblZone_Array(PeriphIndex).BackColor = ColorTranslator.FromHtml(active)
                              lblZoneColor_Array(PeriphIndex) = ColorTranslator.FromHtml(active)
                            End If
                          ElseIf (InfoDescIndex And &H8) > 0 Then
                            'Diag jamming
                            DisplayDiag(2)
                          ElseIf (InfoDescIndex And &H10) > 0 Then
                            'Diag radio
                            DisplayDiag(4)
                          ElseIf (InfoDescIndex And &H20) > 0 Then
                            'Diag scheda GSM
                            DisplayDiag(1)
                          ElseIf (InfoDescIndex And &H80) > 0 Then
                            'Diag HN supervisore
                            DisplayDiag(2)
                          End If
                        Else
                          ' The non-active path keeps the same bit order but passes the cleared
                          ' values: DisplayBatt(0), DisplayAC(2), DisplayTamper(0) and
                          ' DisplayDiag(0). The &H8 and &H10 tests rely on a non-zero result
                          ' converting to True, which behaves like the > 0 form.
                          If (InfoDescIndex And 2) > 0 Then
                            'Diag batterie
                            DisplayBatt(0)
                          ElseIf (InfoDescIndex And 1) > 0 Then
                            'Diag alimentazione da rete elettrica
                            DisplayAC(2)
                          ElseIf ((InfoDescIndex And &H4) > 0) Then
                            'Diag cassaforte
                            DisplayTamper(0)
                          ElseIf (InfoDescIndex And &H40) > 0 Then
                            'Diag panico
                            myPar.DiagSos = False
                            DisplayPanic(0)
                            ' Clearing a panic paints the zone #9ACD32 directly, even if tables 6,
                            ' 5, 4 or 3 would give it another colour.
                            If (PeriphIndex > 0) Then
                              PeriphIndex -= 1
                              par1.TableStatus(7).tb(PeriphIndex) = False
                              lblZone_Array(PeriphIndex).BackColor = ColorTranslator.FromHtml("#9ACD32")
                              lblZoneColor_Array(PeriphIndex) = ColorTranslator.FromHtml("#9ACD32")
                            End If
                          ElseIf InfoDescIndex And &H8 Then
                            'Diag jamming
                            DisplayDiag(0)
                          ElseIf InfoDescIndex And &H10 Then
                            'Diag radio
                            DisplayDiag(0)
                          ElseIf (InfoDescIndex And &H20) > 0 Then
                            'Diag scheda GSM
                            DisplayDiag(0)
                          ElseIf (InfoDescIndex And &H80) > 0 Then
                            'Diag HN supervisore
                            DisplayDiag(0)
                          End If
                        End If
                      End If
                    End If
                    ' Each event consumes exactly 8 bytes, whether or not DecodeInfo accepted it.
                    memoryStart += 8
                  Next
                  memoryStart += sectionLen Mod 8
                Case "ZNst"
                  dynamicStatusString &= " ZNst:???"
                  ' ZNst zones: when the header's sixth byte is 8, the payload holds 8 status
                  ' tables of 8 bytes each, and each bit stands for one of 64 zones.
                  Dim i2 As Integer = 0
                  Dim i3 As Integer = 0
                  Dim temp_val As Integer = 1
                  If (section = 8) Then
                    ' Re-initialises the dynamic tables before the bitmaps are unpacked. The
                    ' unpacking below only ever writes True.
                    par1.InitDynamicStruct()
                    For i1 As Integer = 0 To section - 1
                      i2 = 0
                      i3 = 0

                      Do
                        temp_val = 1
                        crc = 0
                        Do
                          ' Bit mapping: in table i1, byte i3, bit crc sets tb(i3 * 8 + crc). For
                          ' example, byte &H05 at payload offset 7 * 8 + 2 = 58 sets zones 16 and
                          ' 18 of table 7. Clear bits write nothing.
                          If ((par1.memoDynamic(i3 + i1 * 8 + memoryStart) And temp_val) > 0) Then
                            par1.TableStatus(i1).tb(i2) = True
                          End If
                          temp_val *= 2
                          i2 += 1
                          crc += 1
                        Loop While crc <= 7
                        i3 += 1
                      Loop While i3 <= 7
                    Next
                  End If

                  For i4 As Integer = 0 To 63
                    lblZone_Array(i4).BackColor = ColorTranslator.FromHtml(notavailable)
                    lblZoneColor_Array(i4) = ColorTranslator.FromHtml(notavailable)
                  Next

                  ' All 64 zones are recoloured, even when the header byte is not 8 and the tables
                  ' were not reloaded. Every zone ends with one of the four priority colours, so
                  ' zones painted with the disabled colour by an earlier INMd section lose that
                  ' colour.
                  For i4 As Integer = 0 To 63
                    If (par1.TableStatus(6).tb(i4)) Then
                      lblZone_Array(i4).BackColor = ColorTranslator.FromHtml(excluded)
                      lblZoneColor_Array(i4) = ColorTranslator.FromHtml(excluded)
                    ElseIf (par1.TableStatus(7).tb(i4) Or par1.TableStatus(5).tb(i4)) Then
                      lblZone_Array(i4).BackColor = ColorTranslator.FromHtml(active)
                      lblZoneColor_Array(i4) = ColorTranslator.FromHtml(active)
                    ElseIf (par1.TableStatus(4).tb(i4) Or par1.TableStatus(3).tb(i4)) Then
                      lblZone_Array(i4).BackColor = ColorTranslator.FromHtml("#FFD700")
                      lblZoneColor_Array(i4) = ColorTranslator.FromHtml("#FFD700")
                    Else
                      lblZone_Array(i4).BackColor = ColorTranslator.FromHtml("#9ACD32")
                      lblZoneColor_Array(i4) = ColorTranslator.FromHtml("#9ACD32")
                    End If
                  Next

                  ' Advances by the declared length, not by a fixed 64, so the cursor stays
                  ' aligned whatever the payload size.
                  memoryStart += sectionLen

                Case "ARin"
                  ' Stato aree
                  dynamicStatusString &= " ARin:???"
                  ' ARin: only the first payload byte is read. All three areas are cleared first,
                  ' then each bit matching clsEnum.areaA, areaB or areaC turns its area on, so a
                  ' byte with none of those bits leaves every area off.
                  Dim tstatus As Byte = par1.memoDynamic(memoryStart)
                  par1.StatusAreaA = False
                  par1.StatusAreaB = False
                  par1.StatusAreaC = False
                  LabelA.BackColor = ColorTranslator.FromHtml("#9ACD32")
                  LabelB.BackColor = ColorTranslator.FromHtml("#9ACD32")
                  LabelC.BackColor = ColorTranslator.FromHtml("#9ACD32")
                  If ((tstatus And clsEnum.areaA) > 0) Then
                    LabelA.BackColor = ColorTranslator.FromHtml(active)
                    par1.StatusAreaA = True
                  End If
                  If ((tstatus And clsEnum.areaB) > 0) Then
                    LabelB.BackColor = ColorTranslator.FromHtml(active)
                    par1.StatusAreaB = True
                  End If
                  If ((tstatus And clsEnum.areaC) > 0) Then
                    LabelC.BackColor = ColorTranslator.FromHtml(active)
                    par1.StatusAreaC = True
                  End If
                  memoryStart += sectionLen

                Case "OTst"
                  'Notifica stato uscite
                  If (section > 0) Then
                    ' OTst outputs: the header's sixth byte gives the number of outputs. Each byte
                    ' is saved in StatusOutCopy, where 255 means on and anything else off, and the
                    ' result goes to ParDOWN.OutputStatus rather than par1.
                    For i1 As Integer = 0 To section - 1
                      StatusOutCopy(i1) = par1.memoDynamic(memoryStart + i1)
                      If (par1.memoDynamic(memoryStart + i1) = 255) Then
                        lblOutput_Array(i1).BackColor = ColorTranslator.FromHtml(active)
                        ParDOWN.OutputStatus(i1) = True
                      Else
                        lblOutput_Array(i1).BackColor = ColorTranslator.FromHtml("#9ACD32")
                        ParDOWN.OutputStatus(i1) = False
                      End If
                    Next
                  End If
                  memoryStart += sectionLen

                Case "SRin"
                  ' Nottifica stato sirene e relé
                  dynamicStatusString &= " SRin:???"
                  ' SRin: par1's enable flags and the three labels are reset to disabled first.
                  ' The enable bits are inverted: a clear bit in the first payload byte enables
                  ' that device, so a zero byte enables all three.
                  par1.EnabledSirInt = False
                  par1.EnabledSirExt = False
                  par1.EnabledRelay = False

                  SetThreadSafeProperty(lblSirIntAb, Function() lblSirIntAb.Text, "Disattivata")
                  SetThreadSafeProperty(lblSirExtAb, Function() lblSirExtAb.Text, "Disattivata")
                  SetThreadSafeProperty(lblRelAb, Function() lblRelAb.Text, "Disattivato")

                  If (section > 0) Then
                    If ((par1.memoDynamic(memoryStart) And clsEnum.sirenINTeneable) = 0) Then
                      SetThreadSafeProperty(lblSirIntAb, Function() lblSirIntAb.Text, "Abilitata")
                      ' In this method the ParDOWN enable flags are only ever set True and never
                      ' back to False, while par1's flags are only reset.
                      ParDOWN.EnabledSirInt = True
                    End If
                    If ((par1.memoDynamic(memoryStart) And clsEnum.sirenEXTeneable) = 0) Then
                      SetThreadSafeProperty(lblSirExtAb, Function() lblSirExtAb.Text, "Abilitata")
                      ParDOWN.EnabledSirExt = True
                    End If
                    If ((par1.memoDynamic(memoryStart) And clsEnum.relayINTeneable) = 0) Then
                      SetThreadSafeProperty(lblRelAb, Function() lblRelAb.Text, "Abilitato")
                      ParDOWN.EnabledRelay = True
                    End If
                  End If
                  memoryStart += sectionLen

                Case "ACst"
                  ' Segnalazione alimentazione rete
                  If (section > 0) Then
                    ' ACst, BTst, TPst and ALst each pass their first payload byte straight to the
                    ' matching display routine, but only when the header's sixth byte is non-zero.
                    dynamicStatusString &= " Rete:"
                    DisplayAC(par1.memoDynamic(memoryStart))
                  End If

                  memoryStart += sectionLen

                Case "BTst"
                  ' Segnalazione stato batteria
                  If (section > 0) Then
                    dynamicStatusString &= " Batteria:"
                    DisplayBatt(par1.memoDynamic(memoryStart))
                  End If
                  memoryStart += sectionLen

                Case "TPst"
                  ' Segnalazione stato tamper
                  If (section > 0) Then
                    dynamicStatusString &= " Tamper:"
                    ' The tamper summary gets A when the byte is 255 and R otherwise.
                    If (par1.memoDynamic(memoryStart) = 255) Then
                      dynamicStatusString &= "A"
                    Else
                      dynamicStatusString &= "R"
                    End If
                    DisplayTamper(par1.memoDynamic(memoryStart))
                  End If
                  memoryStart += sectionLen

                Case "SYst"
                  ' Stato impianti
                  If (section > 0) Then
                    dynamicStatusString &= " Impianti:"
                    lblTA.BackColor = ColorTranslator.FromHtml("#9ACD32")
                    lblTB.BackColor = ColorTranslator.FromHtml("#9ACD32")
                    lblTC.BackColor = ColorTranslator.FromHtml("#9ACD32")
                    ' SYst: the top bit of each status byte is masked off, and only the value 3
                    ' counts as on, so &H83 and &H03 both light the label while &H02 does not.
                    ' Bytes 0-2 drive the three labels; the summary also reports byte 3 as D, and
                    ' four bytes are read whatever sectionLen says.
                    If (par1.memoDynamic(memoryStart) And &H7F) = &H3 Then
                      lblTA.BackColor = ColorTranslator.FromHtml(active)
                    End If
                    If (par1.memoDynamic(memoryStart + 1) And &H7F) = &H3 Then
                      lblTB.BackColor = ColorTranslator.FromHtml(active)
                    End If
                    If (par1.memoDynamic(memoryStart + 2) And &H7F) = &H3 Then
                      lblTC.BackColor = ColorTranslator.FromHtml(active)
                    End If

                    If (par1.memoDynamic(memoryStart) And &H7F) = &H3 Then
                      dynamicStatusString &= "A"
                    Else
                      dynamicStatusString &= "-"
                    End If
                    If (par1.memoDynamic(memoryStart + 1) And &H7F) = &H3 Then
                      dynamicStatusString &= "B"
                    Else
                      dynamicStatusString &= "-"
                    End If
                    If (par1.memoDynamic(memoryStart + 2) And &H7F) = &H3 Then
                      dynamicStatusString &= "C"
                    Else
                      dynamicStatusString &= "-"
                    End If
                    If (par1.memoDynamic(memoryStart + 3) And &H7F) = &H3 Then
                      dynamicStatusString &= "D"
                    Else
                      dynamicStatusString &= "-"
                    End If
                  End If
                  memoryStart += sectionLen

                Case "ALst"
                  ' Apertura leve verso l'interno...
                  If (section > 0) Then
                    DisplayDiag(par1.memoDynamic(memoryStart))
                  End If

                  memoryStart += sectionLen

                Case "INMd"
                  If (section > 0) Then
                    ' INMd: one mode byte per input. A mode of 0 paints the matching zone with the
                    ' disabled colour, and any other value leaves that zone's colour unchanged; a
                    ' later ZNst section or zone event repaints these labels.
                    For i1 As Integer = 0 To section - 1
                      par1.InputMode(i1) = par1.memoDynamic(memoryStart + i1)
                      If (par1.InputMode(i1) = 0) Then
                        lblZone_Array(i1).BackColor = ColorTranslator.FromHtml(disabled)
                        lblZoneColor_Array(i1) = ColorTranslator.FromHtml(disabled)
                      End If
                    Next
                  End If
                  memoryStart += sectionLen

                Case "M485"
                  ' M485 needs no presence check, because a zero count skips the loop. The
                  ' device-type list is stored first, then the scan-complete message is shown and
                  ' the list is passed to refreshListDevice.
                  For i1 As Integer = 0 To section - 1
                    par1.TypeDeviceOn485(i1) = par1.memoDynamic(memoryStart + i1)
                  Next
                  SetThreadSafeProperty(lblWarnScan, Function() lblWarnScan.Text, "Scansione linea RS-485 completata!")
                  refreshListDevice(par1.TypeDeviceOn485)
                  memoryStart += sectionLen

                Case Else
                  ' Sections with unrecognised names are skipped by their declared length.
                  memoryStart += sectionLen
              End Select
            Else
              memoryStart += sectionLen
            End If
          Else
            ret = False
            Exit Do
          End If
        Loop While memoryStart < memoryEnd

      Catch ex As Exception
        ' Any exception, such as an index past the end of memoDynamic caused by an oversized
        ' length, ends the walk with False. UI and table updates already made stay in place.
        ret = False
      End Try

      par1 = Nothing

      step_ret = step_ret

      Return ret
    End SyncLock
  End Function

#End Region ' Public function

End Class
