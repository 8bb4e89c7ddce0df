''' <summary>
''' Checks searching on the small translation in two ways: through the Find dialog, and by calling
''' Searcher directly with the option string frmBible builds from a frmFind that is not shown.
''' Results appear in the form's search result list as references in book order. The first test also
''' covers the status text, enabling the copy-checked item, showing a result when it is selected,
''' and hiding the list on a second Find. The others cover the match modes, exclusion, case, a books
''' limit, and the offer to remove words under three letters.
''' </summary>
Public Class FindTests

    ' Runs a search as Find does, with the options set on a frmFind that is not shown and any
    ' further options the dialog has no control for.
    Private Function Search(ByVal form As frmBible, ByVal query As String, ByVal setOptions As Action(Of frmFind), Optional ByVal more As String = "") As Object()
        Using options As New frmFind
            setOptions(options)
            Dim finder As New Searcher
            ' The extra text is appended after the generated option string, so it can add options
            ' the dialog cannot set, such as a books list.
            finder.StartSearch(query, form.GenerateCmd(options) & more, form)
        End Using
        ' The results are read after the options dialog is disposed, because they stay in the
        ' form's list.
        Return form.lstSearchResults.Items.Cast(Of Object).ToArray()
    End Function

    <Fact>
    Public Sub FindListsResultsCountsThemShowsAClickedOneAndHidesOnSecondFind()
        Using form As frmBible = NewBibleForm()
            WhenShown(Sub(find)
                          CType(find, frmFind).TextBox1.Text = "garden light"
                          CType(find, frmFind).Button2.PerformClick()
                      End Sub)
            form.MenuItem2.PerformClick()
            Assert.Equal(New Object() {"Genesis 1:2"}, form.lstSearchResults.Items.Cast(Of Object).ToArray())
            Assert.Equal("Done (1 results)", form.StatusBar1.Text)
            Assert.True(form.MenuItem36.Enabled)
            ' Another verse is shown first, so that selecting the result visibly moves the
            ' reference box back to Genesis 1:2.
            form.DisplayVerse(2, 1, 1)
            form.lstSearchResults.SelectedIndex = 0
            Assert.Equal("Genesis 1:2", form.ComboBox1.Text)
            ' A second Find click hides the results and clears both the menu check and the toolbar
            ' button.
            form.MenuItem2.PerformClick()
            Assert.False(form.MenuItem2.Checked)
            Assert.False(form.ToolBarButton4.Pushed)
        End Using
    End Sub

    <Fact>
    Public Sub SearchModesExcludeAndCase()
        Using form As frmBible = NewBibleForm()
            Assert.Equal(New Object() {"Genesis 1:2"}, Search(form, "garden light", Sub(o) o.opAllWords.Checked = True))
            Assert.Equal(New Object() {"Genesis 1:1", "Genesis 1:2", "Genesis 1:3", "Genesis 2:1"}, Search(form, "garden light", Sub(o) o.opAnyWord.Checked = True))
            Assert.Equal(New Object() {"Genesis 1:2"}, Search(form, "full of light", Sub(o) o.opExactPhrase.Checked = True))
            Assert.Empty(Search(form, "light full", Sub(o) o.opExactPhrase.Checked = True))
            Assert.Equal(New Object() {"Genesis 1:1", "Genesis 1:2"}, Search(form, "garden", Sub(o) o.txtExclude.Text = "river"))
            Assert.Empty(Search(form, "Garden", Sub(o) o.chkCaseSensative.Checked = True))
            ' Without case sensitivity, "Garden" matches the same three verses as lower-case
            ' "garden".
            Assert.Equal(3, Search(form, "Garden", Sub(o) o.chkCaseSensative.Checked = False).Length)
            ' A books option searches only the books it names.
            Assert.Equal(New Object() {"Exodus 1:2"}, Search(form, "river", Sub(o) o.opAnyWord.Checked = True, ";#books:exodus,leviticus"))
        End Using
    End Sub

    <Fact>
    Public Sub WordUnderThreeLettersIsOfferedForRemoval()
        Using form As frmBible = NewBibleForm()
            ' Answers Yes to the single removal offer, which is raised for "of".
            WhenShown(Sub(box) Find(Of Button)(box, "Yes").PerformClick())
            ' With "of" removed only "garden" is looked for.
            Assert.Equal(New Object() {"Genesis 1:1", "Genesis 1:2", "Genesis 1:3"}, Search(form, "of garden", Sub(o) o.opAnyWord.Checked = True))
            ' With every word removed nothing is looked for, and nothing is found.
            WhenShown(Sub(box)
                          ' This is queued while the first box is still open, so that box counts
                          ' as already shown and only the next offer, for "in", is answered.
                          WhenShown(Sub(second) Find(Of Button)(second, "Yes").PerformClick())
                          Find(Of Button)(box, "Yes").PerformClick()
                      End Sub)
            Assert.Empty(Search(form, "of in", Sub(o) o.opAnyWord.Checked = True))
        End Using
    End Sub

End Class
