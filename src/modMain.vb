' Holds the application's shared state and the routines the forms call: form instances, cover
' fonts and colours, a rolling message log and a flattened item list. main makes sure the Covers
' folder and Default.cct exist, loads that template into the print-cover form, lists the templates
' and then shows the main form modally. Cover templates are text files with one value per line,
' written by SaveCoverTemplate and read back in the same order by OpenCoverTemplate. The search
' loads XML files from the sDBFileName folder, and FindInSingleFile appends each matching node to
' the main form's result list.
Option Explicit On
Imports System.Threading
Imports System.IO
Imports System.Xml
Imports CDDB.modDriveInfo

Module modMain

  '******************************************************************************************************\
  '**
  Public Class Settings
    Public Devices As Collection
    Public Extentions As Collection
    Public sNodeName As String
  End Class
  '******************************************************************************************************\
  '**
  ' The cover fonts and colours come before the forms: frmPrintCover's constructor draws with them.
  Public fntTitle As New Font("Ariel", 22, FontStyle.Bold)
  Public colorTitle As Color = Color.Red
  Public fntFolder As New Font("Ariel", 14, FontStyle.Regular)
  Public colorFolder As Color = Color.Black

  ''' <summary>
  ''' Created when the module initialises; every routine here reaches controls through these
  ''' references, so all code shares one instance of each form.
  ''' </summary>
  Public OBJfrmMain As New frmMain
  Public OBJfrmReadCD As New frmReadCD
  Public OBJfrmNewCollection As New frmNewCollection
  Public OBJfrmSearch As New frmSearch
  Public OBJfrmSettings As New frmSettings
  Public OBJfrmPrintCover As New frmPrintCover
  Public OBJfrmReselectFolders As New frmReselectFolders
  Public OBJfrmAbout As New frmAbout

  Public MySettings As New modMain.Settings
  Public T1 As Thread
  Public T2 As Thread
  Public bT1StateIsON As Boolean = False

  Public bNeedSave As Boolean = False
  Public nodNewNode As TreeNode
  Public xmlDocument As New XmlDocument

  ''' <summary>
  ''' Used as a folder path: TreeViewFindNode lists it as a directory and opens
  ''' &lt;sSelectednode&gt;.xml inside it; an empty value makes the search return at once.
  ''' </summary>
  Public sDBFileName As String

  ''' <summary>
  ''' MsgLog fills this from index 1 upward and keeps the top slot blank for the next message; index
  ''' 0 is never written.
  ''' </summary>
  Public sLog(1) As String
  ''' <summary>
  ''' AddNodeToItems writes into the top slot and then grows the array, so index 0 stays empty and
  ''' the last slot stays blank.
  ''' </summary>
  Public sItems(1) As String

  Public iSelectedNode As Integer
  Public sSelectednode As String

  ''' <summary>
  ''' Rebuilds the template drop-down from the .cct files in Covers; GetFiles throws if that folder
  ''' is missing, which is why main creates it first.
  ''' </summary>
  Sub RefreshCoversTempFiles()
    Dim dirInfo As New DirectoryInfo(Application.StartupPath & "\Covers")
    Dim fileInfo As FileInfo
    OBJfrmPrintCover.cmdCoverTemplate.Items.Clear()
    For Each fileInfo In dirInfo.GetFiles
      ' The extension check ignores case and the last four characters are cut off, so
      ' "Default.cct" is listed as "Default".
      If LCase(fileInfo.Extension) = ".cct" Then OBJfrmPrintCover.cmdCoverTemplate.Items.Add(fileInfo.Name.Substring(0, Len(fileInfo.Name) - 4))
    Next fileInfo

  End Sub

  '******************************************************************************************************\
  '**
  Sub OpenCoverTemplate(ByVal sFilename As String)
    ' Reads the 21 lines SaveCoverTemplate writes, in the same order, skipping the three header
    ' lines; moving or adding a value in one routine needs the same change in the other.
    Dim objReader As StreamReader = Nothing
    Try

      objReader = New StreamReader(sFilename)
      With OBJfrmPrintCover
        objReader.ReadLine()    'Title

        .numTitleX.Value = CDec(objReader.ReadLine)
        .numTitleY.Value = CDec(objReader.ReadLine)

        If CType(objReader.ReadLine, Boolean) = True Then
          ' The family line must come before the size line, and this relies on the constructor
          ' arguments being evaluated left to right; a False flag builds a regular font with that
          ' family and size.
          fntTitle = New Font(objReader.ReadLine, CType(objReader.ReadLine, Single), FontStyle.Bold, GraphicsUnit.Point)
        Else
          fntTitle = New Font(objReader.ReadLine, CType(objReader.ReadLine, Single))
        End If


        colorTitle = Color.FromName(objReader.ReadLine)
        objReader.ReadLine()    'Folders

        .numFoldersX.Value = CDec(objReader.ReadLine)
        .numFoldersY.Value = CDec(objReader.ReadLine)
        .numFoldersS.Value = CDec(objReader.ReadLine)

        If CType(objReader.ReadLine, Boolean) = True Then
          fntFolder = New Font(objReader.ReadLine, CType(objReader.ReadLine, Single), FontStyle.Bold, GraphicsUnit.Point)
        Else
          fntFolder = New Font(objReader.ReadLine, CType(objReader.ReadLine, Single))
        End If


        colorFolder = Color.FromName(objReader.ReadLine)
        objReader.ReadLine()  'Picture

        .numPicBackX.Value = CDec(objReader.ReadLine)
        .numPicBackY.Value = CDec(objReader.ReadLine)
        .numPicBackWidth.Value = CDec(objReader.ReadLine)
        .numPicBackHeight.Value = CDec(objReader.ReadLine)

        .txtBackgroundImage.Text = objReader.ReadLine

        .lblFolderFont.Text = "Name: " & fntFolder.FontFamily.Name & ", Bold: " & fntFolder.Bold & ", Size: " & fntFolder.Size
        .lblTitleFont.Text = "Name: " & fntTitle.FontFamily.Name & ", Bold: " & fntTitle.Bold & ", Size: " & fntTitle.Size

      End With
      objReader.Close()
    Catch ex As Exception
      ' A non-numeric line or a value outside a control's Minimum/Maximum lands here, and anything
      ' assigned before the failing line stays applied.
      If objReader IsNot Nothing Then objReader.Close()
      MsgLog("Uable to open cover tamplate from file " & sFilename & "!", True)
    End Try
  End Sub
  '******************************************************************************************************\
  '**
  Sub SaveCoverTemplate(ByVal sFilename As String)
    ' Each section is a header, then positions, bold flag, family, size and colour name; the
    ' folder section adds numFoldersS, and the picture section holds position, size and file path.
    Try
      Dim objWrite As New StreamWriter(sFilename)

      With OBJfrmPrintCover
        objWrite.WriteLine("---> CD Title <---")

        objWrite.WriteLine(.numTitleX.Value)
        objWrite.WriteLine(.numTitleY.Value)

        objWrite.WriteLine(fntTitle.Bold)
        objWrite.WriteLine(fntTitle.FontFamily.Name)
        objWrite.WriteLine(fntTitle.Size)

        objWrite.WriteLine(colorTitle.Name)

        objWrite.WriteLine("--> Folders <---")

        objWrite.WriteLine(.numFoldersX.Value)
        objWrite.WriteLine(.numFoldersY.Value)
        objWrite.WriteLine(.numFoldersS.Value)

        objWrite.WriteLine(fntFolder.Bold)
        objWrite.WriteLine(fntFolder.FontFamily.Name)
        objWrite.WriteLine(fntFolder.Size)

        objWrite.WriteLine(colorFolder.Name)

        objWrite.WriteLine("--> Background Image <---")

        objWrite.WriteLine(.numPicBackX.Value)
        objWrite.WriteLine(.numPicBackY.Value)

        objWrite.WriteLine(.numPicBackWidth.Value)
        objWrite.WriteLine(.numPicBackHeight.Value)

        objWrite.WriteLine(.txtBackgroundImage.Text)

        objWrite.Close()
        MsgLog(sFilename & " template saved successfully !")
      End With
    Catch ex As Exception
      MsgLog("Uable to save cover tamplate to file " & sFilename & "!", True)
    End Try
  End Sub

  '******************************************************************************************************\
  '**
  Sub main()
    ' The folder must exist before Default.cct can be saved; a missing Default.cct is written from
    ' the in-memory fonts and the print-cover form's current values, then read straight back.
    Try
      If Not Directory.Exists(Application.StartupPath & "\Covers") Then Directory.CreateDirectory(Application.StartupPath & "\Covers")
      If Not File.Exists(Application.StartupPath & "\Covers\Default.cct") Then SaveCoverTemplate(Application.StartupPath & "\Covers\Default.cct")
      OpenCoverTemplate(Application.StartupPath & "\Covers\Default.cct")
      RefreshCoversTempFiles()
      OBJfrmPrintCover.cmdCoverTemplate.Text = "Default"

      ' ShowDialog blocks until the main form closes, so main ends with it.
      OBJfrmMain.ShowDialog()

    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub
  '******************************************************************************************************\
  '**
  Sub MsgLog(ByVal sMessage As String, Optional ByVal bBeep As Boolean = False)
    Dim i As Integer

    ' Example: once the top index is 15, the new message goes into slot 15, slots 2 to 15 shift
    ' down to 1 to 14, and the array shrinks to 14 and grows back to 15. This keeps the latest 14
    ' messages.
    sLog(UBound(sLog)) = Now.ToLongTimeString & " - " & sMessage
    If UBound(sLog) >= 15 Then
      For i = 1 To UBound(sLog) - 1
        sLog(i) = sLog(i + 1)
      Next
      ReDim Preserve sLog(UBound(sLog) - 1)
    End If
    ReDim Preserve sLog(UBound(sLog) + 1)
    OBJfrmMain.stpanMessages.Text = Now.ToLongTimeString & " - " & sMessage
    If bBeep = True Then Beep()
  End Sub
  '******************************************************************************************************\
  '**
  Sub AddNodeToItems(ByVal nodRoot As TreeNode)
    ' Flattens the tree depth first, parent before children: a root A with children B (holding C)
    ' and D adds A, B, C, D.
    Dim ChildNode As TreeNode

    sItems(UBound(sItems)) = nodRoot.Text
    ReDim Preserve sItems(UBound(sItems) + 1)
    For Each ChildNode In nodRoot.Nodes
      ' A child with children of its own adds its text in the call for it.
      If ChildNode.GetNodeCount(False) > 0 Then
        AddNodeToItems(ChildNode)
      Else
        sItems(UBound(sItems)) = ChildNode.Text
        ReDim Preserve sItems(UBound(sItems) + 1)
      End If
    Next
  End Sub
  '******************************************************************************************************\
  '**
  Sub RefreshIconsLists()
    ' When the Icons folder is missing, the image list and all three icon pickers end up empty.
    Dim i As Integer
    Dim itmItem As ListViewItem
    Dim dirInfo As DirectoryInfo
    Dim fileInfo As FileInfo
    ' Called again after each added icon: the lists are rebuilt, not appended to.
    OBJfrmMain.imglstTree.Images.Clear()
    OBJfrmNewCollection.lstIcons.Items.Clear()
    OBJfrmReadCD.lstIcons.Items.Clear()
    OBJfrmSettings.lstIcons.Items.Clear()
    If Directory.Exists(Application.StartupPath & "\Icons") Then
      dirInfo = New DirectoryInfo(Application.StartupPath & "\Icons")
      For Each fileInfo In dirInfo.GetFiles
        ' Extensions are compared exactly, so only lower-case ones pass. An image's index is its
        ' position in this loop, and stored ImageIndex values point to these positions, so they
        ' hold only while the folder's files and order stay the same.
        If fileInfo.Extension = ".gif" Or fileInfo.Extension = ".jpg" Or fileInfo.Extension = ".bmp" Or fileInfo.Extension = ".png" Or fileInfo.Extension = ".ico" Then
          OBJfrmMain.imglstTree.Images.Add(Image.FromFile(fileInfo.FullName))
        End If
      Next
    End If

    OBJfrmNewCollection.lstIcons.SmallImageList = OBJfrmMain.imglstTree
    OBJfrmReadCD.lstIcons.SmallImageList = OBJfrmMain.imglstTree
    OBJfrmSettings.lstIcons.SmallImageList = OBJfrmMain.imglstTree
    OBJfrmMain.lstSearchResults.SmallImageList = OBJfrmMain.imglstTree

    For i = 0 To OBJfrmMain.imglstTree.Images.Count - 1
      itmItem = New ListViewItem("")
      itmItem.ImageIndex = i
      OBJfrmNewCollection.lstIcons.Items.Add(itmItem)
      ' Clones are needed because a ListViewItem can belong to only one ListView at a time.
      OBJfrmReadCD.lstIcons.Items.Add(itmItem.Clone())
      OBJfrmSettings.lstIcons.Items.Add(itmItem.Clone())
    Next
  End Sub
  '******************************************************************************************************\
  '**
  Function FindInSingleFile(ByVal xNodes As XmlNode, ByRef SearchString As String, _
                                              ByVal sNodeTitle As String) As Boolean
    Dim itmFound As ListViewItem
    Dim sCompare() As String
    Dim xmlFNode, xmlNodeSub As XmlNode
    Dim XNodeList As XmlNodeList
    ' Results come only as rows added to lstSearchResults. Any exception, such as an xNodes with
    ' no TreeNodeData/Text, ends this call silently.
    Try
      XNodeList = xNodes.SelectNodes("TreeNodeData")
      ReDim sCompare(2)
      If OBJfrmSearch.chkCaseSensetive.Checked = True Then
        sCompare(0) = xNodes.SelectSingleNode("TreeNodeData/Text").InnerText
        sCompare(1) = SearchString
      Else
        sCompare(0) = xNodes.SelectSingleNode("TreeNodeData/Text").InnerText.ToLower
        sCompare(1) = SearchString.ToLower
      End If

      If OBJfrmSearch.chkCaseSensetive.Checked = True Then
        sCompare(0) = xNodes.InnerText
        sCompare(1) = SearchString
      Else
        ' InnerText joins the text of every descendant, so if the string occurs nowhere below
        ' xNodes the per-node loop is skipped; with the box unchecked both sides are lowered
        ' first.
        sCompare(0) = xNodes.InnerText.ToLower
        sCompare(1) = SearchString.ToLower
      End If

      If InStr(sCompare(0), sCompare(1)) Then
        For Each xmlFNode In XNodeList
          If OBJfrmSearch.chkCaseSensetive.Checked = True Then
            sCompare(0) = xmlFNode.SelectSingleNode("Text").InnerText
            sCompare(1) = SearchString
          Else
            sCompare(0) = xmlFNode.SelectSingleNode("Text").InnerText.ToLower
            sCompare(1) = SearchString.ToLower
          End If
          ' InStr returns the 1-based position or 0, and an empty search string yields 1, so an
          ' empty search lists every node.
          If InStr(sCompare(0), sCompare(1)) Then
            itmFound = New ListViewItem(xmlFNode.SelectSingleNode("Text").InnerText)
            itmFound.SubItems.Add(sNodeTitle)
            Try
              ' If neither ImageIndex is present, the exception reaches the outer handler and this
              ' call stops before the row is added.
              itmFound.ImageIndex = CInt(xmlFNode.SelectSingleNode("ImageIndex").InnerText)
            Catch ex As Exception
              itmFound.ImageIndex = CInt(xmlFNode.SelectSingleNode("TreeNodeData/ImageIndex").InnerText)
            End Try
            sCompare(0) = ""
            xmlNodeSub = xmlFNode
            ' Climbs two levels at a time (TreeNodeData, Nodes, parent TreeNodeData) while a Text
            ' child exists, prepending each title: a match C under B under A gets "A | B | ", and
            ' a top-level match gets "".
            While xmlNodeSub.ParentNode.ParentNode.SelectSingleNode("Text") IsNot Nothing
              Try
                sCompare(0) = xmlNodeSub.ParentNode.ParentNode.SelectSingleNode("Text").InnerText & " | " & sCompare(0)
                xmlNodeSub = xmlNodeSub.ParentNode.ParentNode
              Catch ex As Exception
                Exit While
              End Try
            End While
            itmFound.SubItems.Add(sCompare(0))
            OBJfrmMain.lstSearchResults.Items.Add(itmFound)
          End If
          ' Recursion searches deeper nodes with the same file title; the outer loop keeps the
          ' list it began with even though XNodeList is reassigned here.
          If xmlFNode.HasChildNodes Then
            XNodeList = xmlFNode.SelectNodes("Nodes")
            For Each xmlNodeSub In XNodeList
              FindInSingleFile(xmlFNode.SelectSingleNode("Nodes"), SearchString, sNodeTitle)
            Next
          End If
        Next
      End If

      xmlFNode = Nothing
      xmlNodeSub = Nothing
      XNodeList = Nothing
    Catch ex As Exception
    End Try

  End Function
  '******************************************************************************************************\
  '**
  Sub TreeViewFindNode()
    Dim DirInfo As DirectoryInfo
    Dim FileInfo As FileInfo
    Dim xmlSingleFile As New XmlDocument

    If sDBFileName = "" Then Exit Sub

    DirInfo = New DirectoryInfo(sDBFileName)
    OBJfrmMain.lstSearchResults.Items.Clear()
    If OBJfrmSearch.rbtnSearchSelectedNode.Checked Then
      ' A load failure in this branch is not caught and reaches the caller, unlike the per-file
      ' handler below.
      FileInfo = New FileInfo(sDBFileName & "\" & sSelectednode & ".xml")
      ' Stops Load from resolving external resources such as DTDs; the loop sets it on every pass
      ' because each pass replaces xmlSingleFile with a new document.
      xmlSingleFile.XmlResolver = Nothing
      xmlSingleFile.Load(FileInfo.FullName)
      FindInSingleFile(xmlSingleFile.SelectSingleNode("TreeViewData/Nodes"), OBJfrmSearch.txtSearchValue.Text, FileInfo.Name.Substring(0, Len(FileInfo.Name) - 4))
      xmlSingleFile = New XmlDocument
    Else
      ' Maximum counts every file, not only .xml ones, and the bar steps once per file: 3 XML
      ' files and 1 text file give a maximum of 4.
      OBJfrmMain.prgMain.Maximum = DirInfo.GetFiles().GetLength(0)
      OBJfrmMain.prgMain.Value = 0
      For Each FileInfo In DirInfo.GetFiles
        If FileInfo.Extension = ".xml" Then
          Try
            xmlSingleFile.XmlResolver = Nothing
            xmlSingleFile.Load(FileInfo.FullName)
            FindInSingleFile(xmlSingleFile.SelectSingleNode("TreeViewData/Nodes"), OBJfrmSearch.txtSearchValue.Text, FileInfo.Name.Substring(0, Len(FileInfo.Name) - 4))
            xmlSingleFile = New XmlDocument
          Catch ex As Exception

          End Try
        End If
        FileInfo = Nothing
        OBJfrmMain.prgMain.Value += 1
      Next
    End If
    ' Also fills the bar after the selected-node branch, which never steps it.
    OBJfrmMain.prgMain.Value = OBJfrmMain.prgMain.Maximum
    If OBJfrmMain.lstSearchResults.Items.Count > 0 Then
      ' Shown through Invoke: the list and its header are made on the form's thread, not on T1.
      OBJfrmMain.Invoke(Sub() OBJfrmMain.panSearchResults.Visible = True)
      OBJfrmMain.panSearchResults.BringToFront()
      OBJfrmMain.stpanSearchResultCount.Text = OBJfrmMain.lstSearchResults.Items.Count
      MsgLog("Found " & OBJfrmMain.lstSearchResults.Items.Count & " matching items!")
      OBJfrmMain.mnuitmHideResults.Enabled = True
    Else
      OBJfrmMain.panSearchResults.Visible = False
      OBJfrmMain.stpanSearchResultCount.Text = 0
      MsgLog("Found no matching items!")
      OBJfrmMain.mnuitmHideResults.Enabled = False
    End If
    OBJfrmMain.btnStopThread.Enabled = False
  End Sub

End Module
