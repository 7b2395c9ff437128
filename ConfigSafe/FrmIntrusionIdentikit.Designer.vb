<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIntrusionIdentikit
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントをクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim LblViewRegistrySnapshot As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIntrusionIdentikit))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TxtSnapshotTime = New System.Windows.Forms.TextBox
        Me.TxtSnapshotName = New System.Windows.Forms.TextBox
        Me.LstSnapshotTime = New System.Windows.Forms.ListBox
        Me.LstSnapshotList = New System.Windows.Forms.ListBox
        Me.TabControl4 = New System.Windows.Forms.TabControl
        Me.View_Registry = New System.Windows.Forms.TabPage
        Me.LstViewRegistryElemrnts = New System.Windows.Forms.ListBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.LblRegPath = New System.Windows.Forms.Label
        Me.TxtViewRegistrySnapshot = New System.Windows.Forms.TextBox
        Me.TxtRegPath = New System.Windows.Forms.TextBox
        Me.ViewRegistryTree = New System.Windows.Forms.TreeView
        Me.LblViewRegValueSet = New System.Windows.Forms.Label
        Me.LblViewRegPermissionList = New System.Windows.Forms.Label
        Me.ListViewPermissionList = New System.Windows.Forms.ListView
        Me.ColaccessRight = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColPermissionName = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ListViewValueSet = New System.Windows.Forms.ListView
        Me.ColValueName = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColValueData = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Compare_Registries = New System.Windows.Forms.TabPage
        Me.BtnSysRptCompare = New System.Windows.Forms.Button
        Me.GrpElementGroup = New System.Windows.Forms.GroupBox
        Me.RadFileFolder = New System.Windows.Forms.RadioButton
        Me.RadQuickWatch = New System.Windows.Forms.RadioButton
        Me.RadRegstry = New System.Windows.Forms.RadioButton
        Me.LblNextSnapshot = New System.Windows.Forms.Label
        Me.LblBaseSnapshot = New System.Windows.Forms.Label
        Me.BtnSysRpeCompareHivePath = New System.Windows.Forms.Button
        Me.TxtSysRpeComparegetHive = New System.Windows.Forms.TextBox
        Me.LstDifferences = New System.Windows.Forms.ListBox
        Me.TreeViewSysRptCompare = New System.Windows.Forms.TreeView
        Me.CmbSysRpeCompare = New System.Windows.Forms.ComboBox
        Me.TxtStatus = New System.Windows.Forms.TextBox
        Me.LabStatus = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripTakeSystemSnapshot = New System.Windows.Forms.ToolStripButton
        Me.ToolStripRestoreSystemSnapshot = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSchedule = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripMenuItemScheduleSnapshots = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemDeleteSnapshotSchedule = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSetting = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripMenuItemManageSnapshots = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemManageProfiles = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripPolicyEditor = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.CSHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        LblViewRegistrySnapshot = New System.Windows.Forms.Label
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.View_Registry.SuspendLayout()
        Me.Compare_Registries.SuspendLayout()
        Me.GrpElementGroup.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblViewRegistrySnapshot
        '
        LblViewRegistrySnapshot.AccessibleDescription = Nothing
        LblViewRegistrySnapshot.AccessibleName = Nothing
        resources.ApplyResources(LblViewRegistrySnapshot, "LblViewRegistrySnapshot")
        LblViewRegistrySnapshot.Font = Nothing
        LblViewRegistrySnapshot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        LblViewRegistrySnapshot.Name = "LblViewRegistrySnapshot"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.AccessibleDescription = Nothing
        Me.SplitContainer1.AccessibleName = Nothing
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.BackgroundImage = Nothing
        Me.SplitContainer1.Font = Nothing
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AccessibleDescription = Nothing
        Me.SplitContainer1.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Black
        Me.SplitContainer1.Panel1.BackgroundImage = Nothing
        Me.SplitContainer1.Panel1.Controls.Add(Me.TxtSnapshotTime)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TxtSnapshotName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LstSnapshotTime)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LstSnapshotList)
        Me.SplitContainer1.Panel1.Font = Nothing
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AccessibleDescription = Nothing
        Me.SplitContainer1.Panel2.AccessibleName = Nothing
        resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Black
        Me.SplitContainer1.Panel2.BackgroundImage = Nothing
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TxtStatus)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabStatus)
        Me.SplitContainer1.Panel2.Font = Nothing
        '
        'TxtSnapshotTime
        '
        Me.TxtSnapshotTime.AccessibleDescription = Nothing
        Me.TxtSnapshotTime.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtSnapshotTime, "TxtSnapshotTime")
        Me.TxtSnapshotTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtSnapshotTime.BackgroundImage = Nothing
        Me.TxtSnapshotTime.Font = Nothing
        Me.TxtSnapshotTime.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TxtSnapshotTime.Name = "TxtSnapshotTime"
        '
        'TxtSnapshotName
        '
        Me.TxtSnapshotName.AccessibleDescription = Nothing
        Me.TxtSnapshotName.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtSnapshotName, "TxtSnapshotName")
        Me.TxtSnapshotName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtSnapshotName.BackgroundImage = Nothing
        Me.TxtSnapshotName.Font = Nothing
        Me.TxtSnapshotName.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TxtSnapshotName.Name = "TxtSnapshotName"
        '
        'LstSnapshotTime
        '
        Me.LstSnapshotTime.AccessibleDescription = Nothing
        Me.LstSnapshotTime.AccessibleName = Nothing
        resources.ApplyResources(Me.LstSnapshotTime, "LstSnapshotTime")
        Me.LstSnapshotTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LstSnapshotTime.BackgroundImage = Nothing
        Me.LstSnapshotTime.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LstSnapshotTime.FormattingEnabled = True
        Me.LstSnapshotTime.Name = "LstSnapshotTime"
        '
        'LstSnapshotList
        '
        Me.LstSnapshotList.AccessibleDescription = Nothing
        Me.LstSnapshotList.AccessibleName = Nothing
        resources.ApplyResources(Me.LstSnapshotList, "LstSnapshotList")
        Me.LstSnapshotList.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LstSnapshotList.BackgroundImage = Nothing
        Me.LstSnapshotList.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LstSnapshotList.FormattingEnabled = True
        Me.LstSnapshotList.Name = "LstSnapshotList"
        '
        'TabControl4
        '
        Me.TabControl4.AccessibleDescription = Nothing
        Me.TabControl4.AccessibleName = Nothing
        resources.ApplyResources(Me.TabControl4, "TabControl4")
        Me.TabControl4.BackgroundImage = Nothing
        Me.TabControl4.Controls.Add(Me.View_Registry)
        Me.TabControl4.Controls.Add(Me.Compare_Registries)
        Me.TabControl4.Font = Nothing
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        '
        'View_Registry
        '
        Me.View_Registry.AccessibleDescription = Nothing
        Me.View_Registry.AccessibleName = Nothing
        resources.ApplyResources(Me.View_Registry, "View_Registry")
        Me.View_Registry.BackColor = System.Drawing.Color.Gainsboro
        Me.View_Registry.BackgroundImage = Nothing
        Me.View_Registry.Controls.Add(Me.LstViewRegistryElemrnts)
        Me.View_Registry.Controls.Add(Me.TextBox6)
        Me.View_Registry.Controls.Add(Me.LblRegPath)
        Me.View_Registry.Controls.Add(LblViewRegistrySnapshot)
        Me.View_Registry.Controls.Add(Me.TxtViewRegistrySnapshot)
        Me.View_Registry.Controls.Add(Me.TxtRegPath)
        Me.View_Registry.Controls.Add(Me.ViewRegistryTree)
        Me.View_Registry.Controls.Add(Me.LblViewRegValueSet)
        Me.View_Registry.Controls.Add(Me.LblViewRegPermissionList)
        Me.View_Registry.Controls.Add(Me.ListViewPermissionList)
        Me.View_Registry.Controls.Add(Me.ListViewValueSet)
        Me.View_Registry.Font = Nothing
        Me.View_Registry.Name = "View_Registry"
        '
        'LstViewRegistryElemrnts
        '
        Me.LstViewRegistryElemrnts.AccessibleDescription = Nothing
        Me.LstViewRegistryElemrnts.AccessibleName = Nothing
        resources.ApplyResources(Me.LstViewRegistryElemrnts, "LstViewRegistryElemrnts")
        Me.LstViewRegistryElemrnts.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LstViewRegistryElemrnts.BackgroundImage = Nothing
        Me.LstViewRegistryElemrnts.Font = Nothing
        Me.LstViewRegistryElemrnts.FormattingEnabled = True
        Me.LstViewRegistryElemrnts.Name = "LstViewRegistryElemrnts"
        '
        'TextBox6
        '
        Me.TextBox6.AccessibleDescription = Nothing
        Me.TextBox6.AccessibleName = Nothing
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.BackColor = System.Drawing.Color.Gainsboro
        Me.TextBox6.BackgroundImage = Nothing
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Font = Nothing
        Me.TextBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox6.Name = "TextBox6"
        '
        'LblRegPath
        '
        Me.LblRegPath.AccessibleDescription = Nothing
        Me.LblRegPath.AccessibleName = Nothing
        resources.ApplyResources(Me.LblRegPath, "LblRegPath")
        Me.LblRegPath.Font = Nothing
        Me.LblRegPath.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblRegPath.Name = "LblRegPath"
        '
        'TxtViewRegistrySnapshot
        '
        Me.TxtViewRegistrySnapshot.AccessibleDescription = Nothing
        Me.TxtViewRegistrySnapshot.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtViewRegistrySnapshot, "TxtViewRegistrySnapshot")
        Me.TxtViewRegistrySnapshot.BackgroundImage = Nothing
        Me.TxtViewRegistrySnapshot.Font = Nothing
        Me.TxtViewRegistrySnapshot.Name = "TxtViewRegistrySnapshot"
        '
        'TxtRegPath
        '
        Me.TxtRegPath.AccessibleDescription = Nothing
        Me.TxtRegPath.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtRegPath, "TxtRegPath")
        Me.TxtRegPath.BackgroundImage = Nothing
        Me.TxtRegPath.Font = Nothing
        Me.TxtRegPath.Name = "TxtRegPath"
        '
        'ViewRegistryTree
        '
        Me.ViewRegistryTree.AccessibleDescription = Nothing
        Me.ViewRegistryTree.AccessibleName = Nothing
        resources.ApplyResources(Me.ViewRegistryTree, "ViewRegistryTree")
        Me.ViewRegistryTree.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ViewRegistryTree.BackgroundImage = Nothing
        Me.ViewRegistryTree.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ViewRegistryTree.Font = Nothing
        Me.ViewRegistryTree.Name = "ViewRegistryTree"
        '
        'LblViewRegValueSet
        '
        Me.LblViewRegValueSet.AccessibleDescription = Nothing
        Me.LblViewRegValueSet.AccessibleName = Nothing
        resources.ApplyResources(Me.LblViewRegValueSet, "LblViewRegValueSet")
        Me.LblViewRegValueSet.Font = Nothing
        Me.LblViewRegValueSet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblViewRegValueSet.Name = "LblViewRegValueSet"
        '
        'LblViewRegPermissionList
        '
        Me.LblViewRegPermissionList.AccessibleDescription = Nothing
        Me.LblViewRegPermissionList.AccessibleName = Nothing
        resources.ApplyResources(Me.LblViewRegPermissionList, "LblViewRegPermissionList")
        Me.LblViewRegPermissionList.Font = Nothing
        Me.LblViewRegPermissionList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblViewRegPermissionList.Name = "LblViewRegPermissionList"
        '
        'ListViewPermissionList
        '
        Me.ListViewPermissionList.AccessibleDescription = Nothing
        Me.ListViewPermissionList.AccessibleName = Nothing
        resources.ApplyResources(Me.ListViewPermissionList, "ListViewPermissionList")
        Me.ListViewPermissionList.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListViewPermissionList.BackgroundImage = Nothing
        Me.ListViewPermissionList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColaccessRight, Me.ColPermissionName})
        Me.ListViewPermissionList.Font = Nothing
        Me.ListViewPermissionList.Name = "ListViewPermissionList"
        Me.ListViewPermissionList.UseCompatibleStateImageBehavior = False
        Me.ListViewPermissionList.View = System.Windows.Forms.View.Details
        '
        'ColaccessRight
        '
        resources.ApplyResources(Me.ColaccessRight, "ColaccessRight")
        '
        'ColPermissionName
        '
        resources.ApplyResources(Me.ColPermissionName, "ColPermissionName")
        '
        'ListViewValueSet
        '
        Me.ListViewValueSet.AccessibleDescription = Nothing
        Me.ListViewValueSet.AccessibleName = Nothing
        resources.ApplyResources(Me.ListViewValueSet, "ListViewValueSet")
        Me.ListViewValueSet.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListViewValueSet.BackgroundImage = Nothing
        Me.ListViewValueSet.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColValueName, Me.ColValueData})
        Me.ListViewValueSet.Font = Nothing
        Me.ListViewValueSet.Name = "ListViewValueSet"
        Me.ListViewValueSet.UseCompatibleStateImageBehavior = False
        Me.ListViewValueSet.View = System.Windows.Forms.View.Details
        '
        'ColValueName
        '
        resources.ApplyResources(Me.ColValueName, "ColValueName")
        '
        'ColValueData
        '
        resources.ApplyResources(Me.ColValueData, "ColValueData")
        '
        'Compare_Registries
        '
        Me.Compare_Registries.AccessibleDescription = Nothing
        Me.Compare_Registries.AccessibleName = Nothing
        resources.ApplyResources(Me.Compare_Registries, "Compare_Registries")
        Me.Compare_Registries.BackColor = System.Drawing.Color.LightGray
        Me.Compare_Registries.BackgroundImage = Nothing
        Me.Compare_Registries.Controls.Add(Me.BtnSysRptCompare)
        Me.Compare_Registries.Controls.Add(Me.GrpElementGroup)
        Me.Compare_Registries.Controls.Add(Me.LblNextSnapshot)
        Me.Compare_Registries.Controls.Add(Me.LblBaseSnapshot)
        Me.Compare_Registries.Controls.Add(Me.BtnSysRpeCompareHivePath)
        Me.Compare_Registries.Controls.Add(Me.TxtSysRpeComparegetHive)
        Me.Compare_Registries.Controls.Add(Me.LstDifferences)
        Me.Compare_Registries.Controls.Add(Me.TreeViewSysRptCompare)
        Me.Compare_Registries.Controls.Add(Me.CmbSysRpeCompare)
        Me.Compare_Registries.Font = Nothing
        Me.Compare_Registries.Name = "Compare_Registries"
        '
        'BtnSysRptCompare
        '
        Me.BtnSysRptCompare.AccessibleDescription = Nothing
        Me.BtnSysRptCompare.AccessibleName = Nothing
        resources.ApplyResources(Me.BtnSysRptCompare, "BtnSysRptCompare")
        Me.BtnSysRptCompare.BackColor = System.Drawing.Color.LightGray
        Me.BtnSysRptCompare.BackgroundImage = Nothing
        Me.BtnSysRptCompare.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnSysRptCompare.FlatAppearance.MouseDownBackColor = System.Drawing.Color.LightGray
        Me.BtnSysRptCompare.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.BtnSysRptCompare.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnSysRptCompare.Name = "BtnSysRptCompare"
        Me.BtnSysRptCompare.UseVisualStyleBackColor = False
        '
        'GrpElementGroup
        '
        Me.GrpElementGroup.AccessibleDescription = Nothing
        Me.GrpElementGroup.AccessibleName = Nothing
        resources.ApplyResources(Me.GrpElementGroup, "GrpElementGroup")
        Me.GrpElementGroup.BackgroundImage = Nothing
        Me.GrpElementGroup.Controls.Add(Me.RadFileFolder)
        Me.GrpElementGroup.Controls.Add(Me.RadQuickWatch)
        Me.GrpElementGroup.Controls.Add(Me.RadRegstry)
        Me.GrpElementGroup.Font = Nothing
        Me.GrpElementGroup.Name = "GrpElementGroup"
        Me.GrpElementGroup.TabStop = False
        '
        'RadFileFolder
        '
        Me.RadFileFolder.AccessibleDescription = Nothing
        Me.RadFileFolder.AccessibleName = Nothing
        resources.ApplyResources(Me.RadFileFolder, "RadFileFolder")
        Me.RadFileFolder.BackgroundImage = Nothing
        Me.RadFileFolder.Font = Nothing
        Me.RadFileFolder.Name = "RadFileFolder"
        Me.RadFileFolder.TabStop = True
        Me.RadFileFolder.UseVisualStyleBackColor = True
        '
        'RadQuickWatch
        '
        Me.RadQuickWatch.AccessibleDescription = Nothing
        Me.RadQuickWatch.AccessibleName = Nothing
        resources.ApplyResources(Me.RadQuickWatch, "RadQuickWatch")
        Me.RadQuickWatch.BackgroundImage = Nothing
        Me.RadQuickWatch.Font = Nothing
        Me.RadQuickWatch.Name = "RadQuickWatch"
        Me.RadQuickWatch.TabStop = True
        Me.RadQuickWatch.UseVisualStyleBackColor = True
        '
        'RadRegstry
        '
        Me.RadRegstry.AccessibleDescription = Nothing
        Me.RadRegstry.AccessibleName = Nothing
        resources.ApplyResources(Me.RadRegstry, "RadRegstry")
        Me.RadRegstry.BackgroundImage = Nothing
        Me.RadRegstry.Font = Nothing
        Me.RadRegstry.Name = "RadRegstry"
        Me.RadRegstry.TabStop = True
        Me.RadRegstry.UseVisualStyleBackColor = True
        '
        'LblNextSnapshot
        '
        Me.LblNextSnapshot.AccessibleDescription = Nothing
        Me.LblNextSnapshot.AccessibleName = Nothing
        resources.ApplyResources(Me.LblNextSnapshot, "LblNextSnapshot")
        Me.LblNextSnapshot.Font = Nothing
        Me.LblNextSnapshot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblNextSnapshot.Name = "LblNextSnapshot"
        '
        'LblBaseSnapshot
        '
        Me.LblBaseSnapshot.AccessibleDescription = Nothing
        Me.LblBaseSnapshot.AccessibleName = Nothing
        resources.ApplyResources(Me.LblBaseSnapshot, "LblBaseSnapshot")
        Me.LblBaseSnapshot.Font = Nothing
        Me.LblBaseSnapshot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblBaseSnapshot.Name = "LblBaseSnapshot"
        '
        'BtnSysRpeCompareHivePath
        '
        Me.BtnSysRpeCompareHivePath.AccessibleDescription = Nothing
        Me.BtnSysRpeCompareHivePath.AccessibleName = Nothing
        resources.ApplyResources(Me.BtnSysRpeCompareHivePath, "BtnSysRpeCompareHivePath")
        Me.BtnSysRpeCompareHivePath.BackgroundImage = Nothing
        Me.BtnSysRpeCompareHivePath.Font = Nothing
        Me.BtnSysRpeCompareHivePath.Name = "BtnSysRpeCompareHivePath"
        Me.BtnSysRpeCompareHivePath.UseVisualStyleBackColor = True
        '
        'TxtSysRpeComparegetHive
        '
        Me.TxtSysRpeComparegetHive.AccessibleDescription = Nothing
        Me.TxtSysRpeComparegetHive.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtSysRpeComparegetHive, "TxtSysRpeComparegetHive")
        Me.TxtSysRpeComparegetHive.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtSysRpeComparegetHive.BackgroundImage = Nothing
        Me.TxtSysRpeComparegetHive.Font = Nothing
        Me.TxtSysRpeComparegetHive.Name = "TxtSysRpeComparegetHive"
        Me.TxtSysRpeComparegetHive.ReadOnly = True
        '
        'LstDifferences
        '
        Me.LstDifferences.AccessibleDescription = Nothing
        Me.LstDifferences.AccessibleName = Nothing
        resources.ApplyResources(Me.LstDifferences, "LstDifferences")
        Me.LstDifferences.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LstDifferences.BackgroundImage = Nothing
        Me.LstDifferences.DisplayMember = "realHiddenFN"
        Me.LstDifferences.Font = Nothing
        Me.LstDifferences.Name = "LstDifferences"
        Me.LstDifferences.ValueMember = "realHiddenFN"
        '
        'TreeViewSysRptCompare
        '
        Me.TreeViewSysRptCompare.AccessibleDescription = Nothing
        Me.TreeViewSysRptCompare.AccessibleName = Nothing
        resources.ApplyResources(Me.TreeViewSysRptCompare, "TreeViewSysRptCompare")
        Me.TreeViewSysRptCompare.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TreeViewSysRptCompare.BackgroundImage = Nothing
        Me.TreeViewSysRptCompare.CheckBoxes = True
        Me.TreeViewSysRptCompare.Font = Nothing
        Me.TreeViewSysRptCompare.Name = "TreeViewSysRptCompare"
        '
        'CmbSysRpeCompare
        '
        Me.CmbSysRpeCompare.AccessibleDescription = Nothing
        Me.CmbSysRpeCompare.AccessibleName = Nothing
        resources.ApplyResources(Me.CmbSysRpeCompare, "CmbSysRpeCompare")
        Me.CmbSysRpeCompare.BackColor = System.Drawing.Color.White
        Me.CmbSysRpeCompare.BackgroundImage = Nothing
        Me.CmbSysRpeCompare.Font = Nothing
        Me.CmbSysRpeCompare.FormattingEnabled = True
        Me.CmbSysRpeCompare.Name = "CmbSysRpeCompare"
        '
        'TxtStatus
        '
        Me.TxtStatus.AccessibleDescription = Nothing
        Me.TxtStatus.AccessibleName = Nothing
        resources.ApplyResources(Me.TxtStatus, "TxtStatus")
        Me.TxtStatus.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TxtStatus.BackgroundImage = Nothing
        Me.TxtStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtStatus.Name = "TxtStatus"
        Me.TxtStatus.ReadOnly = True
        '
        'LabStatus
        '
        Me.LabStatus.AccessibleDescription = Nothing
        Me.LabStatus.AccessibleName = Nothing
        resources.ApplyResources(Me.LabStatus, "LabStatus")
        Me.LabStatus.ForeColor = System.Drawing.Color.White
        Me.LabStatus.Name = "LabStatus"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AccessibleDescription = Nothing
        Me.ToolStrip1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.BackgroundImage = Nothing
        Me.ToolStrip1.Font = Nothing
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(48, 48)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTakeSystemSnapshot, Me.ToolStripRestoreSystemSnapshot, Me.ToolStripButton2, Me.ToolStripSchedule, Me.ToolStripSetting, Me.ToolStripPolicyEditor, Me.ToolStripDropDownButton1})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripTakeSystemSnapshot
        '
        Me.ToolStripTakeSystemSnapshot.AccessibleDescription = Nothing
        Me.ToolStripTakeSystemSnapshot.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripTakeSystemSnapshot, "ToolStripTakeSystemSnapshot")
        Me.ToolStripTakeSystemSnapshot.BackgroundImage = Nothing
        Me.ToolStripTakeSystemSnapshot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripTakeSystemSnapshot.Name = "ToolStripTakeSystemSnapshot"
        '
        'ToolStripRestoreSystemSnapshot
        '
        Me.ToolStripRestoreSystemSnapshot.AccessibleDescription = Nothing
        Me.ToolStripRestoreSystemSnapshot.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripRestoreSystemSnapshot, "ToolStripRestoreSystemSnapshot")
        Me.ToolStripRestoreSystemSnapshot.BackgroundImage = Nothing
        Me.ToolStripRestoreSystemSnapshot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripRestoreSystemSnapshot.Name = "ToolStripRestoreSystemSnapshot"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AccessibleDescription = Nothing
        Me.ToolStripButton2.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripButton2, "ToolStripButton2")
        Me.ToolStripButton2.BackgroundImage = Nothing
        Me.ToolStripButton2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripButton2.Name = "ToolStripButton2"
        '
        'ToolStripSchedule
        '
        Me.ToolStripSchedule.AccessibleDescription = Nothing
        Me.ToolStripSchedule.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSchedule, "ToolStripSchedule")
        Me.ToolStripSchedule.BackgroundImage = Nothing
        Me.ToolStripSchedule.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemScheduleSnapshots, Me.ToolStripMenuItemDeleteSnapshotSchedule})
        Me.ToolStripSchedule.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripSchedule.Name = "ToolStripSchedule"
        '
        'ToolStripMenuItemScheduleSnapshots
        '
        Me.ToolStripMenuItemScheduleSnapshots.AccessibleDescription = Nothing
        Me.ToolStripMenuItemScheduleSnapshots.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripMenuItemScheduleSnapshots, "ToolStripMenuItemScheduleSnapshots")
        Me.ToolStripMenuItemScheduleSnapshots.BackgroundImage = Nothing
        Me.ToolStripMenuItemScheduleSnapshots.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripMenuItemScheduleSnapshots.Name = "ToolStripMenuItemScheduleSnapshots"
        Me.ToolStripMenuItemScheduleSnapshots.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripMenuItemDeleteSnapshotSchedule
        '
        Me.ToolStripMenuItemDeleteSnapshotSchedule.AccessibleDescription = Nothing
        Me.ToolStripMenuItemDeleteSnapshotSchedule.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripMenuItemDeleteSnapshotSchedule, "ToolStripMenuItemDeleteSnapshotSchedule")
        Me.ToolStripMenuItemDeleteSnapshotSchedule.BackgroundImage = Nothing
        Me.ToolStripMenuItemDeleteSnapshotSchedule.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripMenuItemDeleteSnapshotSchedule.Name = "ToolStripMenuItemDeleteSnapshotSchedule"
        Me.ToolStripMenuItemDeleteSnapshotSchedule.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSetting
        '
        Me.ToolStripSetting.AccessibleDescription = Nothing
        Me.ToolStripSetting.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSetting, "ToolStripSetting")
        Me.ToolStripSetting.BackgroundImage = Nothing
        Me.ToolStripSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemManageSnapshots, Me.ToolStripMenuItemManageProfiles})
        Me.ToolStripSetting.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripSetting.Name = "ToolStripSetting"
        '
        'ToolStripMenuItemManageSnapshots
        '
        Me.ToolStripMenuItemManageSnapshots.AccessibleDescription = Nothing
        Me.ToolStripMenuItemManageSnapshots.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripMenuItemManageSnapshots, "ToolStripMenuItemManageSnapshots")
        Me.ToolStripMenuItemManageSnapshots.BackgroundImage = Nothing
        Me.ToolStripMenuItemManageSnapshots.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripMenuItemManageSnapshots.Name = "ToolStripMenuItemManageSnapshots"
        Me.ToolStripMenuItemManageSnapshots.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripMenuItemManageProfiles
        '
        Me.ToolStripMenuItemManageProfiles.AccessibleDescription = Nothing
        Me.ToolStripMenuItemManageProfiles.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripMenuItemManageProfiles, "ToolStripMenuItemManageProfiles")
        Me.ToolStripMenuItemManageProfiles.BackgroundImage = Nothing
        Me.ToolStripMenuItemManageProfiles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripMenuItemManageProfiles.Name = "ToolStripMenuItemManageProfiles"
        Me.ToolStripMenuItemManageProfiles.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripPolicyEditor
        '
        Me.ToolStripPolicyEditor.AccessibleDescription = Nothing
        Me.ToolStripPolicyEditor.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripPolicyEditor, "ToolStripPolicyEditor")
        Me.ToolStripPolicyEditor.BackgroundImage = Nothing
        Me.ToolStripPolicyEditor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripPolicyEditor.Name = "ToolStripPolicyEditor"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.AccessibleDescription = Nothing
        Me.ToolStripDropDownButton1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripDropDownButton1, "ToolStripDropDownButton1")
        Me.ToolStripDropDownButton1.BackgroundImage = Nothing
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CSHelp, Me.ToolStripMenuItem2})
        Me.ToolStripDropDownButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        '
        'CSHelp
        '
        Me.CSHelp.AccessibleDescription = Nothing
        Me.CSHelp.AccessibleName = Nothing
        resources.ApplyResources(Me.CSHelp, "CSHelp")
        Me.CSHelp.BackgroundImage = Nothing
        Me.CSHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CSHelp.Name = "CSHelp"
        Me.CSHelp.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.AccessibleDescription = Nothing
        Me.ToolStripMenuItem2.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        Me.ToolStripMenuItem2.BackgroundImage = Nothing
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.ShortcutKeyDisplayString = Nothing
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'FrmIntrusionIdentikit
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = Nothing
        Me.Name = "FrmIntrusionIdentikit"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.View_Registry.ResumeLayout(False)
        Me.View_Registry.PerformLayout()
        Me.Compare_Registries.ResumeLayout(False)
        Me.Compare_Registries.PerformLayout()
        Me.GrpElementGroup.ResumeLayout(False)
        Me.GrpElementGroup.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripTakeSystemSnapshot As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripRestoreSystemSnapshot As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents LstSnapshotList As System.Windows.Forms.ListBox
    Friend WithEvents LabStatus As System.Windows.Forms.Label
    Friend WithEvents TxtStatus As System.Windows.Forms.TextBox
    Friend WithEvents TabControl4 As System.Windows.Forms.TabControl
    Friend WithEvents View_Registry As System.Windows.Forms.TabPage
    Friend WithEvents Compare_Registries As System.Windows.Forms.TabPage
    Friend WithEvents LblViewRegPermissionList As System.Windows.Forms.Label
    Friend WithEvents ListViewPermissionList As System.Windows.Forms.ListView
    Friend WithEvents ColaccessRight As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColPermissionName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewValueSet As System.Windows.Forms.ListView
    Friend WithEvents ColValueName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColValueData As System.Windows.Forms.ColumnHeader
    Friend WithEvents ViewRegistryTree As System.Windows.Forms.TreeView
    Friend WithEvents LblViewRegValueSet As System.Windows.Forms.Label
    Friend WithEvents TxtRegPath As System.Windows.Forms.TextBox
    Friend WithEvents LstViewRegistryElemrnts As System.Windows.Forms.ListBox
    Friend WithEvents TreeViewSysRptCompare As System.Windows.Forms.TreeView
    Friend WithEvents CmbSysRpeCompare As System.Windows.Forms.ComboBox
    Friend WithEvents TxtSysRpeComparegetHive As System.Windows.Forms.TextBox
    Friend WithEvents LstDifferences As System.Windows.Forms.ListBox
    Friend WithEvents BtnSysRpeCompareHivePath As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LblBaseSnapshot As System.Windows.Forms.Label
    Friend WithEvents LblNextSnapshot As System.Windows.Forms.Label
    Friend WithEvents TxtViewRegistrySnapshot As System.Windows.Forms.TextBox
    Friend WithEvents LblRegPath As System.Windows.Forms.Label
    Friend WithEvents GrpElementGroup As System.Windows.Forms.GroupBox
    Friend WithEvents RadQuickWatch As System.Windows.Forms.RadioButton
    Friend WithEvents RadRegstry As System.Windows.Forms.RadioButton
    Friend WithEvents BtnSysRptCompare As System.Windows.Forms.Button
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents LstSnapshotTime As System.Windows.Forms.ListBox
    Friend WithEvents ToolStripSchedule As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItemScheduleSnapshots As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemDeleteSnapshotSchedule As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSetting As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItemManageSnapshots As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemManageProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtSnapshotName As System.Windows.Forms.TextBox
    Friend WithEvents TxtSnapshotTime As System.Windows.Forms.TextBox
    Friend WithEvents RadFileFolder As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripPolicyEditor As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents CSHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem

End Class
