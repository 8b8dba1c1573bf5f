<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiaSerialNumber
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblEvaluation = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.txtSN4 = New System.Windows.Forms.TextBox
        Me.txtSN3 = New System.Windows.Forms.TextBox
        Me.txtSN2 = New System.Windows.Forms.TextBox
        Me.txtSN1 = New System.Windows.Forms.TextBox
        Me.txtSN5 = New System.Windows.Forms.TextBox
        Me.btnEvaluate = New System.Windows.Forms.Button
        Me.lblInValid = New System.Windows.Forms.Label
        Me.lblValid = New System.Windows.Forms.Label
        Me.DstpNetwork = New DalnoLix.dstpNetwork
        Me.ta27002 = New DalnoLix.dstpNetworkTableAdapters.tbl2700TableAdapter
        Me.lblSecret = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DstpNetwork, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(317, 120)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 36)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.Enabled = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(3, 4)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(67, 28)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(76, 4)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 28)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'lblEvaluation
        '
        Me.lblEvaluation.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEvaluation.ForeColor = System.Drawing.Color.DarkRed
        Me.lblEvaluation.Location = New System.Drawing.Point(80, 73)
        Me.lblEvaluation.Name = "lblEvaluation"
        Me.lblEvaluation.Size = New System.Drawing.Size(353, 23)
        Me.lblEvaluation.TabIndex = 20
        Me.lblEvaluation.Text = "There are x days remaining in the evaluation period."
        Me.lblEvaluation.Visible = False
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Black
        Me.lblMessage.Location = New System.Drawing.Point(26, 22)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(423, 23)
        Me.lblMessage.TabIndex = 19
        Me.lblMessage.Text = "Enter the license number that came with your ZalvaRex software."
        '
        'txtSN4
        '
        Me.txtSN4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSN4.Font = New System.Drawing.Font("Lucida Fax", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSN4.Location = New System.Drawing.Point(295, 48)
        Me.txtSN4.MaxLength = 4
        Me.txtSN4.Name = "txtSN4"
        Me.txtSN4.Size = New System.Drawing.Size(70, 22)
        Me.txtSN4.TabIndex = 3
        Me.txtSN4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSN3
        '
        Me.txtSN3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSN3.Font = New System.Drawing.Font("Lucida Fax", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSN3.Location = New System.Drawing.Point(211, 48)
        Me.txtSN3.MaxLength = 5
        Me.txtSN3.Name = "txtSN3"
        Me.txtSN3.Size = New System.Drawing.Size(67, 22)
        Me.txtSN3.TabIndex = 2
        Me.txtSN3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSN2
        '
        Me.txtSN2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSN2.Font = New System.Drawing.Font("Lucida Fax", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSN2.Location = New System.Drawing.Point(125, 48)
        Me.txtSN2.MaxLength = 5
        Me.txtSN2.Name = "txtSN2"
        Me.txtSN2.Size = New System.Drawing.Size(70, 22)
        Me.txtSN2.TabIndex = 1
        Me.txtSN2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSN1
        '
        Me.txtSN1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSN1.Font = New System.Drawing.Font("Lucida Fax", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSN1.Location = New System.Drawing.Point(41, 48)
        Me.txtSN1.MaxLength = 4
        Me.txtSN1.Name = "txtSN1"
        Me.txtSN1.Size = New System.Drawing.Size(68, 22)
        Me.txtSN1.TabIndex = 0
        Me.txtSN1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSN5
        '
        Me.txtSN5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSN5.Font = New System.Drawing.Font("Lucida Fax", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSN5.Location = New System.Drawing.Point(379, 48)
        Me.txtSN5.MaxLength = 6
        Me.txtSN5.Name = "txtSN5"
        Me.txtSN5.Size = New System.Drawing.Size(70, 22)
        Me.txtSN5.TabIndex = 4
        Me.txtSN5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnEvaluate
        '
        Me.btnEvaluate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnEvaluate.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnEvaluate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEvaluate.Location = New System.Drawing.Point(48, 120)
        Me.btnEvaluate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnEvaluate.Name = "btnEvaluate"
        Me.btnEvaluate.Size = New System.Drawing.Size(68, 28)
        Me.btnEvaluate.TabIndex = 7
        Me.btnEvaluate.Text = "Evaluate"
        '
        'lblInValid
        '
        Me.lblInValid.Font = New System.Drawing.Font("Wingdings 2", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lblInValid.ForeColor = System.Drawing.Color.DarkRed
        Me.lblInValid.Location = New System.Drawing.Point(453, 48)
        Me.lblInValid.Name = "lblInValid"
        Me.lblInValid.Size = New System.Drawing.Size(26, 24)
        Me.lblInValid.TabIndex = 23
        Me.lblInValid.Text = "O"
        Me.lblInValid.Visible = False
        '
        'lblValid
        '
        Me.lblValid.Font = New System.Drawing.Font("Wingdings 2", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lblValid.ForeColor = System.Drawing.Color.Green
        Me.lblValid.Location = New System.Drawing.Point(453, 46)
        Me.lblValid.Name = "lblValid"
        Me.lblValid.Size = New System.Drawing.Size(26, 24)
        Me.lblValid.TabIndex = 24
        Me.lblValid.Text = "P"
        Me.lblValid.Visible = False
        '
        'DstpNetwork
        '
        Me.DstpNetwork.DataSetName = "dstpNetwork"
        Me.DstpNetwork.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ta27002
        '
        Me.ta27002.ClearBeforeFill = True
        '
        'lblSecret
        '
        Me.lblSecret.Location = New System.Drawing.Point(7, 155)
        Me.lblSecret.Name = "lblSecret"
        Me.lblSecret.Size = New System.Drawing.Size(19, 17)
        Me.lblSecret.TabIndex = 25
        '
        'DiaSerialNumber
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(499, 179)
        Me.Controls.Add(Me.lblSecret)
        Me.Controls.Add(Me.btnEvaluate)
        Me.Controls.Add(Me.txtSN5)
        Me.Controls.Add(Me.lblEvaluation)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.txtSN4)
        Me.Controls.Add(Me.txtSN3)
        Me.Controls.Add(Me.txtSN2)
        Me.Controls.Add(Me.txtSN1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.lblValid)
        Me.Controls.Add(Me.lblInValid)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DiaSerialNumber"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License Number"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.DstpNetwork, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblEvaluation As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents txtSN4 As System.Windows.Forms.TextBox
    Friend WithEvents txtSN3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSN2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSN1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSN5 As System.Windows.Forms.TextBox
    Friend WithEvents btnEvaluate As System.Windows.Forms.Button
    Friend WithEvents lblInValid As System.Windows.Forms.Label
    Friend WithEvents lblValid As System.Windows.Forms.Label
    Friend WithEvents DstpNetwork As DalnoLix.dstpNetwork
    Friend WithEvents ta27002 As DalnoLix.dstpNetworkTableAdapters.tbl2700TableAdapter
    Friend WithEvents lblSecret As System.Windows.Forms.Label
End Class
