''' <summary>
''' Opens a cash drawer by sending a short command over a serial port whose name is stored in the
''' Comport value of the CashOpen key under LocalMachine\Software. Every send path reads that key,
''' opens SerialPort1, writes, and closes the port again, so the port is held only for a single
''' write. Because each button reads the key on every click, a port saved in Form2 is used on the
''' next click. Started with the argument cd1 or cd2, the form sends the matching command on load
''' and then ends the program.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' End stops the process at once, without the normal form closing sequence.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        End
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim myKey As Microsoft.Win32.RegistryKey

        ' The key is opened read-only, and this returns Nothing until the key has been created,
        ' which is the case handled below.
        myKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Ixnotor\CashOpen")

        If myKey Is Nothing Then
            MsgBox("Bitte Anwendung erst Konfigurieren - COM PORT ANGEBEN")
        Else


            SerialPort1.PortName = myKey.GetValue("Comport")
            Try
                SerialPort1.Open()
                ' Write(String) sends the text through the port's Encoding, which this handler
                ' leaves at its current setting.
                SerialPort1.Write(ChrW(79)) ' Kassendchublade öffnen
                SerialPort1.Close()
            Catch ex As Exception
                MessageBox.Show("COM PORT Fehler: " + ex.Message)
            End Try
        End If

        ' The key stays open through the send, so it is closed here, but only when opening it
        ' succeeded.
        If myKey IsNot Nothing Then myKey.Close()

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form2.ShowDialog()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        AboutBox1.ShowDialog()

    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim myKey As Microsoft.Win32.RegistryKey

        myKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Ixnotor\CashOpen")

        If myKey Is Nothing Then
            MsgBox("Bitte Anwendung erst Konfigurieren - COM PORT ANGEBEN")
        Else

            Label1.Text = myKey.GetValue("Comport")
            SerialPort1.PortName = myKey.GetValue("Comport")
            myKey.Close()


            ' Command() returns the whole argument string, so only exactly cd1 matches. End then
            ' exits even if the send failed, so the form is never shown in this mode.
            If Command() = "cd1" Then
                Try
                    SerialPort1.Open()
                    SerialPort1.Write(ChrW(79)) ' Kassendchublade öffnen
                    SerialPort1.Close()
                Catch ex As Exception
                    MessageBox.Show("COM PORT Fehler: " + ex.Message)
                End Try
                End
            End If
            If Command() = "cd2" Then
                Try
                    SerialPort1.Open()
                    ' This is the two-character command. Unlike Button4, it sets no Encoding, so
                    ' the port's current one is used.
                    SerialPort1.Write(ChrW(27) + ChrW(53)) ' CD2 Kassendchublade öffnen
                    SerialPort1.Close()
                Catch ex As Exception
                    MessageBox.Show("COM PORT Fehler: " + ex.Message)
                End Try
                End
            End If

        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Dim myKey As Microsoft.Win32.RegistryKey

        myKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Ixnotor\CashOpen")

        If myKey Is Nothing Then
            MsgBox("Bitte Anwendung erst Konfigurieren - COM PORT ANGEBEN !!!!")
        Else

            SerialPort1.PortName = myKey.GetValue("Comport")
            ' ASCII maps each character to one byte, so the two characters go out as two bytes.
            SerialPort1.Encoding = System.Text.Encoding.ASCII
            Try
                SerialPort1.Open()

                SerialPort1.Write(ChrW(27) + ChrW(53)) ' CD2 Kassendchublade öffnen

                SerialPort1.Close()
            Catch ex As Exception
                MessageBox.Show("COM PORT Fehler: " + ex.Message)
            End Try
        End If

        If myKey IsNot Nothing Then myKey.Close()
    End Sub
End Class
