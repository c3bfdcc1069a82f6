''' <summary>
''' About box. It shows the program's name, version, copyright and company from its assembly
''' (the same as My.Application.Info in the program, also when a test host made the form).
''' </summary>
Public NotInheritable Class AboutBox1

    Private ReadOnly info As New ApplicationServices.AssemblyInfo(GetType(AboutBox1).Assembly)

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Info über " + info.ProductName
        Me.LabelProductName.Text = info.ProductName
        Me.LabelVersion.Text = "Version " + info.Version.ToString
        Me.LabelCopyright.Text = info.Copyright
        Me.LabelCompanyName.Text = info.CompanyName
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
