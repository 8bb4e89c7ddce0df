Partial Public Class frmFind
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents chkCaseSensative As System.Windows.Forms.CheckBox
    Friend WithEvents txtExclude As System.Windows.Forms.TextBox
    Friend WithEvents lblExclude As System.Windows.Forms.Label
    Friend WithEvents opAnyWord As System.Windows.Forms.RadioButton
    Friend WithEvents opAllWords As System.Windows.Forms.RadioButton
    Friend WithEvents opExactPhrase As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFind))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.chkCaseSensative = New System.Windows.Forms.CheckBox
        Me.txtExclude = New System.Windows.Forms.TextBox
        Me.lblExclude = New System.Windows.Forms.Label
        Me.opAnyWord = New System.Windows.Forms.RadioButton
        Me.opAllWords = New System.Windows.Forms.RadioButton
        Me.opExactPhrase = New System.Windows.Forms.RadioButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Search For:"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(216, 64)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Cancel"
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(216, 32)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Find"
        '
        'chkCaseSensative
        '
        Me.chkCaseSensative.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCaseSensative.Location = New System.Drawing.Point(152, 136)
        Me.chkCaseSensative.Name = "chkCaseSensative"
        Me.chkCaseSensative.Size = New System.Drawing.Size(136, 16)
        Me.chkCaseSensative.TabIndex = 7
        Me.chkCaseSensative.Text = "&Case sensative"
        '
        'txtExclude
        '
        Me.txtExclude.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExclude.Location = New System.Drawing.Point(16, 80)
        Me.txtExclude.Name = "txtExclude"
        Me.txtExclude.Size = New System.Drawing.Size(184, 20)
        Me.txtExclude.TabIndex = 3
        Me.txtExclude.Text = ""
        '
        'lblExclude
        '
        Me.lblExclude.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblExclude.Location = New System.Drawing.Point(16, 64)
        Me.lblExclude.Name = "lblExclude"
        Me.lblExclude.Size = New System.Drawing.Size(100, 16)
        Me.lblExclude.TabIndex = 2
        Me.lblExclude.Text = "Exclude:"
        '
        'opAnyWord
        '
        Me.opAnyWord.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opAnyWord.Location = New System.Drawing.Point(16, 136)
        Me.opAnyWord.Name = "opAnyWord"
        Me.opAnyWord.Size = New System.Drawing.Size(120, 16)
        Me.opAnyWord.TabIndex = 5
        Me.opAnyWord.Text = "Search &Any words"
        '
        'opAllWords
        '
        Me.opAllWords.Checked = True
        Me.opAllWords.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opAllWords.Location = New System.Drawing.Point(16, 112)
        Me.opAllWords.Name = "opAllWords"
        Me.opAllWords.Size = New System.Drawing.Size(120, 16)
        Me.opAllWords.TabIndex = 4
        Me.opAllWords.TabStop = True
        Me.opAllWords.Text = "Search All &words"
        '
        'opExactPhrase
        '
        Me.opExactPhrase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opExactPhrase.Location = New System.Drawing.Point(152, 112)
        Me.opExactPhrase.Name = "opExactPhrase"
        Me.opExactPhrase.Size = New System.Drawing.Size(136, 16)
        Me.opExactPhrase.TabIndex = 6
        Me.opExactPhrase.Text = "Use Exact phrase"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(16, 32)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(184, 20)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Text = ""
        '
        'frmFind
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(304, 167)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtExclude)
        Me.Controls.Add(Me.lblExclude)
        Me.Controls.Add(Me.opExactPhrase)
        Me.Controls.Add(Me.opAnyWord)
        Me.Controls.Add(Me.chkCaseSensative)
        Me.Controls.Add(Me.opAllWords)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFind"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Find"
        Me.ResumeLayout(False)

    End Sub

End Class
