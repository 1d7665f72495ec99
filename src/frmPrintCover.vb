' Lays out a CD cover from a background image, a title and a list of folder names, and shows it in
' picCDCover. The cover is then saved as a PNG or printed centred on a landscape page.
' RefreshCover draws everything onto the picture box's screen surface, then copies those pixels
' into a new bitmap that becomes picCDCover.Image, which saving and printing both read. Most edits
' to fonts, positions, templates and the list end in RefreshCover, though some only do so while
' chkAutoUpdate is checked. Closing only hides the form, so its settings last between showings.
' The folder list supports drag-to-swap, tracked by bMouseButton and iItemIndex across MouseDown,
' MouseMove and MouseUp.
Imports System
Imports System.Math
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Windows.Forms
Imports System.ComponentModel

Public Class frmPrintCover
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' True from the first left press on a list item until the left button is released; it stops
    ''' repeated MouseDown events from re-reading the drag source, and it lets MouseMove show and
    ''' move the floating label.
    ''' </summary>
    Private bMouseButton As Boolean = False
    ''' <summary>
    ''' Index of the item being dragged, or -1 when no drag is under way; MouseUp always resets it,
    ''' so a release without a matching press swaps nothing.
    ''' </summary>
    Private iItemIndex As Integer = -1

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        ' Mono's preview dialog has a tool bar whose print button prints nothing, and it leaves PD
        ' with its preview controller: the button is joined to PD here. The preview dialog of .NET
        ' has a tool strip, which prints by itself.
        For Each tbPreview As ToolBar In PPD.Controls.OfType(Of ToolBar)()
            AddHandler tbPreview.ButtonClick, Sub(s, e)
                                                  ' Only the first tool bar button, index 0, is
                                                  ' treated as print; every other button keeps its own
                                                  ' behaviour.
                                                  If tbPreview.Buttons.IndexOf(e.Button) <> 0 Then Exit Sub
                                                  ' Replacing the preview controller makes Print send
                                                  ' pages to the printer instead of rendering them for
                                                  ' the preview again.
                                                  PD.PrintController = New Printing.StandardPrintController
                                                  PD.Print()
                                              End Sub
        Next

    End Sub

#End Region

    ''' <summary>
    ''' Used by RefreshCover to copy the pixels drawn on the picture box's screen surface into the
    ''' bitmap that becomes its Image.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" ( _
        ByVal hdcDest As IntPtr, _
        ByVal nXDest As Int32, _
        ByVal nYDest As Int32, _
        ByVal nWidth As Int32, _
        ByVal nHeight As Int32, _
        ByVal hdcSrc As IntPtr, _
        ByVal nXSrc As Int32, _
        ByVal nYSrc As Int32, _
        ByVal dwRop As Int32) As Boolean


    ''' <summary>
    ''' The Win32 raster operation that copies source pixels to the destination unchanged.
    ''' </summary>
    Private Const SRCCOPY As Int32 = &HCC0020

    ''' <summary>
    ''' Draws in a fixed order so that later items sit on top: white fill, background image, title,
    ''' then folder lines. The drawing goes to the control's screen surface and is copied into a
    ''' bitmap of the client size, so the bitmap only ever holds what fits in the visible client
    ''' area.
    ''' </summary>
    Public Sub RefreshCover()
        Dim MyBitmap As Bitmap
        With picCDCover
            Dim grPicture As Graphics = picCDCover.CreateGraphics()
            ' remove all previous typing, call clear method:
            grPicture.Clear(Color.White) ' fill the drawing surface with white
            ' A missing or empty path skips the background, leaving the cover white.
            If File.Exists(txtBackgroundImage.Text) Then
                Using imgBack As Image = Image.FromFile(txtBackgroundImage.Text)
                    ' The image is stretched into the box given by the four numeric controls;
                    ' btnBrowse sets the size to the image's own pixels and btnFitToCover sets it
                    ' to 477 by 477.
                    grPicture.DrawImage(imgBack, Convert.ToSingle(numPicBackX.Value), Convert.ToSingle(numPicBackY.Value), Convert.ToSingle(numPicBackWidth.Value), Convert.ToSingle(numPicBackHeight.Value))
                End Using
            End If
            Dim brush As New SolidBrush(colorTitle)
            grPicture.DrawString(txtCDTitle.Text, fntTitle, brush, Convert.ToSingle(numTitleX.Value), Convert.ToSingle(numTitleY.Value))

            Dim brushFolder As New SolidBrush(colorFolder)
            Dim sFolder As String
            Dim iPosX As Integer = Convert.ToInt32(numFoldersX.Value)
            Dim j As Integer = 0
            ' Each folder line is drawn at iPosY + j, and j grows by numFoldersS per line; with Y
            ' 100 and spacing 15 the lines fall at 100, 115 and 130.
            Dim iPosY As Integer = Convert.ToInt32(numFoldersY.Value)
            ' A blank item draws nothing but still advances j, so it leaves an empty line on the
            ' cover.
            For Each sFolder In lstFolders.Items
                grPicture.DrawString(sFolder, fntFolder, brushFolder, iPosX, iPosY + j)
                j = Convert.ToInt32(j + numFoldersS.Value)
            Next sFolder

            ' The Graphics argument supplies only the resolution; the new bitmap's pixels stay
            ' empty until BitBlt fills them.
            MyBitmap = New Bitmap(picCDCover.ClientSize.Width, picCDCover.ClientSize.Height, grPicture)

            Dim g As Graphics = Graphics.FromImage(MyBitmap)
            ' Both device contexts must be released before either Graphics object is disposed or
            ' used again through GDI+.
            Dim dc1 As IntPtr = g.GetHdc
            Dim dc2 As IntPtr = grPicture.GetHdc
            BitBlt(dc1, _
                0, _
                0, _
                picCDCover.ClientSize.Width, _
                picCDCover.ClientSize.Height, _
                dc2, _
                0, _
                0, _
                SRCCOPY)
            grPicture.ReleaseHdc(dc2)
            g.ReleaseHdc(dc1)
            ' The drawing objects and the previous cover are let go at each refresh.
            g.Dispose()
            grPicture.Dispose()
            brush.Dispose()
            brushFolder.Dispose()
            If Me.picCDCover.Image IsNot Nothing Then Me.picCDCover.Image.Dispose()
            Me.picCDCover.Image = MyBitmap
        End With
    End Sub

    Private Sub frmPrintCover_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        ' Cancelling the close and hiding the form keeps this instance, with its fonts, list and
        ' positions, for the next time it is shown.
        e.Cancel = True
        Me.Visible = False
    End Sub

    Private Sub btnCacel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCacel.Click
        Me.Visible = False
    End Sub

    Private Sub btnRefreshCover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshCover.Click
        Call RefreshCover()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim objOFD As New OpenFileDialog
        objOFD.Filter = "Image files (*.bmp,*.jpg,*.gif,*.png)|*.bmp;*.jpg;*.gif;*.png"
        objOFD.Title = "Select auto load database file"
        objOFD.Multiselect = False
        objOFD.CheckFileExists = True
        If objOFD.ShowDialog() = DialogResult.Cancel Then Exit Sub ' if press cancel
        Dim rinfo As FileInfo
        rinfo = New FileInfo(objOFD.FileName)
        ' Only these four lowercase-compared extensions are accepted; any other, such as .jpeg, is
        ' ignored without a message.
        If LCase(rinfo.Extension) = ".jpg" Or LCase(rinfo.Extension) = ".bmp" Or LCase(rinfo.Extension) = ".gif" Or LCase(rinfo.Extension) = ".png" Then
            txtBackgroundImage.Text = objOFD.FileName
            ' Reads the image only to size the background to its natural pixels; Using releases
            ' the file, which Image.FromFile otherwise keeps locked.
            Using imgBack As Image = Image.FromFile(objOFD.FileName)
                numPicBackWidth.Value = imgBack.Width
                numPicBackHeight.Value = imgBack.Height
            End Using
            Call RefreshCover()
        End If
    End Sub

    Private Sub btnCDTitleColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim colorDlg As New ColorDialog
        colorDlg.Color = sender.backcolor
        If colorDlg.ShowDialog() = DialogResult.Cancel Then Exit Sub ' if press cancel
        sender.backcolor = colorDlg.Color
        Call RefreshCover()
    End Sub

    ''' <summary>
    ''' Cancel keeps the current title font and colour; otherwise both are taken from the dialog,
    ''' summarised in the label and drawn at once.
    ''' </summary>
    Private Sub btnTitleFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTitleFont.Click
        Dim fontDlg As New FontDialog
        fontDlg.ShowColor = True
        fontDlg.Color = colorTitle
        fontDlg.ShowEffects = True
        fontDlg.ShowApply = True
        fontDlg.Font = fntTitle
        If fontDlg.ShowDialog() = DialogResult.Cancel Then Exit Sub ' if press cancel
        colorTitle = fontDlg.Color
        fntTitle = fontDlg.Font
        lblTitleFont.Text = "Name: " & fntTitle.FontFamily.Name & ", Bold: " & fntTitle.Bold & ", Size: " & fntTitle.Size
        Call RefreshCover()
    End Sub

    ''' <summary>
    ''' Works like the title font button, but for the font and colour used by every folder line.
    ''' </summary>
    Private Sub btnFolderFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFolderFont.Click
        Dim fontDlg As New FontDialog
        fontDlg.ShowColor = True
        fontDlg.Color = colorFolder
        fontDlg.ShowEffects = True
        fontDlg.ShowApply = True
        fontDlg.Font = fntFolder
        If fontDlg.ShowDialog() = DialogResult.Cancel Then Exit Sub ' if press cancel
        colorFolder = fontDlg.Color
        fntFolder = fontDlg.Font
        lblFolderFont.Text = "Name: " & fntFolder.FontFamily.Name & ", Bold: " & fntFolder.Bold & ", Size: " & fntFolder.Size
        Call RefreshCover()
    End Sub

    Private Sub lstFolders_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstFolders.KeyDown
        ' Unlike the context menu's Remove, this path refreshes the cover whether or not auto
        ' update is checked.
        If e.KeyCode = Keys.Delete Then
            lstFolders.Items.Remove(lstFolders.SelectedItem)
            Call RefreshCover()
        End If
    End Sub

    Private Sub btnSaveToFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveToFile.Click
        Dim objOSD As New SaveFileDialog
        objOSD.Filter = "Image file (*.png)|*.png"
        objOSD.OverwritePrompt = True
        ' The suggested file name is the CD title with ".png" added.
        objOSD.FileName = txtCDTitle.Text & ".png"
        If objOSD.ShowDialog() = DialogResult.Cancel Then Exit Sub ' if press cancel
        ' Redraws first, so the saved file reflects the current settings even when auto update is
        ' off.
        Call RefreshCover()
        picCDCover.Image.Save(objOSD.FileName)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Landscape must be set before the preview runs, because PD_PrintPage swaps the portrait
        ' PaperSize offsets to match it.
        PD.DefaultPageSettings.Landscape = True
        PPD.StartPosition = FormStartPosition.CenterScreen
        PPD.WindowState = FormWindowState.Maximized
        PPD.Document = PD
        PPD.ShowDialog()
    End Sub

    ''' <summary>
    ''' Centers the 477 by 477 preview on the page, in hundredths of an inch. PaperSize keeps
    ''' portrait dimensions while the page is landscape, so the offset from Height becomes X and the
    ''' offset from Width becomes Y. For Letter, 850 by 1100: iLeft is CInt(186.5) = 186 and iTop is
    ''' CInt(311.5) = 312, giving x 312, y 186 on a 1100 by 850 page. picCDCover.Image is set only
    ''' by RefreshCover, so a refresh must have run before printing.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        Dim iLeft, iTop, iCoverWidth, iCoverHeight As Integer
        With PD.DefaultPageSettings.PaperSize
            Dim rctCover As Rectangle ' Rectangle object
            iCoverHeight = 477
            iCoverWidth = 477 ' decide image size 
            iLeft = CInt((.Width - iCoverWidth) / 2)
            iTop = CInt((.Height - iCoverHeight) / 2)
            ' setup dimensions of where image will be placed 
            rctCover = New Rectangle(iTop, iLeft, iCoverHeight, iCoverWidth)
            ' draw the image into the graphics object 
            e.Graphics.DrawImage(picCDCover.Image, rctCover)
            ' The silver border is drawn after the image, so it lies on top of the cover's edge.
            e.Graphics.DrawRectangle(Pens.Silver, rctCover) ' put a border around the image 
        End With
    End Sub

    ''' <summary>
    ''' Bound to TextChanged rather than ValueChanged, so typing in a box redraws on every keystroke
    ''' as well as on each spin, but only while auto update is checked.
    ''' </summary>
    Private Sub numFoldersX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numFoldersX.TextChanged, numFoldersY.TextChanged, numFoldersS.TextChanged, numTitleX.TextChanged, numTitleY.TextChanged, numPicBackX.TextChanged, numPicBackY.TextChanged, numPicBackWidth.TextChanged, numPicBackHeight.TextChanged
        If chkAutoUpdate.Checked Then Call RefreshCover()
    End Sub

    Private Sub btnFitToCover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFitToCover.Click
        ' 477 is the same side length that PD_PrintPage prints the cover at, so the background
        ' fills the printed square.
        numPicBackHeight.Value = 477
        numPicBackWidth.Value = 477
        Call RefreshCover()
    End Sub

    Private Sub btnSaveCoverTemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCoverTemp.Click
        Dim sFilename As String = InputBox("Select a CDDB cover template file name", "Save Cover Template", "NewTemplate")
        Dim sFilename2ShowInCombo As String = sFilename
        ' Templates live in Covers under the startup folder with a ".cct" extension. The combo
        ' shows the name as typed; an empty name, as Cancel gives, saves nothing.
        If Not sFilename.EndsWith(".cct") Then sFilename &= ".cct"
        ' "Blue" becomes StartupPath\Covers\Blue.cct, while "Blue" alone is what the combo later
        ' shows.
        sFilename = Application.StartupPath & "\Covers\" & sFilename
        If File.Exists(sFilename) Then
            If MsgBox("File " & sFilename & " exists, overwite it ?", MsgBoxStyle.YesNo, "File Exists") = MsgBoxResult.No Then Exit Sub
        End If
        If sFilename2ShowInCombo <> "" Then
            Call SaveCoverTemplate(sFilename)
            Call RefreshCoversTempFiles()
            cmdCoverTemplate.Text = sFilename2ShowInCombo
        End If
    End Sub

    Private Sub cmdCoverTemplate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCoverTemplate.SelectedIndexChanged
        ' "Default" is protected from deletion by disabling the button whenever it is selected.
        If cmdCoverTemplate.Text = "Default" Then
            btnDeleteCoverTemplate.Enabled = False
        Else
            btnDeleteCoverTemplate.Enabled = True
        End If
        ' The combo holds names without ".cct", so the extension is added back to find the file; a
        ' name with no file loads nothing and leaves the cover as it is.
        If File.Exists(Application.StartupPath & "\Covers\" & cmdCoverTemplate.Text & ".cct") Then
            Call OpenCoverTemplate(Application.StartupPath & "\Covers\" & cmdCoverTemplate.Text & ".cct")
            Call RefreshCover()
        End If

    End Sub

    Private Sub btnOpenCoverTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenCoverTemplate.Click
        Dim objOFD As New OpenFileDialog
        objOFD.Filter = "CDDB Cover Template File (*.cct)|*.cct"
        objOFD.Title = "Open CDDB Cover Template from file."
        objOFD.CheckFileExists = True
        If objOFD.ShowDialog() = DialogResult.Cancel Then Exit Sub ' if press cancel 
        Dim cinfo As FileInfo

        cinfo = New FileInfo(objOFD.FileName)
        If LCase(cinfo.Extension) = ".cct" Then
            If MsgBox("Would you like to add " & objOFD.FileName & " to the covers archive ?", MsgBoxStyle.YesNo, "Add file to covers archive") = MsgBoxResult.No Then
                Exit Sub
            Else
                ' File.Copy without the overwrite flag raises an exception when Covers already
                ' holds a template with the same name.
                File.Copy(objOFD.FileName, Application.StartupPath & "\Covers\" & cinfo.Name)
                Call RefreshCoversTempFiles()
                ' Drops the four-character extension to give the combo name, so "Blue.cct" is
                ' shown as "Blue".
                OBJfrmPrintCover.cmdCoverTemplate.Text = cinfo.Name.Substring(0, Len(cinfo.Name) - 4)
            End If
        Else
            Call MsgLog("Wrong file extention, only *.cct file supported!", True)
        End If

    End Sub

    Private Sub btnDeleteCoverTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteCoverTemplate.Click
        If MsgBox("Are you sure you want to delete " & cmdCoverTemplate.Text & " Cover Template ?", MsgBoxStyle.YesNo, "Delete CDDB Cover Template") = MsgBoxResult.No Then Exit Sub
        ' A template that is already gone is only logged; either way the list is reloaded and the
        ' selection returns to "Default".
        If Not File.Exists(Application.StartupPath & "\Covers\" & cmdCoverTemplate.Text & ".cct") Then
            Call MsgLog("CDDB Cover Template file " & Application.StartupPath & "\Covers\" & cmdCoverTemplate.Text & ".cct wasn't found!", False)
        Else
            File.Delete(Application.StartupPath & "\Covers\" & cmdCoverTemplate.Text & ".cct")
        End If
        Call RefreshCoversTempFiles()
        cmdCoverTemplate.Text = "Default"
    End Sub

    Private Sub conmnuitmFoldersList_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles conmnuitmFoldersList.Popup
        ' With nothing selected, Remove is disabled but Clear stays enabled, even when the list is
        ' empty.
        If lstFolders.SelectedItems.Count < 1 Then
            conmnuitmFolderRemove.Enabled = False
            conmnuitmFolderClear.Enabled = True
        ElseIf lstFolders.Items.Count < 1 Then
            conmnuitmFolderRemove.Enabled = False
            conmnuitmFolderClear.Enabled = False
        Else
            conmnuitmFolderRemove.Enabled = True
            conmnuitmFolderClear.Enabled = True
        End If

    End Sub

    Private Sub conmnuitmFolderAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conmnuitmFolderAdd.Click
        Dim sNewItem As String
        sNewItem = InputBox("Enter a name for the new item:", "Add folder item", "NewItem")
        ' Cancel or an empty entry adds nothing, and an added item is not drawn until the next
        ' refresh.
        If sNewItem <> "" Then lstFolders.Items.Add(sNewItem)
    End Sub

    Private Sub conmnuitmFolderRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conmnuitmFolderRemove.Click
        lstFolders.Items.Remove(lstFolders.SelectedItem)
    End Sub

    Private Sub conmnuitmFolderClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conmnuitmFolderClear.Click
        If MsgBox("Are you sure you want to clear the folders list?", MsgBoxStyle.YesNo, "Clear folders list") = MsgBoxResult.Yes Then
            lstFolders.Items.Clear()
        End If
    End Sub

#Region "Drag & Drop Items"
    Private Sub lstFolders_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFolders.MouseDown
        ' Presses that miss every item are ignored, so no drag can start from empty space.
        If lstFolders.IndexFromPoint(New Point(e.X, e.Y)) <> -1 Then
            If e.Button = MouseButtons.Left Then
                If bMouseButton = False Then
                    ' The drag source is recorded and the label text copied only on the first
                    ' press of a drag; later MouseDown events only move the label.
                    iItemIndex = lstFolders.SelectedIndex
                    lblItemMovableLabel.Text = lstFolders.Items(lstFolders.IndexFromPoint(e.X, e.Y))
                    bMouseButton = True
                End If
                ' Adding the list's Top and Left turns the list-relative pointer position into the
                ' list's container coordinates, with the label 6 pixels up and left of the
                ' pointer.
                lblItemMovableLabel.Top = e.Y + lstFolders.Top - 6
                lblItemMovableLabel.Left = e.X + lstFolders.Left - 6
            Else
                ' A non-left press selects the item under the pointer, so the context menu's
                ' Remove and Rename act on it.
                lstFolders.SelectedItem = lstFolders.Items(lstFolders.IndexFromPoint(New Point(e.X, e.Y)))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exchanges the dragged item with the one under the pointer instead of inserting it. Dropping
    ''' item 0 on item 3 swaps those two and leaves 1 and 2 in place. The dragged text comes from
    ''' the label. A drop that lands on no item, or a press that started on none, leaves the list
    ''' unchanged.
    ''' </summary>
    Private Sub lstFolders_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFolders.MouseUp
        If e.Button = MouseButtons.Left Then
            bMouseButton = False
            lblItemMovableLabel.Visible = False
            Dim sSwapItem As String
            If lstFolders.IndexFromPoint(New Point(e.X, e.Y)) <> -1 And iItemIndex <> -1 Then
                ' The target's text is read before it is overwritten, then moved into the source
                ' slot, which completes the swap.
                sSwapItem = lstFolders.Items(lstFolders.IndexFromPoint(New Point(e.X, e.Y)))
                lstFolders.Items(lstFolders.IndexFromPoint(New Point(e.X, e.Y))) = lblItemMovableLabel.Text
                lstFolders.Items(iItemIndex) = sSwapItem
            End If
            iItemIndex = -1
            ' The swap is drawn on the cover only while auto update is checked.
            If chkAutoUpdate.Checked Then Call RefreshCover()
        End If

    End Sub

    Private Sub lstFolders_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFolders.MouseMove
        ' The label appears on the first move, so a plain click on an item never shows it.
        If (bMouseButton = True) Then
            lblItemMovableLabel.Top = e.Y + lstFolders.Top - 6
            lblItemMovableLabel.Left = e.X + lstFolders.Left - 6
            lblItemMovableLabel.Visible = True
        End If
    End Sub

#End Region

    Private Sub conmnuitmFolderRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conmnuitmFolderRename.Click
        Dim sNewItem As String
        ' The current item's text is offered as the default; Cancel or an empty answer leaves the
        ' item unchanged, as does having nothing selected.
        sNewItem = InputBox("Type a new item title:", "Rename item", lstFolders.SelectedItem)
        If sNewItem <> "" AndAlso lstFolders.SelectedIndex <> -1 Then lstFolders.Items(lstFolders.SelectedIndex) = sNewItem
    End Sub

    Private Sub btnBrowseFolders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowseFolders.Click
        Dim nodFolder As TreeNode
        With OBJfrmReselectFolders
            If Not OBJfrmMain.treeMain.Nodes.Item(iSelectedNode) Is Nothing Then
                .treeFolders.Nodes.Clear()
                .lblCDTitle.Text = OBJfrmMain.treeMain.Nodes.Item(iSelectedNode).Text
                ' The selected CD's child folders are cloned into the reselect form, because a
                ' TreeNode can belong to only one tree at a time and the main tree keeps its own
                ' nodes.
                For Each nodFolder In OBJfrmMain.treeMain.Nodes.Item(iSelectedNode).Nodes
                    .treeFolders.Nodes.Add(nodFolder.Clone)
                Next
                .Show()
            Else
                MsgBox("Uable to load selected CD!")
            End If
        End With
    End Sub

    Private Sub conmnuitmFoldersInsertBlank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles conmnuitmFoldersInsertBlank.Click
        ' With no selection the blank is added at the end; otherwise it goes before the selected
        ' item and pushes that item down one line on the cover.
        If lstFolders.SelectedItem Is Nothing Then
            lstFolders.Items.Add("")
        Else
            lstFolders.Items.Insert(lstFolders.SelectedIndex, "")
        End If
        If chkAutoUpdate.Checked Then Call RefreshCover()

    End Sub

End Class
