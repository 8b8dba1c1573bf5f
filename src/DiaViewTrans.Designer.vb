<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiaViewTrans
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.DGVTrans = New System.Windows.Forms.DataGridView()
        Me.ColStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTransDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCalcAsDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCalcAsDay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCalcAsTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTimeAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAutoLunch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTransType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTransTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDailyTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColWeekTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRunningTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRegularTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOT1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRegularTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOT1Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColOnTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColStationName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColInserted = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColCompanyName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDeptName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColLocationName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColShiftName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColModified = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.bsTrans = New System.Windows.Forms.BindingSource(Me.components)
        Me.TPView = New DalnoLix.TPView()
        Me.lblName = New System.Windows.Forms.Label()
        Me.taTrans = New DalnoLix.TPViewTableAdapters.tblTransactionsTableAdapter()
        Me.taProfile = New DalnoLix.TPViewTableAdapters.tblProfileTableAdapter()
        Me.TableAdapterManager = New DalnoLix.TPViewTableAdapters.TableAdapterManager()
        CType(Me.DGVTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(789, 494)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(84, 28)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "Close"
        '
        'DGVTrans
        '
        Me.DGVTrans.AllowUserToAddRows = False
        Me.DGVTrans.AllowUserToDeleteRows = False
        Me.DGVTrans.AllowUserToResizeColumns = False
        Me.DGVTrans.AllowUserToResizeRows = False
        Me.DGVTrans.AutoGenerateColumns = False
        Me.DGVTrans.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.DarkSeaGreen
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVTrans.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVTrans.ColumnHeadersHeight = 25
        Me.DGVTrans.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVTrans.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColStatus, Me.ColTransDate, Me.ColCalcAsDate, Me.ColCalcAsDay, Me.ColCalcAsTime, Me.ColTimeAmount, Me.ColAutoLunch, Me.ColTransType, Me.ColTransTotal, Me.ColDailyTotal, Me.ColWeekTotal, Me.ColRunningTotal, Me.ColRegularTime, Me.ColOT1, Me.ColRegularTotal, Me.ColOT1Total, Me.ColOnTime, Me.ColStationName, Me.ColInserted, Me.ColCompanyName, Me.ColDeptName, Me.ColLocationName, Me.ColShiftName, Me.ColModified})
        Me.DGVTrans.DataSource = Me.bsTrans
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVTrans.DefaultCellStyle = DataGridViewCellStyle11
        Me.DGVTrans.EnableHeadersVisualStyles = False
        Me.DGVTrans.Location = New System.Drawing.Point(16, 42)
        Me.DGVTrans.Name = "DGVTrans"
        Me.DGVTrans.ReadOnly = True
        Me.DGVTrans.RowHeadersVisible = False
        Me.DGVTrans.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGVTrans.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGVTrans.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVTrans.Size = New System.Drawing.Size(878, 435)
        Me.DGVTrans.TabIndex = 1
        '
        'ColStatus
        '
        Me.ColStatus.DataPropertyName = "Status"
        Me.ColStatus.HeaderText = ""
        Me.ColStatus.Name = "ColStatus"
        Me.ColStatus.ReadOnly = True
        Me.ColStatus.Width = 20
        '
        'ColTransDate
        '
        Me.ColTransDate.DataPropertyName = "TransDate"
        DataGridViewCellStyle13.Format = "g"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.ColTransDate.DefaultCellStyle = DataGridViewCellStyle13
        Me.ColTransDate.HeaderText = "TransDate"
        Me.ColTransDate.Name = "ColTransDate"
        Me.ColTransDate.ReadOnly = True
        Me.ColTransDate.Width = 120
        '
        'ColCalcAsDate
        '
        Me.ColCalcAsDate.DataPropertyName = "CalcAsTransDate"
        DataGridViewCellStyle14.Format = "MMM d"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.ColCalcAsDate.DefaultCellStyle = DataGridViewCellStyle14
        Me.ColCalcAsDate.HeaderText = "Date w/R"
        Me.ColCalcAsDate.Name = "ColCalcAsDate"
        Me.ColCalcAsDate.ReadOnly = True
        Me.ColCalcAsDate.Width = 60
        '
        'ColCalcAsDay
        '
        Me.ColCalcAsDay.DataPropertyName = "CalcAsTransDate"
        DataGridViewCellStyle15.Format = "ddd"
        Me.ColCalcAsDay.DefaultCellStyle = DataGridViewCellStyle15
        Me.ColCalcAsDay.HeaderText = "Day"
        Me.ColCalcAsDay.Name = "ColCalcAsDay"
        Me.ColCalcAsDay.ReadOnly = True
        Me.ColCalcAsDay.Width = 35
        '
        'ColCalcAsTime
        '
        Me.ColCalcAsTime.DataPropertyName = "CalcAsTransDate"
        DataGridViewCellStyle16.Format = "t"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.ColCalcAsTime.DefaultCellStyle = DataGridViewCellStyle16
        Me.ColCalcAsTime.HeaderText = "Time w/R"
        Me.ColCalcAsTime.Name = "ColCalcAsTime"
        Me.ColCalcAsTime.ReadOnly = True
        Me.ColCalcAsTime.Width = 61
        '
        'ColTimeAmount
        '
        Me.ColTimeAmount.DataPropertyName = "TimeAmount"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColTimeAmount.DefaultCellStyle = DataGridViewCellStyle17
        Me.ColTimeAmount.HeaderText = "+Time"
        Me.ColTimeAmount.Name = "ColTimeAmount"
        Me.ColTimeAmount.ReadOnly = True
        Me.ColTimeAmount.Width = 43
        '
        'ColAutoLunch
        '
        Me.ColAutoLunch.DataPropertyName = "AutoLunchValue"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColAutoLunch.DefaultCellStyle = DataGridViewCellStyle18
        Me.ColAutoLunch.HeaderText = "Lunch"
        Me.ColAutoLunch.Name = "ColAutoLunchValue"
        Me.ColAutoLunch.ReadOnly = True
        Me.ColAutoLunch.Width = 43
        '
        'ColTransType
        '
        Me.ColTransType.DataPropertyName = "TransType"
        Me.ColTransType.HeaderText = "Trans Type"
        Me.ColTransType.Name = "ColTransType"
        Me.ColTransType.ReadOnly = True
        Me.ColTransType.Width = 75
        '
        'ColTransTotal
        '
        Me.ColTransTotal.DataPropertyName = "TransTotal"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColTransTotal.DefaultCellStyle = DataGridViewCellStyle19
        Me.ColTransTotal.HeaderText = "Trans"
        Me.ColTransTotal.Name = "ColTransTotal"
        Me.ColTransTotal.ReadOnly = True
        Me.ColTransTotal.Width = 50
        '
        'ColDailyTotal
        '
        Me.ColDailyTotal.DataPropertyName = "DailyTotal"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColDailyTotal.DefaultCellStyle = DataGridViewCellStyle20
        Me.ColDailyTotal.HeaderText = "Daily"
        Me.ColDailyTotal.Name = "ColDailyTotal"
        Me.ColDailyTotal.ReadOnly = True
        Me.ColDailyTotal.Width = 50
        '
        'ColWeekTotal
        '
        Me.ColWeekTotal.DataPropertyName = "WeekTotal"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColWeekTotal.DefaultCellStyle = DataGridViewCellStyle1
        Me.ColWeekTotal.HeaderText = "Weekly"
        Me.ColWeekTotal.Name = "ColWeekTotal"
        Me.ColWeekTotal.ReadOnly = True
        Me.ColWeekTotal.Width = 50
        '
        'ColRunningTotal
        '
        Me.ColRunningTotal.DataPropertyName = "RunningTotal"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColRunningTotal.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColRunningTotal.HeaderText = "Running"
        Me.ColRunningTotal.Name = "ColRunningTotal"
        Me.ColRunningTotal.ReadOnly = True
        Me.ColRunningTotal.Width = 60
        '
        'ColRegularTime
        '
        Me.ColRegularTime.DataPropertyName = "RegularTime"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColRegularTime.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColRegularTime.HeaderText = "Regular T"
        Me.ColRegularTime.Name = "ColRegularTime"
        Me.ColRegularTime.ReadOnly = True
        Me.ColRegularTime.Width = 60
        '
        'ColOT1
        '
        Me.ColOT1.DataPropertyName = "OT1"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColOT1.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColOT1.HeaderText = "OT1"
        Me.ColOT1.Name = "ColOT1"
        Me.ColOT1.ReadOnly = True
        Me.ColOT1.Width = 50
        '
        'ColRegularTotal
        '
        Me.ColRegularTotal.DataPropertyName = "RegularTotal"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColRegularTotal.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColRegularTotal.HeaderText = "Regular Ttl"
        Me.ColRegularTotal.Name = "ColRegularTotal"
        Me.ColRegularTotal.ReadOnly = True
        Me.ColRegularTotal.Width = 70
        '
        'ColOT1Total
        '
        Me.ColOT1Total.DataPropertyName = "OT1Total"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ColOT1Total.DefaultCellStyle = DataGridViewCellStyle21
        Me.ColOT1Total.HeaderText = "OT1 Ttl"
        Me.ColOT1Total.Name = "ColOT1Total"
        Me.ColOT1Total.ReadOnly = True
        Me.ColOT1Total.Width = 50
        '
        'ColOnTime
        '
        Me.ColOnTime.DataPropertyName = "OnTimeStatus"
        Me.ColOnTime.HeaderText = "OnTimeStatus"
        Me.ColOnTime.Name = "ColOnTime"
        Me.ColOnTime.ReadOnly = True
        Me.ColOnTime.Width = 75
        '
        'ColStationName
        '
        Me.ColStationName.DataPropertyName = "StationName"
        Me.ColStationName.HeaderText = "StationName"
        Me.ColStationName.Name = "ColStationName"
        Me.ColStationName.ReadOnly = True
        Me.ColStationName.Width = 75
        '
        'ColInserted
        '
        Me.ColInserted.DataPropertyName = "Inserted"
        Me.ColInserted.HeaderText = "Inserted"
        Me.ColInserted.Name = "ColInserted"
        Me.ColInserted.ReadOnly = True
        Me.ColInserted.Width = 50
        '
        'ColCompanyName
        '
        Me.ColCompanyName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColCompanyName.DataPropertyName = "NameCompany"
        Me.ColCompanyName.HeaderText = "Company"
        Me.ColCompanyName.Name = "ColCompanyName"
        Me.ColCompanyName.ReadOnly = True
        Me.ColCompanyName.Width = 77
        '
        'ColDeptName
        '
        Me.ColDeptName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDeptName.DataPropertyName = "NameDepartment"
        Me.ColDeptName.HeaderText = "Department"
        Me.ColDeptName.Name = "ColDeptName"
        Me.ColDeptName.ReadOnly = True
        Me.ColDeptName.Width = 92
        '
        'ColLocationName
        '
        Me.ColLocationName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColLocationName.DataPropertyName = "NameLocation"
        Me.ColLocationName.HeaderText = "Location"
        Me.ColLocationName.Name = "ColLocationName"
        Me.ColLocationName.ReadOnly = True
        Me.ColLocationName.Width = 76
        '
        'ColShiftName
        '
        Me.ColShiftName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColShiftName.DataPropertyName = "NameShift"
        Me.ColShiftName.HeaderText = "Shift"
        Me.ColShiftName.Name = "ColShiftName"
        Me.ColShiftName.ReadOnly = True
        Me.ColShiftName.Width = 55
        '
        'ColModified
        '
        Me.ColModified.DataPropertyName = "Modified"
        Me.ColModified.HeaderText = "Mod"
        Me.ColModified.Name = "ColModified"
        Me.ColModified.ReadOnly = True
        Me.ColModified.Width = 20
        '
        'bsTrans
        '
        Me.bsTrans.DataMember = "tblTransactions"
        Me.bsTrans.DataSource = Me.TPView
        '
        'TPView
        '
        Me.TPView.DataSetName = "TPView"
        Me.TPView.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(12, 9)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(316, 25)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "Long Name"
        '
        'taTrans
        '
        Me.taTrans.ClearBeforeFill = True
        '
        'taProfile
        '
        Me.taProfile.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.tblCompanyTableAdapter = Nothing
        Me.TableAdapterManager.tblDepartmentTableAdapter = Nothing
        Me.TableAdapterManager.tblLocationTableAdapter = Nothing
        Me.TableAdapterManager.tblProfileTableAdapter = Me.taProfile
        Me.TableAdapterManager.tblShiftTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = DalnoLix.TPViewTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'DiaViewTrans
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(910, 535)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.DGVTrans)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DiaViewTrans"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transaction View"
        Me.TopMost = True
        CType(Me.DGVTrans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsTrans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents DGVTrans As System.Windows.Forms.DataGridView
    Friend WithEvents bsTrans As System.Windows.Forms.BindingSource
    Friend WithEvents TPView As DalnoLix.TPView
    Friend WithEvents taTrans As DalnoLix.TPViewTableAdapters.tblTransactionsTableAdapter
    Friend WithEvents ColSnap As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents taProfile As DalnoLix.TPViewTableAdapters.tblProfileTableAdapter
    Friend WithEvents TableAdapterManager As DalnoLix.TPViewTableAdapters.TableAdapterManager
    Friend WithEvents ColStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTransDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCalcAsDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCalcAsDay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCalcAsTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTimeAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAutoLunch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTransType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTransTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDailyTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColWeekTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRunningTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRegularTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColOT1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRegularTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColOT1Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColOnTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColStationName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColInserted As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColCompanyName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDeptName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColLocationName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColShiftName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColModified As System.Windows.Forms.DataGridViewCheckBoxColumn

End Class
