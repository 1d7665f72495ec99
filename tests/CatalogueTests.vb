''' <summary>
''' Drives the main form's catalogue features the way a user does, through menu clicks, dialog
''' answers queued with AnswerNext and control events raised with Raise, then checks the tree, the
''' status bar, the saved files and the program's shared flags. Each test builds its own tree with
''' MakeTree, which also hides search results and clears the selection, so a selection left by an
''' earlier test cannot narrow a search or an expand. bNeedSave, sDBFileName and the recent-files
''' menu are shared between tests, so tests that raise bNeedSave put it back to False, and tests
''' that count recent entries clear the menu first. A dialog's answer is always queued before the
''' click that opens it, because the modal dialog blocks that click until it is answered.
''' </summary>
Public Class CatalogueTests
  ''' <summary>
  ''' Three CDs as reading makes them: CD007 with "Music\Disc 1\Song One.mp3", CD042 with
  ''' "SONG Loud.mp3", CD123 with "Films\clip.avi".
  ''' </summary>
  Private Sub MakeTree()
    ClearTree()
    ' A selected node limits a search to that CD (see SearchFindsInSavedCDs), so a selection left
    ' over from an earlier test would change its results.
    HideResultsAndClearSelection()
    With OBJfrmMain.treeMain.Nodes
      ' The tree holds 9 nodes: CD007 with Music, Disc 1 and Song One.mp3 is 4, CD042 with its
      ' song is 2, and CD123 with Films and clip.avi is 3. The item counts asserted later are
      ' taken from these.
      .Add(New TreeNode("CD007 Seven", {New TreeNode("Music", {New TreeNode("Disc 1", {New TreeNode("Song One.mp3", 1, 1)})})}) With {.ImageIndex = 2})
      .Add(New TreeNode("CD042 Forty", {New TreeNode("SONG Loud.mp3", 1, 1)}))
      .Add(New TreeNode("CD123 Many", {New TreeNode("Films", {New TreeNode("clip.avi")})}))
    End With
  End Sub

  Private Sub HideResultsAndClearSelection()
    OBJfrmMain.panSearchResults.Visible = False
    OBJfrmMain.treeMain.SelectedNode = Nothing
  End Sub

  ''' <summary>
  ''' Returns the root node texts in tree order, which shows both which CDs are present and how they
  ''' are sorted.
  ''' </summary>
  Private Function Texts() As String()
    Return OBJfrmMain.treeMain.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()
  End Function

  <Fact>
  Public Sub SaveWritesOneFilePerCDAndOpenReadsThemBack()
    MakeTree()
    Dim sDB As String = NewFolder("db")
    OBJfrmMain.SaveDBFolder(sDB)
    ' Each CD is written to a file named by its index prefix alone, so the file names do not
    ' depend on the CD titles.
    Assert.Equal({"CD007.xml", "CD042.xml", "CD123.xml"}, Directory.GetFiles(sDB).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
    Assert.Equal("CDDB - " & sDB, OBJfrmMain.Text)
    OBJfrmMain.treeMain.Nodes(1).Remove()
    ' Called with no folder, it saves to the folder used last; the file of the removed CD042
    ' disappears, so a save removes the files of CDs that are gone as well as writing the others.
    OBJfrmMain.SaveDBFolder()
    Assert.False(File.Exists(Path.Combine(sDB, "CD042.xml")))

    ' Cleared so that File > New does not stop at the Save Changes prompt with no answer queued.
    bNeedSave = False
    OBJfrmMain.mnuitmFileNew.PerformClick()
    Assert.Equal(0, OBJfrmMain.treeMain.Nodes.Count)
    Assert.Equal("NewDB", sDBFileName)

    ' Cleared so the check below can count the entries that the two opens add.
    OBJfrmMain.mnuitmOpenRecent.MenuItems.Clear()
    OBJfrmMain.OpenDBFolder(sDB)
    ' The folder is opened twice on purpose: the asserts below expect two CDs rather than four,
    ' and a single recent entry.
    OBJfrmMain.OpenDBFolder(sDB)
    Assert.Equal({"CD007 Seven", "CD123 Many"}, Texts())
    Assert.Equal(2, OBJfrmMain.treeMain.Nodes(0).ImageIndex)
    Assert.Equal("Song One.mp3", OBJfrmMain.treeMain.Nodes(0).Nodes(0).Nodes(0).Nodes(0).Text)
    ' 7 items: CD007 (4 nodes) plus CD123 (3 nodes), since CD042 was removed before the last save.
    Assert.Equal("7", OBJfrmMain.stpanItemsCount.Text)
    Assert.Equal("2", OBJfrmMain.stpanCDsCount.Text)
    Assert.Equal({sDB}, OBJfrmMain.mnuitmOpenRecent.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text).ToArray())

    OBJfrmMain.treeMain.Nodes.Clear()
    ' Clicking the recent entry opens that folder again, which refills the tree that was just
    ' cleared.
    OBJfrmMain.mnuitmOpenRecent.MenuItems(0).PerformClick()
    Assert.Equal(2, OBJfrmMain.treeMain.Nodes.Count)

    ' File > Open on read CDs that have no folder yet: Yes saves them through Save As, then opens.
    MakeTree()
    sDBFileName = "NewDB"
    bNeedSave = True
    Dim sNewDB As String = NewFolder("newdb")
    ' Answers in the order the dialogs appear: Yes to saving the unsaved CDs, the folder for Save
    ' As, then the folder to open.
    AnswerNext("Yes")
    AnswerNext("OK", sNewDB)
    AnswerNext("OK", sDB)
    OBJfrmMain.mnuitmFileOpen.PerformClick()
    Assert.Equal(3, Directory.GetFiles(sNewDB, "CD???.xml").Length)
    Assert.False(bNeedSave)
    Assert.Equal({"CD007 Seven", "CD123 Many"}, Texts())
    Assert.Equal("CDDB - " & sDB, OBJfrmMain.Text)
  End Sub

  ''' <summary>File > Save into a folder where a CD's file cannot be written: reported, changes kept.</summary>
  <Fact>
  Public Sub AFailedSaveIsReportedAndKeepsTheChanges()
    MakeTree()
    Dim sDB As String = NewFolder("unwritable")
    ' A folder named like CD042's file makes writing that file fail while the other two can still
    ' be written.
    Directory.CreateDirectory(Path.Combine(sDB, "CD042.xml"))
    sDBFileName = sDB
    bNeedSave = True
    OBJfrmMain.mnuitmFileSave.PerformClick()
    Assert.Contains("Uable to save file", OBJfrmMain.stpanMessages.Text)
    Assert.True(bNeedSave)
    ' Reset so that later tests do not meet a Save Changes prompt with no answer queued.
    bNeedSave = False
  End Sub

  <Fact>
  Public Sub NewAsksToSaveChanges()
    MakeTree()
    bNeedSave = True
    ' Cancel on the Save Changes prompt leaves the tree untouched; the No answer below discards
    ' the changes and clears the tree.
    AnswerNext("Cancel")
    OBJfrmMain.mnuitmFileNew.PerformClick()
    Assert.Equal("Save Changes", LastCaption)
    Assert.Equal(3, OBJfrmMain.treeMain.Nodes.Count)
    AnswerNext("No")
    OBJfrmMain.mnuitmFileNew.PerformClick()
    Assert.Equal(0, OBJfrmMain.treeMain.Nodes.Count)
    bNeedSave = False
  End Sub

  ''' <summary>Search > Search for item, then Search in frmSearch, as the user starts it.</summary>
  Private Function Search(ByVal sText As String, ByVal bCase As Boolean) As String()
    OBJfrmMain.mnuitmSearchForItem.PerformClick()
    OBJfrmSearch.chkCaseSensetive.Checked = bCase
    OBJfrmSearch.txtSearchValue.Text = sText
    OBJfrmSearch.btnSearch.PerformClick()
    WaitForThread()
    ' Each result row becomes its column texts joined by ";". The rows are sorted ordinally so the
    ' expected arrays do not depend on the list's own order; ordinally "SONG Loud.mp3" comes
    ' before "Song One.mp3" because "O" (0x4F) sorts before "o" (0x6F).
    Return OBJfrmMain.lstSearchResults.Items.Cast(Of ListViewItem).Select(Function(i) String.Join(";", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
  End Function

  <Fact>
  Public Sub SearchFindsInSavedCDs()
    MakeTree()
    OBJfrmMain.SaveDBFolder(NewFolder("search"))
    ' The result columns are the file name, the CD index, and the path of its parent nodes joined
    ' by " | " with a trailing separator. Without case sensitivity both songs match.
    Assert.Equal({"SONG Loud.mp3;CD042;CD042 Forty | ", "Song One.mp3;CD007;CD007 Seven | Music | Disc 1 | "}, Search("song", False))
    Assert.True(OBJfrmMain.mnuitmHideResults.Enabled)
    Assert.Equal("2", OBJfrmMain.stpanSearchResultCount.Text)
    ' Case-sensitive "Song" leaves out "SONG Loud.mp3".
    Assert.Equal({"Song One.mp3;CD007;CD007 Seven | Music | Disc 1 | "}, Search("Song", True))

    ' With CD042 selected only that CD is searched, so Song One.mp3 in CD007 is no longer found.
    OBJfrmMain.treeMain.SelectedNode = OBJfrmMain.treeMain.Nodes(1)
    Assert.Equal({"SONG Loud.mp3;CD042;CD042 Forty | "}, Search("song", False))
    Assert.Empty(Search("none", False))
    ' A search with no hits leaves Hide Results disabled.
    Assert.False(OBJfrmMain.mnuitmHideResults.Enabled)
  End Sub

  <Fact>
  Public Sub SearchRulesAndResultsList()
    MakeTree()
    OBJfrmMain.SaveDBFolder(NewFolder("search"))
    Search("song", False)
    Dim oReader As Threading.Thread = T1
    ' An empty search text starts no new search thread (T1 is still the earlier one) and leaves
    ' the search form open, which the Cancel click then closes.
    Search("", False)
    Assert.Same(oReader, T1)
    Assert.True(OBJfrmSearch.Visible)
    OBJfrmSearch.btnCancel.PerformClick()

    ' A click on column 1, the CD index, sorts the rows by it.
    Raise(OBJfrmMain.lstSearchResults, "OnColumnClick", New ColumnClickEventArgs(1))
    Assert.Equal({"CD007", "CD042"}, OBJfrmMain.lstSearchResults.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
    OBJfrmMain.mnuitmHideResults.PerformClick()
    Assert.False(OBJfrmMain.mnuitmHideResults.Enabled)
  End Sub

  <Fact>
  Public Sub EditRenamesReindexesAndResorts()
    MakeTree()
    OBJfrmMain.treeMain.SelectedNode = OBJfrmMain.treeMain.Nodes(0)
    OBJfrmMain.mnuitmItemEdit.PerformClick()
    With OBJfrmNewCollection
      Assert.Equal("Seven", .txtCollectionName.Text)
      ' The edit form shows the CD's name without its "CD007 " prefix and its index as a number.
      Assert.Equal(7D, .numCDIndex.Value)
      .txtCollectionName.Text = "Zero"
      .numCDIndex.Value = 200
      .lstIcons.Items(3).Selected = True
      .btnCreateCollection.PerformClick()
    End With
    ' The new index 200 moves the CD after CD123, so the root nodes are kept sorted by index.
    Assert.Equal({"CD042 Forty", "CD123 Many", "CD200 Zero"}, Texts())
    Assert.Equal(3, OBJfrmMain.treeMain.Nodes(2).ImageIndex)
    Assert.True(bNeedSave)
    bNeedSave = False

    ' RenameItem pads the index to three digits, so 7 becomes "CD007 A" and 42 becomes "CD042 A";
    ' index -1 gives the name with no prefix.
    For Each oCase In {New With {.Index = 7, .Text = "CD007 A"}, New With {.Index = 42, .Text = "CD042 A"}, New With {.Index = -1, .Text = "A"}}
      OBJfrmMain.RenameItem("A", 0, oCase.Index)
      Assert.Equal(oCase.Text, OBJfrmMain.treeMain.SelectedNode.Text)
    Next
  End Sub

  <Fact>
  Public Sub RemoveAsksThenDropsTheNodeAndItsChildren()
    MakeTree()
    OBJfrmMain.treeMain.SelectedNode = OBJfrmMain.treeMain.Nodes(0)
    AnswerNext("No")
    OBJfrmMain.conmnuitmRemove.PerformClick()
    Assert.Equal(3, OBJfrmMain.treeMain.Nodes.Count)
    AnswerNext("Yes")
    OBJfrmMain.conmnuitmRemove.PerformClick()
    Assert.Equal({"CD042 Forty", "CD123 Many"}, Texts())
    ' 5 items remain: CD042 (2 nodes) and CD123 (3 nodes), because CD007's children went with it.
    Assert.Equal("5", OBJfrmMain.stpanItemsCount.Text)
    Assert.Equal("2", OBJfrmMain.stpanCDsCount.Text)
    Assert.True(bNeedSave)
    bNeedSave = False
  End Sub

  <Fact>
  Public Sub ExpandActsOnTheSelectionOrTheWholeTree()
    MakeTree()
    ' MakeTree left nothing selected, so Expand All acts on every root node.
    OBJfrmMain.mnuitmExpendAll.PerformClick()
    Assert.True(OBJfrmMain.treeMain.Nodes.Cast(Of TreeNode).All(Function(n) n.IsExpanded))
    OBJfrmMain.treeMain.SelectedNode = OBJfrmMain.treeMain.Nodes(2)
    ' With a node selected, Collapse All collapses only that node, as the check on Nodes(0) shows.
    OBJfrmMain.conmnuitmCollapseAll.PerformClick()
    Assert.False(OBJfrmMain.treeMain.Nodes(2).IsExpanded)
    Assert.True(OBJfrmMain.treeMain.Nodes(0).IsExpanded)
  End Sub

  <Fact>
  Public Sub FreeAndTakenCDIndicesFollowTheLeadingRun()
    MakeTree()
    OBJfrmMain.mnuitmItemAdd.PerformClick()
    ' CD001 is free because the tree holds only 007, 042 and 123.
    Assert.Equal(1D, OBJfrmReadCD.numCDIndex.Value)
    OBJfrmMain.treeMain.Nodes.Add("CD001 One")
    OBJfrmMain.treeMain.Nodes.Add("CD002 Two")
    OBJfrmMain.mnuitmItemAdd.PerformClick()
    ' With 001 and 002 taken, the next free index after the run starting at 1 is 3, even though
    ' 007 exists.
    Assert.Equal(3D, OBJfrmReadCD.numCDIndex.Value)
    Assert.False(OBJfrmMain.CheckValidCDIndex(2))
    Assert.True(OBJfrmMain.CheckValidCDIndex(3))
    ' Hidden again, because the Add click above showed the read form and it is shared with later
    ' tests.
    OBJfrmReadCD.Visible = False
  End Sub

  <Fact>
  Public Sub SettingsAreAppliedToConfigAndReadAtStart()
    MakeTree()
    Dim sDB As String = NewFolder("autoload")
    OBJfrmMain.SaveDBFolder(sDB)
    OBJfrmMain.mnuitmOpenRecent.MenuItems.Clear()
    OBJfrmMain.OpenDBFolder(sDB)
    Dim sPictures As String = NewFolder("pictures")
    For Each sIcon As String In {"red.png", "blue.png"}
      Using bmp As New Bitmap(16, 16)
        bmp.Save(Path.Combine(sPictures, sIcon))
      End Using
    Next
    OBJfrmMain.mnuitmSettings.PerformClick()
    With OBJfrmSettings
      AnswerNext("Open", """" & Path.Combine(sPictures, "red.png") & """ """ & Path.Combine(sPictures, "blue.png") & """")
      .btnAddIcon.PerformClick()
      ' The two chosen pictures bring the icon lists to 6 in both the settings form and the read
      ' form, so an icon added in settings reaches the read form as well.
      Assert.Equal(6, .lstIcons.Items.Count)
      Assert.Equal(6, OBJfrmReadCD.lstIcons.Items.Count)
      .txtAutoLoadDBPath.Text = sDB
      .chkTreeviewEdit.Checked = True
      .btnAplly.PerformClick()
    End With
    Assert.True(OBJfrmMain.Enabled)
    ' config.axi holds, in this order, the autoload folder, the tree edit flag, the "OpenRecent:"
    ' marker, "0" and the recent folder.
    Assert.Equal({sDB, "True", "OpenRecent:", "0", sDB}, File.ReadAllLines(StartupFile("config.axi")))

    OBJfrmMain.treeMain.Nodes.Clear()
    OBJfrmMain.mnuitmOpenRecent.MenuItems.Clear()
    OBJfrmSettings.chkTreeviewEdit.Checked = False
    OBJfrmMain.treeMain.LabelEdit = False
    ' LoadSettings reads config.axi again: the tree edit flag comes back, the autoload folder
    ' refills the tree with its 3 CDs, and the single recent entry returns.
    Assert.True(OBJfrmMain.LoadSettings())
    Assert.True(OBJfrmMain.treeMain.LabelEdit)
    Assert.Equal(3, OBJfrmMain.treeMain.Nodes.Count)
    Assert.Equal(1, OBJfrmMain.mnuitmOpenRecent.MenuItems.Count)
    ' The added icons are removed from the program's Icons folder so a later run starts with the
    ' same icon count.
    File.Delete(StartupFile("Icons/red.png"))
    File.Delete(StartupFile("Icons/blue.png"))
  End Sub

  <Fact>
  Public Sub ConfigWithNoRecentFolderAndNoAutoloadStartsNew()
    ClearTree()
    ' "None" as the autoload entry and "-1" after "OpenRecent:" give no autoload and no recent
    ' entries, so the program starts with an empty database.
    File.WriteAllLines(StartupFile("config.axi"), {"None", "False", "OpenRecent:", "-1"})
    OBJfrmMain.mnuitmOpenRecent.MenuItems.Clear()
    Assert.True(OBJfrmMain.LoadSettings())
    Assert.Equal(0, OBJfrmMain.mnuitmOpenRecent.MenuItems.Count)
    Assert.Equal("NewDB", sDBFileName)
    Assert.Contains("Welcome to CDDB", OBJfrmMain.stpanMessages.Text)
  End Sub

  <Fact>
  Public Sub ExitAsksToSaveChanges()
    bNeedSave = True
    AnswerNext("Cancel")
    OBJfrmMain.mnuitmFileExit.PerformClick()
    Assert.Equal("Save Changes", LastCaption)
    bNeedSave = False
  End Sub

  <Fact>
  Public Sub StatusBarTipsGiveCountsAndTheMessageLog()
    MakeTree()
    For i As Integer = 1 To 20
      MsgLog("message " & i)
    Next
    ' sLog's upper bound is 15. After 20 messages, slots 1 to 14 hold messages 7 to 20 (20 − 14 +
    ' 1 = 7), oldest first.
    Assert.Equal(15, UBound(sLog))
    Assert.EndsWith("message 7", sLog(1))
    Assert.EndsWith("message 20", sLog(14))
    OBJfrmMain.stpanItemsCount.Text = "9"
    ' The mouse at x = 10 is over the items panel, whose tip is built from the count text just
    ' set.
    Raise(OBJfrmMain.stbarMain, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 10, 5, 0))
    Assert.Equal("9 items in database.", OBJfrmMain.ToolTipMain.GetToolTip(OBJfrmMain.stbarMain))
    Raise(OBJfrmMain.stbarMain, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 400, 5, 0))
    Dim sTip() As String = OBJfrmMain.ToolTipMain.GetToolTip(OBJfrmMain.stbarMain).Split({vbNewLine}, StringSplitOptions.None)
    ' Further right, the tip is the message log: one line for each of the 14 filled slots, the
    ' newest last.
    Assert.Equal(14, sTip.Length)
    Assert.EndsWith("message 20", sTip(13))
  End Sub
End Class
