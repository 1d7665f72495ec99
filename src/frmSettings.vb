' Settings dialog for the main form, kept alive between uses by hiding rather than closing. Cancel
' and Apply both hide it and bring the main form back to the front, enabled. Apply also saves
' settings through the main form and applies the tree label-edit option. Added icons are copied
' into the Icons folder under the startup path, and the icon lists are rebuilt after each copy.
Imports System.IO

Public Class frmSettings

    Private Sub lstIcons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstIcons.SelectedIndexChanged
        ' Previews only when exactly one item is selected, so clearing the selection keeps the
        ' last preview.
        If lstIcons.SelectedItems.Count = 1 Then
            ' The item's ImageIndex points into the main form's tree image list.
            picIconPreview.Image = OBJfrmMain.imglstTree.Images(lstIcons.SelectedItems.Item(0).ImageIndex)
            ' Shown number is 1-based: the first list item shows 1.
            lblIconNumber.Text = lstIcons.Items.IndexOf(lstIcons.SelectedItems.Item(0)) + 1

        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim OBJfolder As New FolderBrowserDialog
        With OBJfolder
            .Description = "Select auto load database folder"
            .ShowNewFolderButton = False
            ' Cancelling leaves the current path unchanged.
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        End With
        txtAutoLoadDBPath.Text = OBJfolder.SelectedPath
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
        OBJfrmMain.Enabled = True
        OBJfrmMain.BringToFront()
    End Sub

    Private Sub frmSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancelling the close keeps this instance so it can be shown again with its state.
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub btnAplly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAplly.Click
        OBJfrmMain.SaveSettings()
        MsgLog("Settings changes applied successfully.", False)
        ' Label editing takes effect only after the settings are saved.
        OBJfrmMain.treeMain.LabelEdit = OBJfrmSettings.chkTreeviewEdit.Checked
        Me.Hide()
        OBJfrmMain.Enabled = True
        OBJfrmMain.BringToFront()
    End Sub

    Private Sub btnAddIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddIcon.Click
        Dim OpenIcon As New OpenFileDialog
        With OpenIcon
            .Filter = "Image files (*.ico,*.gif,*.jpg,*.png,*.bmp)|*.ico;*.gif;*.jpg;*.png;*.bmp"
            .Title = "Add icon/s to icons list"
            .CheckFileExists = False
            .Multiselect = True
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        End With
        Dim fname As String, OBJfile As FileInfo
        For Each fname In OpenIcon.FileNames
            Try
                OBJfile = New FileInfo(fname)
                ' Duplicates are detected by file name alone, so a same-named image from another
                ' folder is skipped.
                If (File.Exists(Application.StartupPath & "\Icons\" & OBJfile.Name) = True) Then
                    MsgLog("Image " & OBJfile.Name & " is laready in icons list!", False)
                    GoTo NextImg
                End If
                FileCopy(OBJfile.FullName, Application.StartupPath & "\Icons\" & OBJfile.Name)
                ' Lists are rebuilt after every copied file, not once at the end.
                RefreshIconsLists()
            Catch ex As Exception
                ' A failure is logged and the loop moves on to the next selected file.
                MsgLog(ex.Message, False)
            End Try
NextImg:
        Next fname
    End Sub

    Private Sub txtAutoLoadDBPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAutoLoadDBPath.TextChanged

    End Sub

End Class
