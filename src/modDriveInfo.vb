' Fills the read-CD form's drive list. It walks the drives the Scripting FileSystemObject reports
' and keeps those for which GetDriveType returns 5. Each kept drive becomes one row: the letter as
' text, the root path in Tag, and a subitem with volume name, total size and free space.
Option Explicit On
Imports System.Runtime.InteropServices
Imports Scripting

Module modDriveInfo
  Declare Function GetDriveType Lib "kernel32" Alias "GetDriveTypeA" (ByVal nDrive As String) As Integer
  Public Const DRIVE_FIXED As Byte = 3
  '******************************************************************************************************\
  '**
  Public Sub DriveExtraInfo()
    Dim oFSO As New Scripting.FileSystemObject
    Dim oDrive As Drive
    Dim oitmDrive As ListViewItem
    Dim sFreeSpace As String

    For Each oDrive In oFSO.Drives
      ' Set inside the loop so that an error from a drive's properties continues at the next
      ' statement instead of ending the listing.
      On Error Resume Next
      oitmDrive = New ListViewItem
      sFreeSpace = ""
      If GetDriveType(oDrive.Path) = 5 Then
        oitmDrive.Text = oDrive.DriveLetter
        oitmDrive.Tag = oDrive.Path
        If oDrive.VolumeName.ToString <> "" Then
          sFreeSpace = "[" & oDrive.VolumeName.ToString & "]"
        Else : sFreeSpace = ""
        End If
        ' Sizes from a billion bytes up show in GB with one decimal, smaller ones in whole MB, so
        ' 700000000 bytes displays as "700 MB" and 4700000000 as "4.7 GB".
        If oDrive.TotalSize >= 1000000000 Then
          sFreeSpace += " " & FormatNumber(oDrive.TotalSize / 1000000000, 1) & " GB"
        Else
          sFreeSpace += " " & FormatNumber(oDrive.TotalSize / 1000000, 0) & " MB"
        End If
        If oDrive.FreeSpace >= 1000000000 Then
          ' The percentage is free over total, rounded: 1200000000 free of 4700000000 gives 25.5,
          ' shown as "/1.2 GB 26 %".
          sFreeSpace += "/" & FormatNumber(oDrive.FreeSpace / 1000000000, 1) & " GB " & Math.Round((oDrive.FreeSpace / oDrive.TotalSize) * 100, 0) & " %"
        Else
          sFreeSpace += "/" & FormatNumber(oDrive.FreeSpace / 1000000, 0) & " MB " & Math.Round((oDrive.FreeSpace / oDrive.TotalSize) * 100, 0) & " %"
        End If
        oitmDrive.SubItems.Add(sFreeSpace)
        ' lstDrives is not cleared first, so a second call lists each drive again.
        modMain.OBJfrmReadCD.lstDrives.Items.Add(oitmDrive)
      End If
    Next
  End Sub

End Module
