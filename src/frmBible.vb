''' <summary>
''' A Windows Forms reader window that shows one chapter at a time from a BibleReader and keeps
''' book, chapter and verse lists, a reference combo box and a history list in step with it. List
''' clicks, the combo box, the navigation buttons, random verse, search results and the options
''' dialog each work out a 1-based book, chapter and verse and hand them to DisplayVerse.
''' DisplayVerse records the new location in SelBook, SelChapter and SelVerse only after drawing it.
''' Reads from the reader are wrapped in StartRead and EndRead calls. Window size, position, colors,
''' font and the last reference are loaded from application settings on Load and saved again on
''' Closing.
''' </summary>
Public Class frmBible

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Replaced with a new reader whenever the lstBibles selection changes; every display and copy
    ''' method reads through it.
    ''' </summary>
    Public Bible As BibleReader
    ''' <summary>
    ''' SelBook, SelChapter and SelVerse hold the 1-based location last drawn; DisplayVerse compares
    ''' against them to decide which lists to rebuild, and setting SelBook to 0 forces a full
    ''' rebuild.
    ''' </summary>
    Private SelBook As Integer
    Private SelChapter, SelVerse As Integer
    ''' <summary>
    ''' Set only while Find runs a search, and reset to Nothing when Find ends.
    ''' </summary>
    Private finder As Searcher
    ''' <summary>
    ''' Each shown reference followed by "|", e.g. "Genesis 1:1|John 3:16|", used to keep duplicates
    ''' out of ComboBox1.
    ''' </summary>
    Private VerseHistory As String = ""

    Private Sub frmBible_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetSetting returns strings, which are converted to the integer sizes here; the defaults
        ' are 370 by 390.
        Size = New System.Drawing.Size(GetSetting(Application.ProductName, "Window", "Width", "370"), GetSetting(Application.ProductName, "Window", "Height", "390"))
        StartPosition = FormStartPosition.Manual
        ' StartPosition must be Manual for the saved Location to be used; with no saved value the
        ' current Left and Top are kept.
        Location = New System.Drawing.Point(GetSetting(Application.ProductName, "Window", "Left", Left), GetSetting(Application.ProductName, "Window", "Top", Top))
        ' Colors are saved as ARGB integers; with no saved value the system window colors are
        ' used.
        rtfBible.BackColor = System.Drawing.Color.FromArgb(CInt(GetSetting(Application.ProductName, "colors", "backcolor", System.Drawing.SystemColors.Window.ToArgb)))
        rtfBible.ForeColor = System.Drawing.Color.FromArgb(CInt(GetSetting(Application.ProductName, "colors", "textcolor", System.Drawing.SystemColors.WindowText.ToArgb)))
        Dim face As String = GetSetting(Application.ProductName, "fonts", "fontname", Font.Name)
        ' The font size defaults to 8 when no setting exists.
        Dim siz As Integer = CInt(GetSetting(Application.ProductName, "fonts", "fontsize", CStr(8)))
        rtfBible.Font = New Font(face, siz)

        ' Each subfolder of the program folder is treated as one installed translation. Stripping
        ' the startup path and the backslashes (slashes under Mono) leaves the bare folder name,
        ' which is also what BibleReader is given.
        Dim dirs() As String = System.IO.Directory.GetDirectories(Application.StartupPath)
        For i As Integer = 0 To dirs.Length - 1
            dirs(i) = dirs(i).Replace(Application.StartupPath, "")
            dirs(i) = dirs(i).Replace("\", "").Replace("/", "")
            lstBibles.Items.Add(dirs(i))
        Next

        ' Needs at least one subfolder; the first one listed is opened as the initial translation.
        Bible = New BibleReader(dirs(0))
        ' setupLists reads book names from Bible, so it must run after the reader is created.
        setupLists()

        ' Selecting the first translation raises lstBibles_SelectedIndexChanged, which opens that
        ' folder again and draws the location (0, 0, 0), which DisplayVerse clamps to 1, 1, 1.
        lstBibles.SelectedIndex = 0

        ' The saved reference is split into three numbers, and any that are below 1 are raised to
        ' 1.
        Dim theRef As String = GetSetting(Application.ProductName, "Bible", "LastVerse", "Genesis 1:1")
        SelBook = Bible.GetBookFromRef(theRef, 0)
        SelChapter = Bible.GetChapterFromRef(theRef)
        SelVerse = Bible.GetVerseFromRef(theRef)
        If SelBook < 1 Then SelBook = 1
        If SelChapter < 1 Then SelChapter = 1
        If SelVerse < 1 Then SelVerse = 1

        ' Zeroing SelBook makes DisplayVerse treat the book as changed, so the lists are rebuilt for
        ' the saved reference.
        Dim bk As Integer = SelBook
        SelBook = 0
        Me.DisplayVerse(bk, SelChapter, SelVerse)
    End Sub

    ''' <summary>
    ''' Takes 1-based numbers, fills rtfBible with the whole chapter, highlights the requested
    ''' verse, and only then commits the location. The body sits in a Try with an empty Catch, so an
    ''' exception ends the call silently; if it happens before the commit, the Sel fields keep the
    ''' old location.
    ''' </summary>
    Public Sub DisplayVerse(ByVal book As Integer, ByVal chapter As Integer, ByVal verse As Integer)
        Try
            'Screen reading options
            Dim ShowLineBreaks As Boolean = GetSetting(Application.ProductName, "bible", "linebreaks", True)
            Dim ShowVerseMarkers As Boolean = GetSetting(Application.ProductName, "bible", "versemarkers", True)

            ' Values are only raised to 1 here; an upper limit is not checked.
            If book < 1 Then book = 1
            If chapter < 1 Then chapter = 1
            If verse < 1 Then verse = 1
            ' SelBook/SelChapter/SelVerse still hold the previous location here; they are updated
            ' only after the text is shown. The chapter list is rebuilt when the book or chapter
            ' changed, the verse list when any part changed.
            If SelBook <> book Then lstBooks.SelectedIndex = book - 1
            If SelBook <> book Or SelChapter <> chapter Then UpdateChapters(book - 1, chapter - 1) Else lstChapters.SelectedIndex = chapter - 1
            If SelBook <> book Or SelChapter <> chapter Or SelVerse <> verse Then UpdateVerses(book - 1, chapter - 1, verse - 1) Else lstVerses.SelectedIndex = verse - 1

            Dim vrs As String

            Bible.StartRead(book)
            ' Nothing changes updateChap from True, so the full chapter text is built on every
            ' call.
            Dim updateChap As Boolean = True
            ' The box is cleared only when the book or chapter changes, but the Text assignment
            ' below replaces its content in either case.
            If Not SelBook = book Or Not SelChapter = chapter Then
                rtfBible.Clear()
            End If


            Dim theText As String = ""
            If (updateChap) Then
                ' GetVerseBounds gives the number of verses in the chapter, which is the loop's
                ' upper bound.
                Dim numVerses As Integer = Bible.GetVerseBounds(book, chapter)
                For i As Integer = 1 To numVerses
                    If ShowVerseMarkers Then
                        ' Removing the book name and the "chapter:" text from the full reference
                        ' leaves only the verse number. For "John 3:16" this gives " 16", which is
                        ' followed by two spaces and the verse text.
                        Dim r As String = Bible.DisplayReference(book, chapter, i)
                        vrs = r
                        r = r.Replace(Bible.BooksOfBible(book), "")
                        r = r.Replace(chapter & ":", "")
                        theText = theText & r
                        theText = theText & "  " & (Bible.GetVerseX(book, chapter, i)) & " "
                    Else
                        theText = theText & Bible.GetVerseX(book, chapter, i) & " "
                    End If

                    ' A line break goes between verses but not after the last one.
                    If Not i = numVerses And ShowLineBreaks = True Then theText = theText & vbCrLf
                Next
                rtfBible.Text = theText
                ' vrs ends up holding the requested verse's own text, which is searched for below
                ' to place the highlight.
                vrs = Bible.GetVerseX(book, chapter, verse)

            End If

            If Not updateChap Then
                vrs = Bible.GetVerseX(book, chapter, verse)
            End If


            Bible.EndRead()

            rtfBible.Select()
            Dim findAt As Integer
            If Not vrs Is Nothing Then
                ' Find returns the first match in the chapter text; a result of -1, meaning no
                ' match, is moved to 0 so the selection starts at the top.
                findAt = rtfBible.Find(vrs)
                If findAt < 0 Then findAt = 0
                rtfBible.SelectionStart = findAt
                rtfBible.SelectionLength = vrs.Length
                ' The found span is given the current font in Regular style and scrolled into
                ' view.
                rtfBible.SelectionFont = New Font(rtfBible.Font.Name, rtfBible.Font.Size, FontStyle.Regular)
                rtfBible.ScrollToCaret()
            End If


            ' The new location is committed only after drawing, which is why the comparisons above
            ' saw the previous location.
            SelBook = book
            SelChapter = chapter
            SelVerse = verse

            ComboBox1.Text = Bible.BooksOfBible(book) & " " & chapter & ":" & verse
            Dim currentStr As String = Bible.BooksOfBible(book) & " " & chapter & ":" & verse
            ' The history is one "|"-joined string compared without case. A reference already
            ' in it, between its "|" marks, is not added again.
            If InStr("|" & VerseHistory, "|" & currentStr & "|", CompareMethod.Text) = 0 Then
                VerseHistory = VerseHistory & currentStr & "|"
                ComboBox1.Items.Add(currentStr)
            End If
            Bible.EndRead()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        ' Enter in the combo box does the same lookup as the Go button.
        If e.KeyCode = Keys.Enter Then
            GoToVerse()
        End If
    End Sub

    Private Sub cmdGoVerse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGoVerse.Click
        GoToVerse()
    End Sub

    ''' <summary>
    ''' Parses whatever is typed or chosen in ComboBox1, passing the current book to GetBookFromRef,
    ''' and relies on DisplayVerse to clamp any value below 1.
    ''' </summary>
    Public Sub GoToVerse()

        Dim ref As String = ComboBox1.Text
        Dim book As Integer = Bible.GetBookFromRef(ref, SelBook)
        Dim chap As Integer = Bible.GetChapterFromRef(ref)
        Dim vers As Integer = Bible.GetVerseFromRef(ref)

        DisplayVerse(book, chap, vers)
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        ToggleTOC()
    End Sub

    ''' <summary>
    ''' MenuItem6.Checked is the state that is tested; the menu check, the toolbar button and
    ''' Panel3's visibility are always switched together.
    ''' </summary>
    Public Sub ToggleTOC()
        On Error Resume Next
        If MenuItem6.Checked = True Then
            Panel3.Visible = False
            MenuItem6.Checked = False
            ToolBarButton2.Pushed = False
        Else
            ToolBarButton2.Pushed = True
            MenuItem6.Checked = True
            Panel3.Visible = True
        End If
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        RandomVerse()
    End Sub

    ''' <summary>
    ''' Rnd returns a value from 0 up to but not including 1, so 1 + 65 * Rnd rounds to a book from
    ''' 1 to 66. The chapter and verse use the same pattern against their counts, so each lands
    ''' between 1 and that count.
    ''' </summary>
    Public Sub RandomVerse()
        On Error Resume Next
        Randomize()
        Randomize()
        Dim theBook As Integer = CInt(1 + 65 * Rnd())
        Bible.StartRead(theBook)
        Dim theChapter As Integer = CInt(1 + (Bible.GetChapterBounds(theBook) - 1) * Rnd())
        Dim theVerse As Integer = CInt(1 + (Bible.GetVerseBounds(theBook, theChapter) - 1) * Rnd())
        Bible.EndRead()

        DisplayVerse(theBook, theChapter, theVerse)

    End Sub

    ''' <summary>
    ''' The reader is unloaded here, and Closing and Disposed unload it again.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        On Error Resume Next
        Bible.Unload()
        ' Close, not Dispose, so Closing saves the window and the passage as the close box does.
        Close()
    End Sub

    ''' <summary>
    ''' These keys and sections are the same ones frmBible_Load reads. The reference saved is the
    ''' combo text, which DisplayVerse sets to the location last shown.
    ''' </summary>
    Private Sub frmBible_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        On Error Resume Next
        SaveSetting(Application.ProductName, "Window", "Width", CStr(Width))
        SaveSetting(Application.ProductName, "Window", "Height", CStr(Height))
        SaveSetting(Application.ProductName, "Window", "Left", CStr(Left))
        SaveSetting(Application.ProductName, "Window", "Top", CStr(Top))
        SaveSetting(Application.ProductName, "Bible", "LastVerse", ComboBox1.Text)
        Bible.Unload()

    End Sub

    ''' <summary>
    ''' On Error Resume Next means an error from this last Unload call is ignored.
    ''' </summary>
    Private Sub frmBible_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

        On Error Resume Next
        Bible.Unload()

    End Sub


    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' An unchecked item opens a search. A checked item hides the results and sets each of the
        ' three lists back to a third of Panel3's width.
        If MenuItem2.Checked = False Then
            Find()
        Else
            MenuItem2.Checked = False
            ToolBarButton4.Pushed = False
            Me.lstSearchResults.Visible = False
            Me.lstBooks.Width = CInt(Me.Panel3.Width / 3)
            Me.lstChapters.Width = CInt(Me.Panel3.Width / 3)
            Me.lstVerses.Width = CInt(Me.Panel3.Width / 3)
            ' Hide results
        End If
    End Sub
    ''' <summary>
    ''' Runs a search from the modal find dialog. StartSearch is given this form, and the result
    ''' count is read from lstSearchResults right after it returns. The two copy-checked menu items
    ''' are enabled once a search has run. The dialog is disposed and finder is dropped whether or
    ''' not OK was pressed.
    ''' </summary>
    Public Sub Find()
        Dim fform As New frmFind
        If fform.ShowDialog() = DialogResult.OK Then
            StatusBar1.Text = "Searching..."
            Dim searchfor As String = fform.TextBox1.Text
            Dim search As String = GenerateCmd(fform)
            Me.lstSearchResults.Visible = True
            Me.lstBooks.Width = CInt(Me.Panel3.Width / 3)
            Me.lstChapters.Width = CInt(Me.Panel3.Width / 3)
            Me.lstVerses.Width = CInt(Me.Panel3.Width / 3)
            finder = New Searcher
            finder.StartSearch(searchfor, search, Me)
            Me.MenuItem36.Enabled = True
            Me.MenuItem37.Enabled = True
            Dim resultCount As String = "(No results)"
            If lstSearchResults.Items.Count > 0 Then resultCount = "(" & CStr(lstSearchResults.Items.Count) & " results)"
            StatusBar1.Text = "Done " & resultCount
            MenuItem2.Checked = True
            ToolBarButton4.Pushed = True
        End If
        fform.Dispose()
        finder = Nothing
    End Sub
    ''' <summary>
    ''' Builds a string of "#key:value" options from the dialog. For all words, case-sensitive and
    ''' no exclusions, the result is "#words:all;#case_sensitive:true;#otherwords:false;;#range:
    ''' ;#synonyms:false". Only the first checked word option in the If chain is added.
    ''' </summary>
    Public Function GenerateCmd(ByVal fform As frmFind) As String
        On Error Resume Next

        Dim str As String = ""


        If fform.opAllWords.Checked = True Then
            str = str & "#words:all;"
        ElseIf fform.opAnyWord.Checked = True Then
            str = str & "#words:any;"
        ElseIf fform.opExactPhrase.Checked = True Then
            str = str & "#words:exact;"
        End If
        If fform.chkCaseSensative.Checked Then
            str = str & "#case_sensitive:true;"
        End If
        str = str & "#otherwords:false;"
        str = str & ";#range: "
        If fform.txtExclude.TextLength > 0 Then
            str = str & ";#exclude:" & fform.txtExclude.Text
        End If
        str = str & ";#synonyms:false"

        Return str
    End Function

    Private Sub rtfBible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtfBible.Click

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        CopyVerse()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are told apart by image index, so changing a button's image changes which action
        ' it runs. In case 2 the results are hidden without resizing the lists.
        Select Case e.Button.ImageIndex
            Case 0
                CopyVerse()
            Case 1
                ToggleTOC()
            Case 2
                If MenuItem2.Checked = False Then
                    Find()
                Else
                    MenuItem2.Checked = False
                    ToolBarButton4.Pushed = False
                    Me.lstSearchResults.Visible = False

                    ' Hide results
                End If
            Case 3
                Me.ZoomIn()
            Case 4
                Me.ZoomOut()
            Case 5
                RandomVerse()
        End Select
    End Sub
    Public Sub ZoomIn()
        ' Font.Size is a Single and is rounded when stored in the Integer.
        Dim NewFontsize As Integer = rtfBible.Font.Size + 1
        rtfBible.Font = New Font(rtfBible.Font.Name, NewFontsize)
    End Sub

    Public Sub ZoomOut()
        Dim newfontsize As Integer = rtfBible.Font.Size - 1
        ' The size never drops below 9: from 10 it goes to 9, and from 9 the call returns without
        ' change. A font loaded at the default size 8 is also left as it is.
        If newfontsize < 9 Then Exit Sub
        rtfBible.Font = New Font(rtfBible.Font.Name, newfontsize)
    End Sub

    Public Sub DefaultZoom()
        ' Uses the form's own font size, not the saved font size setting.
        rtfBible.Font = New Font(rtfBible.Font.Name, Font.Size)
    End Sub


    Public Sub CopyVerse()
        On Error Resume Next
        ' Produces the same form as VerseLine: "verse text" followed by the reference, e.g. "..."
        ' John 3:16.
        Dim Ref As String = Bible.BooksOfBible(SelBook) & " " & SelChapter & ":" & SelVerse
        Dim vText As String
        Bible.StartRead(SelBook)
        vText = """" + Bible.GetVerseX(SelBook, SelChapter, SelVerse) + """" & " " + Ref
        Bible.EndRead()

        ' Passing True keeps the text on the clipboard after the program exits.
        Clipboard.SetDataObject(vText, True)

    End Sub
    Public Sub CopyChapter()
        On Error Resume Next
        ' Copies a "Book Chapter n" header and then the chapter exactly as shown, including verse
        ' markers and line breaks.
        Dim vText As String = Bible.BooksOfBible(SelBook) & " Chapter " & SelChapter & vbCrLf & rtfBible.Text
        Clipboard.SetDataObject(vText, True)
    End Sub

    Public Sub CopySelection()
        On Error Resume Next
        Clipboard.SetDataObject(rtfBible.SelectedText, True)

    End Sub

    Public Sub CopyVerses()
        On Error Resume Next
        Dim inp As String = InputBox("Please type in the verses to copy, seperated by a plus (+) sign." & vbCrLf & vbCrLf & "Example: Titus 2:11 +Titus 2:12 +Titus 2:13", "Advanced Verse Copy")
        If inp Is Nothing Then Exit Sub

        Dim sep() As Char = New Char() {"+"c}
        ' Example: "Titus 2:11 +Titus 2:12" splits into two parts, and VerseLine trims each one,
        ' giving two lines.
        Dim verses() As String = inp.Split(sep)
        Dim vrs As String
        Dim vText As String
        For Each vrs In verses
            ' vText starts as Nothing, which & treats as an empty string.
            vText = vText & VerseLine(vrs)
        Next
        Clipboard.SetDataObject(vText, True)

    End Sub

    ''' <summary>
    ''' Treats each checked search result's display text as a reference and copies those verses one
    ''' per line, in list order.
    ''' </summary>
    Public Sub CopyCheckedVerses()
        On Error Resume Next
        Dim i As Integer
        Dim inp As String
        Dim vText As String
        For i = 0 To Me.lstSearchResults.Items.Count - 1

            If lstSearchResults.GetItemChecked(i) Then

                inp = lstSearchResults.GetItemText(lstSearchResults.Items.Item(i))
                vText = vText & VerseLine(inp)

            End If
        Next
        Clipboard.SetDataObject(vText, True)

    End Sub

    ' One line of a multi-verse copy, in the form CopyVerse gives: "verse text" Book c:v
    Private Function VerseLine(ByVal ref As String) As String
        ref = ref.Trim
        Dim book As Integer = Bible.GetBookFromRef(ref, SelBook)
        Dim chap As Integer = Bible.GetChapterFromRef(ref)
        Dim vers As Integer = Bible.GetVerseFromRef(ref)
        Return """" & Bible.GetVerseX(book, chap, vers) & """ " & Bible.DisplayReference(book, chap, vers) & vbCrLf
    End Function

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        CopyVerses()
    End Sub

    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        CopyVerse()
    End Sub

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        CopyVerses()
    End Sub

    Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click
        CopySelection()
    End Sub

    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
        CopySelection()
    End Sub

    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
        Me.CopyChapter()
    End Sub

    Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem33.Click
        CopyChapter()
    End Sub

    ''' <summary>
    ''' Picking a search result parses its text as a reference and jumps there.
    ''' </summary>
    Private Sub lstSearchResults_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSearchResults.SelectedIndexChanged
        On Error Resume Next
        Dim verseChosen As String = Me.lstSearchResults.GetItemText(lstSearchResults.SelectedItem)
        Dim book As Integer = Bible.GetBookFromRef(verseChosen, SelBook)
        Dim chap As Integer = Bible.GetChapterFromRef(verseChosen)
        Dim vers As Integer = Bible.GetVerseFromRef(verseChosen)
        DisplayVerse(book, chap, vers)
    End Sub

    Private Sub MenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem36.Click
        CopyCheckedVerses()
    End Sub

    Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click
        CopyCheckedVerses()
    End Sub

    Private Sub MenuItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem40.Click
        Dim aboutForm As New frmAbout
        aboutForm.ShowDialog()
    End Sub

    Private Sub MenuItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ZoomIn()
    End Sub

    Private Sub MenuItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ZoomOut()
    End Sub

    Private Sub MenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DefaultZoom()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Me.GoToVerse()
    End Sub

    ''' <summary>
    ''' Opens a second frmBible as a readme viewer. Its Load still runs in full, and then Readme.rtf
    ''' from the program folder replaces the text. The toolbar, the panels and the menu are hidden.
    ''' </summary>
    Private Sub MenuItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem39.Click
        On Error Resume Next
        Dim theBible As New frmBible
        theBible.Show()
        theBible.Text &= "Readme"

        theBible.rtfBible.LoadFile(Application.StartupPath & "\Readme.rtf", RichTextBoxStreamType.RichText)
        theBible.ToolBar1.Visible = False
        theBible.Panel2.Visible = False
        theBible.Panel1.Visible = False
        theBible.Menu = Nothing

    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The new window has its own reader and location, and it also saves settings when it
        ' closes.
        Dim NewWindow As New frmBible
        NewWindow.Show()
        NewWindow.Text &= " [New Window]"
    End Sub

    'uses the booksofbible to set up the booklist
    Public Sub setupLists()
        On Error Resume Next
        Me.lstBooks.Items.Clear()
        Me.lstChapters.Items.Clear()
        Me.lstVerses.Items.Clear()
        Dim i As Integer
        For i = 1 To Bible.BooksOfBible.Length - 1
            lstBooks.Items.Add(Bible.BooksOfBible(i))
        Next
    End Sub

    ''' <summary>
    ''' Takes 0-based book and chapter values and adds 1 for the reader. It lists the chapter
    ''' numbers 1 to the count, then selects the given index.
    ''' </summary>
    Public Sub UpdateChapters(ByVal book As Integer, ByVal chapter As Integer)
        Dim i As Integer
        Bible.StartRead(book + 1)
        lstChapters.Items.Clear()
        For i = 1 To Bible.GetChapterBounds(book + 1)
            lstChapters.Items.Add(i)
        Next
        Bible.EndRead()
        lstChapters.SelectedIndex = chapter
    End Sub

    'Updates the "verselist" with the verses of the current chapter
    Public Sub UpdateVerses(ByVal book As Integer, ByVal chapter As Integer, ByVal verse As Integer)
        Dim i As Integer
        Bible.StartRead(book + 1)
        lstVerses.Items.Clear()
        For i = 1 To Bible.GetVerseBounds(book + 1, chapter + 1)
            lstVerses.Items.Add(i)
        Next
        Bible.EndRead()
        lstVerses.SelectedIndex = verse
    End Sub


    ''' <summary>
    ''' Moves forward one verse, rolling over to the next chapter and then the next book. After the
    ''' last verse of the last book it goes back to book 1, chapter 1, verse 1.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        Dim cBook As Integer = SelBook
        Dim cChap As Integer = SelChapter

        'Goto next verse
        Dim cVerse As Integer = SelVerse + 1
        If cVerse > Bible.GetVerseBounds(cBook, cChap) Then
            cVerse = 1
            cChap = cChap + 1
            If cChap > Bible.GetChapterBounds(cBook) Then
                cChap = 1
                cBook = cBook + 1
                If cBook > Bible.BooksOfBible.Length - 1 Then
                    cBook = 1
                End If
            End If
        End If

        DisplayVerse(cBook, cChap, cVerse)

    End Sub

    ''' <summary>
    ''' Moves to verse 1 of the next chapter. From the last chapter of the last book, cChap resets
    ''' to 1 and cBook is held at the last book, so chapter 1 of that book is shown.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        On Error Resume Next
        Dim cBook As Integer = SelBook
        Dim cChap As Integer = SelChapter
        cChap = cChap + 1
        Dim cVerse As Integer = 1

        Bible.StartRead(SelBook)
        If cChap > Bible.GetChapterBounds(cBook) Then
            cChap = 1
            cBook = cBook + 1
            If cBook > Bible.BooksOfBible.Length - 1 Then
                cBook = Bible.BooksOfBible.Length - 1
            End If
        End If
        Bible.EndRead()
        DisplayVerse(cBook, cChap, cVerse)

    End Sub

    ''' <summary>
    ''' Steps back one chapter and lands on its last verse, since cVerse is set to the verse count.
    ''' From chapter 1 of book 1, the book stays 1 and the last chapter of book 1 is shown.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim cBook As Integer = SelBook
        Dim cChap As Integer = SelChapter
        cChap = cChap - 1

        Bible.StartRead(SelBook)
        If cChap < 1 Then
            cBook = cBook - 1
            If cBook < 1 Then
                cBook = 1
            End If
            cChap = Bible.GetChapterBounds(cBook)
        End If
        Bible.EndRead()
        Bible.StartRead(SelBook)
        Dim cVerse As Integer = Bible.GetVerseBounds(cBook, cChap)
        Bible.EndRead()
        DisplayVerse(cBook, cChap, cVerse)

    End Sub

    ''' <summary>
    ''' Steps back one verse. From verse 1 it goes to the last verse of the previous chapter, and
    ''' from 1:1 of book 1 to the last verse of book 1's last chapter.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Dim cBook As Integer = SelBook
        Dim cChap As Integer = SelChapter

        'Go to previous verse
        Dim cVerse As Integer = SelVerse - 1
        Bible.StartRead(SelBook)
        If cVerse < 1 Then
            cChap = cChap - 1
            If cChap < 1 Then
                cBook = cBook - 1
                If cBook < 1 Then
                    cBook = 1
                End If
                cChap = Bible.GetChapterBounds(cBook)
            End If
            Bible.EndRead()
            Bible.StartRead(SelBook)
            cVerse = Bible.GetVerseBounds(cBook, cChap)
        End If
        Bible.EndRead()
        DisplayVerse(cBook, cChap, cVerse)
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

    End Sub
    ''' <summary>
    ''' Counts only the parts produced by splitting on spaces and colons. "John 3:16" gives 3 parts
    ''' and passes, while a leading digit needs 4, as in "1 John 3:16". Strings shorter than 3
    ''' characters fail. Any exception, such as a Nothing argument, returns False.
    ''' </summary>
    Public Function CheckRef(ByVal ref As String) As Boolean
        Try
            If ref.Length < 3 Then
                Return False
            End If
            Dim sep() As Char = New Char() {" "c, ":"c}
            Dim parts() As String = ref.Split(sep)
            If Char.IsNumber(ref.Chars(0)) Then
                If parts.Length >= 4 Then
                    Return True
                Else
                    Return False
                End If
            Else
                If parts.Length >= 3 Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f As New System.IO.StreamWriter("tempP.txt")


    End Sub

    ''' <summary>
    ''' The display is redrawn and the options applied whatever the dialog returns. Zeroing SelBook
    ''' makes DisplayVerse rebuild everything and re-read the line break and verse marker settings.
    ''' </summary>
    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click

        Dim opt As New frmOptions
        Dim bk As Integer
        opt.ShowDialog()
        bk = SelBook
        SelBook = 0
        DisplayVerse(bk, SelChapter, SelVerse)
        Me.ApplyOptions()
    End Sub

    ''' <summary>
    ''' Reads the same keys with the same defaults as frmBible_Load.
    ''' </summary>
    Public Sub ApplyOptions()
        rtfBible.BackColor = System.Drawing.Color.FromArgb(CInt(GetSetting(Application.ProductName, "colors", "backcolor", System.Drawing.SystemColors.Window.ToArgb)))
        rtfBible.ForeColor = System.Drawing.Color.FromArgb(CInt(GetSetting(Application.ProductName, "colors", "textcolor", System.Drawing.SystemColors.WindowText.ToArgb)))
        Dim face As String = GetSetting(Application.ProductName, "fonts", "fontname", Font.Name)
        Dim siz As Integer = CInt(GetSetting(Application.ProductName, "fonts", "fontsize", CStr(8)))
        rtfBible.Font = New Font(face, siz)
    End Sub

    Private Sub rtfBible_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtfBible.TextChanged

    End Sub

    Private Sub lstBibles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstBibles.SelectedIndexChanged

        ' The list text is the bare folder name. The location is unchanged, so only the text is
        ' rebuilt from the new reader.
        Bible = New BibleReader(lstBibles.Text)
        DisplayVerse(SelBook, SelChapter, SelVerse)

    End Sub

    Private Sub frmBible_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The three lists each take a third of Panel3's width, rounded by CInt.
        Me.lstBooks.Width = CInt(Me.Panel3.Width / 3)
        Me.lstChapters.Width = CInt(Me.Panel3.Width / 3)
        Me.lstVerses.Width = CInt(Me.Panel3.Width / 3)
    End Sub

    Private Sub treeBibleBook_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)

    End Sub

    Private Sub lstBooks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstBooks.SelectedIndexChanged

    End Sub

    Private Sub lstBooks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstBooks.Click
        ' List index plus 1 gives the book; with nothing selected, -1 + 1 = 0, which DisplayVerse
        ' raises to 1.
        DisplayVerse(Me.lstBooks.SelectedIndex + 1, 1, 1)

    End Sub

    Private Sub lstChapters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstChapters.Click
        DisplayVerse(Me.lstBooks.SelectedIndex + 1, Me.lstChapters.SelectedIndex + 1, 1)
    End Sub

    Private Sub lstVerses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVerses.Click
        DisplayVerse(Me.lstBooks.SelectedIndex + 1, Me.lstChapters.SelectedIndex + 1, Me.lstVerses.SelectedIndex + 1)
    End Sub
End Class
