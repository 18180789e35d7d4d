Imports System.Reflection
Imports YouChoob

Public Class RulesTests
    <Fact>
    Public Sub LinksAreValidatedAndSanitised()
        ' Only plain http passes, its scheme matched without regard to case; https and other hosts
        ' are refused.
        Assert.True(Utility.Url.IsValidYouTubeLink("HTTP://www.youtube.com/watch?v=abc"))
        Assert.False(Utility.Url.IsValidYouTubeLink("https://www.youtube.com/watch?v=abc"))
        Assert.False(Utility.Url.IsValidYouTubeLink("http://example.com/"))

        ' Surrounding spaces are ignored; a five-letter word is too short and a plus sign is not
        ' an id character.
        Assert.True(Utility.Url.IsYouTubeVideoId(" W6SMYW79-8E "))
        Assert.False(Utility.Url.IsYouTubeVideoId("short"))
        Assert.False(Utility.Url.IsYouTubeVideoId("W6SMYW79+8E"))

        ' A /v/ link with trailing parameters and a profile link whose fragment ends in the id
        ' both become a plain watch address.
        Assert.Equal("http://www.youtube.com/watch?v=abc", Utility.Url.SanitiseYouTubeLink("http://www.youtube.com/v/abc&feature=x"))
        Assert.Equal("http://www.youtube.com/watch?v=abc", Utility.Url.SanitiseYouTubeLink("http://www.youtube.com/profile?user=me#p/u/1/abc"))
    End Sub

    <Fact>
    Public Sub FormatMapIsReadFromThePlayerConfig()
        ' The map is percent-encoded twice, %253A decoding to %3A and then a colon.
        Dim line As String = "<script>var ytplayer = ytplayer || {};ytplayer.config = {""args"":{""url_encoded_fmt_stream_map"":""itag=22&url=http%253A%252F%252Fh%252Fv%253Fid%253D1,itag=18&url=http%253A%252F%252Fh%252Fv%253Fid%253D2&sig=S""}};</script>"
        Dim getFormatMap As MethodInfo = GetType(Core.EngineOld).GetMethod("GetFormatMap", BindingFlags.NonPublic Or BindingFlags.Static)
        Dim formats As List(Of Types.VideoFormat) = CType(getFormatMap.Invoke(Nothing, {line}), List(Of Types.VideoFormat))

        Assert.Equal({22, 18}, formats.Select(Function(f) f.Id))
        ' An entry without sig still gets an empty signature parameter; the second entry's S
        ' becomes its value.
        Assert.Equal("http://h/v?id=1&signature=", formats(0).Url)
        Assert.Equal("http://h/v?id=2&signature=S", formats(1).Url)
    End Sub

    <Fact>
    Public Sub FileNamesAreMadeValidAndWordsCapitalised()
        ' A colon becomes " - ", a double quote two single quotes, a slash is dropped, and a name
        ' left empty becomes Untitled.
        Assert.Equal("Part -  One ''x'' ab", Utility.File.ValidateFilename("Part: One ""x"" a/b"))
        Assert.Equal("Untitled", Utility.File.ValidateFilename("/"))
        Assert.Equal("A - b 'c'", Utility.File.FormatFilename("A: b &quot;c&quot;"))
        ' Words in the semicolon list stay lower case, others get one capital, and runs of spaces
        ' are kept.
        Assert.Equal("My Video of the Day", Utility.String.CapitaliseWords("my VIDEO of the day", "of;the"))
        Assert.Equal("My  Video", Utility.String.CapitaliseWords("my  video", "of"))
    End Sub
End Class
