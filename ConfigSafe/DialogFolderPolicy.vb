' Edits the folder entries of the "Custom Policy" Dirinfo group held by
' FrmIntrusionIdentikit.mySnapshotComobj. On load, each element becomes a row panel appended after
' the form's own controls. Each panel holds the folder path, a subfolder check box and a filter
' text box, in that child order. Adding, deleting and selecting rows only change these panels;
' nothing reaches the policy until OK. OK deletes every Dirinfo element and rebuilds them from the
' rows in Controls order, parsing each filter box back into single filters. Closing the form
' either way disposes the rows, so the next load starts again from the policy.
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms


Public Class DialogFolderPolicy

    ''' <summary>
    ''' One editor instance is reused for both adding and editing; it is shown modally each time.
    ''' </summary>
    Private DlgFileFilterEditor As New DialogFileFilterEditor
    ''' <summary>
    ''' Number of row panels currently on the form; Create_Panel uses it to place the next row.
    ''' </summary>
    Private ElementIndex As Integer = 0
    ''' <summary>
    ''' Index into Me.Controls, not a row number, of the row last selected by a click;
    ''' BtnDelete_Click disposes the control at this index.
    ''' </summary>
    Private CurrentElementIndex As Integer = 0
    ''' <summary>
    ''' Rows occupy Me.Controls from this index up, so every row loop and OK_Button_Click start
    ''' here.
    ''' </summary>
    Private IniElementCount As Integer
    ''' <summary>
    ''' Shared, so the selected row's filter box stays reachable from outside this form while the
    ''' filter editor is open.
    ''' </summary>
    Public Shared CurrentFiletype As TextBox
    Public Shared CurrentElement As String

    Private LocalRM As New System.Resources.ResourceManager("ConfigSafe.LocalStrings", _
                            GetType(DialogFolderPolicy).Assembly)

    Private Sub DialogFolderPolicy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Read before any rows are added, so it counts only the designer's controls and marks
        ' where rows begin.
        IniElementCount = Me.Controls.Count
        ' No row is selected yet, so Delete and Edit stay off until a row is clicked.
        Me.BtnDelete.Enabled = False
        Me.BtnEdit.Enabled = False
        Me.OK_Button.Enabled = True
        ' Resetting to zero puts the first row at Top 175.
        Me.ElementIndex = 0
        Call Load_PolicyElements()
    End Sub

    Private Sub DialogFolderPolicy_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call Clear_Panels()
    End Sub

    Private Sub Load_PolicyElements()
        Dim ChkBox As CheckBox
        Dim ElementFilterName As String
        Dim ElementFilterList As String
        Dim ElementName As String
        Dim ElementPanel As Panel
        Dim ElementFilterCount As Integer
        Dim ElementCount As Integer
        Dim Index As Integer
        Dim FiletypeTBox As TextBox
        Dim FolderTBox As TextBox

        ' A count of zero leaves the loop empty and the form shows no rows.
        ElementCount = FrmIntrusionIdentikit.mySnapshotComobj.GetPolicyElementCount("Custom Policy", CSCOMOBJECTLib.ElementGroupTypeEnum.Dirinfo)

        For Index = 0 To ElementCount - 1

            ' build the folder  user interface
            ElementIndex = ElementIndex + 1
            ' ElementIndex is raised before the panel is made, so the third element gets Top 150 +
            ' 25 * 3 = 225.
            ElementPanel = Create_Panel()
            ElementName = FrmIntrusionIdentikit.mySnapshotComobj.GetPolicyElementName("Custom Policy", CSCOMOBJECTLib.ElementGroupTypeEnum.Dirinfo, Index)
            FolderTBox = Create_Folder(ElementPanel, ElementName)

            ' NoSubFolder 0 means subfolders are included, so the box is checked; any other value
            ' leaves it unchecked. OK_Button_Click writes the reverse mapping.
            If FrmIntrusionIdentikit.mySnapshotComobj.GetPolicyElementProperty("Custom Policy", CSCOMOBJECTLib.ElementGroupTypeEnum.Dirinfo, ElementName, "NoSubFolder") = 0 Then
                ChkBox = Create_SubFolder(ElementPanel, True)
            Else
                ChkBox = Create_SubFolder(ElementPanel, False)
            End If

            'build filetyp user interface
            ElementFilterList = ""
            ElementFilterCount = FrmIntrusionIdentikit.mySnapshotComobj.GetPolicyElementFilterCount("Custom Policy", CSCOMOBJECTLib.ElementGroupTypeEnum.Dirinfo, ElementName)
            If ElementFilterCount <> 0 Then
                For i As Integer = 0 To ElementFilterCount - 1
                    ElementFilterName = FrmIntrusionIdentikit.mySnapshotComobj.GetPolicyElementFilterName("Custom Policy", CSCOMOBJECTLib.ElementGroupTypeEnum.Dirinfo, ElementName, i)
                    ' Each engine filter name is wrapped whole, so "txt" is shown as " <txt>".
                    ElementFilterName = " <" + ElementFilterName + ">"
                    ' Two filters, txt and doc, build " <txt> <doc>", the form Parse_FileType
                    ' splits apart on save.
                    ElementFilterList = ElementFilterList + ElementFilterName
                Next
            Else
                ' With no filters the box shows the FILTER_ALL text, which Parse_FileType turns
                ' into no filters.
                ElementFilterList = LocalRM.GetString("DialogFolderPolicy.FILTER_ALL")
            End If
            ' Made after the folder box and check box, so it is child 2; the click handlers and
            ' OK_Button_Click find children only by position 0, 1 and 2.
            FiletypeTBox = Create_FileType(ElementPanel, ElementFilterList)

            'Add Click Event Handler to new control

            AddHandler ElementPanel.Click, AddressOf ElementPanel_Click
            ' A click on the panel or on either text box selects the row, so each needs its own
            ' handler.
            AddHandler FolderTBox.Click, AddressOf TB_Folder_Click
            AddHandler FolderTBox.Enter, AddressOf TBox_Enter
            AddHandler FolderTBox.Leave, AddressOf TBox_Leave

            AddHandler FiletypeTBox.Click, AddressOf TB_FileType_Click
            AddHandler FiletypeTBox.Enter, AddressOf TBox_Enter
            AddHandler FiletypeTBox.Leave, AddressOf TBox_Leave

        Next Index
    End Sub

    Private Sub Clear_Panels()
        ' The bound is read once, and the item at IniElementCount is removed each time because
        ' later rows shift down into that index. Disposing a row removes it from the form and
        ' frees its controls.
        For Index As Integer = Me.IniElementCount To Me.Controls.Count - 1
            Me.Controls.Item(Me.IniElementCount).Dispose()
            ' After the loop ElementIndex is back at zero, matching the now empty row list.
            Me.ElementIndex = Me.ElementIndex - 1
        Next Index
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Call Add_PolicyElements()
    End Sub

    Private Sub Add_PolicyElements()
        Dim ChkBox As CheckBox
        Dim ElementPanel As Panel
        Dim ElementName As String = ""

        'Get element name 
        ElementName = Me.GetElementName()
        ' An empty path means the folder browser was cancelled; GetElementName has already
        ' re-enabled OK, and no row is made.
        If ElementName <> "" Then
            OK_Button.Enabled = False
            ElementIndex = ElementIndex + 1
            ElementPanel = Me.Create_Panel
            Dim NewFolder As TextBox = Me.Create_Folder(ElementPanel, ElementName)
            ' A new row starts unchecked, so it is saved with NoSubFolder 1 unless the user ticks
            ' the box.
            ChkBox = Me.Create_SubFolder(ElementPanel, False)
            Dim NewFiletype As TextBox = Me.Create_FileType(ElementPanel, "")
            ' Pointed at the new row's box before the editor opens, so the editor works on this
            ' row rather than an earlier selection.
            CurrentFiletype = NewFiletype

            ' The dialog result is not used; the row keeps whatever text the filter box holds when
            ' the editor closes.
            If DlgFileFilterEditor.ShowDialog() = Windows.Forms.DialogResult.OK Then
            End If
            ' An untouched box gets the FILTER_ALL text, so it looks and saves like a loaded row
            ' with no filters.
            If CurrentFiletype.Text = "" Then
                CurrentFiletype.Text = LocalRM.GetString("DialogFolderPolicy.FILTER_ALL")
            End If

            Me.BtnEdit.Enabled = False
            BtnEdit.Enabled = False
            OK_Button.Enabled = True
            'Add Click Event Handler to new control
            AddHandler ElementPanel.Click, AddressOf ElementPanel_Click
            AddHandler NewFolder.Click, AddressOf TB_Folder_Click
            AddHandler NewFolder.Enter, AddressOf TBox_Enter
            AddHandler NewFolder.Leave, AddressOf TBox_Leave
            AddHandler NewFiletype.Click, AddressOf TB_FileType_Click
            AddHandler NewFiletype.Enter, AddressOf TBox_Enter
            AddHandler NewFiletype.Leave, AddressOf TBox_Leave
        End If
    End Sub

    Private Function GetElementName() As String
        Dim ElementName As String = ""

        'Get element name 
        Me.OK_Button.Enabled = False
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ElementName = FolderBrowserDialog1.SelectedPath
        Else
            ElementName = ""
            Me.OK_Button.Enabled = True
        End If
        Return ElementName
    End Function

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        ' ElementIndex above zero means at least one row exists; the delete button is enabled only
        ' after a row click has set CurrentElementIndex.
        If ElementIndex > 0 Then
            Dim i As Integer
            ' Disposing the selected row removes it and shifts the rows below it down to
            ' CurrentElementIndex. The loop then moves each one up one row height of 25.
            Me.Controls.Item(CurrentElementIndex).Dispose()
            For i = CurrentElementIndex To Me.Controls.Count - 1
                Dim TopPosition As Integer
                TopPosition = Me.Controls.Item(i).Top
                Me.Controls.Item(i).Top = TopPosition - 25
            Next

            ' With rows at 175, 200 and 225, deleting the middle one leaves 175 and 200, and
            ' ElementIndex 2 places the next new row at 225.
            ElementIndex = ElementIndex - 1
        End If
        ' CurrentElementIndex no longer names the selected row, so Delete and Edit stay off until
        ' another click.
        BtnDelete.Enabled = False
        BtnEdit.Enabled = False
        OK_Button.Enabled = True
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        ' Edit is enabled only by TB_FileType_Click, which sets CurrentFiletype and CurrentElement
        ' first.
        If DlgFileFilterEditor.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
        ' Disabled so a further edit needs a fresh click on a filter box.
        BtnEdit.Enabled = False
    End Sub

    Private Function Create_Panel() As Panel
        Dim ElementPanel As New Panel
        ElementPanel.Left = 10
        ElementPanel.Width = 750
        ElementPanel.Height = 25
        ElementPanel.BackColor = Color.RoyalBlue
        ' Rows are 25 high and step down by 25, so they stack without gaps below the fixed
        ' controls above 175.
        ElementPanel.Top = 150 + 25 * ElementIndex
        ElementPanel.Cursor = Cursors.Default
        Me.Controls.Add(ElementPanel)
        Create_Panel = ElementPanel
    End Function

    Private Function Create_Folder(ByVal ElementPanel As Panel, ByVal ElementName As String) As TextBox
        Dim FolderTextBox As New TextBox
        FolderTextBox.Left = 5
        FolderTextBox.Width = 390
        FolderTextBox.Text = ElementName
        FolderTextBox.BackColor = Color.White
        FolderTextBox.ForeColor = Color.Black
        FolderTextBox.Top = 2
        ' Read-only: the folder comes only from the folder browser, and the filter text only from
        ' the editor.
        FolderTextBox.ReadOnly = True
        FolderTextBox.Cursor = Cursors.Default
        ElementPanel.Controls.Add(FolderTextBox)
        Create_Folder = FolderTextBox
    End Function

    Private Function Create_SubFolder(ByVal ElementPanel As Panel, ByVal SubFolder As Boolean) As CheckBox
        Dim NewCheckbox As New CheckBox
        NewCheckbox.Top = 2
        NewCheckbox.Left = 430
        NewCheckbox.Width = 20
        NewCheckbox.Height = 20
        NewCheckbox.Checked = SubFolder
        ElementPanel.Controls.Add(NewCheckbox)
        Create_SubFolder = NewCheckbox
    End Function

    Private Function Create_FileType(ByVal ElementPanel As Panel, ByVal ElementFilterName As String) As TextBox
        Dim FiletypeTextBox As New TextBox

        FiletypeTextBox.Top = 2
        FiletypeTextBox.Left = 490
        FiletypeTextBox.Width = 250
        FiletypeTextBox.Text = ElementFilterName
        FiletypeTextBox.BackColor = Color.White
        FiletypeTextBox.ForeColor = Color.Black
        FiletypeTextBox.ReadOnly = True
        FiletypeTextBox.Cursor = Cursors.Default
        ElementPanel.Controls.Add(FiletypeTextBox)
        Create_FileType = FiletypeTextBox
    End Function

    Private Sub ElementPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For i As Integer = IniElementCount To Me.Controls.Count - 1
            ' Compared by reference with each row panel; the chosen one turns LightPink and every
            ' other row turns Blue.
            If Me.Controls.Item(i) Is sender Then
                CurrentElementIndex = i
                CType(sender, Panel).BackColor = Color.LightPink
            ElseIf i >= IniElementCount Then
                Me.Controls.Item(i).BackColor = Color.Blue
            End If
        Next
        BtnDelete.Enabled = True
        BtnEdit.Enabled = False
    End Sub

    Private Sub TB_Folder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For i As Integer = IniElementCount To Me.Controls.Count - 1
            ' Child 0 is the folder box, so a click on it selects its row the same way a panel
            ' click does.
            If Me.Controls.Item(i).Controls.Item(0) Is sender Then
                Me.Controls.Item(i).BackColor = Color.Pink
                CurrentElementIndex = i
            ElseIf i >= IniElementCount Then
                Me.Controls.Item(i).BackColor = Color.Blue
            End If
        Next
        BtnDelete.Enabled = True
        BtnEdit.Enabled = False
    End Sub

    Private Sub TB_FileType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For i As Integer = IniElementCount To Me.Controls.Count - 1
            If Me.Controls.Item(i).Controls.Item(2) Is sender Then
                Me.Controls.Item(i).BackColor = Color.Pink
                ' The selected row's folder path is published through the shared field along with
                ' its filter box.
                CurrentElement = Me.Controls.Item(i).Controls.Item(0).Text
                CurrentElementIndex = i
            ElseIf i >= IniElementCount Then
                Me.Controls.Item(i).BackColor = Color.Blue
            End If
        Next
        Me.BtnDelete.Enabled = True
        CurrentFiletype = CType(sender, TextBox)
        ' Red marks the filter box that the next Edit will change, on top of the row's pink
        ' highlight.
        CurrentFiletype.BackColor = Color.Red
        BtnEdit.Enabled = True
    End Sub


    Private Sub TB_FileType_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim Key As Char
        ' Control keys such as Backspace are left to the text box's own handling.
        If Char.IsControl(e.KeyChar) Then Exit Sub
        Key = e.KeyChar
        Select Case Key
            ' Each of these characters shows MSG_1 filled in with the key and is never inserted,
            ' because e.Handled is still set below.
            Case "/"c
                MsgBox(String.Format(LocalRM.GetString("DialogFolderPolicy.MSG_1"), Key), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
            Case "\"c
                MsgBox(String.Format(LocalRM.GetString("DialogFolderPolicy.MSG_1"), Key), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
            Case ":"c
                MsgBox(String.Format(LocalRM.GetString("DialogFolderPolicy.MSG_1"), Key), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
            Case "*"c
                MsgBox(String.Format(LocalRM.GetString("DialogFolderPolicy.MSG_1"), Key), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
            Case "?"c
                MsgBox(String.Format(LocalRM.GetString("DialogFolderPolicy.MSG_1"), Key), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
            Case "|"c
                MsgBox(String.Format(LocalRM.GetString("DialogFolderPolicy.MSG_1"), Key), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
            Case "<"c
                MsgBox(String.Format(LocalRM.GetString("DialogFolderPolicy.MSG_1"), Key), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
            Case ">"c
                MsgBox(String.Format(LocalRM.GetString("DialogFolderPolicy.MSG_1"), Key), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
            Case Else
                ' Inserts into CurrentFiletype at its selection, replacing any selected text,
                ' rather than into the sender.
                CurrentFiletype.SelectedText = Key
        End Select
        ' Marking the key handled stops the box inserting it again, so accepted characters appear
        ' once and rejected ones never.
        e.Handled = True
    End Sub

    Private Sub TBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Gray marks the focused box; TBox_Leave sets it back to white.
        CType(sender, TextBox).BackColor = Color.LightGray
    End Sub

    Private Sub TBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CType(sender, TextBox).BackColor = Color.White
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim ElementName As String
        Dim FileFilter As String
        Dim SubFolder As Integer

        ' Clearing the group first means deleted rows disappear from the policy and kept rows are
        ' not added twice.
        FrmIntrusionIdentikit.mySnapshotComobj.DeletePolicyElements("Custom Policy", CSCOMOBJECTLib.ElementGroupTypeEnum.Dirinfo)
        For i As Integer = IniElementCount To Me.Controls.Count - 1
            ElementName = Me.Controls.Item(i).Controls.Item(0).Text
            FrmIntrusionIdentikit.mySnapshotComobj.AddPolicyElement("Custom Policy", CSCOMOBJECTLib.ElementGroupTypeEnum.Dirinfo, ElementName)
            ' Inverse of the load mapping: checked writes NoSubFolder 0, unchecked writes 1.
            If (CType(Me.Controls.Item(i).Controls.Item(1), CheckBox)).Checked = True Then
                SubFolder = 0
            Else
                SubFolder = 1
            End If
            FrmIntrusionIdentikit.mySnapshotComobj.SetPolicyElementProperty("Custom Policy", CSCOMOBJECTLib.ElementGroupTypeEnum.Dirinfo, ElementName, "NoSubFolder", SubFolder)
            FileFilter = CType(Me.Controls.Item(i).Controls.Item(2), TextBox).Text
            ' Filters are added after AddPolicyElement, so each filter goes to an element that
            ' already exists.
            Call Parse_FileType(FileFilter, ElementName)
        Next
        ' Close raises FormClosing, which disposes the rows after they have been saved.
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub


    Private Sub Parse_FileType(ByVal FileFilters As String, ByVal Folder As String)
        Dim FilterValue As String
        Dim SplitValue() As String
        Dim myEnum As System.Collections.IEnumerator
        Dim myChar() As Char = New Char(0) {">"c}
        ' Splitting " <txt> <doc>" on ">" gives " <txt", " <doc" and a trailing empty string.
        SplitValue = FileFilters.Split(myChar)
        myEnum = SplitValue.GetEnumerator
        FilterValue = ""
        Do While myEnum.MoveNext
            FilterValue = myEnum.Current.ToString
            If FilterValue <> LocalRM.GetString("DialogFolderPolicy.FILTER_ALL") Then
                ' " <txt" loses its first two characters to give "txt"; a first piece typed
                ' without the leading space, "<txt", loses one. The empty tail and pieces with
                ' neither prefix add nothing.
                If FilterValue.StartsWith(" ") And FilterValue.Length > 2 Then
                    FilterValue = FilterValue.Substring(2)
                    FrmIntrusionIdentikit.mySnapshotComobj.AddPolicyElementFilter("Custom Policy", CSCOMOBJECTLib.ElementGroupTypeEnum.Dirinfo, Folder, FilterValue)
                ElseIf FilterValue.StartsWith("<") And FilterValue.Length > 1 Then
                    FilterValue = FilterValue.Substring(1)
                    FrmIntrusionIdentikit.mySnapshotComobj.AddPolicyElementFilter("Custom Policy", CSCOMOBJECTLib.ElementGroupTypeEnum.Dirinfo, Folder, FilterValue)
                End If
            End If
        Loop
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Nothing is written to the policy, though FormClosing still disposes the rows.
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
