<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Register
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Register))
        Me.lblBuy = New System.Windows.Forms.LinkLabel
        Me.lblMain = New System.Windows.Forms.Label
        Me.btnRegister = New System.Windows.Forms.Button
        Me.txtSerialNumber = New System.Windows.Forms.TextBox
        Me.lblWeb = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'lblBuy
        '
        Me.lblBuy.AutoSize = True
        Me.lblBuy.Location = New System.Drawing.Point(209, 153)
        Me.lblBuy.Name = "lblBuy"
        Me.lblBuy.Size = New System.Drawing.Size(61, 13)
        Me.lblBuy.TabIndex = 4
        Me.lblBuy.TabStop = True
        Me.lblBuy.Text = "How to buy"
        '
        'lblMain
        '
        Me.lblMain.Location = New System.Drawing.Point(12, 9)
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Size = New System.Drawing.Size(265, 105)
        Me.lblMain.TabIndex = 5
        Me.lblMain.Text = "Label1"
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(205, 127)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(75, 23)
        Me.btnRegister.TabIndex = 6
        Me.btnRegister.Text = "Register"
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Location = New System.Drawing.Point(12, 127)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(184, 20)
        Me.txtSerialNumber.TabIndex = 7
        '
        'lblWeb
        '
        Me.lblWeb.AutoSize = True
        Me.lblWeb.Location = New System.Drawing.Point(12, 130)
        Me.lblWeb.Name = "lblWeb"
        Me.lblWeb.Size = New System.Drawing.Size(166, 13)
        Me.lblWeb.TabIndex = 8
        Me.lblWeb.TabStop = True
        Me.lblWeb.Text = "Visit our website for more content."
        '
        'Register
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(282, 174)
        Me.Controls.Add(Me.lblWeb)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.lblMain)
        Me.Controls.Add(Me.lblBuy)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Register"
        Me.Text = "ABC Fun Registration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblBuy As System.Windows.Forms.LinkLabel
    Friend WithEvents lblMain As System.Windows.Forms.Label
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblWeb As System.Windows.Forms.LinkLabel

End Class
