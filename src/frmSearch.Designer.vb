<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearch))
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.gboxOpenSetting = New System.Windows.Forms.GroupBox()
        Me.txtFind = New System.Windows.Forms.TextBox()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.gboxTabName = New System.Windows.Forms.GroupBox()
        Me.txtReplace = New System.Windows.Forms.TextBox()
        Me.txtFind1 = New System.Windows.Forms.TextBox()
        Me.btnReplace = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.chkMatchCase = New System.Windows.Forms.CheckBox()
        Me.btnFindNext = New System.Windows.Forms.Button()
        Me.btnReplaceAll = New System.Windows.Forms.Button()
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
        Me.gboxOpenSetting.Controls.Add(Me.btnFindNext)
        Me.gboxOpenSetting.Controls.Add(Me.txtFind)
        Me.gboxOpenSetting.Controls.Add(Me.btnFind)
        Me.gboxOpenSetting.Location = New System.Drawing.Point(12, 35)
        Me.gboxOpenSetting.Name = "gboxOpenSetting"
        Me.gboxOpenSetting.Size = New System.Drawing.Size(296, 76)
        Me.gboxOpenSetting.TabIndex = 2
        Me.gboxOpenSetting.TabStop = False
        Me.gboxOpenSetting.Text = "Find Text"
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(6, 21)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(284, 20)
        Me.txtFind.TabIndex = 16
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(6, 46)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(54, 21)
        Me.btnFind.TabIndex = 7
        Me.btnFind.Text = "Find"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'gboxTabName
        '
        Me.gboxTabName.Controls.Add(Me.btnReplaceAll)
        Me.gboxTabName.Controls.Add(Me.txtReplace)
        Me.gboxTabName.Controls.Add(Me.txtFind1)
        Me.gboxTabName.Controls.Add(Me.btnReplace)
        Me.gboxTabName.Location = New System.Drawing.Point(12, 117)
        Me.gboxTabName.Name = "gboxTabName"
        Me.gboxTabName.Size = New System.Drawing.Size(296, 103)
        Me.gboxTabName.TabIndex = 16
        Me.gboxTabName.TabStop = False
        Me.gboxTabName.Text = "Find and replace text"
        '
        'txtReplace
        '
        Me.txtReplace.Location = New System.Drawing.Point(6, 45)
        Me.txtReplace.Name = "txtReplace"
        Me.txtReplace.Size = New System.Drawing.Size(284, 20)
        Me.txtReplace.TabIndex = 19
        '
        'txtFind1
        '
        Me.txtFind1.Location = New System.Drawing.Point(6, 19)
        Me.txtFind1.Name = "txtFind1"
        Me.txtFind1.Size = New System.Drawing.Size(284, 20)
        Me.txtFind1.TabIndex = 18
        '
        'btnReplace
        '
        Me.btnReplace.Location = New System.Drawing.Point(6, 71)
        Me.btnReplace.Name = "btnReplace"
        Me.btnReplace.Size = New System.Drawing.Size(65, 21)
        Me.btnReplace.TabIndex = 17
        Me.btnReplace.Text = "Replace"
        Me.btnReplace.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(233, 226)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 17
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'chkMatchCase
        '
        Me.chkMatchCase.AutoSize = True
        Me.chkMatchCase.Location = New System.Drawing.Point(12, 232)
        Me.chkMatchCase.Name = "chkMatchCase"
        Me.chkMatchCase.Size = New System.Drawing.Size(83, 17)
        Me.chkMatchCase.TabIndex = 18
        Me.chkMatchCase.Text = "Match Case"
        Me.chkMatchCase.UseVisualStyleBackColor = True
        '
        'btnFindNext
        '
        Me.btnFindNext.Location = New System.Drawing.Point(66, 46)
        Me.btnFindNext.Name = "btnFindNext"
        Me.btnFindNext.Size = New System.Drawing.Size(62, 21)
        Me.btnFindNext.TabIndex = 17
        Me.btnFindNext.Text = "Find Next"
        Me.btnFindNext.UseVisualStyleBackColor = True
        '
        'btnReplaceAll
        '
        Me.btnReplaceAll.Location = New System.Drawing.Point(77, 71)
        Me.btnReplaceAll.Name = "btnReplaceAll"
        Me.btnReplaceAll.Size = New System.Drawing.Size(73, 21)
        Me.btnReplaceAll.TabIndex = 20
        Me.btnReplaceAll.Text = "Replace All"
        Me.btnReplaceAll.UseVisualStyleBackColor = True
        '
        'frmSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(325, 261)
        Me.Controls.Add(Me.chkMatchCase)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.gboxOpenSetting)
        Me.Controls.Add(Me.gboxTabName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearch"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Find"
        Me.gboxOpenSetting.ResumeLayout(False)
        Me.gboxOpenSetting.PerformLayout()
        Me.gboxTabName.ResumeLayout(False)
        Me.gboxTabName.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents gboxOpenSetting As System.Windows.Forms.GroupBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents gboxTabName As System.Windows.Forms.GroupBox
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents txtFind1 As System.Windows.Forms.TextBox
    Friend WithEvents btnReplace As System.Windows.Forms.Button
    Friend WithEvents txtReplace As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnFindNext As System.Windows.Forms.Button
    Friend WithEvents chkMatchCase As System.Windows.Forms.CheckBox
    Friend WithEvents btnReplaceAll As System.Windows.Forms.Button
End Class
