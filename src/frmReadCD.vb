''' <summary>
''' Gathers the options for reading a CD into the collection (logical drives, a name, a CD index, an
''' icon and file types) and starts the read on a background thread. The drive list is filled by
''' InitDrives or the refresh menu item, the file type list is edited through its context menu, and
''' mouse-over handlers write hints into lblHelp. btnReadCD_Click can be reached by the button or by
''' Enter in the name or index box. It validates the input, writes the drives and name into
''' MySettings, hides the form and starts OBJfrmMain.ReadSelectedDevices on T1. Closing only hides
''' the form, so the same instance and its control values are kept between uses.
''' </summary>
Public Class frmReadCD

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Clears the list first so that repeated calls do not duplicate drives, then adds one item per
    ''' logical drive root. Each item carries the drive string only as its text.
    ''' </summary>
    Public Sub InitDrives()
        Dim itmX As ListViewItem
        Dim sDrive As String
        Dim drives() As String = Environment.GetLogicalDrives

        lstDrives.Items.Clear()
        For Each sDrive In drives
            itmX = New ListViewItem(sDrive)
            lstDrives.Items.Add(itmX)
        Next
    End Sub

    Private Sub chkAllFileTypes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Disables the file type list while the box is checked; sender is read late-bound, so it
        ' must be a control with a Checked property.
        lstFileTypes.Enabled = Not (sender.checked)
    End Sub

    Private Sub lstIcons_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstIcons.SelectedIndexChanged
        ' With no selection or several, the preview is left unchanged.
        If lstIcons.SelectedItems.Count = 1 Then
            ' The item's ImageIndex is used as an index into the main form's imglstTree, so the
            ' preview shows that list's image at the same position.
            Me.picIconPreview.Image = OBJfrmMain.imglstTree.Images.Item(lstIcons.SelectedItems.Item(0).ImageIndex)
        End If
    End Sub

    Private Sub frmReadCD_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancelling the close and hiding instead keeps this form alive, so it can be shown again
        ' with its settings intact.
        e.Cancel = True
        Me.Visible = False
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Visible = False
    End Sub

    Private Sub chkExtraInfo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkExtraInfo.CheckedChanged
        ' The extra info string and the folder time option only apply while extra info is on, so
        ' both follow the box's state.
        Me.txtExtraInfoString.Enabled = (sender.checked)
        Me.chkFolderTime.Enabled = (sender.checked)
    End Sub

    ''' <summary>
    ''' Each MouseMove handler below puts a hint for the control under the pointer into lblHelp.
    ''' </summary>
    Private Sub lstDrives_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstDrives.MouseMove
        Me.lblHelp.Text = "Available reading CD-Rom devices, select devices for reading." & vbCrLf & "Click the RMB for Refresh option."
    End Sub

    Private Sub lstFileTypes_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFileTypes.MouseMove
        Me.lblHelp.Text = "Select file types, if none is selected all file types will be included." & vbCrLf & "Click the RMB for extra options"
    End Sub

    Private Sub lstIcons_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstIcons.MouseMove
        Me.lblHelp.Text = "Available CD icons, select an icon for your CD."
    End Sub

    Private Sub txtName_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtName.MouseMove
        Me.lblHelp.Text = "Type a name for the new CD"
    End Sub

    Private Sub numCDIndex_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles numCDIndex.MouseMove
        Me.lblHelp.Text = "CD Index, a number represent the new CD index in the collection."
    End Sub

    Private Sub chkRemoveEmptyFolder_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkRemoveEmptyFolder.MouseMove
        Me.lblHelp.Text = "If checked, after reading the CD the empty folders (contains no files) will be removes from the collection."
    End Sub

    Private Sub chkFolderTime_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkFolderTime.MouseMove
        Me.lblHelp.Text = "Adds the total files duration to the folder's name (example: Cypress Hill - Black Sunday [43:34])."
    End Sub

    Private Sub chkExtraInfo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkExtraInfo.MouseMove
        Me.lblHelp.Text = "Checking this will uable the use of extra file info (adding extra information from ID3Tag to the file name)."
    End Sub

    Private Sub btnReadCD_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnReadCD.MouseMove
        Me.lblHelp.Text = "Read selected devices, please make sure that the devices aren't empty."
    End Sub

    Private Sub btnCancel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCancel.MouseMove
        Me.lblHelp.Text = "Close reading window."
    End Sub

    Private Sub txtExtraInfoString_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtExtraInfoString.MouseMove
        Me.lblHelp.Text = "Type in the extra info string using the info symbols below"
    End Sub

    Private Sub grpSettings_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grpSettings.MouseMove
        ' Moving over the group box or the form background clears the hint left by the last
        ' control.
        Me.lblHelp.Text = ""
    End Sub

    Private Sub frmReadCD_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        Me.lblHelp.Text = ""
    End Sub

    ''' <summary>
    ''' Hands the checked drives, the name and the CD index to frmMain.ReadSelectedDevices, which
    ''' runs on T1 while tmrMarshal_Tick waits to add the new node.
    ''' </summary>
    Private Sub btnReadCD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadCD.Click
        ' Both checks run before any shared state is touched, so a rejected click leaves
        ' MySettings and T1 as they were.
        If lstDrives.CheckedItems.Count < 1 Then
            MsgLog("Select a device to read!", True)
            Exit Sub
        End If
        If Not OBJfrmMain.CheckValidCDIndex(CInt(numCDIndex.Value)) Then
            MsgLog("CD index " & numCDIndex.Value & " is already in the collection!", True)
            Exit Sub
        End If
        ' A new collection on each click means drives checked on an earlier read do not carry
        ' over.
        MySettings.Devices = New Collection
        For Each itmDrive As ListViewItem In lstDrives.CheckedItems
            ' The drive's root, as "D:\" on Windows.
            MySettings.Devices.Add(itmDrive.Tag & System.IO.Path.DirectorySeparatorChar)
        Next
        MySettings.sNodeName = txtName.Text
        Me.Visible = False
        ' The flag, the stop button and the marshalling timer are all set before Start, so they
        ' are already in place when ReadSelectedDevices begins on T1.
        bT1StateIsON = True
        T1 = New System.Threading.Thread(AddressOf OBJfrmMain.ReadSelectedDevices)
        OBJfrmMain.btnStopThread.Enabled = True
        OBJfrmMain.tmrMarshal.Enabled = True
        T1.Start()
    End Sub

    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the name box runs the same validation and start path as the button, passing
            ' the key arguments as plain EventArgs.
            Call Me.btnReadCD_Click(sender, e)
        End If
    End Sub

    Private Sub numCDIndex_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles numCDIndex.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the index box runs the same path as the name box.
            Call Me.btnReadCD_Click(sender, e)
        End If
    End Sub

    Private Sub conmnuitmCDDevicesRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles conmnuitmCDDevicesRefresh.Click
        Me.lstDrives.Items.Clear()
        ' The list is cleared here before DriveExtraInfo runs.
        DriveExtraInfo()
    End Sub

    Private Sub conmnuitmFileTypeAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles conmnuitmFileTypeAdd.Click
        ' If the prompt is cancelled, the result has length 0 and falls into the error branch
        ' below.
        Dim strTempFileType As String = InputBox("Enter new file type extention", "Add a file type", "AXI")
        ' Only lengths 3 and 4 pass. For example, "mp3" is added as "MP3", and "ab" is rejected.
        If strTempFileType.Length <> 3 And strTempFileType.Length <> 4 Then
            MsgLog("File type must be 3 or 4 letters long!", True)
        Else
            lstFileTypes.Items.Add(strTempFileType.ToUpper())
            ' The new type is the last item, so index Count - 1 checks it straight away.
            lstFileTypes.Items.Item(lstFileTypes.Items.Count - 1).Checked = True
        End If
    End Sub

    Private Sub conmnuitmFileTypeRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles conmnuitmFileTypeRemove.Click
        ' Items 0 to 7 are protected, so the ninth item (index 8) is the first that can be
        ' removed. This handler relies on the Popup handler below, which disables the menu item
        ' when FocusedItem is Nothing.
        If lstFileTypes.FocusedItem.Index >= 8 Then
            lstFileTypes.FocusedItem.Remove()
        Else
            MsgLog("First 8 file types are undeletable!", True)
        End If

    End Sub

    Private Sub conmnuitmFileTypeSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles conmnuitmFileTypeSelectAll.Click
        Dim intItemNum As Integer
        ' Checks every file type. The loop does nothing on an empty list.
        For intItemNum = 0 To lstFileTypes.Items.Count - 1
            lstFileTypes.Items.Item(intItemNum).Checked = True
        Next
    End Sub

    Private Sub conmnuitmFileTypeSelectNone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles conmnuitmFileTypeSelectNone.Click
        Dim intItemNum As Integer
        For intItemNum = 0 To lstFileTypes.Items.Count - 1
            lstFileTypes.Items.Item(intItemNum).Checked = False
        Next
    End Sub

    Private Sub lstFileTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFileTypes.SelectedIndexChanged

    End Sub

    Private Sub lstDrives_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDrives.SelectedIndexChanged

    End Sub

    Private Sub conmnuFileTypes_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles conmnuFileTypes.Popup
        ' Enabling Remove only when an item has focus keeps the Remove handler from reading
        ' FocusedItem.Index on Nothing.
        If lstFileTypes.FocusedItem Is Nothing Then
            Me.conmnuitmFileTypeRemove.Enabled = False
        Else
            Me.conmnuitmFileTypeRemove.Enabled = True
        End If
    End Sub
End Class
