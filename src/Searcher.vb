' Searches the Bible text held by a form for a query and lists each verse that matches as a "Book
' chapter:verse" entry in the form's result list. StartSearch reads a semicolon-separated option
' string into the public fields and turns the query into keywords wrapped in "*", then calls
' SearchLibrary. SearchLibrary walks every book, chapter and verse and passes each verse to
' SearchText, which reads the same fields. Those fields must therefore be set before SearchLibrary
' or SearchText is called directly. An option missing from a later call leaves its earlier value
' in place, while Keywords is rebuilt on every call.
Imports System
Imports System.Data.SqlClient
Imports System.Web.HttpUtility
Imports System.Windows.Forms


Public Class Searcher

    ''' <summary>
    ''' Decides how SearchText turns its count of found keywords into a hit: at least one, every
    ''' one, or the whole query taken as a single keyword.
    ''' </summary>
    Enum WordSearchTypes
        AnyWords
        AllWords
        Exact
    End Enum

    ''' <summary>
    ''' Each entry is a query word wrapped as "*word*". Stays Nothing when no word survives the
    ''' short-word prompt.
    ''' </summary>
    Public Keywords() As String
    Public SearchQuery As String
    ''' <summary>
    ''' Words kept in the case they were typed. A verse containing any of them is rejected before
    ''' keywords are counted.
    ''' </summary>
    Public ExcludeList() As String
    Public WordsToSearch As Searcher.WordSearchTypes
    Public CaseSensitive As Boolean
    Public CanSearchOtherWords As Boolean
    ''' <summary>
    ''' Lower-case book names from the books option. Nothing means every book is searched.
    ''' </summary>
    Public BooksToSearch() As String
    Public Range_Start As Integer
    Public Range_End As Integer

    Public Function StartSearch(ByVal query As String, ByVal cmd As String, ByVal dataform As frmBible) As Boolean

        Try
            query = query.Trim

            If query Is Nothing Then Exit Try
            ' Exit Try jumps past End Try to End Function with no Return, so a trimmed query under
            ' three characters yields False, the default Boolean.
            If query.Length < 3 Then Exit Try

            SearchQuery = query

            query = Nothing

            Dim delimiter() As Char = ";".ToCharArray
            Dim cmdlist() As String
            Dim cmdword As String
            Dim rangedelimiter() As Char
            Dim i As Integer

            ' Without an option string the search does not run.
            If cmd <> "" Then
                ' Each option is "#name:value" and its value is tested with EndsWith. For example
                ' "#words:all" picks AllWords, and any unrecognised words value falls back to
                ' AnyWords.
                cmdlist = cmd.Split(delimiter)

                For Each cmdword In cmdlist

                    ' Options are matched in lower case, so book names are stored in lower case
                    ' too. Exclude words keep the case typed, for a case-sensitive search.
                    Dim typed As String = cmdword
                    cmdword = cmdword.ToLower

                    If cmdword.StartsWith("#words:") Then
                        If cmdword.EndsWith("exact") Then
                            WordsToSearch = WordSearchTypes.Exact
                        ElseIf cmdword.EndsWith("all") Then
                            WordsToSearch = WordSearchTypes.AllWords
                        Else
                            WordsToSearch = WordSearchTypes.AnyWords
                        End If
                    ElseIf cmdword.StartsWith("#case_sensitive:") Then
                        If cmdword.EndsWith("true") Then
                            CaseSensitive = True
                        Else
                            CaseSensitive = False
                        End If
                    ElseIf cmdword.StartsWith("#range:") Then
                        cmdword = cmdword.Replace("#range:", "")
                        If cmdword.Length = 0 Then
                            Range_Start = 0
                        Else
                            rangedelimiter = "-".ToCharArray
                            Dim range_array() As String = cmdword.Split(rangedelimiter)
                            If range_array.Length > 1 Then

                            End If
                        End If
                    ElseIf cmdword.StartsWith("#otherwords:") Then
                        If cmdword.EndsWith("true") Then
                            CanSearchOtherWords = True
                        Else
                            CanSearchOtherWords = False
                        End If
                    ElseIf cmdword.StartsWith("#books:") Then
                        cmdword = cmdword.Replace("#books:", "")
                        delimiter = ",".ToCharArray
                        ' Names are split on commas without trimming, so they must match the
                        ' lower-cased book names exactly, for example "genesis,exodus".
                        BooksToSearch = cmdword.Split(delimiter)
                    ElseIf cmdword.StartsWith("#synonyms:") Then
                        If cmdword.EndsWith("true") Then
                        Else
                        End If
                    ElseIf cmdword.StartsWith("#exclude:") Then
                        ' The value is taken from the copy in its typed case. The list is cleared
                        ' first, so an empty "#exclude:" removes exclusions set by an earlier
                        ' call.
                        cmdword = typed.Substring("#exclude:".Length)
                        ExcludeList = Nothing
                        If cmdword.Length > 0 Then
                            delimiter = " ".ToCharArray()
                            ExcludeList = cmdword.Split(delimiter)
                        End If
                    End If

                Next
            Else
                Return False
            End If


            Dim words() As String
            ' Exact mode skips splitting and the short-word prompt, so "in the beginning" becomes
            ' the single keyword "*in the beginning*".
            If WordsToSearch = WordSearchTypes.Exact Then
                ReDim words(0)
                words(0) = SearchQuery
                GoTo BeginSearch
            Else
                ' Splitting on spaces and commas gives empty pieces for adjacent delimiters. For
                ' example "love, joy" gives "love", "" and "joy", and the empty piece also goes
                ' through the prompt below.
                delimiter = " ,".ToCharArray()
                words = SearchQuery.Split(delimiter)
            End If


            If WordsToSearch <> WordSearchTypes.Exact Then
                For i = 0 To words.Length - 1
                    If words(i).Length < 3 Then
                        ' A word the user agrees to drop becomes "" and gets no keyword below.
                        If MsgBox("'" & words(i) & "' is not a neccessary search word, remove it?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = vbYes Then
                            words(i) = ""
                        End If
                    End If
                Next
            End If

BeginSearch:

            ' Reset so words from a previous query never carry over.
            Me.Keywords = Nothing

            For i = 0 To words.Length - 1
                If words(i) <> "" Then
                    ' Grows the array one slot per kept word, since ReDim with Length as the upper
                    ' bound adds exactly one element. For example "love joy" gives {"*love*",
                    ' "*joy*"}.
                    If Keywords Is Nothing Then
                        ReDim Keywords(0)
                        Keywords(0) = words(i)
                        Keywords(0) = Keywords(0).Insert(0, "*")
                        Keywords(0) = Keywords(0).Insert(Keywords(0).Length, "*")
                    Else
                        ReDim Preserve Keywords(Keywords.Length)
                        Keywords(Keywords.Length - 1) = words(i)
                        Keywords(Keywords.Length - 1) = Keywords(Keywords.Length - 1).Insert(0, "*")
                        Keywords(Keywords.Length - 1) = Keywords(Keywords.Length - 1).Insert(Keywords(Keywords.Length - 1).Length, "*")
                    End If
                End If
            Next

            words = Nothing
            query = Nothing
            cmd = Nothing

            ' Any exception here or in SearchLibrary is caught below and gives False.
            Return SearchLibrary(dataform)
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Clears the result list and then reads every book from index 1 onward, so entry 0 of
    ''' BooksOfBible is never searched. It covers chapters 1 to GetChapterBounds and verses 1 to
    ''' GetVerseBounds, and it always returns True.
    ''' </summary>
    Public Function SearchLibrary(ByVal dataform As frmBible) As Boolean
        Dim selection As String

        dataform.lstSearchResults.Items.Clear()

        ' From here a failing statement is skipped and execution continues with the next one. That
        ' is why verseX is reset before each read.
        On Error Resume Next
        Dim iBook As Integer
        Dim iChapter As Integer
        Dim verseX As String
        Dim iVerse As Integer
        Dim verse_bounds As Integer

        ' StartRead and EndRead bracket each book that passes the books filter.
        For iBook = 1 To dataform.Bible.BooksOfBible.Length - 1
            ' A books option limits the search to the books it names, stored in lower case.
            If Not BooksToSearch Is Nothing AndAlso Array.IndexOf(BooksToSearch, dataform.Bible.BooksOfBible(iBook).ToLower) < 0 Then Continue For
            'Start
            dataform.Bible.StartRead(iBook)

            For iChapter = 1 To dataform.Bible.GetChapterBounds(iBook)
                'Get the bounds
                verse_bounds = dataform.Bible.GetVerseBounds(iBook, iChapter)
                'Search text here
                For iVerse = 1 To verse_bounds
                    'Put verse here; a verse that cannot be read is left empty, not the one before
                    verseX = ""
                    verseX = dataform.Bible.GetVerseX(iBook, iChapter, iVerse)
                    If SearchText(verseX) Then
                        'sucssess
                        selection = dataform.Bible.BooksOfBible(iBook) & " " & iChapter & ":" & iVerse
                        ' For example a match in the first verse of chapter 1 of a book named
                        ' "Genesis" is listed as "Genesis 1:1".
                        dataform.lstSearchResults.Items.Add(selection)
                        ' Lets the form process its messages so each result shows while the search
                        ' runs.
                        System.Windows.Forms.Application.DoEvents()
                    End If
                Next
            Next

            dataform.Bible.EndRead()

        Next


        dataform.StatusBar1.Text = "Done"
        dataform.Bible.EndRead()
        Return True
    End Function

    ''' <summary>
    ''' Strips punctuation from the verse and rejects it if any exclude word is present. It then
    ''' counts the keywords found and judges that count by WordsToSearch.
    ''' </summary>
    Public Function SearchText(ByVal SearchString As String) As Boolean
        Dim constrainedword As String
        Dim NumberOfMatches As Integer

        Dim bad_chars() As Char = _
        {"!"c, _
        "@"c, _
        "#"c, _
        "$"c, _
        "%"c, _
        "^"c, _
        "&"c, _
        "*"c, _
        "("c, _
        ")"c, _
        "-"c, _
        "_"c, _
        "+"c, _
        "="c, _
        "["c, _
        "]"c, _
        "{"c, _
        "}"c, _
        ","c, _
        "."c, _
        "/"c, _
        "?"c, _
        "|"c, _
        "\"c, _
        """"c, _
        "'"c, _
        ":"c, _
        ";"c, _
        "<"c, _
        ">"c}
        Dim c As Char
        ' For example "Jesus wept." becomes "Jesus wept" and "Lord's" becomes "Lords". The "*" is
        ' removed from the verse text only, not from the keywords.
        For Each c In bad_chars
            SearchString = SearchString.Replace(c, "")
        Next
        bad_chars = Nothing
        ' Padded so a word at either end of the verse also stands between spaces.
        SearchString = " " & SearchString & " "

        NumberOfMatches = 0

        ' Binary compares character codes exactly, while Text ignores case.
        Dim cpm As CompareMethod
        If Me.CaseSensitive Then
            cpm = CompareMethod.Binary
        Else
            cpm = CompareMethod.Text
        End If

        If Not Me.ExcludeList Is Nothing Then
            For Each constrainedword In Me.ExcludeList
                ' A leading or trailing "*" allows a partial match on that side; without it a
                ' space is added. For example, the exclude word "lord" becomes " lord ", which
                ' matches only as a whole word.
                If constrainedword.StartsWith("*") Then
                    constrainedword = constrainedword.Remove(0, 1)
                Else
                    constrainedword = constrainedword.Insert(0, " ")
                End If

                If constrainedword.EndsWith("*") Then
                    constrainedword = constrainedword.Remove(constrainedword.Length - 1, 1)
                Else
                    constrainedword = constrainedword.Insert(constrainedword.Length, " ")
                End If

                ' InStr returns a 1-based position or 0, and any non-zero position counts as True.
                If InStr(SearchString, constrainedword, cpm) Then Return False
            Next
        End If

        ' With every word removed as too short there is no keyword, and no verse matches.
        If Me.Keywords Is Nothing Then Return False

        For Each constrainedword In Me.Keywords
            ' StartSearch wraps every keyword in "*", so both stars are removed and a keyword
            ' matches anywhere inside a word. For example "*love*" matches "beloved".
            If constrainedword.StartsWith("*") Then
                constrainedword = constrainedword.Remove(0, 1)
            Else
                constrainedword = constrainedword.Insert(0, " ")
            End If

            If constrainedword.EndsWith("*") Then
                constrainedword = constrainedword.Remove(constrainedword.Length - 1, 1)
            Else
                constrainedword = constrainedword.Insert(constrainedword.Length, " ")
            End If

            If InStr(SearchString, constrainedword, cpm) Then
                NumberOfMatches = NumberOfMatches + 1
            End If


        Next

        cpm = Nothing

        Dim success As Boolean = False

        ' Each keyword is counted at most once, so the count never exceeds Keywords.Length. For
        ' example, two keywords with one found gives False.
        If Me.WordsToSearch = WordSearchTypes.AllWords Then
            If NumberOfMatches >= Me.Keywords.Length Then
                success = True
            End If
        ElseIf Me.WordsToSearch = WordSearchTypes.AnyWords Then
            If NumberOfMatches > 0 Then
                success = True
            End If
        ElseIf Me.WordsToSearch = WordSearchTypes.Exact Then
            ' Exact mode has one keyword, so a count of 1 means the whole phrase was found.
            If NumberOfMatches = 1 Then
                success = True
            End If
        End If

        Return success
    End Function

    ''' <summary>
    ''' With exactly one keyword, replaces it in the text with its first letter in parentheses. It
    ''' returns up to 40 characters starting 20 before the last marker, wrapped in "...". For
    ''' example "*love*" becomes the marker "(l)". Text is returned unchanged when there are other
    ''' counts of keywords.
    ''' </summary>
    Private Function ClipText(ByVal oldtext As String) As String
        If Me.Keywords.Length = 1 Then
            Dim keyword As String = Me.Keywords(0)
            keyword = keyword.Replace("*", "")
            Dim fword As String
            ' When the first character is not a letter the second is taken, which needs the
            ' keyword to have at least two characters.
            If Char.IsLetter(keyword.Chars(0)) Then
                fword = keyword.Chars(0)
            Else
                fword = keyword.Chars(1)
            End If
            Dim wordreplacement As String = "(" & fword & ")"
            oldtext = oldtext.Replace(keyword, wordreplacement)
            ' InStrRev is 1-based and gives 0 when the marker is absent. Start then becomes -20
            ' and is raised to 0, so the first 40 characters are returned.
            Dim start As Integer = InStrRev(oldtext, wordreplacement, -1, CompareMethod.Text)
            start = start - 20

            If start < 0 Then
                start = 0
            End If

            Dim textleft As Integer = 40
            ' Shortens the slice so it ends at the end of the text. For example, a 50-character
            ' text with start 30 gives 20 characters.
            If (start + textleft) > oldtext.Length Then
                textleft = oldtext.Length - start
            End If

            Dim newsubstr As String = oldtext.Substring(start, textleft)

            Return "..." & newsubstr & "..."
        End If
        Return oldtext
    End Function

End Class
