''' <summary>
''' The settings dialog: the key it creates, the ports it offers, saving and cancelling.
''' </summary>
<Collection("Drawer")>
Public Class Form2Tests
    ''' <summary>
    ''' This constructor stores no port, so each test that depends on the stored value sets it
    ''' itself.
    ''' </summary>
    Private ReadOnly drawer As DrawerFixture

    Public Sub New(drawer As DrawerFixture)
        Me.drawer = drawer
    End Sub

    <Fact>
    Public Sub WithoutKeyCreatesItWithCom1()
        ' With False, the delete doesn't throw if earlier tests already removed the key.
        Registry.LocalMachine.DeleteSubKeyTree("Software\Ixnotor\CashOpen", False)
        Using dialog As New Form2()
            dialog.Show()
            Assert.Equal("Comport noch nicht gesetzt", dialog.Controls("Label1").Text)
        End Using
        ' This is checked after the dialog is disposed, so merely showing the dialog must have
        ' written COM1.
        Assert.Equal("COM1", drawer.StoredPort())
    End Sub

    <Fact>
    Public Sub OffersStandInPort()
        Using dialog As New Form2()
            dialog.Show()
            ' Cast(Of String) throws if any item is not a String.
            Assert.Contains(DrawerFixture.Port, CType(dialog.Controls("cboPorts"), ComboBox).Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Public Sub SpeichernStoresChosenPort()
        ' Storing COM1 first means the final assertion passes only if saving overwrote it.
        drawer.StorePort("COM1")
        Using dialog As New Form2()
            dialog.Show()
            CType(dialog.Controls("cboPorts"), ComboBox).SelectedItem = DrawerFixture.Port
            CType(dialog.Controls("btnsave"), Button).PerformClick()
            Assert.Equal(DialogResult.OK, dialog.DialogResult)
        End Using
        Assert.Equal(DrawerFixture.Port, drawer.StoredPort())
    End Sub

    <Fact>
    Public Sub SpeichernWithoutSelectionStoresNothing()
        drawer.StorePort("COM1")
        Using dialog As New Form2()
            dialog.Show()
            ' No port is selected, so saving must show a message. DialogResult staying None and
            ' COM1 staying stored show that nothing was written.
            DrawerFixture.ConfirmMessage(Sub() CType(dialog.Controls("btnsave"), Button).PerformClick())
            Assert.Equal(DialogResult.None, dialog.DialogResult)
        End Using
        Assert.Equal("COM1", drawer.StoredPort())
    End Sub

    <Fact>
    Public Sub SpeichernCreatesKeyRemovedMeanwhile()
        Using dialog As New Form2()
            dialog.Show()
            ' This overload throws if the key is missing, so the key must exist after Show. The
            ' port stored at the end can only come from saving recreating the key.
            Registry.LocalMachine.DeleteSubKeyTree("Software\Ixnotor\CashOpen")
            CType(dialog.Controls("cboPorts"), ComboBox).SelectedItem = DrawerFixture.Port
            CType(dialog.Controls("btnsave"), Button).PerformClick()
        End Using
        Assert.Equal(DrawerFixture.Port, drawer.StoredPort())
    End Sub

    <Fact>
    Public Sub AbbrechenClosesAndStoresNothing()
        drawer.StorePort("COM1")
        ' There is no Using block because Abbrechen must dispose the dialog itself, which
        ' IsDisposed checks below.
        Dim dialog As New Form2()
        dialog.Show()
        CType(dialog.Controls("cboPorts"), ComboBox).SelectedItem = DrawerFixture.Port
        CType(dialog.Controls("btncancel"), Button).PerformClick()
        Assert.True(dialog.IsDisposed)
        Assert.Equal("COM1", drawer.StoredPort())
    End Sub
End Class
