<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Me.lblName = New System.Windows.Forms.Label
        Me.lblVer = New System.Windows.Forms.Label
        Me.lblCopy = New System.Windows.Forms.Label
        Me.pic = New System.Windows.Forms.PictureBox
        Me.lnk = New System.Windows.Forms.LinkLabel
        Me.lnkProdukt = New System.Windows.Forms.LinkLabel
        Me.cmdOk = New System.Windows.Forms.Button
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblName.Location = New System.Drawing.Point(50, 9)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(52, 13)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "lblName"
        '
        'lblVer
        '
        Me.lblVer.AutoSize = True
        Me.lblVer.Location = New System.Drawing.Point(50, 31)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(33, 13)
        Me.lblVer.TabIndex = 1
        Me.lblVer.Text = "lblVer"
        '
        'lblCopy
        '
        Me.lblCopy.AutoSize = True
        Me.lblCopy.Location = New System.Drawing.Point(50, 51)
        Me.lblCopy.Name = "lblCopy"
        Me.lblCopy.Size = New System.Drawing.Size(41, 13)
        Me.lblCopy.TabIndex = 2
        Me.lblCopy.Text = "lblCopy"
        '
        'pic
        '
        Me.pic.Location = New System.Drawing.Point(12, 9)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(32, 32)
        Me.pic.TabIndex = 3
        Me.pic.TabStop = False
        '
        'lnk
        '
        Me.lnk.Location = New System.Drawing.Point(101, 9)
        Me.lnk.Name = "lnk"
        Me.lnk.Size = New System.Drawing.Size(169, 13)
        Me.lnk.TabIndex = 4
        Me.lnk.TabStop = True
        Me.lnk.Text = "lnk"
        Me.lnk.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkProdukt
        '
        Me.lnkProdukt.Location = New System.Drawing.Point(101, 31)
        Me.lnkProdukt.Name = "lnkProdukt"
        Me.lnkProdukt.Size = New System.Drawing.Size(169, 13)
        Me.lnkProdukt.TabIndex = 5
        Me.lnkProdukt.TabStop = True
        Me.lnkProdukt.Text = "lnkProdukt"
        Me.lnkProdukt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(104, 83)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 23)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(277, 118)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.lnkProdukt)
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.lblCopy)
        Me.Controls.Add(Me.lblVer)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lnk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "about"
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblVer As System.Windows.Forms.Label
    Friend WithEvents lblCopy As System.Windows.Forms.Label
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents lnk As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkProdukt As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdOk As System.Windows.Forms.Button
End Class
