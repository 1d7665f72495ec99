' Stand-in for csMovieLibraryPro (not to be had here): opens a video file and tells its size as
' "0 0 width height". TagLibSharp reads AVI and MPEG files, MetadataExtractor QuickTime .mov.
Imports System.Linq
Imports MetadataExtractor

Namespace csMovieLibraryPro

  Public Class csMovieLibrary
    Public filename As String
    Private m_Width As Integer
    Private m_Height As Integer

    Public Sub openMovie()
      m_Width = 0
      m_Height = 0
      Try
        Using oFile As TagLib.File = TagLib.File.Create(filename)
          m_Width = oFile.Properties.VideoWidth
          m_Height = oFile.Properties.VideoHeight
        End Using
      Catch ex As Exception
      End Try
      If m_Width > 0 Then Exit Sub
      For Each oDirectory As Directory In ImageMetadataReader.ReadMetadata(filename)
        Dim oWidth = oDirectory.Tags.FirstOrDefault(Function(t) t.Name = "Width")
        Dim oHeight = oDirectory.Tags.FirstOrDefault(Function(t) t.Name = "Height")
        If oWidth IsNot Nothing AndAlso oHeight IsNot Nothing AndAlso oDirectory.GetInt32(oWidth.Type) > 0 Then
          m_Width = oDirectory.GetInt32(oWidth.Type)
          m_Height = oDirectory.GetInt32(oHeight.Type)
          Exit Sub
        End If
      Next
    End Sub

    Public Function getDefaultSizeLocation() As String
      Return "0 0 " & m_Width & " " & m_Height
    End Function
  End Class

End Namespace
