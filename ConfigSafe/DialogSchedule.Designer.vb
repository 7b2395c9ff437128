<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogSchedule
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogSchedule))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtPassword = New System.Windows.Forms.TextBox()
        Me.TxtUserName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GrpSelectTrigger = New System.Windows.Forms.Panel()
        Me.RdoLogon = New System.Windows.Forms.RadioButton()
        Me.RdoOneTimeOnly = New System.Windows.Forms.RadioButton()
        Me.RdoMonthly = New System.Windows.Forms.RadioButton()
        Me.RdoWeekly = New System.Windows.Forms.RadioButton()
        Me.RdoDaily = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GrpSelectDateTime = New System.Windows.Forms.Panel()
        Me.CmbMinutes = New System.Windows.Forms.ComboBox()
        Me.CmbHours = New System.Windows.Forms.ComboBox()
        Me.CmbDayOfTheMonth = New System.Windows.Forms.ComboBox()
        Me.CmbDayOfTheWeek = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtTaskName = New System.Windows.Forms.TextBox()
        Me.LblTaskName = New System.Windows.Forms.Label()
        Me.SysRestorePoint = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GrpSelectTrigger.SuspendLayout()
        Me.GrpSelectDateTime.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TxtPassword)
        Me.Panel1.Controls.Add(Me.TxtUserName)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'TxtPassword
        '
        Me.TxtPassword.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.TxtPassword, "TxtPassword")
        Me.TxtPassword.Name = "TxtPassword"
        '
        'TxtUserName
        '
        Me.TxtUserName.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.TxtUserName, "TxtUserName")
        Me.TxtUserName.Name = "TxtUserName"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'GrpSelectTrigger
        '
        Me.GrpSelectTrigger.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GrpSelectTrigger.Controls.Add(Me.RdoLogon)
        Me.GrpSelectTrigger.Controls.Add(Me.RdoOneTimeOnly)
        Me.GrpSelectTrigger.Controls.Add(Me.RdoMonthly)
        Me.GrpSelectTrigger.Controls.Add(Me.RdoWeekly)
        Me.GrpSelectTrigger.Controls.Add(Me.RdoDaily)
        Me.GrpSelectTrigger.Controls.Add(Me.Label4)
        Me.GrpSelectTrigger.ForeColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.GrpSelectTrigger, "GrpSelectTrigger")
        Me.GrpSelectTrigger.Name = "GrpSelectTrigger"
        '
        'RdoLogon
        '
        resources.ApplyResources(Me.RdoLogon, "RdoLogon")
        Me.RdoLogon.Name = "RdoLogon"
        Me.RdoLogon.TabStop = True
        Me.RdoLogon.UseVisualStyleBackColor = True
        '
        'RdoOneTimeOnly
        '
        resources.ApplyResources(Me.RdoOneTimeOnly, "RdoOneTimeOnly")
        Me.RdoOneTimeOnly.Name = "RdoOneTimeOnly"
        Me.RdoOneTimeOnly.TabStop = True
        Me.RdoOneTimeOnly.UseVisualStyleBackColor = True
        '
        'RdoMonthly
        '
        resources.ApplyResources(Me.RdoMonthly, "RdoMonthly")
        Me.RdoMonthly.Name = "RdoMonthly"
        Me.RdoMonthly.TabStop = True
        Me.RdoMonthly.UseVisualStyleBackColor = True
        '
        'RdoWeekly
        '
        resources.ApplyResources(Me.RdoWeekly, "RdoWeekly")
        Me.RdoWeekly.Name = "RdoWeekly"
        Me.RdoWeekly.TabStop = True
        Me.RdoWeekly.UseVisualStyleBackColor = True
        '
        'RdoDaily
        '
        resources.ApplyResources(Me.RdoDaily, "RdoDaily")
        Me.RdoDaily.Name = "RdoDaily"
        Me.RdoDaily.TabStop = True
        Me.RdoDaily.UseVisualStyleBackColor = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'GrpSelectDateTime
        '
        Me.GrpSelectDateTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GrpSelectDateTime.Controls.Add(Me.CmbMinutes)
        Me.GrpSelectDateTime.Controls.Add(Me.CmbHours)
        Me.GrpSelectDateTime.Controls.Add(Me.CmbDayOfTheMonth)
        Me.GrpSelectDateTime.Controls.Add(Me.CmbDayOfTheWeek)
        Me.GrpSelectDateTime.Controls.Add(Me.Label5)
        resources.ApplyResources(Me.GrpSelectDateTime, "GrpSelectDateTime")
        Me.GrpSelectDateTime.Name = "GrpSelectDateTime"
        '
        'CmbMinutes
        '
        Me.CmbMinutes.FormattingEnabled = True
        Me.CmbMinutes.Items.AddRange(New Object() {resources.GetString("CmbMinutes.Items"), resources.GetString("CmbMinutes.Items1"), resources.GetString("CmbMinutes.Items2"), resources.GetString("CmbMinutes.Items3"), resources.GetString("CmbMinutes.Items4"), resources.GetString("CmbMinutes.Items5"), resources.GetString("CmbMinutes.Items6"), resources.GetString("CmbMinutes.Items7"), resources.GetString("CmbMinutes.Items8"), resources.GetString("CmbMinutes.Items9"), resources.GetString("CmbMinutes.Items10"), resources.GetString("CmbMinutes.Items11")})
        resources.ApplyResources(Me.CmbMinutes, "CmbMinutes")
        Me.CmbMinutes.Name = "CmbMinutes"
        '
        'CmbHours
        '
        Me.CmbHours.FormattingEnabled = True
        Me.CmbHours.Items.AddRange(New Object() {resources.GetString("CmbHours.Items"), resources.GetString("CmbHours.Items1"), resources.GetString("CmbHours.Items2"), resources.GetString("CmbHours.Items3"), resources.GetString("CmbHours.Items4"), resources.GetString("CmbHours.Items5"), resources.GetString("CmbHours.Items6"), resources.GetString("CmbHours.Items7"), resources.GetString("CmbHours.Items8"), resources.GetString("CmbHours.Items9"), resources.GetString("CmbHours.Items10"), resources.GetString("CmbHours.Items11"), resources.GetString("CmbHours.Items12"), resources.GetString("CmbHours.Items13"), resources.GetString("CmbHours.Items14"), resources.GetString("CmbHours.Items15"), resources.GetString("CmbHours.Items16"), resources.GetString("CmbHours.Items17"), resources.GetString("CmbHours.Items18"), resources.GetString("CmbHours.Items19"), resources.GetString("CmbHours.Items20"), resources.GetString("CmbHours.Items21"), resources.GetString("CmbHours.Items22"), resources.GetString("CmbHours.Items23")})
        resources.ApplyResources(Me.CmbHours, "CmbHours")
        Me.CmbHours.Name = "CmbHours"
        '
        'CmbDayOfTheMonth
        '
        Me.CmbDayOfTheMonth.FormattingEnabled = True
        Me.CmbDayOfTheMonth.Items.AddRange(New Object() {resources.GetString("CmbDayOfTheMonth.Items"), resources.GetString("CmbDayOfTheMonth.Items1"), resources.GetString("CmbDayOfTheMonth.Items2"), resources.GetString("CmbDayOfTheMonth.Items3"), resources.GetString("CmbDayOfTheMonth.Items4"), resources.GetString("CmbDayOfTheMonth.Items5"), resources.GetString("CmbDayOfTheMonth.Items6"), resources.GetString("CmbDayOfTheMonth.Items7"), resources.GetString("CmbDayOfTheMonth.Items8"), resources.GetString("CmbDayOfTheMonth.Items9"), resources.GetString("CmbDayOfTheMonth.Items10"), resources.GetString("CmbDayOfTheMonth.Items11"), resources.GetString("CmbDayOfTheMonth.Items12"), resources.GetString("CmbDayOfTheMonth.Items13"), resources.GetString("CmbDayOfTheMonth.Items14"), resources.GetString("CmbDayOfTheMonth.Items15"), resources.GetString("CmbDayOfTheMonth.Items16"), resources.GetString("CmbDayOfTheMonth.Items17"), resources.GetString("CmbDayOfTheMonth.Items18"), resources.GetString("CmbDayOfTheMonth.Items19"), resources.GetString("CmbDayOfTheMonth.Items20"), resources.GetString("CmbDayOfTheMonth.Items21"), resources.GetString("CmbDayOfTheMonth.Items22"), resources.GetString("CmbDayOfTheMonth.Items23"), resources.GetString("CmbDayOfTheMonth.Items24"), resources.GetString("CmbDayOfTheMonth.Items25"), resources.GetString("CmbDayOfTheMonth.Items26"), resources.GetString("CmbDayOfTheMonth.Items27"), resources.GetString("CmbDayOfTheMonth.Items28"), resources.GetString("CmbDayOfTheMonth.Items29"), resources.GetString("CmbDayOfTheMonth.Items30")})
        resources.ApplyResources(Me.CmbDayOfTheMonth, "CmbDayOfTheMonth")
        Me.CmbDayOfTheMonth.Name = "CmbDayOfTheMonth"
        '
        'CmbDayOfTheWeek
        '
        Me.CmbDayOfTheWeek.FormattingEnabled = True
        Me.CmbDayOfTheWeek.Items.AddRange(New Object() {resources.GetString("CmbDayOfTheWeek.Items"), resources.GetString("CmbDayOfTheWeek.Items1"), resources.GetString("CmbDayOfTheWeek.Items2"), resources.GetString("CmbDayOfTheWeek.Items3"), resources.GetString("CmbDayOfTheWeek.Items4"), resources.GetString("CmbDayOfTheWeek.Items5"), resources.GetString("CmbDayOfTheWeek.Items6")})
        resources.ApplyResources(Me.CmbDayOfTheWeek, "CmbDayOfTheWeek")
        Me.CmbDayOfTheWeek.Name = "CmbDayOfTheWeek"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'TxtTaskName
        '
        Me.TxtTaskName.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.TxtTaskName, "TxtTaskName")
        Me.TxtTaskName.Name = "TxtTaskName"
        '
        'LblTaskName
        '
        resources.ApplyResources(Me.LblTaskName, "LblTaskName")
        Me.LblTaskName.Name = "LblTaskName"
        '
        'SysRestorePoint
        '
        resources.ApplyResources(Me.SysRestorePoint, "SysRestorePoint")
        Me.SysRestorePoint.Name = "SysRestorePoint"
        Me.SysRestorePoint.UseVisualStyleBackColor = True
        '
        'DialogSchedule
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Controls.Add(Me.SysRestorePoint)
        Me.Controls.Add(Me.LblTaskName)
        Me.Controls.Add(Me.GrpSelectTrigger)
        Me.Controls.Add(Me.TxtTaskName)
        Me.Controls.Add(Me.GrpSelectDateTime)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "DialogSchedule"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GrpSelectTrigger.ResumeLayout(False)
        Me.GrpSelectTrigger.PerformLayout()
        Me.GrpSelectDateTime.ResumeLayout(False)
        Me.GrpSelectDateTime.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents TxtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GrpSelectTrigger As System.Windows.Forms.Panel
    Friend WithEvents RdoLogon As System.Windows.Forms.RadioButton
    Friend WithEvents RdoOneTimeOnly As System.Windows.Forms.RadioButton
    Friend WithEvents RdoMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents RdoWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents RdoDaily As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GrpSelectDateTime As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtTaskName As System.Windows.Forms.TextBox
    Friend WithEvents CmbDayOfTheMonth As System.Windows.Forms.ComboBox
    Friend WithEvents CmbDayOfTheWeek As System.Windows.Forms.ComboBox
    Friend WithEvents CmbHours As System.Windows.Forms.ComboBox
    Friend WithEvents CmbMinutes As System.Windows.Forms.ComboBox
    Friend WithEvents LblTaskName As System.Windows.Forms.Label
    Friend WithEvents SysRestorePoint As System.Windows.Forms.CheckBox
End Class
