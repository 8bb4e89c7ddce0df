Partial Class frmOptions
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdBackcolor As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdTextColor As System.Windows.Forms.Button
    Friend WithEvents cmdFont As System.Windows.Forms.Button
    Friend WithEvents chkLineBreaks As System.Windows.Forms.CheckBox
    Friend WithEvents chkVerseMarkers As System.Windows.Forms.CheckBox
    Friend WithEvents chkModern As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOptions))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdBackcolor = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdTextColor = New System.Windows.Forms.Button()
        Me.cmdFont = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkModern = New System.Windows.Forms.CheckBox()
        Me.chkVerseMarkers = New System.Windows.Forms.CheckBox()
        Me.chkLineBreaks = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 160)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cmdBackcolor)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cmdTextColor)
        Me.TabPage1.Controls.Add(Me.cmdFont)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(232, 134)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Fonts/Colors"
        '
        'cmdBackcolor
        '
        Me.cmdBackcolor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBackcolor.Location = New System.Drawing.Point(16, 16)
        Me.cmdBackcolor.Name = "cmdBackcolor"
        Me.cmdBackcolor.Size = New System.Drawing.Size(32, 23)
        Me.cmdBackcolor.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(56, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Text color"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(56, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Background color"
        '
        'cmdTextColor
        '
        Me.cmdTextColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdTextColor.Location = New System.Drawing.Point(16, 48)
        Me.cmdTextColor.Name = "cmdTextColor"
        Me.cmdTextColor.Size = New System.Drawing.Size(32, 23)
        Me.cmdTextColor.TabIndex = 1
        '
        'cmdFont
        '
        Me.cmdFont.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdFont.Location = New System.Drawing.Point(16, 80)
        Me.cmdFont.Name = "cmdFont"
        Me.cmdFont.Size = New System.Drawing.Size(208, 48)
        Me.cmdFont.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkModern)
        Me.TabPage2.Controls.Add(Me.chkVerseMarkers)
        Me.TabPage2.Controls.Add(Me.chkLineBreaks)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(232, 134)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Bible"
        '
        'chkModern
        '
        Me.chkModern.Location = New System.Drawing.Point(8, 72)
        Me.chkModern.Name = "chkModern"
        Me.chkModern.Size = New System.Drawing.Size(192, 24)
        Me.chkModern.TabIndex = 2
        Me.chkModern.Text = "Modernize old english words"
        '
        'chkVerseMarkers
        '
        Me.chkVerseMarkers.Location = New System.Drawing.Point(8, 48)
        Me.chkVerseMarkers.Name = "chkVerseMarkers"
        Me.chkVerseMarkers.Size = New System.Drawing.Size(104, 16)
        Me.chkVerseMarkers.TabIndex = 1
        Me.chkVerseMarkers.Text = "Verse markers"
        '
        'chkLineBreaks
        '
        Me.chkLineBreaks.Location = New System.Drawing.Point(8, 16)
        Me.chkLineBreaks.Name = "chkLineBreaks"
        Me.chkLineBreaks.TabIndex = 0
        Me.chkLineBreaks.Text = "Line breaks"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(264, 144)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Reset"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(264, 32)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "OK"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(264, 64)
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "Cancel"
        '
        'frmOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(362, 183)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
