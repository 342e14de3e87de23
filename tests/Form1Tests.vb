Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' Joins the collection whose single MainWindow fixture xUnit builds once, so these tests run one
''' at a time against the same window, port and focus.ini.
''' </summary>
<Collection("Main window")>
Public Class Form1Tests
    Private ReadOnly Main As MainWindow
    Private ReadOnly Form As SerialFOCUS.Form1

    Public Sub New(main As MainWindow)
        Me.Main = main
        Form = main.Form
    End Sub

    ''' <summary>
    ''' Reads the five texts on the UI thread in the order of the focus.ini row, so the result
    ''' compares directly with an ini row.
    ''' </summary>
    Private Function Shown() As String
        Return Main.OnUi(Function() String.Join(",", Form.Button5.Text, Form.Focuser1.Text, Form.Focuser2.Text, Form.Focus_IN.Text, Form.Focus_OUT.Text))
    End Function

    <Fact>
    Public Sub StartShowsFocusIniAndOpensItsPort()
        Assert.Equal(Main.Ini, Shown())
        Assert.True(Form.SerialPort2.IsOpen)
    End Sub

    <Fact>
    Public Sub MalformedLineIsReportedAndTheOtherLinesCount()
        Try
            ' The second line has a stray character after a closing quote, so it cannot be parsed;
            ' the expected text below takes the port and first focuser from line one and the last
            ' three fields from line three.
            File.WriteAllText("focus.ini", "/dev/ttyS1,Uno" & vbLf & """Due""x,Tre" & vbLf & "Quattro,Cinque,Sei")
            ' BeginInvoke posts the click without waiting, because the handler stays in the
            ' message box until the test closes it and Invoke would block here.
            Form.BeginInvoke(New EventHandler(AddressOf Form.Button5_Click), Form.Button5, EventArgs.Empty)
            Dim box As Form = Nothing
            MainWindow.WaitFor(Function()
                                   box = Main.OnUi(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(open) open IsNot Form))
                                   Return box IsNot Nothing
                               End Function)
            ' Reads every private instance field of the box as a string, null where a field holds
            ' something else, to find the message text.
            Dim texts = box.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Select(Function(field) TryCast(field.GetValue(box), String))
            Assert.Contains(texts, Function(text) text IsNot Nothing AndAlso text.StartsWith("Line ") AndAlso text.EndsWith("is not valid and will be skipped."))
            Main.OnUi(Sub() box.Close())
            ' Polls, since the posted click finishes on the UI thread independently of this one.
            MainWindow.WaitFor(Function() Shown() = "/dev/ttyS1,Uno,Quattro,Cinque,Sei")
        Finally
            ' Restores the fixture's row so later tests start from the original port and labels.
            Main.Reload(Main.Ini)
        End Try
    End Sub

    <Fact>
    Public Sub SpeedBarSendsItsByteInBurstsOf100UntilZero()
        ' Records the thread of each OutString change, to prove the display is only updated on the
        ' UI thread.
        Dim shownOn As New Collections.Concurrent.ConcurrentBag(Of Integer)
        Dim shown As EventHandler = Sub() shownOn.Add(Threading.Thread.CurrentThread.ManagedThreadId)
        AddHandler Form.OutString.TextChanged, shown
        Main.Received()
        Main.Scroll(Form.HScrollBar1, 3)
        Threading.Thread.Sleep(300)
        Main.Scroll(Form.HScrollBar1, 0)
        Dim got = Main.Received()
        RemoveHandler Form.OutString.TextChanged, shown
        Assert.Equal({Main.OnUi(Function() Threading.Thread.CurrentThread.ManagedThreadId)}, shownOn.Distinct())
        ' At value 3 the byte &H7C is expected; whole bursts of 100 make its count a positive
        ' multiple of 100, and the sum check proves no other byte value went out.
        Assert.InRange(got(&H7C), 100, Integer.MaxValue)
        Assert.Equal(0, got(&H7C) Mod 100)
        Assert.Equal(got(&H7C), got.Sum())
        Assert.Equal(0, Main.Received().Sum())
    End Sub

    <Fact>
    Public Sub StopResetsTheSpeedBarAndEndsSending()
        Main.Scroll(Form.HScrollBar1, 1)
        Threading.Thread.Sleep(300)
        Main.OnUi(Sub() Form.Button13.PerformClick())
        ' At value 1 at least one burst of &H7F went out; after Button13 the bar is back at 0 and
        ' the line stays silent.
        Assert.InRange(Main.Received()(&H7F), 100, Integer.MaxValue)
        Assert.Equal(0, Main.OnUi(Function() Form.HScrollBar1.Value))
        Assert.Equal(0, Main.Received().Sum())
    End Sub

    <Fact>
    Public Sub DirectionRadiosSetRts()
        Main.OnUi(Sub() Form.Focus_IN.PerformClick())
        Assert.Equal(MainWindow.RTS, Main.ModemLines() And MainWindow.RTS)
        Main.OnUi(Sub() Form.Focus_OUT.PerformClick())
        Assert.Equal(0, Main.ModemLines() And MainWindow.RTS)
    End Sub

    <Fact>
    Public Sub FocuserRadiosSetDtr()
        Main.OnUi(Sub() Form.Focuser2.Checked = True)
        Assert.Equal(MainWindow.DTR, Main.ModemLines() And MainWindow.DTR)
        Main.OnUi(Sub() Form.Focuser1.Checked = True)
        Assert.Equal(0, Main.ModemLines() And MainWindow.DTR)
    End Sub

    <Fact>
    Public Sub PulseButtonsSendTheirCountInTheirDirection()
        Dim buttons = {Form.Button7, Form.Button8, Form.Button9, Form.Button10, Form.Button11, Form.Button12}
        Main.Scroll(Form.HScrollBar2, 0)
        Assert.DoesNotContain(True, Main.OnUi(Function() buttons.Select(Function(button) button.Enabled).ToArray()))
        Main.Scroll(Form.HScrollBar2, 2)
        ' Starting from FOCUS OUT means the first click must switch direction to pass.
        Main.OnUi(Sub() Form.Focus_OUT.Checked = True)
        Main.Received()
        ' Each tuple holds a button, its byte count, the radio it checks and the expected RTS bit;
        ' Button9, for example, sends 200 bytes of &H7E, checks FOCUS IN and raises RTS.
        For Each pulse In {(Form.Button7, 100, Form.Focus_IN, MainWindow.RTS), (Form.Button8, 100, Form.Focus_OUT, 0),
                           (Form.Button9, 200, Form.Focus_IN, MainWindow.RTS), (Form.Button10, 200, Form.Focus_OUT, 0),
                           (Form.Button11, 300, Form.Focus_IN, MainWindow.RTS), (Form.Button12, 300, Form.Focus_OUT, 0)}
            Main.OnUi(Sub() pulse.Item1.PerformClick())
            Dim got = Main.Received()
            Assert.Equal({pulse.Item2, pulse.Item2}, {got(&H7E), got.Sum()})
            Assert.True(Main.OnUi(Function() pulse.Item3.Checked))
            Assert.Equal(pulse.Item4, Main.ModemLines() And MainWindow.RTS)
        Next
    End Sub
End Class
