' Stand-in for HundredMilesSoftware's UltraID3Lib (not to be had here): the ID3 members CDDB
' calls, read from the MP3 file by TagLibSharp.
Namespace HundredMilesSoftware.UltraID3Lib

  Public Class UltraID3
    Public Property Artist As String = ""
    Public Property Album As String = ""
    Public Property Year As String = ""
    Public Property Genre As String = ""
    Public Property TrackNum As String = ""
    Public Property Duration As TimeSpan = TimeSpan.Zero

    Public Sub Read(ByVal sFilename As String)
      Using oFile As TagLib.File = TagLib.File.Create(sFilename)
        Artist = If(oFile.Tag.JoinedPerformers, "")
        Album = If(oFile.Tag.Album, "")
        Year = If(oFile.Tag.Year = 0, "", CStr(oFile.Tag.Year))
        Genre = If(oFile.Tag.JoinedGenres, "")
        TrackNum = If(oFile.Tag.Track = 0, "", CStr(oFile.Tag.Track))
        Duration = oFile.Properties.Duration
      End Using
    End Sub
  End Class

End Namespace
