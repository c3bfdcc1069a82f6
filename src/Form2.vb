''' <summary>
''' Lets the user pick the COM port saved as the Comport value that Form1 reads. On load it makes
''' sure the CashOpen key exists, writing COM1 as a default when it has to create the key. It then
''' shows the stored port and lists the ports present now. Saving writes the chosen name and closes
''' the dialog with OK. Registry writes under LocalMachine need write access, and every failure is
''' only shown in a message box.
''' </summary>
Public Class Form2

    Private WithEvents mSP As New System.IO.Ports.SerialPort

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim myKey As Microsoft.Win32.RegistryKey
        Dim port As String

        myKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Ixnotor\CashOpen")

        If myKey Is Nothing Then            ' SOFTWARE LOCALMASCHINE NICHT GEFUNDEN
            Try

                ' Write access to Software is needed to create the subkey. If it is refused, the
                ' exception goes to the Catch below and no value is seeded.
                myKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)

                ' CreateSubKey builds both nested levels in one call. The returned handle is
                ' closed at once, and the key is reopened writable to seed the default.
                myKey.CreateSubKey("Ixnotor\CashOpen").Close()
                myKey.Close()

                myKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Ixnotor\CashOpen", True)
                myKey.SetValue("Comport", "COM1")
                Label1.Text = "Comport noch nicht gesetzt"

            Catch ex As Exception
                MessageBox.Show("Ex: " + ex.ToString + "Text: " + ex.Message)
            End Try
        Else
            ' ES GIBT zwar den Schlüssel
            Try

                ' GetValue returns Nothing for a missing value, and concatenating Nothing leaves
                ' only the label prefix.
                port = myKey.GetValue("Comport") ' LESEN UM FEHLER ZU ERKENNEN

                Label1.Text = "Aktuell ausgewählt: " + port

            Catch ex As Exception
                MessageBox.Show("Ex: " + ex.ToString + "Text: " + ex.Message)

            End Try
        End If

        If myKey IsNot Nothing Then myKey.Close()

        ' Only ports present now are listed, and none is preselected, so the stored port must be
        ' picked again before saving.
        cboPorts.Items.AddRange(IO.Ports.SerialPort.GetPortNames())


    End Sub


    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Close()
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click

        Dim myKey As Microsoft.Win32.RegistryKey
        ' Without a selection nothing is written, and the dialog stays open.
        If cboPorts.SelectedItem Is Nothing Then
            MessageBox.Show("Bitte COM PORT auswählen")
            Return
        End If
        Try
            ' Creates the key again if it is missing; without write access the exception is shown.
            myKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Ixnotor\CashOpen")
            myKey.SetValue("Comport", cboPorts.SelectedItem)
            myKey.Close()
        Catch ex As Exception
            MessageBox.Show("Ex: " + ex.ToString + "Text: " + ex.Message)
            Return
        End Try
        ' This becomes the result of Form1's ShowDialog. Cancel closes the dialog plainly, which
        ' yields Cancel instead.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub cboPorts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPorts.SelectedIndexChanged
        ' The label shows the pick before it is saved, so it can differ from the stored value
        ' until Save succeeds.
        Label1.Text = cboPorts.SelectedItem
    End Sub
End Class
