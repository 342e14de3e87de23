''' <summary>
''' Drives a motor over a serial port by streaming repeated bytes whose bit pattern is picked on two
''' scroll bars, and sets the DTR and RTS lines from radio buttons. Load reads the comma-separated
''' focus.ini into the port-name button and the four radio labels, then starts the Outputer worker.
''' That worker opens SerialPort2 under that name and, while MotorON is set, writes 100-byte bursts
''' of curChr without end. The first scroll bar sets curChr and MotorON for continuous output. The
''' second sets curChrPulse, which the step buttons send in one to three bursts after checking a
''' direction radio.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Byte sent by the continuous output; set on the UI thread by the first scroll bar and read by
    ''' the worker on every pass.
    ''' </summary>
    Dim curChr As UInt16
    ''' <summary>
    ''' Byte sent by the step buttons, set by the second scroll bar.
    ''' </summary>
    Dim curChrPulse As UInt16
    ''' <summary>
    ''' Gates the worker's writes; set by the first scroll bar and cleared by Button13.
    ''' </summary>
    Dim MotorON As Boolean

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Open the file to Read
        Dim iniFile As Microsoft.VisualBasic.FileIO.TextFieldParser = New Microsoft.VisualBasic.FileIO.TextFieldParser("focus.ini")
        Dim iniRow As String()
        Dim iniField As String
        ' The index is never reset per row, so fields from all rows are numbered on from 1 in file
        ' order. Slot 0 stays empty, the array has room for six fields, and only slots 1 to 5 are
        ' shown.
        Dim iniList(6) As String
        Dim iniFieldIndex As Integer


        Using (iniFile)
            iniFile.TextFieldType = FileIO.FieldType.Delimited
            ' To process text file as Comma Separated
            iniFile.SetDelimiters(",")

            Do While Not iniFile.EndOfData
                Try
                    ' Read a row of fields
                    iniRow = iniFile.ReadFields()
                    For Each iniField In iniRow
                        iniFieldIndex += 1
                        iniList(iniFieldIndex) = iniField
                    Next
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' A malformed row shows its message and reading goes on with the next row;
                    ' none of that row's fields are stored.
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try
            Loop
        End Using

        ' close file
        Button5.Text = iniList(1)
        Focuser1.Text = iniList(2)
        Focuser2.Text = iniList(3)
        Focus_IN.Text = iniList(4)
        Focus_OUT.Text = iniList(5)
        ' This lets the worker thread read Button5 without a cross-thread exception.
        Control.CheckForIllegalCrossThreadCalls = False
        MotorON = False
        ' The worker takes the port name from Button5.Text, so it has to start after the labels
        ' above are set.
        Outputer.RunWorkerAsync()
    End Sub



    Private Sub HScrollBar1_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        Dim intVal As UInt16
        Dim pwm_val As UInt16


        intVal = HScrollBar1.Value
        ScrollVal.Text = "ScrollVal = " & Str(intVal)
        ' Value 0 only clears MotorON; the worker then stops writing but keeps the port open.
        If intVal = 0 Then
            Stats.Text = "Motor OFF"
            MotorON = False
        Else
            ' Each step of the bar clears one more low bit of the 7-bit mask: value 1 gives 255
            ' And 0x7F = 0x7F, 2 gives 0x1FE And 0x7F = 0x7E, 3 gives 0x3FC And 0x7F = 0x7C, and
            ' at 8 no bits are left.
            pwm_val = (255 << (intVal - 1)) And &H7F
            Stats.Text = "PWM Val = " & Str(pwm_val) & " (0x" & Hex(pwm_val) & ")"
            curChr = pwm_val
            MotorON = True
        End If
    End Sub

    Private Sub Stats_Click(sender As System.Object, e As System.EventArgs) Handles Stats.Click

    End Sub

    Private Sub Outputer_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Outputer.DoWork
        ' The port name is read once, when the worker starts; reloading the ini later relabels
        ' Button5 but does not reopen the port.
        SerialPort2.PortName = Button5.Text
        SerialPort2.Open()
        ' There is no exit or cancellation check; while MotorON is false the loop just goes round
        ' again without writing.
        While (True)
            If MotorON = True Then
                ' The display is trimmed so it shows only the latest bytes. It is updated on the UI
                ' thread, which owns it.
                Invoke(New MethodInvoker(Sub()
                                             If Len(OutString.Text) > 25 Then
                                                 OutString.Text = ""
                                             End If
                                             OutString.Text = OutString.Text + Chr(curChr)
                                         End Sub))
                ' Each pass sends 100 copies of the current byte, so a scroll change takes effect
                ' on the next pass. Every value the mask allows is at most 0x7F, which is within
                ' ASCII, the default encoding of SerialPort.
                SerialPort2.Write(StrDup(100, Chr(curChr)))
            End If
        End While

    End Sub


    Private Sub ScrollVal_Click(sender As System.Object, e As System.EventArgs) Handles ScrollVal.Click

    End Sub

    Private Sub OutString_Click(sender As System.Object, e As System.EventArgs) Handles OutString.Click

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

    End Sub

    Private Sub Focuser1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Focuser1.CheckedChanged
        ' Unchecking fires this handler as well as checking, and it sets DTR low without reading
        ' Checked; Focuser2 sets it high.
        SerialPort2.DtrEnable = 0
    End Sub

    Private Sub Focuser2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Focuser2.CheckedChanged
        SerialPort2.DtrEnable = 1
    End Sub

    Private Sub Focus_OUT_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Focus_OUT.CheckedChanged
        ' Focus_OUT drives RTS low and Focus_IN drives it high, so the direction of a pulse is set
        ' by the RTS level.
        SerialPort2.RtsEnable = 0
    End Sub

    Private Sub Focus_IN_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Focus_IN.CheckedChanged
        SerialPort2.RtsEnable = 1
    End Sub

    ''' <summary>
    ''' Repeats the ini read from Load so the labels can be refreshed by hand.
    ''' </summary>
    Friend Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        ' Open the file to Read
        Dim iniFile As Microsoft.VisualBasic.FileIO.TextFieldParser = New Microsoft.VisualBasic.FileIO.TextFieldParser("focus.ini")
        Dim iniRow As String()
        Dim iniField As String
        Dim iniList(6) As String
        Dim iniFieldIndex As Integer


        Using (iniFile)
            iniFile.TextFieldType = FileIO.FieldType.Delimited
            ' To process text file as Comma Separated
            iniFile.SetDelimiters(",")

            Do While Not iniFile.EndOfData
                Try
                    ' Read a row of fields
                    iniRow = iniFile.ReadFields()
                    For Each iniField In iniRow
                        iniFieldIndex += 1
                        iniList(iniFieldIndex) = iniField
                    Next
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try
            Loop
        End Using

        ' close file
        Button5.Text = iniList(1)
        Focuser1.Text = iniList(2)
        Focuser2.Text = iniList(3)
        Focus_IN.Text = iniList(4)
        Focus_OUT.Text = iniList(5)
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Form2.Show()

    End Sub

    Private Sub HScrollBar2_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar2.Scroll
        Dim intVal As UInt16
        Dim pwm_val As UInt16

        ' Value 0 disables every step button, and each button also checks Value > 0 before it
        ' writes.
        If HScrollBar2.Value = 0 Then
            Button7.Enabled = False
            Button8.Enabled = False
            Button9.Enabled = False
            Button10.Enabled = False
            Button11.Enabled = False
            Button12.Enabled = False
        Else
            Button7.Enabled = True
            Button8.Enabled = True
            Button9.Enabled = True
            Button10.Enabled = True
            Button11.Enabled = True
            Button12.Enabled = True
        End If
        intVal = HScrollBar2.Value
        ' Same bit pattern as the first scroll bar, e.g. value 2 gives 0x7E; it is only stored
        ' here and sent when a step button is pressed.
        pwm_val = (255 << (intVal - 1)) And &H7F
        curChrPulse = pwm_val

    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        ' The direction radio is checked before writing, so its CheckedChanged handler sets RTS
        ' before the pulse goes out.
        Focus_OUT.Checked = True
        If (HScrollBar2.Value > 0) Then
            SerialPort2.Write(StrDup(100, Chr(curChrPulse)))
        End If
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        ' Setting Checked to the value it already has raises no CheckedChanged, so RTS is then
        ' left as it was last set.
        Focus_IN.Checked = True
        If (HScrollBar2.Value > 0) Then
            SerialPort2.Write(StrDup(100, Chr(curChrPulse)))
        End If
    End Sub

    ''' <summary>
    ''' Sends two 100-byte bursts in the IN direction; Button10 does the same in the OUT direction.
    ''' </summary>
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        Focus_IN.Checked = True
        If (HScrollBar2.Value > 0) Then
            SerialPort2.Write(StrDup(100, Chr(curChrPulse)))
        End If
        If (HScrollBar2.Value > 0) Then
            SerialPort2.Write(StrDup(100, Chr(curChrPulse)))
        End If
    End Sub

    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        Focus_OUT.Checked = True
        If (HScrollBar2.Value > 0) Then
            SerialPort2.Write(StrDup(100, Chr(curChrPulse)))
        End If
        If (HScrollBar2.Value > 0) Then
            SerialPort2.Write(StrDup(100, Chr(curChrPulse)))
        End If
    End Sub

    ''' <summary>
    ''' Sends three bursts in the IN direction; Button12 does the same in the OUT direction.
    ''' </summary>
    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        Focus_IN.Checked = True
        If (HScrollBar2.Value > 0) Then
            SerialPort2.Write(StrDup(100, Chr(curChrPulse)))
        End If
        If (HScrollBar2.Value > 0) Then
            SerialPort2.Write(StrDup(100, Chr(curChrPulse)))
        End If
        If (HScrollBar2.Value > 0) Then
            SerialPort2.Write(StrDup(100, Chr(curChrPulse)))
        End If

    End Sub

    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        Focus_OUT.Checked = True
        If (HScrollBar2.Value > 0) Then
            SerialPort2.Write(StrDup(100, Chr(curChrPulse)))
        End If
        If (HScrollBar2.Value > 0) Then
            SerialPort2.Write(StrDup(100, Chr(curChrPulse)))
        End If
        If (HScrollBar2.Value > 0) Then
            SerialPort2.Write(StrDup(100, Chr(curChrPulse)))
        End If
    End Sub

    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        ' Setting Value in code does not raise Scroll, so MotorON is cleared here directly and the
        ' ScrollVal and Stats labels keep their old text.
        HScrollBar1.Value = 0
        MotorON = False
    End Sub

End Class
