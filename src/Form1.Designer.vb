Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.urlCombo = New System.Windows.Forms.ComboBox()
        Me.gotoButton = New System.Windows.Forms.Button()
        Me.exitButton = New System.Windows.Forms.Button()
        Me.OptionsTypeParamCombo = New System.Windows.Forms.ComboBox()
        Me.viewPlusButton = New System.Windows.Forms.Button()
        Me.editPanel = New System.Windows.Forms.Panel()
        Me.enlargeButton = New System.Windows.Forms.Button()
        Me.CutButton = New System.Windows.Forms.Button()
        Me.colorButton = New System.Windows.Forms.Button()
        Me.undoButton = New System.Windows.Forms.Button()
        Me.resetFormatButton = New System.Windows.Forms.Button()
        Me.PasteButton = New System.Windows.Forms.Button()
        Me.CopyButton = New System.Windows.Forms.Button()
        Me.clearButton = New System.Windows.Forms.Button()
        Me.subScriptButton = New System.Windows.Forms.Button()
        Me.superscriptButton = New System.Windows.Forms.Button()
        Me.formatButton = New System.Windows.Forms.Button()
        Me.saveButton = New System.Windows.Forms.Button()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabItem = New System.Windows.Forms.TabPage()
        Me.itemRtf = New System.Windows.Forms.RichTextBox()
        Me.TabIRT = New System.Windows.Forms.TabPage()
        Me.irtPanel = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.recordLabel = New System.Windows.Forms.Label()
        Me.graphLabel3 = New System.Windows.Forms.Label()
        Me.graphLabel2 = New System.Windows.Forms.Label()
        Me.graphTypeLabel1 = New System.Windows.Forms.Label()
        Me.endButton = New System.Windows.Forms.Button()
        Me.nextButton = New System.Windows.Forms.Button()
        Me.topButton = New System.Windows.Forms.Button()
        Me.previousButton = New System.Windows.Forms.Button()
        Me.itemLabel3 = New System.Windows.Forms.Label()
        Me.itemLabel2 = New System.Windows.Forms.Label()
        Me.itemLabel1 = New System.Windows.Forms.Label()
        Me.irtGraph = New System.Windows.Forms.PictureBox()
        Me.HeaderRtf = New System.Windows.Forms.RichTextBox()
        Me.TabScenario = New System.Windows.Forms.TabPage()
        Me.importScenario = New System.Windows.Forms.Button()
        Me.scenarioLabel = New System.Windows.Forms.Label()
        Me.bgLabel = New System.Windows.Forms.Label()
        Me.scenariobgRTF = New System.Windows.Forms.RichTextBox()
        Me.scenarioRTF = New System.Windows.Forms.RichTextBox()
        Me.TabScenarioB = New System.Windows.Forms.TabPage()
        Me.linkedScenarioLabel = New System.Windows.Forms.Label()
        Me.linkedScenarioRTF = New System.Windows.Forms.RichTextBox()
        Me.TabOptions = New System.Windows.Forms.TabPage()
        Me.leadInCombo = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.sortCmd = New System.Windows.Forms.Button()
        Me.importOptions = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optionsQuestionLabel = New System.Windows.Forms.Label()
        Me.optionsbgLabel = New System.Windows.Forms.Label()
        Me.optionsLabel = New System.Windows.Forms.Label()
        Me.optionsBgrtf = New System.Windows.Forms.RichTextBox()
        Me.optionsQuestionrtf = New System.Windows.Forms.RichTextBox()
        Me.optionsPanel = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OptionsLabel2 = New System.Windows.Forms.Label()
        Me.OptionsLabel3 = New System.Windows.Forms.Label()
        Me.OptionsLabel4 = New System.Windows.Forms.Label()
        Me.OptionsLabel5 = New System.Windows.Forms.Label()
        Me.OptionsLabel1 = New System.Windows.Forms.Label()
        Me.optionsRTF5 = New System.Windows.Forms.RichTextBox()
        Me.optionsRTF4 = New System.Windows.Forms.RichTextBox()
        Me.optionsRTF3 = New System.Windows.Forms.RichTextBox()
        Me.optionsRTF2 = New System.Windows.Forms.RichTextBox()
        Me.optionsRTF1 = New System.Windows.Forms.RichTextBox()
        Me.optionsIntroRTF = New System.Windows.Forms.RichTextBox()
        Me.TabTemplate = New System.Windows.Forms.TabPage()
        Me.importTemplateButton = New System.Windows.Forms.Button()
        Me.templateBGRTF = New System.Windows.Forms.RichTextBox()
        Me.templateBGLabel = New System.Windows.Forms.Label()
        Me.templateRTF = New System.Windows.Forms.RichTextBox()
        Me.templateLabel = New System.Windows.Forms.Label()
        Me.TabATypeA = New System.Windows.Forms.TabPage()
        Me.ATypeQuestionLabel = New System.Windows.Forms.Label()
        Me.ATypeScenarioLabel = New System.Windows.Forms.Label()
        Me.ATypeQuestionRTF = New System.Windows.Forms.RichTextBox()
        Me.ATypeScenarioRTF = New System.Windows.Forms.RichTextBox()
        Me.TabATypeB = New System.Windows.Forms.TabPage()
        Me.clearAOptionsSetButton = New System.Windows.Forms.Button()
        Me.AtypeSortButton = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ATypeParamCombo = New System.Windows.Forms.ComboBox()
        Me.ATypeOptionsLabel = New System.Windows.Forms.Label()
        Me.ATypeOptionsPanel = New System.Windows.Forms.Panel()
        Me.ATypeAnswerList = New System.Windows.Forms.ListBox()
        Me.ATypeOptionsLabel2 = New System.Windows.Forms.Label()
        Me.ATypeOptionsLabel1 = New System.Windows.Forms.Label()
        Me.ATypeOptionsRTF2 = New System.Windows.Forms.RichTextBox()
        Me.ATypeOptionsRTF1 = New System.Windows.Forms.RichTextBox()
        Me.ATypeOptionsIntroRTF = New System.Windows.Forms.RichTextBox()
        Me.ATypeFBLabel = New System.Windows.Forms.Label()
        Me.ATypeBGLabel = New System.Windows.Forms.Label()
        Me.ATypeBGRTF = New System.Windows.Forms.RichTextBox()
        Me.ATypeFBRTF = New System.Windows.Forms.RichTextBox()
        Me.TabRTypeA = New System.Windows.Forms.TabPage()
        Me.clearROptionsSetButton = New System.Windows.Forms.Button()
        Me.RtypeSortButton = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.RTypeParamCombo = New System.Windows.Forms.ComboBox()
        Me.RTypeOptionsLabel = New System.Windows.Forms.Label()
        Me.RtypeOptionsPanel = New System.Windows.Forms.Panel()
        Me.RtypeAnswerList = New System.Windows.Forms.ListBox()
        Me.RTypeOptionsLabel2 = New System.Windows.Forms.Label()
        Me.RTypeOptionsLabel3 = New System.Windows.Forms.Label()
        Me.RTypeOptionsLabel4 = New System.Windows.Forms.Label()
        Me.RTypeOptionsLabel5 = New System.Windows.Forms.Label()
        Me.RTypeOptionsLabel1 = New System.Windows.Forms.Label()
        Me.RTypeOptionsRTF5 = New System.Windows.Forms.RichTextBox()
        Me.RTypeOptionsRTF4 = New System.Windows.Forms.RichTextBox()
        Me.RTypeOptionsRTF3 = New System.Windows.Forms.RichTextBox()
        Me.RTypeOptionsRTF2 = New System.Windows.Forms.RichTextBox()
        Me.RTypeOptionsRTF1 = New System.Windows.Forms.RichTextBox()
        Me.RTypeOptionsIntroRTF = New System.Windows.Forms.RichTextBox()
        Me.RTypeQuestionLabel = New System.Windows.Forms.Label()
        Me.RTypeQuestionRTF = New System.Windows.Forms.RichTextBox()
        Me.TabRTypeB = New System.Windows.Forms.TabPage()
        Me.RTypeScenarioLabel = New System.Windows.Forms.Label()
        Me.RTypeScenarioRTF = New System.Windows.Forms.RichTextBox()
        Me.RTypeFBLabel = New System.Windows.Forms.Label()
        Me.RTypeBGLabel = New System.Windows.Forms.Label()
        Me.RTypeBGRTF = New System.Windows.Forms.RichTextBox()
        Me.RTypeFBRTF = New System.Windows.Forms.RichTextBox()
        Me.TabEssayA = New System.Windows.Forms.TabPage()
        Me.EssayQuestionLabel = New System.Windows.Forms.Label()
        Me.EssayScenarioLabel = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.EssayScenarioRTF = New System.Windows.Forms.RichTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.EssayQuestionRTF = New System.Windows.Forms.RichTextBox()
        Me.TabEssayB = New System.Windows.Forms.TabPage()
        Me.EssayFBLabel = New System.Windows.Forms.Label()
        Me.EssayFBRTF = New System.Windows.Forms.RichTextBox()
        Me.EssayBGLabel = New System.Windows.Forms.Label()
        Me.EssayAnswerLabel = New System.Windows.Forms.Label()
        Me.EssayAnswerRTF = New System.Windows.Forms.RichTextBox()
        Me.EssayBGRTF = New System.Windows.Forms.RichTextBox()
        Me.TabPicture = New System.Windows.Forms.TabPage()
        Me.uploadButton = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.removePicButton = New System.Windows.Forms.Button()
        Me.pictureRTF = New System.Windows.Forms.RichTextBox()
        Me.TabEssayAnswer = New System.Windows.Forms.TabPage()
        Me.EALabel2 = New System.Windows.Forms.Label()
        Me.uploadAnswerButton = New System.Windows.Forms.Button()
        Me.EALabel = New System.Windows.Forms.Label()
        Me.studAnswerRTF = New System.Windows.Forms.RichTextBox()
        Me.TabReview = New System.Windows.Forms.TabPage()
        Me.reviewText = New System.Windows.Forms.TextBox()
        Me.WebView21 = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.moveLeftButton = New System.Windows.Forms.Button()
        Me.moveRightButton = New System.Windows.Forms.Button()
        Me.moveDown = New System.Windows.Forms.Button()
        Me.moveUp = New System.Windows.Forms.Button()
        Me.UpperPanel = New System.Windows.Forms.Panel()
        Me.programLabel = New System.Windows.Forms.Label()
        Me.lowerPanel = New System.Windows.Forms.Panel()
        Me.ViewMinusButton = New System.Windows.Forms.Button()
        Me.itemLabel = New System.Windows.Forms.Label()
        Me.saveAsButton = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.editPanel.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabItem.SuspendLayout()
        Me.TabIRT.SuspendLayout()
        Me.irtPanel.SuspendLayout()
        CType(Me.irtGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabScenario.SuspendLayout()
        Me.TabScenarioB.SuspendLayout()
        Me.TabOptions.SuspendLayout()
        Me.optionsPanel.SuspendLayout()
        Me.TabTemplate.SuspendLayout()
        Me.TabATypeA.SuspendLayout()
        Me.TabATypeB.SuspendLayout()
        Me.ATypeOptionsPanel.SuspendLayout()
        Me.TabRTypeA.SuspendLayout()
        Me.RtypeOptionsPanel.SuspendLayout()
        Me.TabRTypeB.SuspendLayout()
        Me.TabEssayA.SuspendLayout()
        Me.TabEssayB.SuspendLayout()
        Me.TabPicture.SuspendLayout()
        Me.TabEssayAnswer.SuspendLayout()
        Me.TabReview.SuspendLayout()
        CType(Me.WebView21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UpperPanel.SuspendLayout()
        Me.lowerPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'urlCombo
        '
        Me.urlCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.urlCombo.FormattingEnabled = True
        Me.urlCombo.Location = New System.Drawing.Point(93, 3)
        Me.urlCombo.Name = "urlCombo"
        Me.urlCombo.Size = New System.Drawing.Size(347, 23)
        Me.urlCombo.TabIndex = 1
        '
        'gotoButton
        '
        Me.gotoButton.Location = New System.Drawing.Point(7, 2)
        Me.gotoButton.Name = "gotoButton"
        Me.gotoButton.Size = New System.Drawing.Size(72, 30)
        Me.gotoButton.TabIndex = 5
        Me.gotoButton.Text = "GoTo:"
        Me.gotoButton.UseVisualStyleBackColor = True
        '
        'exitButton
        '
        Me.exitButton.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exitButton.Image = CType(resources.GetObject("exitButton.Image"), System.Drawing.Image)
        Me.exitButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.exitButton.Location = New System.Drawing.Point(950, 6)
        Me.exitButton.Name = "exitButton"
        Me.exitButton.Size = New System.Drawing.Size(70, 30)
        Me.exitButton.TabIndex = 6
        Me.exitButton.Text = "Exit"
        Me.exitButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.exitButton, "Exit and Stop the Program")
        Me.exitButton.UseVisualStyleBackColor = True
        '
        'OptionsTypeParamCombo
        '
        Me.OptionsTypeParamCombo.FormattingEnabled = True
        Me.OptionsTypeParamCombo.Location = New System.Drawing.Point(826, 5)
        Me.OptionsTypeParamCombo.Name = "OptionsTypeParamCombo"
        Me.OptionsTypeParamCombo.Size = New System.Drawing.Size(81, 25)
        Me.OptionsTypeParamCombo.TabIndex = 7
        '
        'viewPlusButton
        '
        Me.viewPlusButton.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.viewPlusButton.Image = CType(resources.GetObject("viewPlusButton.Image"), System.Drawing.Image)
        Me.viewPlusButton.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.viewPlusButton.Location = New System.Drawing.Point(426, 6)
        Me.viewPlusButton.Name = "viewPlusButton"
        Me.viewPlusButton.Size = New System.Drawing.Size(27, 23)
        Me.viewPlusButton.TabIndex = 8
        Me.viewPlusButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.viewPlusButton, "Enlarge the displayed text")
        Me.viewPlusButton.UseVisualStyleBackColor = True
        Me.viewPlusButton.Visible = False
        '
        'editPanel
        '
        Me.editPanel.BackColor = System.Drawing.Color.Blue
        Me.editPanel.Controls.Add(Me.enlargeButton)
        Me.editPanel.Controls.Add(Me.CutButton)
        Me.editPanel.Controls.Add(Me.colorButton)
        Me.editPanel.Controls.Add(Me.undoButton)
        Me.editPanel.Controls.Add(Me.resetFormatButton)
        Me.editPanel.Controls.Add(Me.PasteButton)
        Me.editPanel.Controls.Add(Me.CopyButton)
        Me.editPanel.Controls.Add(Me.clearButton)
        Me.editPanel.Controls.Add(Me.subScriptButton)
        Me.editPanel.Controls.Add(Me.superscriptButton)
        Me.editPanel.Controls.Add(Me.formatButton)
        Me.editPanel.Location = New System.Drawing.Point(600, 6)
        Me.editPanel.Name = "editPanel"
        Me.editPanel.Size = New System.Drawing.Size(344, 32)
        Me.editPanel.TabIndex = 10
        Me.editPanel.Visible = False
        '
        'enlargeButton
        '
        Me.enlargeButton.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enlargeButton.Image = CType(resources.GetObject("enlargeButton.Image"), System.Drawing.Image)
        Me.enlargeButton.Location = New System.Drawing.Point(7, 3)
        Me.enlargeButton.Name = "enlargeButton"
        Me.enlargeButton.Size = New System.Drawing.Size(25, 27)
        Me.enlargeButton.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.enlargeButton, "Format the font")
        Me.enlargeButton.UseVisualStyleBackColor = True
        '
        'CutButton
        '
        Me.CutButton.Image = CType(resources.GetObject("CutButton.Image"), System.Drawing.Image)
        Me.CutButton.Location = New System.Drawing.Point(158, 3)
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
        Me.colorButton.Text = "C"
        Me.ToolTip1.SetToolTip(Me.colorButton, "Color")
        Me.colorButton.UseVisualStyleBackColor = True
        '
        'undoButton
        '
        Me.undoButton.Image = CType(resources.GetObject("undoButton.Image"), System.Drawing.Image)
        Me.undoButton.Location = New System.Drawing.Point(279, 3)
        Me.undoButton.Name = "undoButton"
        Me.undoButton.Size = New System.Drawing.Size(25, 27)
        Me.undoButton.TabIndex = 7
        Me.undoButton.Text = "Reset"
        Me.ToolTip1.SetToolTip(Me.undoButton, "Undo the previous step")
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
        Me.ToolTip1.SetToolTip(Me.resetFormatButton, "Reset Font")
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
        'CopyButton
        '
        Me.CopyButton.Image = CType(resources.GetObject("CopyButton.Image"), System.Drawing.Image)
        Me.CopyButton.Location = New System.Drawing.Point(187, 3)
        Me.CopyButton.Name = "CopyButton"
        Me.CopyButton.Size = New System.Drawing.Size(25, 27)
        Me.CopyButton.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.CopyButton, "Copy")
        Me.CopyButton.UseVisualStyleBackColor = True
        '
        'clearButton
        '
        Me.clearButton.Image = CType(resources.GetObject("clearButton.Image"), System.Drawing.Image)
        Me.clearButton.Location = New System.Drawing.Point(127, 3)
        Me.clearButton.Name = "clearButton"
        Me.clearButton.Size = New System.Drawing.Size(25, 27)
        Me.clearButton.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.clearButton, "Clear or remove the content")
        Me.clearButton.UseVisualStyleBackColor = True
        '
        'subScriptButton
        '
        Me.subScriptButton.Image = CType(resources.GetObject("subScriptButton.Image"), System.Drawing.Image)
        Me.subScriptButton.Location = New System.Drawing.Point(97, 3)
        Me.subScriptButton.Name = "subScriptButton"
        Me.subScriptButton.Size = New System.Drawing.Size(25, 27)
        Me.subScriptButton.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.subScriptButton, "Set/reset subscript of the selected tex")
        Me.subScriptButton.UseVisualStyleBackColor = True
        '
        'superscriptButton
        '
        Me.superscriptButton.Image = CType(resources.GetObject("superscriptButton.Image"), System.Drawing.Image)
        Me.superscriptButton.Location = New System.Drawing.Point(66, 3)
        Me.superscriptButton.Name = "superscriptButton"
        Me.superscriptButton.Size = New System.Drawing.Size(25, 27)
        Me.superscriptButton.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.superscriptButton, "Set/reset superscript of selected text")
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
        Me.ToolTip1.SetToolTip(Me.formatButton, "Format the font")
        Me.formatButton.UseVisualStyleBackColor = True
        '
        'saveButton
        '
        Me.saveButton.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveButton.Location = New System.Drawing.Point(457, 5)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(60, 30)
        Me.saveButton.TabIndex = 11
        Me.saveButton.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.saveButton, "Create a new or update current item")
        Me.saveButton.UseVisualStyleBackColor = True
        Me.saveButton.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabItem)
        Me.TabControl1.Controls.Add(Me.TabIRT)
        Me.TabControl1.Controls.Add(Me.TabScenario)
        Me.TabControl1.Controls.Add(Me.TabScenarioB)
        Me.TabControl1.Controls.Add(Me.TabOptions)
        Me.TabControl1.Controls.Add(Me.TabTemplate)
        Me.TabControl1.Controls.Add(Me.TabATypeA)
        Me.TabControl1.Controls.Add(Me.TabATypeB)
        Me.TabControl1.Controls.Add(Me.TabRTypeA)
        Me.TabControl1.Controls.Add(Me.TabRTypeB)
        Me.TabControl1.Controls.Add(Me.TabEssayA)
        Me.TabControl1.Controls.Add(Me.TabEssayB)
        Me.TabControl1.Controls.Add(Me.TabPicture)
        Me.TabControl1.Controls.Add(Me.TabEssayAnswer)
        Me.TabControl1.Controls.Add(Me.TabReview)
        Me.TabControl1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(6, 37)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1014, 402)
        Me.TabControl1.TabIndex = 14
        '
        'TabItem
        '
        Me.TabItem.AutoScroll = True
        Me.TabItem.BackColor = System.Drawing.Color.Yellow
        Me.TabItem.Controls.Add(Me.itemRtf)
        Me.TabItem.Location = New System.Drawing.Point(4, 26)
        Me.TabItem.Name = "TabItem"
        Me.TabItem.Padding = New System.Windows.Forms.Padding(3)
        Me.TabItem.Size = New System.Drawing.Size(1006, 372)
        Me.TabItem.TabIndex = 0
        Me.TabItem.Text = "Item"
        '
        'itemRtf
        '
        Me.itemRtf.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemRtf.Location = New System.Drawing.Point(6, 11)
        Me.itemRtf.Name = "itemRtf"
        Me.itemRtf.ReadOnly = True
        Me.itemRtf.Size = New System.Drawing.Size(991, 355)
        Me.itemRtf.TabIndex = 1
        Me.itemRtf.Text = ""
        '
        'TabIRT
        '
        Me.TabIRT.AutoScroll = True
        Me.TabIRT.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabIRT.Controls.Add(Me.irtPanel)
        Me.TabIRT.Location = New System.Drawing.Point(4, 26)
        Me.TabIRT.Name = "TabIRT"
        Me.TabIRT.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIRT.Size = New System.Drawing.Size(1006, 372)
        Me.TabIRT.TabIndex = 1
        Me.TabIRT.Text = "IRTGraph"
        '
        'irtPanel
        '
        Me.irtPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.irtPanel.Controls.Add(Me.Label1)
        Me.irtPanel.Controls.Add(Me.recordLabel)
        Me.irtPanel.Controls.Add(Me.graphLabel3)
        Me.irtPanel.Controls.Add(Me.graphLabel2)
        Me.irtPanel.Controls.Add(Me.graphTypeLabel1)
        Me.irtPanel.Controls.Add(Me.endButton)
        Me.irtPanel.Controls.Add(Me.nextButton)
        Me.irtPanel.Controls.Add(Me.topButton)
        Me.irtPanel.Controls.Add(Me.previousButton)
        Me.irtPanel.Controls.Add(Me.itemLabel3)
        Me.irtPanel.Controls.Add(Me.itemLabel2)
        Me.irtPanel.Controls.Add(Me.itemLabel1)
        Me.irtPanel.Controls.Add(Me.irtGraph)
        Me.irtPanel.Controls.Add(Me.HeaderRtf)
        Me.irtPanel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.irtPanel.Location = New System.Drawing.Point(22, 8)
        Me.irtPanel.Name = "irtPanel"
        Me.irtPanel.Size = New System.Drawing.Size(974, 362)
        Me.irtPanel.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 19)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "X:Ability Y:Probability"
        '
        'recordLabel
        '
        Me.recordLabel.AutoSize = True
        Me.recordLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.recordLabel.ForeColor = System.Drawing.Color.Blue
        Me.recordLabel.Location = New System.Drawing.Point(8, 7)
        Me.recordLabel.Name = "recordLabel"
        Me.recordLabel.Size = New System.Drawing.Size(183, 19)
        Me.recordLabel.TabIndex = 12
        Me.recordLabel.Text = "Item Characteristic Curve"
        '
        'graphLabel3
        '
        Me.graphLabel3.AutoSize = True
        Me.graphLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.graphLabel3.ForeColor = System.Drawing.Color.Blue
        Me.graphLabel3.Location = New System.Drawing.Point(498, 215)
        Me.graphLabel3.Name = "graphLabel3"
        Me.graphLabel3.Size = New System.Drawing.Size(80, 17)
        Me.graphLabel3.TabIndex = 11
        Me.graphLabel3.Text = "Rash Model"
        '
        'graphLabel2
        '
        Me.graphLabel2.AutoSize = True
        Me.graphLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.graphLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.graphLabel2.ForeColor = System.Drawing.Color.Teal
        Me.graphLabel2.Location = New System.Drawing.Point(502, 143)
        Me.graphLabel2.Name = "graphLabel2"
        Me.graphLabel2.Size = New System.Drawing.Size(80, 17)
        Me.graphLabel2.TabIndex = 10
        Me.graphLabel2.Text = "Rash Model"
        '
        'graphTypeLabel1
        '
        Me.graphTypeLabel1.AutoSize = True
        Me.graphTypeLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.graphTypeLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.graphTypeLabel1.Location = New System.Drawing.Point(498, 71)
        Me.graphTypeLabel1.Name = "graphTypeLabel1"
        Me.graphTypeLabel1.Size = New System.Drawing.Size(80, 17)
        Me.graphTypeLabel1.TabIndex = 9
        Me.graphTypeLabel1.Text = "Rash Model"
        '
        'endButton
        '
        Me.endButton.Image = CType(resources.GetObject("endButton.Image"), System.Drawing.Image)
        Me.endButton.Location = New System.Drawing.Point(408, 7)
        Me.endButton.Name = "endButton"
        Me.endButton.Size = New System.Drawing.Size(39, 26)
        Me.endButton.TabIndex = 8
        Me.endButton.UseVisualStyleBackColor = True
        '
        'nextButton
        '
        Me.nextButton.Image = CType(resources.GetObject("nextButton.Image"), System.Drawing.Image)
        Me.nextButton.Location = New System.Drawing.Point(366, 7)
        Me.nextButton.Name = "nextButton"
        Me.nextButton.Size = New System.Drawing.Size(39, 26)
        Me.nextButton.TabIndex = 7
        Me.nextButton.UseVisualStyleBackColor = True
        '
        'topButton
        '
        Me.topButton.Image = CType(resources.GetObject("topButton.Image"), System.Drawing.Image)
        Me.topButton.Location = New System.Drawing.Point(276, 7)
        Me.topButton.Name = "topButton"
        Me.topButton.Size = New System.Drawing.Size(39, 26)
        Me.topButton.TabIndex = 6
        Me.topButton.UseVisualStyleBackColor = True
        '
        'previousButton
        '
        Me.previousButton.Image = CType(resources.GetObject("previousButton.Image"), System.Drawing.Image)
        Me.previousButton.Location = New System.Drawing.Point(321, 7)
        Me.previousButton.Name = "previousButton"
        Me.previousButton.Size = New System.Drawing.Size(39, 26)
        Me.previousButton.TabIndex = 5
        Me.previousButton.UseVisualStyleBackColor = True
        '
        'itemLabel3
        '
        Me.itemLabel3.AutoSize = True
        Me.itemLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.itemLabel3.ForeColor = System.Drawing.Color.Blue
        Me.itemLabel3.Location = New System.Drawing.Point(498, 242)
        Me.itemLabel3.Name = "itemLabel3"
        Me.itemLabel3.Size = New System.Drawing.Size(36, 17)
        Me.itemLabel3.TabIndex = 4
        Me.itemLabel3.Text = "Item"
        '
        'itemLabel2
        '
        Me.itemLabel2.AutoSize = True
        Me.itemLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.itemLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.itemLabel2.ForeColor = System.Drawing.Color.Teal
        Me.itemLabel2.Location = New System.Drawing.Point(502, 172)
        Me.itemLabel2.Name = "itemLabel2"
        Me.itemLabel2.Size = New System.Drawing.Size(36, 17)
        Me.itemLabel2.TabIndex = 3
        Me.itemLabel2.Text = "Item"
        '
        'itemLabel1
        '
        Me.itemLabel1.AutoSize = True
        Me.itemLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.itemLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.itemLabel1.Location = New System.Drawing.Point(498, 98)
        Me.itemLabel1.Name = "itemLabel1"
        Me.itemLabel1.Size = New System.Drawing.Size(36, 17)
        Me.itemLabel1.TabIndex = 2
        Me.itemLabel1.Text = "Item"
        '
        'irtGraph
        '
        Me.irtGraph.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.irtGraph.Location = New System.Drawing.Point(16, 64)
        Me.irtGraph.Name = "irtGraph"
        Me.irtGraph.Size = New System.Drawing.Size(468, 291)
        Me.irtGraph.TabIndex = 1
        Me.irtGraph.TabStop = False
        '
        'HeaderRtf
        '
        Me.HeaderRtf.Location = New System.Drawing.Point(471, 5)
        Me.HeaderRtf.Name = "hRTF"
        Me.HeaderRtf.Size = New System.Drawing.Size(91, 27)
        Me.HeaderRtf.TabIndex = 0
        Me.HeaderRtf.Text = ""
        Me.HeaderRtf.Visible = False
        '
        'TabScenario
        '
        Me.TabScenario.Controls.Add(Me.importScenario)
        Me.TabScenario.Controls.Add(Me.scenarioLabel)
        Me.TabScenario.Controls.Add(Me.bgLabel)
        Me.TabScenario.Controls.Add(Me.scenariobgRTF)
        Me.TabScenario.Controls.Add(Me.scenarioRTF)
        Me.TabScenario.Location = New System.Drawing.Point(4, 26)
        Me.TabScenario.Name = "TabScenario"
        Me.TabScenario.Size = New System.Drawing.Size(1006, 372)
        Me.TabScenario.TabIndex = 2
        Me.TabScenario.Text = "Scenario"
        Me.TabScenario.UseVisualStyleBackColor = True
        '
        'importScenario
        '
        Me.importScenario.Location = New System.Drawing.Point(458, 3)
        Me.importScenario.Name = "importScenario"
        Me.importScenario.Size = New System.Drawing.Size(91, 24)
        Me.importScenario.TabIndex = 14
        Me.importScenario.Text = "Import"
        Me.importScenario.UseVisualStyleBackColor = True
        Me.importScenario.Visible = False
        '
        'scenarioLabel
        '
        Me.scenarioLabel.AutoSize = True
        Me.scenarioLabel.BackColor = System.Drawing.Color.Transparent
        Me.scenarioLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scenarioLabel.Location = New System.Drawing.Point(13, 9)
        Me.scenarioLabel.Name = "scenarioLabel"
        Me.scenarioLabel.Size = New System.Drawing.Size(72, 19)
        Me.scenarioLabel.TabIndex = 10
        Me.scenarioLabel.Text = "Scenario:"
        '
        'bgLabel
        '
        Me.bgLabel.AutoSize = True
        Me.bgLabel.BackColor = System.Drawing.Color.Transparent
        Me.bgLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bgLabel.Location = New System.Drawing.Point(8, 250)
        Me.bgLabel.Name = "bgLabel"
        Me.bgLabel.Size = New System.Drawing.Size(103, 19)
        Me.bgLabel.TabIndex = 9
        Me.bgLabel.Text = "Back Ground:"
        '
        'scenariobgRTF
        '
        Me.scenariobgRTF.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scenariobgRTF.Location = New System.Drawing.Point(8, 280)
        Me.scenariobgRTF.Name = "scenariobgRTF"
        Me.scenariobgRTF.Size = New System.Drawing.Size(994, 87)
        Me.scenariobgRTF.TabIndex = 7
        Me.scenariobgRTF.Text = ""
        '
        'scenarioRTF
        '
        Me.scenarioRTF.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scenarioRTF.Location = New System.Drawing.Point(14, 33)
        Me.scenarioRTF.Name = "scenarioRTF"
        Me.scenarioRTF.Size = New System.Drawing.Size(988, 208)
        Me.scenarioRTF.TabIndex = 6
        Me.scenarioRTF.Text = ""
        '
        'TabScenarioB
        '
        Me.TabScenarioB.Controls.Add(Me.linkedScenarioLabel)
        Me.TabScenarioB.Controls.Add(Me.linkedScenarioRTF)
        Me.TabScenarioB.Location = New System.Drawing.Point(4, 26)
        Me.TabScenarioB.Name = "TabScenarioB"
        Me.TabScenarioB.Size = New System.Drawing.Size(1006, 372)
        Me.TabScenarioB.TabIndex = 11
        Me.TabScenarioB.Text = "ScenarioPartB"
        Me.TabScenarioB.UseVisualStyleBackColor = True
        '
        'linkedScenarioLabel
        '
        Me.linkedScenarioLabel.AutoSize = True
        Me.linkedScenarioLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkedScenarioLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.linkedScenarioLabel.Location = New System.Drawing.Point(13, 9)
        Me.linkedScenarioLabel.Name = "linkedScenarioLabel"
        Me.linkedScenarioLabel.Size = New System.Drawing.Size(150, 19)
        Me.linkedScenarioLabel.TabIndex = 24
        Me.linkedScenarioLabel.Text = "For Linked Scenario:"
        '
        'linkedScenarioRTF
        '
        Me.linkedScenarioRTF.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkedScenarioRTF.Location = New System.Drawing.Point(13, 36)
        Me.linkedScenarioRTF.Name = "linkedScenarioRTF"
        Me.linkedScenarioRTF.ReadOnly = True
        Me.linkedScenarioRTF.Size = New System.Drawing.Size(986, 324)
        Me.linkedScenarioRTF.TabIndex = 7
        Me.linkedScenarioRTF.Text = ""
        '
        'TabOptions
        '
        Me.TabOptions.Controls.Add(Me.leadInCombo)
        Me.TabOptions.Controls.Add(Me.Label10)
        Me.TabOptions.Controls.Add(Me.sortCmd)
        Me.TabOptions.Controls.Add(Me.importOptions)
        Me.TabOptions.Controls.Add(Me.Label3)
        Me.TabOptions.Controls.Add(Me.optionsQuestionLabel)
        Me.TabOptions.Controls.Add(Me.optionsbgLabel)
        Me.TabOptions.Controls.Add(Me.optionsLabel)
        Me.TabOptions.Controls.Add(Me.optionsBgrtf)
        Me.TabOptions.Controls.Add(Me.optionsQuestionrtf)
        Me.TabOptions.Controls.Add(Me.optionsPanel)
        Me.TabOptions.Controls.Add(Me.OptionsTypeParamCombo)
        Me.TabOptions.Location = New System.Drawing.Point(4, 26)
        Me.TabOptions.Name = "TabOptions"
        Me.TabOptions.Size = New System.Drawing.Size(1006, 372)
        Me.TabOptions.TabIndex = 3
        Me.TabOptions.Text = "Options"
        Me.TabOptions.UseVisualStyleBackColor = True
        '
        'leadInCombo
        '
        Me.leadInCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.leadInCombo.FormattingEnabled = True
        Me.leadInCombo.Items.AddRange(New Object() {"included", "Not included"})
        Me.leadInCombo.Location = New System.Drawing.Point(13, 293)
        Me.leadInCombo.Name = "leadInCombo"
        Me.leadInCombo.Size = New System.Drawing.Size(109, 25)
        Me.leadInCombo.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 332)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 19)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Background"
        '
        'sortCmd
        '
        Me.sortCmd.Image = CType(resources.GetObject("sortCmd.Image"), System.Drawing.Image)
        Me.sortCmd.Location = New System.Drawing.Point(671, 4)
        Me.sortCmd.Name = "sortCmd"
        Me.sortCmd.Size = New System.Drawing.Size(25, 27)
        Me.sortCmd.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.sortCmd, "Sort")
        Me.sortCmd.UseVisualStyleBackColor = True
        '
        'importOptions
        '
        Me.importOptions.Location = New System.Drawing.Point(419, 6)
        Me.importOptions.Name = "importOptions"
        Me.importOptions.Size = New System.Drawing.Size(91, 24)
        Me.importOptions.TabIndex = 15
        Me.importOptions.Text = "Import"
        Me.importOptions.UseVisualStyleBackColor = True
        Me.importOptions.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(747, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 19)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "# Options"
        '
        'optionsQuestionLabel
        '
        Me.optionsQuestionLabel.AutoSize = True
        Me.optionsQuestionLabel.BackColor = System.Drawing.Color.Transparent
        Me.optionsQuestionLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optionsQuestionLabel.Location = New System.Drawing.Point(5, 267)
        Me.optionsQuestionLabel.Name = "optionsQuestionLabel"
        Me.optionsQuestionLabel.Size = New System.Drawing.Size(128, 19)
        Me.optionsQuestionLabel.TabIndex = 12
        Me.optionsQuestionLabel.Text = "Question/ Leadin:"
        '
        'optionsbgLabel
        '
        Me.optionsbgLabel.AutoSize = True
        Me.optionsbgLabel.BackColor = System.Drawing.Color.Transparent
        Me.optionsbgLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optionsbgLabel.Location = New System.Drawing.Point(12, 404)
        Me.optionsbgLabel.Name = "optionsbgLabel"
        Me.optionsbgLabel.Size = New System.Drawing.Size(103, 19)
        Me.optionsbgLabel.TabIndex = 11
        Me.optionsbgLabel.Text = "Back Ground:"
        '
        'optionsLabel
        '
        Me.optionsLabel.AutoSize = True
        Me.optionsLabel.BackColor = System.Drawing.Color.Transparent
        Me.optionsLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optionsLabel.Location = New System.Drawing.Point(8, 8)
        Me.optionsLabel.Name = "optionsLabel"
        Me.optionsLabel.Size = New System.Drawing.Size(61, 19)
        Me.optionsLabel.TabIndex = 10
        Me.optionsLabel.Text = "Options"
        '
        'optionsBgrtf
        '
        Me.optionsBgrtf.Location = New System.Drawing.Point(140, 328)
        Me.optionsBgrtf.Name = "optionsBgrtf"
        Me.optionsBgrtf.Size = New System.Drawing.Size(851, 38)
        Me.optionsBgrtf.TabIndex = 8
        Me.optionsBgrtf.Text = ""
        '
        'optionsQuestionrtf
        '
        Me.optionsQuestionrtf.Location = New System.Drawing.Point(139, 261)
        Me.optionsQuestionrtf.Name = "optionsQuestionrtf"
        Me.optionsQuestionrtf.Size = New System.Drawing.Size(851, 61)
        Me.optionsQuestionrtf.TabIndex = 7
        Me.optionsQuestionrtf.Text = ""
        '
        'optionsPanel
        '
        Me.optionsPanel.AutoScroll = True
        Me.optionsPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.optionsPanel.Controls.Add(Me.Label2)
        Me.optionsPanel.Controls.Add(Me.OptionsLabel2)
        Me.optionsPanel.Controls.Add(Me.OptionsLabel3)
        Me.optionsPanel.Controls.Add(Me.OptionsLabel4)
        Me.optionsPanel.Controls.Add(Me.OptionsLabel5)
        Me.optionsPanel.Controls.Add(Me.OptionsLabel1)
        Me.optionsPanel.Controls.Add(Me.optionsRTF5)
        Me.optionsPanel.Controls.Add(Me.optionsRTF4)
        Me.optionsPanel.Controls.Add(Me.optionsRTF3)
        Me.optionsPanel.Controls.Add(Me.optionsRTF2)
        Me.optionsPanel.Controls.Add(Me.optionsRTF1)
        Me.optionsPanel.Controls.Add(Me.optionsIntroRTF)
        Me.optionsPanel.Location = New System.Drawing.Point(9, 30)
        Me.optionsPanel.Name = "optionsPanel"
        Me.optionsPanel.Size = New System.Drawing.Size(995, 224)
        Me.optionsPanel.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(41, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 17)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Intro."
        '
        'OptionsLabel2
        '
        Me.OptionsLabel2.AutoSize = True
        Me.OptionsLabel2.BackColor = System.Drawing.Color.Transparent
        Me.OptionsLabel2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsLabel2.Location = New System.Drawing.Point(15, 80)
        Me.OptionsLabel2.Name = "OptionsLabel2"
        Me.OptionsLabel2.Size = New System.Drawing.Size(24, 19)
        Me.OptionsLabel2.TabIndex = 26
        Me.OptionsLabel2.Text = "B."
        '
        'OptionsLabel3
        '
        Me.OptionsLabel3.AutoSize = True
        Me.OptionsLabel3.BackColor = System.Drawing.Color.Transparent
        Me.OptionsLabel3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsLabel3.Location = New System.Drawing.Point(15, 112)
        Me.OptionsLabel3.Name = "OptionsLabel3"
        Me.OptionsLabel3.Size = New System.Drawing.Size(24, 19)
        Me.OptionsLabel3.TabIndex = 25
        Me.OptionsLabel3.Text = "C."
        '
        'OptionsLabel4
        '
        Me.OptionsLabel4.AutoSize = True
        Me.OptionsLabel4.BackColor = System.Drawing.Color.Transparent
        Me.OptionsLabel4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsLabel4.Location = New System.Drawing.Point(15, 143)
        Me.OptionsLabel4.Name = "OptionsLabel4"
        Me.OptionsLabel4.Size = New System.Drawing.Size(25, 19)
        Me.OptionsLabel4.TabIndex = 24
        Me.OptionsLabel4.Text = "D."
        '
        'OptionsLabel5
        '
        Me.OptionsLabel5.AutoSize = True
        Me.OptionsLabel5.BackColor = System.Drawing.Color.Transparent
        Me.OptionsLabel5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsLabel5.Location = New System.Drawing.Point(15, 177)
        Me.OptionsLabel5.Name = "OptionsLabel5"
        Me.OptionsLabel5.Size = New System.Drawing.Size(23, 19)
        Me.OptionsLabel5.TabIndex = 23
        Me.OptionsLabel5.Text = "E."
        '
        'OptionsLabel1
        '
        Me.OptionsLabel1.AutoSize = True
        Me.OptionsLabel1.BackColor = System.Drawing.Color.Transparent
        Me.OptionsLabel1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsLabel1.Location = New System.Drawing.Point(15, 40)
        Me.OptionsLabel1.Name = "OptionsLabel1"
        Me.OptionsLabel1.Size = New System.Drawing.Size(24, 19)
        Me.OptionsLabel1.TabIndex = 22
        Me.OptionsLabel1.Text = "A."
        '
        'optionsRTF5
        '
        Me.optionsRTF5.Location = New System.Drawing.Point(53, 178)
        Me.optionsRTF5.Name = "optionsRTF5"
        Me.optionsRTF5.Size = New System.Drawing.Size(920, 35)
        Me.optionsRTF5.TabIndex = 5
        Me.optionsRTF5.Text = ""
        '
        'optionsRTF4
        '
        Me.optionsRTF4.Location = New System.Drawing.Point(52, 142)
        Me.optionsRTF4.Name = "optionsRTF4"
        Me.optionsRTF4.Size = New System.Drawing.Size(921, 34)
        Me.optionsRTF4.TabIndex = 4
        Me.optionsRTF4.Text = ""
        '
        'optionsRTF3
        '
        Me.optionsRTF3.Location = New System.Drawing.Point(52, 105)
        Me.optionsRTF3.Name = "optionsRTF3"
        Me.optionsRTF3.Size = New System.Drawing.Size(921, 34)
        Me.optionsRTF3.TabIndex = 3
        Me.optionsRTF3.Text = ""
        '
        'optionsRTF2
        '
        Me.optionsRTF2.Location = New System.Drawing.Point(54, 69)
        Me.optionsRTF2.Name = "optionsRTF2"
        Me.optionsRTF2.Size = New System.Drawing.Size(919, 34)
        Me.optionsRTF2.TabIndex = 2
        Me.optionsRTF2.Text = ""
        '
        'optionsRTF1
        '
        Me.optionsRTF1.Location = New System.Drawing.Point(54, 38)
        Me.optionsRTF1.Name = "optionsRTF1"
        Me.optionsRTF1.Size = New System.Drawing.Size(919, 34)
        Me.optionsRTF1.TabIndex = 1
        Me.optionsRTF1.Text = ""
        '
        'optionsIntroRTF
        '
        Me.optionsIntroRTF.Location = New System.Drawing.Point(104, 3)
        Me.optionsIntroRTF.Name = "optionsIntroRTF"
        Me.optionsIntroRTF.Size = New System.Drawing.Size(869, 33)
        Me.optionsIntroRTF.TabIndex = 0
        Me.optionsIntroRTF.Text = ""
        '
        'TabTemplate
        '
        Me.TabTemplate.Controls.Add(Me.importTemplateButton)
        Me.TabTemplate.Controls.Add(Me.templateBGRTF)
        Me.TabTemplate.Controls.Add(Me.templateBGLabel)
        Me.TabTemplate.Controls.Add(Me.templateRTF)
        Me.TabTemplate.Controls.Add(Me.templateLabel)
        Me.TabTemplate.Location = New System.Drawing.Point(4, 26)
        Me.TabTemplate.Name = "TabTemplate"
        Me.TabTemplate.Size = New System.Drawing.Size(1006, 372)
        Me.TabTemplate.TabIndex = 4
        Me.TabTemplate.Text = "Template"
        Me.TabTemplate.UseVisualStyleBackColor = True
        '
        'importTemplateButton
        '
        Me.importTemplateButton.Location = New System.Drawing.Point(289, 4)
        Me.importTemplateButton.Name = "importTemplateButton"
        Me.importTemplateButton.Size = New System.Drawing.Size(91, 24)
        Me.importTemplateButton.TabIndex = 13
        Me.importTemplateButton.Text = "Import"
        Me.importTemplateButton.UseVisualStyleBackColor = True
        Me.importTemplateButton.Visible = False
        '
        'templateBGRTF
        '
        Me.templateBGRTF.Location = New System.Drawing.Point(10, 301)
        Me.templateBGRTF.Name = "templateBGRTF"
        Me.templateBGRTF.Size = New System.Drawing.Size(986, 64)
        Me.templateBGRTF.TabIndex = 12
        Me.templateBGRTF.Text = ""
        '
        'templateBGLabel
        '
        Me.templateBGLabel.AutoSize = True
        Me.templateBGLabel.BackColor = System.Drawing.Color.Transparent
        Me.templateBGLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.templateBGLabel.Location = New System.Drawing.Point(13, 277)
        Me.templateBGLabel.Name = "templateBGLabel"
        Me.templateBGLabel.Size = New System.Drawing.Size(177, 19)
        Me.templateBGLabel.TabIndex = 11
        Me.templateBGLabel.Text = "Background Information:"
        '
        'templateRTF
        '
        Me.templateRTF.Location = New System.Drawing.Point(13, 45)
        Me.templateRTF.Name = "templateRTF"
        Me.templateRTF.Size = New System.Drawing.Size(986, 225)
        Me.templateRTF.TabIndex = 10
        Me.templateRTF.Text = ""
        '
        'templateLabel
        '
        Me.templateLabel.AutoSize = True
        Me.templateLabel.BackColor = System.Drawing.Color.Transparent
        Me.templateLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.templateLabel.Location = New System.Drawing.Point(7, 9)
        Me.templateLabel.Name = "templateLabel"
        Me.templateLabel.Size = New System.Drawing.Size(76, 19)
        Me.templateLabel.TabIndex = 9
        Me.templateLabel.Text = "Template:"
        '
        'TabATypeA
        '
        Me.TabATypeA.Controls.Add(Me.ATypeQuestionLabel)
        Me.TabATypeA.Controls.Add(Me.ATypeScenarioLabel)
        Me.TabATypeA.Controls.Add(Me.ATypeQuestionRTF)
        Me.TabATypeA.Controls.Add(Me.ATypeScenarioRTF)
        Me.TabATypeA.Location = New System.Drawing.Point(4, 26)
        Me.TabATypeA.Name = "TabATypeA"
        Me.TabATypeA.Size = New System.Drawing.Size(1006, 372)
        Me.TabATypeA.TabIndex = 5
        Me.TabATypeA.Text = "ATypePartA"
        Me.TabATypeA.UseVisualStyleBackColor = True
        '
        'ATypeQuestionLabel
        '
        Me.ATypeQuestionLabel.AutoSize = True
        Me.ATypeQuestionLabel.BackColor = System.Drawing.Color.Transparent
        Me.ATypeQuestionLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ATypeQuestionLabel.Location = New System.Drawing.Point(9, 209)
        Me.ATypeQuestionLabel.Name = "ATypeQuestionLabel"
        Me.ATypeQuestionLabel.Size = New System.Drawing.Size(69, 19)
        Me.ATypeQuestionLabel.TabIndex = 13
        Me.ATypeQuestionLabel.Text = "Question"
        '
        'ATypeScenarioLabel
        '
        Me.ATypeScenarioLabel.AutoSize = True
        Me.ATypeScenarioLabel.BackColor = System.Drawing.Color.Transparent
        Me.ATypeScenarioLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ATypeScenarioLabel.Location = New System.Drawing.Point(5, 10)
        Me.ATypeScenarioLabel.Name = "ATypeScenarioLabel"
        Me.ATypeScenarioLabel.Size = New System.Drawing.Size(72, 19)
        Me.ATypeScenarioLabel.TabIndex = 12
        Me.ATypeScenarioLabel.Text = "Scenario:"
        '
        'ATypeQuestionRTF
        '
        Me.ATypeQuestionRTF.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ATypeQuestionRTF.Location = New System.Drawing.Point(8, 238)
        Me.ATypeQuestionRTF.Name = "ATypeQuestionRTF"
        Me.ATypeQuestionRTF.Size = New System.Drawing.Size(987, 123)
        Me.ATypeQuestionRTF.TabIndex = 11
        Me.ATypeQuestionRTF.Text = ""
        '
        'ATypeScenarioRTF
        '
        Me.ATypeScenarioRTF.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ATypeScenarioRTF.Location = New System.Drawing.Point(7, 35)
        Me.ATypeScenarioRTF.Name = "ATypeScenarioRTF"
        Me.ATypeScenarioRTF.Size = New System.Drawing.Size(987, 160)
        Me.ATypeScenarioRTF.TabIndex = 10
        Me.ATypeScenarioRTF.Text = ""
        '
        'TabATypeB
        '
        Me.TabATypeB.Controls.Add(Me.clearAOptionsSetButton)
        Me.TabATypeB.Controls.Add(Me.AtypeSortButton)
        Me.TabATypeB.Controls.Add(Me.Label5)
        Me.TabATypeB.Controls.Add(Me.ATypeParamCombo)
        Me.TabATypeB.Controls.Add(Me.ATypeOptionsLabel)
        Me.TabATypeB.Controls.Add(Me.ATypeOptionsPanel)
        Me.TabATypeB.Controls.Add(Me.ATypeFBLabel)
        Me.TabATypeB.Controls.Add(Me.ATypeBGLabel)
        Me.TabATypeB.Controls.Add(Me.ATypeBGRTF)
        Me.TabATypeB.Controls.Add(Me.ATypeFBRTF)
        Me.TabATypeB.AutoScroll = True
        Me.TabATypeB.Location = New System.Drawing.Point(4, 26)
        Me.TabATypeB.Name = "TabATypeB"
        Me.TabATypeB.Size = New System.Drawing.Size(1006, 372)
        Me.TabATypeB.TabIndex = 6
        Me.TabATypeB.Text = "ATypePartB"
        Me.ToolTip1.SetToolTip(Me.TabATypeB, "Clear Options Set")
        Me.TabATypeB.UseVisualStyleBackColor = True
        '
        'clearAOptionsSetButton
        '
        Me.clearAOptionsSetButton.Image = CType(resources.GetObject("clearAOptionsSetButton.Image"), System.Drawing.Image)
        Me.clearAOptionsSetButton.Location = New System.Drawing.Point(700, 5)
        Me.clearAOptionsSetButton.Name = "clearAOptionsSetButton"
        Me.clearAOptionsSetButton.Size = New System.Drawing.Size(25, 27)
        Me.clearAOptionsSetButton.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.clearAOptionsSetButton, "Clear or remove the content")
        Me.clearAOptionsSetButton.UseVisualStyleBackColor = True
        '
        'AtypeSortButton
        '
        Me.AtypeSortButton.Image = CType(resources.GetObject("AtypeSortButton.Image"), System.Drawing.Image)
        Me.AtypeSortButton.Location = New System.Drawing.Point(669, 5)
        Me.AtypeSortButton.Name = "AtypeSortButton"
        Me.AtypeSortButton.Size = New System.Drawing.Size(25, 27)
        Me.AtypeSortButton.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.AtypeSortButton, "Sort")
        Me.AtypeSortButton.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(930, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 19)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Answer"
        '
        'ATypeParamCombo
        '
        Me.ATypeParamCombo.FormattingEnabled = True
        Me.ATypeParamCombo.Location = New System.Drawing.Point(433, 7)
        Me.ATypeParamCombo.Name = "ATypeParamCombo"
        Me.ATypeParamCombo.Size = New System.Drawing.Size(81, 25)
        Me.ATypeParamCombo.TabIndex = 19
        '
        'ATypeOptionsLabel
        '
        Me.ATypeOptionsLabel.AutoSize = True
        Me.ATypeOptionsLabel.BackColor = System.Drawing.Color.Transparent
        Me.ATypeOptionsLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ATypeOptionsLabel.Location = New System.Drawing.Point(9, 9)
        Me.ATypeOptionsLabel.Name = "ATypeOptionsLabel"
        Me.ATypeOptionsLabel.Size = New System.Drawing.Size(61, 19)
        Me.ATypeOptionsLabel.TabIndex = 18
        Me.ATypeOptionsLabel.Text = "Options"
        '
        'ATypeOptionsPanel
        '
        Me.ATypeOptionsPanel.AutoScroll = True
        Me.ATypeOptionsPanel.BackColor = System.Drawing.Color.Turquoise
        Me.ATypeOptionsPanel.Controls.Add(Me.ATypeAnswerList)
        Me.ATypeOptionsPanel.Controls.Add(Me.ATypeOptionsLabel2)
        Me.ATypeOptionsPanel.Controls.Add(Me.ATypeOptionsLabel1)
        Me.ATypeOptionsPanel.Controls.Add(Me.ATypeOptionsRTF2)
        Me.ATypeOptionsPanel.Controls.Add(Me.ATypeOptionsRTF1)
        Me.ATypeOptionsPanel.Controls.Add(Me.ATypeOptionsIntroRTF)
        Me.ATypeOptionsPanel.Location = New System.Drawing.Point(7, 37)
        Me.ATypeOptionsPanel.Name = "ATypeOptionsPanel"
        Me.ATypeOptionsPanel.Size = New System.Drawing.Size(1000, 221)
        Me.ATypeOptionsPanel.TabIndex = 17
        '
        'ATypeAnswerList
        '
        Me.ATypeAnswerList.FormattingEnabled = True
        Me.ATypeAnswerList.Location = New System.Drawing.Point(941, 7)
        Me.ATypeAnswerList.Name = "ATypeAnswerList"
        Me.ATypeAnswerList.Size = New System.Drawing.Size(35, 208)
        Me.ATypeAnswerList.TabIndex = 22
        '
        'ATypeOptionsLabel2
        '
        Me.ATypeOptionsLabel2.AutoSize = True
        Me.ATypeOptionsLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ATypeOptionsLabel2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ATypeOptionsLabel2.Location = New System.Drawing.Point(10, 84)
        Me.ATypeOptionsLabel2.Name = "ATypeOptionsLabel2"
        Me.ATypeOptionsLabel2.Size = New System.Drawing.Size(24, 19)
        Me.ATypeOptionsLabel2.TabIndex = 21
        Me.ATypeOptionsLabel2.Text = "B."
        '
        'ATypeOptionsLabel1
        '
        Me.ATypeOptionsLabel1.AutoSize = True
        Me.ATypeOptionsLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ATypeOptionsLabel1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ATypeOptionsLabel1.Location = New System.Drawing.Point(10, 44)
        Me.ATypeOptionsLabel1.Name = "ATypeOptionsLabel1"
        Me.ATypeOptionsLabel1.Size = New System.Drawing.Size(24, 19)
        Me.ATypeOptionsLabel1.TabIndex = 17
        Me.ATypeOptionsLabel1.Text = "A."
        '
        'ATypeOptionsRTF2
        '
        Me.ATypeOptionsRTF2.Location = New System.Drawing.Point(42, 70)
        Me.ATypeOptionsRTF2.Name = "ATypeOptionsRTF2"
        Me.ATypeOptionsRTF2.Size = New System.Drawing.Size(895, 34)
        Me.ATypeOptionsRTF2.TabIndex = 2
        Me.ATypeOptionsRTF2.Text = ""
        '
        'ATypeOptionsRTF1
        '
        Me.ATypeOptionsRTF1.Location = New System.Drawing.Point(42, 39)
        Me.ATypeOptionsRTF1.Name = "ATypeOptionsRTF1"
        Me.ATypeOptionsRTF1.Size = New System.Drawing.Size(895, 34)
        Me.ATypeOptionsRTF1.TabIndex = 1
        Me.ATypeOptionsRTF1.Text = ""
        '
        'ATypeOptionsIntroRTF
        '
        Me.ATypeOptionsIntroRTF.Location = New System.Drawing.Point(92, 4)
        Me.ATypeOptionsIntroRTF.Name = "ATypeOptionsIntroRTF"
        Me.ATypeOptionsIntroRTF.Size = New System.Drawing.Size(845, 33)
        Me.ATypeOptionsIntroRTF.TabIndex = 0
        Me.ATypeOptionsIntroRTF.Text = ""
        '
        'ATypeFBLabel
        '
        Me.ATypeFBLabel.AutoSize = True
        Me.ATypeFBLabel.BackColor = System.Drawing.Color.Transparent
        Me.ATypeFBLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ATypeFBLabel.Location = New System.Drawing.Point(13, 268)
        Me.ATypeFBLabel.Name = "ATypeFBLabel"
        Me.ATypeFBLabel.Size = New System.Drawing.Size(74, 19)
        Me.ATypeFBLabel.TabIndex = 16
        Me.ATypeFBLabel.Text = "Feedback"
        '
        'ATypeBGLabel
        '
        Me.ATypeBGLabel.AutoSize = True
        Me.ATypeBGLabel.BackColor = System.Drawing.Color.Transparent
        Me.ATypeBGLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ATypeBGLabel.Location = New System.Drawing.Point(0, 395)
        Me.ATypeBGLabel.Name = "ATypeBGLabel"
        Me.ATypeBGLabel.Size = New System.Drawing.Size(103, 19)
        Me.ATypeBGLabel.TabIndex = 15
        Me.ATypeBGLabel.Text = "Back Ground:"
        '
        'ATypeBGRTF
        '
        Me.ATypeBGRTF.Location = New System.Drawing.Point(109, 400)
        Me.ATypeBGRTF.Name = "ATypeBGRTF"
        Me.ATypeBGRTF.Size = New System.Drawing.Size(880, 42)
        Me.ATypeBGRTF.TabIndex = 14
        Me.ATypeBGRTF.Text = ""
        '
        'ATypeFBRTF
        '
        Me.ATypeFBRTF.Location = New System.Drawing.Point(109, 263)
        Me.ATypeFBRTF.Name = "ATypeFBRTF"
        Me.ATypeFBRTF.Size = New System.Drawing.Size(880, 96)
        Me.ATypeFBRTF.TabIndex = 13
        Me.ATypeFBRTF.Text = ""
        '
        'TabRTypeA
        '
        Me.TabRTypeA.Controls.Add(Me.clearROptionsSetButton)
        Me.TabRTypeA.Controls.Add(Me.RtypeSortButton)
        Me.TabRTypeA.Controls.Add(Me.Label4)
        Me.TabRTypeA.Controls.Add(Me.RTypeParamCombo)
        Me.TabRTypeA.Controls.Add(Me.RTypeOptionsLabel)
        Me.TabRTypeA.Controls.Add(Me.RtypeOptionsPanel)
        Me.TabRTypeA.Controls.Add(Me.RTypeQuestionLabel)
        Me.TabRTypeA.Controls.Add(Me.RTypeQuestionRTF)
        Me.TabRTypeA.Location = New System.Drawing.Point(4, 26)
        Me.TabRTypeA.Name = "TabRTypeA"
        Me.TabRTypeA.Size = New System.Drawing.Size(1006, 372)
        Me.TabRTypeA.TabIndex = 7
        Me.TabRTypeA.Text = "RTypePartA"
        Me.TabRTypeA.UseVisualStyleBackColor = True
        '
        'clearROptionsSetButton
        '
        Me.clearROptionsSetButton.Image = CType(resources.GetObject("clearROptionsSetButton.Image"), System.Drawing.Image)
        Me.clearROptionsSetButton.Location = New System.Drawing.Point(717, 7)
        Me.clearROptionsSetButton.Name = "clearROptionsSetButton"
        Me.clearROptionsSetButton.Size = New System.Drawing.Size(25, 27)
        Me.clearROptionsSetButton.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.clearROptionsSetButton, "Clear or remove the content")
        Me.clearROptionsSetButton.UseVisualStyleBackColor = True
        '
        'RtypeSortButton
        '
        Me.RtypeSortButton.Image = CType(resources.GetObject("RtypeSortButton.Image"), System.Drawing.Image)
        Me.RtypeSortButton.Location = New System.Drawing.Point(667, 7)
        Me.RtypeSortButton.Name = "RtypeSortButton"
        Me.RtypeSortButton.Size = New System.Drawing.Size(25, 27)
        Me.RtypeSortButton.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.RtypeSortButton, "Sort")
        Me.RtypeSortButton.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(928, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 19)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Answer"
        '
        'RTypeParamCombo
        '
        Me.RTypeParamCombo.FormattingEnabled = True
        Me.RTypeParamCombo.Location = New System.Drawing.Point(455, 9)
        Me.RTypeParamCombo.Name = "RTypeParamCombo"
        Me.RTypeParamCombo.Size = New System.Drawing.Size(81, 25)
        Me.RTypeParamCombo.TabIndex = 23
        '
        'RTypeOptionsLabel
        '
        Me.RTypeOptionsLabel.AutoSize = True
        Me.RTypeOptionsLabel.BackColor = System.Drawing.Color.Transparent
        Me.RTypeOptionsLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTypeOptionsLabel.Location = New System.Drawing.Point(7, 7)
        Me.RTypeOptionsLabel.Name = "RTypeOptionsLabel"
        Me.RTypeOptionsLabel.Size = New System.Drawing.Size(61, 19)
        Me.RTypeOptionsLabel.TabIndex = 22
        Me.RTypeOptionsLabel.Text = "Options"
        '
        'RtypeOptionsPanel
        '
        Me.RtypeOptionsPanel.AutoScroll = True
        Me.RtypeOptionsPanel.BackColor = System.Drawing.Color.PaleTurquoise
        Me.RtypeOptionsPanel.Controls.Add(Me.RtypeAnswerList)
        Me.RtypeOptionsPanel.Controls.Add(Me.RTypeOptionsLabel2)
        Me.RtypeOptionsPanel.Controls.Add(Me.RTypeOptionsLabel3)
        Me.RtypeOptionsPanel.Controls.Add(Me.RTypeOptionsLabel4)
        Me.RtypeOptionsPanel.Controls.Add(Me.RTypeOptionsLabel5)
        Me.RtypeOptionsPanel.Controls.Add(Me.RTypeOptionsLabel1)
        Me.RtypeOptionsPanel.Controls.Add(Me.RTypeOptionsRTF5)
        Me.RtypeOptionsPanel.Controls.Add(Me.RTypeOptionsRTF4)
        Me.RtypeOptionsPanel.Controls.Add(Me.RTypeOptionsRTF3)
        Me.RtypeOptionsPanel.Controls.Add(Me.RTypeOptionsRTF2)
        Me.RtypeOptionsPanel.Controls.Add(Me.RTypeOptionsRTF1)
        Me.RtypeOptionsPanel.Controls.Add(Me.RTypeOptionsIntroRTF)
        Me.RtypeOptionsPanel.Location = New System.Drawing.Point(7, 42)
        Me.RtypeOptionsPanel.Name = "RtypeOptionsPanel"
        Me.RtypeOptionsPanel.Size = New System.Drawing.Size(1000, 227)
        Me.RtypeOptionsPanel.TabIndex = 21
        '
        'RtypeAnswerList
        '
        Me.RtypeAnswerList.FormattingEnabled = True
        Me.RtypeAnswerList.Location = New System.Drawing.Point(938, 9)
        Me.RtypeAnswerList.Name = "RtypeAnswerList"
        Me.RtypeAnswerList.Size = New System.Drawing.Size(35, 208)
        Me.RtypeAnswerList.TabIndex = 32
        '
        'RTypeOptionsLabel2
        '
        Me.RTypeOptionsLabel2.AutoSize = True
        Me.RTypeOptionsLabel2.BackColor = System.Drawing.Color.Transparent
        Me.RTypeOptionsLabel2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTypeOptionsLabel2.Location = New System.Drawing.Point(9, 80)
        Me.RTypeOptionsLabel2.Name = "RTypeOptionsLabel2"
        Me.RTypeOptionsLabel2.Size = New System.Drawing.Size(24, 19)
        Me.RTypeOptionsLabel2.TabIndex = 31
        Me.RTypeOptionsLabel2.Text = "B."
        '
        'RTypeOptionsLabel3
        '
        Me.RTypeOptionsLabel3.AutoSize = True
        Me.RTypeOptionsLabel3.BackColor = System.Drawing.Color.Transparent
        Me.RTypeOptionsLabel3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTypeOptionsLabel3.Location = New System.Drawing.Point(9, 114)
        Me.RTypeOptionsLabel3.Name = "RTypeOptionsLabel3"
        Me.RTypeOptionsLabel3.Size = New System.Drawing.Size(24, 19)
        Me.RTypeOptionsLabel3.TabIndex = 30
        Me.RTypeOptionsLabel3.Text = "C."
        '
        'RTypeOptionsLabel4
        '
        Me.RTypeOptionsLabel4.AutoSize = True
        Me.RTypeOptionsLabel4.BackColor = System.Drawing.Color.Transparent
        Me.RTypeOptionsLabel4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTypeOptionsLabel4.Location = New System.Drawing.Point(9, 150)
        Me.RTypeOptionsLabel4.Name = "RTypeOptionsLabel4"
        Me.RTypeOptionsLabel4.Size = New System.Drawing.Size(25, 19)
        Me.RTypeOptionsLabel4.TabIndex = 29
        Me.RTypeOptionsLabel4.Text = "D."
        '
        'RTypeOptionsLabel5
        '
        Me.RTypeOptionsLabel5.AutoSize = True
        Me.RTypeOptionsLabel5.BackColor = System.Drawing.Color.Transparent
        Me.RTypeOptionsLabel5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTypeOptionsLabel5.Location = New System.Drawing.Point(10, 184)
        Me.RTypeOptionsLabel5.Name = "RTypeOptionsLabel5"
        Me.RTypeOptionsLabel5.Size = New System.Drawing.Size(23, 19)
        Me.RTypeOptionsLabel5.TabIndex = 28
        Me.RTypeOptionsLabel5.Text = "E."
        '
        'RTypeOptionsLabel1
        '
        Me.RTypeOptionsLabel1.AutoSize = True
        Me.RTypeOptionsLabel1.BackColor = System.Drawing.Color.Transparent
        Me.RTypeOptionsLabel1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTypeOptionsLabel1.Location = New System.Drawing.Point(9, 46)
        Me.RTypeOptionsLabel1.Name = "RTypeOptionsLabel1"
        Me.RTypeOptionsLabel1.Size = New System.Drawing.Size(24, 19)
        Me.RTypeOptionsLabel1.TabIndex = 27
        Me.RTypeOptionsLabel1.Text = "A."
        '
        'RTypeOptionsRTF5
        '
        Me.RTypeOptionsRTF5.Location = New System.Drawing.Point(35, 182)
        Me.RTypeOptionsRTF5.Name = "RTypeOptionsRTF5"
        Me.RTypeOptionsRTF5.Size = New System.Drawing.Size(899, 35)
        Me.RTypeOptionsRTF5.TabIndex = 5
        Me.RTypeOptionsRTF5.Text = ""
        '
        'RTypeOptionsRTF4
        '
        Me.RTypeOptionsRTF4.Location = New System.Drawing.Point(34, 146)
        Me.RTypeOptionsRTF4.Name = "RTypeOptionsRTF4"
        Me.RTypeOptionsRTF4.Size = New System.Drawing.Size(900, 34)
        Me.RTypeOptionsRTF4.TabIndex = 4
        Me.RTypeOptionsRTF4.Text = ""
        '
        'RTypeOptionsRTF3
        '
        Me.RTypeOptionsRTF3.Location = New System.Drawing.Point(34, 109)
        Me.RTypeOptionsRTF3.Name = "RTypeOptionsRTF3"
        Me.RTypeOptionsRTF3.Size = New System.Drawing.Size(900, 34)
        Me.RTypeOptionsRTF3.TabIndex = 3
        Me.RTypeOptionsRTF3.Text = ""
        '
        'RTypeOptionsRTF2
        '
        Me.RTypeOptionsRTF2.Location = New System.Drawing.Point(36, 73)
        Me.RTypeOptionsRTF2.Name = "RTypeOptionsRTF2"
        Me.RTypeOptionsRTF2.Size = New System.Drawing.Size(898, 34)
        Me.RTypeOptionsRTF2.TabIndex = 2
        Me.RTypeOptionsRTF2.Text = ""
        '
        'RTypeOptionsRTF1
        '
        Me.RTypeOptionsRTF1.Location = New System.Drawing.Point(36, 42)
        Me.RTypeOptionsRTF1.Name = "RTypeOptionsRTF1"
        Me.RTypeOptionsRTF1.Size = New System.Drawing.Size(898, 34)
        Me.RTypeOptionsRTF1.TabIndex = 1
        Me.RTypeOptionsRTF1.Text = ""
        '
        'RTypeOptionsIntroRTF
        '
        Me.RTypeOptionsIntroRTF.Location = New System.Drawing.Point(86, 7)
        Me.RTypeOptionsIntroRTF.Name = "RTypeOptionsIntroRTF"
        Me.RTypeOptionsIntroRTF.Size = New System.Drawing.Size(848, 33)
        Me.RTypeOptionsIntroRTF.TabIndex = 0
        Me.RTypeOptionsIntroRTF.Text = ""
        '
        'RTypeQuestionLabel
        '
        Me.RTypeQuestionLabel.AutoSize = True
        Me.RTypeQuestionLabel.BackColor = System.Drawing.Color.Transparent
        Me.RTypeQuestionLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTypeQuestionLabel.Location = New System.Drawing.Point(10, 281)
        Me.RTypeQuestionLabel.Name = "RTypeQuestionLabel"
        Me.RTypeQuestionLabel.Size = New System.Drawing.Size(74, 19)
        Me.RTypeQuestionLabel.TabIndex = 20
        Me.RTypeQuestionLabel.Text = "Question:"
        '
        'RTypeQuestionRTF
        '
        Me.RTypeQuestionRTF.Location = New System.Drawing.Point(92, 275)
        Me.RTypeQuestionRTF.Name = "RTypeQuestionRTF"
        Me.RTypeQuestionRTF.Size = New System.Drawing.Size(895, 93)
        Me.RTypeQuestionRTF.TabIndex = 19
        Me.RTypeQuestionRTF.Text = ""
        '
        'TabRTypeB
        '
        Me.TabRTypeB.Controls.Add(Me.RTypeScenarioLabel)
        Me.TabRTypeB.Controls.Add(Me.RTypeScenarioRTF)
        Me.TabRTypeB.Controls.Add(Me.RTypeFBLabel)
        Me.TabRTypeB.Controls.Add(Me.RTypeBGLabel)
        Me.TabRTypeB.Controls.Add(Me.RTypeBGRTF)
        Me.TabRTypeB.Controls.Add(Me.RTypeFBRTF)
        Me.TabRTypeB.Location = New System.Drawing.Point(4, 26)
        Me.TabRTypeB.Name = "TabRTypeB"
        Me.TabRTypeB.Size = New System.Drawing.Size(1006, 372)
        Me.TabRTypeB.TabIndex = 8
        Me.TabRTypeB.Text = "RTypePartB"
        Me.TabRTypeB.UseVisualStyleBackColor = True
        '
        'RTypeScenarioLabel
        '
        Me.RTypeScenarioLabel.AutoSize = True
        Me.RTypeScenarioLabel.BackColor = System.Drawing.Color.Transparent
        Me.RTypeScenarioLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTypeScenarioLabel.Location = New System.Drawing.Point(6, 10)
        Me.RTypeScenarioLabel.Name = "RTypeScenarioLabel"
        Me.RTypeScenarioLabel.Size = New System.Drawing.Size(72, 19)
        Me.RTypeScenarioLabel.TabIndex = 18
        Me.RTypeScenarioLabel.Text = "Scenario:"
        '
        'RTypeScenarioRTF
        '
        Me.RTypeScenarioRTF.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTypeScenarioRTF.Location = New System.Drawing.Point(9, 32)
        Me.RTypeScenarioRTF.Name = "RTypeScenarioRTF"
        Me.RTypeScenarioRTF.Size = New System.Drawing.Size(978, 183)
        Me.RTypeScenarioRTF.TabIndex = 17
        Me.RTypeScenarioRTF.Text = ""
        '
        'RTypeFBLabel
        '
        Me.RTypeFBLabel.AutoSize = True
        Me.RTypeFBLabel.BackColor = System.Drawing.Color.Transparent
        Me.RTypeFBLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTypeFBLabel.Location = New System.Drawing.Point(17, 221)
        Me.RTypeFBLabel.Name = "RTypeFBLabel"
        Me.RTypeFBLabel.Size = New System.Drawing.Size(74, 19)
        Me.RTypeFBLabel.TabIndex = 16
        Me.RTypeFBLabel.Text = "Feedback"
        '
        'RTypeBGLabel
        '
        Me.RTypeBGLabel.AutoSize = True
        Me.RTypeBGLabel.BackColor = System.Drawing.Color.Transparent
        Me.RTypeBGLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTypeBGLabel.Location = New System.Drawing.Point(7, 291)
        Me.RTypeBGLabel.Name = "RTypeBGLabel"
        Me.RTypeBGLabel.Size = New System.Drawing.Size(103, 19)
        Me.RTypeBGLabel.TabIndex = 15
        Me.RTypeBGLabel.Text = "Back Ground:"
        '
        'RTypeBGRTF
        '
        Me.RTypeBGRTF.Location = New System.Drawing.Point(116, 306)
        Me.RTypeBGRTF.Name = "RTypeBGRTF"
        Me.RTypeBGRTF.Size = New System.Drawing.Size(871, 57)
        Me.RTypeBGRTF.TabIndex = 14
        Me.RTypeBGRTF.Text = ""
        '
        'RTypeFBRTF
        '
        Me.RTypeFBRTF.Location = New System.Drawing.Point(116, 221)
        Me.RTypeFBRTF.Name = "RTypeFBRTF"
        Me.RTypeFBRTF.Size = New System.Drawing.Size(871, 79)
        Me.RTypeFBRTF.TabIndex = 13
        Me.RTypeFBRTF.Text = ""
        '
        'TabEssayA
        '
        Me.TabEssayA.BackColor = System.Drawing.Color.Transparent
        Me.TabEssayA.Controls.Add(Me.EssayQuestionLabel)
        Me.TabEssayA.Controls.Add(Me.EssayScenarioLabel)
        Me.TabEssayA.Controls.Add(Me.Label24)
        Me.TabEssayA.Controls.Add(Me.Label9)
        Me.TabEssayA.Controls.Add(Me.EssayScenarioRTF)
        Me.TabEssayA.Controls.Add(Me.Label18)
        Me.TabEssayA.Controls.Add(Me.EssayQuestionRTF)
        Me.TabEssayA.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.TabEssayA.Location = New System.Drawing.Point(4, 26)
        Me.TabEssayA.Name = "TabEssayA"
        Me.TabEssayA.Size = New System.Drawing.Size(1006, 372)
        Me.TabEssayA.TabIndex = 9
        Me.TabEssayA.Text = "EssayPartA"
        '
        'EssayQuestionLabel
        '
        Me.EssayQuestionLabel.AutoSize = True
        Me.EssayQuestionLabel.BackColor = System.Drawing.Color.White
        Me.EssayQuestionLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EssayQuestionLabel.ForeColor = System.Drawing.Color.Black
        Me.EssayQuestionLabel.Location = New System.Drawing.Point(14, 235)
        Me.EssayQuestionLabel.Name = "EssayQuestionLabel"
        Me.EssayQuestionLabel.Size = New System.Drawing.Size(74, 19)
        Me.EssayQuestionLabel.TabIndex = 33
        Me.EssayQuestionLabel.Text = "Question:"
        '
        'EssayScenarioLabel
        '
        Me.EssayScenarioLabel.AutoSize = True
        Me.EssayScenarioLabel.BackColor = System.Drawing.Color.White
        Me.EssayScenarioLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EssayScenarioLabel.ForeColor = System.Drawing.Color.Black
        Me.EssayScenarioLabel.Location = New System.Drawing.Point(5, 4)
        Me.EssayScenarioLabel.Name = "EssayScenarioLabel"
        Me.EssayScenarioLabel.Size = New System.Drawing.Size(72, 19)
        Me.EssayScenarioLabel.TabIndex = 32
        Me.EssayScenarioLabel.Text = "Scenario:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(12, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 19)
        Me.Label24.TabIndex = 30
        Me.Label24.Text = "Answer:"
        Me.Label24.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 19)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Scenario:"
        Me.Label9.Visible = False
        '
        'EssayScenarioRTF
        '
        Me.EssayScenarioRTF.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EssayScenarioRTF.Location = New System.Drawing.Point(6, 26)
        Me.EssayScenarioRTF.Name = "EssayScenarioRTF"
        Me.EssayScenarioRTF.Size = New System.Drawing.Size(987, 200)
        Me.EssayScenarioRTF.TabIndex = 21
        Me.EssayScenarioRTF.Text = ""
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(15, 207)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(0, 19)
        Me.Label18.TabIndex = 20
        Me.Label18.Visible = False
        '
        'EssayQuestionRTF
        '
        Me.EssayQuestionRTF.Location = New System.Drawing.Point(3, 264)
        Me.EssayQuestionRTF.Name = "EssayQuestionRTF"
        Me.EssayQuestionRTF.Size = New System.Drawing.Size(987, 100)
        Me.EssayQuestionRTF.TabIndex = 19
        Me.EssayQuestionRTF.Text = ""
        '
        'TabEssayB
        '
        Me.TabEssayB.BackColor = System.Drawing.Color.Gainsboro
        Me.TabEssayB.Controls.Add(Me.EssayFBLabel)
        Me.TabEssayB.Controls.Add(Me.EssayFBRTF)
        Me.TabEssayB.Controls.Add(Me.EssayBGLabel)
        Me.TabEssayB.Controls.Add(Me.EssayAnswerLabel)
        Me.TabEssayB.Controls.Add(Me.EssayAnswerRTF)
        Me.TabEssayB.Controls.Add(Me.EssayBGRTF)
        Me.TabEssayB.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabEssayB.Location = New System.Drawing.Point(4, 26)
        Me.TabEssayB.Name = "TabEssayB"
        Me.TabEssayB.Size = New System.Drawing.Size(1006, 372)
        Me.TabEssayB.TabIndex = 10
        Me.TabEssayB.Text = "EssayPartB"
        '
        'EssayFBLabel
        '
        Me.EssayFBLabel.AutoSize = True
        Me.EssayFBLabel.BackColor = System.Drawing.Color.Transparent
        Me.EssayFBLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EssayFBLabel.Location = New System.Drawing.Point(13, 202)
        Me.EssayFBLabel.Name = "EssayFBLabel"
        Me.EssayFBLabel.Size = New System.Drawing.Size(74, 19)
        Me.EssayFBLabel.TabIndex = 29
        Me.EssayFBLabel.Text = "Feedback"
        '
        'EssayFBRTF
        '
        Me.EssayFBRTF.Location = New System.Drawing.Point(10, 224)
        Me.EssayFBRTF.Name = "EssayFBRTF"
        Me.EssayFBRTF.Size = New System.Drawing.Size(989, 59)
        Me.EssayFBRTF.TabIndex = 28
        Me.EssayFBRTF.Text = ""
        '
        'EssayBGLabel
        '
        Me.EssayBGLabel.AutoSize = True
        Me.EssayBGLabel.BackColor = System.Drawing.Color.Transparent
        Me.EssayBGLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EssayBGLabel.Location = New System.Drawing.Point(13, 290)
        Me.EssayBGLabel.Name = "EssayBGLabel"
        Me.EssayBGLabel.Size = New System.Drawing.Size(95, 19)
        Me.EssayBGLabel.TabIndex = 27
        Me.EssayBGLabel.Text = "Background:"
        '
        'EssayAnswerLabel
        '
        Me.EssayAnswerLabel.AutoSize = True
        Me.EssayAnswerLabel.BackColor = System.Drawing.Color.Transparent
        Me.EssayAnswerLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EssayAnswerLabel.Location = New System.Drawing.Point(10, 10)
        Me.EssayAnswerLabel.Name = "EssayAnswerLabel"
        Me.EssayAnswerLabel.Size = New System.Drawing.Size(64, 19)
        Me.EssayAnswerLabel.TabIndex = 26
        Me.EssayAnswerLabel.Text = "Answer:"
        '
        'EssayAnswerRTF
        '
        Me.EssayAnswerRTF.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EssayAnswerRTF.Location = New System.Drawing.Point(13, 35)
        Me.EssayAnswerRTF.Name = "EssayAnswerRTF"
        Me.EssayAnswerRTF.Size = New System.Drawing.Size(987, 163)
        Me.EssayAnswerRTF.TabIndex = 25
        Me.EssayAnswerRTF.Text = ""
        '
        'EssayBGRTF
        '
        Me.EssayBGRTF.Location = New System.Drawing.Point(11, 315)
        Me.EssayBGRTF.Name = "EssayBGRTF"
        Me.EssayBGRTF.Size = New System.Drawing.Size(989, 54)
        Me.EssayBGRTF.TabIndex = 24
        Me.EssayBGRTF.Text = ""
        '
        'TabPicture
        '
        Me.TabPicture.BackColor = System.Drawing.Color.Silver
        Me.TabPicture.Controls.Add(Me.uploadButton)
        Me.TabPicture.Controls.Add(Me.Label6)
        Me.TabPicture.Controls.Add(Me.removePicButton)
        Me.TabPicture.Controls.Add(Me.pictureRTF)
        Me.TabPicture.Location = New System.Drawing.Point(4, 26)
        Me.TabPicture.Name = "TabPicture"
        Me.TabPicture.Size = New System.Drawing.Size(1006, 372)
        Me.TabPicture.TabIndex = 12
        Me.TabPicture.Text = "Picture"
        '
        'uploadButton
        '
        Me.uploadButton.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uploadButton.ForeColor = System.Drawing.Color.Blue
        Me.uploadButton.Location = New System.Drawing.Point(398, 324)
        Me.uploadButton.Name = "uploadButton"
        Me.uploadButton.Size = New System.Drawing.Size(152, 30)
        Me.uploadButton.TabIndex = 27
        Me.uploadButton.Text = "Upload Picture"
        Me.uploadButton.UseVisualStyleBackColor = True
        Me.uploadButton.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(7, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(547, 192)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'removePicButton
        '
        Me.removePicButton.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.removePicButton.ForeColor = System.Drawing.Color.Blue
        Me.removePicButton.Location = New System.Drawing.Point(470, 275)
        Me.removePicButton.Name = "removePicButton"
        Me.removePicButton.Size = New System.Drawing.Size(74, 30)
        Me.removePicButton.TabIndex = 24
        Me.removePicButton.Text = "Clear"
        Me.removePicButton.UseVisualStyleBackColor = True
        '
        'pictureRTF
        '
        Me.pictureRTF.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pictureRTF.Location = New System.Drawing.Point(575, 6)
        Me.pictureRTF.Name = "pictureRTF"
        Me.pictureRTF.Size = New System.Drawing.Size(270, 360)
        Me.pictureRTF.TabIndex = 7
        Me.pictureRTF.Text = ""
        '
        'TabEssayAnswer
        '
        Me.TabEssayAnswer.Controls.Add(Me.EALabel2)
        Me.TabEssayAnswer.Controls.Add(Me.uploadAnswerButton)
        Me.TabEssayAnswer.Controls.Add(Me.EALabel)
        Me.TabEssayAnswer.Controls.Add(Me.studAnswerRTF)
        Me.TabEssayAnswer.Location = New System.Drawing.Point(4, 26)
        Me.TabEssayAnswer.Name = "TabEssayAnswer"
        Me.TabEssayAnswer.Size = New System.Drawing.Size(1006, 372)
        Me.TabEssayAnswer.TabIndex = 13
        Me.TabEssayAnswer.Text = "EssayAnswer"
        Me.TabEssayAnswer.UseVisualStyleBackColor = True
        '
        'EALabel2
        '
        Me.EALabel2.AutoSize = True
        Me.EALabel2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EALabel2.ForeColor = System.Drawing.Color.Black
        Me.EALabel2.Location = New System.Drawing.Point(478, 10)
        Me.EALabel2.Name = "EALabel2"
        Me.EALabel2.Size = New System.Drawing.Size(300, 19)
        Me.EALabel2.TabIndex = 27
        Me.EALabel2.Text = "After answered, click 'Upload' then 'Submit'"
        '
        'uploadAnswerButton
        '
        Me.uploadAnswerButton.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uploadAnswerButton.ForeColor = System.Drawing.Color.Blue
        Me.uploadAnswerButton.Location = New System.Drawing.Point(320, 4)
        Me.uploadAnswerButton.Name = "uploadAnswerButton"
        Me.uploadAnswerButton.Size = New System.Drawing.Size(129, 30)
        Me.uploadAnswerButton.TabIndex = 26
        Me.uploadAnswerButton.Text = "Upload"
        Me.ToolTip1.SetToolTip(Me.uploadAnswerButton, "Save the current item as a new item")
        Me.uploadAnswerButton.UseVisualStyleBackColor = True
        '
        'EALabel
        '
        Me.EALabel.AutoSize = True
        Me.EALabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EALabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.EALabel.Location = New System.Drawing.Point(12, 10)
        Me.EALabel.Name = "EALabel"
        Me.EALabel.Size = New System.Drawing.Size(199, 19)
        Me.EALabel.TabIndex = 25
        Me.EALabel.Text = "Answer For Essay Question:"
        '
        'studAnswerRTF
        '
        Me.studAnswerRTF.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.studAnswerRTF.Location = New System.Drawing.Point(4, 35)
        Me.studAnswerRTF.Name = "studAnswerRTF"
        Me.studAnswerRTF.Size = New System.Drawing.Size(988, 326)
        Me.studAnswerRTF.TabIndex = 2
        Me.studAnswerRTF.Text = ""
        '
        'TabReview
        '
        Me.TabReview.Controls.Add(Me.reviewText)
        Me.TabReview.Location = New System.Drawing.Point(4, 26)
        Me.TabReview.Name = "TabReview"
        Me.TabReview.Size = New System.Drawing.Size(1006, 372)
        Me.TabReview.TabIndex = 14
        Me.TabReview.Text = "Review Answered"
        Me.TabReview.UseVisualStyleBackColor = True
        '
        'reviewText
        '
        Me.reviewText.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.reviewText.Location = New System.Drawing.Point(6, 11)
        Me.reviewText.Multiline = True
        Me.reviewText.Name = "reviewText"
        Me.reviewText.ReadOnly = True
        Me.reviewText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.reviewText.Size = New System.Drawing.Size(985, 358)
        Me.reviewText.TabIndex = 0
        '
        'WebView21
        '
        Me.WebView21.AllowExternalDrop = True
        Me.WebView21.BackColor = System.Drawing.SystemColors.Control
        Me.WebView21.CreationProperties = Nothing
        Me.WebView21.DefaultBackgroundColor = System.Drawing.Color.White
        Me.WebView21.Location = New System.Drawing.Point(0, 34)
        Me.WebView21.Name = "WebView21"
        Me.WebView21.Size = New System.Drawing.Size(1013, 218)
        Me.WebView21.TabIndex = 5
        Me.WebView21.TabStop = False
        Me.WebView21.ZoomFactor = 1.0R
        '
        'moveLeftButton
        '
        Me.moveLeftButton.Image = CType(resources.GetObject("moveLeftButton.Image"), System.Drawing.Image)
        Me.moveLeftButton.Location = New System.Drawing.Point(520, 5)
        Me.moveLeftButton.Name = "moveLeftButton"
        Me.moveLeftButton.Size = New System.Drawing.Size(33, 23)
        Me.moveLeftButton.TabIndex = 18
        Me.moveLeftButton.UseVisualStyleBackColor = True
        '
        'moveRightButton
        '
        Me.moveRightButton.Image = CType(resources.GetObject("moveRightButton.Image"), System.Drawing.Image)
        Me.moveRightButton.Location = New System.Drawing.Point(555, 5)
        Me.moveRightButton.Name = "moveRightButton"
        Me.moveRightButton.Size = New System.Drawing.Size(33, 23)
        Me.moveRightButton.TabIndex = 17
        Me.moveRightButton.UseVisualStyleBackColor = True
        '
        'moveDown
        '
        Me.moveDown.Image = CType(resources.GetObject("moveDown.Image"), System.Drawing.Image)
        Me.moveDown.Location = New System.Drawing.Point(445, 5)
        Me.moveDown.Name = "moveDown"
        Me.moveDown.Size = New System.Drawing.Size(33, 23)
        Me.moveDown.TabIndex = 19
        Me.moveDown.UseVisualStyleBackColor = True
        '
        'moveUp
        '
        Me.moveUp.Image = CType(resources.GetObject("moveUp.Image"), System.Drawing.Image)
        Me.moveUp.Location = New System.Drawing.Point(481, 5)
        Me.moveUp.Name = "moveUp"
        Me.moveUp.Size = New System.Drawing.Size(33, 23)
        Me.moveUp.TabIndex = 20
        Me.moveUp.UseVisualStyleBackColor = True
        '
        'UpperPanel
        '
        Me.UpperPanel.Controls.Add(Me.programLabel)
        Me.UpperPanel.Controls.Add(Me.moveDown)
        Me.UpperPanel.Controls.Add(Me.moveUp)
        Me.UpperPanel.Controls.Add(Me.WebView21)
        Me.UpperPanel.Controls.Add(Me.urlCombo)
        Me.UpperPanel.Controls.Add(Me.moveLeftButton)
        Me.UpperPanel.Controls.Add(Me.gotoButton)
        Me.UpperPanel.Controls.Add(Me.moveRightButton)
        Me.UpperPanel.Location = New System.Drawing.Point(7, 7)
        Me.UpperPanel.Name = "UpperPanel"
        Me.UpperPanel.Size = New System.Drawing.Size(1026, 259)
        Me.UpperPanel.TabIndex = 20
        '
        'programLabel
        '
        Me.programLabel.AutoSize = True
        Me.programLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.programLabel.Location = New System.Drawing.Point(751, 7)
        Me.programLabel.Name = "programLabel"
        Me.programLabel.Size = New System.Drawing.Size(61, 17)
        Me.programLabel.TabIndex = 21
        Me.programLabel.Text = "Program"
        '
        'lowerPanel
        '
        Me.lowerPanel.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.lowerPanel.Controls.Add(Me.ViewMinusButton)
        Me.lowerPanel.Controls.Add(Me.itemLabel)
        Me.lowerPanel.Controls.Add(Me.saveAsButton)
        Me.lowerPanel.Controls.Add(Me.viewPlusButton)
        Me.lowerPanel.Controls.Add(Me.TabControl1)
        Me.lowerPanel.Controls.Add(Me.editPanel)
        Me.lowerPanel.Controls.Add(Me.exitButton)
        Me.lowerPanel.Controls.Add(Me.saveButton)
        Me.lowerPanel.Location = New System.Drawing.Point(0, 265)
        Me.lowerPanel.Name = "lowerPanel"
        Me.lowerPanel.Size = New System.Drawing.Size(1030, 449)
        Me.lowerPanel.TabIndex = 21
        '
        'ViewMinusButton
        '
        Me.ViewMinusButton.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewMinusButton.Image = CType(resources.GetObject("ViewMinusButton.Image"), System.Drawing.Image)
        Me.ViewMinusButton.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ViewMinusButton.Location = New System.Drawing.Point(393, 6)
        Me.ViewMinusButton.Name = "ViewMinusButton"
        Me.ViewMinusButton.Size = New System.Drawing.Size(30, 23)
        Me.ViewMinusButton.TabIndex = 24
        Me.ViewMinusButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.ViewMinusButton, "Reduce the font size of the displayed text")
        Me.ViewMinusButton.UseVisualStyleBackColor = True
        Me.ViewMinusButton.Visible = False
        '
        'itemLabel
        '
        Me.itemLabel.AutoSize = True
        Me.itemLabel.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.itemLabel.Location = New System.Drawing.Point(5, 9)
        Me.itemLabel.Name = "itemLabel"
        Me.itemLabel.Size = New System.Drawing.Size(67, 19)
        Me.itemLabel.TabIndex = 23
        Me.itemLabel.Text = "Item ID:"
        '
        'saveAsButton
        '
        Me.saveAsButton.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveAsButton.ForeColor = System.Drawing.Color.Blue
        Me.saveAsButton.Location = New System.Drawing.Point(522, 5)
        Me.saveAsButton.Name = "saveAsButton"
        Me.saveAsButton.Size = New System.Drawing.Size(74, 30)
        Me.saveAsButton.TabIndex = 22
        Me.saveAsButton.Text = "SaveAs"
        Me.ToolTip1.SetToolTip(Me.saveAsButton, "Save the current item as a new item")
        Me.saveAsButton.UseVisualStyleBackColor = True
        Me.saveAsButton.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(1034, 716)
        Me.Controls.Add(Me.lowerPanel)
        Me.Controls.Add(Me.UpperPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VelneTro"
        Me.editPanel.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabItem.ResumeLayout(False)
        Me.TabIRT.ResumeLayout(False)
        Me.irtPanel.ResumeLayout(False)
        Me.irtPanel.PerformLayout()
        CType(Me.irtGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabScenario.ResumeLayout(False)
        Me.TabScenario.PerformLayout()
        Me.TabScenarioB.ResumeLayout(False)
        Me.TabScenarioB.PerformLayout()
        Me.TabOptions.ResumeLayout(False)
        Me.TabOptions.PerformLayout()
        Me.optionsPanel.ResumeLayout(False)
        Me.optionsPanel.PerformLayout()
        Me.TabTemplate.ResumeLayout(False)
        Me.TabTemplate.PerformLayout()
        Me.TabATypeA.ResumeLayout(False)
        Me.TabATypeA.PerformLayout()
        Me.TabATypeB.ResumeLayout(False)
        Me.TabATypeB.PerformLayout()
        Me.ATypeOptionsPanel.ResumeLayout(False)
        Me.ATypeOptionsPanel.PerformLayout()
        Me.TabRTypeA.ResumeLayout(False)
        Me.TabRTypeA.PerformLayout()
        Me.RtypeOptionsPanel.ResumeLayout(False)
        Me.RtypeOptionsPanel.PerformLayout()
        Me.TabRTypeB.ResumeLayout(False)
        Me.TabRTypeB.PerformLayout()
        Me.TabEssayA.ResumeLayout(False)
        Me.TabEssayA.PerformLayout()
        Me.TabEssayB.ResumeLayout(False)
        Me.TabEssayB.PerformLayout()
        Me.TabPicture.ResumeLayout(False)
        Me.TabPicture.PerformLayout()
        Me.TabEssayAnswer.ResumeLayout(False)
        Me.TabEssayAnswer.PerformLayout()
        Me.TabReview.ResumeLayout(False)
        Me.TabReview.PerformLayout()
        CType(Me.WebView21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UpperPanel.ResumeLayout(False)
        Me.UpperPanel.PerformLayout()
        Me.lowerPanel.ResumeLayout(False)
        Me.lowerPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents urlCombo As ComboBox
    Friend WithEvents gotoButton As Button
    Friend WithEvents exitButton As Button
    Friend WithEvents OptionsTypeParamCombo As ComboBox
    Friend WithEvents viewPlusButton As Button
    Friend WithEvents editPanel As Panel
    Friend WithEvents saveButton As Button
    Friend WithEvents resetFormatButton As Button
    Friend WithEvents PasteButton As Button
    Friend WithEvents CopyButton As Button
    Friend WithEvents clearButton As Button
    Friend WithEvents subScriptButton As Button
    Friend WithEvents superscriptButton As Button
    Friend WithEvents formatButton As Button
    Friend WithEvents CutButton As Button
    Friend WithEvents colorButton As Button
    Friend WithEvents undoButton As Button
    Friend WithEvents FontDialog1 As FontDialog
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabItem As TabPage
    Friend WithEvents TabIRT As TabPage
    Friend WithEvents WebView21 As Microsoft.Web.WebView2.WinForms.WebView2
    Friend WithEvents moveLeftButton As Button
    Friend WithEvents moveRightButton As Button
    Friend WithEvents UpperPanel As Panel
    Friend WithEvents lowerPanel As Panel
    Friend WithEvents moveDown As Button
    Friend WithEvents moveUp As Button
    Friend WithEvents irtPanel As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents recordLabel As Label
    Friend WithEvents graphLabel3 As Label
    Friend WithEvents graphLabel2 As Label
    Friend WithEvents graphTypeLabel1 As Label
    Friend WithEvents endButton As Button
    Friend WithEvents nextButton As Button
    Friend WithEvents topButton As Button
    Friend WithEvents previousButton As Button
    Friend WithEvents itemLabel3 As Label
    Friend WithEvents itemLabel2 As Label
    Friend WithEvents itemLabel1 As Label
    Friend WithEvents irtGraph As PictureBox
    Friend WithEvents HeaderRtf As RichTextBox
    Friend WithEvents saveAsButton As Button
    Friend WithEvents programLabel As Label
    Friend WithEvents TabScenario As TabPage
    Friend WithEvents bgLabel As Label
    Friend WithEvents scenariobgRTF As RichTextBox
    Friend WithEvents scenarioRTF As RichTextBox
    Friend WithEvents TabOptions As TabPage
    Friend WithEvents optionsPanel As Panel
    Friend WithEvents optionsRTF4 As RichTextBox
    Friend WithEvents optionsRTF3 As RichTextBox
    Friend WithEvents optionsRTF2 As RichTextBox
    Friend WithEvents optionsRTF1 As RichTextBox
    Friend WithEvents optionsIntroRTF As RichTextBox
    Friend WithEvents TabTemplate As TabPage
    Friend WithEvents TabATypeA As TabPage
    Friend WithEvents optionsRTF5 As RichTextBox
    Friend WithEvents optionsQuestionrtf As RichTextBox
    Friend WithEvents templateLabel As Label
    Friend WithEvents ATypeQuestionLabel As Label
    Friend WithEvents ATypeScenarioLabel As Label
    Friend WithEvents ATypeQuestionRTF As RichTextBox
    Friend WithEvents ATypeScenarioRTF As RichTextBox
    Friend WithEvents optionsQuestionLabel As Label
    Friend WithEvents optionsbgLabel As Label
    Friend WithEvents optionsLabel As Label
    Friend WithEvents optionsBgrtf As RichTextBox
    Friend WithEvents templateBGRTF As RichTextBox
    Friend WithEvents templateBGLabel As Label
    Friend WithEvents templateRTF As RichTextBox
    Friend WithEvents TabATypeB As TabPage
    Friend WithEvents ATypeOptionsLabel As Label
    Friend WithEvents ATypeOptionsPanel As Panel
    Friend WithEvents ATypeOptionsRTF2 As RichTextBox
    Friend WithEvents ATypeOptionsRTF1 As RichTextBox
    Friend WithEvents ATypeOptionsIntroRTF As RichTextBox
    Friend WithEvents ATypeFBLabel As Label
    Friend WithEvents ATypeBGLabel As Label
    Friend WithEvents ATypeBGRTF As RichTextBox
    Friend WithEvents ATypeFBRTF As RichTextBox
    Friend WithEvents TabRTypeA As TabPage
    Friend WithEvents RTypeOptionsLabel As Label
    Friend WithEvents RtypeOptionsPanel As Panel
    Friend WithEvents RTypeOptionsRTF5 As RichTextBox
    Friend WithEvents RTypeOptionsRTF4 As RichTextBox
    Friend WithEvents RTypeOptionsRTF3 As RichTextBox
    Friend WithEvents RTypeOptionsRTF2 As RichTextBox
    Friend WithEvents RTypeOptionsRTF1 As RichTextBox
    Friend WithEvents RTypeOptionsIntroRTF As RichTextBox
    Friend WithEvents RTypeQuestionLabel As Label
    Friend WithEvents RTypeQuestionRTF As RichTextBox
    Friend WithEvents TabRTypeB As TabPage
    Friend WithEvents RTypeScenarioLabel As Label
    Friend WithEvents RTypeScenarioRTF As RichTextBox
    Friend WithEvents RTypeFBLabel As Label
    Friend WithEvents RTypeBGLabel As Label
    Friend WithEvents RTypeBGRTF As RichTextBox
    Friend WithEvents RTypeFBRTF As RichTextBox
    Friend WithEvents TabEssayA As TabPage
    Friend WithEvents TabEssayB As TabPage
    Friend WithEvents itemRtf As RichTextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents EssayScenarioRTF As RichTextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents EssayQuestionRTF As RichTextBox
    Friend WithEvents EssayBGLabel As Label
    Friend WithEvents EssayAnswerLabel As Label
    Friend WithEvents EssayAnswerRTF As RichTextBox
    Friend WithEvents EssayBGRTF As RichTextBox
    Friend WithEvents EssayFBLabel As Label
    Friend WithEvents EssayFBRTF As RichTextBox
    Friend WithEvents EssayQuestionLabel As Label
    Friend WithEvents EssayScenarioLabel As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents ATypeOptionsLabel2 As Label
    Friend WithEvents ATypeOptionsLabel1 As Label
    Friend WithEvents OptionsLabel2 As Label
    Friend WithEvents OptionsLabel3 As Label
    Friend WithEvents OptionsLabel4 As Label
    Friend WithEvents OptionsLabel5 As Label
    Friend WithEvents OptionsLabel1 As Label
    Friend WithEvents RTypeOptionsLabel2 As Label
    Friend WithEvents RTypeOptionsLabel3 As Label
End Class
