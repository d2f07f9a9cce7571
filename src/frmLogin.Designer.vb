<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSignIn = New System.Windows.Forms.Button()
        Me.ckRemember1 = New System.Windows.Forms.CheckBox()
        Me.btnTestCon = New System.Windows.Forms.Button()
        Me.ckServer = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgEye1 = New System.Windows.Forms.PictureBox()
        Me.txtPass1 = New System.Windows.Forms.TextBox()
        Me.txtPass2 = New System.Windows.Forms.TextBox()
        Me.imgEye2 = New System.Windows.Forms.PictureBox()
        Me.txtNewUser = New System.Windows.Forms.TextBox()
        Me.btnChangePass = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtName1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtName2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.ckRemember2 = New System.Windows.Forms.CheckBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblForgot2 = New System.Windows.Forms.Label()
        Me.lblForgot1 = New System.Windows.Forms.Label()
        Me.ssVersion = New System.Windows.Forms.Label()
        CType(Me.imgEye1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEye2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtUser
        '
        Me.txtUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser.Location = New System.Drawing.Point(96, 218)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(250, 24)
        Me.txtUser.TabIndex = 0
        '
        'txtPass
        '
        Me.txtPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPass.Location = New System.Drawing.Point(96, 265)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(249, 24)
        Me.txtPass.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtPass, "Case Sensitive")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(90, 154)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 32)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Sign In"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(93, 198)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "User Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(92, 245)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Password"
        '
        'btnSignIn
        '
        Me.btnSignIn.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnSignIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSignIn.ForeColor = System.Drawing.Color.White
        Me.btnSignIn.Location = New System.Drawing.Point(95, 354)
        Me.btnSignIn.Name = "btnSignIn"
        Me.btnSignIn.Size = New System.Drawing.Size(250, 43)
        Me.btnSignIn.TabIndex = 2
        Me.btnSignIn.Text = "Sign In"
        Me.btnSignIn.UseVisualStyleBackColor = False
        '
        'ckRemember1
        '
        Me.ckRemember1.AutoSize = True
        Me.ckRemember1.Checked = True
        Me.ckRemember1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckRemember1.ForeColor = System.Drawing.Color.White
        Me.ckRemember1.Location = New System.Drawing.Point(96, 295)
        Me.ckRemember1.Name = "ckRemember1"
        Me.ckRemember1.Size = New System.Drawing.Size(174, 21)
        Me.ckRemember1.TabIndex = 23
        Me.ckRemember1.Text = "Remember User Name"
        Me.ckRemember1.UseMnemonic = False
        Me.ckRemember1.UseVisualStyleBackColor = True
        '
        'btnTestCon
        '
        Me.btnTestCon.BackColor = System.Drawing.Color.Gray
        Me.btnTestCon.Location = New System.Drawing.Point(198, 406)
        Me.btnTestCon.Name = "btnTestCon"
        Me.btnTestCon.Size = New System.Drawing.Size(147, 26)
        Me.btnTestCon.TabIndex = 25
        Me.btnTestCon.TabStop = False
        Me.btnTestCon.Text = "test connection"
        Me.btnTestCon.UseVisualStyleBackColor = False
        '
        'ckServer
        '
        Me.ckServer.AutoSize = True
        Me.ckServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckServer.Location = New System.Drawing.Point(98, 438)
        Me.ckServer.Name = "ckServer"
        Me.ckServer.Size = New System.Drawing.Size(217, 21)
        Me.ckServer.TabIndex = 24
        Me.ckServer.TabStop = False
        Me.ckServer.Text = "Login to Dev Environment"
        Me.ckServer.UseVisualStyleBackColor = True
        '
        'imgEye1
        '
        Me.imgEye1.Image = CType(resources.GetObject("imgEye1.Image"), System.Drawing.Image)
        Me.imgEye1.Location = New System.Drawing.Point(351, 265)
        Me.imgEye1.Name = "imgEye1"
        Me.imgEye1.Size = New System.Drawing.Size(24, 24)
        Me.imgEye1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEye1.TabIndex = 28
        Me.imgEye1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgEye1, "Hide / Show Password")
        '
        'txtPass1
        '
        Me.txtPass1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPass1.Location = New System.Drawing.Point(609, 332)
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass1.Size = New System.Drawing.Size(250, 24)
        Me.txtPass1.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtPass1, "Case Sensitive" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Must be between 4 & 12 characters" &
        Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "No Spaces")
        Me.txtPass1.Visible = False
        '
        'txtPass2
        '
        Me.txtPass2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPass2.Location = New System.Drawing.Point(609, 380)
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass2.Size = New System.Drawing.Size(250, 24)
        Me.txtPass2.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtPass2, "Case Sensitive")
        Me.txtPass2.Visible = False
        '
        'imgEye2
        '
        Me.imgEye2.Image = CType(resources.GetObject("imgEye2.Image"), System.Drawing.Image)
        Me.imgEye2.Location = New System.Drawing.Point(865, 332)
        Me.imgEye2.Name = "imgEye2"
        Me.imgEye2.Size = New System.Drawing.Size(24, 24)
        Me.imgEye2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEye2.TabIndex = 45
        Me.imgEye2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgEye2, "Hide / Show Password")
        Me.imgEye2.Visible = False
        '
        'txtNewUser
        '
        Me.txtNewUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewUser.Location = New System.Drawing.Point(609, 238)
        Me.txtNewUser.Name = "txtNewUser"
        Me.txtNewUser.Size = New System.Drawing.Size(250, 24)
        Me.txtNewUser.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtNewUser, "Must be between 4 & 12 characters" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "No Spaces")
        Me.txtNewUser.Visible = False
        '
        'btnChangePass
        '
        Me.btnChangePass.BackColor = System.Drawing.Color.Gray
        Me.btnChangePass.Location = New System.Drawing.Point(266, 322)
        Me.btnChangePass.Name = "btnChangePass"
        Me.btnChangePass.Size = New System.Drawing.Size(79, 26)
        Me.btnChangePass.TabIndex = 47
        Me.btnChangePass.TabStop = False
        Me.btnChangePass.Text = "Change"
        Me.ToolTip1.SetToolTip(Me.btnChangePass, "Change Password")
        Me.btnChangePass.UseVisualStyleBackColor = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.Gray
        Me.btnUpdate.Location = New System.Drawing.Point(95, 406)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(79, 26)
        Me.btnUpdate.TabIndex = 51
        Me.btnUpdate.TabStop = False
        Me.btnUpdate.Text = "update"
        Me.ToolTip1.SetToolTip(Me.btnUpdate, "Force Update")
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(603, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 32)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Register"
        Me.Label4.Visible = False
        '
        'txtName1
        '
        Me.txtName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName1.Location = New System.Drawing.Point(609, 97)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(250, 24)
        Me.txtName1.TabIndex = 3
        Me.txtName1.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(609, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 17)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "First Name"
        Me.Label5.Visible = False
        '
        'txtName2
        '
        Me.txtName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName2.Location = New System.Drawing.Point(609, 144)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(250, 24)
        Me.txtName2.TabIndex = 4
        Me.txtName2.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(609, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 17)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Last Name"
        Me.Label6.Visible = False
        '
        'txtCompany
        '
        Me.txtCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(609, 191)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(250, 24)
        Me.txtCompany.TabIndex = 5
        Me.txtCompany.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(609, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 17)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Company / Organization"
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(609, 218)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 17)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "User Name"
        Me.Label8.Visible = False
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(609, 285)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(250, 24)
        Me.txtEmail.TabIndex = 7
        Me.txtEmail.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(609, 265)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 17)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "Email"
        Me.Label9.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(609, 312)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 17)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "Password"
        Me.Label10.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(609, 360)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 17)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "Retype Password"
        Me.Label11.Visible = False
        '
        'btnRegister
        '
        Me.btnRegister.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnRegister.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegister.ForeColor = System.Drawing.Color.White
        Me.btnRegister.Location = New System.Drawing.Point(609, 422)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(250, 43)
        Me.btnRegister.TabIndex = 10
        Me.btnRegister.Text = "Register"
        Me.btnRegister.UseVisualStyleBackColor = False
        Me.btnRegister.Visible = False
        '
        'ckRemember2
        '
        Me.ckRemember2.AutoSize = True
        Me.ckRemember2.Checked = True
        Me.ckRemember2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckRemember2.ForeColor = System.Drawing.Color.White
        Me.ckRemember2.Location = New System.Drawing.Point(96, 322)
        Me.ckRemember2.Name = "ckRemember2"
        Me.ckRemember2.Size = New System.Drawing.Size(164, 21)
        Me.ckRemember2.TabIndex = 46
        Me.ckRemember2.Text = "Remember Password"
        Me.ckRemember2.UseMnemonic = False
        Me.ckRemember2.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = CType(resources.GetObject("PictureBox2.InitialImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(98, 22)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(247, 129)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 48
        Me.PictureBox2.TabStop = False
        '
        'lblForgot2
        '
        Me.lblForgot2.AutoSize = True
        Me.lblForgot2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForgot2.ForeColor = System.Drawing.Color.DarkGray
        Me.lblForgot2.Location = New System.Drawing.Point(59, 472)
        Me.lblForgot2.Name = "lblForgot2"
        Me.lblForgot2.Size = New System.Drawing.Size(146, 18)
        Me.lblForgot2.TabIndex = 49
        Me.lblForgot2.Text = "Forgot User Name"
        '
        'lblForgot1
        '
        Me.lblForgot1.AutoSize = True
        Me.lblForgot1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForgot1.ForeColor = System.Drawing.Color.DarkGray
        Me.lblForgot1.Location = New System.Drawing.Point(240, 472)
        Me.lblForgot1.Name = "lblForgot1"
        Me.lblForgot1.Size = New System.Drawing.Size(135, 18)
        Me.lblForgot1.TabIndex = 50
        Me.lblForgot1.Text = "Forgot Password"
        '
        'ssVersion
        '
        Me.ssVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ssVersion.BackColor = System.Drawing.Color.Transparent
        Me.ssVersion.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ssVersion.ForeColor = System.Drawing.Color.DarkGray
        Me.ssVersion.Location = New System.Drawing.Point(225, 131)
        Me.ssVersion.Name = "ssVersion"
        Me.ssVersion.Size = New System.Drawing.Size(120, 20)
        Me.ssVersion.TabIndex = 52
        Me.ssVersion.Text = "1.0.2.100"
        Me.ssVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(451, 499)
        Me.Controls.Add(Me.ssVersion)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.lblForgot1)
        Me.Controls.Add(Me.lblForgot2)
        Me.Controls.Add(Me.btnChangePass)
        Me.Controls.Add(Me.ckRemember2)
        Me.Controls.Add(Me.imgEye2)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.txtPass2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtPass1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtNewUser)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtName2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtName1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.imgEye1)
        Me.Controls.Add(Me.btnTestCon)
        Me.Controls.Add(Me.ckServer)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.ckRemember1)
        Me.Controls.Add(Me.btnSignIn)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login screen"
        CType(Me.imgEye1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEye2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtUser As TextBox
    Friend WithEvents txtPass As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btnSignIn As Button
    Friend WithEvents ckRemember1 As CheckBox
    Friend WithEvents btnTestCon As Button
    Friend WithEvents ckServer As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents imgEye1 As PictureBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtName1 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtName2 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtCompany As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtNewUser As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtPass1 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtPass2 As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents btnRegister As Button
    Friend WithEvents imgEye2 As PictureBox
    Friend WithEvents ckRemember2 As CheckBox
    Friend WithEvents btnChangePass As Button
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents lblForgot2 As Label
    Friend WithEvents lblForgot1 As Label
    Friend WithEvents btnUpdate As Button
    Friend WithEvents ssVersion As Label
End Class
