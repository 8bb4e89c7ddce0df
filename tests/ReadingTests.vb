''' <summary>
''' Checks navigation on frmBible over the small translation. It covers clicks in the book, chapter
''' and verse lists, choosing a translation, going to typed references, the next and previous verse
''' and chapter buttons, a random verse, the table of contents toggle, and zoom. Each test reads
''' where the form went from the reference box and the selected passage text. The chapter and verse
''' list counts show that the lists were rebuilt for the new book. Clicks go through Raise so that
''' handlers run on a form that is not shown.
''' </summary>
Public Class ReadingTests

    <Fact>
    Public Sub BookListClickShowsBookStartAndRebuildsLists()
        Using form As frmBible = NewBibleForm()
            ' Index 1 gives Exodus, so the book list holds Genesis at index 0.
            form.lstBooks.SelectedIndex = 1
            Click(form.lstBooks)
            Assert.Equal("Exodus 1:1", form.ComboBox1.Text)
            Assert.Equal("The people went out of the land.", form.rtfBible.SelectedText)
            Assert.Equal(1, form.lstChapters.Items.Count)
            ' Exodus has one chapter of 2 verses.
            Assert.Equal(2, form.lstVerses.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ChapterAndVerseClicksShowThatPlace()
        Using form As frmBible = NewBibleForm()
            form.lstChapters.SelectedIndex = 1
            Click(form.lstChapters)
            Assert.Equal("Genesis 2:1", form.ComboBox1.Text)
            Assert.Equal(4, form.lstVerses.Items.Count)
            form.lstVerses.SelectedIndex = 2
            Click(form.lstVerses)
            Assert.Equal("The evening and the morning passed.", form.rtfBible.SelectedText)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingATranslationShowsThePassageFromIt()
        Using form As frmBible = NewBibleForm()
            form.lstBibles.Items.Add(BibleFolder)
            form.lstBibles.Items.Add(System.IO.Path.Combine(Folder, "KJV"))
            form.lstBibles.SelectedIndex = 1
            ' Selecting the KJV entry shows the same place, Genesis 1:1, from that translation.
            Assert.Equal("In the beginning God created the heaven and the earth.", form.rtfBible.SelectedText)
        End Using
    End Sub

    <Fact>
    Public Sub GoingToAReferenceShowsItAndKeepsEachOnceInTheHistory()
        Using form As frmBible = NewBibleForm()
            form.ComboBox1.Text = "exodus 1:2"
            Raise(form.ComboBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal("They crossed the river in the night.", form.rtfBible.SelectedText)
            ' No book stays in the book shown; no number is raised to 1.
            form.ComboBox1.Text = "1:1"
            Click(form.cmdGoVerse)
            ' With Exodus shown, "1:1" stays in book 2.
            Assert.Equal("Exodus 1:1", form.ComboBox1.Text)
            form.ComboBox1.Text = "Leviticus"
            Click(form.cmdGoVerse)
            Assert.Equal("Leviticus 1:1", form.ComboBox1.Text)
            form.ComboBox1.Text = "Exodus 1:2"
            Click(form.cmdGoVerse)
            ' The history holds each reference once, in the order first visited, so going to
            ' Exodus 1:2 a second time adds no entry.
            Assert.Equal(New Object() {"Genesis 1:1", "Exodus 1:2", "Exodus 1:1", "Leviticus 1:1"}, form.ComboBox1.Items.Cast(Of Object).ToArray())
            ' Choosing a history entry goes to that place.
            form.ComboBox1.SelectedIndex = 0
            Assert.Equal("In the beginning was the garden.", form.rtfBible.SelectedText)
        End Using
    End Sub

    <Fact>
    Public Sub NextVerseCrossesChapterAndBookEnds()
        Using form As frmBible = NewBibleForm()
            form.DisplayVerse(1, 1, 3)
            ' Genesis 1:3 is the last verse of chapter 1, so the next verse goes to chapter 2.
            Click(form.Button3)
            Assert.Equal("Genesis 2:1", form.ComboBox1.Text)
            ' 2:4 is the last verse of Genesis, so the next verse moves to Exodus and rebuilds
            ' both lists.
            form.DisplayVerse(1, 2, 4)
            Click(form.Button3)
            Assert.Equal("Exodus 1:1", form.ComboBox1.Text)
            Assert.Equal(1, form.lstChapters.Items.Count)
            Assert.Equal(2, form.lstVerses.Items.Count)
            ' After the last book it wraps to book 1.
            form.DisplayVerse(3, 1, 1)
            Click(form.Button3)
            Assert.Equal("Genesis 1:1", form.ComboBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NextChapterCrossesBookEnd()
        Using form As frmBible = NewBibleForm()
            form.DisplayVerse(1, 1, 2)
            ' The next chapter starts at verse 1, not at the same verse number.
            Click(form.Button4)
            Assert.Equal("Genesis 2:1", form.ComboBox1.Text)
            Click(form.Button4)
            Assert.Equal("Exodus 1:1", form.ComboBox1.Text)
            Assert.Equal("The people went out of the land.", form.rtfBible.SelectedText)
            Assert.Equal(1, form.lstChapters.Items.Count)
            Assert.Equal(2, form.lstVerses.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub PreviousChapterLandsOnLastVerseOfTheEarlierBooksLastChapter()
        Using form As frmBible = NewBibleForm()
            form.DisplayVerse(2, 1, 2)
            ' From Exodus 1:2, the previous chapter is Genesis 2, landing on its last verse, 4. A
            ' second click gives Genesis 1:3, the last verse of chapter 1.
            Click(form.Button1)
            Assert.Equal("Genesis 2:4", form.ComboBox1.Text)
            Assert.Equal("These are the generations.", form.rtfBible.SelectedText)
            Assert.Equal(2, form.lstChapters.Items.Count)
            Assert.Equal(4, form.lstVerses.Items.Count)
            Click(form.Button1)
            Assert.Equal("Genesis 1:3", form.ComboBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PreviousVerseCrossesBookStart()
        Using form As frmBible = NewBibleForm()
            form.DisplayVerse(2, 1, 2)
            ' The first step stays within Exodus 1; the second crosses back to the last verse of
            ' Genesis.
            Click(form.Button2)
            Assert.Equal("Exodus 1:1", form.ComboBox1.Text)
            Click(form.Button2)
            Assert.Equal("Genesis 2:4", form.ComboBox1.Text)
            Assert.Equal(2, form.lstChapters.Items.Count)
            Assert.Equal(4, form.lstVerses.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub RandomVerseShowsSomeVerse()
        Using form As New frmBible
            ' Uses the full KJV folder, so the random book can be any of its 66 books.
            form.Bible = New BibleReader(System.IO.Path.Combine(Folder, "KJV"))
            form.setupLists()
            form.MenuItem8.PerformClick()
            Dim ref As String = form.ComboBox1.Text
            Dim book As Integer = form.Bible.GetBookFromRef(ref, 0)
            Assert.InRange(book, 1, 66)
            ' The shown text must match what the reader gives for the reference in the box.
            Assert.Equal(form.Bible.GetVerseX(book, form.Bible.GetChapterFromRef(ref), form.Bible.GetVerseFromRef(ref)), form.rtfBible.SelectedText)
        End Using
    End Sub

    <Fact>
    Public Sub TableOfContentsButtonTogglesMenuCheckAndButton()
        Using form As frmBible = NewBibleForm()
            ' The table of contents starts shown. A toolbar click hides it and the menu item
            ' brings it back, and the menu check and the button stay in step.
            Raise(form.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(form.ToolBarButton2))
            Assert.False(form.MenuItem6.Checked)
            Assert.False(form.ToolBarButton2.Pushed)
            form.MenuItem6.PerformClick()
            Assert.True(form.MenuItem6.Checked)
            Assert.True(form.ToolBarButton2.Pushed)
        End Using
    End Sub

    <Fact>
    Public Sub ZoomButtonsChangeTheFontByOnePointNotUnderNine()
        Using form As frmBible = NewBibleForm()
            ' Starts at 10 points. One zoom-in gives 11, and three zoom-outs stop at 9 instead of
            ' reaching 8.
            form.rtfBible.Font = New Font(form.rtfBible.Font.Name, 10)
            Raise(form.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(form.ToolBarButton6))
            Assert.Equal(11, form.rtfBible.Font.Size)
            For i As Integer = 1 To 3
                Raise(form.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(form.ToolBarButton7))
            Next
            Assert.Equal(9, form.rtfBible.Font.Size)
        End Using
    End Sub

End Class
