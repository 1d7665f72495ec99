<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
  ''' <summary>The first start: Sub main writes and loads Default.cct, then shows the main window.</summary>
  <Fact>
  Public Sub FirstStartWritesDefaultTemplateAndWelcomes()
    If Directory.Exists(StartupFile("Covers")) Then Directory.Delete(StartupFile("Covers"), True)
    File.Delete(StartupFile("config.axi"))
    CopyIcons()
    Dim sStatus As String = Nothing
    Dim bKeptOpen As Boolean
    Dim tmr As New Timer With {.Interval = 200}
    AddHandler tmr.Tick, Sub()
                           tmr.Stop()
                           sStatus = OBJfrmMain.stpanMessages.Text
                           ' Closing the window with changes pending asks first; Cancel keeps it open.
                           bNeedSave = True
                           AnswerNext("Cancel")
                           OBJfrmMain.Close()
                           bKeptOpen = OBJfrmMain.Visible
                           ' Hiding ends main without End, which would end the tests.
                           OBJfrmMain.Hide()
                         End Sub
    tmr.Start()
    main()
    ' Mono leaves the forms that it disabled while the window was modal disabled when the window is
    ' hidden; the next tests use them.
    For Each frm As Form In Application.OpenForms
      frm.Enabled = True
    Next
    bNeedSave = False
    Assert.Contains("Welcome for your first vist to CDDB", sStatus)
    Assert.True(bKeptOpen)
    Assert.True(File.Exists(StartupFile("Covers/Default.cct")))
    Assert.Equal("Default", OBJfrmPrintCover.cmdCoverTemplate.Text)
    Assert.Equal(New Object() {"Default"}, OBJfrmPrintCover.cmdCoverTemplate.Items.Cast(Of Object).ToArray())
    Assert.Equal(4, OBJfrmMain.imglstTree.Images.Count)
  End Sub
End Class
