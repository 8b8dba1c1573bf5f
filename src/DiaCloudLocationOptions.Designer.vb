<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiaCloudLocationOptions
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
        Me.components = New System.ComponentModel.Container()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.btnDatabase = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnCloudBrowse = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCloudPath = New System.Windows.Forms.TextBox()
        Me.picCloud = New System.Windows.Forms.PictureBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.lblExistingHeader = New System.Windows.Forms.Label()
        Me.tmrtpCloud = New System.Windows.Forms.Timer(Me.components)
        Me.ofdCloud = New System.Windows.Forms.OpenFileDialog()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCloud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnContinue
        '
        Me.btnContinue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnContinue.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnContinue.Enabled = False
        Me.btnContinue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnContinue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnContinue.Location = New System.Drawing.Point(531, 274)
        Me.btnContinue.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(80, 28)
        Me.btnContinue.TabIndex = 44
        Me.btnContinue.Text = "Ok"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Cancel_Button.Location = New System.Drawing.Point(434, 274)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(80, 28)
        Me.Cancel_Button.TabIndex = 42
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'btnDatabase
        '
        Me.btnDatabase.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.btnDatabase.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnDatabase.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDatabase.Location = New System.Drawing.Point(168, 274)
        Me.btnDatabase.Name = "btnDatabase"
        Me.btnDatabase.Size = New System.Drawing.Size(210, 28)
        Me.btnDatabase.TabIndex = 43
        Me.btnDatabase.Text = "Switch to a Direct Connection..."
        Me.btnDatabase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDatabase.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.DalnoLix.My.Resources.Resources.Open_software_graphic
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(101, 290)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 45
        Me.PictureBox1.TabStop = False
        '
        'btnCloudBrowse
        '
        Me.btnCloudBrowse.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCloudBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCloudBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCloudBrowse.Location = New System.Drawing.Point(540, 107)
        Me.btnCloudBrowse.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCloudBrowse.Name = "btnCloudBrowse"
        Me.btnCloudBrowse.Size = New System.Drawing.Size(71, 23)
        Me.btnCloudBrowse.TabIndex = 51
        Me.btnCloudBrowse.Text = "Browse..."
        Me.btnCloudBrowse.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(143, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 16)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Cloud Location:"
        '
        'txtCloudPath
        '
        Me.txtCloudPath.Location = New System.Drawing.Point(146, 110)
        Me.txtCloudPath.Name = "txtCloudPath"
        Me.txtCloudPath.Size = New System.Drawing.Size(379, 20)
        Me.txtCloudPath.TabIndex = 49
        '
        'picCloud
        '
        Me.picCloud.Image = Global.DalnoLix.My.Resources.Resources.icon_Cloud_9_27_12B
        Me.picCloud.Location = New System.Drawing.Point(144, 17)
        Me.picCloud.Name = "picCloud"
        Me.picCloud.Size = New System.Drawing.Size(38, 18)
        Me.picCloud.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCloud.TabIndex = 48
        Me.picCloud.TabStop = False
        '
        'lblHeader
        '
        Me.lblHeader.AutoSize = True
        Me.lblHeader.Font = New System.Drawing.Font("Trebuchet MS", 18.0!)
        Me.lblHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHeader.Location = New System.Drawing.Point(188, 12)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(241, 29)
        Me.lblHeader.TabIndex = 47
        Me.lblHeader.Text = "Cloud Location Setup"
        '
        'lblExistingHeader
        '
        Me.lblExistingHeader.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblExistingHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblExistingHeader.Location = New System.Drawing.Point(143, 55)
        Me.lblExistingHeader.Name = "lblExistingHeader"
        Me.lblExistingHeader.Size = New System.Drawing.Size(480, 27)
        Me.lblExistingHeader.TabIndex = 46
        Me.lblExistingHeader.Text = "Browse to the ZalvaRex Cloud location on the PC.  See your adminstrator for detai" & _
    "ls."
        '
        'tmrtpCloud
        '
        Me.tmrtpCloud.Enabled = True
        Me.tmrtpCloud.Interval = 500
        '
        'ofdCloud
        '
        Me.ofdCloud.DefaultExt = "Cloud"
        Me.ofdCloud.DereferenceLinks = False
        Me.ofdCloud.FileName = "ZalvaRex"
        Me.ofdCloud.Filter = """ZalvaRex Cloud""| *.Cloud"
        '
        'DiaCloudLocationOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(643, 322)
        Me.Controls.Add(Me.btnCloudBrowse)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCloudPath)
        Me.Controls.Add(Me.picCloud)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.lblExistingHeader)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.btnDatabase)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "DiaCloudLocationOptions"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCloud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents btnDatabase As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCloudBrowse As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCloudPath As System.Windows.Forms.TextBox
    Friend WithEvents picCloud As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblExistingHeader As System.Windows.Forms.Label
    Friend WithEvents tmrtpCloud As System.Windows.Forms.Timer
    Friend WithEvents ofdCloud As System.Windows.Forms.OpenFileDialog
End Class
