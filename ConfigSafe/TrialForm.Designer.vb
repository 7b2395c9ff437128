<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrialForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabTrialMessage = New System.Windows.Forms.Label
        Me.LnkProduct = New System.Windows.Forms.LinkLabel
        Me.LnkPurchase = New System.Windows.Forms.LinkLabel
        Me.LnkEmail = New System.Windows.Forms.LinkLabel
        Me.BtnContinue = New System.Windows.Forms.Button
        Me.BtnLeave = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabTrialMessage
        '
        Me.LabTrialMessage.Location = New System.Drawing.Point(12, 12)
        Me.LabTrialMessage.Name = "LabTrialMessage"
        Me.LabTrialMessage.Size = New System.Drawing.Size(400, 60)
        '
        'LnkProduct
        '
        Me.LnkProduct.Location = New System.Drawing.Point(12, 80)
        Me.LnkProduct.Name = "LnkProduct"
        Me.LnkProduct.Size = New System.Drawing.Size(400, 20)
        '
        'LnkPurchase
        '
        Me.LnkPurchase.Location = New System.Drawing.Point(12, 105)
        Me.LnkPurchase.Name = "LnkPurchase"
        Me.LnkPurchase.Size = New System.Drawing.Size(400, 20)
        '
        'LnkEmail
        '
        Me.LnkEmail.Location = New System.Drawing.Point(12, 130)
        Me.LnkEmail.Name = "LnkEmail"
        Me.LnkEmail.Size = New System.Drawing.Size(400, 20)
        '
        'BtnContinue
        '
        Me.BtnContinue.Location = New System.Drawing.Point(226, 165)
        Me.BtnContinue.Name = "BtnContinue"
        Me.BtnContinue.Size = New System.Drawing.Size(90, 25)
        Me.BtnContinue.Text = "Continue"
        '
        'BtnLeave
        '
        Me.BtnLeave.Location = New System.Drawing.Point(322, 165)
        Me.BtnLeave.Name = "BtnLeave"
        Me.BtnLeave.Size = New System.Drawing.Size(90, 25)
        Me.BtnLeave.Text = "Exit"
        '
        'TrialForm
        '
        Me.CancelButton = Me.BtnLeave
        Me.ClientSize = New System.Drawing.Size(424, 202)
        Me.Controls.Add(Me.LabTrialMessage)
        Me.Controls.Add(Me.LnkProduct)
        Me.Controls.Add(Me.LnkPurchase)
        Me.Controls.Add(Me.LnkEmail)
        Me.Controls.Add(Me.BtnContinue)
        Me.Controls.Add(Me.BtnLeave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TrialForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ConfigSafe Trial"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabTrialMessage As System.Windows.Forms.Label
    Friend WithEvents LnkProduct As System.Windows.Forms.LinkLabel
    Friend WithEvents LnkPurchase As System.Windows.Forms.LinkLabel
    Friend WithEvents LnkEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents BtnContinue As System.Windows.Forms.Button
    Friend WithEvents BtnLeave As System.Windows.Forms.Button

End Class
