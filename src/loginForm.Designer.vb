<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class loginForm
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
    Friend WithEvents adminPasswordText As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents loginButton As Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(loginForm))
        adminPasswordText = New TextBox()
        Label2 = New Label()
        loginButton = New Button()
        PictureBox1 = New PictureBox()
        Label3 = New Label()
        Label4 = New Label()
        exitButton = New Button()
        adminLoginButton = New Button()
        Label1 = New Label()
        loginPWText = New TextBox()
        Label5 = New Label()
        Label6 = New Label()
        message = New Label()
        hintButton = New Button()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' adminPasswordText
        ' 
        adminPasswordText.Location = New Point(257, 334)
        adminPasswordText.Name = "adminPasswordText"
        adminPasswordText.PasswordChar = "*"c
        adminPasswordText.Size = New Size(226, 23)
        adminPasswordText.TabIndex = 3
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Times New Roman", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label2.ForeColor = Color.Blue
        Label2.Location = New Point(90, 335)
        Label2.Name = "Label2"
        Label2.Size = New Size(153, 22)
        Label2.TabIndex = 3
        Label2.Text = "Admin Password:"
        ' 
        ' loginButton
        ' 
        loginButton.Font = New Font("Times New Roman", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        loginButton.ForeColor = Color.Blue
        loginButton.Location = New Point(521, 251)
        loginButton.Name = "loginButton"
        loginButton.Size = New Size(111, 26)
        loginButton.TabIndex = 2
        loginButton.Text = "Enter"
        loginButton.UseVisualStyleBackColor = True
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
        PictureBox1.Location = New Point(295, 17)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(129, 125)
        PictureBox1.TabIndex = 6
        PictureBox1.TabStop = False
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Times New Roman", 14.25F, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point, CByte(0))
        Label3.ForeColor = Color.Blue
        Label3.Location = New Point(224, 175)
        Label3.Name = "Label3"
        Label3.Size = New Size(315, 22)
        Label3.TabIndex = 7
        Label3.Text = "WelnoTo-VelneTro Application"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Font("Times New Roman", 11.25F, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point, CByte(0))
        Label4.ForeColor = Color.Blue
        Label4.Location = New Point(208, 212)
        Label4.Name = "Label4"
        Label4.Size = New Size(397, 18)
        Label4.TabIndex = 8
        Label4.Text = "Works in conjunction with WelnoTo-TalmeRen (internet version)"
        ' 
        ' exitButton
        ' 
        exitButton.Font = New Font("Times New Roman", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        exitButton.ForeColor = Color.Blue
        exitButton.Location = New Point(521, 408)
        exitButton.Name = "exitButton"
        exitButton.Size = New Size(111, 26)
        exitButton.TabIndex = 6
        exitButton.Text = "Exit"
        exitButton.UseVisualStyleBackColor = True
        ' 
        ' adminLoginButton
        ' 
        adminLoginButton.Font = New Font("Times New Roman", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        adminLoginButton.ForeColor = Color.Blue
        adminLoginButton.Location = New Point(521, 334)
        adminLoginButton.Name = "adminLoginButton"
        adminLoginButton.Size = New Size(111, 26)
        adminLoginButton.TabIndex = 4
        adminLoginButton.Text = "Enter"
        adminLoginButton.UseVisualStyleBackColor = True
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Times New Roman", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label1.ForeColor = Color.Blue
        Label1.Location = New Point(90, 251)
        Label1.Name = "Label1"
        Label1.Size = New Size(147, 22)
        Label1.TabIndex = 11
        Label1.Text = "Login Password:"
        ' 
        ' loginPWText
        ' 
        loginPWText.Location = New Point(257, 253)
        loginPWText.Name = "loginPWText"
        loginPWText.PasswordChar = "*"c
        loginPWText.Size = New Size(226, 23)
        loginPWText.TabIndex = 1
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("Times New Roman", 11.25F, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point, CByte(0))
        Label5.ForeColor = Color.Blue
        Label5.Location = New Point(13, 453)
        Label5.Name = "Label5"
        Label5.Size = New Size(219, 18)
        Label5.TabIndex = 13
        Label5.Text = "WelnoTo.com 23, Jan., 2026 V.1"
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Font = New Font("Times New Roman", 9F, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point, CByte(0))
        Label6.ForeColor = Color.Blue
        Label6.Location = New Point(109, 438)
        Label6.Name = "Label6"
        Label6.Size = New Size(23, 15)
        Label6.TabIndex = 14
        Label6.Text = "(R)"
        ' 
        ' message
        ' 
        message.AutoSize = True
        message.Font = New Font("Times New Roman", 11.25F, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point, CByte(0))
        message.ForeColor = Color.FromArgb(CByte(0), CByte(64), CByte(64))
        message.Location = New Point(9, 404)
        message.Name = "message"
        message.Size = New Size(68, 18)
        message.TabIndex = 15
        message.Text = "Message:"
        ' 
        ' hintButton
        ' 
        hintButton.Font = New Font("Times New Roman", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        hintButton.ForeColor = Color.Blue
        hintButton.Location = New Point(257, 363)
        hintButton.Name = "hintButton"
        hintButton.Size = New Size(111, 26)
        hintButton.TabIndex = 5
        hintButton.Text = "Hint"
        hintButton.UseVisualStyleBackColor = True
        ' 
        ' loginForm
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(747, 485)
        Controls.Add(hintButton)
        Controls.Add(message)
        Controls.Add(Label6)
        Controls.Add(Label5)
        Controls.Add(adminLoginButton)
        Controls.Add(Label1)
        Controls.Add(loginPWText)
        Controls.Add(exitButton)
        Controls.Add(Label4)
        Controls.Add(Label3)
        Controls.Add(PictureBox1)
        Controls.Add(loginButton)
        Controls.Add(Label2)
        Controls.Add(adminPasswordText)
        Name = "loginForm"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Admin."
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents exitButton As Button
    Friend WithEvents adminLoginButton As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents loginPWText As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents message As Label
    Friend WithEvents hintButton As Button
End Class
