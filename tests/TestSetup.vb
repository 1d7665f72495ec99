''' <summary>
''' Under dotnet test the program's Application.StartupPath is the test host's folder: the
''' program's placeholder icons are put there, as the build puts them beside CDDB.exe.
''' </summary>
Friend Module TestSetup
  Function StartupFile(ByVal sName As String) As String
    Return Path.Combine(Application.StartupPath, sName)
  End Function

  Sub CopyIcons()
    Directory.CreateDirectory(StartupFile("Icons"))
    For Each sFile As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Icons"))
      File.Copy(sFile, StartupFile("Icons/" & Path.GetFileName(sFile)), True)
    Next
  End Sub

  Function DataFile(ByVal sName As String) As String
    Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", sName)
  End Function

  ''' <summary>A new empty folder under the user's home folder, where Mono's folder dialog reaches.</summary>
  Function NewFolder(ByVal sName As String) As String
    Dim sFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "cddb-tests", sName)
    If Directory.Exists(sFolder) Then Directory.Delete(sFolder, True)
    Directory.CreateDirectory(sFolder)
    Return sFolder
  End Function

  ''' <summary>
  ''' Empties the tree, with the icons loaded as at start. The reading thread steps the main
  ''' window's progress bar through Invoke, which needs the window's handle, and the tree selects
  ''' as on screen only with its own; the main window need not be shown for them.
  ''' </summary>
  Sub ClearTree()
    Dim hHandle As IntPtr = OBJfrmMain.Handle
    hHandle = OBJfrmMain.treeMain.Handle
    CopyIcons()
    RefreshIconsLists()
    OBJfrmMain.treeMain.Nodes.Clear()
  End Sub

  ''' <summary>Lets the program's threads and timers run until the reading thread is done.</summary>
  Sub WaitForThread()
    Do While (T1 IsNot Nothing AndAlso T1.IsAlive) OrElse bT1StateIsON OrElse OBJfrmMain.tmrMarshal.Enabled
      Application.DoEvents()
      Threading.Thread.Sleep(10)
    Loop
  End Sub
End Module
