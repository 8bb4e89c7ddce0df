''' <summary>
''' Clicks frmBible's copy menu items on a form from NewBibleForm and checks the clipboard text each
''' one leaves. One verse is copied as its quoted text followed by its reference. When several
''' verses are copied, from typed references or from checked search results, each one ends with a
''' line break. Any dialog a menu item opens is answered by WhenShown, which is set up before the
''' click and acts once the dialog is visible.
''' </summary>
Public Class CopyTests

    ' Types refs into the input box that Advanced copy opens and clicks OK.
    Private Sub AnswerInputBox(ByVal refs As String)
        WhenShown(Sub(box)
                      Find(Of TextBox)(box).Text = refs
                      Find(Of Button)(box, "OK").PerformClick()
                  End Sub)
    End Sub

    <Fact>
    Public Sub CopyVerseCopiesQuotedTextAndReference()
        Using form As frmBible = NewBibleForm()
            form.DisplayVerse(1, 1, 2)
            form.MenuItem4.PerformClick()
            Assert.Equal("""The garden was green and full of light."" Genesis 1:2", Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub CopySelectionCopiesTheSelectedText()
        Using form As frmBible = NewBibleForm()
            ' Selects 10 characters starting at the first "river" in the shown text, which are
            ' "river went".
            form.rtfBible.Select(form.rtfBible.Text.IndexOf("river"), 10)
            form.MenuItem32.PerformClick()
            Assert.Equal("river went", Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub CopyChapterCopiesHeadingAndTheChapterAsShown()
        Using form As frmBible = NewBibleForm()
            form.DisplayVerse(1, 2, 1)
            form.MenuItem33.PerformClick()
            Dim copied As String = Clipboard.GetText()
            Assert.StartsWith("Genesis Chapter 2" & vbCrLf, copied)
            ' After the heading line, the copy must equal the shown chapter text exactly.
            Assert.Equal(form.rtfBible.Text, copied.Substring(("Genesis Chapter 2" & vbCrLf).Length))
            Assert.Contains("Rest came on the seventh day.", copied)
        End Using
    End Sub

    <Fact>
    Public Sub AdvancedCopyCopiesEachTypedReferenceOnALine()
        Using form As frmBible = NewBibleForm()
            ' The answer is queued before the click because the input box blocks until it closes.
            ' Lower-case "exodus" still finds Exodus because book names are matched without regard
            ' to case.
            AnswerInputBox("Genesis 1:3 +exodus 1:2")
            form.MenuItem27.PerformClick()
            Assert.Equal("""A river went out of the garden."" Genesis 1:3" & vbCrLf &
                         """They crossed the river in the night."" Exodus 1:2" & vbCrLf, Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub CopyCheckedVersesCopiesEachCheckedSearchResult()
        Using form As frmBible = NewBibleForm()
            WhenShown(Sub(find)
                          Dim dialog As frmFind = CType(find, frmFind)
                          dialog.TextBox1.Text = "garden river"
                          dialog.opAnyWord.Checked = True
                          dialog.Button2.PerformClick()
                      End Sub)
            form.MenuItem2.PerformClick()
            Assert.Equal(New Object() {"Genesis 1:1", "Genesis 1:2", "Genesis 1:3", "Exodus 1:2"}, form.lstSearchResults.Items.Cast(Of Object).ToArray())
            ' Indices 1 and 3 are Genesis 1:2 and Exodus 1:2 in the list just checked.
            form.lstSearchResults.SetItemChecked(1, True)
            form.lstSearchResults.SetItemChecked(3, True)
            form.MenuItem36.PerformClick()
            Assert.Equal("""The garden was green and full of light."" Genesis 1:2" & vbCrLf &
                         """They crossed the river in the night."" Exodus 1:2" & vbCrLf, Clipboard.GetText())
        End Using
    End Sub

End Class
