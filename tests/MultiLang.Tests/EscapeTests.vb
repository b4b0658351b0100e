<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class EscapeTests
    <Fact>
    Public Sub UnEscapeCS_TurnsEscapesIntoCharacters()
        Assert.Equal("a""b\c" & vbLf & "A", UnEscapeCS("a\""b\\c\n\u0041"))
        Assert.True(ContainsEscapeCharacter("x\ty"))
        Assert.False(ContainsEscapeCharacter("plain"))
    End Sub
End Class
