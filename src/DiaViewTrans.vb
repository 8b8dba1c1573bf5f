''' <summary>
''' Shows one profile's transactions in a grid and turns the stored codes and minute counts into
''' readable cells. The constructor stores the profile key. The Load handler uses that key to show
''' the profile's long name and to fill the bound transactions table with that profile's rows. As
''' each cell is drawn, the grid's CellFormatting handler changes only the displayed text and style:
''' status codes become symbols in set fonts and colours, minute counts become hours with two
''' decimals, and the RedX and Dash marker values become "X", "-" or a blank. The key must be set
''' before Load runs, which the constructor ensures.
''' </summary>
Public Class DiaViewTrans

    ''' <summary>
    ''' Profile key as passed to the constructor; it is handed unchanged to both the name lookup and
    ''' the table fill.
    ''' </summary>
    Private ptrProfile As Double

    ''' <summary>
    ''' InitializeComponent must come first because it creates the table adapters and grid that Load
    ''' uses.
    ''' </summary>
    Public Sub New(ByVal ptr As Double)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ptrProfile = ptr

    End Sub

    ''' <summary>
    ''' Runs after the constructor, so ptrProfile already holds the caller's key; FillByPtrProfile
    ''' loads only rows for that key into tblTransactions, which the grid displays.
    ''' </summary>
    Private Sub DiaViewTrans_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblName.Text = taProfile.GetLongName(ptrProfile)
        Me.taTrans.FillByPtrProfile(Me.TPView.tblTransactions, ptrProfile)

    End Sub

    ''' <summary>
    ''' Setting DialogResult makes the caller's ShowDialog return OK once the form closes.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only e.Value and e.CellStyle are changed, so the table keeps its raw numbers while the grid
    ''' shows text. Each branch matches the column's Name, not its header, and reads the raw value
    ''' from the grid by column name and row index. Comparisons on Object values rely on late-bound
    ''' conversion to numbers.
    ''' </summary>
    Private Sub DGVTrans_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVTrans.CellFormatting

        'Color the status column
        Dim columnName As String = CType(sender, DataGridView).Columns(e.ColumnIndex).Name
        If columnName = "ColStatus" Then
            Dim cellValue As Object = Me.DGVTrans.Item("ColStatus", e.RowIndex).Value
            ' Each status code gets its own symbol, font and colour; a new Font is created every
            ' time such a cell is formatted.
            If (cellValue = tpPCMod.TPStatus.ClockOut) Then
                e.Value = ""
                e.CellStyle.ForeColor = Color.DarkRed
                e.CellStyle.Font = New Font("Webdings", 8)
            ElseIf (cellValue = tpPCMod.TPStatus.ClockIn) Then
                e.Value = "u"
                e.CellStyle.ForeColor = Color.DarkRed
                e.CellStyle.Font = New Font("Wingdings 3", 8)

            ElseIf cellValue = tpPCMod.TPStatus.PlusTime Then
                e.Value = "+"
                e.CellStyle.ForeColor = Color.Black
                e.CellStyle.Font = New Font("Rockwell Extra Bold", 11)
            ElseIf cellValue = tpPCMod.TPStatus.MinusTime Then
                e.Value = "-"
                e.CellStyle.ForeColor = Color.Black
                e.CellStyle.Font = New Font("Rockwell Extra Bold", 13)
            ElseIf cellValue = tpPCMod.TPStatus.PlusPay Then
                e.Value = "$"
                e.CellStyle.ForeColor = Color.Black
                e.CellStyle.Font = New Font("Rockwell Extra Bold", 8)
            ElseIf cellValue = tpPCMod.TPStatus.MinusPay Then
                e.Value = "$"
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.Font = New Font("Rockwell Extra Bold", 8)
            ElseIf cellValue = tpPCMod.TPStatus.OffSite Then
            ElseIf cellValue = tpPCMod.TPStatus.OnSite Then
            Else
                e.Value = "Unknown"
            End If
        ElseIf columnName = "ColAutoLunchValue" Then
            Dim cellValue As Object = Me.DGVTrans.Item("ColAutoLunchValue", e.RowIndex).Value
            ' RedX shows "X"; Dash and 0 both show as blank rather than as a number.
            If (cellValue = tpPCMod.TP_TotalValues.RedX) Then
                e.Value = "X"
            ElseIf (cellValue = tpPCMod.TP_TotalValues.Dash) Then
                e.Value = " "
            ElseIf (cellValue = 0) Then
                e.Value = " "
            Else
                Dim lunch As Integer = DGVTrans.Item("ColAutoLunchValue", e.RowIndex).Value
                If (lunch = 0) Then
                    e.Value = " "
                Else
                    ' Converts minutes to hours, for example 90 gives 1 + 30/60 = 1.5, shown as
                    ' "1.50".
                    e.Value = FormatNumber(lunch \ 60 + (lunch Mod 60) / 60, 2)
                End If
            End If
        ElseIf columnName = "ColTimeAmount" Then
            ' The value is cast straight to Integer, so the cell must hold a number; zero shows
            ' blank.
            Dim cellValue As Integer = Me.DGVTrans.Item("ColTimeAmount", e.RowIndex).Value
            If (cellValue = 0) Then
                e.Value = " "
            Else
                ' Same minutes-to-hours rule as the lunch column, for example 45 gives 0 + 45/60 =
                ' 0.75, shown as "0.75".
                e.Value = FormatNumber(cellValue \ 60 + (cellValue Mod 60) / 60, 2)
            End If
        ElseIf columnName = "ColOnTime" Then
            Dim cellValue As Integer = Me.DGVTrans.Item("ColOnTime", e.RowIndex).Value
            ' Both Dash and 0 show blank; any other value is passed to TPOnTime.
            If (cellValue = tpPCMod.TP_TotalValues.Dash) Then
                e.Value = " "
            ElseIf (cellValue = 0) Then
                e.Value = " "
            Else
                ' TPOnTime builds the displayed text from the raw on-time value.
                e.Value = TPOnTime(cellValue)
            End If

        ElseIf columnName = "ColTransTotal" Then
            Dim cellValue As Object = Me.DGVTrans.Item("ColTransTotal", e.RowIndex).Value
            ' The total column also sets its background: RedX shades the cell IndianRed, and every
            ' other case sets it back to White.
            If (cellValue = tpPCMod.TP_TotalValues.RedX) Then
                e.Value = "X"
                e.CellStyle.BackColor = Color.IndianRed
            ElseIf (cellValue = tpPCMod.TP_TotalValues.Dash) Then
                e.Value = "-"
                e.CellStyle.BackColor = Color.White
            Else
                ' Minutes divided by 60 and formatted to two places, for example 450 gives 7.5,
                ' shown as "7.50".
                e.Value = Format(Me.DGVTrans.Item("ColTransTotal", e.RowIndex).Value / 60, "0.00")
                e.CellStyle.BackColor = Color.White
            End If
        ElseIf columnName = "ColDailyTotal" Then
            ' Daily, weekly and running totals use the same X, dash and hours rules as the
            ' transaction total but do not change colour.
            Dim cellValue As Object = Me.DGVTrans.Item("ColDailyTotal", e.RowIndex).Value
            If (cellValue = tpPCMod.TP_TotalValues.RedX) Then
                e.Value = "X"
            ElseIf (cellValue = tpPCMod.TP_TotalValues.Dash) Then
                e.Value = "-"
            Else
                e.Value = Format(Me.DGVTrans.Item("ColDailyTotal", e.RowIndex).Value / 60, "0.00")
            End If
        ElseIf columnName = "ColWeekTotal" Then
            Dim cellValue As Object = Me.DGVTrans.Item("ColWeekTotal", e.RowIndex).Value
            If (cellValue = tpPCMod.TP_TotalValues.RedX) Then
                e.Value = "X"
            ElseIf (cellValue = tpPCMod.TP_TotalValues.Dash) Then
                e.Value = "-"
            Else
                e.Value = Format(Me.DGVTrans.Item("ColWeekTotal", e.RowIndex).Value / 60, "0.00")
            End If

        ElseIf columnName = "ColRunningTotal" Then
            Dim cellValue As Object = Me.DGVTrans.Item("ColRunningTotal", e.RowIndex).Value
            If (cellValue = tpPCMod.TP_TotalValues.RedX) Then
                e.Value = "X"
            ElseIf (cellValue = tpPCMod.TP_TotalValues.Dash) Then
                e.Value = "-"
            Else
                e.Value = Format(Me.DGVTrans.Item("ColRunningTotal", e.RowIndex).Value / 60, "0.00")
            End If
        ElseIf columnName = "ColTransType" Then
            ' The integer type code is used as an index into tpTransTypes, so it must be a valid
            ' index there; its ShortDescription is shown instead of the number.
            Dim tintTransType As Integer = Me.DGVTrans.Item("ColTransType", e.RowIndex).Value
            e.Value = tpPCMod.tpTransTypes(tintTransType).ShortDescription
        ElseIf columnName = "ColAutoLunchValue" Then
            If (Me.DGVTrans.Item("ColAutoLunchValue", e.RowIndex).Value <> 0) Then
                e.Value = Format(Me.DGVTrans.Item("ColAutoLunchValue", e.RowIndex).Value / 60, "0.00")
            Else
                e.Value = " "
            End If
        ElseIf columnName = "ColOT1" Then
            ' The overtime and regular-total columns show "-" for zero instead of a blank; for
            ' example 135 minutes shows as "2.25".
            If (Me.DGVTrans.Item("ColOT1", e.RowIndex).Value <> 0) Then
                e.Value = Format(Me.DGVTrans.Item("ColOT1", e.RowIndex).Value / 60, "0.00")
            Else
                e.Value = "-"
            End If
        ElseIf columnName = "ColOT2" Then
            If (Me.DGVTrans.Item("ColOT2", e.RowIndex).Value <> 0) Then
                e.Value = Format(Me.DGVTrans.Item("ColOT2", e.RowIndex).Value / 60, "0.00")
            Else
                e.Value = "-"
            End If
        ElseIf columnName = "ColOT3" Then
            If (Me.DGVTrans.Item("ColOT3", e.RowIndex).Value <> 0) Then
                e.Value = Format(Me.DGVTrans.Item("ColOT3", e.RowIndex).Value / 60, "0.00")
            Else
                e.Value = "-"
            End If
        ElseIf columnName = "ColRegularTotal" Then
            If (Me.DGVTrans.Item("ColRegularTotal", e.RowIndex).Value <> 0) Then
                e.Value = Format(Me.DGVTrans.Item("ColRegularTotal", e.RowIndex).Value / 60, "0.00")
            Else
                e.Value = "-"
            End If
        ElseIf columnName = "ColOT1Total" Then
            If (Me.DGVTrans.Item("ColOT1Total", e.RowIndex).Value <> 0) Then
                e.Value = Format(Me.DGVTrans.Item("ColOT1Total", e.RowIndex).Value / 60, "0.00")
            Else
                e.Value = "-"
            End If
        ElseIf columnName = "ColOT2Total" Then
            If (Me.DGVTrans.Item("ColOT2Total", e.RowIndex).Value <> 0) Then
                e.Value = Format(Me.DGVTrans.Item("ColOT2Total", e.RowIndex).Value / 60, "0.00")
            Else
                e.Value = "-"
            End If
        ElseIf columnName = "ColOT3Total" Then
            If (Me.DGVTrans.Item("ColOT3Total", e.RowIndex).Value <> 0) Then
                e.Value = Format(Me.DGVTrans.Item("ColOT3Total", e.RowIndex).Value / 60, "0.00")
            Else
                e.Value = "-"
            End If
        ElseIf columnName = "ColRegularTime" Then
            ' Regular time shows a RedX marker in red and resets the text to black in the other
            ' cases.
            Dim cellValue As Object = Me.DGVTrans.Item("ColRegularTime", e.RowIndex).Value
            If (cellValue = tpPCMod.TP_TotalValues.RedX) Then
                e.Value = "X"
                e.CellStyle.ForeColor = Color.Red
            ElseIf (cellValue = tpPCMod.TP_TotalValues.Dash) Then
                e.Value = "-"
                e.CellStyle.ForeColor = Color.Black
            Else
                e.Value = Format(Me.DGVTrans.Item("ColRegularTime", e.RowIndex).Value / 60, "0.00")
                e.CellStyle.ForeColor = Color.Black
            End If
        End If
    End Sub

    Private Sub DGVTrans_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVTrans.CellContentClick

    End Sub
End Class
