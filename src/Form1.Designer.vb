<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Source = New System.Windows.Forms.TextBox()
        Me.Target = New System.Windows.Forms.TextBox()
        Me.Clear = New System.Windows.Forms.Button()
        Me.Copy = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RomanizedFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThaiCharacterCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Window874ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnicodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InputAsOneWordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RomanizationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IPAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProperNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowPronunciationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThaiFontToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyBothThaiAndRomanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.Spell = New System.Windows.Forms.TextBox()
        Me.RomanizedFileFixedlengthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Source
        '
        Me.Source.Location = New System.Drawing.Point(9, 33)
        Me.Source.Margin = New System.Windows.Forms.Padding(2)
        Me.Source.Name = "Source"
        Me.Source.Size = New System.Drawing.Size(295, 20)
        Me.Source.TabIndex = 0
        '
        'Target
        '
        Me.Target.HideSelection = False
        Me.Target.Location = New System.Drawing.Point(9, 77)
        Me.Target.Margin = New System.Windows.Forms.Padding(2)
        Me.Target.Name = "Target"
        Me.Target.Size = New System.Drawing.Size(295, 20)
        Me.Target.TabIndex = 1
        '
        'Clear
        '
        Me.Clear.Location = New System.Drawing.Point(319, 30)
        Me.Clear.Margin = New System.Windows.Forms.Padding(2)
        Me.Clear.Name = "Clear"
        Me.Clear.Size = New System.Drawing.Size(43, 23)
        Me.Clear.TabIndex = 2
        Me.Clear.Text = "Clear"
        Me.Clear.UseVisualStyleBackColor = True
        '
        'Copy
        '
        Me.Copy.Location = New System.Drawing.Point(320, 77)
        Me.Copy.Margin = New System.Windows.Forms.Padding(2)
        Me.Copy.Name = "Copy"
        Me.Copy.Size = New System.Drawing.Size(42, 27)
        Me.Copy.TabIndex = 3
        Me.Copy.Text = "Copy"
        Me.Copy.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.OptionToolStripMenuItem, Me.AboutToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(375, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RomanizedFileToolStripMenuItem, Me.RomanizedFileFixedlengthToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.FileToolStripMenuItem.Text = "Create"
        '
        'RomanizedFileToolStripMenuItem
        '
        Me.RomanizedFileToolStripMenuItem.Name = "RomanizedFileToolStripMenuItem"
        Me.RomanizedFileToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.RomanizedFileToolStripMenuItem.Text = "Romanized File"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.ClearToolStripMenuItem, Me.PasteToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ClearToolStripMenuItem.Text = "Clear"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'OptionToolStripMenuItem
        '
        Me.OptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ThaiCharacterCodeToolStripMenuItem, Me.InputAsOneWordToolStripMenuItem, Me.OutputToolStripMenuItem, Me.ProperNameToolStripMenuItem, Me.ShowPronunciationToolStripMenuItem, Me.ThaiFontToolStripMenuItem, Me.CopyBothThaiAndRomanToolStripMenuItem})
        Me.OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
        Me.OptionToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.OptionToolStripMenuItem.Text = "Option"
        '
        'ThaiCharacterCodeToolStripMenuItem
        '
        Me.ThaiCharacterCodeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Window874ToolStripMenuItem, Me.UnicodeToolStripMenuItem})
        Me.ThaiCharacterCodeToolStripMenuItem.Name = "ThaiCharacterCodeToolStripMenuItem"
        Me.ThaiCharacterCodeToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ThaiCharacterCodeToolStripMenuItem.Text = "Thai Character Code"
        Me.ThaiCharacterCodeToolStripMenuItem.Visible = False
        '
        'Window874ToolStripMenuItem
        '
        Me.Window874ToolStripMenuItem.Checked = True
        Me.Window874ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Window874ToolStripMenuItem.Name = "Window874ToolStripMenuItem"
        Me.Window874ToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.Window874ToolStripMenuItem.Text = "Window-874"
        '
        'UnicodeToolStripMenuItem
        '
        Me.UnicodeToolStripMenuItem.Name = "UnicodeToolStripMenuItem"
        Me.UnicodeToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.UnicodeToolStripMenuItem.Text = "Unicode"
        '
        'InputAsOneWordToolStripMenuItem
        '
        Me.InputAsOneWordToolStripMenuItem.Name = "InputAsOneWordToolStripMenuItem"
        Me.InputAsOneWordToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.InputAsOneWordToolStripMenuItem.Text = "Input as one word"
        '
        'OutputToolStripMenuItem
        '
        Me.OutputToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RomanizationToolStripMenuItem, Me.IPAToolStripMenuItem})
        Me.OutputToolStripMenuItem.Enabled = False
        Me.OutputToolStripMenuItem.Name = "OutputToolStripMenuItem"
        Me.OutputToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.OutputToolStripMenuItem.Text = "Output"
        Me.OutputToolStripMenuItem.Visible = False
        '
        'RomanizationToolStripMenuItem
        '
        Me.RomanizationToolStripMenuItem.Checked = True
        Me.RomanizationToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RomanizationToolStripMenuItem.Name = "RomanizationToolStripMenuItem"
        Me.RomanizationToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.RomanizationToolStripMenuItem.Text = "Romanization"
        '
        'IPAToolStripMenuItem
        '
        Me.IPAToolStripMenuItem.Name = "IPAToolStripMenuItem"
        Me.IPAToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.IPAToolStripMenuItem.Text = "IPA"
        '
        'ProperNameToolStripMenuItem
        '
        Me.ProperNameToolStripMenuItem.Name = "ProperNameToolStripMenuItem"
        Me.ProperNameToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ProperNameToolStripMenuItem.Text = "Proper Name"
        '
        'ShowPronunciationToolStripMenuItem
        '
        Me.ShowPronunciationToolStripMenuItem.Name = "ShowPronunciationToolStripMenuItem"
        Me.ShowPronunciationToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ShowPronunciationToolStripMenuItem.Text = "Show Pronunciation"
        '
        'ThaiFontToolStripMenuItem
        '
        Me.ThaiFontToolStripMenuItem.Name = "ThaiFontToolStripMenuItem"
        Me.ThaiFontToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ThaiFontToolStripMenuItem.Text = "Thai Font"
        '
        'CopyBothThaiAndRomanToolStripMenuItem
        '
        Me.CopyBothThaiAndRomanToolStripMenuItem.Name = "CopyBothThaiAndRomanToolStripMenuItem"
        Me.CopyBothThaiAndRomanToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.CopyBothThaiAndRomanToolStripMenuItem.Text = "Copy both Thai and Roman"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'Spell
        '
        Me.Spell.BackColor = System.Drawing.SystemColors.Control
        Me.Spell.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Spell.Location = New System.Drawing.Point(9, 59)
        Me.Spell.Margin = New System.Windows.Forms.Padding(2)
        Me.Spell.Name = "Spell"
        Me.Spell.Size = New System.Drawing.Size(376, 13)
        Me.Spell.TabIndex = 5
        '
        'RomanizedFileFixedlengthToolStripMenuItem
        '
        Me.RomanizedFileFixedlengthToolStripMenuItem.Name = "RomanizedFileFixedlengthToolStripMenuItem"
        Me.RomanizedFileFixedlengthToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.RomanizedFileFixedlengthToolStripMenuItem.Text = "Romanized File (Fixed-length)"
        Me.RomanizedFileFixedlengthToolStripMenuItem.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(375, 111)
        Me.Controls.Add(Me.Spell)
        Me.Controls.Add(Me.Copy)
        Me.Controls.Add(Me.Clear)
        Me.Controls.Add(Me.Target)
        Me.Controls.Add(Me.Source)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Form1"
        Me.Text = "Thai Romanization 1.5.2"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Source As System.Windows.Forms.TextBox
    Friend WithEvents Target As System.Windows.Forms.TextBox
    Friend WithEvents Clear As System.Windows.Forms.Button
    Friend WithEvents Copy As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RomanizedFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThaiCharacterCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InputAsOneWordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProperNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowPronunciationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThaiFontToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyBothThaiAndRomanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Window874ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnicodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RomanizationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IPAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents Spell As System.Windows.Forms.TextBox

    Friend WithEvents RomanizedFileFixedlengthToolStripMenuItem As ToolStripMenuItem
End Class
