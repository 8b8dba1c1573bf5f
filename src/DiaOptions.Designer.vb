<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiaOptions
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.tcOptions = New System.Windows.Forms.TabControl()
        Me.tcpViewOptions = New System.Windows.Forms.TabPage()
        Me.chkDisplayHours = New System.Windows.Forms.CheckBox()
        Me.chkViewTransactions = New System.Windows.Forms.CheckBox()
        Me.gboxHotKey = New System.Windows.Forms.GroupBox()
        Me.cmbBoxHotKey = New System.Windows.Forms.ComboBox()
        Me.cboxMinimize = New System.Windows.Forms.CheckBox()
        Me.cboxEnableStartup = New System.Windows.Forms.CheckBox()
        Me.cboxDisplayKeypad = New System.Windows.Forms.CheckBox()
        Me.tcpRestrictions = New System.Windows.Forms.TabPage()
        Me.cboxEnableOnsiteOffsite = New System.Windows.Forms.CheckBox()
        Me.cboxEnableInOut = New System.Windows.Forms.CheckBox()
        Me.lblPINNote = New System.Windows.Forms.Label()
        Me.cboxEnablePIN = New System.Windows.Forms.CheckBox()
        Me.cboxMessaging = New System.Windows.Forms.CheckBox()
        Me.cboxIDEnable = New System.Windows.Forms.CheckBox()
        Me.tcpUserRestriction = New System.Windows.Forms.TabPage()
        Me.dgvUsers = New System.Windows.Forms.DataGridView()
        Me.colEnabled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colUserID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLocation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDepartment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkUnSelectAll = New System.Windows.Forms.CheckBox()
        Me.chkSelectAll = New System.Windows.Forms.CheckBox()
        Me.tcpInstallation = New System.Windows.Forms.TabPage()
        Me.chkCSV = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtClockName = New System.Windows.Forms.TextBox()
        Me.chkEnableLocation = New System.Windows.Forms.CheckBox()
        Me.cboxLocation = New System.Windows.Forms.ComboBox()
        Me.DstpNetwork = New DalnoLix.dstpNetwork()
        Me.ta2700 = New DalnoLix.dstpNetworkTableAdapters.tbl2700TableAdapter()
        Me.ofdFindDatabase = New System.Windows.Forms.OpenFileDialog()
        Me.fbdCloudFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tcOptions.SuspendLayout()
        Me.tcpViewOptions.SuspendLayout()
        Me.gboxHotKey.SuspendLayout()
        Me.tcpRestrictions.SuspendLayout()
        Me.tcpUserRestriction.SuspendLayout()
        CType(Me.dgvUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcpInstallation.SuspendLayout()
        CType(Me.DstpNetwork, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(328, 345)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 36)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 4)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 28)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 4)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 28)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'tcOptions
        '
        Me.tcOptions.Controls.Add(Me.tcpViewOptions)
        Me.tcOptions.Controls.Add(Me.tcpRestrictions)
        Me.tcOptions.Controls.Add(Me.tcpUserRestriction)
        Me.tcOptions.Controls.Add(Me.tcpInstallation)
        Me.tcOptions.Location = New System.Drawing.Point(5, 9)
        Me.tcOptions.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tcOptions.Name = "tcOptions"
        Me.tcOptions.SelectedIndex = 0
        Me.tcOptions.Size = New System.Drawing.Size(481, 317)
        Me.tcOptions.TabIndex = 1
        '
        'tcpViewOptions
        '
        Me.tcpViewOptions.Controls.Add(Me.chkDisplayHours)
        Me.tcpViewOptions.Controls.Add(Me.chkViewTransactions)
        Me.tcpViewOptions.Controls.Add(Me.gboxHotKey)
        Me.tcpViewOptions.Controls.Add(Me.cboxMinimize)
        Me.tcpViewOptions.Controls.Add(Me.cboxEnableStartup)
        Me.tcpViewOptions.Controls.Add(Me.cboxDisplayKeypad)
        Me.tcpViewOptions.Location = New System.Drawing.Point(4, 25)
        Me.tcpViewOptions.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tcpViewOptions.Name = "tcpViewOptions"
        Me.tcpViewOptions.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tcpViewOptions.Size = New System.Drawing.Size(473, 288)
        Me.tcpViewOptions.TabIndex = 0
        Me.tcpViewOptions.Text = "View Options"
        Me.tcpViewOptions.UseVisualStyleBackColor = True
        '
        'chkDisplayHours
        '
        Me.chkDisplayHours.AutoSize = True
        Me.chkDisplayHours.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisplayHours.Location = New System.Drawing.Point(34, 217)
        Me.chkDisplayHours.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkDisplayHours.Name = "chkDisplayHours"
        Me.chkDisplayHours.Size = New System.Drawing.Size(271, 20)
        Me.chkDisplayHours.TabIndex = 6
        Me.chkDisplayHours.Text = "Display Total Hours instead of last transaction"
        Me.chkDisplayHours.UseVisualStyleBackColor = True
        Me.chkDisplayHours.Visible = False
        '
        'chkViewTransactions
        '
        Me.chkViewTransactions.AutoSize = True
        Me.chkViewTransactions.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkViewTransactions.Location = New System.Drawing.Point(34, 243)
        Me.chkViewTransactions.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkViewTransactions.Name = "chkViewTransactions"
        Me.chkViewTransactions.Size = New System.Drawing.Size(323, 20)
        Me.chkViewTransactions.TabIndex = 5
        Me.chkViewTransactions.Text = "Enable Users to View their Transactions  (Hot Key: F10)"
        Me.chkViewTransactions.UseVisualStyleBackColor = True
        '
        'gboxHotKey
        '
        Me.gboxHotKey.Controls.Add(Me.cmbBoxHotKey)
        Me.gboxHotKey.Location = New System.Drawing.Point(64, 87)
        Me.gboxHotKey.Name = "gboxHotKey"
        Me.gboxHotKey.Size = New System.Drawing.Size(311, 93)
        Me.gboxHotKey.TabIndex = 3
        Me.gboxHotKey.TabStop = False
        Me.gboxHotKey.Text = "Use the following Hot Key to Activate ZalvaRex PC"
        Me.gboxHotKey.Visible = False
        '
        'cmbBoxHotKey
        '
        Me.cmbBoxHotKey.FormattingEnabled = True
        Me.cmbBoxHotKey.Items.AddRange(New Object() {"Alt A", "Alt B", "Alt C", "Alt D", "Alt E", "Alt F", "Alt G", "Alt H", "Alt I", "Alt J", "Alt K", "Alt L", "Alt M", "Alt N", "Alt O", "Alt P", "Alt Q", "Alt R", "Alt S", "Alt T", "Alt U", "Alt V", "Alt W", "Alt X", "Alt Y", "Alt Z", "Shift A", "Shift B", "Shift C", "Shift D", "Shift E", "Shift F", "Shift G", "Shift H", "Shift I", "Shift J", "Shift K", "Shift L", "Shift M", "Shift N", "Shift O", "Shift P", "Shift Q", "Shift R", "Shift S", "Shift T", "Shift U", "Shift V", "Shift X", "Shift Y", "Shift Z", "Ctrl A", "Ctrl B", "Ctrl C", "Ctrl D", "Ctrl E", "Ctrl F", "Ctrl G", "Ctrl H", "Ctrl I", "Ctrl J", "Ctrl K", "Ctrl L", "Ctrl M", "Ctrl N", "Ctrl O", "Ctrl P", "Ctrl Q", "Ctrl R", "Ctrl S", "Ctrl T", "Ctrl U", "Ctrl V", "Ctrl W", "Ctrl X", "Ctrl Y", "Ctrl Z", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12"})
        Me.cmbBoxHotKey.Location = New System.Drawing.Point(50, 38)
        Me.cmbBoxHotKey.Name = "cmbBoxHotKey"
        Me.cmbBoxHotKey.Size = New System.Drawing.Size(161, 24)
        Me.cmbBoxHotKey.TabIndex = 0
        '
        'cboxMinimize
        '
        Me.cboxMinimize.AutoSize = True
        Me.cboxMinimize.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxMinimize.Location = New System.Drawing.Point(34, 51)
        Me.cboxMinimize.Name = "cboxMinimize"
        Me.cboxMinimize.Size = New System.Drawing.Size(211, 20)
        Me.cboxMinimize.TabIndex = 2
        Me.cboxMinimize.Text = "Minimize Screen after Transaction"
        Me.cboxMinimize.UseVisualStyleBackColor = True
        '
        'cboxEnableStartup
        '
        Me.cboxEnableStartup.AutoSize = True
        Me.cboxEnableStartup.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxEnableStartup.Location = New System.Drawing.Point(34, 24)
        Me.cboxEnableStartup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboxEnableStartup.Name = "cboxEnableStartup"
        Me.cboxEnableStartup.Size = New System.Drawing.Size(118, 20)
        Me.cboxEnableStartup.TabIndex = 1
        Me.cboxEnableStartup.Text = "Enable at Startup"
        Me.cboxEnableStartup.UseVisualStyleBackColor = True
        '
        'cboxDisplayKeypad
        '
        Me.cboxDisplayKeypad.AutoSize = True
        Me.cboxDisplayKeypad.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxDisplayKeypad.Location = New System.Drawing.Point(34, 191)
        Me.cboxDisplayKeypad.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboxDisplayKeypad.Name = "cboxDisplayKeypad"
        Me.cboxDisplayKeypad.Size = New System.Drawing.Size(109, 20)
        Me.cboxDisplayKeypad.TabIndex = 0
        Me.cboxDisplayKeypad.Text = "Display Keypad"
        Me.cboxDisplayKeypad.UseVisualStyleBackColor = True
        '
        'tcpRestrictions
        '
        Me.tcpRestrictions.Controls.Add(Me.cboxEnableOnsiteOffsite)
        Me.tcpRestrictions.Controls.Add(Me.cboxEnableInOut)
        Me.tcpRestrictions.Controls.Add(Me.lblPINNote)
        Me.tcpRestrictions.Controls.Add(Me.cboxEnablePIN)
        Me.tcpRestrictions.Controls.Add(Me.cboxMessaging)
        Me.tcpRestrictions.Controls.Add(Me.cboxIDEnable)
        Me.tcpRestrictions.Location = New System.Drawing.Point(4, 25)
        Me.tcpRestrictions.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tcpRestrictions.Name = "tcpRestrictions"
        Me.tcpRestrictions.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tcpRestrictions.Size = New System.Drawing.Size(473, 288)
        Me.tcpRestrictions.TabIndex = 1
        Me.tcpRestrictions.Text = "Restrictions"
        Me.tcpRestrictions.UseVisualStyleBackColor = True
        '
        'cboxEnableOnsiteOffsite
        '
        Me.cboxEnableOnsiteOffsite.AutoSize = True
        Me.cboxEnableOnsiteOffsite.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxEnableOnsiteOffsite.Location = New System.Drawing.Point(34, 226)
        Me.cboxEnableOnsiteOffsite.Name = "cboxEnableOnsiteOffsite"
        Me.cboxEnableOnsiteOffsite.Size = New System.Drawing.Size(183, 20)
        Me.cboxEnableOnsiteOffsite.TabIndex = 6
        Me.cboxEnableOnsiteOffsite.Text = "Enable Onsite/Offsite Buttons"
        Me.cboxEnableOnsiteOffsite.UseVisualStyleBackColor = True
        Me.cboxEnableOnsiteOffsite.Visible = False
        '
        'cboxEnableInOut
        '
        Me.cboxEnableInOut.AutoSize = True
        Me.cboxEnableInOut.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxEnableInOut.Location = New System.Drawing.Point(34, 187)
        Me.cboxEnableInOut.Name = "cboxEnableInOut"
        Me.cboxEnableInOut.Size = New System.Drawing.Size(143, 20)
        Me.cboxEnableInOut.TabIndex = 5
        Me.cboxEnableInOut.Text = "Enable In/Out Buttons"
        Me.cboxEnableInOut.UseVisualStyleBackColor = True
        Me.cboxEnableInOut.Visible = False
        '
        'lblPINNote
        '
        Me.lblPINNote.Location = New System.Drawing.Point(65, 129)
        Me.lblPINNote.Name = "lblPINNote"
        Me.lblPINNote.Size = New System.Drawing.Size(307, 55)
        Me.lblPINNote.TabIndex = 4
        Me.lblPINNote.Text = "Enabling this option will prompt the user to enter their user defined PIN number " & _
            "after entering their ID number or tapping their iButton."
        Me.lblPINNote.Visible = False
        '
        'cboxEnablePIN
        '
        Me.cboxEnablePIN.AutoSize = True
        Me.cboxEnablePIN.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxEnablePIN.Location = New System.Drawing.Point(34, 106)
        Me.cboxEnablePIN.Name = "cboxEnablePIN"
        Me.cboxEnablePIN.Size = New System.Drawing.Size(175, 20)
        Me.cboxEnablePIN.TabIndex = 3
        Me.cboxEnablePIN.Text = "Enable PIN number security"
        Me.cboxEnablePIN.UseVisualStyleBackColor = True
        Me.cboxEnablePIN.Visible = False
        '
        'cboxMessaging
        '
        Me.cboxMessaging.AutoSize = True
        Me.cboxMessaging.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxMessaging.Location = New System.Drawing.Point(34, 67)
        Me.cboxMessaging.Name = "cboxMessaging"
        Me.cboxMessaging.Size = New System.Drawing.Size(119, 20)
        Me.cboxMessaging.TabIndex = 2
        Me.cboxMessaging.Text = "Enable Messaging"
        Me.cboxMessaging.UseVisualStyleBackColor = True
        Me.cboxMessaging.Visible = False
        '
        'cboxIDEnable
        '
        Me.cboxIDEnable.AutoSize = True
        Me.cboxIDEnable.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxIDEnable.Location = New System.Drawing.Point(34, 27)
        Me.cboxIDEnable.Name = "cboxIDEnable"
        Me.cboxIDEnable.Size = New System.Drawing.Size(244, 20)
        Me.cboxIDEnable.TabIndex = 0
        Me.cboxIDEnable.Text = "Allow Clock In/Out with User ID Number."
        Me.cboxIDEnable.UseVisualStyleBackColor = True
        '
        'tcpUserRestriction
        '
        Me.tcpUserRestriction.Controls.Add(Me.dgvUsers)
        Me.tcpUserRestriction.Controls.Add(Me.chkUnSelectAll)
        Me.tcpUserRestriction.Controls.Add(Me.chkSelectAll)
        Me.tcpUserRestriction.Location = New System.Drawing.Point(4, 25)
        Me.tcpUserRestriction.Name = "tcpUserRestriction"
        Me.tcpUserRestriction.Size = New System.Drawing.Size(473, 288)
        Me.tcpUserRestriction.TabIndex = 2
        Me.tcpUserRestriction.Text = "User Restriction"
        Me.tcpUserRestriction.UseVisualStyleBackColor = True
        '
        'dgvUsers
        '
        Me.dgvUsers.AllowUserToAddRows = False
        Me.dgvUsers.AllowUserToDeleteRows = False
        Me.dgvUsers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUsers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEnabled, Me.colUserID, Me.colName, Me.colLocation, Me.colDepartment})
        Me.dgvUsers.Location = New System.Drawing.Point(9, 57)
        Me.dgvUsers.MultiSelect = False
        Me.dgvUsers.Name = "dgvUsers"
        Me.dgvUsers.RowHeadersVisible = False
        Me.dgvUsers.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvUsers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvUsers.Size = New System.Drawing.Size(453, 210)
        Me.dgvUsers.TabIndex = 3
        '
        'colEnabled
        '
        Me.colEnabled.HeaderText = ""
        Me.colEnabled.Name = "colEnabled"
        Me.colEnabled.Width = 20
        '
        'colUserID
        '
        Me.colUserID.HeaderText = "UserID"
        Me.colUserID.Name = "colUserID"
        Me.colUserID.ReadOnly = True
        Me.colUserID.Width = 50
        '
        'colName
        '
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        Me.colName.Width = 125
        '
        'colLocation
        '
        Me.colLocation.HeaderText = "Location"
        Me.colLocation.Name = "colLocation"
        Me.colLocation.Width = 125
        '
        'colDepartment
        '
        Me.colDepartment.HeaderText = "Department"
        Me.colDepartment.Name = "colDepartment"
        Me.colDepartment.Width = 125
        '
        'chkUnSelectAll
        '
        Me.chkUnSelectAll.AutoSize = True
        Me.chkUnSelectAll.Location = New System.Drawing.Point(121, 20)
        Me.chkUnSelectAll.Name = "chkUnSelectAll"
        Me.chkUnSelectAll.Size = New System.Drawing.Size(82, 17)
        Me.chkUnSelectAll.TabIndex = 2
        Me.chkUnSelectAll.Text = "Unselect All"
        Me.chkUnSelectAll.UseVisualStyleBackColor = True
        '
        'chkSelectAll
        '
        Me.chkSelectAll.AutoSize = True
        Me.chkSelectAll.Location = New System.Drawing.Point(16, 20)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(70, 17)
        Me.chkSelectAll.TabIndex = 1
        Me.chkSelectAll.Text = "Select All"
        Me.chkSelectAll.UseVisualStyleBackColor = True
        '
        'tcpInstallation
        '
        Me.tcpInstallation.Controls.Add(Me.Label2)
        Me.tcpInstallation.Controls.Add(Me.chkEnableLocation)
        Me.tcpInstallation.Controls.Add(Me.chkCSV)
        Me.tcpInstallation.Controls.Add(Me.cboxLocation)
        Me.tcpInstallation.Controls.Add(Me.Label1)
        Me.tcpInstallation.Controls.Add(Me.txtClockName)
        Me.tcpInstallation.Location = New System.Drawing.Point(4, 25)
        Me.tcpInstallation.Name = "tcpInstallation"
        Me.tcpInstallation.Padding = New System.Windows.Forms.Padding(3)
        Me.tcpInstallation.Size = New System.Drawing.Size(473, 288)
        Me.tcpInstallation.TabIndex = 4
        Me.tcpInstallation.Text = "Settings"
        Me.tcpInstallation.UseVisualStyleBackColor = True
        '
        'chkCSV
        '
        Me.chkCSV.AutoSize = True
        Me.chkCSV.Location = New System.Drawing.Point(49, 241)
        Me.chkCSV.Name = "chkCSV"
        Me.chkCSV.Size = New System.Drawing.Size(350, 20)
        Me.chkCSV.TabIndex = 43
        Me.chkCSV.Text = "Save transactions on the cloud in a .csv file. (Not Recommended)"
        Me.chkCSV.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 181)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Station Name:"
        '
        'txtClockName
        '
        Me.txtClockName.Location = New System.Drawing.Point(59, 200)
        Me.txtClockName.Name = "txtClockName"
        Me.txtClockName.Size = New System.Drawing.Size(178, 20)
        Me.txtClockName.TabIndex = 1
        '
        'chkEnableLocation
        '
        Me.chkEnableLocation.Location = New System.Drawing.Point(59, 89)
        Me.chkEnableLocation.Name = "chkEnableLocation"
        Me.chkEnableLocation.Size = New System.Drawing.Size(354, 54)
        Me.chkEnableLocation.TabIndex = 1
        Me.chkEnableLocation.Text = "When employees clock in or out assign the above Location to the transaction inst" & _
            "ead of the employees default location." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkEnableLocation.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkEnableLocation.UseVisualStyleBackColor = True
        '
        'cboxLocation
        '
        Me.cboxLocation.FormattingEnabled = True
        Me.cboxLocation.Location = New System.Drawing.Point(59, 59)
        Me.cboxLocation.Name = "cboxLocation"
        Me.cboxLocation.Size = New System.Drawing.Size(179, 24)
        Me.cboxLocation.TabIndex = 0
        '
        'DstpNetwork
        '
        Me.DstpNetwork.DataSetName = "dstpNetwork"
        Me.DstpNetwork.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ta2700
        '
        Me.ta2700.ClearBeforeFill = True
        '
        'ofdFindDatabase
        '
        Me.ofdFindDatabase.DefaultExt = "mdb"
        Me.ofdFindDatabase.DereferenceLinks = False
        Me.ofdFindDatabase.FileName = "tpData"
        Me.ofdFindDatabase.Filter = """ZalvaRex Database""|TPData.mdb"
        Me.ofdFindDatabase.InitialDirectory = "C:\"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(42, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Location:"
        '
        'DiaOptions
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(498, 394)
        Me.Controls.Add(Me.tcOptions)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DiaOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Setup Options"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.tcOptions.ResumeLayout(False)
        Me.tcpViewOptions.ResumeLayout(False)
        Me.tcpViewOptions.PerformLayout()
        Me.gboxHotKey.ResumeLayout(False)
        Me.tcpRestrictions.ResumeLayout(False)
        Me.tcpRestrictions.PerformLayout()
        Me.tcpUserRestriction.ResumeLayout(False)
        Me.tcpUserRestriction.PerformLayout()
        CType(Me.dgvUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcpInstallation.ResumeLayout(False)
        Me.tcpInstallation.PerformLayout()
        CType(Me.DstpNetwork, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents tcOptions As System.Windows.Forms.TabControl
    Friend WithEvents tcpViewOptions As System.Windows.Forms.TabPage
    Friend WithEvents cboxEnableStartup As System.Windows.Forms.CheckBox
    Friend WithEvents cboxDisplayKeypad As System.Windows.Forms.CheckBox
    Friend WithEvents tcpRestrictions As System.Windows.Forms.TabPage
    Friend WithEvents gboxHotKey As System.Windows.Forms.GroupBox
    Friend WithEvents cmbBoxHotKey As System.Windows.Forms.ComboBox
    Friend WithEvents cboxMinimize As System.Windows.Forms.CheckBox
    Friend WithEvents cboxIDEnable As System.Windows.Forms.CheckBox
    Friend WithEvents cboxEnablePIN As System.Windows.Forms.CheckBox
    Friend WithEvents cboxMessaging As System.Windows.Forms.CheckBox
    Friend WithEvents lblPINNote As System.Windows.Forms.Label
    Friend WithEvents cboxEnableInOut As System.Windows.Forms.CheckBox
    Friend WithEvents cboxEnableOnsiteOffsite As System.Windows.Forms.CheckBox
    Friend WithEvents DstpNetwork As DalnoLix.dstpNetwork
    Friend WithEvents ta2700 As DalnoLix.dstpNetworkTableAdapters.tbl2700TableAdapter
    Friend WithEvents chkDisplayHours As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewTransactions As System.Windows.Forms.CheckBox
    Friend WithEvents tcpUserRestriction As System.Windows.Forms.TabPage
    Friend WithEvents chkUnSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents chkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents dgvUsers As System.Windows.Forms.DataGridView
    Friend WithEvents colEnabled As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colUserID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLocation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDepartment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ofdFindDatabase As System.Windows.Forms.OpenFileDialog
    Friend WithEvents fbdCloudFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents tcpInstallation As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtClockName As System.Windows.Forms.TextBox
    Friend WithEvents chkEnableLocation As System.Windows.Forms.CheckBox
    Friend WithEvents cboxLocation As System.Windows.Forms.ComboBox
    Friend WithEvents chkCSV As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
