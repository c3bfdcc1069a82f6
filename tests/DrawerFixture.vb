''' <summary>
''' For all tests: points Mono's registry at a new temporary folder and runs the cash drawer
''' stand-in (stubs/cashdrawer.sh) on Port.
''' </summary>
Public Class DrawerFixture
    Implements IDisposable

    Public Const Port As String = "/dev/ttyUSB77"
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly drawer As Process
    Private seen As Integer

    Public Sub New()
        Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", folder)
        File.Delete(Port)
        Dim script = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/cashdrawer.sh")
        drawer = Process.Start("bash", script & " " & Port & " " & Path.Combine(folder, "received.bin"))
        Dim until = DateTime.Now.AddSeconds(10)
        While Not File.Exists(Port) AndAlso DateTime.Now < until
            Threading.Thread.Sleep(100)
        End While
    End Sub

    ''' <summary>Waits until the stand-in has received count more bytes and returns all it got since the last call.</summary>
    Public Function Received(count As Integer) As String
        Dim bytes As Byte() = {}
        Dim until = DateTime.Now.AddSeconds(10)
        Do
            Threading.Thread.Sleep(200)
            bytes = File.ReadAllBytes(Path.Combine(folder, "received.bin"))
        Loop Until bytes.Length >= seen + count OrElse DateTime.Now > until
        Dim sent = System.Text.Encoding.ASCII.GetString(bytes, seen, bytes.Length - seen)
        seen = bytes.Length
        Return sent
    End Function

    Public Sub StorePort(port As String)
        Using key = Registry.LocalMachine.CreateSubKey("Software\Ixnotor\CashOpen")
            key.SetValue("Comport", port)
        End Using
    End Sub

    Public Function StoredPort() As Object
        Using key = Registry.LocalMachine.OpenSubKey("Software\Ixnotor\CashOpen")
            Return If(key Is Nothing, Nothing, key.GetValue("Comport"))
        End Using
    End Function

    ''' <summary>Runs action while xdotool waits for a message box and clicks its OK button; fails if none shows.</summary>
    Public Shared Sub ConfirmMessage(action As Action)
        Using click = Process.Start("timeout", "20 xdotool search --sync --onlyvisible --name ^OK$ mousemove --window %1 5 5 click 1")
            action()
            Assert.True(click.WaitForExit(30000))
            Assert.Equal(0, click.ExitCode)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        drawer.Kill()
        File.Delete(Port)
    End Sub
End Class

<CollectionDefinition("Drawer")>
Public Class DrawerCollection
    Implements ICollectionFixture(Of DrawerFixture)
End Class
