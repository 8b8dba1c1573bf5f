''' <summary>
''' Collects a five-part PC serial number and registers this computer under it, or starts a 30-day
''' evaluation. The result is stored either in the tbl2700 table through ta27002 or, when
''' tpDataPath.Cloud is True, in a comma-separated PCL text file under the cloud path. The load
''' handler runs first and closes the dialog with OK if this computer already holds a valid serial;
''' otherwise it shows any remaining evaluation days. Each KeyUp on the serial boxes calls
''' SetValidStatus, which uses CheckTextBoxes and tpPCMod.ValidatePCSerialNumber to enable OK only
''' for a valid number. OK then enforces the per-product seat limit before writing, and EncryptDate
''' and DecypherRegDate encode and decode the registration date kept inside file-based evaluation
''' entries.
''' </summary>
Public Class DiaSerialNumber

    ''' <summary>
    ''' Registers this PC under the entered serial, after counting how many PCs already use it and
    ''' comparing that count with the seat limit implied by the first serial part. The database path
    ''' and the file path keep the same rule but count and store differently.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim TPRecordCount As Integer
        Dim AuthRecordCount As Integer
        Dim tb As DataTable
        Dim tr As DataRow
        Dim tmpRecord As String
        Dim ClearPC As Boolean
        Dim sPCName As String
        Dim sFilePath As String
        Dim theseLines As String()
        Dim i As Integer
        Dim thisLine As String

        ' Database path: seats are counted as rows in tbl2700 whose five serial columns match the
        ' boxes.
        If tpDataPath.Cloud = False Then
            Me.ta27002.FillBySerialNumber(Me.DstpNetwork.tbl2700, txtSN1.Text, txtSN2.Text, txtSN3.Text, txtSN4.Text, txtSN5.Text)
            tb = Me.DstpNetwork.tbl2700
            TPRecordCount = tb.Rows.Count
            ' The product part sets the seat limit, e.g. "2710" allows 10 PCs. Any other value
            ' leaves AuthRecordCount at zero.
            Select Case txtSN1.Text
                Case "2701"
                    AuthRecordCount = 1
                Case "2705"
                    AuthRecordCount = 5
                Case "2710"
                    AuthRecordCount = 10
                Case "2725"
                    AuthRecordCount = 25
                Case "2750"
                    AuthRecordCount = 50
            End Select

            'Check to see if this PC is already registered
            ta27002.FillByComputerName(DstpNetwork.tbl2700, SystemInformation.ComputerName)
            ' From here on tb holds this computer's rows, not the serial-number rows, so the row
            ' reused or added below belongs to this PC.
            tb = DstpNetwork.tbl2700
            ' A PC that already has a row is treated as re-registering rather than taking a new
            ' seat. For example, limit 5 with 5 matching rows including this PC gives 4, which
            ' passes the check below.
            If tb.Rows.Count > 0 Then
                TPRecordCount = TPRecordCount - 1
            End If

            If TPRecordCount >= AuthRecordCount Then
                MsgBox("This license number has already been registered on " & AuthRecordCount & " other PCs!" & vbCrLf & vbCrLf & _
                        "You can either purchase another set of client licenses, or remove a registered license by using the ZalvaRex PC Administration option in the tpCentral program.", MsgBoxStyle.Information)
                Return
            End If

            ' Reuses this computer's existing row, overwriting its serial parts and options, so
            ' one PC never gets a second row; otherwise a fresh row is built.
            If tb.Rows.Count > 0 Then
                tr = tb.Rows(0)
            Else
                tr = tb.NewRow
            End If
            ' Default option values for a newly registered PC; name fields get a single space and
            ' RegisterDate is reset to the current time even for an existing row.
            tr.Item("ComputerName") = SystemInformation.ComputerName
            tr.Item("ProductNumber") = txtSN1.Text
            tr.Item("SerialNumber") = txtSN2.Text
            tr.Item("DateNumber") = txtSN3.Text
            tr.Item("VersionNumber") = txtSN4.Text
            tr.Item("ClientNumber") = txtSN5.Text
            tr.Item("FirstName") = " "
            tr.Item("LastName") = " "
            tr.Item("CompanyName") = " "
            tr.Item("RegisterDate") = Now
            tr.Item("EnableIDEntry") = True
            tr.Item("EnableiButtonPresenceOnly") = False
            tr.Item("EnableInOut") = True
            tr.Item("EnableKeypad") = True
            tr.Item("EnableMinimize") = False
            tr.Item("EnableOnSiteOffsite") = False
            tr.Item("EnableOnStartup") = False
            tr.Item("HotKey") = 0
            tr.Item("Password") = ""
            tr.Item("EnableBiometrics") = False
            tr.Item("EnableMessaging") = False
            tr.Item("EnablePassword") = False
            tr.Item("EnablePINEntry") = False
            tr.Item("EnableViewTransactions") = True
            tr.Item("EnableHoursDisplay") = True
            tr.Item("Location") = ""
            tr.Item("EnableLocation") = False
            tr.Item("ClockName") = SystemInformation.ComputerName
            ' Only a new row needs adding; an existing row is already in the table and its edits
            ' are picked up by Update.
            If tb.Rows.Count = 0 Then
                tb.Rows.Add(tr)
            End If
            ta27002.Update(tb)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            ' File path: the PCL file holds one line per PC in the form "PCName,serial", where
            ' serial is the five parts joined by hyphens.
            ClearPC = False
            sPCName = tpGetComputerName()
            ' Builds the serial exactly as it appears after the comma in a PCL line, e.g. parts
            ' 2705, 12345, A1B2C, V100, 0A00A0 give "2705-12345-A1B2C-V100-0A00A0".
            tmpRecord = txtSN1.Text & "-" & txtSN2.Text & "-" & txtSN3.Text & "-" & txtSN4.Text & "-" & txtSN5.Text
            'The tpPC object is being used to determine if the PC is authorized to run the program
            tpPC.ProductNumber = txtSN1.Text
            ' Fills the shared tpPC object with the entered parts; name and date fields are
            ' blanked.
            tpPC.SerialNumber = txtSN2.Text
            tpPC.DateNumber = txtSN3.Text
            tpPC.VersionNumber = txtSN4.Text
            tpPC.ClientNumber = txtSN5.Text
            tpPC.FirstName = ""
            tpPC.LastName = ""
            tpPC.CompanyName = ""
            tpPC.RegisterDate = ""

            ' The ZalvaRex_PC folder is created on demand so the file writes below cannot fail for
            ' a missing directory.
            sFilePath = tpDataPath.CloudPath & "\" & "ZalvaRex_PC"
            If Not IO.Directory.Exists(sFilePath) Then
                IO.Directory.CreateDirectory(sFilePath)
            End If
            sFilePath = sFilePath & "\PCL"

            'If File doesn't exist, create it
            If IO.File.Exists(sFilePath) Then
                'If File Exists, see if PC is already on the list
                theseLines = IO.File.ReadAllLines(sFilePath)
                ' Counts every line that contains the serial as a substring, including this PC's
                ' own line, so there is no self-deduction here as in the database path.
                TPRecordCount = 0
                For i = 0 To theseLines.GetUpperBound(0)
                    If theseLines(i).Contains(tmpRecord) Then
                        TPRecordCount = TPRecordCount + 1
                    End If
                    ' A line holding this PC's name and "Eval" is replaced in place by the
                    ' registered serial, turning the evaluation entry into a full registration
                    ' without adding a line.
                    If theseLines(i).Contains(sPCName) And theseLines(i).Contains("Eval") Then
                        theseLines(i) = sPCName & "," & tmpRecord
                        ClearPC = True
                    End If
                Next

                Select Case txtSN1.Text
                    Case "2701"
                        AuthRecordCount = 1
                    Case "2705"
                        AuthRecordCount = 5
                    Case "2710"
                        AuthRecordCount = 10
                    Case "2725"
                        AuthRecordCount = 25
                    Case "2750"
                        AuthRecordCount = 50
                End Select

                ' On refusal all five boxes are cleared and focus returns to the first one for a
                ' new entry.
                If TPRecordCount >= AuthRecordCount Then
                    MsgBox("This license number has already been registered on " & AuthRecordCount & " other PCs!" & vbCrLf & vbCrLf & _
                           "You can either purchase another set of client licenses, or remove a registered license by using the ZalvaRex PC Administration option in the tpCentral program.", MsgBoxStyle.Information)
                    txtSN1.Text = ""
                    txtSN2.Text = ""
                    txtSN3.Text = ""
                    txtSN4.Text = ""
                    txtSN5.Text = ""
                    txtSN1.Focus()
                    Return
                End If

                ' Upgrade case: the edited line array is written back unchanged apart from the
                ' replaced line, and the dialog closes immediately.
                If ClearPC Then
                    IO.File.WriteAllLines(sFilePath, theseLines)
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Me.Close()
                    Return
                Else
                    ' Rebuilds the file text without blank lines, then appends this PC's line with
                    ' no trailing line break.
                    thisLine = ""
                    For i = 0 To theseLines.GetUpperBound(0)
                        If theseLines(i).Trim = "" Then
                        Else
                            thisLine = thisLine & theseLines(i) & vbCrLf
                        End If
                    Next

                    thisLine = thisLine & sPCName & "," & tmpRecord
                    IO.File.WriteAllText(sFilePath, thisLine)
                End If
            Else
                'If File Doesn't exist, create it and add PC name and Registry Value
                IO.File.WriteAllText(sFilePath, sPCName & "," & tmpRecord)
                ' First registration on this share: the file is created containing just this PC's
                ' line.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        End If
        ' Every path that does not return early ends here, closing the dialog with OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Closes with Cancel and writes nothing.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets a retyped part replace the old one instead of being appended.
    ''' </summary>
    Private Sub txtSN1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSN1.GotFocus

        Me.txtSN1.SelectAll()

    End Sub

    ''' <summary>
    ''' Revalidates after each key. It moves to the next box once four characters are typed, but not
    ''' while the whole text is still selected, so entering a full box by focus does not skip
    ''' straight past it.
    ''' </summary>
    Private Sub txtSN1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSN1.KeyUp

        Call SetValidStatus()

        If Me.txtSN1.Text.Length = 4 And Me.txtSN1.SelectedText.Length <> 4 Then Me.txtSN2.Focus()

    End Sub

    Private Sub txtSN2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSN2.GotFocus

        Me.txtSN2.SelectAll()

    End Sub

    ''' <summary>
    ''' Same auto-advance as the first box, for a five-character part.
    ''' </summary>
    Private Sub txtSN2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSN2.KeyUp

        Call SetValidStatus()

        If Me.txtSN2.Text.Length = 5 And Me.txtSN2.SelectedText.Length <> 5 Then Me.txtSN3.Focus()

    End Sub

    Private Sub txtSN3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSN3.GotFocus

        Me.txtSN3.SelectAll()

    End Sub

    ''' <summary>
    ''' Same auto-advance, for a five-character third part.
    ''' </summary>
    Private Sub txtSN3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSN3.KeyUp

        Call SetValidStatus()
        If Me.txtSN3.Text.Length = 5 And Me.txtSN3.SelectedText.Length <> 5 Then Me.txtSN4.Focus()

    End Sub
    Private Sub txtSN4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSN4.GotFocus

        Me.txtSN4.SelectAll()

    End Sub

    ''' <summary>
    ''' Same auto-advance, for a four-character fourth part.
    ''' </summary>
    Private Sub txtSN4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSN4.KeyUp

        Call SetValidStatus()
        If Me.txtSN4.Text.Length = 4 And Me.txtSN4.SelectedText.Length <> 4 Then Me.txtSN5.Focus()
    End Sub

    ''' <summary>
    ''' The last box is six characters long and has no next box, so focus stays in it.
    ''' </summary>
    Private Sub txtSN5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSN5.KeyUp

        Call SetValidStatus()
        If Me.txtSN5.Text.Length = 6 And Me.txtSN5.SelectedText.Length <> 6 Then Me.txtSN5.Focus()
    End Sub

    ''' <summary>
    ''' Only calls ValidatePCSerialNumber once all five parts have their full lengths; until then
    ''' both labels are hidden and OK is disabled. A valid number moves focus to OK; an invalid one
    ''' sends it back to the first box.
    ''' </summary>
    Public Sub SetValidStatus()
        Dim sSN As String
        ' Validate the Serial Number
        If CheckTextBoxes() Then
            sSN = Me.txtSN1.Text & "-" & Me.txtSN2.Text & "-" & Me.txtSN3.Text & "-" & Me.txtSN4.Text & "-" & Me.txtSN5.Text
            If tpPCMod.ValidatePCSerialNumber(sSN) = "Valid" Then
                Me.lblValid.Visible = True
                Me.lblInValid.Visible = False
                Me.btnOK.Enabled = True
                Me.btnOK.Focus()
            Else
                Me.lblValid.Visible = False
                Me.lblInValid.Visible = True
                Me.btnOK.Enabled = False
                Me.txtSN1.Focus()
            End If
        Else
            Me.btnOK.Enabled = False
            Me.lblValid.Visible = False
            Me.lblInValid.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Checks only the lengths 4-5-5-4-6 of the five parts, not their characters; the content check
    ''' is left to ValidatePCSerialNumber.
    ''' </summary>
    Public Function CheckTextBoxes() As Boolean
        Dim retVal As Boolean

        retVal = True
        If Me.txtSN1.Text.Length <> 4 Then Return (False)
        If Me.txtSN2.Text.Length <> 5 Then Return (False)
        If Me.txtSN3.Text.Length <> 5 Then Return (False)
        If Me.txtSN4.Text.Length <> 4 Then Return (False)
        If Me.txtSN5.Text.Length <> 6 Then Return (False)

        Return (retVal)

    End Function

    ''' <summary>
    ''' Decides on open whether this PC is already registered (then closes with OK) or evaluating
    ''' (then shows the days left), before the user types anything.
    ''' </summary>
    Private Sub DiaSerialNumber_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SerialNumber As String
        Dim tb As DataTable

        Dim RegDateTime As DateTime
        Dim ClientIPAddress As String
        Dim lines As String()
        Dim thisLine As String
        Dim ThisPCLine As String()
        Dim i As Integer
        Dim sFilePath As String

        If tpDataPath.Cloud = False Then
            ' Points the network connection string at tpNetwork.mdb under tpDataPath.Root and
            ' saves it into settings before any fill, so every later query uses that database.
            My.Settings("NetworkConnectionString") = tpUtilityMod.TPChangeDatabaseDataSource(My.Settings("NetworkConnectionString"), tpDataPath.Root & "\tpNetwork.mdb")
            Me.ta27002.Connection.ConnectionString = My.Settings("NetworkConnectionString")
            Me.ta27002.FillByComputerName(Me.DstpNetwork.tbl2700, SystemInformation.ComputerName)
            tb = Me.DstpNetwork.tbl2700
            If tb.Rows.Count > 0 Then
                If Not IsDBNull(tb.Rows(0).Item("ProductNumber")) Then
                    SerialNumber = tb.Rows(0).Item("ProductNumber")
                    If SerialNumber.Trim <> "" Then
                        ' Evaluation rows carry "Eval" in ProductNumber and are timed from
                        ' RegisterDate instead of being validated.
                        If SerialNumber.Substring(0, 4) = "Eval" Then
                            If Not IsDBNull(tb.Rows(0).Item("RegisterDate")) Then
                                RegDateTime = CDate(tb.Rows(0).Item("RegisterDate"))
                                ' Days left are 30 minus whole days since registration. For
                                ' example, registered 12 days ago shows 18 days; at 30 or more
                                ' days the Evaluate button is hidden.
                                If 30 - DateDiff(DateInterval.Day, RegDateTime, Now) <= 0 Then
                                    Me.btnEvaluate.Visible = False
                                    Me.lblEvaluation.Text = "The evaluation period has ended."
                                    Me.lblEvaluation.Visible = True
                                Else
                                    Me.lblEvaluation.Text = "There are " & 30 - DateDiff(DateInterval.Day, RegDateTime, Now) & " days remaining in the evaluation period."
                                    Me.lblEvaluation.Visible = True
                                End If
                            End If
                        Else
                            ' A valid registered serial ends the dialog at once with OK.
                            If tpPCMod.ValidatePCSerialNumber(SerialNumber) = "Valid" Then
                                Me.lblValid.Visible = True
                                Me.lblInValid.Visible = False
                                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                                Me.Close()
                            End If
                        End If
                    Else
                        Me.lblEvaluation.Visible = False
                    End If
                Else
                    Me.lblEvaluation.Visible = False
                End If
            End If
        Else
            'Cloud Stuff
            Dim ClientPCName As String = ""
            ClientPCName = tpGetComputerName()

            sFilePath = tpDataPath.CloudPath & "\" & "ZalvaRex_PC"
            If Not IO.Directory.Exists(sFilePath) Then
                IO.Directory.CreateDirectory(sFilePath)
            End If
            sFilePath = sFilePath & "\PCL"

            If IO.File.Exists(sFilePath) Then
                lines = IO.File.ReadAllLines(sFilePath)
                For i = 0 To lines.GetUpperBound(0)
                    thisLine = lines(i)
                    ' Field 0 is the PC name and field 1 the hyphenated serial.
                    ThisPCLine = thisLine.Split(",")
                    If ThisPCLine(0).Trim = ClientPCName Then
                        If tpPCMod.ValidatePCSerialNumber(ThisPCLine(1).Trim) = "Valid" Then
                            Me.lblValid.Visible = True
                            Me.lblInValid.Visible = False
                            Me.DialogResult = System.Windows.Forms.DialogResult.OK
                            Me.Close()
                        End If
                        ' Evaluation entries carry the encoded registration date in the third
                        ' hyphen segment; ClientIPAddress here receives the decoded date string.
                        If ThisPCLine(1).Contains("Eval") Then
                            ClientIPAddress = DecypherRegDate(ThisPCLine(1))
                            RegDateTime = CDate(ClientIPAddress)
                            If 30 - DateDiff(DateInterval.Day, RegDateTime, Now) <= 0 Then
                                Me.btnEvaluate.Visible = False
                                Me.lblEvaluation.Text = "The evaluation period has ended."
                                Me.lblEvaluation.Visible = True
                            Else
                                Me.lblEvaluation.Text = "There are " & 30 - DateDiff(DateInterval.Day, RegDateTime, Now) & " days remaining in the evaluation period."
                                Me.lblEvaluation.Visible = True
                            End If
                            ' Stops at this PC's first evaluation entry.
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        ' Leaves the cursor in the first serial box with its text selected for typing.
        Me.txtSN1.Focus()
        Me.txtSN1.SelectAll()

    End Sub

    ''' <summary>
    ''' Reverses EncryptDate on the third hyphen segment of a serial. "Eval-00000-R1847-T000-0A00A0"
    ''' gives segment "R1847": R→03, 18−13=5, 47−23=24, returning "2024-03-5". If the split or
    ''' substrings throw, "2000-01-01" is returned.
    ''' </summary>
    Public Function DecypherRegDate(ByVal SN As String) As String
        Dim DateString As String
        Dim Month As String
        Dim Day As String
        Dim Year As String
        Dim SNPart As String()

        DateString = "2000-01-01"
        Try
            SNPart = SN.Split("-")
            Month = SNPart(2).Substring(0, 1)
            ' A letter not in this table is left as the month text unchanged.
            Select Case Month
                Case "Y"
                    Month = "01"
                Case "U"
                    Month = "02"
                Case "R"
                    Month = "03"
                Case "O"
                    Month = "04"
                Case "L"
                    Month = "05"
                Case "I"
                    Month = "06"
                Case "F"
                    Month = "07"
                Case "C"
                    Month = "08"
                Case "Z"
                    Month = "09"
                Case "V"
                    Month = "10"
                Case "S"
                    Month = "11"
                Case "P"
                    Month = "12"
            End Select
            ' Characters 1–2 hold the day plus 13.
            Day = SNPart(2).Substring(1, 2)
            Day = (Val(Day) - 13).ToString
            ' Characters 3–4 hold the two-digit year plus 23, rebuilt with a "20" prefix.
            Year = SNPart(2).Substring(3, 2)
            Year = "20" & (Val(Year) - 23).ToString
            DateString = Year & "-" & Month & "-" & Day

        Catch ex As Exception

        End Try

        Return DateString

    End Function

    ''' <summary>
    ''' Encodes today's date as a month letter followed by day+13 and two-digit year+23. For
    ''' example, 5 March 2024 gives "R", 18 and 47, so "R1847".
    ''' </summary>
    Public Function EncryptDate() As String
        Dim Month As String
        Dim Day As String
        Dim Year As String

        Month = Format(Now, "MM")
        'Encrypt Month
        Select Case Val(Month)
            Case 1
                Month = "Y"
            Case 2
                Month = "U"
            Case 3
                Month = "R"
            Case 4
                Month = "O"
            Case 5
                Month = "L"
            Case 6
                Month = "I"
            Case 7
                Month = "F"
            Case 8
                Month = "C"
            Case 9
                Month = "Z"
            Case 10
                Month = "V"
            Case 11
                Month = "S"
            Case 12
                Month = "P"
        End Select

        ' Day is taken as two digits, so the encoded day runs from 14 to 44.
        Day = Now.ToString("dd")
        'Encrypt Day
        Day = (Val(Day) + 13).ToString

        ' Two-digit year plus 23, e.g. 24 becomes 47.
        Year = Now.ToString("yy")
        Year = (Val(Year) + 23).ToString

        Return Month & Day & Year

    End Function
    ''' <summary>
    ''' Starts or resumes the evaluation for this PC, creating an "Eval" entry with placeholder
    ''' serial parts on first use, and reports the days left.
    ''' </summary>
    Private Sub btnEvaluate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEvaluate.Click
        Dim RegDateTime As DateTime
        Dim RemainingDays As Integer
        Dim ClientPCName As String
        Dim dateString As String
        Dim ThisPCLine As String()
        Dim sFilePath As String
        Dim lines As String()
        Dim i As Integer

        If tpDataPath.Cloud = False Then
            Try
                Me.ta27002.FillByComputerName(Me.DstpNetwork.tbl2700, SystemInformation.ComputerName)
                Dim tb As DataTable
                tb = Me.DstpNetwork.tbl2700
                ' An existing row keeps its original RegisterDate, so pressing Evaluate again
                ' never restarts the 30 days; its options are loaded through tpGetPCOptions.
                If tb.Rows.Count > 0 Then
                    RegDateTime = tb.Rows(0).Item("RegisterDate")
                    tpPCMod.tpGetPCOptions(tb.Rows(0))
                Else
                    ' A first evaluation row uses fixed placeholder parts and the current time as
                    ' RegisterDate.
                    Dim tr As DataRow
                    tr = tb.NewRow
                    tr.Item("ComputerName") = SystemInformation.ComputerName
                    tr.Item("ProductNumber") = "Eval"
                    tr.Item("SerialNumber") = "00000"
                    tr.Item("DateNumber") = "A0000"
                    tr.Item("VersionNumber") = "T000"
                    tr.Item("ClientNumber") = "0A00A0"
                    tr.Item("FirstName") = ""
                    tr.Item("LastName") = ""
                    tr.Item("CompanyName") = ""
                    tr.Item("RegisterDate") = Now
                    tr.Item("EnableIDEntry") = True
                    tr.Item("EnableiButtonPresenceOnly") = False
                    tr.Item("EnableInOut") = True
                    tr.Item("EnableKeypad") = True
                    tr.Item("EnableMinimize") = False
                    tr.Item("EnableOnSiteOffsite") = False
                    tr.Item("EnableOnStartup") = False
                    tr.Item("HotKey") = 0
                    tr.Item("Password") = ""
                    tr.Item("EnableBiometrics") = False
                    tr.Item("EnableMessaging") = False
                    tr.Item("EnablePassword") = False
                    tr.Item("EnablePINEntry") = False
                    tr.Item("EnableViewTransactions") = False
                    tr.Item("EnableHoursDisplay") = True
                    tr.Item("Location") = ""
                    tr.Item("EnableLocation") = False
                    tr.Item("ClockName") = SystemInformation.ComputerName
                    tpPCMod.tpGetPCOptions(tr)
                    tb.Rows.Add(tr)
                    ta27002.Update(tb)
                    RegDateTime = Now
                End If
                ' For a new row RegDateTime is now, so this shows 30.
                RemainingDays = 30 - DateDiff(DateInterval.Day, RegDateTime, Now)
                MsgBox("There are " & RemainingDays & " days remaining in the evaluation period.", MsgBoxStyle.Information)
                Me.Close()
            Catch ex As Exception

            End Try
        Else
            ' File path: an existing line for this PC is resumed; otherwise an evaluation line is
            ' appended or the file is created.
            ClientPCName = tpGetComputerName()
            sFilePath = tpDataPath.CloudPath & "\" & "ZalvaRex_PC"
            If Not IO.Directory.Exists(sFilePath) Then
                IO.Directory.CreateDirectory(sFilePath)
            End If
            sFilePath = sFilePath & "\PCL"
            If IO.File.Exists(sFilePath) Then
                Dim thisLine As String
                lines = IO.File.ReadAllLines(sFilePath)
                For i = 0 To lines.GetUpperBound(0)
                    thisLine = lines(i)
                    ThisPCLine = thisLine.Split(",")
                    If ThisPCLine(0) = ClientPCName Then
                        Dim sTempLine As String
                        Dim tempLine As String()
                        sTempLine = ThisPCLine(1)
                        tempLine = sTempLine.Split("-")
                        ' The shared tpPC takes the placeholder parts plus the stored encoded date
                        ' segment, so later code sees the original registration date.
                        dateString = DecypherRegDate(ThisPCLine(1))
                        tpPCMod.tpPC.ProductNumber = "Eval"
                        tpPCMod.tpPC.SerialNumber = "00000"
                        tpPCMod.tpPC.DateNumber = tempLine(2).Trim
                        tpPCMod.tpPC.VersionNumber = "T000"
                        tpPCMod.tpPC.ClientNumber = "0A00A0"

                        RegDateTime = CDate(dateString)
                        RemainingDays = 30 - DateDiff(DateInterval.Day, RegDateTime, Now)
                        ' Returns after the message so no second line is written for this PC,
                        ' whether or not the evaluation is still running.
                        If RemainingDays > 0 Then
                            MsgBox("There are " & RemainingDays & " days remaining in the evaluation period.", MsgBoxStyle.Information)
                            Me.Close()
                        Else
                            'Evaluation Expired
                            MsgBox("The evaluation period on this installation of ZalvaRex PC has expired!", MsgBoxStyle.Information)
                            Me.Close()
                        End If

                        Return
                    End If
                Next
                ' No line matched this PC, so a new evaluation line is built from today's encoded
                ' date, e.g. "PC1,Eval-00000-R1847-T000-0A00A0".
                dateString = EncryptDate()
                Dim newPCLine As String = ClientPCName & ",Eval-00000-" & dateString & "-T000-0A00A0"
                tpPCMod.tpPC.ProductNumber = "Eval"
                tpPCMod.tpPC.SerialNumber = "00000"
                tpPCMod.tpPC.DateNumber = dateString
                tpPCMod.tpPC.VersionNumber = "T000"
                tpPCMod.tpPC.ClientNumber = "0A00A0"

                ' dateString is reused to rebuild the file without blank lines, ending with the
                ' new line and a line break.
                dateString = ""
                For i = 0 To lines.GetUpperBound(0)
                    If lines(i).Trim <> "" Then
                        dateString = dateString & lines(i) & vbCrLf
                    End If
                Next
                dateString = dateString & newPCLine & vbCrLf
                IO.File.WriteAllText(sFilePath, dateString)

                RemainingDays = 30
                MsgBox("There are " & RemainingDays & " days remaining in the evaluation period.", MsgBoxStyle.Information)
                Me.Close()
            Else
                ' No PCL file yet: it is created with this PC's evaluation line only, and the
                ' dialog stays open after the message.
                dateString = EncryptDate()
                Dim newPCLine As String = ClientPCName & ",Eval-00000-" & dateString & "-T000-0A00A0"
                tpPCMod.tpPC.ProductNumber = "Eval"
                tpPCMod.tpPC.SerialNumber = "00000"
                tpPCMod.tpPC.DateNumber = dateString
                tpPCMod.tpPC.VersionNumber = "T000"
                tpPCMod.tpPC.ClientNumber = "0A00A0"

                IO.File.WriteAllText(sFilePath, newPCLine)
                RemainingDays = 30
                MsgBox("There are " & RemainingDays & " days remaining in the evaluation period.", MsgBoxStyle.Information)
            End If
        End If

    End Sub

    Private Sub lblSecret_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSecret.DoubleClick

    End Sub

    Private Sub lblSecret_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSecret.Click

    End Sub

    Private Sub txtSN5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSN5.TextChanged

    End Sub

End Class
