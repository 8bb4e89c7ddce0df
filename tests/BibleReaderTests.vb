''' <summary>
''' Checks BibleReader in two ways: reference parsing against the full KJV folder, and book, bound
''' and text lookups against the tests' small translation. A reference that names no known book
''' keeps the current book passed in, 5 here. A missing chapter or verse gives 0: "3:16" splits into
''' an empty name and "3:16", which gives book 5, chapter 3 and verse 16. The second test asks about
''' Genesis while Exodus is held, and again after EndRead, so each lookup must load the book it
''' names.
''' </summary>
Public Class BibleReaderTests

    <Theory>
    <InlineData("1 John 1:9", 62, 1, 9)>
    <InlineData("Song of Solomon 2:1", 22, 2, 1)>
    <InlineData("john 3", 43, 3, 0)>
    <InlineData("Genesis", 1, 0, 0)>
    <InlineData("3:16", 5, 3, 16)>
    <InlineData("Nowhere 2:3", 5, 2, 3)>
    Public Sub ReferencesGiveBookChapterAndVerse(ByVal ref As String, ByVal book As Integer, ByVal chapter As Integer, ByVal verse As Integer)
        Dim reader As New BibleReader(System.IO.Path.Combine(Folder, "KJV"))
        ' 5 is the book shown, kept when the reference names no known book.
        Assert.Equal(book, reader.GetBookFromRef(ref, 5))
        Assert.Equal(chapter, reader.GetChapterFromRef(ref))
        Assert.Equal(verse, reader.GetVerseFromRef(ref))
    End Sub

    <Fact>
    Public Sub BoundsAndTextComeFromTheBookAskedAboutWhicheverIsHeld()
        Dim reader As New BibleReader(BibleFolder)
        Assert.Equal(New String() {"", "Genesis", "Exodus", "Leviticus"}, reader.BooksOfBible)
        reader.StartRead(2)
        Assert.Equal(2, reader.GetChapterBounds(1))
        Assert.Equal(4, reader.GetVerseBounds(1, 2))
        Assert.Equal("They crossed the river in the night.", reader.GetVerseX(2, 1, 2))
        reader.EndRead()
        Assert.Equal("The light was good.", reader.GetVerseX(1, 2, 1))
        Assert.Equal("Exodus 1:2", reader.DisplayReference(2, 1, 2))
    End Sub

End Class
