<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class adminForm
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
        Label1 = New Label()
        urlsText = New TextBox()
        Label2 = New Label()
        fontSizeText = New TextBox()
        Label3 = New Label()
        fontNameText = New TextBox()
        Label4 = New Label()
        loginPWText = New TextBox()
        Label5 = New Label()
        adminPasswordText = New TextBox()
        Label6 = New Label()
        licenseText = New TextBox()
        saveButton = New Button()
        exitButton = New Button()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Times New Roman", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label1.ForeColor = Color.Blue
        Label1.Location = New Point(20, 15)
        Label1.Name = "Label1"
        Label1.Text = "URLs (one a line):"
        ' 
        ' urlsText
        ' 
        urlsText.Location = New Point(160, 15)
        urlsText.Name = "urlsText"
        urlsText.Multiline = True
        urlsText.ScrollBars = ScrollBars.Vertical
        urlsText.Size = New Size(420, 120)
        urlsText.TabIndex = 0
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Times New Roman", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label2.ForeColor = Color.Blue
        Label2.Location = New Point(20, 147)
        Label2.Name = "Label2"
        Label2.Text = "Font size:"
        ' 
        ' fontSizeText
        ' 
        fontSizeText.Location = New Point(160, 147)
        fontSizeText.Name = "fontSizeText"
        fontSizeText.Size = New Size(420, 23)
        fontSizeText.TabIndex = 1
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Times New Roman", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label3.ForeColor = Color.Blue
        Label3.Location = New Point(20, 182)
        Label3.Name = "Label3"
        Label3.Text = "Font name:"
        ' 
        ' fontNameText
        ' 
        fontNameText.Location = New Point(160, 182)
        fontNameText.Name = "fontNameText"
        fontNameText.Size = New Size(420, 23)
        fontNameText.TabIndex = 2
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Font("Times New Roman", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label4.ForeColor = Color.Blue
        Label4.Location = New Point(20, 217)
        Label4.Name = "Label4"
        Label4.Text = "Login password:"
        ' 
        ' loginPWText
        ' 
        loginPWText.Location = New Point(160, 217)
        loginPWText.Name = "loginPWText"
        loginPWText.Size = New Size(420, 23)
        loginPWText.TabIndex = 3
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("Times New Roman", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label5.ForeColor = Color.Blue
        Label5.Location = New Point(20, 252)
        Label5.Name = "Label5"
        Label5.Text = "Admin password:"
        ' 
        ' adminPasswordText
        ' 
        adminPasswordText.Location = New Point(160, 252)
        adminPasswordText.Name = "adminPasswordText"
        adminPasswordText.Size = New Size(420, 23)
        adminPasswordText.TabIndex = 4
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Font = New Font("Times New Roman", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label6.ForeColor = Color.Blue
        Label6.Location = New Point(20, 287)
        Label6.Name = "Label6"
        Label6.Text = "License:"
        ' 
        ' licenseText
        ' 
        licenseText.Location = New Point(160, 287)
        licenseText.Name = "licenseText"
        licenseText.Size = New Size(420, 23)
        licenseText.TabIndex = 5
        ' 
        ' saveButton
        ' 
        saveButton.Font = New Font("Times New Roman", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        saveButton.ForeColor = Color.Blue
        saveButton.Location = New Point(360, 322)
        saveButton.Name = "saveButton"
        saveButton.Size = New Size(111, 26)
        saveButton.TabIndex = 6
        saveButton.Text = "Save"
        saveButton.UseVisualStyleBackColor = True
        ' 
        ' exitButton
        ' 
        exitButton.Font = New Font("Times New Roman", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        exitButton.ForeColor = Color.Blue
        exitButton.Location = New Point(470, 322)
        exitButton.Name = "exitButton"
        exitButton.Size = New Size(111, 26)
        exitButton.TabIndex = 7
        exitButton.Text = "Exit"
        exitButton.UseVisualStyleBackColor = True
        ' 
        ' adminForm
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(610, 367)
        Controls.Add(Label1)
        Controls.Add(urlsText)
        Controls.Add(Label2)
        Controls.Add(fontSizeText)
        Controls.Add(Label3)
        Controls.Add(fontNameText)
        Controls.Add(Label4)
        Controls.Add(loginPWText)
        Controls.Add(Label5)
        Controls.Add(adminPasswordText)
        Controls.Add(Label6)
        Controls.Add(licenseText)
        Controls.Add(saveButton)
        Controls.Add(exitButton)
        Name = "adminForm"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Admin settings"
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents urlsText As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents fontSizeText As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents fontNameText As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents loginPWText As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents adminPasswordText As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents licenseText As TextBox
    Friend WithEvents saveButton As Button
    Friend WithEvents exitButton As Button
End Class
