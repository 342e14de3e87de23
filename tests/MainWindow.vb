Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Xunit

''' <summary>
''' The one main window of a test run (its worker never ends), started as the program starts it,
''' from a focus.ini that names one end of a pty pair; the bytes that reach the other end are
''' counted by value. DTR and RTS are read from the stubs/modemlines library, which the test
''' command preloads.
''' </summary>
Public Class MainWindow
    Implements IDisposable

    Public Const DTR As Integer = 2
    Public Const RTS As Integer = 4
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "serialfocus-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Ini As String = Folder & "/port,Primo,Secondo,Dentro,Fuori"
    Public Form As SerialFOCUS.Form1
    Private ReadOnly Line As Process
    Private ReadOnly Counts(255) As Integer
    Private LastByte As DateTime
    Private ReadOnly PortFd As Integer

    ' __Internal looks the names up in the whole process, where the preloaded ioctl comes first.
    Declare Function open Lib "__Internal" (path As String, flags As Integer) As Integer
    Declare Function ioctl Lib "__Internal" (fd As Integer, request As ULong, ByRef bits As Integer) As Integer

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Line = Process.Start("socat", "PTY,link=" & Folder & "/port,raw,echo=0 PTY,link=" & Folder & "/far,raw,echo=0")
        WaitFor(Function() File.Exists(Folder & "/port") AndAlso File.Exists(Folder & "/far"))
        File.WriteAllText(Path.Combine(Folder, "focus.ini"), Ini)
        Environment.CurrentDirectory = Folder
        Dim reader As New Thread(AddressOf Count) With {.IsBackground = True}
        reader.Start()
        Dim ui As New Thread(Sub()
                                 Form = SerialFOCUS.My.MyProject.Forms.Form1
                                 Application.Run(Form)
                             End Sub) With {.IsBackground = True}
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        WaitFor(Function() Form IsNot Nothing AndAlso Form.SerialPort2.IsOpen)
        PortFd = open(Folder & "/port", 2)
    End Sub

    Private Sub Count()
        Using far As New FileStream(Folder & "/far", FileMode.Open, FileAccess.Read)
            Dim buffer(8191) As Byte
            Dim got = far.Read(buffer, 0, buffer.Length)
            Do While got > 0
                SyncLock Counts
                    For i = 0 To got - 1
                        Counts(buffer(i)) += 1
                    Next
                    LastByte = DateTime.Now
                End SyncLock
                got = far.Read(buffer, 0, buffer.Length)
            Loop
        End Using
    End Sub

    Public Shared Sub WaitFor(done As Func(Of Boolean))
        Dim deadline = DateTime.Now.AddSeconds(20)
        Do Until done()
            If DateTime.Now > deadline Then Throw New TimeoutException()
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Once the line has been quiet for 0.3 s, the count of each byte value received since the
    ''' last call.
    ''' </summary>
    Public Function Received() As Integer()
        Thread.Sleep(300)
        WaitFor(Function() DateTime.Now - LastByte > TimeSpan.FromMilliseconds(300))
        SyncLock Counts
            Dim got = CType(Counts.Clone(), Integer())
            Array.Clear(Counts, 0, Counts.Length)
            Return got
        End SyncLock
    End Function

    Public Function ModemLines() As Integer
        Dim bits As Integer
        Assert.Equal(0, ioctl(PortFd, &H5415UL, bits))
        Return bits
    End Function

    Public Sub OnUi(action As Action)
        Form.Invoke(action)
    End Sub

    Public Function OnUi(Of T)(read As Func(Of T)) As T
        Return CType(Form.Invoke(read), T)
    End Function

    ''' <summary>Moves a speed bar as a user does: its value changes, then its Scroll event.</summary>
    Public Sub Scroll(bar As ScrollBar, value As Integer)
        OnUi(Sub()
                 bar.Value = value
                 GetType(ScrollBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {New ScrollEventArgs(ScrollEventType.ThumbPosition, value)})
             End Sub)
    End Sub

    ''' <summary>Writes focus.ini and has the main window re-read it.</summary>
    Public Sub Reload(text As String)
        File.WriteAllText("focus.ini", text)
        OnUi(Sub() Form.Button5_Click(Form.Button5, EventArgs.Empty))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Line.Kill()
        Directory.Delete(Folder, True)
    End Sub
End Class

<CollectionDefinition("Main window")>
Public Class MainWindowCollection
    Implements ICollectionFixture(Of MainWindow)
End Class
