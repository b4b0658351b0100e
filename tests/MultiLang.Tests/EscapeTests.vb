<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class EscapeTests
    <Fact>
    Public Sub UnEscapeCS_TurnsEscapesIntoCharacters()
        Assert.Equal("a""b\c" & vbLf & "A", UnEscapeCS("a\""b\\c\n\u0041"))
        ' A character above 255, a \x group of four digits followed by a plain digit, and an eight-digit \U.
        Assert.Equal(ChrW(&H4E2D) & "A4" & Char.ConvertFromUtf32(&H1F600), UnEscapeCS("\u4E2D\x00414\U0001F600"))
        Assert.True(ContainsEscapeCharacter("x\ty"))
        Assert.False(ContainsEscapeCharacter("plain"))
    End Sub
End Class
