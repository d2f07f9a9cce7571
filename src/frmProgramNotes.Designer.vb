<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgramNotes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProgramNotes))
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.FullNotes = New System.Windows.Forms.RadioButton()
        Me.WeeklyNotes = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(15, 149)
        Me.txtNotes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(1225, 371)
        Me.txtNotes.TabIndex = 0
        Me.txtNotes.Text = "6/10/22   something" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6/9/22    else" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'FullNotes
        '
        Me.FullNotes.AutoSize = True
        Me.FullNotes.Checked = True
        Me.FullNotes.Location = New System.Drawing.Point(193, 14)
        Me.FullNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.FullNotes.Name = "FullNotes"
        Me.FullNotes.Size = New System.Drawing.Size(148, 21)
        Me.FullNotes.TabIndex = 1
        Me.FullNotes.TabStop = True
        Me.FullNotes.Text = "Full Release Notes"
        Me.FullNotes.UseVisualStyleBackColor = True
        '
        'WeeklyNotes
        '
        Me.WeeklyNotes.AutoSize = True
        Me.WeeklyNotes.Location = New System.Drawing.Point(16, 14)
        Me.WeeklyNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.WeeklyNotes.Name = "WeeklyNotes"
        Me.WeeklyNotes.Size = New System.Drawing.Size(165, 21)
        Me.WeeklyNotes.TabIndex = 2
        Me.WeeklyNotes.TabStop = True
        Me.WeeklyNotes.Text = "Latest Release Notes"
        Me.WeeklyNotes.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(27, 44)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1200, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'frmProgramNotes
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1251, 531)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.WeeklyNotes)
        Me.Controls.Add(Me.FullNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmProgramNotes"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Release Notes"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtNotes As TextBox
    Friend WithEvents FullNotes As RadioButton
    Friend WithEvents WeeklyNotes As RadioButton
    Friend WithEvents PictureBox1 As PictureBox
End Class
