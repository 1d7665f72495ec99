''' <summary>
''' Answers the modal dialogs the program opens next (message boxes, input boxes, file and folder
''' dialogs), in the order asked: types sText into the dialog's text or file name box when one is
''' given (in a folder dialog it selects that folder), then clicks the button whose text is sButton.
''' LastCaption keeps the title of the dialog last answered.
''' </summary>
Friend Module Dialogs
  Public LastCaption As String
  Private ReadOnly Answers As New Queue(Of String())
  Private WithEvents tmrAnswer As New Timer With {.Interval = 500}

  Sub AnswerNext(ByVal sButton As String, Optional ByVal sText As String = Nothing)
    LastCaption = Nothing
    Answers.Enqueue({sButton, sText})
    tmrAnswer.Start()
  End Sub

  Private Sub tmrAnswer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrAnswer.Tick
    Dim sButton As String = Answers.Peek()(0), sText As String = Answers.Peek()(1)
    For Each frm As Form In Application.OpenForms
      If Not frm.Modal Then Continue For
      Dim lstControls As List(Of Control) = AllControls(frm)
      Dim btn As Button = lstControls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = sButton)
      If btn Is Nothing Then Continue For
      Answers.Dequeue()
      If Answers.Count = 0 Then tmrAnswer.Stop()
      LastCaption = frm.Text
      If sText IsNot Nothing Then
        Dim ctlText As Control = lstControls.FirstOrDefault(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown))
        If ctlText IsNot Nothing Then
          ctlText.Text = sText
        Else
          ' Mono's folder dialog selects a folder under the user's home folder by its path.
          Dim tv As TreeView = lstControls.OfType(Of TreeView).First()
          tv.GetType().GetProperty("SelectedPath").SetValue(tv, sText)
        End If
      End If
      btn.PerformClick()
      Exit Sub
    Next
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
