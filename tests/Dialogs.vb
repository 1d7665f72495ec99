''' <summary>
''' Answers the next modal dialog the program opens (a message box, an input box or a file dialog):
''' types sText into its text or file name box when one is given, then clicks the button whose
''' text is sButton.
''' LastCaption keeps the title of the dialog answered.
''' </summary>
Friend Module Dialogs
  Public LastCaption As String

  Sub AnswerNext(ByVal sButton As String, Optional ByVal sText As String = Nothing)
    LastCaption = Nothing
    Dim tmr As New Timer With {.Interval = 500}
    AddHandler tmr.Tick, Sub()
                           For Each frm As Form In Application.OpenForms
                             If Not frm.Modal Then Continue For
                             Dim lstControls As List(Of Control) = AllControls(frm)
                             Dim btn As Button = lstControls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = sButton)
                             If btn Is Nothing Then Continue For
                             tmr.Dispose()
                             LastCaption = frm.Text
                             If sText IsNot Nothing Then lstControls.First(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)).Text = sText
                             btn.PerformClick()
                             Exit Sub
                           Next
                         End Sub
    tmr.Start()
  End Sub

  Private Function AllControls(ByVal ctlParent As Control) As List(Of Control)
    Dim lstControls As New List(Of Control)
    For Each ctl As Control In ctlParent.Controls
      lstControls.Add(ctl)
      lstControls.AddRange(AllControls(ctl))
    Next
    Return lstControls
  End Function

  ''' <summary>Raises a control's event the way a user's input does, through its On... method.</summary>
  Sub Raise(ByVal oTarget As Object, ByVal sMethod As String, ByVal oArgs As EventArgs)
    oTarget.GetType().GetMethod(sMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(oTarget, {oArgs})
  End Sub
End Module
