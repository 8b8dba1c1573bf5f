<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiaAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DiaAbout))
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblProductName = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lblBDoor = New System.Windows.Forms.Label
        Me.lblLicenseTo = New System.Windows.Forms.Label
        Me.lblWarning = New System.Windows.Forms.Label
        Me.gbPath = New System.Windows.Forms.GroupBox
        Me.lblComputerName = New System.Windows.Forms.Label
        Me.lblCNTitle = New System.Windows.Forms.Label
        Me.lblDataPathValue = New System.Windows.Forms.Label
        Me.lblAppPathValue = New System.Windows.Forms.Label
        Me.lblDataPath = New System.Windows.Forms.Label
        Me.lblAppPath = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.lblSerial = New System.Windows.Forms.Label
        Me.lblEdition = New System.Windows.Forms.Label
        Me.gbPath.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(497, 385)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 22)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "&OK"
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(175, 202)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(182, 13)
        Me.lblVersion.TabIndex = 9
        Me.lblVersion.Text = "Version"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProductName
        '
        Me.lblProductName.BackColor = System.Drawing.Color.Transparent
        Me.lblProductName.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductName.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblProductName.Location = New System.Drawing.Point(208, 21)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Size = New System.Drawing.Size(184, 24)
        Me.lblProductName.TabIndex = 10
        Me.lblProductName.Text = "Product Name"
        Me.lblProductName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(201, 150)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(40, 13)
        Me.lblName.TabIndex = 11
        Me.lblName.Text = "Name"
        '
        'lblCopyright
        '
        Me.lblCopyright.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyright.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.Location = New System.Drawing.Point(39, 300)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(511, 13)
        Me.lblCopyright.TabIndex = 12
        Me.lblCopyright.Text = "Copyright"
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBDoor
        '
        Me.lblBDoor.BackColor = System.Drawing.Color.Transparent
        Me.lblBDoor.Location = New System.Drawing.Point(68, 9)
        Me.lblBDoor.Name = "lblBDoor"
        Me.lblBDoor.Size = New System.Drawing.Size(15, 21)
        Me.lblBDoor.TabIndex = 13
        '
        'lblLicenseTo
        '
        Me.lblLicenseTo.AutoSize = True
        Me.lblLicenseTo.BackColor = System.Drawing.Color.Transparent
        Me.lblLicenseTo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseTo.Location = New System.Drawing.Point(175, 110)
        Me.lblLicenseTo.Name = "lblLicenseTo"
        Me.lblLicenseTo.Size = New System.Drawing.Size(182, 13)
        Me.lblLicenseTo.TabIndex = 14
        Me.lblLicenseTo.Text = "This product is licensed to:"
        '
        'lblWarning
        '
        Me.lblWarning.BackColor = System.Drawing.Color.Transparent
        Me.lblWarning.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarning.Location = New System.Drawing.Point(24, 316)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(548, 40)
        Me.lblWarning.TabIndex = 15
        Me.lblWarning.Text = resources.GetString("lblWarning.Text")
        Me.lblWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbPath
        '
        Me.gbPath.BackColor = System.Drawing.Color.Transparent
        Me.gbPath.Controls.Add(Me.lblComputerName)
        Me.gbPath.Controls.Add(Me.lblCNTitle)
        Me.gbPath.Controls.Add(Me.lblDataPathValue)
        Me.gbPath.Controls.Add(Me.lblAppPathValue)
        Me.gbPath.Controls.Add(Me.lblDataPath)
        Me.gbPath.Controls.Add(Me.lblAppPath)
        Me.gbPath.Location = New System.Drawing.Point(12, 227)
        Me.gbPath.Name = "gbPath"
        Me.gbPath.Size = New System.Drawing.Size(572, 70)
        Me.gbPath.TabIndex = 16
        Me.gbPath.TabStop = False
        '
        'lblComputerName
        '
        Me.lblComputerName.AutoSize = True
        Me.lblComputerName.BackColor = System.Drawing.Color.Transparent
        Me.lblComputerName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComputerName.Location = New System.Drawing.Point(133, 49)
        Me.lblComputerName.Name = "lblComputerName"
        Me.lblComputerName.Size = New System.Drawing.Size(101, 13)
        Me.lblComputerName.TabIndex = 20
        Me.lblComputerName.Text = "Computer Name"
        '
        'lblCNTitle
        '
        Me.lblCNTitle.AutoSize = True
        Me.lblCNTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblCNTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCNTitle.Location = New System.Drawing.Point(12, 49)
        Me.lblCNTitle.Name = "lblCNTitle"
        Me.lblCNTitle.Size = New System.Drawing.Size(115, 13)
        Me.lblCNTitle.TabIndex = 14
        Me.lblCNTitle.Text = "Computer Name:"
        Me.lblCNTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDataPathValue
        '
        Me.lblDataPathValue.BackColor = System.Drawing.Color.Transparent
        Me.lblDataPathValue.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataPathValue.Location = New System.Drawing.Point(133, 31)
        Me.lblDataPathValue.Name = "lblDataPathValue"
        Me.lblDataPathValue.Size = New System.Drawing.Size(390, 13)
        Me.lblDataPathValue.TabIndex = 13
        Me.lblDataPathValue.Text = "Data path"
        '
        'lblAppPathValue
        '
        Me.lblAppPathValue.BackColor = System.Drawing.Color.Transparent
        Me.lblAppPathValue.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppPathValue.Location = New System.Drawing.Point(133, 14)
        Me.lblAppPathValue.Name = "lblAppPathValue"
        Me.lblAppPathValue.Size = New System.Drawing.Size(390, 13)
        Me.lblAppPathValue.TabIndex = 12
        Me.lblAppPathValue.Text = "Application Path"
        '
        'lblDataPath
        '
        Me.lblDataPath.AutoSize = True
        Me.lblDataPath.BackColor = System.Drawing.Color.Transparent
        Me.lblDataPath.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataPath.Location = New System.Drawing.Point(12, 31)
        Me.lblDataPath.Name = "lblDataPath"
        Me.lblDataPath.Size = New System.Drawing.Size(74, 13)
        Me.lblDataPath.TabIndex = 11
        Me.lblDataPath.Text = "Data Path:"
        Me.lblDataPath.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAppPath
        '
        Me.lblAppPath.AutoSize = True
        Me.lblAppPath.BackColor = System.Drawing.Color.Transparent
        Me.lblAppPath.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppPath.Location = New System.Drawing.Point(11, 14)
        Me.lblAppPath.Name = "lblAppPath"
        Me.lblAppPath.Size = New System.Drawing.Size(117, 13)
        Me.lblAppPath.TabIndex = 10
        Me.lblAppPath.Text = "Application Path:"
        Me.lblAppPath.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblCompany.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(201, 133)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(62, 13)
        Me.lblCompany.TabIndex = 17
        Me.lblCompany.Text = "Company"
        '
        'lblSerial
        '
        Me.lblSerial.AutoSize = True
        Me.lblSerial.BackColor = System.Drawing.Color.Transparent
        Me.lblSerial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerial.Location = New System.Drawing.Point(201, 169)
        Me.lblSerial.Name = "lblSerial"
        Me.lblSerial.Size = New System.Drawing.Size(40, 13)
        Me.lblSerial.TabIndex = 18
        Me.lblSerial.Text = "Serial"
        '
        'lblEdition
        '
        Me.lblEdition.BackColor = System.Drawing.Color.Transparent
        Me.lblEdition.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEdition.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblEdition.Location = New System.Drawing.Point(204, 48)
        Me.lblEdition.Name = "lblEdition"
        Me.lblEdition.Size = New System.Drawing.Size(188, 24)
        Me.lblEdition.TabIndex = 19
        Me.lblEdition.Text = "Professional Edition"
        Me.lblEdition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DiaAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.About_screen
        Me.ClientSize = New System.Drawing.Size(596, 424)
        Me.Controls.Add(Me.lblEdition)
        Me.Controls.Add(Me.lblSerial)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.gbPath)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.lblLicenseTo)
        Me.Controls.Add(Me.lblBDoor)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblProductName)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DiaAbout"
        Me.Padding = New System.Windows.Forms.Padding(9)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.TopMost = True
        Me.gbPath.ResumeLayout(False)
        Me.gbPath.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblProductName As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblBDoor As System.Windows.Forms.Label
    Friend WithEvents lblLicenseTo As System.Windows.Forms.Label
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents gbPath As System.Windows.Forms.GroupBox
    Friend WithEvents lblDataPathValue As System.Windows.Forms.Label
    Friend WithEvents lblAppPathValue As System.Windows.Forms.Label
    Friend WithEvents lblDataPath As System.Windows.Forms.Label
    Friend WithEvents lblAppPath As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblSerial As System.Windows.Forms.Label
    Friend WithEvents lblEdition As System.Windows.Forms.Label
    Friend WithEvents lblComputerName As System.Windows.Forms.Label
    Friend WithEvents lblCNTitle As System.Windows.Forms.Label

End Class
