<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuickTabs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuickTabs))
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.txtBoxName = New System.Windows.Forms.TextBox()
        Me.gboxRename = New System.Windows.Forms.GroupBox()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnOK1 = New System.Windows.Forms.Button()
        Me.btnCloneTab = New System.Windows.Forms.Button()
        Me.btnCreateTab = New System.Windows.Forms.Button()
        Me.gboxOtherSettings = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radIcon7 = New System.Windows.Forms.RadioButton()
        Me.radIcon6 = New System.Windows.Forms.RadioButton()
        Me.radIcon5 = New System.Windows.Forms.RadioButton()
        Me.radIcon4 = New System.Windows.Forms.RadioButton()
        Me.radIcon3 = New System.Windows.Forms.RadioButton()
        Me.radIcon2 = New System.Windows.Forms.RadioButton()
        Me.radIcon1 = New System.Windows.Forms.RadioButton()
        Me.chkDisableWordWrap = New System.Windows.Forms.CheckBox()
        Me.gboxAlignment = New System.Windows.Forms.GroupBox()
        Me.radRight = New System.Windows.Forms.RadioButton()
        Me.radLeft = New System.Windows.Forms.RadioButton()
        Me.radBottom = New System.Windows.Forms.RadioButton()
        Me.radTop = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gboxRename.SuspendLayout()
        Me.gboxOtherSettings.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gboxAlignment.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHelp
        '
        Me.lblHelp.Location = New System.Drawing.Point(15, 29)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(257, 23)
        Me.lblHelp.TabIndex = 0
        Me.lblHelp.Text = "Enter a name into the box below, and then click OK."
        '
        'txtBoxName
        '
        Me.txtBoxName.Location = New System.Drawing.Point(18, 55)
        Me.txtBoxName.Name = "txtBoxName"
        Me.txtBoxName.Size = New System.Drawing.Size(247, 20)
        Me.txtBoxName.TabIndex = 1
        Me.txtBoxName.Text = "unnamed"
        '
        'gboxRename
        '
        Me.gboxRename.Controls.Add(Me.btnBack)
        Me.gboxRename.Controls.Add(Me.Label1)
        Me.gboxRename.Controls.Add(Me.btnOK1)
        Me.gboxRename.Controls.Add(Me.btnCloneTab)
        Me.gboxRename.Controls.Add(Me.btnCreateTab)
        Me.gboxRename.Location = New System.Drawing.Point(12, 4)
        Me.gboxRename.Name = "gboxRename"
        Me.gboxRename.Size = New System.Drawing.Size(274, 149)
        Me.gboxRename.TabIndex = 3
        Me.gboxRename.TabStop = False
        Me.gboxRename.Text = "Rename Tab"
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(6, 114)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(50, 23)
        Me.btnBack.TabIndex = 21
        Me.btnBack.Text = "< Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(247, 37)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "You can also create new tabs with this name by clicking Create Tab."
        '
        'btnOK1
        '
        Me.btnOK1.Location = New System.Drawing.Point(220, 114)
        Me.btnOK1.Name = "btnOK1"
        Me.btnOK1.Size = New System.Drawing.Size(46, 23)
        Me.btnOK1.TabIndex = 20
        Me.btnOK1.Text = " > OK"
        Me.btnOK1.UseVisualStyleBackColor = True
        '
        'btnCloneTab
        '
        Me.btnCloneTab.Location = New System.Drawing.Point(142, 114)
        Me.btnCloneTab.Name = "btnCloneTab"
        Me.btnCloneTab.Size = New System.Drawing.Size(72, 23)
        Me.btnCloneTab.TabIndex = 20
        Me.btnCloneTab.Text = "Clone Tab"
        Me.btnCloneTab.UseVisualStyleBackColor = True
        '
        'btnCreateTab
        '
        Me.btnCreateTab.Location = New System.Drawing.Point(65, 114)
        Me.btnCreateTab.Name = "btnCreateTab"
        Me.btnCreateTab.Size = New System.Drawing.Size(71, 23)
        Me.btnCreateTab.TabIndex = 19
        Me.btnCreateTab.Text = "Create Tab"
        Me.btnCreateTab.UseVisualStyleBackColor = True
        '
        'gboxOtherSettings
        '
        Me.gboxOtherSettings.Controls.Add(Me.GroupBox1)
        Me.gboxOtherSettings.Controls.Add(Me.chkDisableWordWrap)
        Me.gboxOtherSettings.Controls.Add(Me.gboxAlignment)
        Me.gboxOtherSettings.Controls.Add(Me.Label3)
        Me.gboxOtherSettings.Location = New System.Drawing.Point(12, 159)
        Me.gboxOtherSettings.Name = "gboxOtherSettings"
        Me.gboxOtherSettings.Size = New System.Drawing.Size(274, 193)
        Me.gboxOtherSettings.TabIndex = 6
        Me.gboxOtherSettings.TabStop = False
        Me.gboxOtherSettings.Text = "Other Tab Options"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radIcon7)
        Me.GroupBox1.Controls.Add(Me.radIcon6)
        Me.GroupBox1.Controls.Add(Me.radIcon5)
        Me.GroupBox1.Controls.Add(Me.radIcon4)
        Me.GroupBox1.Controls.Add(Me.radIcon3)
        Me.GroupBox1.Controls.Add(Me.radIcon2)
        Me.GroupBox1.Controls.Add(Me.radIcon1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 123)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(260, 44)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tab Icon"
        '
        'radIcon7
        '
        Me.radIcon7.AutoSize = True
        Me.radIcon7.Location = New System.Drawing.Point(223, 21)
        Me.radIcon7.Name = "radIcon7"
        Me.radIcon7.Size = New System.Drawing.Size(31, 17)
        Me.radIcon7.TabIndex = 6
        Me.radIcon7.Text = "7"
        Me.radIcon7.UseVisualStyleBackColor = True
        '
        'radIcon6
        '
        Me.radIcon6.AutoSize = True
        Me.radIcon6.Location = New System.Drawing.Point(189, 21)
        Me.radIcon6.Name = "radIcon6"
        Me.radIcon6.Size = New System.Drawing.Size(31, 17)
        Me.radIcon6.TabIndex = 5
        Me.radIcon6.Text = "6"
        Me.radIcon6.UseVisualStyleBackColor = True
        '
        'radIcon5
        '
        Me.radIcon5.AutoSize = True
        Me.radIcon5.Location = New System.Drawing.Point(154, 19)
        Me.radIcon5.Name = "radIcon5"
        Me.radIcon5.Size = New System.Drawing.Size(31, 17)
        Me.radIcon5.TabIndex = 4
        Me.radIcon5.Text = "5"
        Me.radIcon5.UseVisualStyleBackColor = True
        '
        'radIcon4
        '
        Me.radIcon4.AutoSize = True
        Me.radIcon4.Location = New System.Drawing.Point(117, 19)
        Me.radIcon4.Name = "radIcon4"
        Me.radIcon4.Size = New System.Drawing.Size(31, 17)
        Me.radIcon4.TabIndex = 3
        Me.radIcon4.Text = "4"
        Me.radIcon4.UseVisualStyleBackColor = True
        '
        'radIcon3
        '
        Me.radIcon3.AutoSize = True
        Me.radIcon3.Location = New System.Drawing.Point(80, 19)
        Me.radIcon3.Name = "radIcon3"
        Me.radIcon3.Size = New System.Drawing.Size(31, 17)
        Me.radIcon3.TabIndex = 2
        Me.radIcon3.Text = "3"
        Me.radIcon3.UseVisualStyleBackColor = True
        '
        'radIcon2
        '
        Me.radIcon2.AutoSize = True
        Me.radIcon2.Location = New System.Drawing.Point(43, 19)
        Me.radIcon2.Name = "radIcon2"
        Me.radIcon2.Size = New System.Drawing.Size(31, 17)
        Me.radIcon2.TabIndex = 1
        Me.radIcon2.Text = "2"
        Me.radIcon2.UseVisualStyleBackColor = True
        '
        'radIcon1
        '
        Me.radIcon1.AutoSize = True
        Me.radIcon1.Checked = True
        Me.radIcon1.Location = New System.Drawing.Point(6, 19)
        Me.radIcon1.Name = "radIcon1"
        Me.radIcon1.Size = New System.Drawing.Size(31, 17)
        Me.radIcon1.TabIndex = 0
        Me.radIcon1.TabStop = True
        Me.radIcon1.Text = "1"
        Me.radIcon1.UseVisualStyleBackColor = True
        '
        'chkDisableWordWrap
        '
        Me.chkDisableWordWrap.AutoSize = True
        Me.chkDisableWordWrap.Location = New System.Drawing.Point(6, 99)
        Me.chkDisableWordWrap.Name = "chkDisableWordWrap"
        Me.chkDisableWordWrap.Size = New System.Drawing.Size(116, 17)
        Me.chkDisableWordWrap.TabIndex = 2
        Me.chkDisableWordWrap.Text = "Disable WordWrap"
        Me.chkDisableWordWrap.UseVisualStyleBackColor = True
        '
        'gboxAlignment
        '
        Me.gboxAlignment.Controls.Add(Me.radRight)
        Me.gboxAlignment.Controls.Add(Me.radLeft)
        Me.gboxAlignment.Controls.Add(Me.radBottom)
        Me.gboxAlignment.Controls.Add(Me.radTop)
        Me.gboxAlignment.Location = New System.Drawing.Point(7, 49)
        Me.gboxAlignment.Name = "gboxAlignment"
        Me.gboxAlignment.Size = New System.Drawing.Size(246, 44)
        Me.gboxAlignment.TabIndex = 0
        Me.gboxAlignment.TabStop = False
        Me.gboxAlignment.Text = "Tab Control Position"
        '
        'radRight
        '
        Me.radRight.AutoSize = True
        Me.radRight.Location = New System.Drawing.Point(169, 19)
        Me.radRight.Name = "radRight"
        Me.radRight.Size = New System.Drawing.Size(50, 17)
        Me.radRight.TabIndex = 3
        Me.radRight.Text = "Right"
        Me.radRight.UseVisualStyleBackColor = True
        '
        'radLeft
        '
        Me.radLeft.AutoSize = True
        Me.radLeft.Location = New System.Drawing.Point(120, 19)
        Me.radLeft.Name = "radLeft"
        Me.radLeft.Size = New System.Drawing.Size(43, 17)
        Me.radLeft.TabIndex = 2
        Me.radLeft.Text = "Left"
        Me.radLeft.UseVisualStyleBackColor = True
        '
        'radBottom
        '
        Me.radBottom.AutoSize = True
        Me.radBottom.Location = New System.Drawing.Point(56, 19)
        Me.radBottom.Name = "radBottom"
        Me.radBottom.Size = New System.Drawing.Size(58, 17)
        Me.radBottom.TabIndex = 1
        Me.radBottom.Text = "Bottom"
        Me.radBottom.UseVisualStyleBackColor = True
        '
        'radTop
        '
        Me.radTop.AutoSize = True
        Me.radTop.Checked = True
        Me.radTop.Location = New System.Drawing.Point(6, 19)
        Me.radTop.Name = "radTop"
        Me.radTop.Size = New System.Drawing.Size(44, 17)
        Me.radTop.TabIndex = 0
        Me.radTop.TabStop = True
        Me.radTop.Text = "Top"
        Me.radTop.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(244, 35)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Except Tab Position, these affect only the selected tab. Make sure the right one " & _
    "is selected!"
        '
        'frmQuickTabs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(300, 372)
        Me.Controls.Add(Me.gboxOtherSettings)
        Me.Controls.Add(Me.txtBoxName)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.gboxRename)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQuickTabs"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QuickTabs"
        Me.gboxRename.ResumeLayout(False)
        Me.gboxOtherSettings.ResumeLayout(False)
        Me.gboxOtherSettings.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gboxAlignment.ResumeLayout(False)
        Me.gboxAlignment.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents txtBoxName As System.Windows.Forms.TextBox
    Friend WithEvents gboxRename As System.Windows.Forms.GroupBox
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnOK1 As System.Windows.Forms.Button
    Friend WithEvents btnCreateTab As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCloneTab As System.Windows.Forms.Button
    Friend WithEvents gboxOtherSettings As System.Windows.Forms.GroupBox
    Friend WithEvents chkDisableWordWrap As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gboxAlignment As System.Windows.Forms.GroupBox
    Friend WithEvents radRight As System.Windows.Forms.RadioButton
    Friend WithEvents radLeft As System.Windows.Forms.RadioButton
    Friend WithEvents radBottom As System.Windows.Forms.RadioButton
    Friend WithEvents radTop As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radIcon4 As System.Windows.Forms.RadioButton
    Friend WithEvents radIcon3 As System.Windows.Forms.RadioButton
    Friend WithEvents radIcon2 As System.Windows.Forms.RadioButton
    Friend WithEvents radIcon1 As System.Windows.Forms.RadioButton
    Friend WithEvents radIcon7 As System.Windows.Forms.RadioButton
    Friend WithEvents radIcon6 As System.Windows.Forms.RadioButton
    Friend WithEvents radIcon5 As System.Windows.Forms.RadioButton
End Class
