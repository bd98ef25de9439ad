<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.pbbgimage = New System.Windows.Forms.PictureBox
        Me.btninstall = New System.Windows.Forms.Button
        Me.lblNoImage = New System.Windows.Forms.Label
        Me.readmetxt = New System.Windows.Forms.RichTextBox
        Me.btnend = New System.Windows.Forms.Button
        Me.txtdriveletter = New System.Windows.Forms.TextBox
        Me.lbldrive = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.pbbgimage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbbgimage
        '
        Me.pbbgimage.BackColor = System.Drawing.Color.Transparent
        Me.pbbgimage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbbgimage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbbgimage.Location = New System.Drawing.Point(12, 183)
        Me.pbbgimage.Name = "pbbgimage"
        Me.pbbgimage.Size = New System.Drawing.Size(320, 171)
        Me.pbbgimage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbbgimage.TabIndex = 0
        Me.pbbgimage.TabStop = False
        '
        'btninstall
        '
        Me.btninstall.Location = New System.Drawing.Point(338, 303)
        Me.btninstall.Name = "btninstall"
        Me.btninstall.Size = New System.Drawing.Size(137, 23)
        Me.btninstall.TabIndex = 2
        Me.btninstall.Text = "Install"
        Me.btninstall.UseVisualStyleBackColor = True
        '
        'lblNoImage
        '
        Me.lblNoImage.AutoSize = True
        Me.lblNoImage.BackColor = System.Drawing.Color.Transparent
        Me.lblNoImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoImage.ForeColor = System.Drawing.Color.White
        Me.lblNoImage.Location = New System.Drawing.Point(89, 253)
        Me.lblNoImage.Name = "lblNoImage"
        Me.lblNoImage.Size = New System.Drawing.Size(154, 18)
        Me.lblNoImage.TabIndex = 3
        Me.lblNoImage.Text = "No Image Specified"
        '
        'readmetxt
        '
        Me.readmetxt.BackColor = System.Drawing.Color.White
        Me.readmetxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.readmetxt.Location = New System.Drawing.Point(12, 12)
        Me.readmetxt.Name = "readmetxt"
        Me.readmetxt.ReadOnly = True
        Me.readmetxt.Size = New System.Drawing.Size(463, 165)
        Me.readmetxt.TabIndex = 5
        Me.readmetxt.Text = ""
        '
        'btnend
        '
        Me.btnend.Location = New System.Drawing.Point(339, 332)
        Me.btnend.Name = "btnend"
        Me.btnend.Size = New System.Drawing.Size(137, 23)
        Me.btnend.TabIndex = 6
        Me.btnend.Text = "Close"
        Me.btnend.UseVisualStyleBackColor = True
        '
        'txtdriveletter
        '
        Me.txtdriveletter.Location = New System.Drawing.Point(338, 277)
        Me.txtdriveletter.Name = "txtdriveletter"
        Me.txtdriveletter.Size = New System.Drawing.Size(137, 20)
        Me.txtdriveletter.TabIndex = 7
        '
        'lbldrive
        '
        Me.lbldrive.AutoSize = True
        Me.lbldrive.BackColor = System.Drawing.Color.Transparent
        Me.lbldrive.ForeColor = System.Drawing.Color.White
        Me.lbldrive.Location = New System.Drawing.Point(335, 261)
        Me.lbldrive.Name = "lbldrive"
        Me.lbldrive.Size = New System.Drawing.Size(89, 13)
        Me.lbldrive.TabIndex = 8
        Me.lbldrive.Text = "PSP Drive Letter:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(12, 254)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(0, 20)
        Me.TextBox2.TabIndex = 9
        Me.TextBox2.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.LinkLabel1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(339, 177)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(136, 80)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Information"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Author:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Website:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.LinkColor = System.Drawing.Color.White
        Me.LinkLabel1.Location = New System.Drawing.Point(6, 55)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(123, 13)
        Me.LinkLabel1.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(46, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Label3"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(487, 367)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.lbldrive)
        Me.Controls.Add(Me.txtdriveletter)
        Me.Controls.Add(Me.btnend)
        Me.Controls.Add(Me.readmetxt)
        Me.Controls.Add(Me.lblNoImage)
        Me.Controls.Add(Me.btninstall)
        Me.Controls.Add(Me.pbbgimage)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Checking application information..."
        CType(Me.pbbgimage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbbgimage As System.Windows.Forms.PictureBox
    Friend WithEvents btninstall As System.Windows.Forms.Button
    Friend WithEvents lblNoImage As System.Windows.Forms.Label
    Friend WithEvents readmetxt As System.Windows.Forms.RichTextBox
    Friend WithEvents btnend As System.Windows.Forms.Button
    Friend WithEvents txtdriveletter As System.Windows.Forms.TextBox
    Friend WithEvents lbldrive As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
