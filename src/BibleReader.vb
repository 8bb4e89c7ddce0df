''' <summary>
''' Reads one translation: a folder in the program folder with one UTF-8 text file per book, named
''' by its two-digit order and its name ("01 Genesis.txt"), one verse a line as "chapter:verse text".
''' One book is held at a time; asking about another book loads that one instead.
''' </summary>
Public Class BibleReader

    ' Entry 0 is empty, so a book's number is its index.
    Public BooksOfBible() As String
    Private BookFiles() As String
    Private HeldBook As Integer
    ' The verses of the held book, by chapter.
    Private Chapters As List(Of List(Of String))

    ' Old English words and what "Modernize old english words" (setting bible/modern) puts in
    ' their place.
    Private Shared ReadOnly ModernWords As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"thee", "you"}, {"thou", "you"}, {"ye", "you"}, {"thy", "your"}, {"thine", "yours"},
        {"hath", "has"}, {"hast", "have"}, {"doth", "does"}, {"dost", "do"}, {"saith", "says"},
        {"art", "are"}, {"shalt", "shall"}, {"wilt", "will"}}
    Private Shared ReadOnly OldWords As New Regex("\b(" & String.Join("|", ModernWords.Keys) & ")\b", RegexOptions.IgnoreCase)

    Public Sub New(ByVal name As String)
        BookFiles = System.IO.Directory.GetFiles(System.IO.Path.Combine(Application.StartupPath, name), "*.txt")
        Array.Sort(BookFiles, StringComparer.Ordinal)
        ReDim BooksOfBible(BookFiles.Length)
        BooksOfBible(0) = ""
        For i As Integer = 0 To BookFiles.Length - 1
            ' "01 Genesis.txt" gives "Genesis".
            BooksOfBible(i + 1) = System.IO.Path.GetFileNameWithoutExtension(BookFiles(i)).Substring(3)
        Next
    End Sub

    Public Sub StartRead(ByVal book As Integer)
        If book = HeldBook Then Exit Sub
        Dim verses As New List(Of List(Of String))
        For Each line As String In System.IO.File.ReadAllLines(BookFiles(book - 1), System.Text.Encoding.UTF8)
            Dim space As Integer = line.IndexOf(" "c)
            If space < 0 Then Continue For
            Dim chapter As Integer = CInt(line.Substring(0, line.IndexOf(":"c)))
            While verses.Count < chapter
                verses.Add(New List(Of String))
            End While
            verses(chapter - 1).Add(line.Substring(space + 1))
        Next
        Chapters = verses
        HeldBook = book
    End Sub

    Public Sub EndRead()
        Chapters = Nothing
        HeldBook = 0
    End Sub

    Public Sub Unload()
        EndRead()
        BooksOfBible = Nothing
        BookFiles = Nothing
    End Sub

    Public Function GetChapterBounds(ByVal book As Integer) As Integer
        StartRead(book)
        Return Chapters.Count
    End Function

    Public Function GetVerseBounds(ByVal book As Integer, ByVal chapter As Integer) As Integer
        StartRead(book)
        Return Chapters(chapter - 1).Count
    End Function

    Public Function GetVerseX(ByVal book As Integer, ByVal chapter As Integer, ByVal verse As Integer) As String
        StartRead(book)
        Dim text As String = Chapters(chapter - 1)(verse - 1)
        If CBool(GetSetting(Application.ProductName, "bible", "modern", CStr(False))) Then
            text = OldWords.Replace(text, AddressOf ModernWord)
        End If
        Return text
    End Function

    ' Keeps a leading capital: "Thy" gives "Your".
    Private Function ModernWord(ByVal found As Match) As String
        Dim word As String = ModernWords(found.Value)
        If Char.IsUpper(found.Value.Chars(0)) Then word = Char.ToUpper(word.Chars(0)) & word.Substring(1)
        Return word
    End Function

    Public Function DisplayReference(ByVal book As Integer, ByVal chapter As Integer, ByVal verse As Integer) As String
        Return BooksOfBible(book) & " " & chapter & ":" & verse
    End Function

    ''' <summary>
    ''' The book named before the "chapter:verse" part, without regard to case; current when the
    ''' reference names no known book.
    ''' </summary>
    Public Function GetBookFromRef(ByVal ref As String, ByVal current As Integer) As Integer
        Dim name As String = SplitRef(ref)(0)
        For i As Integer = 1 To BooksOfBible.Length - 1
            If String.Compare(BooksOfBible(i), name, True) = 0 Then Return i
        Next
        Return current
    End Function

    ' A missing number gives 0.
    Public Function GetChapterFromRef(ByVal ref As String) As Integer
        Return CInt(Val(SplitRef(ref)(1).Split(":"c)(0)))
    End Function

    Public Function GetVerseFromRef(ByVal ref As String) As Integer
        Dim numbers() As String = SplitRef(ref)(1).Split(":"c)
        If numbers.Length < 2 Then Return 0
        Return CInt(Val(numbers(1)))
    End Function

    ''' <summary>
    ''' "1 John 3:16" gives {"1 John", "3:16"}, "John" gives {"John", ""} and "3:16" gives {"", "3:16"}.
    ''' </summary>
    Private Function SplitRef(ByVal ref As String) As String()
        ref = ref.Trim
        Dim numbers As String = ref.Substring(ref.LastIndexOf(" "c) + 1)
        If numbers.Length = 0 OrElse Not Char.IsDigit(numbers.Chars(0)) Then Return New String() {ref, ""}
        Return New String() {ref.Substring(0, ref.Length - numbers.Length).Trim, numbers}
    End Function

End Class
