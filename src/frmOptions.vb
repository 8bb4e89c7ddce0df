''' <summary>
''' Lets the user edit display options (background and text colours, font, and three Boolean
''' settings under the "bible" section) that persist across runs through the VB
''' GetSetting/SaveSetting store, keyed by the application's product name. The Load handler reads
''' each stored value into a control, falling back to defaults, and the controls then hold the
''' pending values. The colour and font buttons and Button2 change only those controls. Button3
''' writes every control's value back to the store, while Button4 closes without writing anything.
''' </summary>
Public Class frmOptions

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Booleans are stored as the CStr text of a Boolean, so CBool can read back both the saved
        ' value and the default.
        chkLineBreaks.Checked = CBool(GetSetting(System.Windows.Forms.Application.ProductName, "bible", "linebreaks", CStr(True)))
        chkVerseMarkers.Checked = CBool(GetSetting(System.Windows.Forms.Application.ProductName, "bible", "versemarkers", CStr(True)))
        chkModern.Checked = CBool(GetSetting(System.Windows.Forms.Application.ProductName, "bible", "modern", CStr(False)))
        ' Colours are stored as the decimal text of a signed ARGB integer, and the current system
        ' colour is the default when nothing is saved yet.
        cmdBackcolor.BackColor = Color.FromArgb(CInt(GetSetting(Application.ProductName, "colors", "backcolor", CStr(System.Drawing.SystemColors.Window.ToArgb()))))
        cmdTextColor.BackColor = Color.FromArgb(CInt(GetSetting(Application.ProductName, "colors", "textcolor", CStr(System.Drawing.SystemColors.WindowText.ToArgb()))))
        Dim fontName As String = GetSetting(Application.ProductName, "fonts", "fontname", Me.Font.Name)
        Dim fontSize As Integer = CInt(GetSetting(Application.ProductName, "fonts", "fontsize", CStr(8)))
        cmdFont.Text = fontName & ", " & CStr(fontSize)
        ' The button's own font shows the chosen face, and Button3_Click later reads the name and
        ' size back from it to save them.
        cmdFont.Font = New Font(fontName, fontSize)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Save options then close

        SaveSetting(Application.ProductName, "colors", "backcolor", CStr(cmdBackcolor.BackColor.ToArgb()))
        SaveSetting(Application.ProductName, "colors", "textcolor", CStr(cmdTextColor.BackColor.ToArgb()))
        Dim fontName As String = cmdFont.Font.Name
        SaveSetting(Application.ProductName, "fonts", "fontname", fontName)
        ' CInt rounds the Single point size to the nearest whole number, so a 9.75-point font is
        ' saved as 10.
        Dim fontSize As Integer = CInt(cmdFont.Font.Size)
        SaveSetting(Application.ProductName, "fonts", "fontsize", CStr(fontSize))

        SaveSetting(Application.ProductName, "bible", "linebreaks", CStr(chkLineBreaks.Checked))
        SaveSetting(Application.ProductName, "bible", "versemarkers", CStr(chkVerseMarkers.Checked))
        SaveSetting(Application.ProductName, "bible", "modern", CStr(chkModern.Checked))

        Me.Close()

    End Sub

    ''' <summary>
    ''' This resets only the controls to the same defaults Load uses, and nothing is stored until
    ''' Button3 is clicked.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Reset Defaults
        cmdBackcolor.BackColor = System.Drawing.SystemColors.Window
        cmdTextColor.BackColor = System.Drawing.SystemColors.WindowText
        cmdFont.Font = New Font(Me.Font.Name, 8)
        cmdFont.Text = Me.Font.Name & ", " & CStr(8)
        chkModern.Checked = False
        chkVerseMarkers.Checked = True
        chkLineBreaks.Checked = True
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Cancel closes without saving.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdBackcolor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackcolor.Click
        Dim ColorForm As New ColorDialog

        ' Assign current color as default
        ColorForm.Color = cmdBackcolor.BackColor
        ' The colour changes only when the user clicks OK, so cancelling the picker keeps the
        ' previous colour.
        If ColorForm.ShowDialog = DialogResult.OK Then
            cmdBackcolor.BackColor = ColorForm.Color
        End If
    End Sub

    Private Sub cmdTextColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTextColor.Click
        Dim ColorForm As New ColorDialog

        ' Assign current color as default
        ColorForm.Color = cmdTextColor.BackColor
        If ColorForm.ShowDialog = DialogResult.OK Then
            cmdTextColor.BackColor = ColorForm.Color
        End If
    End Sub

    Private Sub cmdFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFont.Click
        Dim FontForm As New FontDialog
        Dim fontName As String
        Dim fontSize As Integer

        ' Assign current font as default
        FontForm.Font = cmdFont.Font
        If FontForm.ShowDialog = DialogResult.OK Then
            fontName = FontForm.Font.Name
            ' Building a new Font from just the name and rounded size means any style picked in
            ' the dialog is neither shown nor saved.
            fontSize = CInt(FontForm.Font.Size)
            cmdFont.Text = fontName & ", " & CStr(fontSize)
            cmdFont.Font = New Font(fontName, fontSize)
        End If
    End Sub

End Class
