Imports System.IO
Imports Xunit

<Collection("Main window")>
Public Class Form2Tests
    Private ReadOnly Main As MainWindow

    Public Sub New(main As MainWindow)
        Me.Main = main
    End Sub

    <Fact>
    Public Sub SetupSavesFocusIniAndTheMainWindowShowsIt()
        Dim form = Main.Form
        Try
            ' Button6 opens the setup window, reached below through its default instance.
            Main.OnUi(Sub() form.Button6.PerformClick())
            Dim setup = Main.OnUi(Function() SerialFOCUS.My.MyProject.Forms.Form2)
            ' Its fields start from the fixture's row.
            Assert.Equal(Main.Ini, Main.OnUi(Function() String.Join(",", setup.TextBox1.Text, setup.TextBox2.Text, setup.TextBox3.Text, setup.TextBox4.Text, setup.TextBox5.Text)))
            Main.OnUi(Sub()
                          setup.TextBox1.Text = "/dev/ttyUSB1"
                          setup.TextBox2.Text = "Rifrattore"
                          ' Saving writes the row, makes the main window re-read it and closes the
                          ' setup window.
                          setup.Button1.PerformClick()
                      End Sub)
            ' Only the first two fields were edited, so the other three keep the fixture's values.
            Assert.Equal("/dev/ttyUSB1,Rifrattore,Secondo,Dentro,Fuori", File.ReadAllText("focus.ini"))
            Assert.Equal({"/dev/ttyUSB1", "Rifrattore"}, Main.OnUi(Function() {form.Button5.Text, form.Focuser1.Text}))
            Assert.True(setup.IsDisposed)
        Finally
            ' Restores the fixture's row and the main window's labels for later tests.
            Main.Reload(Main.Ini)
        End Try
    End Sub
End Class
