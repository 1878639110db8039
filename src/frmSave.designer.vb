<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSave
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSave))
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.gboxOpenSetting = New System.Windows.Forms.GroupBox()
        Me.lblFromSaveBtn = New System.Windows.Forms.Label()
        Me.lblEditorSet = New System.Windows.Forms.Label()
        Me.comboxEditor = New System.Windows.Forms.ComboBox()
        Me.lblTabType = New System.Windows.Forms.Label()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.lblFromSaveChanges = New System.Windows.Forms.Label()
        Me.lblFromOpen = New System.Windows.Forms.Label()
        Me.lblFromSave1 = New System.Windows.Forms.Label()
        Me.gboxOpenSetting.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.Location = New System.Drawing.Point(13, 16)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(295, 32)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "What do you want to do? Field Type is now inherited by tab type."
        '
        'gboxOpenSetting
        '
        Me.gboxOpenSetting.Controls.Add(Me.lblFromSaveBtn)
        Me.gboxOpenSetting.Controls.Add(Me.lblEditorSet)
        Me.gboxOpenSetting.Controls.Add(Me.comboxEditor)
        Me.gboxOpenSetting.Location = New System.Drawing.Point(12, 51)
        Me.gboxOpenSetting.Name = "gboxOpenSetting"
        Me.gboxOpenSetting.Size = New System.Drawing.Size(296, 113)
        Me.gboxOpenSetting.TabIndex = 2
        Me.gboxOpenSetting.TabStop = False
        Me.gboxOpenSetting.Text = "Editor Setup"
        '
        'lblFromSaveBtn
        '
        Me.lblFromSaveBtn.AutoSize = True
        Me.lblFromSaveBtn.ForeColor = System.Drawing.SystemColors.Control
        Me.lblFromSaveBtn.Location = New System.Drawing.Point(6, 94)
        Me.lblFromSaveBtn.Name = "lblFromSaveBtn"
        Me.lblFromSaveBtn.Size = New System.Drawing.Size(13, 13)
        Me.lblFromSaveBtn.TabIndex = 18
        Me.lblFromSaveBtn.Text = "0"
        '
        'lblEditorSet
        '
        Me.lblEditorSet.Location = New System.Drawing.Point(13, 44)
        Me.lblEditorSet.Name = "lblEditorSet"
        Me.lblEditorSet.Size = New System.Drawing.Size(266, 63)
        Me.lblEditorSet.TabIndex = 16
        Me.lblEditorSet.Text = "After you select your file, JunkPad will create a new tab and load the file into " & _
    "that. You can change the name of the tab under 'Tab Name Setup'"
        '
        'comboxEditor
        '
        Me.comboxEditor.FormattingEnabled = True
        Me.comboxEditor.Items.AddRange(New Object() {"Save as plain text file", "Save as rich text file"})
        Me.comboxEditor.Location = New System.Drawing.Point(16, 20)
        Me.comboxEditor.Name = "comboxEditor"
        Me.comboxEditor.Size = New System.Drawing.Size(263, 21)
        Me.comboxEditor.TabIndex = 0
        Me.comboxEditor.Text = "Save as plain text file"
        '
        'lblTabType
        '
        Me.lblTabType.AutoSize = True
        Me.lblTabType.ForeColor = System.Drawing.SystemColors.Control
        Me.lblTabType.Location = New System.Drawing.Point(127, 186)
        Me.lblTabType.Name = "lblTabType"
        Me.lblTabType.Size = New System.Drawing.Size(39, 13)
        Me.lblTabType.TabIndex = 17
        Me.lblTabType.Text = "Label1"
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(12, 170)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 6
        Me.btnBack.Text = "< Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(228, 170)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(80, 23)
        Me.btnOpen.TabIndex = 7
        Me.btnOpen.Text = "> Save File"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'lblFromSaveChanges
        '
        Me.lblFromSaveChanges.AutoSize = True
        Me.lblFromSaveChanges.ForeColor = System.Drawing.SystemColors.Control
        Me.lblFromSaveChanges.Location = New System.Drawing.Point(32, 3)
        Me.lblFromSaveChanges.Name = "lblFromSaveChanges"
        Me.lblFromSaveChanges.Size = New System.Drawing.Size(13, 13)
        Me.lblFromSaveChanges.TabIndex = 8
        Me.lblFromSaveChanges.Text = "0"
        '
        'lblFromOpen
        '
        Me.lblFromOpen.AutoSize = True
        Me.lblFromOpen.ForeColor = System.Drawing.SystemColors.Control
        Me.lblFromOpen.Location = New System.Drawing.Point(13, 3)
        Me.lblFromOpen.Name = "lblFromOpen"
        Me.lblFromOpen.Size = New System.Drawing.Size(13, 13)
        Me.lblFromOpen.TabIndex = 9
        Me.lblFromOpen.Text = "0"
        '
        'lblFromSave1
        '
        Me.lblFromSave1.AutoSize = True
        Me.lblFromSave1.ForeColor = System.Drawing.SystemColors.Control
        Me.lblFromSave1.Location = New System.Drawing.Point(94, 170)
        Me.lblFromSave1.Name = "lblFromSave1"
        Me.lblFromSave1.Size = New System.Drawing.Size(13, 13)
        Me.lblFromSave1.TabIndex = 19
        Me.lblFromSave1.Text = "0"
        '
        'frmSave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(325, 208)
        Me.Controls.Add(Me.lblFromSave1)
        Me.Controls.Add(Me.lblTabType)
        Me.Controls.Add(Me.lblFromOpen)
        Me.Controls.Add(Me.lblFromSaveChanges)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.gboxOpenSetting)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSave"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save File"
        Me.gboxOpenSetting.ResumeLayout(False)
        Me.gboxOpenSetting.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents gboxOpenSetting As System.Windows.Forms.GroupBox
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents comboxEditor As System.Windows.Forms.ComboBox
    Friend WithEvents lblEditorSet As System.Windows.Forms.Label
    Friend WithEvents lblTabType As System.Windows.Forms.Label
    Friend WithEvents lblFromSaveChanges As System.Windows.Forms.Label
    Friend WithEvents lblFromOpen As System.Windows.Forms.Label
    Friend WithEvents lblFromSaveBtn As System.Windows.Forms.Label
    Friend WithEvents lblFromSave1 As System.Windows.Forms.Label
End Class
