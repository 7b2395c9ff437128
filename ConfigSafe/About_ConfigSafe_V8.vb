''' <summary>
''' About box: the product name and version of this program, and OK.
''' </summary>
Public Class About_ConfigSafe_V8

    Private Sub About_ConfigSafe_V8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim info As New ApplicationServices.AssemblyInfo(GetType(About_ConfigSafe_V8).Assembly)
        Me.Text = "About " & info.ProductName
        LabProductName.Text = info.ProductName
        LabVersion.Text = "Version " & info.Version.ToString(3)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
