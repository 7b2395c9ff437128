' Edits the list of file filters for the folder element chosen in DialogFolderPolicy, reading and
' writing that dialog's CurrentFiletype text as shared state. On load, the text is either the
' localized all-files marker, which turns on the All mode, or a run of " <name>" entries that
' Load_FileFilters splits into LstFileFilters. Names reach the list from LstFileType, from the
' search box or from typed text, with duplicates refused. OK_Button_Click joins the list back into
' the same " <name>" form. Every handler that changes the list enables OK only while the list is
' non-empty.
Imports System.Text

Imports TaskScheduler


Public Class DialogFileFilterEditor
    ''' <summary>
    ''' Supplies every message and the all-files marker, so the marker is compared as whatever
    ''' localized text this resource holds.
    ''' </summary>
    Dim LocalRM As New System.Resources.ResourceManager("ConfigSafe.LocalStrings", GetType(DialogFileFilterEditor).Assembly)

    Private Sub DialogFileFilterEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GrpFileType.Visible = True
        TxtFilterName.Text = ""
        LstFileType.SelectedItems.Clear()
        LstFileFilters.Items.Clear()
        FolderName.Text = DialogFolderPolicy.CurrentElement
        ' The list was cleared just above, so this check always disables OK. The radio button set
        ' below and its CheckedChanged handler decide the final state.
        If LstFileFilters.Items.Count > 0 Then
            OK_Button.Enabled = True
        Else
            OK_Button.Enabled = False
        End If

        ' The All mode is chosen only when the stored text equals the marker exactly. Anything
        ' else is parsed as a filter list.
        If DialogFolderPolicy.CurrentFiletype.Text = LocalRM.GetString("DialogFilePolicy.FILTER_ALL") Then
            LstFileFilters.Items.Add(LocalRM.GetString("DialogFilePolicy.FILTER_ALL"))
            RdoAll.Checked = True
        Else
            Call Load_FileFilters(DialogFolderPolicy.CurrentFiletype.Text)
            RdoOthers.Checked = True
        End If
    End Sub


    ''' <summary>
    ''' Reverses the format written by OK_Button_Click. For example, " &lt;*.txt&gt; &lt;*.doc&gt;"
    ''' splits on "&gt;" into " &lt;*.txt", " &lt;*.doc" and "". The first two drop their leading "
    ''' &lt;" and become "*.txt" and "*.doc". The trailing empty piece matches neither test and is
    ''' skipped. A piece starting directly with "&lt;" drops only that one character.
    ''' </summary>
    Private Sub Load_FileFilters(ByVal FileFilters As String)

        Dim Filter As String = ""
        LstFileFilters.Items.Clear()
        Dim aryItems() As String
        Dim vItem As IEnumerator
        aryItems = FileFilters.Split(New Char() {">"c})
        vItem = aryItems.GetEnumerator
        While vItem.MoveNext()
            Filter = vItem.Current.ToString
            If Filter = LocalRM.GetString("DialogFilePolicy.FILTER_ALL") Then
                'do nothing
            Else
                If Filter.StartsWith(" ") And Filter.Length > 2 Then
                    Filter = Filter.Substring(2)
                    LstFileFilters.Items.Add(Filter)
                ElseIf Filter.StartsWith("<") And Filter.Length > 1 Then
                    Filter = Filter.Substring(1)
                    LstFileFilters.Items.Add(Filter)
                End If
            End If
        End While

    End Sub

    ''' <summary>
    ''' Adds each selected file type one by one, so a duplicate is reported and skipped while the
    ''' other selections are still added.
    ''' </summary>
    Private Sub btnMoveToFileFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveToFileFilter.Click
        For i As Integer = 0 To LstFileType.SelectedItems.Count - 1
            If IsLstFileFilterExist(LstFileType.SelectedItems.Item(i).ToString) Then
                MsgBox(String.Format(LocalRM.GetString("DialogFilePolicy.MSG_2"), LstFileType.SelectedItems.Item(i)), , LocalRM.GetString("Program_Title"))
            Else
                LstFileFilters.Items.Add(LstFileType.SelectedItems.Item(i))
            End If
        Next
        ' Clearing the selection stops a second click from adding the same picks again.
        LstFileType.SelectedItems.Clear()

        If LstFileFilters.Items.Count > 0 Then
            OK_Button.Enabled = True
        Else
            OK_Button.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Linear scan by exact text, shared by every add path to keep the filter list free of
    ''' duplicates.
    ''' </summary>
    Private Function IsLstFileFilterExist(ByVal Filter As String) As Boolean
        For i As Integer = 0 To LstFileFilters.Items.Count - 1
            If LstFileFilters.Items.Item(i).ToString = Filter Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub BtnAddToFileFilters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddToFileFilters.Click
        ' Blank input is ignored, but the box is still cleared below.
        If TxtFilterName.Text = "" Then
            'do nothing
        Else
            If IsLstFileFilterExist(TxtFilterName.Text) Then
                MsgBox(String.Format(LocalRM.GetString("DialogFilePolicy.MSG_2"), TxtFilterName.Text), , LocalRM.GetString("Program_Title"))
            Else
                LstFileFilters.Items.Add(TxtFilterName.Text)
            End If
        End If
        TxtFilterName.Text = ""
        If LstFileFilters.Items.Count > 0 Then
            OK_Button.Enabled = True
        Else
            OK_Button.Enabled = False
        End If
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        ' With no selection, SelectedItem is Nothing, which compares equal to an empty string, so
        ' nothing is removed.
        If Not (LstFileFilters.SelectedItem = "") Then
            LstFileFilters.Items.Remove(LstFileFilters.SelectedItem)
        End If
        If LstFileFilters.Items.Count > 0 Then
            OK_Button.Enabled = True
        Else
            OK_Button.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The list is always empty afterwards, so OK can be disabled without checking the count.
    ''' </summary>
    Private Sub BtnClearFileFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearFileFilter.Click
        LstFileFilters.Items.Clear()
        OK_Button.Enabled = False
    End Sub

    ''' <summary>
    ''' Tries an exact match first and falls back to the first item that begins with the typed text.
    ''' A found item is scrolled into view and selected for the move button, unless it is already a
    ''' filter.
    ''' </summary>
    Private Sub BtnFindItemFieleType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFindItemFieleType.Click
        Dim SearchString As String = TxtFilterName.Text
        Dim SearchIndex As Integer = LstFileType.FindStringExact(SearchString)
        If Not SearchIndex < 0 Then
            'Made a selection.
            LstFileType.TopIndex = SearchIndex

            If IsLstFileFilterExist(LstFileType.Items.Item(SearchIndex).ToString) Then
                MsgBox(String.Format(LocalRM.GetString("DialogFilePolicy.MSG_3"), LstFileType.Items.Item(SearchIndex)), , LocalRM.GetString("Program_Title"))
            Else
                LstFileType.SelectedIndex = SearchIndex
            End If
            ' The box is cleared only when something was found, so text that matched nothing stays
            ' for the user to correct.
            TxtFilterName.Text = ""
        Else
            'Find a selection.
            SearchIndex = LstFileType.FindString(SearchString)
            If Not SearchIndex < 0 Then
                'Made a selection.
                LstFileType.TopIndex = SearchIndex

                If IsLstFileFilterExist(LstFileType.Items.Item(SearchIndex).ToString) Then
                    MsgBox(String.Format(LocalRM.GetString("DialogFilePolicy.MSG_3"), LstFileType.Items.Item(SearchIndex)), , LocalRM.GetString("Program_Title"))
                Else
                    LstFileType.SelectedIndex = SearchIndex
                End If
                TxtFilterName.Text = ""
            Else
                ' No item exists.
                MsgBox(String.Format(LocalRM.GetString("DialogFilePolicy.MSG_4"), SearchString), , LocalRM.GetString("Program_Title"))
            End If
        End If
        TxtFilterName.Focus()
    End Sub

    ''' <summary>
    ''' All mode locks every editing control and replaces the list with the single marker entry. OK
    ''' is then always valid.
    ''' </summary>
    Private Sub RdoAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoAll.CheckedChanged
        If RdoAll.Checked Then
            LstFileType.Enabled = False
            TxtFilterName.Enabled = False
            BtnFindItemFieleType.Enabled = False
            btnMoveToFileFilter.Enabled = False
            BtnAddToFileFilters.Enabled = False
            BtnRemoveItem.Enabled = False
            BtnClearFileFilter.Enabled = False
            LstFileFilters.Items.Clear()
            LstFileFilters.Items.Add(LocalRM.GetString("DialogFilePolicy.FILTER_ALL"))
            OK_Button.Enabled = True
        End If
        ' Runs whether the button became checked or unchecked, so a mode switch never carries a
        ' stale selection.
        LstFileType.SelectedItems.Clear()
    End Sub

    Private Sub RdoOthers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdoOthers.CheckedChanged
        If RdoOthers.Checked Then
            LstFileType.Enabled = True
            TxtFilterName.Enabled = True
            BtnFindItemFieleType.Enabled = True
            btnMoveToFileFilter.Enabled = True
            BtnAddToFileFilters.Enabled = True
            BtnRemoveItem.Enabled = True
            BtnClearFileFilter.Enabled = True

            If LstFileFilters.Items.Count > 0 Then
                ' A marker entry at index 0 is the placeholder left by All mode, not a real
                ' filter. It is removed, and OK stays off until a real filter is added.
                If LstFileFilters.Items.Item(0).ToString = LocalRM.GetString("DialogFilePolicy.FILTER_ALL") Then
                    LstFileFilters.Items.Clear()
                    OK_Button.Enabled = False
                Else
                    OK_Button.Enabled = True
                End If
            Else
                OK_Button.Enabled = False
            End If
        End If
        LstFileType.SelectedItems.Clear()
    End Sub

    ''' <summary>
    ''' Checks typed characters for the filter name box and rejects the eight listed ones; "&lt;"
    ''' and "&gt;" are also the delimiters of the stored filter text.
    ''' </summary>
    Private Sub TxtFilterName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFilterName.KeyPress
        ' Let control characters through.
        If Char.IsControl(e.KeyChar) Then Exit Sub

        Dim kvKey As Char
        kvKey = e.KeyChar
        Select Case kvKey
            Case "/"c : MsgBox(String.Format(LocalRM.GetString("DialogFilePolicy.MSG_1"), kvKey), , LocalRM.GetString("Program_Title"))
            Case "\"c : MsgBox(String.Format(LocalRM.GetString("DialogFilePolicy.MSG_1"), kvKey), , LocalRM.GetString("Program_Title"))
            Case ":"c : MsgBox(String.Format(LocalRM.GetString("DialogFilePolicy.MSG_1"), kvKey), , LocalRM.GetString("Program_Title"))
            Case "*"c : MsgBox(String.Format(LocalRM.GetString("DialogFilePolicy.MSG_1"), kvKey), , LocalRM.GetString("Program_Title"))
            Case "?"c : MsgBox(String.Format(LocalRM.GetString("DialogFilePolicy.MSG_1"), kvKey), , LocalRM.GetString("Program_Title"))
            Case "|"c : MsgBox(String.Format(LocalRM.GetString("DialogFilePolicy.MSG_1"), kvKey), , LocalRM.GetString("Program_Title"))
            Case "<"c : MsgBox(String.Format(LocalRM.GetString("DialogFilePolicy.MSG_1"), kvKey), , LocalRM.GetString("Program_Title"))
            Case ">"c : MsgBox(String.Format(LocalRM.GetString("DialogFilePolicy.MSG_1"), kvKey), , LocalRM.GetString("Program_Title"))
            Case Else
                ' Inserts the character by hand in place of any selected text. Because Handled is
                ' set below, the default insertion is suppressed and the character is not entered
                ' twice.
                TxtFilterName.SelectedText = kvKey

        End Select

        ' Stop the character from being entered into the control.
        e.Handled = True
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The text is rebuilt from scratch rather than appended to the previous value.
        DialogFolderPolicy.CurrentFiletype.Text = ""

        If RdoAll.Checked Then
            DialogFolderPolicy.CurrentFiletype.Text = LocalRM.GetString("DialogFilePolicy.FILTER_ALL")
        Else
            Dim Filter As String

            For i As Integer = 0 To LstFileFilters.Items.Count - 1
                ' Each entry becomes " <name>". For example, "*.txt" and "*.doc" produce " <*.txt>
                ' <*.doc>", which Load_FileFilters parses back into the same two entries.
                Filter = " <" & LstFileFilters.Items.Item(i).ToString & ">"

                DialogFolderPolicy.CurrentFiletype.Text = DialogFolderPolicy.CurrentFiletype.Text & Filter

            Next
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' CurrentFiletype is left untouched, so the caller keeps its previous filters.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
