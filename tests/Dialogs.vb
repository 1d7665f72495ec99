''' <summary>
''' Answers the next modal dialog the program opens (a message box or an input box): types sText
''' into its text box when one is given, then clicks the button whose text is sButton.
''' </summary>
Friend Module Dialogs
  Sub AnswerNext(ByVal sButton As String, Optional ByVal sText As String = Nothing)
    Dim tmr As New Timer With {.Interval = 50}
    AddHandler tmr.Tick, Sub()
                           For Each frm As Form In Application.OpenForms
                             If Not frm.Modal Then Continue For
                             Dim lstControls As New List(Of Control)(frm.Controls.Cast(Of Control))
                             If sText IsNot Nothing Then lstControls.OfType(Of TextBox).First().Text = sText
                             For Each btn As Button In lstControls.OfType(Of Button)
                               If btn.Text.Replace("&", "") = sButton Then
                                 tmr.Dispose()
                                 btn.PerformClick()
                                 Exit Sub
                               End If
                             Next
                           Next
                         End Sub
    tmr.Start()
  End Sub
End Module
