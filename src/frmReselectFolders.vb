' A folder picker that hides instead of closing; Apply refills OBJfrmPrintCover's folder list from
' every checked tree node, then refreshes the cover if auto-update is on.
Option Strict Off
Option Explicit On
Public Class frmReselectFolders
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Adds a checked node before its children, so the list keeps tree order; children of an
    ''' unchecked node are still searched.
    ''' </summary>
    Private Sub ImportAllNodes(ByVal rootnode As TreeNode)
        If rootnode.Checked Then
            OBJfrmPrintCover.lstFolders.Items.Add(rootnode.Text)
        End If
        Dim obj As TreeNode
        For Each obj In rootnode.Nodes
            ImportAllNodes(obj)
        Next
    End Sub

    Private Sub frmReselectFolders_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancelling the close keeps the form and its check states for reuse.
        e.Cancel = True
        Me.Visible = False
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Visible = False
    End Sub

    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Clearing first stops repeated applies from duplicating entries.
        OBJfrmPrintCover.lstFolders.Items.Clear()
        Dim obj As TreeNode
        For Each obj In treeFolders.Nodes
            ImportAllNodes(obj)
        Next
        Me.Visible = False
        If OBJfrmPrintCover.chkAutoUpdate.Checked Then
            OBJfrmPrintCover.RefreshCover()
        End If
    End Sub
End Class
