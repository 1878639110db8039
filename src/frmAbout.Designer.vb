<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lblDetail = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblIconLegend = New System.Windows.Forms.Label()
        Me.picFile1 = New System.Windows.Forms.PictureBox()
        Me.picFile2 = New System.Windows.Forms.PictureBox()
        Me.picFile3 = New System.Windows.Forms.PictureBox()
        Me.picFile4 = New System.Windows.Forms.PictureBox()
        Me.picFile5 = New System.Windows.Forms.PictureBox()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFile1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFile2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFile3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFile4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFile5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picLogo
        '
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(13, 13)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(444, 107)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 0
        Me.picLogo.TabStop = False
        '
        'lblDetail
        '
        Me.lblDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetail.Location = New System.Drawing.Point(13, 127)
        Me.lblDetail.Name = "lblDetail"
        Me.lblDetail.Size = New System.Drawing.Size(444, 71)
        Me.lblDetail.TabIndex = 1
        Me.lblDetail.Text = "JunkPad II ver. 2.3 All rights reserved. The icons are Silk icons. You can get th" & _
    "is program's source code on request, ask the author! "
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(382, 210)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblIconLegend
        '
        Me.lblIconLegend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIconLegend.Location = New System.Drawing.Point(12, 127)
        Me.lblIconLegend.Name = "lblIconLegend"
        Me.lblIconLegend.Size = New System.Drawing.Size(364, 119)
        Me.lblIconLegend.TabIndex = 3
        Me.lblIconLegend.Text = resources.GetString("lblIconLegend.Text")
        Me.lblIconLegend.Visible = False
        '
        'picFile1
        '
        Me.picFile1.Image = CType(resources.GetObject("picFile1.Image"), System.Drawing.Image)
        Me.picFile1.Location = New System.Drawing.Point(125, 127)
        Me.picFile1.Name = "picFile1"
        Me.picFile1.Size = New System.Drawing.Size(16, 16)
        Me.picFile1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFile1.TabIndex = 4
        Me.picFile1.TabStop = False
        Me.picFile1.Visible = False
        '
        'picFile2
        '
        Me.picFile2.Image = CType(resources.GetObject("picFile2.Image"), System.Drawing.Image)
        Me.picFile2.Location = New System.Drawing.Point(13, 143)
        Me.picFile2.Name = "picFile2"
        Me.picFile2.Size = New System.Drawing.Size(16, 16)
        Me.picFile2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFile2.TabIndex = 5
        Me.picFile2.TabStop = False
        Me.picFile2.Visible = False
        '
        'picFile3
        '
        Me.picFile3.Image = CType(resources.GetObject("picFile3.Image"), System.Drawing.Image)
        Me.picFile3.Location = New System.Drawing.Point(188, 160)
        Me.picFile3.Name = "picFile3"
        Me.picFile3.Size = New System.Drawing.Size(16, 16)
        Me.picFile3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFile3.TabIndex = 6
        Me.picFile3.TabStop = False
        Me.picFile3.Visible = False
        '
        'picFile4
        '
        Me.picFile4.Image = CType(resources.GetObject("picFile4.Image"), System.Drawing.Image)
        Me.picFile4.Location = New System.Drawing.Point(143, 173)
        Me.picFile4.Name = "picFile4"
        Me.picFile4.Size = New System.Drawing.Size(16, 16)
        Me.picFile4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFile4.TabIndex = 7
        Me.picFile4.TabStop = False
        Me.picFile4.Visible = False
        '
        'picFile5
        '
        Me.picFile5.Image = CType(resources.GetObject("picFile5.Image"), System.Drawing.Image)
        Me.picFile5.Location = New System.Drawing.Point(13, 191)
        Me.picFile5.Name = "picFile5"
        Me.picFile5.Size = New System.Drawing.Size(16, 16)
        Me.picFile5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFile5.TabIndex = 8
        Me.picFile5.TabStop = False
        Me.picFile5.Visible = False
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(469, 245)
        Me.Controls.Add(Me.picFile5)
        Me.Controls.Add(Me.picFile4)
        Me.Controls.Add(Me.picFile3)
        Me.Controls.Add(Me.picFile2)
        Me.Controls.Add(Me.picFile1)
        Me.Controls.Add(Me.lblIconLegend)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblDetail)
        Me.Controls.Add(Me.picLogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "About JunkPad II"
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFile1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFile2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFile3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFile4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFile5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblDetail As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblIconLegend As System.Windows.Forms.Label
    Friend WithEvents picFile1 As System.Windows.Forms.PictureBox
    Friend WithEvents picFile2 As System.Windows.Forms.PictureBox
    Friend WithEvents picFile3 As System.Windows.Forms.PictureBox
    Friend WithEvents picFile4 As System.Windows.Forms.PictureBox
    Friend WithEvents picFile5 As System.Windows.Forms.PictureBox
End Class
