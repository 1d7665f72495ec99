Imports System.IO
Imports HundredMilesSoftware.UltraID3Lib
Public Class frmMain

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Our xml class
    Private tree As TreeViewDataAccess

    'Our Ultraid3 MP3 class
    Private m_UltraID3 As New UltraID3

    ''' <summary>
    ''' Compares the text of one column, so the CD# column sorts as text. The zero padding keeps
    ''' that in number order. The list's Sorting gives the direction, as each column click turns it.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Private col As Integer
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Integer)
            col = column
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim iResult As Integer = [String].Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
            If CType(x, ListViewItem).ListView.Sorting = SortOrder.Descending Then iResult = -iResult
            Return iResult
        End Function
    End Class 'ListViewItemComparer

    Sub SaveDBFolder(Optional ByVal sFolderPath As String = "")
        Dim tvTmp As TreeView
        Dim node As TreeNode
        Dim sFilename As String
        If sFolderPath = "" Then
            sFolderPath = sDBFileName
        End If
        ' The folder holds one file per CD of the tree, so files of removed or renumbered CDs go.
        For Each sFilename In Directory.GetFiles(sFolderPath, "CD???.xml")
            File.Delete(sFilename)
        Next
        'Save all folders as separate xml files
        For Each node In treeMain.Nodes
            ' Root node text must start with "CD" and three digits, as in "CD042 Music". That node
            ' saves as CD042.xml, one file per CD. Shorter or non-numeric text throws here, and
            ' callers catch it.
            If CInt(node.Text.Substring(2, 3)) < 10 Then
                sFilename = "CD00" & CStr(CInt(node.Text.Substring(2, 3)))
            ElseIf CInt(node.Text.Substring(2, 3)) < 100 Then
                sFilename = "CD0" & CStr(CInt(node.Text.Substring(2, 3)))
            Else
                sFilename = "CD" & CStr(CInt(node.Text.Substring(2, 3)))
            End If
            ' A throwaway TreeView holds a clone, so SaveTreeViewData writes just this CD and
            ' treeMain is left unchanged.
            tvTmp = New TreeView
            tvTmp.Nodes.Add(node.Clone)
            TreeViewDataAccess.SaveTreeViewData(tvTmp, sFolderPath & "\" & sFilename & ".xml")
            node = Nothing
        Next
        OBJfrmMain.Text = "CDDB - " & sDBFileName
        sDBFileName = sFolderPath
        Me.Text = "CDDB - " & sDBFileName

        MsgLog(sDBFileName & " saved succssefully !", False)
    End Sub
    Sub OpenDBFolder(ByVal sFolderPath As String)
        Dim DrInfo As New System.IO.DirectoryInfo(sFolderPath)
        Dim F1 As System.IO.FileInfo
        Dim bUrlExists As Boolean

        prgMain.Value = 0
        ' Every file in the folder counts, not only .xml files, because Value also steps once per
        ' file in the loop below.
        prgMain.Maximum = DrInfo.GetFiles.GetLength(0)
        If DrInfo.GetFiles.Length > 0 Then
            treeMain.Nodes.Clear()
        Else
            MsgLog("Folder " & DrInfo.FullName & " is empty !", False)
            Exit Sub
        End If
        'New url detection before adding it to the recent
        bUrlExists = False
        ' Exact text match, so the same folder spelled in another letter case is added again.
        For i As Integer = 0 To mnuitmOpenRecent.MenuItems.Count - 1
            If mnuitmOpenRecent.MenuItems(i).Text = sFolderPath Then
                bUrlExists = True
                Exit For
            End If
        Next
        'Add new url to the recent list
        If bUrlExists = False Then
            ' The menu text is the folder path; mnuitmFileOpenRecent reads it back from the
            ' sender.
            mnuitmOpenRecent.MenuItems.Add(sFolderPath, New System.EventHandler(AddressOf mnuitmFileOpenRecent))
            mnuitmOpenRecent.Visible = True
        End If
        For Each F1 In DrInfo.GetFiles
            If F1.Extension = ".xml" Then
                TreeViewDataAccess.LoadTreeViewData(treeMain, F1.FullName)
            End If
            With prgMain
                .Value += 1
            End With
        Next
        If treeMain.Nodes.Count = 0 Then
            MsgLog("Folder " & DrInfo.FullName & " contains no valid data files !", False)
            Exit Sub
        End If
        F1 = Nothing
        'Set the MainForm caption
        OBJfrmMain.Text = "CDDB - " & sDBFileName
        sDBFileName = sFolderPath
        'Assign filename as caption for db
        Me.Text = "CDDB - " & sDBFileName
        stpanCDsCount.Text = CStr(treeMain.GetNodeCount(False))
        stpanItemsCount.Text = CStr(treeMain.GetNodeCount(True))

        MsgLog(sDBFileName & " saved succssefully !", False)
    End Sub
    Sub LoadExtraItemsInfo(ByVal sFilename As String)
        Dim sin As New StreamReader(sFilename)
        Dim sTmp As String = sin.ReadToEnd
        sin.Close()
    End Sub
    ''' <summary>
    ''' Layout of config.axi, which must stay in step with LoadSettings: the autoload path, then
    ''' True or False for tree editing, then the "OpenRecent:" marker, then the recent count minus
    ''' one, then one path per line. For example, three recent folders write 2 and then the three
    ''' paths.
    ''' </summary>
    Sub SaveSettings()
        Dim sWriter As New StreamWriter(Application.StartupPath & "\config.axi")
        'First line the Autoload DB path
        sWriter.WriteLine(OBJfrmSettings.txtAutoLoadDBPath.Text)
        'Second line TreeView editing ?
        sWriter.WriteLine(OBJfrmSettings.chkTreeviewEdit.Checked)
        'Third line segment mark
        sWriter.WriteLine("OpenRecent:")
        'Forth line Recent url count
        sWriter.WriteLine(mnuitmOpenRecent.MenuItems.Count - 1)
        'Other lines are the recent Urls
        For i As Integer = 0 To mnuitmOpenRecent.MenuItems.Count - 1
            sWriter.WriteLine(mnuitmOpenRecent.MenuItems.Item(i).Text)
        Next
        'Close the writer stream
        sWriter.Close()
    End Sub
    Function LoadSettings() As Boolean
        If File.Exists(Application.StartupPath & "\config.axi") Then
            Dim sReader As New StreamReader(Application.StartupPath & "\config.axi")
            Dim sTmp As String = Nothing
            Dim iTmp As Integer
            Dim i As Integer
            ' Any read or conversion error ends the read quietly. Recent entries read before the
            ' error stay in the menu, and sTmp keeps whatever path was read.
            Try
                'Read the autoload path and apply the treeview edit property
                sTmp = sReader.ReadLine
                OBJfrmSettings.txtAutoLoadDBPath.Text = sTmp
                OBJfrmSettings.chkTreeviewEdit.Checked = CType(sReader.ReadLine, Boolean)
                treeMain.LabelEdit = OBJfrmSettings.chkTreeviewEdit.Checked
                'jump to the second segment (OpenRecent)
                sReader.ReadLine()
                ' The stored count is one less than the number of entries, so "0 To iTmp" reads
                ' them all. A saved value of -1, written for an empty recent menu, reads nothing.
                iTmp = CType(sReader.ReadLine, Integer)
                'Loop number of recent items times
                For i = 0 To iTmp
                    mnuitmOpenRecent.MenuItems.Add(sReader.ReadLine)
                    AddHandler mnuitmOpenRecent.MenuItems.Item(mnuitmOpenRecent.MenuItems.Count - 1).Click, AddressOf mnuitmFileOpenRecent
                Next
                'Finally closing the stream
                sReader.Close()
            Catch ex As Exception
                sReader.Close()
            End Try
            If Directory.Exists(sTmp) Then
                MsgLog("Loading Startup DB, Please wait...", False)
                OpenDBFolder(sTmp)
            Else
                MsgLog("Welcome to CDDB by Robin from Samplesoft 2006 !", False)
                sDBFileName = "NewDB"
            End If
            ' True only when the settings file existed. Otherwise the function ends with its
            ' default value, False.
            Return True
        Else
            'If first vist
            MsgLog("Welcome for your first vist to CDDB by Robin from Samplesoft 2006 !", True)
            'Reset all configurations settings if any
            OBJfrmSettings.picIconPreview.Image = OBJfrmMain.imglstTree.Images.Item(0)
            sDBFileName = "NewDB"
            OBJfrmMain.Text = "CDDB - " & sDBFileName
        End If
    End Function
    ''' <summary>
    ''' Walks the root nodes in tree order and returns the first CD number with no node, so the
    ''' collection stays compact. This relies on treeMain.Sorted and on the zero-padded "CDnnn"
    ''' prefix, which makes text order match number order up to 999. For example, CD001, CD002 and
    ''' CD004 give 3. Running past the last node throws, and the Catch returns i + 1.
    ''' </summary>
    Private Function GetFreeCDIndex() As Integer
        'if the treeview has no items use first one
        If treeMain.GetNodeCount(False) < 1 Then
            Return 1
        Else
            'We want to start from 0 to find the XX+1 cd to have a compact collection
            Dim i As Integer = 0
            Try
                'Keep looping or searching until some condition inside is met, then exit the loop
                While CInt(treeMain.Nodes(i).Text.Substring(2, 3)) = i + 1
                    i += 1 'could be viewed as counter too
                End While
            Catch Ex As Exception
                'Return the value that i should have had in the while loop beffore violating the condition
                '(violating means that array chelf i is empty therefore exception)
                Return i + 1
            End Try
            'if for some unexpected reason the exception was NOT thrown, Return the default minimal value
            Return i + 1
        End If
    End Function
    Sub RenameItem(ByVal sCollectionName As String, ByVal iCollectionImageIndex As Integer, Optional ByVal iCDIndex As Integer = -1)
        ' -1 means a node that is not a CD; its text is set with no "CDnnn " prefix.
        If iCDIndex <> -1 Then
            Dim sNodeText As String
            ' Pads to three digits, for example 7 gives "CD007 Name" and 42 gives "CD042 Name".
            If iCDIndex < 10 Then
                sNodeText = "CD00" & CStr(iCDIndex) & " " & sCollectionName
            ElseIf iCDIndex < 100 Then
                sNodeText = "CD0" & CStr(iCDIndex) & " " & sCollectionName
            Else
                sNodeText = "CD" & CStr(iCDIndex) & " " & sCollectionName
            End If
            treeMain.SelectedNode.Text = sNodeText
        Else
            treeMain.SelectedNode.Text = sCollectionName
        End If
        treeMain.SelectedNode.ImageIndex = iCollectionImageIndex

        ' Turning Sorted off and on again makes the tree re-sort, so the renamed node moves to the
        ' place its new text belongs.
        treeMain.Sorted = False
        treeMain.Sorted = True

        MsgLog("Item renamed.", False)
    End Sub
    ''' <summary>
    ''' CountItems and ReadFolder run on T1 and step the bar through Invoke, as it is painted on the
    ''' form's thread.
    ''' </summary>
    Private Sub AddProgressMaximum()
        prgMain.Maximum += 1
    End Sub
    Private Sub CountItems(ByVal sFolder As String)
        'We should ignore error in this small counting process, 
        'we can trick the progress bar by calculation but that would annoy the user for very large CDs
        On Error Resume Next
        ' Adds one to prgMain.Maximum for each file ReadFolder will read, using the same type
        ' test, so the bar's range matches the work. Unreadable folders are skipped because of On
        ' Error Resume Next.
        Dim bFileShouldRead As Boolean
        Dim DrInfo As New System.IO.DirectoryInfo(sFolder)
        Dim DrNext As System.IO.DirectoryInfo
        For Each F1 As System.IO.FileInfo In DrInfo.GetFiles
            bFileShouldRead = False
            'If the listbox is empty
            If OBJfrmReadCD.lstFileTypes.CheckedItems.Count < 1 Then
                'read everything
                bFileShouldRead = True
            Else
                'Else check if the extension is selected for reading
                For Each i As ListViewItem In OBJfrmReadCD.lstFileTypes.CheckedItems
                    ' The extension is upper-cased and its dot removed, for example ".mp3" gives
                    ' "MP3". So the file type list entries must be upper case.
                    If i.Text = UCase(F1.Extension.Replace(".", "")) Then
                        bFileShouldRead = True
                        Exit For
                    End If
                Next
            End If
            If bFileShouldRead Then
                prgMain.Invoke(New MethodInvoker(AddressOf AddProgressMaximum))
            End If
        Next
        For Each DrNext In DrInfo.GetDirectories
            If (DrNext.FullName IsNot Nothing) Then
                CountItems(DrNext.FullName)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Only the leading run of consecutively numbered CDs is examined. Any number outside that run
    ''' gives True.
    ''' </summary>
    Function CheckValidCDIndex(ByVal iCDIndex As Integer) As Boolean
        Dim i As Integer = 0
        If treeMain.GetNodeCount(False) < 1 Then
            Return True
        End If
        Try
            While CInt(treeMain.Nodes(i).Text.Substring(2, 3)) = i + 1
                If i + 1 = iCDIndex Then
                    Return False
                End If
                i += 1
            End While
        Catch ex As Exception
        End Try
        Return True
    End Function

    Sub ReadSelectedDevices()
        ' Runs on T1: the window's controls are changed on the form's thread, through Invoke.
        Me.Invoke(Sub()
                      treeMain.Enabled = False
                      mnuitmItem.Enabled = False
                      mnuitmFile.Enabled = False
                      mnuitmSearch.Enabled = False
                  End Sub)

        Dim sTmpName As String
        If OBJfrmReadCD.numCDIndex.Value < 10 Then
            sTmpName = "CD00" & OBJfrmReadCD.numCDIndex.Value & " " & MySettings.sNodeName
        ElseIf OBJfrmReadCD.numCDIndex.Value < 100 Then
            sTmpName = "CD0" & OBJfrmReadCD.numCDIndex.Value & " " & MySettings.sNodeName
        Else
            sTmpName = "CD" & OBJfrmReadCD.numCDIndex.Value & " " & MySettings.sNodeName
        End If
        ' nodNewNode is built off-screen here and only added to treeMain by tmrMarshal_Tick, once
        ' bT1StateIsON is False.
        nodNewNode = New TreeNode(sTmpName)
        If OBJfrmReadCD.lstIcons.FocusedItem Is Nothing Then
            nodNewNode.ImageIndex = 0
        Else
            nodNewNode.ImageIndex = OBJfrmReadCD.lstIcons.FocusedItem.Index
        End If
        Dim sTmp As String
        Try
            For Each sTmp In MySettings.Devices
                ' The range restarts for each device, so the check below looks only at this
                ' device's count.
                prgMain.Invoke(Sub() prgMain.Value = 0)
                prgMain.Invoke(Sub() prgMain.Maximum = 0)

                MsgLog("Reading devices - Counting " & sTmp & " items...", False)
                CountItems(sTmp)
                If prgMain.Maximum = 0 Then
                    MsgLog("No matching files found in device " & sTmp & "!", True)
                    bT1StateIsON = False
                    T1.Abort()
                    Exit Sub
                End If

                MsgLog("Reading devices - Reading " & sTmp & " items...", False)
                ReadFolder(sTmp, nodNewNode)
            Next
        Catch ex As Exception
            MsgLog(ex.Message, True)
        End Try
        bNeedSave = True
        ' Clearing this flag is the signal tmrMarshal_Tick waits for before it adds the node and
        ' re-enables the menus.
        bT1StateIsON = False

        MsgLog("Device reading done successfully !", True)
        T1.Abort()
    End Sub
    ''' <summary>
    ''' Recursive. Matching files become children with image 1, and subfolders become children with
    ''' image 3 after their own contents are read.
    ''' </summary>
    Private Sub ReadFolder(ByVal sFolder As String, ByRef nodRoot As TreeNode)
        Dim bFileShouldRead As Boolean
        Dim DrInfo As New System.IO.DirectoryInfo(sFolder)
        Dim DrNext As System.IO.DirectoryInfo
        Dim FileTmp As System.IO.FileInfo
        Dim LvItem As ListViewItem
        Dim sDefaultExtraInfoString As String = OBJfrmReadCD.txtExtraInfoString.Text
        Dim nodTmpNode As TreeNode
        Dim iDurationMin As Integer = 0
        Dim iDurationSec As Integer = 0

        Try
            For Each FileTmp In DrInfo.GetFiles
                bFileShouldRead = False
                'If the listbox is empty
                If OBJfrmReadCD.lstFileTypes.CheckedItems.Count < 1 Then
                    'read everything
                    bFileShouldRead = True
                Else
                    'Else check if the extension is selected for reading
                    For Each LvItem In OBJfrmReadCD.lstFileTypes.CheckedItems
                        If LvItem.Text = UCase(FileTmp.Extension.Replace(".", "")) Then
                            bFileShouldRead = True
                            Exit For
                        End If
                    Next
                End If
                If bFileShouldRead Then
                    ' A file whose details cannot be read is still listed, with no extra info.
                    Try
                        If OBJfrmReadCD.chkExtraInfo.Checked Then
                            'Start from the extra info template for every file
                            sDefaultExtraInfoString = OBJfrmReadCD.txtExtraInfoString.Text
                            'Insert the file size info into extra info
                            sDefaultExtraInfoString = sDefaultExtraInfoString.Replace("%S", CStr(FileTmp.Length / 1000) & "Kb")
                            If LCase(FileTmp.Extension) = ".mp3" Then
                                m_UltraID3.Read(FileTmp.FullName)

                                sDefaultExtraInfoString = sDefaultExtraInfoString.Replace("%A", m_UltraID3.Artist)
                                sDefaultExtraInfoString = sDefaultExtraInfoString.Replace("%M", m_UltraID3.Album)
                                sDefaultExtraInfoString = sDefaultExtraInfoString.Replace("%Y", m_UltraID3.Year)
                                'Modifications on duration to match the players strange info
                                If m_UltraID3.Duration.Seconds < 10 Then
                                    ' Hours are folded into minutes and seconds are padded to two
                                    ' digits, for example 1 h 3 min 5 s gives "63:05".
                                    sDefaultExtraInfoString = sDefaultExtraInfoString.Replace("%D", CStr(m_UltraID3.Duration.Minutes + m_UltraID3.Duration.Hours * 60) & ":0" & CStr(m_UltraID3.Duration.Seconds))
                                Else
                                    sDefaultExtraInfoString = sDefaultExtraInfoString.Replace("%D", CStr(m_UltraID3.Duration.Minutes + m_UltraID3.Duration.Hours * 60) & ":" & CStr(m_UltraID3.Duration.Seconds))
                                End If
                                sDefaultExtraInfoString = sDefaultExtraInfoString.Replace("%G", m_UltraID3.Genre)
                                sDefaultExtraInfoString = sDefaultExtraInfoString.Replace("%N", m_UltraID3.TrackNum)

                                iDurationMin += m_UltraID3.Duration.Minutes
                                iDurationSec += m_UltraID3.Duration.Seconds
                                ' Each track adds fewer than 60 seconds to a total already below 60,
                                ' so one carry is always enough.
                                If iDurationSec >= 60 Then
                                    iDurationSec = iDurationSec - 60
                                    iDurationMin += 1
                                End If
                            End If

                            If LCase(FileTmp.Extension) = ".avi" Or LCase(FileTmp.Extension) = ".mov" Or LCase(FileTmp.Extension) = ".mpg" Then
                                Dim cs As New csMovieLibraryPro.csMovieLibrary()
                                cs.filename = FileTmp.FullName
                                cs.openMovie()
                                Dim sSize As String = cs.getDefaultSizeLocation.Replace("0 0 ", "")
                                sDefaultExtraInfoString = sDefaultExtraInfoString.Replace("%R", sSize.Replace(" ", "x"))
                            End If
                        Else
                            'Empty the extra info text
                            sDefaultExtraInfoString = ""
                        End If
                    Catch ex As Exception
                        MsgLog(FileTmp.FullName & " - " & ex.Message, False)
                        sDefaultExtraInfoString = ""
                    End Try
                    ' The extra info follows the file name with no separator, so the template must
                    ' supply its own spacing.
                    nodTmpNode = New TreeNode(FileTmp.Name & sDefaultExtraInfoString)
                    nodTmpNode.ImageIndex = 1
                    nodRoot.Nodes.Add(nodTmpNode)
                    prgMain.Invoke(Sub() prgMain.Value += 1)
                End If
            Next
            ' The folder total is added only when both minutes and seconds are non-zero. For
            ' example, 12 min 7 s gives " [12:07]", and exactly 5:00 gets no label.
            If iDurationSec > 0 And iDurationMin > 0 And OBJfrmReadCD.chkFolderTime.Checked Then
                If iDurationSec < 10 Then
                    nodRoot.Text = nodRoot.Text & " [" & CStr(iDurationMin) & ":0" & CStr(iDurationSec) & "]"
                Else
                    nodRoot.Text = nodRoot.Text & " [" & CStr(iDurationMin) & ":" & CStr(iDurationSec) & "]"
                End If
            End If
            For Each DrNext In DrInfo.GetDirectories
                nodTmpNode = New TreeNode(DrNext.Name)
                nodTmpNode.ImageIndex = 3
                ReadFolder(DrNext.FullName, nodTmpNode)
                ' With removal on, a subfolder is kept only if something under it survived its own
                ' pass.
                If OBJfrmReadCD.chkRemoveEmptyFolder.Checked Then
                    If nodTmpNode.GetNodeCount(True) > 0 Then
                        nodRoot.Nodes.Add(nodTmpNode)
                    End If
                Else
                    'else add it anyway, no reason why to delete empty folder files not wanting to remove empty folders
                    nodRoot.Nodes.Add(nodTmpNode)
                End If
            Next
            If OBJfrmReadCD.chkRemoveEmptyFolder.Checked Then
                If nodRoot.GetNodeCount(True) = 0 Then
                    nodRoot.Remove()
                End If
            End If
        Catch ex As Exception
            MsgLog(sFolder & " - " & ex.Message, False)
        End Try
    End Sub
    Private Sub conmnuTree_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuitmItem.Popup, conmnuTree.Popup
        'Checks for the selected item
        If treeMain.SelectedNode Is Nothing Then
            conmnuitmRemove.Enabled = False
            conmnuitmRename.Enabled = False
            mnuitmItemRemove.Enabled = False
            mnuitmItemEdit.Enabled = False
            conmnuitmPrintCover.Enabled = False
            'We customize the expention menu to reflect the need, to expen all or just selected node
            'And remember that it's VisibleCount plus invisible stuff that we want
            If treeMain.GetNodeCount(True) < 1 Then
                mnuitmExpend.Enabled = False
                conmnuitmExpend.Enabled = False
            Else
                mnuitmExpend.Enabled = True
                conmnuitmExpend.Enabled = True
            End If
        Else
            'Disable CD Printing for non CD (XX YY) folders
            If treeMain.SelectedNode.Text.Substring(0, 2) <> "CD" Then
                conmnuitmPrintCover.Enabled = False
            Else
                conmnuitmPrintCover.Enabled = True
            End If

            conmnuitmRemove.Enabled = True
            conmnuitmRename.Enabled = True
            mnuitmItemRemove.Enabled = True
            mnuitmItemEdit.Enabled = True
            mnuitmExpend.Enabled = True
            conmnuitmExpend.Enabled = True
        End If
    End Sub
    Private Sub conmnuitmAddCD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles conmnuitmAddCD.Click, mnuitmItemAdd.Click
        'If no available CD is found load defaults
        If OBJfrmReadCD.lstDrives.Items.Count = 0 Then
            DriveExtraInfo()
        End If
        'Select first available icon, Removable disk icon if no icon is selected
        If OBJfrmReadCD.lstIcons.Items.Count > 0 Then
            OBJfrmReadCD.lstIcons.Items(2).Selected = True
        End If
        OBJfrmReadCD.numCDIndex.Value = GetFreeCDIndex()
        OBJfrmReadCD.Visible = True
    End Sub
    Private Sub mnuitmFileOpenRecent(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Directory.Exists(sender.text) Then
            OpenDBFolder(sender.text)
        End If
    End Sub
    Private Sub mnuitmFileOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuitmFileOpen.Click
        If bNeedSave Then
            If MsgBox("Current DB wasn't saved yet, continue ?", MsgBoxStyle.YesNo, "Save DB") = MsgBoxResult.No Then
                Exit Sub
            Else
                Call mnuitmFileSave_Click(sender, e)
            End If
        End If
        Dim FBrowser As New FolderBrowserDialog
        FBrowser.ShowNewFolderButton = True
        FBrowser.Description = "Select an input folder"
        'Show a cancel button in the dialog if the result is cancel
        If FBrowser.ShowDialog() = DialogResult.Cancel Then
            'If cancelled exit
            Exit Sub
        End If
        OpenDBFolder(FBrowser.SelectedPath)
    End Sub
    Private Sub mnuitmFileSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuitmFileSave.Click
        ' "NewDB" marks a database that has no folder yet, so Save goes through Save As.
        If sDBFileName = "NewDB" Then
            Call mnuitmSaveAs_Click(sender, e)
            OBJfrmMain.Text = "CDDB - " & sDBFileName
            Exit Sub
        End If
        Try
            SaveDBFolder()
            bNeedSave = False
        Catch Ex As Exception
            MsgLog("Uable to save file ! - " & Ex.Message, True)
        End Try
    End Sub
    ''' <summary>
    ''' Also reached from frmMain_Closing with Nothing arguments. Settings are written before End,
    ''' since End stops the process at once.
    ''' </summary>
    Private Sub mnuitmFileExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuitmFileExit.Click
        If bNeedSave = True Then
            'If edits are detected
            Dim iResult As MsgBoxResult = MsgBox("Save changes before exit ?", MsgBoxStyle.YesNoCancel, "Save Changes")
            Select Case iResult
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    If sDBFileName = "NewDB" Then
                        Call mnuitmSaveAs_Click(sender, e)
                    Else
                        Call mnuitmFileSave_Click(sender, e)
                    End If
            End Select
        End If
        If T1 IsNot Nothing Then
            If T1.IsAlive Then
                T1.Abort()
            End If
        End If
        Call SaveSettings()
        End
    End Sub
    Private Sub conmnuitmRename_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles conmnuitmRename.Click, mnuitmItemEdit.Click
        'We use a Form object (OBJ) in case we need it on another form
        If Not treeMain.SelectedNode Is Nothing Then
            With OBJfrmNewCollection
                If treeMain.SelectedNode.Text.Substring(0, 2) = "CD" Then
                    .lblCDnumber.Visible = True
                    .numCDIndex.Visible = True
                    ' Skips the six characters "CDnnn ", for example "CD012 Films" gives "Films"
                    ' and 12.
                    .txtCollectionName.Text = treeMain.SelectedNode.Text.Substring(6)
                    .numCDIndex.Value = CInt(treeMain.SelectedNode.Text.Substring(2, 3))
                Else
                    .lblCDnumber.Visible = False
                    .numCDIndex.Visible = False
                    .txtCollectionName.Text = treeMain.SelectedNode.Text
                End If
                ' The node's ImageIndex is used as a position in lstIcons, so both icon lists must
                ' keep the same order.
                .lstIcons.Items.Item(treeMain.SelectedNode.ImageIndex).Selected = True
                .Show()
            End With
        End If
    End Sub
    Private Sub conmnuitmRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles conmnuitmRemove.Click, mnuitmItemRemove.Click
        If Not treeMain.SelectedNode Is Nothing Then
            If MsgBox("Are you sure you want to delete this item and all it's subitems ?", MsgBoxStyle.YesNo, "Delete item") = MsgBoxResult.Yes Then
                MsgLog(treeMain.SelectedNode.Text & " removed from collection", False)
                treeMain.SelectedNode.Remove()
                stpanItemsCount.Text = CStr(treeMain.GetNodeCount(True))
                stpanCDsCount.Text = CStr(treeMain.GetNodeCount(False))
                panSearchResults.Visible = False
                bNeedSave = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs on the UI thread every 20 ms and does nothing until the reading side clears
    ''' bT1StateIsON. Then it adds the node, re-enables the UI and stops itself.
    ''' </summary>
    Private Sub tmrMarshal_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrMarshal.Tick
        Try
            If bT1StateIsON = False Then
                'Add data handle current thread status to the treeview
                ' Added when any device gave it files, though a later device held none.
                If nodNewNode.GetNodeCount(True) > 0 Then
                    treeMain.Nodes.Add(nodNewNode)
                    stpanItemsCount.Text = CStr(treeMain.GetNodeCount(True))
                    stpanCDsCount.Text = CStr(treeMain.GetNodeCount(False))
                    bNeedSave = True
                End If

                tmrMarshal.Enabled = False
                treeMain.Enabled = True
                mnuitmItem.Enabled = True
                mnuitmFile.Enabled = True
                mnuitmSearch.Enabled = True
            End If
        Catch ex As Exception
            tmrMarshal.Enabled = False
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnStopThread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopThread.Click
        If Not T1 Is Nothing Then
            If T1.IsAlive Then
                T1.Abort()
            End If
        End If
        sender.enabled = False
        prgMain.Value = 0
        bT1StateIsON = False
        MsgLog("Reading operation terminated by user !", True)
    End Sub
    Private Sub stbarMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles stbarMain.MouseMove
        Dim sTmp As String = ""
        ' Panels are laid out left to right, so each bound adds the widths before it. With 45 px
        ' panels: up to 44 items, up to 89 CDs, up to 134 results, then the message log.
        If e.X < stpanItemsCount.Width Then
            sTmp = stpanItemsCount.Text & " items in database."
        ElseIf e.X < stpanCDsCount.Width + stpanItemsCount.Width Then
            sTmp = stpanCDsCount.Text & " CDs in the collection"
        ElseIf e.X < stpanItemsCount.Width + stpanSearchResultCount.Width + stpanCDsCount.Width Then
            sTmp = stpanSearchResultCount.Text & " results found."
        Else
            ' Shows log entries from index 1 to UBound - 1, one per line.
            For i As Integer = 1 To UBound(sLog, 1) - 2
                sTmp = sTmp & sLog(i) & vbNewLine
            Next
            sTmp = sTmp & sLog(UBound(sLog, 1) - 1)
        End If
        ToolTipMain.SetToolTip(sender, sTmp)
    End Sub
    Private Sub conmnuitmExpendAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmExpendAll.Click, conmnuitmExpendAll.Click
        If treeMain.SelectedNode Is Nothing Then
            treeMain.ExpandAll()
        Else
            treeMain.SelectedNode.ExpandAll()
        End If
    End Sub
    Private Sub conmnuitmCollapseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmCollapseAll.Click, conmnuitmCollapseAll.Click
        If treeMain.SelectedNode Is Nothing Then
            treeMain.CollapseAll()
        Else
            treeMain.SelectedNode.Collapse()
        End If
    End Sub
    Private Sub mnuitmSearchForItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmSearchForItem.Click
        If treeMain.GetNodeCount(True) < 1 Then
            MsgLog("Database is empty, uable to search an empty database !", True)
            Exit Sub
        End If
        If treeMain.SelectedNode Is Nothing Then
            'If no node is selected
            OBJfrmSearch.rbtnSearchAllNodes.Checked = True
        Else
            OBJfrmSearch.rbtnSearchSelectedNode.Checked = True
        End If
        OBJfrmMain.Enabled = False
        OBJfrmSearch.Show()
        OBJfrmSearch.txtSearchValue.Focus()
    End Sub
    Private Sub mnuitmSearch_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuitmSearch.Popup
        If treeMain.GetNodeCount(True) < 1 Then
            mnuitmSearchForItem.Enabled = False
        Else
            mnuitmSearchForItem.Enabled = True
        End If
    End Sub
    Private Sub mnuitmFile_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuitmFile.Popup
        If treeMain.GetNodeCount(True) < 1 Then
            mnuitmFileSave.Enabled = False
        Else
            mnuitmFileSave.Enabled = True
        End If
    End Sub
    Private Sub treeMain_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeMain.AfterSelect
        ToolTipMain.SetToolTip(sender, e.Node.Text)

        ' We cutt off al the extra data stored in the node to
        ' speed up comparing the first 5 chars (Y0X00 or YOX0 or YOXX)
        ' We should however check at from the CDSave/Open function
        ' that the user DOESN'T save foldres starting with the following
        ' five characters "XXX X" # refuse it if it has those beginning or just ignore them

        'We want to speed up the process !
        sSelectednode = treeMain.SelectedNode.FullPath.Substring(0, 5)

    End Sub
    Private Sub btnCloseSearchResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSearchResults.Click, mnuitmHideResults.Click
        panSearchResults.Visible = False
        prgMain.Value = 0
        OBJfrmMain.mnuitmHideResults.Enabled = False
    End Sub
    Private Sub treeMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles treeMain.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-click selects the node under the pointer so the context menu acts on it. On
            ' empty space this gives Nothing, and the popup then disables the item commands.
            treeMain.SelectedNode = treeMain.GetNodeAt(New Point(e.X, e.Y))
        End If
    End Sub
    Private Sub mnuitmNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuitmFileNew.Click
        'Check if there's an opend DB with data, cleared DB means no action is needed
        If treeMain.GetNodeCount(False) > 0 Then
            If bNeedSave Then
                'If edits are detected
                Dim iResult As MsgBoxResult = MsgBox("Save changes before exit ?", MsgBoxStyle.YesNoCancel, "Save Changes")
                Select Case iResult
                    Case MsgBoxResult.Cancel
                        Exit Sub
                    Case MsgBoxResult.Yes
                        If sDBFileName = "NewDB" Then
                            Call mnuitmSaveAs_Click(sender, e)
                        Else
                            Call mnuitmFileSave_Click(sender, e)
                        End If
                End Select
            End If
            panSearchResults.Visible = False
            treeMain.Nodes.Clear()
            sDBFileName = "NewDB"
            OBJfrmMain.Text = "CDDB - " & sDBFileName

            MsgLog("New database started.", False)
        End If
    End Sub
    Private Sub mnuitmFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuitmFile.Click
        If treeMain.GetNodeCount(False) < 1 Then
            mnuitmFileSave.Enabled = False
            mnuitmSaveAs.Enabled = False
            mnuitmFileNew.Enabled = False
        Else
            mnuitmFileSave.Enabled = True
            mnuitmSaveAs.Enabled = True
            mnuitmFileNew.Enabled = True
        End If
    End Sub
    Private Sub mnuitmSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitmSettings.Click
        Me.Enabled = False
        OBJfrmSettings.Show()
    End Sub
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Call mnuitmFileExit_Click(Nothing, Nothing)
        ' Exit ends the program, so it returns only when Cancel was chosen at the save prompt.
        e.Cancel = True
    End Sub
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the Hide button 16 px above the panel bottom. The list fills the rest, with 48 px
        ' left for gaps.
        btnCloseSearchResults.Top = panSearchResults.Height - btnCloseSearchResults.Height - 16
        lstSearchResults.Height = panSearchResults.Height - lblT1.Height - btnCloseSearchResults.Height - 48
    End Sub
    Private Sub mnuitmSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuitmSaveAs.Click
        Dim FBrowser As New FolderBrowserDialog
        FBrowser.ShowNewFolderButton = True
        FBrowser.Description = "Select an output folder"
        'Dialog has a cancel button by default
        If FBrowser.ShowDialog() = DialogResult.Cancel Or Directory.Exists(FBrowser.SelectedPath) = False Then
            'dialog cancellation or empty folder result, abort all
            Exit Sub
        End If
        Try
            SaveDBFolder(FBrowser.SelectedPath)
            bNeedSave = False
        Catch Ex As Exception
            MsgLog("Uable to save file ! - " & Ex.Message, True)
        End Try
    End Sub
    Private Sub conmnuitmPrintCover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conmnuitmPrintCover.Click
        iSelectedNode = treeMain.SelectedNode.Index
        With OBJfrmPrintCover
            .txtCDTitle.Text = treeMain.SelectedNode.Text
            .lstFolders.Items.Clear()
            'Populating the folder listbox with collections and sub folders in CD
            For i As Integer = 0 To treeMain.SelectedNode.GetNodeCount(False) - 1
                .lstFolders.Items.Add(treeMain.SelectedNode.Nodes(i).Text)
            Next
            .Visible = True
            .RefreshCover()
        End With
    End Sub
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim OPF As New OpenFileDialog
        OPF.ShowDialog()
        TreeViewDataAccess.LoadTreeViewData(treeMain, OPF.FileName)
    End Sub
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BringToFront()
        Me.Visible = True
        panSearchResults.Visible = False
        RefreshIconsLists()

        'Check settings file presence
        LoadSettings()
        If mnuitmOpenRecent.MenuItems.Count < 1 Then
            mnuitmOpenRecent.Visible = False
        End If
    End Sub
    Private Sub lstSearchResults_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchResults.VisibleChanged
        Call frmMain_Resize(Nothing, Nothing)
    End Sub
    Private Sub lstSearchResults_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstSearchResults.ColumnClick

        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        ' object.
        lstSearchResults.ListViewItemSorter = New ListViewItemComparer(e.Column)
        ' Toggle the sort order.
        If lstSearchResults.Sorting = SortOrder.Ascending Then
            lstSearchResults.Sorting = SortOrder.Descending
        Else
            lstSearchResults.Sorting = SortOrder.Ascending
        End If
        ' Call Sort.
        lstSearchResults.Sort()

    End Sub
    Private Sub lstSearchResults_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchResults.SelectedIndexChanged

    End Sub
    Private Sub conmnuitmAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conmnuitmAbout.Click
        If OBJfrmAbout Is Nothing Then
            OBJfrmAbout = New frmAbout
        End If
        OBJfrmAbout.ShowDialog()
    End Sub
End Class
