Public Class ReadCDTests
  ''' <summary>
  ''' A stand-in CD: two tagged songs in "Album One", one in "Album Two", an empty folder, a text
  ''' file, a .mpg that is no video, and the four videos (silent.mpg has no sound).
  ''' </summary>
  Private Function MakeCD() As String
    Dim sCD As String = NewFolder("Disc")
    For Each sFolder As String In {"Album One", "Album Two", "Empty", "Videos"}
      Directory.CreateDirectory(Path.Combine(sCD, sFolder))
    Next
    File.Copy(DataFile("song.mp3"), Path.Combine(sCD, "Album One", "01 Song.mp3"))
    File.Copy(DataFile("song.mp3"), Path.Combine(sCD, "Album One", "02 Song.mp3"))
    File.Copy(DataFile("song.mp3"), Path.Combine(sCD, "Album Two", "03 Song.mp3"))
    File.WriteAllText(Path.Combine(sCD, "readme.txt"), "notes")
    File.WriteAllText(Path.Combine(sCD, "broken.mpg"), "not a video")
    For Each sVideo As String In {"clip.avi", "clip.mov", "clip.mpg", "silent.mpg"}
      File.Copy(DataFile(sVideo), Path.Combine(sCD, "Videos", sVideo))
    Next
    Return sCD
  End Function

  ''' <summary>
  ''' Item > Add CD\DVD with the stand-in drive refreshed and checked, the file types given
  ''' checked (none: all files), then Read; returns the CD node added.
  ''' </summary>
  Private Function ReadCD(ByVal sTemplate As String, ByVal ParamArray sTypes() As String) As TreeNode
    Return ReadDevices(MakeCD(), sTemplate, sTypes)
  End Function

  ''' <summary>As ReadCD, with every stand-in drive of the CDDB_CDROM setting sDevices checked.</summary>
  Private Function ReadDevices(ByVal sDevices As String, ByVal sTemplate As String, ByVal sTypes() As String) As TreeNode
    ' FileSystemObject.Drives reads this setting each time it is asked, and the Refresh click
    ' below lists the drives again, so the new folders appear as drives.
    Environment.SetEnvironmentVariable("CDDB_CDROM", sDevices)
    ClearTree()
    With OBJfrmReadCD
      .conmnuitmCDDevicesRefresh.PerformClick()
      OBJfrmMain.mnuitmItemAdd.PerformClick()
      For Each itmDrive As ListViewItem In .lstDrives.Items
        itmDrive.Checked = True
      Next
      For Each itm As ListViewItem In .lstFileTypes.Items
        ' Only the listed types are checked; with none listed, no type is checked and every file
        ' is read.
        itm.Checked = sTypes.Contains(itm.Text)
      Next
      .txtName.Text = "Test Disc"
      .txtExtraInfoString.Text = sTemplate
      .btnReadCD.PerformClick()
    End With
    WaitForThread()
    ' Nothing when reading added no CD.
    Return OBJfrmMain.treeMain.Nodes.Cast(Of TreeNode).FirstOrDefault()
  End Function

  Private Function Child(ByVal nodParent As TreeNode, ByVal sStart As String) As TreeNode
    ' Single also fails the test when no child, or more than one, starts with sStart.
    Return nodParent.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text.StartsWith(sStart))
  End Function

  Private Function Texts(ByVal nodParent As TreeNode) As String()
    ' The default comparer is culture-aware, so lowercase names sort among the capitalised ones:
    ' "broken.mpg" comes after "Album Two" and before "Empty".
    Return nodParent.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(s) s).ToArray()
  End Function

  <Fact>
  Public Sub ReadButtonAddsTheStandInCDAsANode()
    Dim nodCD As TreeNode = ReadCD(" [%D]", "MP3", "AVI")
    Assert.Equal(1, OBJfrmReadCD.lstDrives.Items.Count)
    Assert.Equal("[Disc] 0 MB/0 MB 0 %", OBJfrmReadCD.lstDrives.Items(0).SubItems(1).Text)
    Assert.Equal("CD001 Test Disc", nodCD.Text)
    ' "Album One [1:10]" is the sum of its two 0:35 songs. "Empty" and readme.txt are gone, and
    ' only clip.avi is kept in Videos because only MP3 and AVI are checked.
    Assert.Equal({"Album One [1:10]", "Album Two", "Videos"}, Texts(nodCD))
    Assert.Equal({"01 Song.mp3 [0:35]", "02 Song.mp3 [0:35]"}, Texts(Child(nodCD, "Album One")))
    Assert.Equal({"clip.avi [%D]"}, Texts(Child(nodCD, "Videos")))
    ' 8 items: the CD, Album One with 2 songs, Album Two with 1, and Videos with clip.avi.
    Assert.Equal("8", OBJfrmMain.stpanItemsCount.Text)
    Assert.Equal("1", OBJfrmMain.stpanCDsCount.Text)
  End Sub

  <Fact>
  Public Sub ExtraInfoComesFromTheFiles()
    Dim nodCD As TreeNode = ReadCD("|%A|%M|%Y|%D|%G|%N|%S|%R", "MP3", "AVI", "MOV", "MPG")
    ' Each placeholder is filled from the song's tags except %R, which stays as written. The size
    ' is built with CStr, so the decimal separator follows the current culture.
    Assert.Equal("03 Song.mp3|The Testers|Small Album|2004|0:35|Rock|7|" & CStr(35344 / 1000) & "Kb|%R", Child(Child(nodCD, "Album Two"), "03").Text)
    ' broken.mpg keeps only its name, with no template text added.
    Assert.Equal("broken.mpg", Child(nodCD, "broken").Text)
    ' For videos the tag placeholders stay as written and %R gives width x height; silent.mpg,
    ' which has no sound, still yields its size. The regex drops the size field before comparing.
    Assert.Equal({"clip.avi|%A|%M|%Y|%D|%G|%N||96x64", "clip.mov|%A|%M|%Y|%D|%G|%N||96x64", "clip.mpg|%A|%M|%Y|%D|%G|%N||96x64", "silent.mpg|%A|%M|%Y|%D|%G|%N||112x80"},
                 Texts(Child(nodCD, "Videos")).Select(Function(s) System.Text.RegularExpressions.Regex.Replace(s, "\|[^|]*Kb", "|")).ToArray())
  End Sub
  <Fact>
  Public Sub NoFileTypeReadsAllAndEmptyFoldersCanBeKept()
    OBJfrmReadCD.chkRemoveEmptyFolder.Checked = False
    OBJfrmReadCD.chkFolderTime.Checked = False
    Try
      Dim nodCD As TreeNode = ReadCD("")
      Assert.Equal({"Album One", "Album Two", "broken.mpg", "Empty", "readme.txt", "Videos"}, Texts(nodCD))
      Assert.Equal(4, Child(nodCD, "Videos").Nodes.Count)
    Finally
      ' Restored in Finally because the read form's options are shared and the other tests expect
      ' empty folders removed and folder times shown.
      OBJfrmReadCD.chkRemoveEmptyFolder.Checked = True
      OBJfrmReadCD.chkFolderTime.Checked = True
    End Try
  End Sub

  ''' <summary>
  ''' A device with a single matching file is read; a later device with none ends the read, and
  ''' the CD keeps what the earlier one gave.
  ''' </summary>
  <Fact>
  Public Sub DevicesWithOneOrNoMatchingFile()
    Dim sOne As String = NewFolder("One"), sNone As String = NewFolder("None")
    File.Copy(DataFile("song.mp3"), Path.Combine(sOne, "single.mp3"))
    File.WriteAllText(Path.Combine(sNone, "notes.txt"), "notes")
    Dim nodCD As TreeNode = ReadDevices(sOne & Path.PathSeparator & sNone, "", {"MP3"})
    ' The device with no matching file is reported in the message log by its folder path.
    Assert.Contains(sLog, Function(s) s IsNot Nothing AndAlso s.Contains("No matching files found in device " & sNone))
    Assert.Equal({"single.mp3"}, Texts(nodCD))
    ' The files already read from the first device still make one CD.
    Assert.Equal("1", OBJfrmMain.stpanCDsCount.Text)
  End Sub

  <Fact>
  Public Sub ATakenCDIndexIsRefused()
    ReadCD("", "MP3")
    Dim oReader As Threading.Thread = T1
    OBJfrmMain.mnuitmItemAdd.PerformClick()
    ' After the first read the next free index, 2, is suggested.
    Assert.Equal(2D, OBJfrmReadCD.numCDIndex.Value)
    OBJfrmReadCD.numCDIndex.Value = 1
    OBJfrmReadCD.btnReadCD.PerformClick()
    ' The refused read starts no new thread and adds no node.
    Assert.Same(oReader, T1)
    Assert.Contains("CD index 1 is already in the collection", OBJfrmMain.stpanMessages.Text)
    Assert.Equal(1, OBJfrmMain.treeMain.Nodes.Count)
  End Sub

  <Fact>
  Public Sub FileTypesAreThreeOrFourLettersAndTheFirstEightStay()
    With OBJfrmReadCD
      AnswerNext("OK", "ab")
      .conmnuitmFileTypeAdd.PerformClick()
      ' "ab" is refused because a type must have 3 or 4 letters, so the list keeps its 8 types.
      Assert.Equal(8, .lstFileTypes.Items.Count)
      Assert.Contains("3 or 4 letters", OBJfrmMain.stpanMessages.Text)
      AnswerNext("OK", "flac")
      .conmnuitmFileTypeAdd.PerformClick()
      ' An added type is stored in capitals and checked.
      Assert.Equal("FLAC", .lstFileTypes.Items(8).Text)
      Assert.True(.lstFileTypes.Items(8).Checked)
      .lstFileTypes.FocusedItem = .lstFileTypes.Items(7)
      .conmnuitmFileTypeRemove.PerformClick()
      ' Item 7 is one of the first eight, so it is not removed.
      Assert.Equal(9, .lstFileTypes.Items.Count)
      .lstFileTypes.FocusedItem = .lstFileTypes.Items(8)
      .conmnuitmFileTypeRemove.PerformClick()
      ' The added ninth type can be removed.
      Assert.Equal(8, .lstFileTypes.Items.Count)
    End With
  End Sub
End Class
