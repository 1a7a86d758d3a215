<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ABCFun
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ABCFun))
    Me.Label1 = New System.Windows.Forms.Label()
    Me.PictureBox = New System.Windows.Forms.PictureBox()
    Me.btnA = New System.Windows.Forms.Button()
    Me.PanelRight = New System.Windows.Forms.Panel()
    Me.PanelLeft = New System.Windows.Forms.Panel()
    Me.PanelBottom = New System.Windows.Forms.Panel()
    Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.PanelBottom.SuspendLayout()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Font = New System.Drawing.Font("Comic Sans MS", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.Crimson
    Me.Label1.Location = New System.Drawing.Point(0, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(722, 73)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Press a key to start"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'PictureBox
    '
    Me.PictureBox.Image = Global.ABCFUN.My.Resources.Resources.abc2
    Me.PictureBox.InitialImage = Nothing
    Me.PictureBox.Location = New System.Drawing.Point(41, 58)
    Me.PictureBox.MinimumSize = New System.Drawing.Size(638, 409)
    Me.PictureBox.Name = "PictureBox"
    Me.PictureBox.Size = New System.Drawing.Size(638, 409)
    Me.PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
    Me.PictureBox.TabIndex = 1
    Me.PictureBox.TabStop = False
    '
    'btnA
    '
    Me.btnA.BackColor = System.Drawing.Color.Transparent
    Me.btnA.FlatAppearance.BorderSize = 0
    Me.btnA.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.btnA.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
    Me.btnA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnA.Font = New System.Drawing.Font("Comic Sans MS", 26.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnA.ForeColor = System.Drawing.Color.Crimson
    Me.btnA.Location = New System.Drawing.Point(3, 0)
    Me.btnA.Name = "btnA"
    Me.btnA.Size = New System.Drawing.Size(52, 52)
    Me.btnA.TabIndex = 3
    Me.btnA.TabStop = False
    Me.btnA.Text = "A"
    Me.btnA.UseVisualStyleBackColor = False
    Me.btnA.Visible = False
    '
    'PanelRight
    '
    Me.PanelRight.Location = New System.Drawing.Point(672, 58)
    Me.PanelRight.Name = "PanelRight"
    Me.PanelRight.Size = New System.Drawing.Size(50, 409)
    Me.PanelRight.TabIndex = 4
    '
    'PanelLeft
    '
    Me.PanelLeft.Location = New System.Drawing.Point(3, 58)
    Me.PanelLeft.Name = "PanelLeft"
    Me.PanelLeft.Size = New System.Drawing.Size(50, 409)
    Me.PanelLeft.TabIndex = 5
    '
    'PanelBottom
    '
    Me.PanelBottom.Controls.Add(Me.LinkLabel1)
    Me.PanelBottom.Controls.Add(Me.Label2)
    Me.PanelBottom.Location = New System.Drawing.Point(3, 473)
    Me.PanelBottom.Name = "PanelBottom"
    Me.PanelBottom.Size = New System.Drawing.Size(719, 15)
    Me.PanelBottom.TabIndex = 6
    '
    'LinkLabel1
    '
    Me.LinkLabel1.AutoSize = True
    Me.LinkLabel1.Dock = System.Windows.Forms.DockStyle.Right
    Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LinkLabel1.Location = New System.Drawing.Point(438, 0)
    Me.LinkLabel1.Name = "LinkLabel1"
    Me.LinkLabel1.Size = New System.Drawing.Size(281, 15)
    Me.LinkLabel1.TabIndex = 4
    Me.LinkLabel1.TabStop = True
    Me.LinkLabel1.Text = "How to buy ABC Fun for $2.99 or even less!"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Blue
    Me.Label2.Location = New System.Drawing.Point(0, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(413, 13)
    Me.Label2.TabIndex = 3
    Me.Label2.Text = "This is a trial version of the software. If you like it please buy a license."
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Timer1
    '
    Me.Timer1.Enabled = True
    Me.Timer1.Interval = 200
    '
    'ABCFun
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(722, 500)
    Me.Controls.Add(Me.PanelBottom)
    Me.Controls.Add(Me.PanelLeft)
    Me.Controls.Add(Me.PanelRight)
    Me.Controls.Add(Me.btnA)
    Me.Controls.Add(Me.PictureBox)
    Me.Controls.Add(Me.Label1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.MinimumSize = New System.Drawing.Size(730, 527)
    Me.Name = "ABCFun"
    Me.Text = "ABC Fun - Trial Version"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
    Me.PanelBottom.ResumeLayout(False)
    Me.PanelBottom.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
  Friend WithEvents btnA As System.Windows.Forms.Button
  Friend WithEvents PanelRight As System.Windows.Forms.Panel
  Friend WithEvents PanelLeft As System.Windows.Forms.Panel
  Friend WithEvents PanelBottom As System.Windows.Forms.Panel
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
  Friend WithEvents Timer1 As System.Windows.Forms.Timer


End Class
