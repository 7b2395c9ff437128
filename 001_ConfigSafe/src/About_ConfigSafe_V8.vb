''' <summary>
''' About box: the product name and version of this program, and OK.
''' </summary>
Public Class About_ConfigSafe_V8

    Private Sub About_ConfigSafe_V8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.ProductName
        LabProductName.Text = My.Application.Info.ProductName
        LabVersion.Text = "Version " & My.Application.Info.Version.ToString(3)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
