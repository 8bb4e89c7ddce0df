Public Class OptionsTests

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
        SaveSetting(Application.ProductName, "bible", "linebreaks", CStr(True))
        Using options As New frmOptions
            options.Show()
            options.chkLineBreaks.Checked = False
            options.Button4.PerformClick()
            Assert.False(options.Visible)
        End Using
        Assert.Equal(CStr(True), GetSetting(Application.ProductName, "bible", "linebreaks"))
    End Sub

    <Fact>
    Public Sub ModernWordsOptionChangesTheTextShownAfterOK()
        Using form As frmBible = NewBibleForm()
            form.DisplayVerse(3, 1, 1)
            Try
                SetModernWithOptions(form, True)
                Assert.Equal("Your servant said, you are holy.", form.rtfBible.SelectedText)
                SetModernWithOptions(form, False)
                Assert.Equal("Thy servant said, thou art holy.", form.rtfBible.SelectedText)
            Finally
                SaveSetting(Application.ProductName, "bible", "modern", CStr(False))
            End Try
        End Using
    End Sub

End Class
