' Checks the license when the window loads, then finds the snapshot manager's data, module and
' restore folders and offers two tabs over the snapshots that the COM snapshot manager keeps. The
' first tab shows a snapshot's registry elements as a tree, with value and permission lists. The
' second compares checked elements of one snapshot with a later one or with new system data, then
' opens the difference files it writes. Both tabs share LstSnapshotList, and ActionItemNum decides
' what a selection there does. Snapshots are opened by name and closed by name before another is
' opened or when a tab page loses focus.
Imports TaskScheduler
Imports QlmLicenseLib
Imports System.Runtime.InteropServices
Imports System.IO.Path
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Xml
Public Class FrmIntrusionIdentikit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created when the form is constructed. Every snapshot listing, open, close, path lookup and
    ''' file launch in this form goes through this one object.
    ''' </summary>
    Public mySnapshotComobj As CSCOMOBJECTLib.SnapshotManager = CreateObject("CSComObject.SnapshotManager") 'variable for snapshot manager
    ''' <summary>
    ''' Name of the snapshot last picked on either tab. ViewRegistry and CompareDifferences reselect
    ''' it after they rebuild the list. An empty value, or a name no longer in the list, falls back
    ''' to the default selection.
    ''' </summary>
    Public LastSelectedViewSnapshot As String 'a global var used by view registry to save last selected snapshot.
    ''' <summary>
    ''' Written as the Ver attribute of ApplicationInfo by CreateInstallerXml. The Load handler
    ''' compares it with the value getVerNum reads back from that file.
    ''' </summary>
    Dim VersionNum As String = "8.6.3" 'Version Number
    ''' <summary>
    ''' Folder below the data path that receives the element XML files the registry tab writes. The
    ''' Load handler sets it, and LoadViewRegistryTree creates it when it is absent.
    ''' </summary>
    Private ElementStoreLocation As String 'the location for elementgroup.
    ''' <summary>
    ''' Folder for the difference XML files that CompareElements writes, each under a unique name
    ''' from the snapshot manager. It is created on demand before the first comparison.
    ''' </summary>
    Private DifferenceStoreLocation As String 'the location for difference.
    Private LastSelectedCompareSnapshot As String 'a global var used by compare differences to save last selected snapshot.
    ''' <summary>
    ''' Holds one fnList per difference file written since the list was last cleared. This lets a
    ''' double click in LstDifferences find the file behind a node text. It is cleared every time
    ''' LstDifferences is cleared.
    ''' </summary>
    Dim fnLists As ArrayList = New ArrayList() 'a list for all the compare items and result files
    ''' <summary>
    ''' Set to True in the constructor before InitializeComponent. The Load handler only builds the
    ''' window when it is True and closes the form otherwise.
    ''' </summary>
    Dim Initialized As Boolean ' variable to initialize the variables used by snapshot manager
    'at  the load time of the form.
    Dim IEversion7 As Boolean = False
    ''' <summary>
    ''' Every user-visible message and prompt is read by key from the LocalStrings resources of this
    ''' assembly. Lookups follow the UI culture the constructor sets.
    ''' </summary>
    Dim LocalRM As System.Resources.ResourceManager = New System.Resources.ResourceManager("ConfigSafe.LocalStrings", GetType(FrmIntrusionIdentikit).Assembly) 'Variable used for Local Resource Manager
    ' Used for License Module
    Public EvalKey As Boolean = False
    Public PermKey As Boolean = False
    ''' <summary>
    ''' Defaults for the texts shown on the trial form. The Load handler replaces all three from the
    ''' text file named by trialURL when that file exists in the startup folder.
    ''' </summary>
    Public trialproduct As String = "http://www.vendor.example/"
    Public trialpurchase As String = "http://www.vendor.example/shop/"
    Public trialEmail As String = "inq@vendor.example"
    ''' <summary>
    ''' Copied from LicenseModule.QKeyExpired just before the trial form is shown, so the form's
    ''' state can be read later from here.
    ''' </summary>
    Public tmpTrialExpiredFlag As Boolean = False
    ''' <summary>
    ''' Appended directly to Application.StartupPath. It starts with a backslash because that path
    ''' has no trailing separator.
    ''' </summary>
    Dim trialURL As String = "\trialurl.txt"

    ''' <summary>
    ''' Each dialog is created once with the form. The same instance is shown by every ShowDialog
    ''' call from the toolbar handlers below.
    ''' </summary>
    Dim DlgDeleteSnapshot As New DialogDeleteSnapshot
    Dim DlgCreateSnapshot As New DialogCreateSnapshot
    Dim DlgSnapshotProperties As New DialogSnapshotProperties
    Dim DlgManageProfiles As New DialogManageProfiles
    Dim DlgFolderPolicy As New DialogFolderPolicy
    Dim DlgSchedule As New DialogSchedule
    Dim DlgDeleteSchedule As New DialogDeleteSchedule
    Dim DlgRestoreSnapshot As New DialogRestoreSnapshot

    Dim DlgAbout As New About_ConfigSafe_V8

    ''' <summary>
    ''' CSV8path ends up as the first three characters of the module path, so "C:\Tools\Bin\" gives
    ''' "C:\". CSV8bin is the full module folder. CreatePlugin declares its own local CSV8batch
    ''' rather than using this field.
    ''' </summary>
    Dim CSV8batch As String
    Dim CSV8path As String
    Dim CSV8bin As String
    ''' <summary>
    ''' Created in the constructor and used by LicenseProcess. DisplayLicenseForm passes the same
    ''' instance to the license form.
    ''' </summary>
    Protected license As QLM.LicenseValidator

    ''' <summary>
    ''' Module folder of the snapshot manager's DLL. File names are appended to it without a
    ''' separator, so it is expected to end in a backslash.
    ''' </summary>
    Public Shared ObjPath As String
    Public Shared CurrentPath As String
    Public Shared RestorePath As String

    ''' <summary>
    ''' Decides what a selection in LstSnapshotList does. NumViewRegistry loads that snapshot's
    ''' registry elements, NumCompareDifferences prepares a comparison, and any other value does
    ''' nothing. The toolbar handlers also read it to choose which tab to rebuild.
    ''' </summary>
    Dim ActionItemNum As Short 'to show which item is selected by user for action from Actions menu
    Dim NumDeleteSnapshot As Short = 1
    Dim NumRestoreSystemSnapshot As Short = 2
    Dim NumViewRegistry As Short = 3
    Dim NumCompareDifferences As Short = 4
    ''' <summary>
    ''' Passed to LoadSnapshotList. LiveSystemOFF drops the first listed entry, and LiveSystemON
    ''' keeps it.
    ''' </summary>
    Dim LiveSystemOFF As Short = 0
    Dim LiveSystemON As Short = 1
    ''' <summary>
    ''' Names of the base and target snapshots the compare tab has opened. A non-empty name is
    ''' closed through the snapshot manager and reset to empty before the next open and when the
    ''' compare page loses focus.
    ''' </summary>
    Dim CompareDiffSnapshotNameCmb As String = ""
    Dim CompareDiffSnapshotNameLst As String = ""
    'for items in tree view
    Private LstMySnapshot As CSCOMOBJECTLib.Snapshot 'Declare a Snapshot 
    Private LstMyElementGroup As CSCOMOBJECTLib.ElementGroup
    ''' <summary>
    ''' Element group type picked from the radio buttons in LoadTreeViewSysRptCompare.
    ''' CompareElements reuses it, so both snapshots open the same group that the tree shows.
    ''' </summary>
    Private ElementGroupIndex As Integer
    ''' <summary>
    ''' Registry element group of the snapshot opened in the view tab. LoadViewRegistryTree looks up
    ''' elements by name in it.
    ''' </summary>
    Private MyElementGroup As CSCOMOBJECTLib.ElementGroup
    ''' <summary>
    ''' Name of the snapshot the view tab has open. It is closed and reset to empty before another
    ''' is opened and when the view page loses focus.
    ''' </summary>
    Public ViewRegSnapshotName As String = ""
    ''' <summary>
    ''' Element last written out by LoadViewRegistryTree. ViewRegistryTree_AfterSelect asks it for
    ''' value lists, so a tree node can only be handled after that load has run.
    ''' </summary>
    Private MyElement As CSCOMOBJECTLib.Element

#Region " Windows フォーム デザイナで生成されたコード "
    ''' <summary>
    ''' Pairs a compare result file with the tree node text it came from: realNodeName gives the
    ''' node text and realHiddenFN gives the file.
    ''' </summary>
    Class fnList
        Private displayNodeText, hiddenFilename As String
        Public Sub New(ByVal fileName As String, ByVal nodeText As String)
            displayNodeText = nodeText
            hiddenFilename = fileName
        End Sub

        Public ReadOnly Property realNodeName() As String
            Get
                Return displayNodeText
            End Get
        End Property

        Public ReadOnly Property realHiddenFN() As String
            Get
                Return hiddenFilename
            End Get
        End Property

        ''' <summary>
        ''' Joins node text and file name, for example "Run" and "D:\w\a.xml" give "Run -
        ''' D:\w\a.xml". LstDifferences holds only the node text, so lookups go through realNodeName
        ''' and not through this string.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return realNodeName & " - " & realHiddenFN
        End Function

    End Class

    ''' <summary>
    ''' The UI culture is forced to Japanese before InitializeComponent. Designer resources and
    ''' later LocalRM lookups then resolve against the ja-JP resources whatever the system culture
    ''' is.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Windows フォーム デザイナでの、フォーム デザインに必要です。
        System.Threading.Thread.CurrentThread.CurrentUICulture = New _
        System.Globalization.CultureInfo("ja-JP")
        Initialized = True
        InitializeComponent()

        SetTitleBar()

        license = New QLM.LicenseValidator()
    End Sub

    Private Sub SetTitleBar()
        Dim Version As New Version(Application.ProductVersion)
        Me.Text = String.Format("ConfigSafe V8  " & Version.Major & "." & Version.Minor & "." & Version.Build)
    End Sub

#End Region

    ''' <summary>
    ''' Runs startup license validation. On success, an evaluation key only shows the trial form and
    ''' closes the window when trialClick returns as 3. On failure, an expired evaluation key shows
    ''' the trial form and ends the process on 3 or when no permanent key is set. An invalid key is
    ''' retried with the evaluation key, and if that check also fails, an error is shown and the
    ''' process ends.
    ''' </summary>
    Private Sub LicenseProcess()

        Dim isLegalCopy As Boolean = True
        Dim licInfo As String

        LicenseModule.MainreturnMessage = String.Empty
        licInfo = String.Empty

        ' The validator fills isLegalCopy and licInfo by reference. licInfo becomes the trial
        ' form's message.
        If license.ValidateLicenseAtStartup(String.Empty, isLegalCopy, licInfo) Then
            If LicenseModule.QKeyEval Then
                LicenseModule.trialFormMsg = licInfo
                tmpTrialExpiredFlag = LicenseModule.QKeyExpired
                DisplayTrialForm()

                If LicenseModule.trialClick = 3 Then
                    Me.Close()
                End If
            End If
        Else
            If LicenseModule.QKeyExpired Then
                If LicenseModule.QKeyEval Then
                    LicenseModule.trialFormMsg = licInfo
                    tmpTrialExpiredFlag = LicenseModule.QKeyExpired
                    DisplayTrialForm()

                    ' Both flags are read only after the modal trial form has returned, so
                    ' anything that form changes in LicenseModule takes part in this decision.
                    If LicenseModule.trialClick = 3 Or Not LicenseModule.QKeyPermanent Then
                        ' The End statement that follows stops the whole process at once, so none
                        ' of the Load handler's later steps run.
                        Me.Close()
                        End
                    End If
                End If
            ElseIf LicenseModule.QKeyInvalid Then
                ' ライセンスキー検証失敗
                ' 試用版を実行
                If license.ValidateLicense(LicenseModule.QevalKey, String.Empty, String.Empty, isLegalCopy, LicenseModule.MainreturnMessage) Then
                    ' The message returned by the evaluation-key check becomes the trial form
                    ' text, replacing the startup result.
                    LicenseModule.trialFormMsg = LicenseModule.MainreturnMessage

                    If LicenseModule.QKeyEval Then
                        DisplayTrialForm()

                        If LicenseModule.trialClick = 3 Then
                            Me.Close()
                            End
                        End If
                    End If
                Else
                    ' Reached when neither the installed key nor the evaluation key validates. The
                    ' error is shown before the process is ended.
                    MessageBox.Show(LocalRM.GetString("QlmLicenseFrm.MSG_4"), LocalRM.GetString("QlmLicenseFrm.MSG_1"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    End
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shown modally, so LicenseProcess reads LicenseModule.trialClick only after the user has
    ''' closed it.
    ''' </summary>
    Private Sub DisplayTrialForm()
        Dim trialNotice As TrialForm = New TrialForm

        trialNotice.ShowDialog()
    End Sub

    ''' <summary>
    ''' Hands the form's own validator to the license form, so both work on the same validator
    ''' object.
    ''' </summary>
    Public Sub DisplayLicenseForm()
        Dim qlmLicForm As QlmLicenseFrm = New QlmLicenseFrm(license)

        qlmLicForm.ShowDialog()
    End Sub


    ''' <summary>
    ''' The steps run in a fixed order: trial texts from the optional file, then the license check,
    ''' then paths and installer data from the snapshot manager, then the registry view tab. The
    ''' window is closed instead when Initialized is False or when FindProcess reports the scheduler
    ''' process.
    ''' </summary>
    Private Sub FrmIntrusionIdentikit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim trialUrlFile As String = String.Empty
        Dim configFilePath As String = String.Empty

        configFilePath = Application.StartupPath
        trialUrlFile = configFilePath + trialURL

        ' Each of the three lines is read as key=value, and the text after the first '=' is kept,
        ' so "mail=a@b" gives "a@b". A line without '=' gives IndexOf -1, so Substring(0, Length)
        ' keeps the whole line.
        If System.IO.File.Exists(trialUrlFile) Then
            Dim objFile As System.IO.FileStream

            objFile = System.IO.File.OpenRead(trialUrlFile)

            Dim objReader As New System.IO.StreamReader(objFile)

            Dim strline As String = objReader.ReadLine
            Dim ndx As Integer

            ndx = strline.IndexOf("=")
            trialproduct = strline.Substring(ndx + 1, strline.Length - ndx - 1)

            strline = objReader.ReadLine

            ndx = strline.IndexOf("=")
            trialpurchase = strline.Substring(ndx + 1, strline.Length - ndx - 1)

            strline = objReader.ReadLine

            ndx = strline.IndexOf("=")
            trialEmail = strline.Substring(ndx + 1, strline.Length - ndx - 1)
        End If

        LicenseProcess()

        If Initialized Then
            ' FindProcess is asked about the scheduler executable. When it returns True, MSG_1 is
            ' shown and the form is closed instead of being set up.
            If Not mySnapshotComobj.FindProcess("CSScheduler.exe") Then

                ObjPath = mySnapshotComobj.GetModulePath("CSComObject.dll")

                CSV8bin = ObjPath
                ' Drive root taken as the first three characters, for example "C:\". CreatePlugin
                ' writes its batch file there.
                CSV8path = ObjPath.Substring(0, 3)

                ' TxtStatus only carries each value from the snapshot manager into a variable
                ' here. It is cleared before the window is shown.
                TxtStatus.Text = mySnapshotComobj.GetDataFolder()

                CurrentPath = TxtStatus.Text

                TxtStatus.Text = mySnapshotComobj.GetRestoreFolder()
                RestorePath = TxtStatus.Text

                Dim tmpFoldernameArray As String()
                Dim tmpFoldernameEnum As System.Collections.IEnumerator
                Dim tmpTMSubFolder As String
                Dim ndx As Short
                ' Keeps the last backslash-separated part of the data path. If that part is "Bin",
                ' the last four characters are cut, so "D:\Data\Bin" becomes "D:\Data". A trailing
                ' backslash makes the last part empty, and then nothing is cut.
                tmpFoldernameArray = CurrentPath.Split("\")
                tmpFoldernameEnum = tmpFoldernameArray.GetEnumerator

                tmpTMSubFolder = ""
                While tmpFoldernameEnum.MoveNext
                    tmpTMSubFolder = tmpFoldernameEnum.Current.ToString
                End While

                If tmpTMSubFolder = "Bin" Then
                    CurrentPath = CurrentPath.Substring(0, CurrentPath.Length - 4)
                End If

                ' Set the Element File Location
                ElementStoreLocation = CurrentPath & "\csworkingdir\Element"
                DifferenceStoreLocation = CurrentPath & "\csworkingdir\Difference"

                ' Flag passed to SetInstallPath. It is 1 by default and 0 when NoKeyPermission.txt
                ' exists in the module folder.
                ndx = 1
                TxtStatus.Text = ObjPath
                TxtStatus.Text = TxtStatus.Text & "NoKeyPermission.txt"
                If System.IO.File.Exists(TxtStatus.Text) Then
                    ndx = 0
                End If

                TxtStatus.Text = ObjPath
                TxtStatus.Text = TxtStatus.Text & "CS2007Info.xml"

                ' Taken only while the installer XML is missing, which is normally the first run.
                ' TxtStatus is set back to the XML path right before CreateInstallerXml, because
                ' that method saves to whatever path TxtStatus holds.
                If Not System.IO.File.Exists(TxtStatus.Text) Then

                    mySnapshotComobj.SetInstallPath(ndx, CurrentPath)

                    TxtStatus.Text = ObjPath
                    TxtStatus.Text = TxtStatus.Text & "CS2007Info.xml"
                    CreateInstallerXml()
                Else
                    If VersionNum <> getVerNum() Then
                    End If
                End If

                TxtStatus.Text = ""

                LastSelectedViewSnapshot = ""

                MaximizeBox = False

                ' Opens the registry tab and selects a snapshot. ActionItemNum is set to
                ' NumViewRegistry first, so that selection loads the snapshot's elements.
                ViewRegistry()

                Dim tmpIEver As String
                ' Only the first character of the version string is tested, so "7.0.5730" sets the
                ' flag while "11.0" does not.
                tmpIEver = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Internet Explorer", "Version", Nothing)
                If tmpIEver.Substring(0, 1) = "7" Then
                    IEversion7 = True
                End If
            Else
                MsgBox(LocalRM.GetString("FrmIntrusionIdentikit.MSG_1"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))

                Me.Close()
            End If
        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Returns the Ver attribute of the first ApplicationInfo element under the InstallerData root,
    ''' for example "8.6.3". It returns Nothing when the file is missing or fails to load, when the
    ''' root has no children, or when no such attribute exists. Before scanning, it clears the
    ''' registry tab's three lists.
    ''' </summary>
    Private Function getVerNum() As String
        Dim tmpCount As Short
        Dim currentVerNum As String
        Dim tmpFilename As String
        Dim installerXML As XmlDocument

        TxtStatus.Text = ObjPath
        ' TxtStatus briefly holds the module path so the file name can be built from it.
        tmpFilename = TxtStatus.Text + "CS2007Info.xml"
        If My.Computer.FileSystem.FileExists(tmpFilename) = False Then Return Nothing

        Try
            installerXML = New XmlDocument
            installerXML.Load(tmpFilename)
        Catch ex As Exception
            installerXML = Nothing
            currentVerNum = Nothing
            Return currentVerNum
        End Try

        Dim theXMLNode As XmlNode = Nothing
        tmpCount = 0
        ' Counts the root's children only to exit early when there are none.
        For Each theXMLNode In installerXML.Item("InstallerData")
            tmpCount += 1
        Next

        If tmpCount = 0 Then Return Nothing
        Dim oneXMLNode As XmlNode = Nothing
        Dim oneXMLAttribute As XmlAttribute = Nothing

        Try
            LstViewRegistryElemrnts.Items.Clear()
            ListViewPermissionList.Items.Clear()
            ListViewValueSet.Items.Clear()

            For Each oneXMLNode In installerXML.Item("InstallerData")
                ' An ApplicationInfo element without a Ver attribute adds an empty row to
                ' ListViewValueSet, and the scan moves on to the next child.
                If oneXMLNode.Name = "ApplicationInfo" Then
                    Dim tmpListViewItem As New ListViewItem
                    If oneXMLNode.Attributes.Count > 0 Then
                        For Each oneXMLAttribute In oneXMLNode.Attributes
                            If oneXMLAttribute.Name = "Ver" Then
                                currentVerNum = oneXMLAttribute.Value
                                Return currentVerNum
                            End If
                        Next
                    End If
                    tmpListViewItem.UseItemStyleForSubItems = True
                    ListViewValueSet.View = View.Details
                    ListViewValueSet.Items.Add(tmpListViewItem)
                End If
            Next
        Catch xmlEx As Exception
            currentVerNum = Nothing
            Return currentVerNum
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes a two-line batch file at the drive root that changes to the module folder and starts
    ''' the plugin executable. An existing file is left as it is, so the module path first written
    ''' there stays.
    ''' </summary>
    Private Sub CreatePlugin()
        Dim CSV8batch As String
        CSV8batch = CSV8path + "ConfigSafeV8.bat"
        If Not System.IO.File.Exists(CSV8batch) Then
            Dim objWriter As System.IO.StreamWriter = System.IO.File.CreateText(CSV8batch)
            objWriter.WriteLine("cd " + CSV8bin)
            objWriter.WriteLine("CSBPEPlugin.exe")
            objWriter.Flush()
            objWriter.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds an XML declaration and an InstallerData root holding InstallPath, ModulePath and
    ''' RestorePath, each with a Path attribute, plus ApplicationInfo with Name and Ver. It saves to
    ''' the path in TxtStatus.Text, which the caller must set. A failed save is ignored, and
    ''' CreatePlugin runs either way.
    ''' </summary>
    Private Sub CreateInstallerXml()
        Dim objInstallerXMLDoc As New XmlDocument

        Dim xmlDeclaration As XmlDeclaration
        ' Passing Nothing for encoding and an empty standalone leaves both out, giving a
        ' declaration with only version 1.0.
        xmlDeclaration = objInstallerXMLDoc.CreateXmlDeclaration("1.0", Nothing, String.Empty)

        objInstallerXMLDoc.InsertBefore(xmlDeclaration, objInstallerXMLDoc.DocumentElement)

        Dim newxmlElement As XmlElement
        newxmlElement = objInstallerXMLDoc.CreateElement("InstallerData")

        ' Placing the element after the declaration makes it the document element, which getVerNum
        ' later reads through Item("InstallerData").
        objInstallerXMLDoc.InsertAfter(newxmlElement, xmlDeclaration)

        Dim tmpxmlElement As XmlElement

        tmpxmlElement = objInstallerXMLDoc.CreateElement("InstallPath")
        tmpxmlElement.SetAttribute("Path", CurrentPath)
        newxmlElement.AppendChild(tmpxmlElement)

        tmpxmlElement = objInstallerXMLDoc.CreateElement("ModulePath")
        tmpxmlElement.SetAttribute("Path", ObjPath)
        newxmlElement.AppendChild(tmpxmlElement)

        tmpxmlElement = objInstallerXMLDoc.CreateElement("RestorePath")
        tmpxmlElement.SetAttribute("Path", RestorePath)
        newxmlElement.AppendChild(tmpxmlElement)

        tmpxmlElement = objInstallerXMLDoc.CreateElement("ApplicationInfo")
        tmpxmlElement.SetAttribute("Name", "ConfigSafe V8")
        tmpxmlElement.SetAttribute("Ver", VersionNum)
        newxmlElement.AppendChild(tmpxmlElement)

        Try
            objInstallerXMLDoc.Save(TxtStatus.Text)
        Catch ex As Exception
        End Try

        CreatePlugin()
    End Sub


    ''' <summary>
    ''' An empty selection text is ignored. Otherwise the current ActionItemNum decides whether the
    ''' view tab or the compare tab reacts to the pick.
    ''' </summary>
    Private Sub LstSnapshotList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstSnapshotList.SelectedIndexChanged

        If Not LstSnapshotList.Text = "" Then
            Select Case ActionItemNum
                Case NumViewRegistry
                    LoadLstViewRegistryElemrnts()
                Case NumCompareDifferences
                    LstCompareDifferencesAction()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Fills the name and time lists side by side, so entry n in both belongs to snapshot n. A
    ''' creation time of "0" is shown blank. With LiveSystemOFF the first entry is removed from both
    ''' lists, so three snapshots leave two rows that stay aligned.
    ''' </summary>
    Private Sub LoadSnapshotList(ByVal switch As Short)
        Dim ndx As Integer
        Dim tmpSnapname, tmpSnapTime As String

        LstSnapshotList.Items.Clear()
        LstSnapshotTime.Items.Clear()
        Dim cntr As Integer = mySnapshotComobj.GetSnapshotCount()
        For ndx = 0 To cntr - 1
            tmpSnapname = mySnapshotComobj.GetSnapshotName(ndx)
            LstSnapshotList.Items.Insert(ndx, tmpSnapname)
            tmpSnapTime = mySnapshotComobj.GetSnapshotProperty(tmpSnapname, "CreationTime")
            If tmpSnapTime = "0" Then tmpSnapTime = ""
            LstSnapshotTime.Items.Insert(ndx, tmpSnapTime)
        Next
        If switch = LiveSystemOFF Then
            LstSnapshotList.Items.RemoveAt(0)
            LstSnapshotTime.Items.RemoveAt(0)
        End If
    End Sub


    ''' <summary>
    ''' Tab index 0 rebuilds the registry view, and every other index rebuilds the compare tab.
    ''' </summary>
    Private Sub TabControl4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl4.SelectedIndexChanged
        Select Case TabControl4.SelectedIndex
            Case 0
                ViewRegistry()
            Case Else
                CompareDifferences()
        End Select
    End Sub

    ''' <summary>
    ''' Resets the compare tab so that only the snapshot list is usable. The combo and tree open
    ''' after a base snapshot is picked, and the compare button after a target is picked. The list
    ''' is loaded without its first entry, and the registry group is preselected.
    ''' </summary>
    Private Sub CompareDifferences()
        CmbSysRpeCompare.Text = LocalRM.GetString("FrmIntrusionIdentikit.CmbSysRpeCompare_TEXT")
        TxtSysRpeComparegetHive.Text = LocalRM.GetString("FrmIntrusionIdentikit.TxtSysRpeComparegetHive_TEXT")

        ' When the tab is not already at index 1, this raises TabControl4_SelectedIndexChanged.
        ' That handler runs CompareDifferences once more before the rest of this call continues.
        ShowTabControl(4, 1)
        ActionItemNum = NumCompareDifferences
        LstSnapshotList.Items.Clear()
        LstSnapshotTime.Items.Clear()
        TreeViewSysRptCompare.Nodes.Clear()

        LstSnapshotList.Enabled = True
        LoadSnapshotList(LiveSystemOFF)
        LstSnapshotList.Enabled = True
        CmbSysRpeCompare.Enabled = False
        TreeViewSysRptCompare.Enabled = False
        LstDifferences.Items.Clear()
        fnLists.Clear()
        BtnSysRptCompare.Enabled = False
        GrpElementGroup.Enabled = True
        RadRegstry.Checked = True

        ' ActionItemNum was set above, so SetSelected raises SelectedIndexChanged and runs
        ' LstCompareDifferencesAction for the preselected snapshot. FindStringExact matches the
        ' whole name, ignoring case, so "Snap1" does not select an earlier "Snap10".
        If (LastSelectedViewSnapshot <> "") And (LstSnapshotList.FindStringExact(LastSelectedViewSnapshot) <> -1) Then
            LstSnapshotList.SetSelected(LstSnapshotList.FindStringExact(LastSelectedViewSnapshot), True)
        End If
        TxtStatus.Text = LocalRM.GetString("FrmIntrusionIdentikit.TxtStatus_TEXT_1")
    End Sub

    ''' <summary>
    ''' Asks the snapshot manager for the ndx-th snapshot after the selected base, for each index up
    ''' to the snapshot count. Results equal to the text "null" are dropped, and the rest are
    ''' inserted in order. With four snapshots and two later ones, the combo ends up with those two.
    ''' </summary>
    Private Sub LoadCmbSysRpeCompare()
        Dim cntr As Integer = mySnapshotComobj.GetSnapshotCount()
        Dim secondCntr As Integer
        CmbSysRpeCompare.Items.Clear()
        secondCntr = 0
        For ndx = 0 To cntr - 1 Step 1
            ' TxtStatus only carries each name here. It is overwritten with a prompt once the loop
            ' ends.
            TxtStatus.Text = mySnapshotComobj.GetSnapshotAfter(ndx, LstSnapshotList.Text)
            Dim tmpSnap As String = TxtStatus.Text
            If tmpSnap <> "null" Then
                CmbSysRpeCompare.Items.Insert(secondCntr, tmpSnap)
                secondCntr = secondCntr + 1
            End If
        Next
        CmbSysRpeCompare.Text = LocalRM.GetString("FrmIntrusionIdentikit.CmbSysRpeCompare_TEXT")
        TxtStatus.Text = LocalRM.GetString("FrmIntrusionIdentikit.TxtStatus_TEXT_1")
    End Sub

    ''' <summary>
    ''' A new target drops any snapshots the compare tab still has open. It enables the tree and
    ''' compare button and clears the earlier results with their file list.
    ''' </summary>
    Private Sub CmbSysRpeCompare_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSysRpeCompare.SelectedIndexChanged
        If Not (CmbSysRpeCompare.Text = "") Then
            ' close last selected snapshot 
            If (CompareDiffSnapshotNameCmb <> "") Then
                mySnapshotComobj.CloseSnapshot(CompareDiffSnapshotNameCmb)
                CompareDiffSnapshotNameCmb = ""
            End If

            If (CompareDiffSnapshotNameLst <> "") Then
                mySnapshotComobj.CloseSnapshot(CompareDiffSnapshotNameLst)
                CompareDiffSnapshotNameLst = ""
            End If
        End If
        TreeViewSysRptCompare.Enabled = True
        BtnSysRptCompare.Enabled = True
        LstDifferences.Items.Clear()
        fnLists.Clear()
    End Sub

    ''' <summary>
    ''' Enable the controls when users choose a snapshot
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LstCompareDifferencesAction()
        ' The list is cleared and reloaded by CompareDifferences, which can raise this with no
        ' text. Nothing is opened in that case.
        If LstSnapshotList.Text = "" Then Exit Sub

        ' close last selected snapshot 
        If (CompareDiffSnapshotNameCmb <> "") Then
            mySnapshotComobj.CloseSnapshot(CompareDiffSnapshotNameCmb)
            CompareDiffSnapshotNameCmb = ""
        End If

        If (CompareDiffSnapshotNameLst <> "") Then
            mySnapshotComobj.CloseSnapshot(CompareDiffSnapshotNameLst)
            CompareDiffSnapshotNameLst = ""
        End If

        ' The base name goes into TxtSysRpeComparegetHive first, because LoadTreeViewSysRptCompare
        ' reads the snapshot name from that box and not from the list.
        TxtSysRpeComparegetHive.Text = LstSnapshotList.Text
        LastSelectedViewSnapshot = TxtSysRpeComparegetHive.Text
        LoadTreeViewSysRptCompare()

        LoadCmbSysRpeCompare()

        CmbSysRpeCompare.Enabled = True
        TxtStatus.Text = ""
        TxtStatus.Text = LocalRM.GetString("FrmIntrusionIdentikit.TxtStatus_TEXT_2")
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button being cleared and for the one being set, so a switch
    ''' reloads the tree twice. The second reload sees the new group.
    ''' </summary>
    Private Sub RadQuickWatch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadQuickWatch.CheckedChanged
        LstDifferences.Items.Clear()
        fnLists.Clear()
        If LstSnapshotList.Text <> "" Then LoadTreeViewSysRptCompare()
    End Sub

    ''' <summary>
    ''' Same pattern as the other group buttons: old results and their files are forgotten before
    ''' the tree is rebuilt for the chosen group.
    ''' </summary>
    Private Sub RadRegstry_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadRegstry.CheckedChanged

        LstDifferences.Items.Clear()
        fnLists.Clear()

        If LstSnapshotList.Text <> "" Then LoadTreeViewSysRptCompare()
    End Sub

    ''' <summary>
    ''' Same pattern as the other group buttons. The tree is rebuilt only when a base snapshot is
    ''' selected.
    ''' </summary>
    Private Sub RadFileFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadFileFolder.CheckedChanged
        LstDifferences.Items.Clear()
        fnLists.Clear()
        If LstSnapshotList.Text <> "" Then LoadTreeViewSysRptCompare()
    End Sub

    ''' <summary>
    ''' Load Tree for the compare of differences. This Function
    ''' Groups the nodes to the respective groups. It also specifies the group
    ''' index. It shows the parent node also.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadTreeViewSysRptCompare()
        ' When no radio button is checked, ElementGroupIndex keeps its previous value. The tree
        ' gets one group node at Nodes(0), with one child per element name in the group's own
        ' order, and the snapshot is closed again once the names are read.
        Dim ElementIndex As Integer

        TreeViewSysRptCompare.Nodes.Clear()
        If RadRegstry.Checked Then
            ElementGroupIndex = CSCOMOBJECTLib.ElementGroupTypeEnum.Reginfo
        ElseIf RadQuickWatch.Checked Then
            ElementGroupIndex = CSCOMOBJECTLib.ElementGroupTypeEnum.QuickWatch
        ElseIf RadFileFolder.Checked Then
            ElementGroupIndex = CSCOMOBJECTLib.ElementGroupTypeEnum.Dirinfo
        End If
        ' The snapshot name comes from TxtSysRpeComparegetHive, so callers set it first. The close
        ' at the end lets go of that same snapshot, also when it was opened from a browsed file.
        Dim tmpSnapname As String = TxtSysRpeComparegetHive.Text
        LstMySnapshot = mySnapshotComobj.CreateSnapshotInstance(tmpSnapname, 0)
        CompareDiffSnapshotNameCmb = tmpSnapname

        LstMyElementGroup = LstMySnapshot.CreateElementGroupInstance(ElementGroupIndex)
        Dim elementGroupLabel As String = LstMyElementGroup.GetName()
        TreeViewSysRptCompare.Nodes.Add(elementGroupLabel)
        Dim tmpElementCount As Integer = LstMyElementGroup.GetElementCount()
        For ElementIndex = 0 To tmpElementCount - 1
            Dim elementNodeLabel As String = LstMyElementGroup.GetElementName(ElementIndex)
            TreeViewSysRptCompare.Nodes(0).Nodes.Add(elementNodeLabel)
        Next

        TreeViewSysRptCompare.ExpandAll()
        mySnapshotComobj.CloseSnapshot(tmpSnapname)
    End Sub

    ''' <summary>
    ''' Checking the group node collapses the tree, and unchecking it expands it again. The
    ''' children's check marks are not changed here, because CompareElements treats a checked group
    ''' node as selecting every child.
    ''' </summary>
    Private Sub TreeViewSysRptCompare_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewSysRptCompare.AfterCheck
        If TreeViewSysRptCompare.Nodes(0).Checked = True Then                ' check all
            TreeViewSysRptCompare.CollapseAll()
        Else ' when unchecked
            TreeViewSysRptCompare.ExpandAll()
        End If
    End Sub

    ''' <summary>
    ''' Compare all elements and show the difference results.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnSysRptCompare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSysRptCompare.Click
        ' The whole form is disabled while elements are compared and result files are opened, so
        ' no list or button events can interleave with the comparison.
        TxtStatus.Enabled = False
        Me.Enabled = False

        CompareElements()

        Me.Enabled = True
        Me.Focus()

        ' Only the element check marks are cleared afterwards. The group node keeps its state, and
        ' the base name is put back into the path box for the next tree load.
        SysRptCompareClearAll()
        TxtStatus.Text = LocalRM.GetString("FrmIntrusionIdentikit.TxtStatus_TEXT_3")
        TxtStatus.Enabled = True
        TxtSysRpeComparegetHive.Text = LstSnapshotList.Text

        LstSnapshotList.Enabled = True
    End Sub

    ''' <summary>
    ''' Compare all elements and show the difference results.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CompareElements()
        ' Opens the target snapshot from the combo and the base snapshot from the list, each with
        ' the group in ElementGroupIndex. For every child node that is checked or has a checked
        ' group node, it finds the element by name in both snapshots. It then writes a difference
        ' file, records it in fnLists and LstDifferences, and opens it. Both snapshots are closed
        ' at the end.
        Dim ElementCountCmb As Integer
        Dim ElementIndexCmb, elementIndexLst As Integer
        Dim ElementNameCmb As String

        Dim MyElementCmb As CSCOMOBJECTLib.Element = Nothing 'Declare a Element 
        Dim myElementGroupCmb As CSCOMOBJECTLib.ElementGroup
        Dim mySnapshotCmb As CSCOMOBJECTLib.Snapshot 'Declare a Snapshot 
        Dim hasOne As Boolean

        If Not IO.Directory.Exists(DifferenceStoreLocation) Then
            IO.Directory.CreateDirectory(DifferenceStoreLocation)
        End If

        ' Creates the element group from the selected snapshot to compare
        Dim tmpSnapname As String = CmbSysRpeCompare.Text
        mySnapshotCmb = mySnapshotComobj.CreateSnapshotInstance(tmpSnapname, 0)
        myElementGroupCmb = mySnapshotCmb.CreateElementGroupInstance(ElementGroupIndex)
        CompareDiffSnapshotNameCmb = tmpSnapname

        Dim tmpSnapnameFrmTree As String = LstSnapshotList.Text
        LstMySnapshot = mySnapshotComobj.CreateSnapshotInstance(tmpSnapnameFrmTree, 0) 'Create a Snapshot Instance
        LstMyElementGroup = LstMySnapshot.CreateElementGroupInstance(ElementGroupIndex)
        CompareDiffSnapshotNameLst = tmpSnapnameFrmTree

        ' This processes the Heirarchy node IE: TreeNode Element
        Dim oneNode As TreeNode
        Dim tmpnodes As TreeNodeCollection
        Dim GroupNode As TreeNode
        Dim GroupTmpnodeCol As TreeNodeCollection
        Dim isGroupingChecked As Boolean = False
        Dim isElementFound As Boolean = False
        ' *~*~*~ SAMPLE NODE STRUCTURE ~*~*~*~*~*~*~*
        ' + GroupNode
        '   + Checked Child Node
        '   + UnChecked Child Node
        ' *~*~*~*~*~*~*~*~*~*~*~*~*~*~*~*~*~*~*~*~*~*~
        GroupTmpnodeCol = TreeViewSysRptCompare.Nodes
        For Each GroupNode In GroupTmpnodeCol
            ' element group node
            tmpnodes = GroupNode.Nodes
            ' this foreach processes the item within each node and
            ' adds that onto the display result. What its doing is
            ' to process the comparison of differences within the 
            ' element group.
            For Each oneNode In tmpnodes
                ' this is the compare differences node
                isElementFound = True
                ' A checked group node selects every element under it, even those whose own box is
                ' clear.
                If oneNode.Checked Or oneNode.Parent.Checked Then       ' check a node
                    isGroupingChecked = True

                    TxtStatus.Text = oneNode.Text
                    Dim tmpstr As String = TxtStatus.Text + LocalRM.GetString("FrmIntrusionIdentikit.TxtStatus_TEXT_4")

                    ' Processes the element group list (Real element). -1 stays when the element
                    ' is not found.
                    elementIndexLst = -1
                    ' Linear search by exact name. The first element whose name equals the node
                    ' text wins.
                    Dim ElementCountLst As Integer = LstMyElementGroup.GetElementCount()
                    For I = 0 To ElementCountLst - 1 Step 1
                        Dim ElementNameLst As String = LstMyElementGroup.GetElementName(I)
                        If ElementNameLst = oneNode.Text Then
                            elementIndexLst = I
                            Exit For
                        End If
                    Next

                    ' Processes the Combo Box element group (Selection from which a snapshot to compare)
                    ElementIndexCmb = -1
                    ' The same search in the target snapshot's group. ElementIndexCmb stays -1
                    ' when the target lacks the element.
                    ElementCountCmb = myElementGroupCmb.GetElementCount()
                    For I = 0 To ElementCountCmb - 1 Step 1
                        ElementNameCmb = myElementGroupCmb.GetElementName(I)
                        If ElementNameCmb = oneNode.Text Then
                            ElementIndexCmb = I
                            Exit For
                        End If
                    Next

                    ' An element missing from the base snapshot, or from the compared snapshot when
                    ' that is not the live system, has nothing to be compared with, so it is skipped
                    ' rather than compared with another element.
                    If elementIndexLst = -1 Or (ElementIndexCmb = -1 And CmbSysRpeCompare.SelectedIndex <> 0) Then Continue For
                    ' In the branch that compares against a file, the check above ensures the
                    ' target element was found, so MyElementCmb is set for this node and not left
                    ' from an earlier one.
                    If ElementIndexCmb <> -1 Then MyElementCmb = myElementGroupCmb.CreateElementInstanceByIdx(ElementIndexCmb)
                    Dim SelectedElementFromTreeView As CSCOMOBJECTLib.Element = LstMyElementGroup.CreateElementInstanceByIdx(elementIndexLst)
                    ' Each element gets its own unique XML file in the difference folder. The same
                    ' name is written, stored in fnLists and opened.
                    TxtStatus.Text = mySnapshotComobj.GetUniqueFileName("XML", DifferenceStoreLocation)
                    If (CmbSysRpeCompare.SelectedIndex = 0) Then
                        ' With the combo's first entry selected, the snapshot's element data is
                        ' compared with new system data, and no user file is given.
                        hasOne = SelectedElementFromTreeView.SaveDifference(CSCOMOBJECTLib.ElementDataTypeEnum.Snapshotdata, CSCOMOBJECTLib.ElementDataTypeEnum.Newsysdata, "", TxtStatus.Text)
                        ' The list box gets only the node text. The file name stays in fnLists for
                        ' LstDifferences_DoubleClick.
                        Dim mFnList As FrmIntrusionIdentikit.fnList = New FrmIntrusionIdentikit.fnList(TxtStatus.Text, oneNode.Text)
                        fnLists.Add(mFnList)
                        LstDifferences.Items.Add(oneNode.Text)
                        ' Each difference file is opened as soon as it is written, so checking
                        ' several elements opens several files in turn.
                        If IEversion7 Then
                            mySnapshotComobj.FileExecute(TxtStatus.Text)
                        Else
                            mySnapshotComobj.Execute(TxtStatus.Text)
                        End If
                    Else
                        ' Otherwise the target element's data file is passed as user data, and the
                        ' base element is compared against that file.
                        Dim tmpCSfilename As String = MyElementCmb.GetDataFile()
                        hasOne = SelectedElementFromTreeView.SaveDifference(CSCOMOBJECTLib.ElementDataTypeEnum.Snapshotdata, _
                                                                            CSCOMOBJECTLib.ElementDataTypeEnum.UserFile, _
                                                                            tmpCSfilename, TxtStatus.Text)
                        Dim mFnList As FrmIntrusionIdentikit.fnList = New FrmIntrusionIdentikit.fnList(TxtStatus.Text, oneNode.Text)
                        fnLists.Add(mFnList)
                        LstDifferences.Items.Add(oneNode.Text)
                        If IEversion7 Then
                            mySnapshotComobj.FileExecute(TxtStatus.Text)
                        Else
                            mySnapshotComobj.Execute(TxtStatus.Text)
                        End If
                    End If
                End If
            Next
        Next

        ' Notify the user that there are no differences or no selection made
        If Not isGroupingChecked Then
            If isElementFound Then
                Select Case ElementGroupIndex
                    Case CSCOMOBJECTLib.ElementGroupTypeEnum.Reginfo
                        MsgBox(LocalRM.GetString("FrmIntrusionIdentikit.MSG_2"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
                    Case Else
                        MsgBox(LocalRM.GetString("FrmIntrusionIdentikit.MSG_3"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
                End Select
            Else
                MsgBox(LocalRM.GetString("FrmIntrusionIdentikit.MSG_4"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
            End If
        End If

        ' Closes both base snapshot and next snapshot
        mySnapshotComobj.CloseSnapshot(tmpSnapname)
        ' Both names are closed here even though they were recorded in the compare name fields
        ' above.
        mySnapshotComobj.CloseSnapshot(tmpSnapnameFrmTree)

    End Sub

    ''' <summary>
    ''' Lets a snapshot file be picked instead of a list entry. The snapshot list is locked, and on
    ''' OK the file path goes into TxtSysRpeComparegetHive, which LoadTreeViewSysRptCompare opens as
    ''' the snapshot name.
    ''' </summary>
    Private Sub BtnSysRpeCompareHivePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSysRpeCompareHivePath.Click
        LstSnapshotList.Enabled = False
        TreeViewSysRptCompare.Enabled = True
        OpenFileDialog1.InitialDirectory = mySnapshotComobj.GetProfileProperty("DefStoreLocation")

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TxtSysRpeComparegetHive.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Finds the first fnList whose node text equals the clicked entry and opens its stored file. A
    ''' click on empty space has no selected item and is ignored.
    ''' </summary>
    Private Sub LstDifferences_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstDifferences.DoubleClick
        If LstDifferences.SelectedItem Is Nothing Then Exit Sub
        Dim lstNode As String = LstDifferences.SelectedItem.ToString()
        Dim selectedItem As FrmIntrusionIdentikit.fnList = Nothing
        For Each oneList As FrmIntrusionIdentikit.fnList In fnLists
            If oneList.realNodeName = lstNode Then
                selectedItem = oneList
                Exit For
            End If
        Next

        If Not selectedItem Is Nothing Then
            ' The same opener choice that CompareElements uses for each new file.
            If IEversion7 Then
                mySnapshotComobj.FileExecute(selectedItem.realHiddenFN)
            Else
                mySnapshotComobj.Execute(selectedItem.realHiddenFN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving the compare page releases both compare snapshots and clears the path box. A later
    ''' tree load then needs a fresh base selection.
    ''' </summary>
    Private Sub Compare_Registries_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Compare_Registries.Leave
        If (CompareDiffSnapshotNameCmb <> "") Then
            mySnapshotComobj.CloseSnapshot(CompareDiffSnapshotNameCmb)
            CompareDiffSnapshotNameCmb = ""
        End If

        If (CompareDiffSnapshotNameLst <> "") Then
            mySnapshotComobj.CloseSnapshot(CompareDiffSnapshotNameLst)
            CompareDiffSnapshotNameLst = ""
        End If
        TxtSysRpeComparegetHive.Text = ""
    End Sub

    ''' <summary>
    ''' Clears every element check under the group node. Nodes(0) must exist, which
    ''' LoadTreeViewSysRptCompare ensures once a base has been loaded.
    ''' </summary>
    Private Sub SysRptCompareClearAll()
        For ndx = 0 To TreeViewSysRptCompare.Nodes(0).Nodes.Count - 1
            TreeViewSysRptCompare.Nodes(0).Nodes(ndx).Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Checks every element under the group node. Like the clear method, it touches only the group
    ''' node's children.
    ''' </summary>
    Private Sub SysRptCompareCheckAll()
        For ndx = 0 To TreeViewSysRptCompare.Nodes(0).Nodes.Count - 1
            TreeViewSysRptCompare.Nodes(0).Nodes(ndx).Checked = True
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the registry tab with the first entry kept in the list. It selects the last viewed
    ''' snapshot when it is still listed and the first entry otherwise. After Items.Clear the index
    ''' is -1, so either selection raises SelectedIndexChanged and loads the elements.
    ''' </summary>
    Private Sub ViewRegistry()

        ' When the tab is not already at index 0, this raises TabControl4_SelectedIndexChanged,
        ' which runs ViewRegistry once more first.
        ShowTabControl(4, 0)
        ViewRegistryTree.Nodes.Clear()
        ViewRegistryTree.Enabled = False
        ActionItemNum = NumViewRegistry
        LoadSnapshotList(LiveSystemON)

        LstSnapshotList.Enabled = True
        ViewRegistryTree.Enabled = False
        LstViewRegistryElemrnts.Enabled = False
        LstViewRegistryElemrnts.Items.Clear()
        If (LastSelectedViewSnapshot <> "") And (LstSnapshotList.FindStringExact(LastSelectedViewSnapshot) <> -1) Then
            LstSnapshotList.SetSelected(LstSnapshotList.FindStringExact(LastSelectedViewSnapshot), True)
        Else
            LstSnapshotList.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Load elements to the list box when the user choose a snapshot
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadLstViewRegistryElemrnts()
        ' An empty selection only sets the prompt texts. The method then carries on with the open
        ' below.
        If LstSnapshotList.Text = "" Then
            TxtStatus.Text = LocalRM.GetString("FrmIntrusionIdentikit.TxtStatus_TEXT_5")
            TxtViewRegistrySnapshot.Text = LocalRM.GetString("FrmIntrusionIdentikit.TxtViewRegistrySnapshot_TEXT")
        End If

        ' Close the view registry snapshot to load and assign new value 
        If (ViewRegSnapshotName <> "") Then
            ' Only one snapshot stays open for the view tab, so the previous one is closed before
            ' the next is opened.
            mySnapshotComobj.CloseSnapshot(ViewRegSnapshotName)
            ViewRegSnapshotName = ""
        End If

        ViewRegistryTree.Nodes.Clear()

        Dim tmpSnapname As String = LstSnapshotList.SelectedItem
        Dim mySnapshot As CSCOMOBJECTLib.Snapshot 'Declare a Snapshot 
        mySnapshot = mySnapshotComobj.CreateSnapshotInstance(tmpSnapname, 0)
        ' Changing this text clears the value and permission lists through its TextChanged
        ' handler, so the last key's rows do not remain.
        TxtViewRegistrySnapshot.Text = LstSnapshotList.SelectedItem
        LastSelectedViewSnapshot = TxtViewRegistrySnapshot.Text
        ' The registry group, the same one LoadTreeViewSysRptCompare opens when RadRegstry is
        ' checked.
        MyElementGroup = mySnapshot.CreateElementGroupInstance(CSCOMOBJECTLib.ElementGroupTypeEnum.Reginfo)
        Dim tmpElementGroupName As String = MyElementGroup.GetName()

        ViewRegSnapshotName = tmpSnapname

        LstViewRegistryElemrnts.Items.Clear()
        Dim tmpElementCount As Integer = MyElementGroup.GetElementCount()

        ' Inserted in group order, so list index and element index match for the name lookup in
        ' LoadViewRegistryTree.
        For ndx = 0 To tmpElementCount - 1
            Dim tmpElementName As String = MyElementGroup.GetElementName(ndx)
            LstViewRegistryElemrnts.Items.Insert(ndx, tmpElementName)
        Next

        LstViewRegistryElemrnts.Enabled = True

        TxtStatus.Text = LocalRM.GetString("FrmIntrusionIdentikit.TxtStatus_TEXT_6")
    End Sub

    ''' <summary>
    ''' Show the element group in the tree view.
    ''' This function displays the registry tree
    ''' and the value set tree and the permission list.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LstViewRegistryElemrnts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstViewRegistryElemrnts.SelectedIndexChanged

        ' The Enabled test blocks re-entry. Both lists are disabled while the tree loads and
        ' enabled again afterwards.
        If (LstViewRegistryElemrnts.Enabled = True) And (LstViewRegistryElemrnts.Text <> "") Then
            LstSnapshotList.Enabled = False
            LstViewRegistryElemrnts.Enabled = False
            LoadViewRegistryTree()
            TxtStatus.Text = LocalRM.GetString("FrmIntrusionIdentikit.TxtStatus_TEXT_7")
            LstViewRegistryElemrnts.Enabled = True
            LstSnapshotList.Enabled = True
        End If
    End Sub

    ''' <summary>
    '''  Load registry tree view.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadViewRegistryTree()
        ' judge if the element store location is exist or not
        If Not IO.Directory.Exists(ElementStoreLocation) Then
            ' Created here because SaveTextData below writes into this folder.
            IO.Directory.CreateDirectory(ElementStoreLocation)
        End If

        ListViewPermissionList.Items.Clear()
        ListViewValueSet.Items.Clear()

        ' TxtRegPath holds the file name first: element name plus ".xml", so "Run" becomes
        ' "Run.xml". Below it becomes the full path in the element folder.
        TxtRegPath.Text = LstViewRegistryElemrnts.Text

        Dim ElementIndex, ElementNum As Integer

        ' Processes the element group list (Real element)
        Dim compareStrElementList As String = LstViewRegistryElemrnts.Text
        ' If no name matches, ElementIndex keeps its default of 0, and the first element of the
        ' group is used.
        ElementNum = MyElementGroup.GetElementCount()
        For ndx = 0 To ElementNum - 1 Step 1
            Dim compareStrElementListLocal As String = MyElementGroup.GetElementName(ndx)
            If compareStrElementList = compareStrElementListLocal Then
                ElementIndex = ndx
                Exit For
            End If
        Next
        TxtRegPath.Text = TxtRegPath.Text & ".xml"
        MyElement = MyElementGroup.CreateElementInstanceByIdx(ElementIndex)

        ' In this tab the list keeps its first entry. That entry is written from new system data
        ' and every other entry from snapshot data.
        If LstSnapshotList.SelectedIndex = 0 Then
            MyElement.SaveTextData(CSCOMOBJECTLib.ElementDataTypeEnum.Newsysdata, _
            CSCOMOBJECTLib.ElementTextTypeEnum.XMLData, "", ElementStoreLocation, TxtRegPath.Text)
        Else
            MyElement.SaveTextData(CSCOMOBJECTLib.ElementDataTypeEnum.Snapshotdata, _
            CSCOMOBJECTLib.ElementTextTypeEnum.XMLData, "", ElementStoreLocation, TxtRegPath.Text)

        End If

        TxtRegPath.Text = ElementStoreLocation & "\" & TxtRegPath.Text

        ' SaveTextData gives no result that is checked here. The existence of the file is the only
        ' sign that it wrote anything.
        If Not My.Computer.FileSystem.FileExists(TxtRegPath.Text) Then
            MsgBox(LocalRM.GetString("FrmIntrusionIdentikit.MSG_5"), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
            Exit Sub
        End If

        Dim myXMLDoc As XmlDocument

        Try
            myXMLDoc = New XmlDocument
            myXMLDoc.Load(TxtRegPath.Text)
        Catch ex As Exception
            MsgBox(String.Format(LocalRM.GetString("FrmIntrusionIdentikit.MSG_6"), ex.Message), MsgBoxStyle.OkOnly, LocalRM.GetString("Program_Title"))
            myXMLDoc = Nothing
            Exit Sub
        End Try

        ViewRegistryTree.Nodes.Clear()

        Dim theXMLNode As XmlNode
        ' The document's top-level children include the XML declaration, which AddNodeToTree turns
        ' into a root node showing its text.
        For Each theXMLNode In myXMLDoc.ChildNodes
            AddNodeToTree(theXMLNode, Nothing)
        Next
        Me.Cursor = Cursors.Default
        ViewRegistryTree.Enabled = True
        TxtRegPath.Text = ""
    End Sub

    ''' <summary>
    ''' Add a node to the tree.
    ''' </summary>
    ''' <param name="oneNode"></param>
    ''' <param name="fromNode"></param>
    ''' <remarks></remarks>
    Private Sub AddNodeToTree(ByVal oneNode As XmlNode, ByVal fromNode As TreeNode)
        ' Maps the element XML onto ViewRegistryTree. Text nodes add nothing of their own.
        ' ValueSet, PermissionList, Value and Permission pass their parent through without a node.
        ' Other elements add one node per name attribute. When no node is made, oneTreeNode stays
        ' Nothing, and the children are handled as top-level nodes.
        Dim oneTreeNode As TreeNode = Nothing

        If oneNode.NodeType = XmlNodeType.Text Then Exit Sub

        ' Processes LevelOne Nodes
        If oneNode.NodeType = XmlNodeType.XmlDeclaration And fromNode Is Nothing Then
            oneTreeNode = ViewRegistryTree.Nodes.Add(oneNode.OuterXml)
            Exit Sub
        End If

        If Not fromNode Is Nothing Then
            ' Value Set Level Three Node
            If oneNode.Name = "ValueSet" Then
                oneTreeNode = fromNode      ' This is a valueset tag
            End If

            ' Permission List Level Three Node
            If oneNode.Name = "PermissionList" Then
                oneTreeNode = fromNode
            End If

            ' RegKey Level Three Node
            If Not oneNode.Attributes Is Nothing Then
                ' Value and Permission rows get no tree nodes. Their data only reaches the lists
                ' through ValueList.xml in ViewRegistryTree_AfterSelect.
                If oneNode.Name = "Value" Or oneNode.Name = "Permission" Then
                    oneTreeNode = fromNode
                Else
                    Dim oneXMLAttribute As XmlAttribute

                    For Each oneXMLAttribute In oneNode.Attributes
                        If oneXMLAttribute.Name = "name" Then
                            oneTreeNode = fromNode.Nodes.Add(oneXMLAttribute.Value)
                        End If
                    Next
                End If
            End If
        Else    ' This is for the first xml tag
            Dim oneXMLAttribute As XmlAttribute

            For Each oneXMLAttribute In oneNode.Attributes
                If oneXMLAttribute.Name = "name" Then
                    oneTreeNode = ViewRegistryTree.Nodes.Add(oneXMLAttribute.Value)
                End If
            Next
        End If

        ' This is an assignment of the InnerText in tags and leaf nodes. The root element has no
        ' parent tree node, so no content node is added for it; the elements below it still add
        ' their own.
        If oneNode.InnerText <> "" And Not fromNode Is Nothing Then
            ' The content node is added next to the named node and becomes the parent for the
            ' element's children. <Key name="A">x</Key> gives "A" and "Content: x" side by side.
            ' InnerText includes all descendant text, so nested elements repeat their text at each
            ' level.
            oneTreeNode = fromNode.Nodes.Add("Content: " & oneNode.InnerText)
        End If

        Dim nextXMLNode As XmlNode

        If Not oneNode.ChildNodes Is Nothing Then
            ' Recurses depth first with whichever tree node this element ended up with as the
            ' parent.
            For Each nextXMLNode In oneNode.ChildNodes
                AddNodeToTree(nextXMLNode, oneTreeNode)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Show the tree of details of a selected node.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ViewRegistryTree_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles ViewRegistryTree.AfterSelect
        ' FullPath joins node texts with the default backslash, and the first segment is dropped.
        ' "Root\Software\Run" becomes "Software\Run", and a root node alone gives an empty path.
        ' That path is written to ValueList.xml, which is overwritten on every selection and then
        ' read into the two list views.
        TxtRegPath.Text = ViewRegistryTree.SelectedNode.FullPath
        Dim remRoot As String

        If TxtRegPath.Text.Contains("\") Then
            remRoot = TxtRegPath.Text.Substring(0, TxtRegPath.Text.IndexOf("\"c))
            TxtRegPath.Text = TxtRegPath.Text.Substring(remRoot.Length + 1)
        Else
            remRoot = TxtRegPath.Text
            TxtRegPath.Text = ""
        End If

        ' Same rule as the element load: the first list entry reads new system data, and the other
        ' entries read snapshot data.
        If LstSnapshotList.SelectedIndex = 0 Then
            MyElement.SaveTextData(CSCOMOBJECTLib.ElementDataTypeEnum.Newsysdata, _
            CSCOMOBJECTLib.ElementTextTypeEnum.ValueList, TxtRegPath.Text, ElementStoreLocation, "ValueList.xml")
        Else
            MyElement.SaveTextData(CSCOMOBJECTLib.ElementDataTypeEnum.Snapshotdata, _
            CSCOMOBJECTLib.ElementTextTypeEnum.ValueList, TxtRegPath.Text, ElementStoreLocation, "ValueList.xml")

        End If

        Dim tmpfilename As String
        tmpfilename = ElementStoreLocation + "\ValueList.xml"

        ' A missing or unreadable file leaves the earlier rows in both lists untouched.
        If My.Computer.FileSystem.FileExists(tmpfilename) = False Then Exit Sub
        Dim myXMLDoc As XmlDocument

        Try
            myXMLDoc = New XmlDocument
            myXMLDoc.Load(tmpfilename)
        Catch ex As Exception
            myXMLDoc = Nothing
            Exit Sub
        End Try

        Dim theXMLNode As XmlNode = Nothing
        Dim tmpCount As Short = 0
        ' The document element must be RegKey. Without children the method exits before the lists
        ' are cleared.
        For Each theXMLNode In myXMLDoc.Item("RegKey")
            tmpCount += 1
        Next

        If tmpCount = 0 Then Exit Sub
        Try
            ListViewPermissionList.Items.Clear()
            ListViewValueSet.Items.Clear()

            For Each theXMLNode In myXMLDoc.Item("RegKey")
                If theXMLNode.Name = "ValueSet" Then    ' Value Set
                    Dim oneXMLNode As XmlNode

                    ' One row per child. The name attribute becomes the row text, and every other
                    ' attribute becomes a subitem in document order, so the column layout depends
                    ' on the attribute order.
                    For Each oneXMLNode In theXMLNode
                        Dim tmpListViewItem As New ListViewItem
                        If oneXMLNode.Attributes.Count > 0 Then
                            Dim oneXMLAttribute As XmlAttribute

                            For Each oneXMLAttribute In oneXMLNode.Attributes
                                If oneXMLAttribute.Name = "name" Then
                                    tmpListViewItem.Text = oneXMLAttribute.Value
                                Else
                                    tmpListViewItem.SubItems.Add(oneXMLAttribute.Value)
                                End If
                            Next
                        End If
                        tmpListViewItem.UseItemStyleForSubItems = True
                        ListViewValueSet.View = View.Details
                        ListViewValueSet.Items.Add(tmpListViewItem)
                    Next
                End If

                If theXMLNode.Name = "PermissionList" Then
                    Dim oneXMLNode As XmlNode

                    For Each oneXMLNode In theXMLNode
                        Dim tmpLVItem As New ListViewItem
                        If oneXMLNode.Attributes.Count > 0 Then
                            Dim oneXMLAttribute As XmlAttribute

                            ' Same row scheme for permissions, with accessRight as the row text.
                            ' Any error while filling either list is swallowed, and the rows added
                            ' so far remain.
                            For Each oneXMLAttribute In oneXMLNode.Attributes
                                If oneXMLAttribute.Name = "accessRight" Then
                                    tmpLVItem.Text = oneXMLAttribute.Value
                                Else
                                    tmpLVItem.SubItems.Add(oneXMLAttribute.Value)
                                End If
                            Next
                        End If
                        ListViewPermissionList.View = View.Details
                        ListViewPermissionList.Items.Add(tmpLVItem)
                    Next
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Close the previous opened snapshot when 
    ''' user click on other component of the form.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub View_Registry_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles View_Registry.Leave
        ' close the snapshot when just select another component of this form (not the last selected snapshot)
        If (ViewRegSnapshotName <> "") Then
            ' Leaving the view page releases its snapshot and clears the snapshot and key path
            ' boxes. The next selection opens it again.
            mySnapshotComobj.CloseSnapshot(ViewRegSnapshotName)
            ViewRegSnapshotName = ""

            TxtViewRegistrySnapshot.Text = ""               ' Clear
            TxtRegPath.Text = ""                            ' Clear
        End If
    End Sub

    ''' <summary>
    '''  Show the event form tool bar
    ''' </summary>
    ''' <param name="TCnum"></param>
    ''' <param name="TCindex"></param>
    ''' <remarks></remarks>
    Private Sub ShowTabControl(ByVal TCnum As Integer, ByVal TCindex As Integer)
        ' Only TCnum 4 is handled. The tab is positioned and sized, then shown, and any other
        ' number does nothing.
        If TCnum = 4 Then
            TabControl4.SelectedIndex = TCindex
            TabControl4.Top = 20
            TabControl4.Height = 470
            TabControl4.Enabled = True
            TabControl4.Visible = True
        End If
    End Sub

#Region "Tool Strip"

    ''' <summary>
    ''' Pattern shared by the toolbar handlers: hide the main controls, run a modal dialog, and on
    ''' OK rebuild whichever tab ActionItemNum names so new snapshots appear. The controls are shown
    ''' again whatever the dialog returned.
    ''' </summary>
    Private Sub ToolStripTakeSystemSnapshot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTakeSystemSnapshot.Click
        LstSnapshotList.Visible = False
        LstSnapshotTime.Visible = False
        TxtSnapshotName.Visible = False
        TxtSnapshotTime.Visible = False
        TabControl4.Visible = False
        TxtStatus.Visible = False
        LabStatus.Visible = False
        If DlgCreateSnapshot.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If ActionItemNum = NumViewRegistry Then
                ViewRegistry()
            Else
                CompareDifferences()
            End If
        End If
        LstSnapshotList.Visible = True
        LstSnapshotTime.Visible = True
        TxtSnapshotName.Visible = True
        TxtSnapshotTime.Visible = True
        TabControl4.Visible = True
        TxtStatus.Visible = True
        LabStatus.Visible = True
    End Sub

    ''' <summary>
    ''' CloseSnapshot runs first, so the view tab's snapshot is closed before the restore dialog
    ''' opens.
    ''' </summary>
    Private Sub ToolStripRestoreSystemSnapshot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripRestoreSystemSnapshot.Click
        CloseSnapshot()
        LstSnapshotList.Visible = False
        LstSnapshotTime.Visible = False
        TxtSnapshotName.Visible = False
        TxtSnapshotTime.Visible = False
        TabControl4.Visible = False
        TxtStatus.Visible = False
        LabStatus.Visible = False
        If DlgRestoreSnapshot.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If ActionItemNum = NumViewRegistry Then
                ViewRegistry()
            Else
                CompareDifferences()
            End If
        End If
        LstSnapshotList.Visible = True
        LstSnapshotTime.Visible = True
        TxtSnapshotName.Visible = True
        TxtSnapshotTime.Visible = True
        TabControl4.Visible = True
        TxtStatus.Visible = True
        LabStatus.Visible = True
    End Sub

    ''' <summary>
    ''' Rebuilds the compare tab, the same as choosing that tab.
    ''' </summary>
    Private Sub ToolStripCompareSystemSnapshot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CompareDifferences()
    End Sub

    ''' <summary>
    ''' Selects the tab opposite the current action. A real change of tab raises the tab handler,
    ''' which rebuilds that tab. The view snapshot is then closed, while ViewRegSnapshotName keeps
    ''' its value.
    ''' </summary>
    Private Sub CloseSnapshot()

        If ActionItemNum = NumViewRegistry Then
            ShowTabControl(4, 1)
        Else
            ShowTabControl(4, 0)
        End If

        If (ViewRegSnapshotName <> "") Then
            mySnapshotComobj.CloseSnapshot(ViewRegSnapshotName)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the handlers that reload only on OK, this one rebuilds the current tab whatever the
    ''' delete dialog returns.
    ''' </summary>
    Private Sub ToolStripDeleteSystemSnapshot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (ViewRegSnapshotName <> "") Then
            mySnapshotComobj.CloseSnapshot(ViewRegSnapshotName)
        End If

        LstSnapshotList.Visible = False
        LstSnapshotTime.Visible = False
        TxtSnapshotName.Visible = False
        TxtSnapshotTime.Visible = False
        TabControl4.Visible = False
        TxtStatus.Visible = False
        LabStatus.Visible = False

        If DlgDeleteSnapshot.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If

        If ActionItemNum = NumViewRegistry Then
            ViewRegistry()
        Else
            CompareDifferences()
        End If

        LstSnapshotList.Visible = True
        LstSnapshotTime.Visible = True
        TxtSnapshotName.Visible = True
        TxtSnapshotTime.Visible = True
        TabControl4.Visible = True
        TxtStatus.Visible = True
        LabStatus.Visible = True
    End Sub

    ''' <summary>
    ''' Shows DlgManageProfiles and follows the shared toolbar pattern.
    ''' </summary>
    Private Sub ToolStripMenuItemManageSnapshots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemManageSnapshots.Click
        LstSnapshotList.Visible = False
        LstSnapshotTime.Visible = False
        TxtSnapshotName.Visible = False
        TxtSnapshotTime.Visible = False
        TabControl4.Visible = False
        TxtStatus.Visible = False
        LabStatus.Visible = False
        If DlgManageProfiles.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If ActionItemNum = NumViewRegistry Then
                ViewRegistry()
            Else
                CompareDifferences()
            End If
        End If
        LstSnapshotList.Visible = True
        LstSnapshotTime.Visible = True
        TxtSnapshotName.Visible = True
        TxtSnapshotTime.Visible = True
        TabControl4.Visible = True
        TxtStatus.Visible = True
        LabStatus.Visible = True
    End Sub

    ''' <summary>
    ''' Shows DlgSnapshotProperties and follows the shared toolbar pattern.
    ''' </summary>
    Private Sub ToolStripMenuItemManageProfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemManageProfiles.Click
        LstSnapshotList.Visible = False
        LstSnapshotTime.Visible = False
        TxtSnapshotName.Visible = False
        TxtSnapshotTime.Visible = False
        TabControl4.Visible = False
        TxtStatus.Visible = False
        LabStatus.Visible = False
        If DlgSnapshotProperties.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If ActionItemNum = NumViewRegistry Then
                ViewRegistry()
            Else
                CompareDifferences()
            End If
        End If
        LstSnapshotList.Visible = True
        LstSnapshotTime.Visible = True
        TxtSnapshotName.Visible = True
        TxtSnapshotTime.Visible = True
        TabControl4.Visible = True
        TxtStatus.Visible = True
        LabStatus.Visible = True
    End Sub

    ''' <summary>
    ''' Scheduling dialog, with the tab rebuilt only when it returns OK.
    ''' </summary>
    Private Sub ToolStripMenuItemScheduleSnapshots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemScheduleSnapshots.Click
        LstSnapshotList.Visible = False
        LstSnapshotTime.Visible = False
        TxtSnapshotName.Visible = False
        TxtSnapshotTime.Visible = False
        TabControl4.Visible = False
        TxtStatus.Visible = False
        LabStatus.Visible = False
        If DlgSchedule.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If ActionItemNum = NumViewRegistry Then
                ViewRegistry()
            Else
                CompareDifferences()
            End If
        End If
        LstSnapshotList.Visible = True
        LstSnapshotTime.Visible = True
        TxtSnapshotName.Visible = True
        TxtSnapshotTime.Visible = True
        TabControl4.Visible = True
        TxtStatus.Visible = True
        LabStatus.Visible = True
    End Sub

    ''' <summary>
    ''' Schedule delete dialog, with the tab rebuilt only when it returns OK.
    ''' </summary>
    Private Sub ToolStripMenuItemDeleteSnapshotSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemDeleteSnapshotSchedule.Click
        LstSnapshotList.Visible = False
        LstSnapshotTime.Visible = False
        TxtSnapshotName.Visible = False
        TxtSnapshotTime.Visible = False
        TabControl4.Visible = False
        TxtStatus.Visible = False
        LabStatus.Visible = False
        If DlgDeleteSchedule.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If ActionItemNum = NumViewRegistry Then
                ViewRegistry()
            Else
                CompareDifferences()
            End If
        End If
        LstSnapshotList.Visible = True
        LstSnapshotTime.Visible = True
        TxtSnapshotName.Visible = True
        TxtSnapshotTime.Visible = True
        TabControl4.Visible = True
        TxtStatus.Visible = True
        LabStatus.Visible = True
    End Sub

    ''' <summary>
    ''' A new snapshot name in the view tab drops the value and permission rows of the key shown
    ''' before.
    ''' </summary>
    Private Sub TxtViewRegistrySnapshot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtViewRegistrySnapshot.TextChanged
        ListViewValueSet.Items.Clear()
        ListViewPermissionList.Items.Clear()
    End Sub

#End Region


    ''' <summary>
    ''' Folder policy dialog in the shared pattern, rebuilding the current tab on OK.
    ''' </summary>
    Private Sub ToolStripPolicyEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPolicyEditor.Click
        LstSnapshotList.Visible = False
        LstSnapshotTime.Visible = False
        TxtSnapshotName.Visible = False
        TxtSnapshotTime.Visible = False
        TabControl4.Visible = False
        TxtStatus.Visible = False
        LabStatus.Visible = False
        If DlgFolderPolicy.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If ActionItemNum = NumViewRegistry Then
                ViewRegistry()
            Else
                CompareDifferences()
            End If
        End If
        LstSnapshotList.Visible = True
        LstSnapshotTime.Visible = True
        TxtSnapshotName.Visible = True
        TxtSnapshotTime.Visible = True
        TabControl4.Visible = True
        TxtStatus.Visible = True
        LabStatus.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps as ToolStripDeleteSystemSnapshot_Click: the view snapshot is closed, the delete
    ''' dialog runs, and the tab is rebuilt whatever the result.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If (ViewRegSnapshotName <> "") Then
            mySnapshotComobj.CloseSnapshot(ViewRegSnapshotName)
        End If

        LstSnapshotList.Visible = False
        LstSnapshotTime.Visible = False
        TxtSnapshotName.Visible = False
        TxtSnapshotTime.Visible = False
        TabControl4.Visible = False
        TxtStatus.Visible = False
        LabStatus.Visible = False

        If DlgDeleteSnapshot.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If

        If ActionItemNum = NumViewRegistry Then
            ViewRegistry()
        Else
            CompareDifferences()
        End If

        LstSnapshotList.Visible = True
        LstSnapshotTime.Visible = True
        TxtSnapshotName.Visible = True
        TxtSnapshotTime.Visible = True
        TabControl4.Visible = True
        TxtStatus.Visible = True
        LabStatus.Visible = True

    End Sub

    ''' <summary>
    ''' The help file is expected in the snapshot manager's module folder and is opened through
    ''' FileExecute. TxtStatus only carries the path and is cleared afterwards.
    ''' </summary>
    Private Sub CSHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSHelp.Click
        TxtStatus.Text = mySnapshotComobj.GetModulePath("CSComObject.dll")
        TxtStatus.Text = TxtStatus.Text + "Configsafe.chm"
        mySnapshotComobj.FileExecute(TxtStatus.Text)
        TxtStatus.Text = ""
    End Sub

    ''' <summary>
    ''' The About dialog changes nothing, so the controls are only hidden and shown again with no
    ''' tab rebuild.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        LstSnapshotList.Visible = False
        LstSnapshotTime.Visible = False
        TxtSnapshotName.Visible = False
        TxtSnapshotTime.Visible = False
        TabControl4.Visible = False
        TxtStatus.Visible = False
        LabStatus.Visible = False
        DlgAbout.ShowDialog()
        LstSnapshotList.Visible = True
        LstSnapshotTime.Visible = True
        TxtSnapshotName.Visible = True
        TxtSnapshotTime.Visible = True
        TabControl4.Visible = True
        TxtStatus.Visible = True
        LabStatus.Visible = True
    End Sub

    Private Sub ToolStripDropDownButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.Click

    End Sub

End Class
