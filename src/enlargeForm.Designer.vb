<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class enlargeForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(enlargeForm))
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.toolStrip1 = New System.Windows.Forms.Panel()
        Me.CutButton = New System.Windows.Forms.Button()
        Me.colorButton = New System.Windows.Forms.Button()
        Me.undoButton = New System.Windows.Forms.Button()
        Me.resetFormatButton = New System.Windows.Forms.Button()
        Me.PasteButton = New System.Windows.Forms.Button()
        Me.copyButton = New System.Windows.Forms.Button()
        Me.clearButton = New System.Windows.Forms.Button()
        Me.subScriptButton = New System.Windows.Forms.Button()
        Me.superscriptButton = New System.Windows.Forms.Button()
        Me.formatButton = New System.Windows.Forms.Button()
        Me.quitCmd = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ViewMinusButton = New System.Windows.Forms.Button()
        Me.viewPlusButton = New System.Windows.Forms.Button()
        Me.toolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(17, 43)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(595, 413)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'toolStrip1
        '
        Me.toolStrip1.BackColor = System.Drawing.Color.Blue
        Me.toolStrip1.Controls.Add(Me.CutButton)
        Me.toolStrip1.Controls.Add(Me.colorButton)
        Me.toolStrip1.Controls.Add(Me.undoButton)
        Me.toolStrip1.Controls.Add(Me.resetFormatButton)
        Me.toolStrip1.Controls.Add(Me.PasteButton)
        Me.toolStrip1.Controls.Add(Me.copyButton)
        Me.toolStrip1.Controls.Add(Me.clearButton)
        Me.toolStrip1.Controls.Add(Me.subScriptButton)
        Me.toolStrip1.Controls.Add(Me.superscriptButton)
        Me.toolStrip1.Controls.Add(Me.formatButton)
        Me.toolStrip1.Location = New System.Drawing.Point(139, 6)
        Me.toolStrip1.Name = "toolStrip1"
        Me.toolStrip1.Size = New System.Drawing.Size(340, 32)
        Me.toolStrip1.TabIndex = 11
        '
        'CutButton
        '
        Me.CutButton.Image = CType(resources.GetObject("CutButton.Image"), System.Drawing.Image)
        Me.CutButton.Location = New System.Drawing.Point(158, 1)
        Me.CutButton.Name = "CutButton"
        Me.CutButton.Size = New System.Drawing.Size(25, 27)
        Me.CutButton.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.CutButton, "Cut")
        Me.CutButton.UseVisualStyleBackColor = True
        '
        'colorButton
        '
        Me.colorButton.Location = New System.Drawing.Point(249, 3)
        Me.colorButton.Name = "colorButton"
        Me.colorButton.Size = New System.Drawing.Size(25, 27)
        Me.colorButton.TabIndex = 9
        Me.colorButton.Text = "change color of font"
        Me.colorButton.UseVisualStyleBackColor = True
        '
        'undoButton
        '
        Me.undoButton.Image = CType(resources.GetObject("undoButton.Image"), System.Drawing.Image)
        Me.undoButton.Location = New System.Drawing.Point(279, 3)
        Me.undoButton.Name = "undoButton"
        Me.undoButton.Size = New System.Drawing.Size(25, 27)
        Me.undoButton.TabIndex = 7
        Me.undoButton.Text = "Undo last change"
        Me.undoButton.UseVisualStyleBackColor = True
        '
        'resetFormatButton
        '
        Me.resetFormatButton.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.resetFormatButton.Location = New System.Drawing.Point(309, 3)
        Me.resetFormatButton.Name = "resetFormatButton"
        Me.resetFormatButton.Size = New System.Drawing.Size(25, 27)
        Me.resetFormatButton.TabIndex = 6
        Me.resetFormatButton.Text = "F"
        Me.resetFormatButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.resetFormatButton, "reset to original font")
        Me.resetFormatButton.UseVisualStyleBackColor = True
        '
        'PasteButton
        '
        Me.PasteButton.Image = CType(resources.GetObject("PasteButton.Image"), System.Drawing.Image)
        Me.PasteButton.Location = New System.Drawing.Point(218, 3)
        Me.PasteButton.Name = "PasteButton"
        Me.PasteButton.Size = New System.Drawing.Size(25, 27)
        Me.PasteButton.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.PasteButton, "Paste")
        Me.PasteButton.UseVisualStyleBackColor = True
        '
        'copyButton
        '
        Me.copyButton.Image = CType(resources.GetObject("copyButton.Image"), System.Drawing.Image)
        Me.copyButton.Location = New System.Drawing.Point(187, 3)
        Me.copyButton.Name = "CopyButton"
        Me.copyButton.Size = New System.Drawing.Size(25, 27)
        Me.copyButton.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.copyButton, "Copy")
        Me.copyButton.UseVisualStyleBackColor = True
        '
        'clearButton
        '
        Me.clearButton.Image = CType(resources.GetObject("clearButton.Image"), System.Drawing.Image)
        Me.clearButton.Location = New System.Drawing.Point(127, 3)
        Me.clearButton.Name = "clearButton"
        Me.clearButton.Size = New System.Drawing.Size(25, 27)
        Me.clearButton.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.clearButton, "Clear")
        Me.clearButton.UseVisualStyleBackColor = True
        '
        'subScriptButton
        '
        Me.subScriptButton.Image = CType(resources.GetObject("subScriptButton.Image"), System.Drawing.Image)
        Me.subScriptButton.Location = New System.Drawing.Point(97, 3)
        Me.subScriptButton.Name = "subScriptButton"
        Me.subScriptButton.Size = New System.Drawing.Size(25, 27)
        Me.subScriptButton.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.subScriptButton, "subscript")
        Me.subScriptButton.UseVisualStyleBackColor = True
        '
        'superscriptButton
        '
        Me.superscriptButton.Image = CType(resources.GetObject("superscriptButton.Image"), System.Drawing.Image)
        Me.superscriptButton.Location = New System.Drawing.Point(66, 3)
        Me.superscriptButton.Name = "superscriptButton"
        Me.superscriptButton.Size = New System.Drawing.Size(25, 27)
        Me.superscriptButton.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.superscriptButton, "superScript")
        Me.superscriptButton.UseVisualStyleBackColor = True
        '
        'formatButton
        '
        Me.formatButton.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.formatButton.Location = New System.Drawing.Point(37, 3)
        Me.formatButton.Name = "formatButton"
        Me.formatButton.Size = New System.Drawing.Size(25, 27)
        Me.formatButton.TabIndex = 0
        Me.formatButton.Text = "F"
        Me.ToolTip1.SetToolTip(Me.formatButton, "Format Fonts")
        Me.formatButton.UseVisualStyleBackColor = True
        '
        'quitCmd
        '
        Me.quitCmd.Location = New System.Drawing.Point(503, 460)
        Me.quitCmd.Name = "quitCmd"
        Me.quitCmd.Size = New System.Drawing.Size(104, 27)
        Me.quitCmd.TabIndex = 12
        Me.quitCmd.Text = "Quit"
        Me.quitCmd.UseVisualStyleBackColor = True
        '
        'ViewMinusButton
        '
        Me.ViewMinusButton.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewMinusButton.Image = CType(resources.GetObject("ViewMinusButton.Image"), System.Drawing.Image)
        Me.ViewMinusButton.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ViewMinusButton.Location = New System.Drawing.Point(41, 10)
        Me.ViewMinusButton.Name = "ViewMinusButton"
        Me.ViewMinusButton.Size = New System.Drawing.Size(30, 23)
        Me.ViewMinusButton.TabIndex = 26
        Me.ViewMinusButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.ViewMinusButton, "Reduce the font size of the displayed text")
        Me.ViewMinusButton.UseVisualStyleBackColor = True
        '
        'viewPlusButton
        '
        Me.viewPlusButton.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.viewPlusButton.Image = CType(resources.GetObject("viewPlusButton.Image"), System.Drawing.Image)
        Me.viewPlusButton.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.viewPlusButton.Location = New System.Drawing.Point(75, 10)
        Me.viewPlusButton.Name = "viewPlusButton"
        Me.viewPlusButton.Size = New System.Drawing.Size(27, 23)
        Me.viewPlusButton.TabIndex = 25
        Me.viewPlusButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.viewPlusButton, "Enlarge the displayed text")
        Me.viewPlusButton.UseVisualStyleBackColor = True
        '
        'enlargeForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 489)
        Me.Controls.Add(Me.ViewMinusButton)
        Me.Controls.Add(Me.viewPlusButton)
        Me.Controls.Add(Me.quitCmd)
        Me.Controls.Add(Me.toolStrip1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Name = "enlargeForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "expandViewForm"
        Me.toolStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents toolStrip1 As Panel
    Friend WithEvents CutButton As Button
    Friend WithEvents colorButton As Button
    Friend WithEvents undoButton As Button
    Friend WithEvents resetFormatButton As Button
    Friend WithEvents PasteButton As Button
    Friend WithEvents copyButton As Button
    Friend WithEvents clearButton As Button
    Friend WithEvents subScriptButton As Button
    Friend WithEvents superscriptButton As Button
    Friend WithEvents formatButton As Button
    Friend WithEvents quitCmd As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ViewMinusButton As Button
    Friend WithEvents viewPlusButton As Button
End Class
