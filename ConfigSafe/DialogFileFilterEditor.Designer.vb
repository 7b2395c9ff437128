<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogFileFilterEditor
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogFileFilterEditor))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.GrpFileType = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblSourceList = New System.Windows.Forms.Label
        Me.BtnClearFileFilter = New System.Windows.Forms.Button
        Me.BtnAddToFileFilters = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnRemoveItem = New System.Windows.Forms.Button
        Me.btnMoveToFileFilter = New System.Windows.Forms.Button
        Me.TxtFilterName = New System.Windows.Forms.TextBox
        Me.LstFileType = New System.Windows.Forms.ListBox
        Me.BtnFindItemFieleType = New System.Windows.Forms.Button
        Me.LstFileFilters = New System.Windows.Forms.ListBox
        Me.RdoOthers = New System.Windows.Forms.RadioButton
        Me.RdoAll = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.FolderName = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GrpFileType.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'GrpFileType
        '
        Me.GrpFileType.Controls.Add(Me.Label1)
        Me.GrpFileType.Controls.Add(Me.LblSourceList)
        Me.GrpFileType.Controls.Add(Me.BtnClearFileFilter)
        Me.GrpFileType.Controls.Add(Me.BtnAddToFileFilters)
        Me.GrpFileType.Controls.Add(Me.BtnRemoveItem)
        Me.GrpFileType.Controls.Add(Me.btnMoveToFileFilter)
        Me.GrpFileType.Controls.Add(Me.TxtFilterName)
        Me.GrpFileType.Controls.Add(Me.LstFileType)
        Me.GrpFileType.Controls.Add(Me.BtnFindItemFieleType)
        Me.GrpFileType.Controls.Add(Me.LstFileFilters)
        Me.GrpFileType.ForeColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.GrpFileType, "GrpFileType")
        Me.GrpFileType.Name = "GrpFileType"
        Me.GrpFileType.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'LblSourceList
        '
        resources.ApplyResources(Me.LblSourceList, "LblSourceList")
        Me.LblSourceList.Name = "LblSourceList"
        '
        'BtnClearFileFilter
        '
        Me.BtnClearFileFilter.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.BtnClearFileFilter, "BtnClearFileFilter")
        Me.BtnClearFileFilter.Name = "BtnClearFileFilter"
        Me.BtnClearFileFilter.UseVisualStyleBackColor = True
        '
        'BtnAddToFileFilters
        '
        resources.ApplyResources(Me.BtnAddToFileFilters, "BtnAddToFileFilters")
        Me.BtnAddToFileFilters.ForeColor = System.Drawing.Color.Black
        Me.BtnAddToFileFilters.ImageList = Me.ImageList1
        Me.BtnAddToFileFilters.Name = "BtnAddToFileFilters"
        Me.BtnAddToFileFilters.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "ARW08RT.ICO")
        Me.ImageList1.Images.SetKeyName(1, "ARW01RT.ICO")
        Me.ImageList1.Images.SetKeyName(2, "ARW02RT.ICO")
        Me.ImageList1.Images.SetKeyName(3, "ARW03UP.ICO")
        Me.ImageList1.Images.SetKeyName(4, "ARW04RT.ICO")
        Me.ImageList1.Images.SetKeyName(5, "ARW06RT.ICO")
        Me.ImageList1.Images.SetKeyName(6, "ARW07RT.ICO")
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.BtnRemoveItem, "BtnRemoveItem")
        Me.BtnRemoveItem.Name = "BtnRemoveItem"
        Me.BtnRemoveItem.UseVisualStyleBackColor = True
        '
        'btnMoveToFileFilter
        '
        resources.ApplyResources(Me.btnMoveToFileFilter, "btnMoveToFileFilter")
        Me.btnMoveToFileFilter.ForeColor = System.Drawing.Color.Black
        Me.btnMoveToFileFilter.ImageList = Me.ImageList1
        Me.btnMoveToFileFilter.Name = "btnMoveToFileFilter"
        Me.btnMoveToFileFilter.UseVisualStyleBackColor = True
        '
        'TxtFilterName
        '
        Me.TxtFilterName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TxtFilterName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TxtFilterName.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TxtFilterName, "TxtFilterName")
        Me.TxtFilterName.Name = "TxtFilterName"
        '
        'LstFileType
        '
        Me.LstFileType.FormattingEnabled = True
        Me.LstFileType.Items.AddRange(New Object() {resources.GetString("LstFileType.Items"), resources.GetString("LstFileType.Items1"), resources.GetString("LstFileType.Items2"), resources.GetString("LstFileType.Items3"), resources.GetString("LstFileType.Items4"), resources.GetString("LstFileType.Items5"), resources.GetString("LstFileType.Items6"), resources.GetString("LstFileType.Items7"), resources.GetString("LstFileType.Items8"), resources.GetString("LstFileType.Items9"), resources.GetString("LstFileType.Items10"), resources.GetString("LstFileType.Items11"), resources.GetString("LstFileType.Items12"), resources.GetString("LstFileType.Items13"), resources.GetString("LstFileType.Items14"), resources.GetString("LstFileType.Items15"), resources.GetString("LstFileType.Items16"), resources.GetString("LstFileType.Items17"), resources.GetString("LstFileType.Items18"), resources.GetString("LstFileType.Items19"), resources.GetString("LstFileType.Items20"), resources.GetString("LstFileType.Items21"), resources.GetString("LstFileType.Items22"), resources.GetString("LstFileType.Items23"), resources.GetString("LstFileType.Items24"), resources.GetString("LstFileType.Items25"), resources.GetString("LstFileType.Items26"), resources.GetString("LstFileType.Items27"), resources.GetString("LstFileType.Items28"), resources.GetString("LstFileType.Items29"), resources.GetString("LstFileType.Items30"), resources.GetString("LstFileType.Items31"), resources.GetString("LstFileType.Items32"), resources.GetString("LstFileType.Items33"), resources.GetString("LstFileType.Items34"), resources.GetString("LstFileType.Items35"), resources.GetString("LstFileType.Items36"), resources.GetString("LstFileType.Items37"), resources.GetString("LstFileType.Items38"), resources.GetString("LstFileType.Items39")})
        resources.ApplyResources(Me.LstFileType, "LstFileType")
        Me.LstFileType.Name = "LstFileType"
        Me.LstFileType.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.LstFileType.Sorted = True
        '
        'BtnFindItemFieleType
        '
        Me.BtnFindItemFieleType.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.BtnFindItemFieleType, "BtnFindItemFieleType")
        Me.BtnFindItemFieleType.Name = "BtnFindItemFieleType"
        Me.BtnFindItemFieleType.UseVisualStyleBackColor = True
        '
        'LstFileFilters
        '
        Me.LstFileFilters.FormattingEnabled = True
        resources.ApplyResources(Me.LstFileFilters, "LstFileFilters")
        Me.LstFileFilters.Name = "LstFileFilters"
        Me.LstFileFilters.Sorted = True
        '
        'RdoOthers
        '
        resources.ApplyResources(Me.RdoOthers, "RdoOthers")
        Me.RdoOthers.Name = "RdoOthers"
        Me.RdoOthers.TabStop = True
        Me.RdoOthers.UseVisualStyleBackColor = True
        '
        'RdoAll
        '
        resources.ApplyResources(Me.RdoAll, "RdoAll")
        Me.RdoAll.Name = "RdoAll"
        Me.RdoAll.TabStop = True
        Me.RdoAll.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.RdoAll)
        Me.Panel1.Controls.Add(Me.RdoOthers)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'FolderName
        '
        Me.FolderName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FolderName.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.FolderName, "FolderName")
        Me.FolderName.Name = "FolderName"
        '
        'DialogFileFilterEditor
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Controls.Add(Me.FolderName)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GrpFileType)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogFileFilterEditor"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GrpFileType.ResumeLayout(False)
        Me.GrpFileType.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GrpFileType As System.Windows.Forms.GroupBox
    Friend WithEvents BtnAddToFileFilters As System.Windows.Forms.Button
    Friend WithEvents TxtFilterName As System.Windows.Forms.TextBox
    Friend WithEvents btnMoveToFileFilter As System.Windows.Forms.Button
    Friend WithEvents BtnClearFileFilter As System.Windows.Forms.Button
    Friend WithEvents BtnRemoveItem As System.Windows.Forms.Button
    Friend WithEvents LstFileType As System.Windows.Forms.ListBox
    Friend WithEvents LstFileFilters As System.Windows.Forms.ListBox
    Friend WithEvents BtnFindItemFieleType As System.Windows.Forms.Button
    Friend WithEvents RdoOthers As System.Windows.Forms.RadioButton
    Friend WithEvents RdoAll As System.Windows.Forms.RadioButton
    Friend WithEvents LblSourceList As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FolderName As System.Windows.Forms.Label

End Class
