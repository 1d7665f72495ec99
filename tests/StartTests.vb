<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
  ''' <summary>The first start: Sub main writes and loads Default.cct, then shows the main window.</summary>
  <Fact>
  Public Sub FirstStartWritesDefaultTemplateAndWelcomes()
    If Directory.Exists(StartupFile("Covers")) Then Directory.Delete(StartupFile("Covers"), True)
    File.Delete(StartupFile("config.axi"))
    CopyIcons()
    Dim sStatus As String = Nothing
    Dim tmr As New Timer With {.Interval = 200}
    AddHandler tmr.Tick, Sub()
                           tmr.Stop()
                           sStatus = OBJfrmMain.stpanMessages.Text
                           ' Cancel at the save prompt ends the window without End, which would end the tests.
                           bNeedSave = True
                           AnswerNext("Cancel")
                           OBJfrmMain.Close()
                         End Sub
    tmr.Start()
    main()
    bNeedSave = False
    Assert.Contains("Welcome for your first vist to CDDB", sStatus)
    Assert.True(File.Exists(StartupFile("Covers/Default.cct")))
    Assert.Equal("Default", OBJfrmPrintCover.cmdCoverTemplate.Text)
    Assert.Equal(New Object() {"Default"}, OBJfrmPrintCover.cmdCoverTemplate.Items.Cast(Of Object).ToArray())
    Assert.Equal(4, OBJfrmMain.imglstTree.Images.Count)
  End Sub
End Class
