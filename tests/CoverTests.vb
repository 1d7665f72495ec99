''' <summary>
''' Checks the cover form opened from Print Cover: how the cover is drawn from the CD title and
''' folder list, how it is saved and printed, how templates are kept, and how the folder list is
''' edited. OpenCover gives every test the same starting point: a new tree with one CD of three
''' folders, the Default template loaded into the shared cover settings, and the form opened by its
''' menu item. Drawing is checked by counting pixels of one exact color inside an area, so each test
''' sets distinct colors first. Tests that change the shared colors, fonts or template put them
''' back, so the next test's drawing does not depend on the order the tests run in.
''' </summary>
Public Class CoverTests
  ''' <summary>Context menu > Print Cover on a CD with three folders, as the user opens it.</summary>
  Private Sub OpenCover()
    ClearTree()
    OBJfrmMain.treeMain.Nodes.Add(New TreeNode("CD001 Cover", {New TreeNode("One", {New TreeNode("Inner")}), New TreeNode("Two"), New TreeNode("Three")}))
    OBJfrmMain.treeMain.SelectedNode = OBJfrmMain.treeMain.Nodes(0)
    ' Default.cct as the first start writes it, when these tests run before that one.
    Directory.CreateDirectory(StartupFile("Covers"))
    ' The template is written only when missing, so an existing Default.cct is not overwritten.
    If Not File.Exists(StartupFile("Covers/Default.cct")) Then SaveCoverTemplate(StartupFile("Covers/Default.cct"))
    ' Loading Default resets the shared title and folder settings a previous test may have
    ' changed.
    OpenCoverTemplate(StartupFile("Covers/Default.cct"))
    OBJfrmMain.conmnuitmPrintCover.PerformClick()
  End Sub

  Private Function CountPixels(ByVal bmp As Bitmap, ByVal clr As Color, ByVal rctArea As Rectangle) As Integer
    Dim iCount As Integer = 0
    ' The loops stop at the bitmap's edge as well as the area's, so GetPixel is never asked for a
    ' point outside the image; Right and Bottom are exclusive.
    For x As Integer = rctArea.Left To Math.Min(rctArea.Right, bmp.Width) - 1
      For y As Integer = rctArea.Top To Math.Min(rctArea.Bottom, bmp.Height) - 1
        ' Colors are compared as ARGB values, so only an exact color counts and blended edge
        ' pixels do not.
        If bmp.GetPixel(x, y).ToArgb() = clr.ToArgb() Then iCount += 1
      Next
    Next
    Return iCount
  End Function

  <Fact>
  Public Sub CoverIsDrawnFromTitleAndFoldersAndSavedAsPng()
    OpenCover()
    With OBJfrmPrintCover
      ' Only the CD's top-level folders are listed; "Inner", under "One", is not.
      Assert.Equal({"One", "Two", "Three"}, .lstFolders.Items.Cast(Of String).ToArray())
      colorTitle = Color.Blue
      colorFolder = Color.Lime
      ' Folder lines start at y = 100 and are 40 apart, so line i fills the band from 100 + i·40:
      ' 100–140, 140–180 and 180–220 for the three folders, while the fourth band, 220–260, must
      ' be empty.
      .numFoldersY.Value = 100
      .numFoldersS.Value = 40
      .RefreshCover()
      Dim bmp As Bitmap = CType(.picCDCover.Image, Bitmap)
      Dim szCover As Size = bmp.Size
      Assert.True(CountPixels(bmp, Color.Blue, New Rectangle(20, 9, 300, 40)) > 20)
      For iLine As Integer = 0 To 3
        Dim iPixels As Integer = CountPixels(bmp, Color.Lime, New Rectangle(0, 100 + iLine * 40, 300, 40))
        If iLine < 3 Then Assert.True(iPixels > 10) Else Assert.Equal(0, iPixels)
      Next
      ' The strip from y = 46 to 100 between the title and the first folder line holds no folder
      ' color, so nothing of the folders is drawn above the start y.
      Assert.Equal(0, CountPixels(bmp, Color.Lime, New Rectangle(0, 46, 300, 54)))

      Dim sPng As String = Path.Combine(NewFolder("png"), "cover.png")
      AnswerNext("Save", sPng)
      .btnSaveToFile.PerformClick()
      Using bmpSaved As New Bitmap(sPng)
        ' The saved PNG has the preview's size and keeps the blue title, so the file holds the
        ' drawn cover.
        Assert.Equal(szCover, bmpSaved.Size)
        Assert.True(CountPixels(bmpSaved, Color.Blue, New Rectangle(20, 9, 300, 40)) > 20)
      End Using
    End With
    ' colorTitle and colorFolder are shared, so they are restored for the tests that follow.
    colorTitle = Color.Red
    colorFolder = Color.Black
  End Sub

  <Fact>
  Public Sub PrintPagePlacesTheCoverInTheMiddleOfTheLandscapePage()
    OpenCover()
    With OBJfrmPrintCover
      .RefreshCover()
      .PD.DefaultPageSettings.Landscape = True
      ' In landscape the paper's height becomes the page's width, so the two sides are swapped
      ' here.
      Dim szPaper As New Size(.PD.DefaultPageSettings.PaperSize.Height, .PD.DefaultPageSettings.PaperSize.Width)
      Using bmpPage As New Bitmap(szPaper.Width, szPaper.Height)
        Using g As Graphics = Graphics.FromImage(bmpPage)
          g.Clear(Color.White)
          Raise(.PD, "OnPrintPage", New Printing.PrintPageEventArgs(g, New Rectangle(Point.Empty, szPaper), New Rectangle(Point.Empty, szPaper), .PD.DefaultPageSettings))
        End Using
        ' The cover is expected 477 pixels across and centred: on a 1100 by 850 page, iLeft =
        ' CInt(311.5) = 312, since CInt rounds halves to even.
        Dim iLeft As Integer = CInt((szPaper.Width - 477) / 2)
        Dim iTop As Integer = CInt((szPaper.Height - 477) / 2)
        Assert.Equal(Color.Silver.ToArgb(), bmpPage.GetPixel(iLeft, iTop + 200).ToArgb())
        Assert.Equal(Color.Silver.ToArgb(), bmpPage.GetPixel(iLeft + 477, iTop + 200).ToArgb())
        ' Two pixels left of the cover edge the page is still white, so the silver line is the
        ' cover's border and no wider fill.
        Assert.Equal(Color.White.ToArgb(), bmpPage.GetPixel(iLeft - 2, iTop + 200).ToArgb())
      End Using
    End With
  End Sub

  <Fact>
  Public Sub TemplateIsSavedChosenAddedAndDeleted()
    ' Removed first so a Mine.cct left by an earlier run cannot satisfy the checks below.
    File.Delete(StartupFile("Covers/Mine.cct"))
    OpenCover()
    With OBJfrmPrintCover
      .numTitleX.Value = 33
      .numFoldersS.Value = 31
      fntFolder = New Font(FontFamily.GenericSerif, 12, FontStyle.Bold)
      colorFolder = Color.Green
      AnswerNext("Cancel")
      .btnSaveCoverTemp.PerformClick()
      ' Cancel on the name prompt writes nothing, not even a file with an empty name.
      Assert.False(File.Exists(StartupFile("Covers/.cct")))
      AnswerNext("OK", "Mine")
      .btnSaveCoverTemp.PerformClick()
      Assert.True(File.Exists(StartupFile("Covers/Mine.cct")))
      Assert.Contains("Mine", .cmdCoverTemplate.Items.Cast(Of String))

      .cmdCoverTemplate.SelectedItem = "Default"
      ' Default cannot be deleted, and choosing it loads its values back into the form and the
      ' shared settings.
      Assert.False(.btnDeleteCoverTemplate.Enabled)
      Assert.Equal(20D, .numTitleX.Value)
      Assert.Equal("Black", colorFolder.Name)

      .cmdCoverTemplate.SelectedItem = "Mine"
      Assert.True(.btnDeleteCoverTemplate.Enabled)
      ' Choosing Mine restores every saved value, the font's boldness and size and the folder
      ' color included.
      Assert.Equal(33D, .numTitleX.Value)
      Assert.Equal(31D, .numFoldersS.Value)
      Assert.Equal("Green", colorFolder.Name)
      Assert.True(fntFolder.Bold)
      Assert.Equal(12.0F, fntFolder.SizeInPoints)

      AnswerNext("Yes")
      .btnDeleteCoverTemplate.PerformClick()
      Assert.False(File.Exists(StartupFile("Covers/Mine.cct")))
      ' After the delete the choice falls back to Default.
      Assert.Equal("Default", .cmdCoverTemplate.Text)
      Assert.DoesNotContain("Mine", .cmdCoverTemplate.Items.Cast(Of String))
    End With
    ' Loads Default again so the shared font and color changed above do not reach the next test.
    OpenCoverTemplate(StartupFile("Covers/Default.cct"))
  End Sub

  <Fact>
  Public Sub BrowseFoldersKeepsOnlyTheCheckedOnes()
    OpenCover()
    OBJfrmPrintCover.btnBrowseFolders.PerformClick()
    With OBJfrmReselectFolders
      Assert.Equal("CD001 Cover", .lblCDTitle.Text)
      .treeFolders.Nodes(0).Nodes(0).Checked = True
      ' A checked nested folder ("Inner") is taken just like a top-level one; the list follows
      ' tree order.
      .treeFolders.Nodes(2).Checked = True
      .btnApply.PerformClick()
    End With
    Assert.Equal({"Inner", "Three"}, OBJfrmPrintCover.lstFolders.Items.Cast(Of String).ToArray())
  End Sub

  <Fact>
  Public Sub FolderListDragSwapsAndDeleteRemoves()
    OpenCover()
    With OBJfrmPrintCover.lstFolders
      ' Shown so the list box has a window, which its item rectangles and mouse hit tests need.
      OBJfrmPrintCover.Show()
      .Items.Add("Four")
      Dim rctFirst As Rectangle = .GetItemRectangle(0)
      Dim rctLast As Rectangle = .GetItemRectangle(3)
      .SelectedIndex = 0
      Raise(OBJfrmPrintCover.lstFolders, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, rctFirst.X + 2, rctFirst.Y + 2, 0))
      Raise(OBJfrmPrintCover.lstFolders, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, rctLast.X + 2, rctLast.Y + 2, 0))
      ' Dragging from item 0 to item 3 swaps the two, "One" and "Four"; the items in between stay
      ' in place.
      Assert.Equal({"Four", "Two", "Three", "One"}, .Items.Cast(Of String).ToArray())
      ' A press below the items starts no drag, so a release over one changes nothing.
      Raise(OBJfrmPrintCover.lstFolders, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, rctLast.X + 2, rctLast.Bottom + 30, 0))
      Raise(OBJfrmPrintCover.lstFolders, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, rctFirst.X + 2, rctFirst.Y + 2, 0))
      Assert.Equal({"Four", "Two", "Three", "One"}, .Items.Cast(Of String).ToArray())

      .SelectedIndex = 1
      ' Delete removes the selected item, here "Two" at index 1.
      Raise(OBJfrmPrintCover.lstFolders, "OnKeyDown", New KeyEventArgs(Keys.Delete))
      Assert.Equal({"Four", "Three", "One"}, .Items.Cast(Of String).ToArray())
      OBJfrmPrintCover.Visible = False
    End With
  End Sub

  <Fact>
  Public Sub FolderListMenuAddsRenamesInsertsRemovesAndClears()
    OpenCover()
    With OBJfrmPrintCover
      AnswerNext("OK", "Added")
      .conmnuitmFolderAdd.PerformClick()
      .lstFolders.SelectedIndex = 0
      AnswerNext("OK", "First")
      .conmnuitmFolderRename.PerformClick()
      .conmnuitmFoldersInsertBlank.PerformClick()
      ' Add appends "Added", Rename replaces item 0 with "First", and Insert Blank puts an empty
      ' entry before the selected item.
      Assert.Equal({"", "First", "Two", "Three", "Added"}, .lstFolders.Items.Cast(Of String).ToArray())
      .lstFolders.SelectedIndex = 2
      .conmnuitmFolderRemove.PerformClick()
      Assert.Equal({"", "First", "Three", "Added"}, .lstFolders.Items.Cast(Of String).ToArray())
      AnswerNext("No")
      .conmnuitmFolderClear.PerformClick()
      ' No on the clear prompt keeps all four folders.
      Assert.Equal(4, .lstFolders.Items.Count)
      AnswerNext("Yes")
      .conmnuitmFolderClear.PerformClick()
      Assert.Equal(0, .lstFolders.Items.Count)
    End With
  End Sub

  <Fact>
  Public Sub AboutLinkHandsTheHomepageToExplorer()
    Dim sLog As String = Path.Combine(NewFolder("explorer"), "explorer.log")
    Environment.SetEnvironmentVariable("CDDB_EXPLORER_LOG", sLog)
    ' The stubs folder is put first on PATH, so the link starts the explorer found there, which
    ' writes what it was given to the file named in CDDB_EXPLORER_LOG.
    Environment.SetEnvironmentVariable("PATH", Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs")) & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
    Raise(OBJfrmAbout.lnkHomepage, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(OBJfrmAbout.lnkHomepage.Links(0)))
    ' The explorer runs as a separate process, so the test polls for its log for up to 100 × 50
    ' ms, five seconds.
    For i As Integer = 1 To 100
      If File.Exists(sLog) Then Exit For
      Threading.Thread.Sleep(50)
    Next
    ' The link passes the homepage address, unchanged, as its only argument.
    Assert.Equal("http://www.homepage.example/index.html", File.ReadAllText(sLog).Trim())
  End Sub
End Class
