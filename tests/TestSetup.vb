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
End Module
