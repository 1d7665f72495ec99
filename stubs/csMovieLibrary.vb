' Stand-in for csMovieLibraryPro (not to be had here): opens a video file and tells its size as
' "0 0 width height". TagLibSharp reads AVI and MPEG files, MetadataExtractor QuickTime .mov; an
' MPEG video without sound is read from its sequence header.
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
      If filename.EndsWith(".mpg", StringComparison.OrdinalIgnoreCase) Then
        ' TagLibSharp finds no size in an MPEG stream without sound: the video's sequence header
        ' (00 00 01 B3) holds 12 bits of width, then 12 bits of height.
        Using oStream As New System.IO.BufferedStream(System.IO.File.OpenRead(filename))
          Dim iCode As Integer = 0
          Dim iByte As Integer = oStream.ReadByte()
          Do While iByte >= 0
            iCode = (iCode << 8) Or iByte
            If iCode = &H1B3 Then
              Dim bSize(2) As Byte
              oStream.Read(bSize, 0, 3)
              m_Width = (CInt(bSize(0)) << 4) Or (bSize(1) >> 4)
              m_Height = ((bSize(1) And &HF) << 8) Or bSize(2)
              Exit Sub
            End If
            iByte = oStream.ReadByte()
          Loop
        End Using
      End If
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
