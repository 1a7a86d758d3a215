<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddContent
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddContent))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtWord = New System.Windows.Forms.TextBox
        Me.txtImagePath = New System.Windows.Forms.TextBox
        Me.cmdBrowseImage = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdBrowseSound = New System.Windows.Forms.Button
        Me.txtSoundPath = New System.Windows.Forms.TextBox
        Me.cmdTestSound = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCance = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Word/phrase"
        '
        'txtWord
        '
        Me.txtWord.Location = New System.Drawing.Point(112, 67)
        Me.txtWord.Name = "txtWord"
        Me.txtWord.Size = New System.Drawing.Size(197, 20)
        Me.txtWord.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtWord, "Enter the word or phrase you want to appear in ABC Fun when this" & "content is displ" & _
                "ayed.")
        '
        'txtImagePath
        '
        Me.txtImagePath.Location = New System.Drawing.Point(112, 93)
        Me.txtImagePath.Name = "txtImagePath"
        Me.txtImagePath.ReadOnly = True
        Me.txtImagePath.Size = New System.Drawing.Size(241, 20)
        Me.txtImagePath.TabIndex = 2
        Me.txtImagePath.TabStop = False
        '
        'cmdBrowseImage
        '
        Me.cmdBrowseImage.Location = New System.Drawing.Point(366, 93)
        Me.cmdBrowseImage.Name = "cmdBrowseImage"
        Me.cmdBrowseImage.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowseImage.TabIndex = 2
        Me.cmdBrowseImage.Text = "Browse..."
        Me.cmdBrowseImage.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Image file"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Sound file"
        '
        'cmdBrowseSound
        '
        Me.cmdBrowseSound.Location = New System.Drawing.Point(366, 119)
        Me.cmdBrowseSound.Name = "cmdBrowseSound"
        Me.cmdBrowseSound.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowseSound.TabIndex = 3
        Me.cmdBrowseSound.Text = "Browse..."
        Me.cmdBrowseSound.UseVisualStyleBackColor = True
        '
        'txtSoundPath
        '
        Me.txtSoundPath.Location = New System.Drawing.Point(112, 119)
        Me.txtSoundPath.Name = "txtSoundPath"
        Me.txtSoundPath.ReadOnly = True
        Me.txtSoundPath.Size = New System.Drawing.Size(241, 20)
        Me.txtSoundPath.TabIndex = 5
        Me.txtSoundPath.TabStop = False
        '
        'cmdTestSound
        '
        Me.cmdTestSound.Enabled = False
        Me.cmdTestSound.Location = New System.Drawing.Point(465, 119)
        Me.cmdTestSound.Name = "cmdTestSound"
        Me.cmdTestSound.Size = New System.Drawing.Size(68, 23)
        Me.cmdTestSound.TabIndex = 8
        Me.cmdTestSound.TabStop = False
        Me.cmdTestSound.Text = "Play Again"
        Me.ToolTip1.SetToolTip(Me.cmdTestSound, "Play the sound file.")
        Me.cmdTestSound.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(465, 51)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(68, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(355, 158)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(86, 24)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "Import"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCance
        '
        Me.cmdCance.Location = New System.Drawing.Point(447, 158)
        Me.cmdCance.Name = "cmdCance"
        Me.cmdCance.Size = New System.Drawing.Size(86, 24)
        Me.cmdCance.TabIndex = 5
        Me.cmdCance.Text = "Close"
        Me.cmdCance.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(27, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(414, 40)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Enter word or phrase you want to appear in ABC Fun and browse to image and sound " & _
            "files to add your own content to ABC fun."
        '
        'AddContent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(545, 192)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdCance)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmdTestSound)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdBrowseSound)
        Me.Controls.Add(Me.txtSoundPath)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdBrowseImage)
        Me.Controls.Add(Me.txtImagePath)
        Me.Controls.Add(Me.txtWord)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AddContent"
        Me.Text = "Add Media Content to ABC Fun"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtWord As System.Windows.Forms.TextBox
    Friend WithEvents txtImagePath As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowseImage As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdBrowseSound As System.Windows.Forms.Button
    Friend WithEvents txtSoundPath As System.Windows.Forms.TextBox
    Friend WithEvents cmdTestSound As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCance As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
