' A reusable dialog that gathers a name, an icon and, when its spinner is shown, a CD index, then
' hands them to the main form's RenameItem. Picking an icon previews it from the main form's tree
' image list and stores its 1-based list position in a label, which the apply handler turns back
' into a 0-based index. Closing only hides the form, so it keeps its control values for the next
' showing.
Imports System.ComponentModel
Public Class frmNewCollection
    Inherits System.Windows.Forms.Form

    Private Sub btnCreateCollection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateCollection.Click

        ' The CD index is sent only while its spinner is visible; otherwise -1 is sent in its
        ' place.
        If numCDIndex.Visible Then
            ' Choosing the first icon shows 1 in the label and sends 0 here, and CInt needs that
            ' label to hold a number.
            OBJfrmMain.RenameItem(txtCollectionName.Text, CInt(lblIconNumber.Text) - 1, CInt(numCDIndex.Value))
        Else
            OBJfrmMain.RenameItem(txtCollectionName.Text, CInt(lblIconNumber.Text) - 1, -1)
        End If

        ' If any changes have been done, set Need Save On Exit
        bNeedSave = True

        'Make window invisible
        Me.Visible = False

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        'Make window invisible
        Me.Visible = False

    End Sub

    Private Sub lstIcons_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstIcons.SelectedIndexChanged

        ' With no selection, the preview and number keep their last values.
        If lstIcons.SelectedItems.Count = 1 Then
            ' The preview uses the item's ImageIndex, but the stored number is the item's position
            ' in the list, and the two need not match.
            picIconPreview.Image = OBJfrmMain.imglstTree.Images.Item(lstIcons.SelectedItems.Item(0).ImageIndex)
            lblIconNumber.Text = CStr(lstIcons.Items.IndexOf(lstIcons.SelectedItems.Item(0)) + 1)
        End If


    End Sub

    Private Sub frmNewCollection_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Never Destroy This Form
        e.Cancel = True
        Me.Visible = False
    End Sub

    Private Sub txtCollectionName_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCollectionName.MouseMove

        lblHelp.Text = "Choose an item name."

    End Sub

    Private Sub lstIcons_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstIcons.MouseMove

        lblHelp.Text = "Select an icon for the item."

    End Sub

    Private Sub numCDIndex_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numCDIndex.ValueChanged

        lblHelp.Text = "CD index in current collection."
    End Sub

    Private Sub picIconPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picIconPreview.Click

        lblHelp.Text = "Currently selected icon, big preview."

    End Sub

    Private Sub btnCreateCollection_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCreateCollection.MouseMove

        lblHelp.Text = "Apply selected item changes."

    End Sub

    Private Sub btnCancel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCancel.MouseMove

        lblHelp.Text = "Close current window."

    End Sub
End Class
