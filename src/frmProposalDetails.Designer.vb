<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProposalDetails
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
        Me.txtFinalPrice = New System.Windows.Forms.TextBox()
        Me.lblFinalPrice = New System.Windows.Forms.Label()
        Me.txtPriceIncludes = New System.Windows.Forms.TextBox()
        Me.lblValidDays = New System.Windows.Forms.Label()
        Me.lblPriceIncludes = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.intValid = New QE_Creator.cIntegerBox(Me.components)
        Me.SuspendLayout()
        '
        'txtFinalPrice
        '
        Me.txtFinalPrice.Location = New System.Drawing.Point(121, 15)
        Me.txtFinalPrice.MaxLength = 10
        Me.txtFinalPrice.Name = "txtFinalPrice"
        Me.txtFinalPrice.Size = New System.Drawing.Size(95, 20)
        Me.txtFinalPrice.TabIndex = 0
        '
        'lblFinalPrice
        '
        Me.lblFinalPrice.AutoSize = True
        Me.lblFinalPrice.Location = New System.Drawing.Point(9, 18)
        Me.lblFinalPrice.Name = "lblFinalPrice"
        Me.lblFinalPrice.Size = New System.Drawing.Size(110, 13)
        Me.lblFinalPrice.TabIndex = 5
        Me.lblFinalPrice.Text = "Proposed Final Price -"
        '
        'txtPriceIncludes
        '
        Me.txtPriceIncludes.Location = New System.Drawing.Point(10, 93)
        Me.txtPriceIncludes.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPriceIncludes.MaxLength = 250
        Me.txtPriceIncludes.Multiline = True
        Me.txtPriceIncludes.Name = "txtPriceIncludes"
        Me.txtPriceIncludes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPriceIncludes.Size = New System.Drawing.Size(312, 79)
        Me.txtPriceIncludes.TabIndex = 2
        Me.txtPriceIncludes.WordWrap = False
        '
        'lblValidDays
        '
        Me.lblValidDays.AutoSize = True
        Me.lblValidDays.Location = New System.Drawing.Point(9, 50)
        Me.lblValidDays.Name = "lblValidDays"
        Me.lblValidDays.Size = New System.Drawing.Size(123, 13)
        Me.lblValidDays.TabIndex = 6
        Me.lblValidDays.Text = "Proposal will be valid for "
        '
        'lblPriceIncludes
        '
        Me.lblPriceIncludes.AutoSize = True
        Me.lblPriceIncludes.Location = New System.Drawing.Point(9, 78)
        Me.lblPriceIncludes.Name = "lblPriceIncludes"
        Me.lblPriceIncludes.Size = New System.Drawing.Size(121, 13)
        Me.lblPriceIncludes.TabIndex = 7
        Me.lblPriceIncludes.Text = "Proposed Price includes"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(253, 186)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save Details and Create Proposal PDF")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.Location = New System.Drawing.Point(169, 50)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(31, 13)
        Me.lblDays.TabIndex = 8
        Me.lblDays.Text = "Days"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(172, 186)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'intValid
        '
        Me.intValid.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold)
        Me.intValid.ForeColor = System.Drawing.Color.Black
        Me.intValid.Location = New System.Drawing.Point(129, 44)
        Me.intValid.Name = "intValid"
        Me.intValid.Size = New System.Drawing.Size(39, 23)
        Me.intValid.TabIndex = 1
        Me.intValid.Text = "0"
        '
        'frmProposalDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 217)
        Me.Controls.Add(Me.intValid)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblDays)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblPriceIncludes)
        Me.Controls.Add(Me.lblValidDays)
        Me.Controls.Add(Me.txtPriceIncludes)
        Me.Controls.Add(Me.lblFinalPrice)
        Me.Controls.Add(Me.txtFinalPrice)
        Me.Name = "frmProposalDetails"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Proposal Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtFinalPrice As TextBox
    Friend WithEvents lblFinalPrice As Label
    Friend WithEvents txtPriceIncludes As TextBox
    Private WithEvents lblValidDays As Label
    Friend WithEvents lblPriceIncludes As Label
    Friend WithEvents btnSave As Button
    Friend WithEvents lblDays As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents intValid As QE_Creator.cIntegerBox
End Class
