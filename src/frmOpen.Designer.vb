<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpen))
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.gboxOpenSetting = New System.Windows.Forms.GroupBox()
        Me.lblDetail = New System.Windows.Forms.Label()
        Me.comboxText = New System.Windows.Forms.ComboBox()
        Me.lblEditorSet = New System.Windows.Forms.Label()
        Me.comboxEditor = New System.Windows.Forms.ComboBox()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.txtboxTabName = New System.Windows.Forms.TextBox()
        Me.lblTabName = New System.Windows.Forms.Label()
        Me.gboxTabName = New System.Windows.Forms.GroupBox()
        Me.lblFromAppend = New System.Windows.Forms.Label()
        Me.btnAppend = New System.Windows.Forms.Button()
        Me.gboxOpenSetting.SuspendLayout()
        Me.gboxTabName.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.Location = New System.Drawing.Point(13, 16)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(295, 16)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "What do you want to do?"
        '
        'gboxOpenSetting
        '
        Me.gboxOpenSetting.Controls.Add(Me.lblDetail)
        Me.gboxOpenSetting.Controls.Add(Me.comboxText)
        Me.gboxOpenSetting.Controls.Add(Me.lblEditorSet)
        Me.gboxOpenSetting.Controls.Add(Me.comboxEditor)
        Me.gboxOpenSetting.Location = New System.Drawing.Point(12, 35)
        Me.gboxOpenSetting.Name = "gboxOpenSetting"
        Me.gboxOpenSetting.Size = New System.Drawing.Size(296, 177)
        Me.gboxOpenSetting.TabIndex = 2
        Me.gboxOpenSetting.TabStop = False
        Me.gboxOpenSetting.Text = "Editor Setup"
        '
        'lblDetail
        '
        Me.lblDetail.Location = New System.Drawing.Point(13, 131)
        Me.lblDetail.Name = "lblDetail"
        Me.lblDetail.Size = New System.Drawing.Size(266, 43)
        Me.lblDetail.TabIndex = 18
        Me.lblDetail.Text = "Useful for standard document editing. This type has the ability to change fonts a" & _
    "nd insert images. You are limited to either the .DILD or .RTF file type."
        '
        'comboxText
        '
        Me.comboxText.FormattingEnabled = True
        Me.comboxText.Items.AddRange(New Object() {"Rich Text", "Plain Text"})
        Me.comboxText.Location = New System.Drawing.Point(16, 107)
        Me.comboxText.Name = "comboxText"
        Me.comboxText.Size = New System.Drawing.Size(263, 21)
        Me.comboxText.TabIndex = 17
        Me.comboxText.Text = "Rich Text"
        '
        'lblEditorSet
        '
        Me.lblEditorSet.Location = New System.Drawing.Point(13, 44)
        Me.lblEditorSet.Name = "lblEditorSet"
        Me.lblEditorSet.Size = New System.Drawing.Size(266, 58)
        Me.lblEditorSet.TabIndex = 16
        Me.lblEditorSet.Text = "After you select your file, JunkPad will create a new tab and load the file into " & _
    "that. You can change the name of the tab under 'Tab Name Setup'"
        '
        'comboxEditor
        '
        Me.comboxEditor.FormattingEnabled = True
        Me.comboxEditor.Items.AddRange(New Object() {"Create new tab & load file", "Replace current tab with file"})
        Me.comboxEditor.Location = New System.Drawing.Point(16, 20)
        Me.comboxEditor.Name = "comboxEditor"
        Me.comboxEditor.Size = New System.Drawing.Size(263, 21)
        Me.comboxEditor.TabIndex = 0
        Me.comboxEditor.Text = "Create new tab & load file"
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(12, 304)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 6
        Me.btnBack.Text = "< Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(228, 304)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(80, 23)
        Me.btnOpen.TabIndex = 7
        Me.btnOpen.Text = "> Open File"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'txtboxTabName
        '
        Me.txtboxTabName.Location = New System.Drawing.Point(16, 49)
        Me.txtboxTabName.Name = "txtboxTabName"
        Me.txtboxTabName.Size = New System.Drawing.Size(247, 20)
        Me.txtboxTabName.TabIndex = 15
        Me.txtboxTabName.Text = "unnamed"
        '
        'lblTabName
        '
        Me.lblTabName.BackColor = System.Drawing.Color.Transparent
        Me.lblTabName.Location = New System.Drawing.Point(13, 16)
        Me.lblTabName.Name = "lblTabName"
        Me.lblTabName.Size = New System.Drawing.Size(269, 30)
        Me.lblTabName.TabIndex = 14
        Me.lblTabName.Text = "Enter a name into the box below. If unchanged, the tab name will be the selected " & _
    "filename."
        '
        'gboxTabName
        '
        Me.gboxTabName.Controls.Add(Me.lblTabName)
        Me.gboxTabName.Controls.Add(Me.txtboxTabName)
        Me.gboxTabName.Location = New System.Drawing.Point(12, 218)
        Me.gboxTabName.Name = "gboxTabName"
        Me.gboxTabName.Size = New System.Drawing.Size(296, 80)
        Me.gboxTabName.TabIndex = 16
        Me.gboxTabName.TabStop = False
        Me.gboxTabName.Text = "Tab Name Setup"
        '
        'lblFromAppend
        '
        Me.lblFromAppend.ForeColor = System.Drawing.SystemColors.Control
        Me.lblFromAppend.Location = New System.Drawing.Point(94, 304)
        Me.lblFromAppend.Name = "lblFromAppend"
        Me.lblFromAppend.Size = New System.Drawing.Size(100, 23)
        Me.lblFromAppend.TabIndex = 18
        Me.lblFromAppend.Text = "0"
        '
        'btnAppend
        '
        Me.btnAppend.Location = New System.Drawing.Point(228, 305)
        Me.btnAppend.Name = "btnAppend"
        Me.btnAppend.Size = New System.Drawing.Size(80, 23)
        Me.btnAppend.TabIndex = 17
        Me.btnAppend.Text = "> Append"
        Me.btnAppend.UseVisualStyleBackColor = True
        Me.btnAppend.Visible = False
        '
        'frmOpen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(325, 340)
        Me.Controls.Add(Me.lblFromAppend)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.gboxOpenSetting)
        Me.Controls.Add(Me.gboxTabName)
        Me.Controls.Add(Me.btnAppend)
        Me.Controls.Add(Me.btnOpen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpen"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Open File"
        Me.gboxOpenSetting.ResumeLayout(False)
        Me.gboxTabName.ResumeLayout(False)
        Me.gboxTabName.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents gboxOpenSetting As System.Windows.Forms.GroupBox
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents comboxEditor As System.Windows.Forms.ComboBox
    Friend WithEvents lblEditorSet As System.Windows.Forms.Label
    Friend WithEvents txtboxTabName As System.Windows.Forms.TextBox
    Friend WithEvents lblTabName As System.Windows.Forms.Label
    Friend WithEvents gboxTabName As System.Windows.Forms.GroupBox
    Friend WithEvents lblDetail As System.Windows.Forms.Label
    Friend WithEvents comboxText As System.Windows.Forms.ComboBox
    Friend WithEvents lblFromAppend As System.Windows.Forms.Label
    Friend WithEvents btnAppend As System.Windows.Forms.Button
End Class
