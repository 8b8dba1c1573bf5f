<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmKeypad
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmKeypad))
        Me.Btn1 = New System.Windows.Forms.Button()
        Me.ilstNumberKeys = New System.Windows.Forms.ImageList(Me.components)
        Me.Btn0 = New System.Windows.Forms.Button()
        Me.Btn2 = New System.Windows.Forms.Button()
        Me.Btn3 = New System.Windows.Forms.Button()
        Me.Btn4 = New System.Windows.Forms.Button()
        Me.Btn5 = New System.Windows.Forms.Button()
        Me.Btn6 = New System.Windows.Forms.Button()
        Me.Btn7 = New System.Windows.Forms.Button()
        Me.Btn8 = New System.Windows.Forms.Button()
        Me.Btn9 = New System.Windows.Forms.Button()
        Me.LblDisplay = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.ilstFunctionKeys = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnIN = New System.Windows.Forms.Button()
        Me.BtnOut = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.btnMenu = New System.Windows.Forms.Button()
        Me.TmrReset = New System.Windows.Forms.Timer(Me.components)
        Me.LblLine1 = New System.Windows.Forms.Label()
        Me.LblLine2 = New System.Windows.Forms.Label()
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsDataLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsLine3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmsMinimize = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsLine2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmsAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsLine1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmsExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.PicOut = New System.Windows.Forms.PictureBox()
        Me.PicIN = New System.Windows.Forms.PictureBox()
        Me.tmrGetiButton = New System.Windows.Forms.Timer(Me.components)
        Me.tmrMinimize = New System.Windows.Forms.Timer(Me.components)
        Me.lblMinimize = New System.Windows.Forms.Label()
        Me.lblMinimizeSmall = New System.Windows.Forms.Label()
        Me.DsNetwork = New DalnoLix.dsNetwork()
        Me.DstpNetwork = New DalnoLix.dstpNetwork()
        Me.ta2700 = New DalnoLix.dstpNetworkTableAdapters.tbl2700TableAdapter()
        Me.tmrUpdates = New System.Windows.Forms.Timer(Me.components)
        Me.TPDataSet = New DalnoLix.TPDataSet()
        Me.taTrans = New DalnoLix.TPDataSetTableAdapters.tblTransactionsTableAdapter()
        Me.taSystem = New DalnoLix.TPDataSetTableAdapters.tblSystemTableAdapter()
        Me.taJob = New DalnoLix.TPDataSetTableAdapters.tblJobTableAdapter()
        Me.taProfile = New DalnoLix.TPDataSetTableAdapters.tblProfile1TableAdapter()
        Me.taShift = New DalnoLix.TPDataSetTableAdapters.tblShiftTableAdapter()
        Me.taCompany = New DalnoLix.TPDataSetTableAdapters.tblCompanyTableAdapter()
        Me.picCloud = New System.Windows.Forms.PictureBox()
        Me.fswProperties = New System.IO.FileSystemWatcher()
        Me.fswRefresh = New System.IO.FileSystemWatcher()
        Me.cmsMenu.SuspendLayout()
        CType(Me.PicOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsNetwork, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DstpNetwork, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCloud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fswProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fswRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn1
        '
        Me.Btn1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Btn1.FlatAppearance.BorderSize = 0
        Me.Btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn1.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn1.ImageIndex = 1
        Me.Btn1.ImageList = Me.ilstNumberKeys
        Me.Btn1.Location = New System.Drawing.Point(25, 222)
        Me.Btn1.Margin = New System.Windows.Forms.Padding(5)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(50, 57)
        Me.Btn1.TabIndex = 0
        Me.Btn1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn1.UseVisualStyleBackColor = True
        '
        'ilstNumberKeys
        '
        Me.ilstNumberKeys.ImageStream = CType(resources.GetObject("ilstNumberKeys.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilstNumberKeys.TransparentColor = System.Drawing.Color.Transparent
        Me.ilstNumberKeys.Images.SetKeyName(0, "Number0-blue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(1, "Number1-blue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(2, "Number2-blue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(3, "Number3-blue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(4, "Number4-blue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(5, "Number5-blue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(6, "Number6-blue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(7, "Number7-blue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(8, "Number8-blue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(9, "Number9-blue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(10, "Number0-brightblue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(11, "Number1-brightblue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(12, "Number2-brightblue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(13, "Number3-brightblue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(14, "Number4-brightblue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(15, "Number5-brightblue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(16, "Number6-brightblue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(17, "Number7-brightblue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(18, "Number8-brightblue.gif")
        Me.ilstNumberKeys.Images.SetKeyName(19, "Number9-brightblue.gif")
        '
        'Btn0
        '
        Me.Btn0.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Btn0.FlatAppearance.BorderSize = 0
        Me.Btn0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn0.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn0.ImageIndex = 0
        Me.Btn0.ImageList = Me.ilstNumberKeys
        Me.Btn0.Location = New System.Drawing.Point(80, 275)
        Me.Btn0.Margin = New System.Windows.Forms.Padding(5)
        Me.Btn0.Name = "Btn0"
        Me.Btn0.Size = New System.Drawing.Size(50, 57)
        Me.Btn0.TabIndex = 1
        Me.Btn0.UseVisualStyleBackColor = True
        '
        'Btn2
        '
        Me.Btn2.FlatAppearance.BorderSize = 0
        Me.Btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn2.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn2.ImageIndex = 2
        Me.Btn2.ImageList = Me.ilstNumberKeys
        Me.Btn2.Location = New System.Drawing.Point(80, 222)
        Me.Btn2.Margin = New System.Windows.Forms.Padding(5)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(50, 57)
        Me.Btn2.TabIndex = 2
        Me.Btn2.UseVisualStyleBackColor = True
        '
        'Btn3
        '
        Me.Btn3.FlatAppearance.BorderSize = 0
        Me.Btn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn3.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn3.ImageIndex = 3
        Me.Btn3.ImageList = Me.ilstNumberKeys
        Me.Btn3.Location = New System.Drawing.Point(138, 222)
        Me.Btn3.Margin = New System.Windows.Forms.Padding(5)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.Size = New System.Drawing.Size(50, 57)
        Me.Btn3.TabIndex = 3
        Me.Btn3.UseVisualStyleBackColor = True
        '
        'Btn4
        '
        Me.Btn4.FlatAppearance.BorderSize = 0
        Me.Btn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn4.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn4.ImageIndex = 4
        Me.Btn4.ImageList = Me.ilstNumberKeys
        Me.Btn4.Location = New System.Drawing.Point(25, 168)
        Me.Btn4.Margin = New System.Windows.Forms.Padding(5)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.Size = New System.Drawing.Size(50, 57)
        Me.Btn4.TabIndex = 4
        Me.Btn4.UseVisualStyleBackColor = True
        '
        'Btn5
        '
        Me.Btn5.FlatAppearance.BorderSize = 0
        Me.Btn5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn5.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn5.ImageIndex = 5
        Me.Btn5.ImageList = Me.ilstNumberKeys
        Me.Btn5.Location = New System.Drawing.Point(82, 168)
        Me.Btn5.Margin = New System.Windows.Forms.Padding(5)
        Me.Btn5.Name = "Btn5"
        Me.Btn5.Size = New System.Drawing.Size(50, 57)
        Me.Btn5.TabIndex = 5
        Me.Btn5.UseVisualStyleBackColor = True
        '
        'Btn6
        '
        Me.Btn6.FlatAppearance.BorderSize = 0
        Me.Btn6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn6.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn6.ImageIndex = 6
        Me.Btn6.ImageList = Me.ilstNumberKeys
        Me.Btn6.Location = New System.Drawing.Point(138, 168)
        Me.Btn6.Margin = New System.Windows.Forms.Padding(5)
        Me.Btn6.Name = "Btn6"
        Me.Btn6.Size = New System.Drawing.Size(50, 57)
        Me.Btn6.TabIndex = 6
        Me.Btn6.UseVisualStyleBackColor = True
        '
        'Btn7
        '
        Me.Btn7.FlatAppearance.BorderSize = 0
        Me.Btn7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn7.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn7.ImageIndex = 7
        Me.Btn7.ImageList = Me.ilstNumberKeys
        Me.Btn7.Location = New System.Drawing.Point(25, 114)
        Me.Btn7.Margin = New System.Windows.Forms.Padding(5)
        Me.Btn7.Name = "Btn7"
        Me.Btn7.Size = New System.Drawing.Size(50, 57)
        Me.Btn7.TabIndex = 7
        Me.Btn7.UseVisualStyleBackColor = True
        '
        'Btn8
        '
        Me.Btn8.FlatAppearance.BorderSize = 0
        Me.Btn8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn8.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn8.ImageIndex = 8
        Me.Btn8.ImageList = Me.ilstNumberKeys
        Me.Btn8.Location = New System.Drawing.Point(80, 114)
        Me.Btn8.Margin = New System.Windows.Forms.Padding(5)
        Me.Btn8.Name = "Btn8"
        Me.Btn8.Size = New System.Drawing.Size(50, 57)
        Me.Btn8.TabIndex = 8
        Me.Btn8.UseVisualStyleBackColor = True
        '
        'Btn9
        '
        Me.Btn9.FlatAppearance.BorderSize = 0
        Me.Btn9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn9.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn9.ImageIndex = 9
        Me.Btn9.ImageList = Me.ilstNumberKeys
        Me.Btn9.Location = New System.Drawing.Point(138, 114)
        Me.Btn9.Margin = New System.Windows.Forms.Padding(5)
        Me.Btn9.Name = "Btn9"
        Me.Btn9.Size = New System.Drawing.Size(50, 57)
        Me.Btn9.TabIndex = 9
        Me.Btn9.UseVisualStyleBackColor = False
        '
        'LblDisplay
        '
        Me.LblDisplay.BackColor = System.Drawing.Color.White
        Me.LblDisplay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDisplay.Location = New System.Drawing.Point(25, 28)
        Me.LblDisplay.Name = "LblDisplay"
        Me.LblDisplay.Size = New System.Drawing.Size(232, 54)
        Me.LblDisplay.TabIndex = 10
        Me.LblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.BtnExit.BackgroundImage = My.Resources.Resources.Button_exit_white
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.FlatAppearance.BorderSize = 0
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnExit.Image = My.Resources.Resources.Button_exit
        Me.BtnExit.Location = New System.Drawing.Point(137, 277)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(50, 45)
        Me.BtnExit.TabIndex = 11
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnClear
        '
        Me.BtnClear.BackColor = System.Drawing.Color.Black
        Me.BtnClear.FlatAppearance.BorderSize = 0
        Me.BtnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClear.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.BtnClear.ImageIndex = 3
        Me.BtnClear.ImageList = Me.ilstFunctionKeys
        Me.BtnClear.Location = New System.Drawing.Point(208, 283)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(54, 35)
        Me.BtnClear.TabIndex = 12
        Me.BtnClear.UseVisualStyleBackColor = False
        '
        'ilstFunctionKeys
        '
        Me.ilstFunctionKeys.ImageStream = CType(resources.GetObject("ilstFunctionKeys.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilstFunctionKeys.TransparentColor = System.Drawing.Color.Transparent
        Me.ilstFunctionKeys.Images.SetKeyName(0, "Button-in-inactive.gif")
        Me.ilstFunctionKeys.Images.SetKeyName(1, "Button-out-inactive.gif")
        Me.ilstFunctionKeys.Images.SetKeyName(2, "Button-view-inactive.gif")
        Me.ilstFunctionKeys.Images.SetKeyName(3, "Button-clear-inactive.gif")
        Me.ilstFunctionKeys.Images.SetKeyName(4, "Button-in.gif")
        Me.ilstFunctionKeys.Images.SetKeyName(5, "Button-out.gif")
        Me.ilstFunctionKeys.Images.SetKeyName(6, "Button-view.gif")
        Me.ilstFunctionKeys.Images.SetKeyName(7, "Button-clear.gif")
        Me.ilstFunctionKeys.Images.SetKeyName(8, "Button-in-depressed.gif")
        Me.ilstFunctionKeys.Images.SetKeyName(9, "Button-out-depressed.gif")
        Me.ilstFunctionKeys.Images.SetKeyName(10, "Button-View-depressed.gif")
        Me.ilstFunctionKeys.Images.SetKeyName(11, "Button-clear-depressed.gif")
        '
        'BtnIN
        '
        Me.BtnIN.BackColor = System.Drawing.Color.Black
        Me.BtnIN.FlatAppearance.BorderSize = 0
        Me.BtnIN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnIN.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnIN.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.BtnIN.ImageIndex = 0
        Me.BtnIN.ImageList = Me.ilstFunctionKeys
        Me.BtnIN.Location = New System.Drawing.Point(208, 123)
        Me.BtnIN.Name = "BtnIN"
        Me.BtnIN.Size = New System.Drawing.Size(54, 35)
        Me.BtnIN.TabIndex = 13
        Me.BtnIN.UseVisualStyleBackColor = False
        '
        'BtnOut
        '
        Me.BtnOut.BackColor = System.Drawing.Color.Black
        Me.BtnOut.FlatAppearance.BorderSize = 0
        Me.BtnOut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOut.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOut.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.BtnOut.ImageIndex = 1
        Me.BtnOut.ImageList = Me.ilstFunctionKeys
        Me.BtnOut.Location = New System.Drawing.Point(208, 178)
        Me.BtnOut.Name = "BtnOut"
        Me.BtnOut.Size = New System.Drawing.Size(54, 35)
        Me.BtnOut.TabIndex = 14
        Me.BtnOut.UseVisualStyleBackColor = False
        '
        'btnView
        '
        Me.btnView.BackColor = System.Drawing.Color.Black
        Me.btnView.FlatAppearance.BorderSize = 0
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnView.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnView.ImageIndex = 2
        Me.btnView.ImageList = Me.ilstFunctionKeys
        Me.btnView.Location = New System.Drawing.Point(208, 231)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(54, 35)
        Me.btnView.TabIndex = 15
        Me.btnView.UseVisualStyleBackColor = False
        '
        'btnMenu
        '
        Me.btnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.btnMenu.BackgroundImage = My.Resources.Resources.Button_menu_white
        Me.btnMenu.FlatAppearance.BorderSize = 0
        Me.btnMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMenu.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnMenu.Image = My.Resources.Resources.Button_menu
        Me.btnMenu.Location = New System.Drawing.Point(24, 276)
        Me.btnMenu.Name = "btnMenu"
        Me.btnMenu.Size = New System.Drawing.Size(50, 46)
        Me.btnMenu.TabIndex = 16
        Me.btnMenu.UseVisualStyleBackColor = False
        '
        'LblLine1
        '
        Me.LblLine1.BackColor = System.Drawing.Color.White
        Me.LblLine1.Location = New System.Drawing.Point(30, 31)
        Me.LblLine1.Name = "LblLine1"
        Me.LblLine1.Size = New System.Drawing.Size(222, 26)
        Me.LblLine1.TabIndex = 19
        Me.LblLine1.Text = "--------------"
        Me.LblLine1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblLine2
        '
        Me.LblLine2.BackColor = System.Drawing.Color.White
        Me.LblLine2.Location = New System.Drawing.Point(30, 57)
        Me.LblLine2.Name = "LblLine2"
        Me.LblLine2.Size = New System.Drawing.Size(222, 26)
        Me.LblLine2.TabIndex = 20
        Me.LblLine2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmsMenu
        '
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsOptions, Me.cmsDataLocation, Me.cmsUpdates, Me.cmsLine3, Me.cmsMinimize, Me.cmsLine2, Me.cmsAbout, Me.cmsLine1, Me.cmsExit})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(201, 154)
        '
        'cmsOptions
        '
        Me.cmsOptions.Name = "cmsOptions"
        Me.cmsOptions.Size = New System.Drawing.Size(200, 22)
        Me.cmsOptions.Text = "Options ..."
        '
        'cmsDataLocation
        '
        Me.cmsDataLocation.Name = "cmsDataLocation"
        Me.cmsDataLocation.Size = New System.Drawing.Size(200, 22)
        Me.cmsDataLocation.Text = "Change Data Location..."
        '
        'cmsUpdates
        '
        Me.cmsUpdates.Name = "cmsUpdates"
        Me.cmsUpdates.Size = New System.Drawing.Size(200, 22)
        Me.cmsUpdates.Text = "Check for Updates ..."
        '
        'cmsLine3
        '
        Me.cmsLine3.Name = "cmsLine3"
        Me.cmsLine3.Size = New System.Drawing.Size(197, 6)
        '
        'cmsMinimize
        '
        Me.cmsMinimize.Name = "cmsMinimize"
        Me.cmsMinimize.Size = New System.Drawing.Size(200, 22)
        Me.cmsMinimize.Text = "Minimize"
        '
        'cmsLine2
        '
        Me.cmsLine2.Name = "cmsLine2"
        Me.cmsLine2.Size = New System.Drawing.Size(197, 6)
        '
        'cmsAbout
        '
        Me.cmsAbout.Name = "cmsAbout"
        Me.cmsAbout.Size = New System.Drawing.Size(200, 22)
        Me.cmsAbout.Text = "About"
        '
        'cmsLine1
        '
        Me.cmsLine1.Name = "cmsLine1"
        Me.cmsLine1.Size = New System.Drawing.Size(197, 6)
        '
        'cmsExit
        '
        Me.cmsExit.Name = "cmsExit"
        Me.cmsExit.Size = New System.Drawing.Size(200, 22)
        Me.cmsExit.Text = "Exit"
        '
        'PicOut
        '
        Me.PicOut.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PicOut.Image = My.Resources.Resources.grayarrow
        Me.PicOut.Location = New System.Drawing.Point(33, 34)
        Me.PicOut.Name = "PicOut"
        Me.PicOut.Size = New System.Drawing.Size(22, 22)
        Me.PicOut.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicOut.TabIndex = 18
        Me.PicOut.TabStop = False
        '
        'PicIN
        '
        Me.PicIN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PicIN.Image = My.Resources.Resources.redarrow
        Me.PicIN.Location = New System.Drawing.Point(32, 34)
        Me.PicIN.Name = "PicIN"
        Me.PicIN.Size = New System.Drawing.Size(22, 22)
        Me.PicIN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicIN.TabIndex = 17
        Me.PicIN.TabStop = False
        '
        'tmrGetiButton
        '
        Me.tmrGetiButton.Enabled = True
        Me.tmrGetiButton.Interval = 500
        '
        'tmrMinimize
        '
        Me.tmrMinimize.Interval = 10000
        '
        'lblMinimize
        '
        Me.lblMinimize.BackColor = System.Drawing.Color.Transparent
        Me.lblMinimize.Location = New System.Drawing.Point(275, 369)
        Me.lblMinimize.Name = "lblMinimize"
        Me.lblMinimize.Size = New System.Drawing.Size(13, 13)
        Me.lblMinimize.TabIndex = 23
        '
        'lblMinimizeSmall
        '
        Me.lblMinimizeSmall.BackColor = System.Drawing.Color.Transparent
        Me.lblMinimizeSmall.Location = New System.Drawing.Point(275, 147)
        Me.lblMinimizeSmall.Name = "lblMinimizeSmall"
        Me.lblMinimizeSmall.Size = New System.Drawing.Size(13, 13)
        Me.lblMinimizeSmall.TabIndex = 24
        '
        'DsNetwork
        '
        Me.DsNetwork.DataSetName = "dsNetwork"
        Me.DsNetwork.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'tmrUpdates
        '
        Me.tmrUpdates.Interval = 5000
        '
        'TPDataSet
        '
        Me.TPDataSet.DataSetName = "TPDataSet"
        Me.TPDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'taTrans
        '
        Me.taTrans.ClearBeforeFill = True
        '
        'taSystem
        '
        Me.taSystem.ClearBeforeFill = True
        '
        'taJob
        '
        Me.taJob.ClearBeforeFill = True
        '
        'taProfile
        '
        Me.taProfile.ClearBeforeFill = True
        '
        'taShift
        '
        Me.taShift.ClearBeforeFill = True
        '
        'taCompany
        '
        Me.taCompany.ClearBeforeFill = True
        '
        'picCloud
        '
        Me.picCloud.Image = My.Resources.Resources.cloud_icon_for_TPPC
        Me.picCloud.Location = New System.Drawing.Point(223, 324)
        Me.picCloud.Name = "picCloud"
        Me.picCloud.Size = New System.Drawing.Size(34, 18)
        Me.picCloud.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCloud.TabIndex = 26
        Me.picCloud.TabStop = False
        '
        'fswProperties
        '
        Me.fswProperties.EnableRaisingEvents = True
        Me.fswProperties.SynchronizingObject = Me
        '
        'fswRefresh
        '
        Me.fswRefresh.NotifyFilter = CType((((System.IO.NotifyFilters.FileName Or System.IO.NotifyFilters.LastWrite) _
            Or System.IO.NotifyFilters.LastAccess) _
            Or System.IO.NotifyFilters.CreationTime), System.IO.NotifyFilters)
        Me.fswRefresh.SynchronizingObject = Me
        '
        'FrmKeypad
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.Backround_Blue_Keys
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(287, 382)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblMinimizeSmall)
        Me.Controls.Add(Me.lblMinimize)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.picCloud)
        Me.Controls.Add(Me.LblLine2)
        Me.Controls.Add(Me.BtnIN)
        Me.Controls.Add(Me.Btn8)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.BtnOut)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.btnMenu)
        Me.Controls.Add(Me.Btn9)
        Me.Controls.Add(Me.Btn7)
        Me.Controls.Add(Me.Btn3)
        Me.Controls.Add(Me.Btn5)
        Me.Controls.Add(Me.Btn6)
        Me.Controls.Add(Me.Btn4)
        Me.Controls.Add(Me.Btn2)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.Btn0)
        Me.Controls.Add(Me.PicIN)
        Me.Controls.Add(Me.PicOut)
        Me.Controls.Add(Me.LblLine1)
        Me.Controls.Add(Me.LblDisplay)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "FrmKeypad"
        Me.Text = "ZalvaRex PC"
        Me.TopMost = True
        Me.cmsMenu.ResumeLayout(False)
        CType(Me.PicOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsNetwork, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DstpNetwork, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCloud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fswProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fswRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn1 As System.Windows.Forms.Button
    Friend WithEvents Btn0 As System.Windows.Forms.Button
    Friend WithEvents Btn2 As System.Windows.Forms.Button
    Friend WithEvents Btn3 As System.Windows.Forms.Button
    Friend WithEvents Btn4 As System.Windows.Forms.Button
    Friend WithEvents Btn5 As System.Windows.Forms.Button
    Friend WithEvents Btn6 As System.Windows.Forms.Button
    Friend WithEvents Btn7 As System.Windows.Forms.Button
    Friend WithEvents Btn8 As System.Windows.Forms.Button
    Friend WithEvents Btn9 As System.Windows.Forms.Button
    Friend WithEvents LblDisplay As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents BtnIN As System.Windows.Forms.Button
    Friend WithEvents BtnOut As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents btnMenu As System.Windows.Forms.Button
    Friend WithEvents TPDataSet As DalnoLix.TPDataSet
    Friend WithEvents taTrans As DalnoLix.TPDataSetTableAdapters.tblTransactionsTableAdapter
    Friend WithEvents PicIN As System.Windows.Forms.PictureBox
    Friend WithEvents PicOut As System.Windows.Forms.PictureBox
    Friend WithEvents TmrReset As System.Windows.Forms.Timer
    Friend WithEvents taSystem As DalnoLix.TPDataSetTableAdapters.tblSystemTableAdapter
    Friend WithEvents LblLine1 As System.Windows.Forms.Label
    Friend WithEvents LblLine2 As System.Windows.Forms.Label
    Friend WithEvents taJob As DalnoLix.TPDataSetTableAdapters.tblJobTableAdapter
    Friend WithEvents taProfile As DalnoLix.TPDataSetTableAdapters.tblProfile1TableAdapter
    Friend WithEvents cmsMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsUpdates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsLine2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsLine1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsDataLocation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DsNetwork As dsNetwork
    Friend WithEvents tmrGetiButton As System.Windows.Forms.Timer
    Friend WithEvents tmrMinimize As System.Windows.Forms.Timer
    Friend WithEvents taShift As DalnoLix.TPDataSetTableAdapters.tblShiftTableAdapter
    Friend WithEvents taCompany As DalnoLix.TPDataSetTableAdapters.tblCompanyTableAdapter
    Friend WithEvents DstpNetwork As dstpNetwork
    Friend WithEvents ta2700 As DalnoLix.dstpNetworkTableAdapters.tbl2700TableAdapter
    Friend WithEvents cmsLine3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsMinimize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblMinimize As System.Windows.Forms.Label
    Friend WithEvents lblMinimizeSmall As System.Windows.Forms.Label
    Friend WithEvents ilstNumberKeys As System.Windows.Forms.ImageList
    Friend WithEvents ilstFunctionKeys As System.Windows.Forms.ImageList
    Friend WithEvents tmrUpdates As System.Windows.Forms.Timer
    Friend WithEvents picCloud As System.Windows.Forms.PictureBox
    Friend WithEvents fswProperties As System.IO.FileSystemWatcher
    Friend WithEvents fswRefresh As System.IO.FileSystemWatcher
End Class
