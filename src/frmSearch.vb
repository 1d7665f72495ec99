' Search dialog that starts a tree search on a background thread and hands control back to the
' main form whenever it is dismissed. The search itself runs in modMain.TreeViewFindNode on the
' shared thread T1. Only one search thread is kept, so starting a new search aborts one that is
' still running. Closing the dialog only hides it, so its settings stay set for the next search.
' Mouse-move and check-change events write context help into lblHelp.
Partial Public Class frmSearch

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnResultColor_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim oColorDlg As New ColorDialog()
        ' sender is typed as Object, so BackColor is looked up late at run time, and the dialog
        ' opens showing the clicked control's current colour.
        oColorDlg.Color = sender.BackColor
        Dim result As DialogResult = oColorDlg.ShowDialog()
        ' if the Cancel button is clicked, bail out    
        If result = DialogResult.Cancel Then
            Return
        End If
        sender.BackColor = oColorDlg.Color
    End Sub

    Private Sub frmSearch_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancelling the close keeps this form instance alive to be shown again; it is hidden and
        ' the main form is re-enabled and brought to the front instead.
        e.Cancel = True
        Me.Visible = False
        OBJfrmMain.Enabled = True
        OBJfrmMain.BringToFront()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            ' With empty search text nothing happens and the dialog stays open.
            If txtSearchValue.Text = "" Then
                Exit Try
            Else

                ' A search still running on T1 is aborted before T1 is replaced by the new thread.
                If T1 Is Nothing = False Then
                    If T1.IsAlive = True Then T1.Abort()
                End If

                ' Create a new Thread that will invoke a specific method
                ' when it executes Start()
                T1 = New System.Threading.Thread(AddressOf modMain.TreeViewFindNode)
                ' The Stop button is enabled before Start so the running search can be stopped
                ' from the main form.
                OBJfrmMain.btnStopThread.Enabled = True
                T1.Start()
                ' The dialog hides at once while the search carries on in the background.
                Me.Visible = False
                OBJfrmMain.Enabled = True
                OBJfrmMain.BringToFront()
                Exit Try
            End If
        Catch ex As Exception
            ' On an exception, any results already found stay visible: with 3 items listed, the
            ' panel is shown and the status count reads 3. The error is then logged.
            If OBJfrmMain.lstSearchResults.Items.Count >= 1 Then OBJfrmMain.panSearchResults.Visible = True
            Me.Visible = False
            OBJfrmMain.Enabled = True
            OBJfrmMain.BringToFront()
            OBJfrmMain.stpanSearchResultCount.Text = OBJfrmMain.lstSearchResults.Items.Count
            MsgLog("System overload, search operation terminated !", True)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Visible = False
        OBJfrmMain.Enabled = True
        OBJfrmMain.BringToFront()
    End Sub

    ''' <summary>
    ''' Each hover or option change replaces the help label text, so it always describes the last
    ''' control touched.
    ''' </summary>
    Private Sub txtSearchValue_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSearchValue.MouseMove

        lblHelp.Text = "Search string, you can also search for extra info if it exists."

    End Sub

    Private Sub chkCaseSensetive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCaseSensetive.CheckedChanged

        lblHelp.Text = "If checked the search will be case sensetive only (there will be a difference between ""A"" and ""a"")."

    End Sub

    Private Sub chkExpendResultNode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lblHelp.Text = "Choose weather to expand the folders containing the search results, if any found."

    End Sub

    Private Sub rbtnSearchAllNodes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnSearchAllNodes.CheckedChanged

        lblHelp.Text = "Search all existing CDs/nodes/folders for the search string."

    End Sub

    Private Sub rbtnSearchSelectedNode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnSearchSelectedNode.CheckedChanged

        lblHelp.Text = "Search selected CDs/nodes/folders for the search string."

    End Sub

    Private Sub btnSearch_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSearch.MouseMove

        lblHelp.Text = "Execute the search with the selected settings."

    End Sub

    Private Sub btnCancel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCancel.MouseMove

        lblHelp.Text = "Close the search window."

    End Sub

    Private Sub txtSearchValue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchValue.KeyDown
        ' Pressing Enter in the text box runs the same code as the Search button.
        If e.KeyCode = Keys.Enter Then btnSearch_Click(sender, e)
    End Sub
End Class
