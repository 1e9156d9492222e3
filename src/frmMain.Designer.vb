<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.txtImage1 = New System.Windows.Forms.TextBox
        Me.dlgImage = New System.Windows.Forms.OpenFileDialog
        Me.btnImage1 = New System.Windows.Forms.Button
        Me.picImage1 = New System.Windows.Forms.PictureBox
        Me.picImage2 = New System.Windows.Forms.PictureBox
        Me.btnImage2 = New System.Windows.Forms.Button
        Me.txtImage2 = New System.Windows.Forms.TextBox
        Me.btnSaveExit = New System.Windows.Forms.Button
        Me.picImage3 = New System.Windows.Forms.PictureBox
        Me.btnImage3 = New System.Windows.Forms.Button
        Me.txtImage3 = New System.Windows.Forms.TextBox
        Me.picImage4 = New System.Windows.Forms.PictureBox
        Me.btnImage4 = New System.Windows.Forms.Button
        Me.txtImage4 = New System.Windows.Forms.TextBox
        Me.picImage5 = New System.Windows.Forms.PictureBox
        Me.btnImage5 = New System.Windows.Forms.Button
        Me.txtImage5 = New System.Windows.Forms.TextBox
        Me.picImage6 = New System.Windows.Forms.PictureBox
        Me.btnImage6 = New System.Windows.Forms.Button
        Me.txtImage6 = New System.Windows.Forms.TextBox
        Me.picImage7 = New System.Windows.Forms.PictureBox
        Me.btnImage7 = New System.Windows.Forms.Button
        Me.txtImage7 = New System.Windows.Forms.TextBox
        Me.picImage8 = New System.Windows.Forms.PictureBox
        Me.btnImage8 = New System.Windows.Forms.Button
        Me.txtImage8 = New System.Windows.Forms.TextBox
        Me.picImage9 = New System.Windows.Forms.PictureBox
        Me.btnImage9 = New System.Windows.Forms.Button
        Me.txtImage9 = New System.Windows.Forms.TextBox
        Me.picImage10 = New System.Windows.Forms.PictureBox
        Me.btnImage10 = New System.Windows.Forms.Button
        Me.txtImage10 = New System.Windows.Forms.TextBox
        CType(Me.picImage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImage3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImage4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImage5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImage6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImage7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImage8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImage9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImage10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtImage1
        '
        Me.txtImage1.Location = New System.Drawing.Point(79, 22)
        Me.txtImage1.Name = "txtImage1"
        Me.txtImage1.ReadOnly = True
        Me.txtImage1.Size = New System.Drawing.Size(166, 20)
        Me.txtImage1.TabIndex = 0
        '
        'dlgImage
        '
        Me.dlgImage.Filter = "JPG|*.jpg"
        '
        'btnImage1
        '
        Me.btnImage1.Location = New System.Drawing.Point(101, 48)
        Me.btnImage1.Name = "btnImage1"
        Me.btnImage1.Size = New System.Drawing.Size(110, 25)
        Me.btnImage1.TabIndex = 1
        Me.btnImage1.Text = "Choose Image 1"
        Me.btnImage1.UseVisualStyleBackColor = True
        '
        'picImage1
        '
        Me.picImage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage1.Location = New System.Drawing.Point(12, 12)
        Me.picImage1.Name = "picImage1"
        Me.picImage1.Size = New System.Drawing.Size(61, 61)
        Me.picImage1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage1.TabIndex = 2
        Me.picImage1.TabStop = False
        '
        'picImage2
        '
        Me.picImage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage2.Location = New System.Drawing.Point(12, 79)
        Me.picImage2.Name = "picImage2"
        Me.picImage2.Size = New System.Drawing.Size(61, 61)
        Me.picImage2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage2.TabIndex = 5
        Me.picImage2.TabStop = False
        '
        'btnImage2
        '
        Me.btnImage2.Location = New System.Drawing.Point(101, 115)
        Me.btnImage2.Name = "btnImage2"
        Me.btnImage2.Size = New System.Drawing.Size(110, 25)
        Me.btnImage2.TabIndex = 4
        Me.btnImage2.Text = "Choose Image 2"
        Me.btnImage2.UseVisualStyleBackColor = True
        '
        'txtImage2
        '
        Me.txtImage2.Location = New System.Drawing.Point(79, 89)
        Me.txtImage2.Name = "txtImage2"
        Me.txtImage2.ReadOnly = True
        Me.txtImage2.Size = New System.Drawing.Size(166, 20)
        Me.txtImage2.TabIndex = 3
        '
        'btnSaveExit
        '
        Me.btnSaveExit.Location = New System.Drawing.Point(335, 385)
        Me.btnSaveExit.Name = "btnSaveExit"
        Me.btnSaveExit.Size = New System.Drawing.Size(152, 40)
        Me.btnSaveExit.TabIndex = 6
        Me.btnSaveExit.Text = "Enable Settings and Exit"
        Me.btnSaveExit.UseVisualStyleBackColor = True
        '
        'picImage3
        '
        Me.picImage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage3.Location = New System.Drawing.Point(12, 148)
        Me.picImage3.Name = "picImage3"
        Me.picImage3.Size = New System.Drawing.Size(61, 61)
        Me.picImage3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage3.TabIndex = 9
        Me.picImage3.TabStop = False
        '
        'btnImage3
        '
        Me.btnImage3.Location = New System.Drawing.Point(101, 184)
        Me.btnImage3.Name = "btnImage3"
        Me.btnImage3.Size = New System.Drawing.Size(110, 25)
        Me.btnImage3.TabIndex = 8
        Me.btnImage3.Text = "Choose Image 3"
        Me.btnImage3.UseVisualStyleBackColor = True
        '
        'txtImage3
        '
        Me.txtImage3.Location = New System.Drawing.Point(79, 158)
        Me.txtImage3.Name = "txtImage3"
        Me.txtImage3.ReadOnly = True
        Me.txtImage3.Size = New System.Drawing.Size(166, 20)
        Me.txtImage3.TabIndex = 7
        '
        'picImage4
        '
        Me.picImage4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage4.Location = New System.Drawing.Point(12, 217)
        Me.picImage4.Name = "picImage4"
        Me.picImage4.Size = New System.Drawing.Size(61, 61)
        Me.picImage4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage4.TabIndex = 12
        Me.picImage4.TabStop = False
        '
        'btnImage4
        '
        Me.btnImage4.Location = New System.Drawing.Point(101, 253)
        Me.btnImage4.Name = "btnImage4"
        Me.btnImage4.Size = New System.Drawing.Size(110, 25)
        Me.btnImage4.TabIndex = 11
        Me.btnImage4.Text = "Choose Image 4"
        Me.btnImage4.UseVisualStyleBackColor = True
        '
        'txtImage4
        '
        Me.txtImage4.Location = New System.Drawing.Point(79, 227)
        Me.txtImage4.Name = "txtImage4"
        Me.txtImage4.ReadOnly = True
        Me.txtImage4.Size = New System.Drawing.Size(166, 20)
        Me.txtImage4.TabIndex = 10
        '
        'picImage5
        '
        Me.picImage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage5.Location = New System.Drawing.Point(12, 288)
        Me.picImage5.Name = "picImage5"
        Me.picImage5.Size = New System.Drawing.Size(61, 61)
        Me.picImage5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage5.TabIndex = 15
        Me.picImage5.TabStop = False
        '
        'btnImage5
        '
        Me.btnImage5.Location = New System.Drawing.Point(101, 324)
        Me.btnImage5.Name = "btnImage5"
        Me.btnImage5.Size = New System.Drawing.Size(110, 25)
        Me.btnImage5.TabIndex = 14
        Me.btnImage5.Text = "Choose Image 5"
        Me.btnImage5.UseVisualStyleBackColor = True
        '
        'txtImage5
        '
        Me.txtImage5.Location = New System.Drawing.Point(79, 298)
        Me.txtImage5.Name = "txtImage5"
        Me.txtImage5.ReadOnly = True
        Me.txtImage5.Size = New System.Drawing.Size(166, 20)
        Me.txtImage5.TabIndex = 13
        '
        'picImage6
        '
        Me.picImage6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage6.Location = New System.Drawing.Point(268, 12)
        Me.picImage6.Name = "picImage6"
        Me.picImage6.Size = New System.Drawing.Size(61, 61)
        Me.picImage6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage6.TabIndex = 18
        Me.picImage6.TabStop = False
        '
        'btnImage6
        '
        Me.btnImage6.Location = New System.Drawing.Point(357, 48)
        Me.btnImage6.Name = "btnImage6"
        Me.btnImage6.Size = New System.Drawing.Size(110, 25)
        Me.btnImage6.TabIndex = 17
        Me.btnImage6.Text = "Choose Image 6"
        Me.btnImage6.UseVisualStyleBackColor = True
        '
        'txtImage6
        '
        Me.txtImage6.Location = New System.Drawing.Point(335, 22)
        Me.txtImage6.Name = "txtImage6"
        Me.txtImage6.ReadOnly = True
        Me.txtImage6.Size = New System.Drawing.Size(166, 20)
        Me.txtImage6.TabIndex = 16
        '
        'picImage7
        '
        Me.picImage7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage7.Location = New System.Drawing.Point(268, 79)
        Me.picImage7.Name = "picImage7"
        Me.picImage7.Size = New System.Drawing.Size(61, 61)
        Me.picImage7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage7.TabIndex = 21
        Me.picImage7.TabStop = False
        '
        'btnImage7
        '
        Me.btnImage7.Location = New System.Drawing.Point(357, 115)
        Me.btnImage7.Name = "btnImage7"
        Me.btnImage7.Size = New System.Drawing.Size(110, 25)
        Me.btnImage7.TabIndex = 20
        Me.btnImage7.Text = "Choose Image 7"
        Me.btnImage7.UseVisualStyleBackColor = True
        '
        'txtImage7
        '
        Me.txtImage7.Location = New System.Drawing.Point(335, 89)
        Me.txtImage7.Name = "txtImage7"
        Me.txtImage7.ReadOnly = True
        Me.txtImage7.Size = New System.Drawing.Size(166, 20)
        Me.txtImage7.TabIndex = 19
        '
        'picImage8
        '
        Me.picImage8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage8.Location = New System.Drawing.Point(268, 148)
        Me.picImage8.Name = "picImage8"
        Me.picImage8.Size = New System.Drawing.Size(61, 61)
        Me.picImage8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage8.TabIndex = 24
        Me.picImage8.TabStop = False
        '
        'btnImage8
        '
        Me.btnImage8.Location = New System.Drawing.Point(357, 184)
        Me.btnImage8.Name = "btnImage8"
        Me.btnImage8.Size = New System.Drawing.Size(110, 25)
        Me.btnImage8.TabIndex = 23
        Me.btnImage8.Text = "Choose Image 8"
        Me.btnImage8.UseVisualStyleBackColor = True
        '
        'txtImage8
        '
        Me.txtImage8.Location = New System.Drawing.Point(335, 158)
        Me.txtImage8.Name = "txtImage8"
        Me.txtImage8.ReadOnly = True
        Me.txtImage8.Size = New System.Drawing.Size(166, 20)
        Me.txtImage8.TabIndex = 22
        '
        'picImage9
        '
        Me.picImage9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage9.Location = New System.Drawing.Point(268, 217)
        Me.picImage9.Name = "picImage9"
        Me.picImage9.Size = New System.Drawing.Size(61, 61)
        Me.picImage9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage9.TabIndex = 27
        Me.picImage9.TabStop = False
        '
        'btnImage9
        '
        Me.btnImage9.Location = New System.Drawing.Point(357, 253)
        Me.btnImage9.Name = "btnImage9"
        Me.btnImage9.Size = New System.Drawing.Size(110, 25)
        Me.btnImage9.TabIndex = 26
        Me.btnImage9.Text = "Choose Image 9"
        Me.btnImage9.UseVisualStyleBackColor = True
        '
        'txtImage9
        '
        Me.txtImage9.Location = New System.Drawing.Point(335, 227)
        Me.txtImage9.Name = "txtImage9"
        Me.txtImage9.ReadOnly = True
        Me.txtImage9.Size = New System.Drawing.Size(166, 20)
        Me.txtImage9.TabIndex = 25
        '
        'picImage10
        '
        Me.picImage10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage10.Location = New System.Drawing.Point(268, 288)
        Me.picImage10.Name = "picImage10"
        Me.picImage10.Size = New System.Drawing.Size(61, 61)
        Me.picImage10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage10.TabIndex = 30
        Me.picImage10.TabStop = False
        '
        'btnImage10
        '
        Me.btnImage10.Location = New System.Drawing.Point(357, 324)
        Me.btnImage10.Name = "btnImage10"
        Me.btnImage10.Size = New System.Drawing.Size(110, 25)
        Me.btnImage10.TabIndex = 29
        Me.btnImage10.Text = "Choose Image 10"
        Me.btnImage10.UseVisualStyleBackColor = True
        '
        'txtImage10
        '
        Me.txtImage10.Location = New System.Drawing.Point(335, 298)
        Me.txtImage10.Name = "txtImage10"
        Me.txtImage10.ReadOnly = True
        Me.txtImage10.Size = New System.Drawing.Size(166, 20)
        Me.txtImage10.TabIndex = 28
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(525, 450)
        Me.Controls.Add(Me.picImage10)
        Me.Controls.Add(Me.btnImage10)
        Me.Controls.Add(Me.txtImage10)
        Me.Controls.Add(Me.picImage9)
        Me.Controls.Add(Me.btnImage9)
        Me.Controls.Add(Me.txtImage9)
        Me.Controls.Add(Me.picImage8)
        Me.Controls.Add(Me.btnImage8)
        Me.Controls.Add(Me.txtImage8)
        Me.Controls.Add(Me.picImage7)
        Me.Controls.Add(Me.btnImage7)
        Me.Controls.Add(Me.txtImage7)
        Me.Controls.Add(Me.picImage6)
        Me.Controls.Add(Me.btnImage6)
        Me.Controls.Add(Me.txtImage6)
        Me.Controls.Add(Me.picImage5)
        Me.Controls.Add(Me.btnImage5)
        Me.Controls.Add(Me.txtImage5)
        Me.Controls.Add(Me.picImage4)
        Me.Controls.Add(Me.btnImage4)
        Me.Controls.Add(Me.txtImage4)
        Me.Controls.Add(Me.picImage3)
        Me.Controls.Add(Me.btnImage3)
        Me.Controls.Add(Me.txtImage3)
        Me.Controls.Add(Me.btnSaveExit)
        Me.Controls.Add(Me.picImage2)
        Me.Controls.Add(Me.btnImage2)
        Me.Controls.Add(Me.txtImage2)
        Me.Controls.Add(Me.picImage1)
        Me.Controls.Add(Me.btnImage1)
        Me.Controls.Add(Me.txtImage1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Windows 7 Logon Screen Rotator"
        CType(Me.picImage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImage3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImage4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImage5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImage6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImage7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImage8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImage9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImage10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtImage1 As System.Windows.Forms.TextBox
    Friend WithEvents dlgImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnImage1 As System.Windows.Forms.Button
    Friend WithEvents picImage1 As System.Windows.Forms.PictureBox
    Friend WithEvents picImage2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnImage2 As System.Windows.Forms.Button
    Friend WithEvents txtImage2 As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveExit As System.Windows.Forms.Button
    Friend WithEvents picImage3 As System.Windows.Forms.PictureBox
    Friend WithEvents btnImage3 As System.Windows.Forms.Button
    Friend WithEvents txtImage3 As System.Windows.Forms.TextBox
    Friend WithEvents picImage4 As System.Windows.Forms.PictureBox
    Friend WithEvents btnImage4 As System.Windows.Forms.Button
    Friend WithEvents txtImage4 As System.Windows.Forms.TextBox
    Friend WithEvents picImage5 As System.Windows.Forms.PictureBox
    Friend WithEvents btnImage5 As System.Windows.Forms.Button
    Friend WithEvents txtImage5 As System.Windows.Forms.TextBox
    Friend WithEvents picImage6 As System.Windows.Forms.PictureBox
    Friend WithEvents btnImage6 As System.Windows.Forms.Button
    Friend WithEvents txtImage6 As System.Windows.Forms.TextBox
    Friend WithEvents picImage7 As System.Windows.Forms.PictureBox
    Friend WithEvents btnImage7 As System.Windows.Forms.Button
    Friend WithEvents txtImage7 As System.Windows.Forms.TextBox
    Friend WithEvents picImage8 As System.Windows.Forms.PictureBox
    Friend WithEvents btnImage8 As System.Windows.Forms.Button
    Friend WithEvents txtImage8 As System.Windows.Forms.TextBox
    Friend WithEvents picImage9 As System.Windows.Forms.PictureBox
    Friend WithEvents btnImage9 As System.Windows.Forms.Button
    Friend WithEvents txtImage9 As System.Windows.Forms.TextBox
    Friend WithEvents picImage10 As System.Windows.Forms.PictureBox
    Friend WithEvents btnImage10 As System.Windows.Forms.Button
    Friend WithEvents txtImage10 As System.Windows.Forms.TextBox

End Class
