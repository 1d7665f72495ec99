' Stand-in for the COM Scripting Runtime's FileSystemObject and Drive (no COM here): the machine's
' drives through System.IO, plus each folder named in the CDDB_CDROM setting (several separated by
' Path.PathSeparator), which stands in for a CD in a drive.
Imports System.Collections.Generic
Imports System.IO

Namespace Scripting

  Public Class FileSystemObject
    Public ReadOnly Property Drives As List(Of Drive)
      Get
        Dim lstDrives As New List(Of Drive)
        For Each oInfo As DriveInfo In DriveInfo.GetDrives()
          lstDrives.Add(New Drive(oInfo.Name, oInfo))
        Next
        Dim sFolders As String = Environment.GetEnvironmentVariable("CDDB_CDROM")
        If sFolders <> "" Then
          For Each sFolder As String In sFolders.Split(Path.PathSeparator)
            If sFolder <> "" Then lstDrives.Add(New Drive(sFolder, Nothing))
          Next
        End If
        Return lstDrives
      End Get
    End Property
  End Class

  Public Class Drive
    Private ReadOnly m_Info As DriveInfo
    ''' <summary>"C:" for a Windows drive, the folder itself for a stand-in CD.</summary>
    Public ReadOnly Property Path As String

    Friend Sub New(ByVal sRoot As String, ByVal oInfo As DriveInfo)
      m_Info = oInfo
      Path = If(sRoot.Length > 1, sRoot.TrimEnd("\"c, "/"c), sRoot)
    End Sub

    Public ReadOnly Property DriveLetter As String
      Get
        ' A drive with no letter, such as a stand-in CD, answers "".
        Return If(Path.Length = 2 AndAlso Path(1) = ":"c, Path.Substring(0, 1), "")
      End Get
    End Property

    Public ReadOnly Property VolumeName As String
      Get
        If m_Info Is Nothing Then Return New DirectoryInfo(Path).Name
        Return m_Info.VolumeLabel
      End Get
    End Property

    Private m_FolderSize As Long = -1

    ''' <summary>
    ''' A stand-in CD holds its files and has no free space, as a pressed disc. Its folder is walked
    ''' once, though DriveExtraInfo reads the size several times.
    ''' </summary>
    Public ReadOnly Property TotalSize As Long
      Get
        If m_Info IsNot Nothing Then Return m_Info.TotalSize
        If m_FolderSize < 0 Then
          m_FolderSize = 0
          For Each oFile As FileInfo In New DirectoryInfo(Path).GetFiles("*", SearchOption.AllDirectories)
            m_FolderSize += oFile.Length
          Next
        End If
        Return m_FolderSize
      End Get
    End Property

    Public ReadOnly Property FreeSpace As Long
      Get
        If m_Info Is Nothing Then Return 0
        Return m_Info.AvailableFreeSpace
      End Get
    End Property
  End Class

End Namespace
