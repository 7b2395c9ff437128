<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogSnapshotProperties
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogSnapshotProperties))
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.LstSnapshotList = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtMngSnpName = New System.Windows.Forms.TextBox
        Me.TxtMngSnpDesc = New System.Windows.Forms.TextBox
        Me.TxtMngSnpLocation = New System.Windows.Forms.TextBox
        Me.TxtMngSnpCreatioTime = New System.Windows.Forms.TextBox
        Me.TxtMngSnpRestoreTime = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'LstSnapshotList
        '
        Me.LstSnapshotList.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LstSnapshotList.FormattingEnabled = True
        resources.ApplyResources(Me.LstSnapshotList, "LstSnapshotList")
        Me.LstSnapshotList.Name = "LstSnapshotList"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'TxtMngSnpName
        '
        resources.ApplyResources(Me.TxtMngSnpName, "TxtMngSnpName")
        Me.TxtMngSnpName.Name = "TxtMngSnpName"
        Me.TxtMngSnpName.ReadOnly = True
        '
        'TxtMngSnpDesc
        '
        resources.ApplyResources(Me.TxtMngSnpDesc, "TxtMngSnpDesc")
        Me.TxtMngSnpDesc.Name = "TxtMngSnpDesc"
        Me.TxtMngSnpDesc.ReadOnly = True
        '
        'TxtMngSnpLocation
        '
        resources.ApplyResources(Me.TxtMngSnpLocation, "TxtMngSnpLocation")
        Me.TxtMngSnpLocation.Name = "TxtMngSnpLocation"
        Me.TxtMngSnpLocation.ReadOnly = True
        '
        'TxtMngSnpCreatioTime
        '
        resources.ApplyResources(Me.TxtMngSnpCreatioTime, "TxtMngSnpCreatioTime")
        Me.TxtMngSnpCreatioTime.Name = "TxtMngSnpCreatioTime"
        Me.TxtMngSnpCreatioTime.ReadOnly = True
        '
        'TxtMngSnpRestoreTime
        '
        resources.ApplyResources(Me.TxtMngSnpRestoreTime, "TxtMngSnpRestoreTime")
        Me.TxtMngSnpRestoreTime.Name = "TxtMngSnpRestoreTime"
        Me.TxtMngSnpRestoreTime.ReadOnly = True
        '
        'DialogSnapshotProperties
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Controls.Add(Me.TxtMngSnpRestoreTime)
        Me.Controls.Add(Me.TxtMngSnpCreatioTime)
        Me.Controls.Add(Me.TxtMngSnpLocation)
        Me.Controls.Add(Me.TxtMngSnpDesc)
        Me.Controls.Add(Me.TxtMngSnpName)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LstSnapshotList)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogSnapshotProperties"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LstSnapshotList As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtMngSnpName As System.Windows.Forms.TextBox
    Friend WithEvents TxtMngSnpDesc As System.Windows.Forms.TextBox
    Friend WithEvents TxtMngSnpLocation As System.Windows.Forms.TextBox
    Friend WithEvents TxtMngSnpCreatioTime As System.Windows.Forms.TextBox
    Friend WithEvents TxtMngSnpRestoreTime As System.Windows.Forms.TextBox

End Class
