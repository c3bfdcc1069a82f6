''' <summary>
''' The main window, its about box and the command line, against the cash drawer stand-in.
''' </summary>
<Collection("Drawer")>
Public Class Form1Tests
    Private ReadOnly drawer As DrawerFixture
    Private ReadOnly program As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Schubladenoeffner.exe")

    Public Sub New(drawer As DrawerFixture)
        Me.drawer = drawer
        ' xUnit builds a new instance for each test, so this runs before every test. Tests that
        ' store the absent /dev/ttyUSB99 therefore don't pass it on to later tests.
        drawer.StorePort(DrawerFixture.Port)
    End Sub

    <Fact>
    Public Sub StartShowsStoredPort()
        Using form As New Form1()
            form.Show()
            Assert.Equal(DrawerFixture.Port, form.Controls("Label1").Text)
        End Using
    End Sub

    <Theory>
    <InlineData("Button1", "O")>
    <InlineData("Button4", ChrW(27) & "5")>
    Public Sub ButtonOpensDrawer(button As String, command As String)
        Using form As New Form1()
            form.Show()
            CType(form.Controls(button), Button).PerformClick()
            ' Received waits for command.Length new bytes and returns only what arrived since its
            ' previous call. "O" waits for one byte and ChrW(27) & "5" for two.
            Assert.Equal(command, drawer.Received(command.Length))
        End Using
    End Sub

    <Theory>
    <InlineData("Button1")>
    <InlineData("Button4")>
    Public Sub ButtonWithAbsentPortShowsMessage(button As String)
        ' The fixture never creates this device, so the click can only pass if a message box
        ' appears for ConfirmMessage to click.
        drawer.StorePort("/dev/ttyUSB99")
        Using form As New Form1()
            form.Show()
            DrawerFixture.ConfirmMessage(Sub() CType(form.Controls(button), Button).PerformClick())
        End Using
    End Sub

    <Theory>
    <InlineData("cd1", "O")>
    <InlineData("cd2", ChrW(27) & "5")>
    Public Sub ArgumentOpensDrawerAndEnds(argument As String, command As String)
        ' The child process inherits MONO_REGISTRY_PATH, so it reads the port stored in the
        ' fixture's temporary registry.
        Using run = Process.Start("mono", program & " " & argument)
            Assert.True(run.WaitForExit(60000))
            Assert.Equal(0, run.ExitCode)
        End Using
        Assert.Equal(command, drawer.Received(command.Length))
    End Sub

    <Theory>
    <InlineData("cd1")>
    <InlineData("cd2")>
    Public Sub ArgumentWithAbsentPortShowsMessageAndEnds(argument As String)
        drawer.StorePort("/dev/ttyUSB99")
        Dim run As Process = Nothing
        ' The process starts inside the action, so xdotool is already searching when the box
        ' appears. run is set in the lambda and read only after ConfirmMessage returns.
        DrawerFixture.ConfirmMessage(Sub() run = Process.Start("mono", program & " " & argument))
        Assert.True(run.WaitForExit(60000))
    End Sub

    <Fact>
    Public Sub AboutBoxShowsProductAndVersion()
        Using box As New AboutBox1()
            box.Show()
            Assert.Equal("Ixnotor Kassenschubladen Öffner", box.Controls("LabelProductName").Text)
            ' The expected version is read from Form1's assembly, the same one AboutBox1 reads, so
            ' the check holds whatever version the build stamps.
            Assert.Equal("Version " & GetType(Form1).Assembly.GetName().Version.ToString(), box.Controls("LabelVersion").Text)
        End Using
    End Sub
End Class
