''' <summary>
''' Checks the Options dialog against the real settings store under the program's name. The
''' constructor keeps every value in the bible, colors and fonts sections. Dispose deletes each of
''' those sections and writes the kept values back, so each test leaves the settings as it found
''' them. This relies on xUnit creating a fresh instance for each test and disposing it afterwards.
''' </summary>
Public Class OptionsTests
    Implements IDisposable

    ' Options saves the program's own settings; each test puts back what was there.
    Private ReadOnly Kept As New Dictionary(Of String, String(,))

    Public Sub New()
        For Each section As String In New String() {"bible", "colors", "fonts"}
            Kept(section) = GetAllSettings(Product, section)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each section As String In Kept.Keys
            ' A section that had no values before is deleted and stays empty. DeleteSetting is
            ' only called when the section exists.
            If GetAllSettings(Product, section) IsNot Nothing Then DeleteSetting(Product, section)
            If Kept(section) Is Nothing Then Continue For
            ' Each kept row holds a setting's name in column 0 and its value in column 1.
            For i As Integer = 0 To Kept(section).GetLength(0) - 1
                SaveSetting(Product, section, Kept(section)(i, 0), Kept(section)(i, 1))
            Next
        Next
    End Sub

    ' Opens Edit > Options, sets modern words on or off and clicks OK.
    Private Sub SetModernWithOptions(ByVal form As frmBible, ByVal modern As Boolean)
        WhenShown(Sub(dialog)
                      CType(dialog, frmOptions).chkModern.Checked = modern
                      CType(dialog, frmOptions).Button3.PerformClick()
                  End Sub)
        form.MenuItem26.PerformClick()
    End Sub

    <Fact>
    Public Sub CancelClosesWithoutSaving()
        SaveSetting(Product, "bible", "linebreaks", CStr(True))
        Using options As New frmOptions
            options.Show()
            options.chkLineBreaks.Checked = False
            ' Button4 closes the dialog without saving, so linebreaks stays True.
            options.Button4.PerformClick()
            Assert.False(options.Visible)
        End Using
        Assert.Equal(CStr(True), GetSetting(Product, "bible", "linebreaks"))
    End Sub

    <Fact>
    Public Sub ModernWordsOptionChangesTheTextShownAfterOK()
        Using form As frmBible = NewBibleForm()
            form.DisplayVerse(3, 1, 1)
            SetModernWithOptions(form, True)
            ' The shown verse stays selected. The word replacements keep a leading capital, so
            ' "Thy" gives "Your", and "thou art" gives "you are".
            Assert.Equal("Your servant said, you are holy.", form.rtfBible.SelectedText)
            SetModernWithOptions(form, False)
            Assert.Equal("Thy servant said, thou art holy.", form.rtfBible.SelectedText)
        End Using
    End Sub

End Class
