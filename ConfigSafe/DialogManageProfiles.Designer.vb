<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogManageProfiles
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogManageProfiles))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbPolicyDoc = New System.Windows.Forms.ComboBox()
        Me.BtnMngProStoreLoc = New System.Windows.Forms.Button()
        Me.TxtMngProMaxSnap = New System.Windows.Forms.TextBox()
        Me.TxtMngProStoreLoc = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AccessibleDescription = Nothing
        Me.TableLayoutPanel1.AccessibleName = Nothing
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.BackgroundImage = Nothing
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Font = Nothing
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'OK_Button
        '
        Me.OK_Button.AccessibleDescription = Nothing
        Me.OK_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.BackgroundImage = Nothing
        Me.OK_Button.Font = Nothing
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.AccessibleDescription = Nothing
        Me.Cancel_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.BackgroundImage = Nothing
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = Nothing
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'CmbPolicyDoc
        '
        Me.CmbPolicyDoc.AccessibleDescription = Nothing
        Me.CmbPolicyDoc.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbPolicyDoc, "CmbPolicyDoc")
        Me.CmbPolicyDoc.BackgroundImage = Nothing
        Me.CmbPolicyDoc.Font = Nothing
        Me.CmbPolicyDoc.FormattingEnabled = True
        Me.CmbPolicyDoc.Items.AddRange(New Object() {resources.GetString("CmbPolicyDoc.Items")})
        Me.CmbPolicyDoc.Name = "CmbPolicyDoc"
        '
        'BtnMngProStoreLoc
        '
        Me.BtnMngProStoreLoc.AccessibleDescription = Nothing
        Me.BtnMngProStoreLoc.AccessibleName = Nothing
        resources.ApplyResources(Me.BtnMngProStoreLoc, "BtnMngProStoreLoc")
        Me.BtnMngProStoreLoc.BackgroundImage = Nothing
        Me.BtnMngProStoreLoc.Font = Nothing
        Me.BtnMngProStoreLoc.ForeColor = System.Drawing.Color.Black
        Me.BtnMngProStoreLoc.Name = "BtnMngProStoreLoc"
        Me.BtnMngProStoreLoc.UseVisualStyleBackColor = True
        '
        'TxtMngProMaxSnap
        '
        Me.TxtMngProMaxSnap.AccessibleDescription = Nothing
        Me.TxtMngProMaxSnap.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtMngProMaxSnap, "TxtMngProMaxSnap")
        Me.TxtMngProMaxSnap.BackgroundImage = Nothing
        Me.TxtMngProMaxSnap.Font = Nothing
        Me.TxtMngProMaxSnap.Name = "TxtMngProMaxSnap"
        '
        'TxtMngProStoreLoc
        '
        Me.TxtMngProStoreLoc.AccessibleDescription = Nothing
        Me.TxtMngProStoreLoc.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtMngProStoreLoc, "TxtMngProStoreLoc")
        Me.TxtMngProStoreLoc.BackgroundImage = Nothing
        Me.TxtMngProStoreLoc.Font = Nothing
        Me.TxtMngProStoreLoc.Name = "TxtMngProStoreLoc"
        '
        'FolderBrowserDialog1
        '
        resources.ApplyResources(Me.FolderBrowserDialog1, "FolderBrowserDialog1")
        '
        'DialogManageProfiles
        '
        Me.AcceptButton = Me.OK_Button
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtMngProStoreLoc)
        Me.Controls.Add(Me.TxtMngProMaxSnap)
        Me.Controls.Add(Me.BtnMngProStoreLoc)
        Me.Controls.Add(Me.CmbPolicyDoc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = Nothing
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogManageProfiles"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbPolicyDoc As System.Windows.Forms.ComboBox
    Friend WithEvents BtnMngProStoreLoc As System.Windows.Forms.Button
    Friend WithEvents TxtMngProMaxSnap As System.Windows.Forms.TextBox
    Friend WithEvents TxtMngProStoreLoc As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

End Class
