Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO
Imports System.Security.Cryptography

Module tpUtilityMod

    ''' <summary>
    ''' The program's own folder and name. Root has no trailing separator, so callers append
    ''' "\Database\tpPCUser.mdb" or "\DataPath.txt"; AppName has no extension.
    ''' </summary>
    Public Structure tpAppPath_Rec
        Dim Root As String
        Dim AppName As String
    End Structure

    Public tpAppPath As tpAppPath_Rec

    ''' <summary>
    ''' Minutes of work after which one AutoLunchTime is deducted, once for each full multiple.
    ''' Loaded at start from tblSystem.
    ''' </summary>
    Public TPTimeBeforeAutoLunch As Integer

    ''' <summary>
    ''' The tblShift column holding the snap window in minutes.
    ''' </summary>
    Private Const SnapColumn As String = "SnapToMinutes"

    ''' <summary>
    ''' The key of the secure files. Each file starts with its own random IV.
    ''' </summary>
    Private ReadOnly SecureKey() As Byte = SHA256.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes("DalnoLix secure transactions"))

    Private LastPrimaryKey As Double
    Private KeyRandom As New Random(Guid.NewGuid().GetHashCode())

    ''' <summary>
    ''' Fills tpAppPath from the program's own assembly, which is the exe when the program runs and
    ''' stays the program (not the host) when a test host loads it.
    ''' </summary>
    Public Sub tpGetAppPath()
        Dim ExePath As String = New Uri(System.Reflection.Assembly.GetExecutingAssembly().CodeBase).LocalPath

        tpAppPath.Root = Path.GetDirectoryName(ExePath)
        tpAppPath.AppName = Path.GetFileNameWithoutExtension(ExePath)
    End Sub

    ''' <summary>
    ''' Returns ConnectionString with the value of its Data Source replaced by DataSource. A quoted
    ''' value is replaced by the quoted path; provider, password and the rest are kept as they are.
    ''' </summary>
    Public Function TPChangeDatabaseDataSource(ByVal ConnectionString As String, ByVal DataSource As String) As String
        Const Key As String = "Data Source="
        Dim iStart As Integer = ConnectionString.IndexOf(Key, StringComparison.OrdinalIgnoreCase)
        Dim iEnd As Integer

        If iStart < 0 Then
            Return ConnectionString & ";" & Key & DataSource
        End If
        iStart += Key.Length

        If ConnectionString.Substring(iStart).StartsWith(ControlChars.Quote) Then
            iEnd = ConnectionString.IndexOf(ControlChars.Quote, iStart + 1) + 1
            DataSource = ControlChars.Quote & DataSource & ControlChars.Quote
        Else
            iEnd = ConnectionString.IndexOf(";", iStart)
            If iEnd < 0 Then iEnd = ConnectionString.Length
        End If

        Return ConnectionString.Substring(0, iStart) & DataSource & ConnectionString.Substring(iEnd)
    End Function

    ''' <summary>
    ''' The text before the first Chr(0), as native calls leave it in a fixed buffer.
    ''' </summary>
    Public Function tpTrimNull(ByVal Text As String) As String
        Dim i As Integer = Text.IndexOf(Chr(0))

        If i >= 0 Then
            Return Text.Substring(0, i)
        End If
        Return Text
    End Function

    ''' <summary>
    ''' The ROM ID of a badge as hex digits, ROM(0) (family code) first and the CRC last; for
    ''' example FormatROMID(ROM, "", "", True) gives 16 upper-case digits. Prefix comes before the
    ''' first byte and Separator between bytes.
    ''' </summary>
    Public Function FormatROMID(ByVal ROM() As Byte, ByVal Prefix As String, ByVal Separator As String, ByVal UpperCase As Boolean) As String
        Dim Digits As String = IIf(UpperCase, "X2", "x2")

        Return Prefix & String.Join(Separator, ROM.Select(Function(b) b.ToString(Digits)))
    End Function

    ''' <summary>
    ''' A new key for an idx column: the whole seconds since 2000 (UTC) times a million, plus a
    ''' random part, so two PCs sharing a database clash only when both punch in the same second
    ''' and draw the same number. Within this program each key is larger than the one before.
    ''' </summary>
    Public Function TPGenPrimaryKey() As Double
        Dim Key As Double = Math.Floor((DateTime.UtcNow - #1/1/2000#).TotalSeconds) * 1000000.0 + KeyRandom.Next(1000000)

        If Key <= LastPrimaryKey Then Key = LastPrimaryKey + 1
        LastPrimaryKey = Key
        Return Key
    End Function

    ''' <summary>
    ''' The shift's StartTime (Status ClockIn) or EndTime (other statuses) on the day of TransDate.
    ''' </summary>
    Private Function tpShiftTime(ByVal Status As Integer, ByVal TransDate As DateTime, ByVal ShiftRow As DataRow) As DateTime
        If Status = tpPCMod.TPStatus.ClockIn Then
            Return TransDate.Date + CDate(ShiftRow("StartTime")).TimeOfDay
        End If
        Return TransDate.Date + CDate(ShiftRow("EndTime")).TimeOfDay
    End Function

    ''' <summary>
    ''' The time to count for a punch. An IN within the shift's snap window (minutes) of the
    ''' shift's start that day counts from the start, an OUT within it of the end counts at the
    ''' end. Snapped tells whether the time moved; other times and statuses come back unchanged.
    ''' </summary>
    Public Function TPResolveSnapTo(ByVal Status As Integer, ByVal TransDate As DateTime, ByRef Snapped As Boolean, ByVal ShiftRow As DataRow) As DateTime
        Dim Result As DateTime = TransDate

        If Status = tpPCMod.TPStatus.ClockIn Or Status = tpPCMod.TPStatus.ClockOut Then
            Dim ShiftTime As DateTime = tpShiftTime(Status, TransDate, ShiftRow)
            If Math.Abs((TransDate - ShiftTime).TotalMinutes) <= CDbl(ShiftRow(SnapColumn)) Then
                Result = ShiftTime
            End If
        End If

        Snapped = (Result <> TransDate)
        Return Result
    End Function

    ''' <summary>
    ''' Rounds a punch time, in whole minutes of the day, to a multiple of RoundingMinutes.
    ''' RoundingType (tblCompany): 0 = none, 1 = nearest, 2 = in the employee's favour (IN down,
    ''' OUT up), 3 = in the company's favour (IN up, OUT down). RoundingMinutes of 0 or less
    ''' rounds nothing.
    ''' </summary>
    Public Function TPRound(ByVal Time As DateTime, ByVal Status As Integer, ByVal RoundingType As Integer, ByVal RoundingMinutes As Integer) As DateTime
        If RoundingMinutes <= 0 Or RoundingType < 1 Or RoundingType > 3 Then
            Return Time
        End If

        Dim Steps As Double = Math.Floor(Time.TimeOfDay.TotalMinutes) / RoundingMinutes
        Select Case RoundingType
            Case 1
                Steps = Math.Round(Steps, MidpointRounding.AwayFromZero)
            Case Else
                ' Up for an OUT in the employee's favour and for an IN in the company's.
                If (RoundingType = 2) Xor (Status = tpPCMod.TPStatus.ClockIn) Then
                    Steps = Math.Ceiling(Steps)
                Else
                    Steps = Math.Floor(Steps)
                End If
        End Select

        Return Time.Date.AddMinutes(Steps * RoundingMinutes)
    End Function

    ''' <summary>
    ''' Whole minutes from the shift's start (IN) or end (OUT) that day to the punch: positive
    ''' after it, negative before it, 0 on time.
    ''' </summary>
    Public Function TPResolveOnTime(ByVal Status As Integer, ByVal TransDate As DateTime, ByVal ShiftRow As DataRow) As Integer
        Return CInt(Fix((TransDate - tpShiftTime(Status, TransDate, ShiftRow)).TotalMinutes))
    End Function

    ''' <summary>
    ''' The text of an on-time value: "Late n" after the shift time, "Early n" before it.
    ''' </summary>
    Public Function TPOnTime(ByVal Value As Integer) As String
        If Value > 0 Then
            Return "Late " & Value
        End If
        Return "Early " & -Value
    End Function

    ''' <summary>
    ''' Recalculates and saves the totals of every punch of the profile, using its AutoLunch
    ''' settings and its shift's week, through tpCalcTotals. Only rows whose totals change are
    ''' written back.
    ''' </summary>
    Public Sub tpCalcProfile(ByVal ptrProfile As Double)
        Dim dtProfile As New DataTable

        Using cn As New OleDbConnection(My.Settings.TPDataConnectionString)
            Dim cmd As New OleDbCommand("SELECT tblProfile.AutoLunch, tblProfile.AutoLunchTime, tblShift.WeekDefinition, tblShift.TimePeriod " & _
                                        "FROM tblProfile INNER JOIN tblShift ON tblProfile.PtrShift = tblShift.idxShift " & _
                                        "WHERE tblProfile.idxProfile = ?", cn)
            cmd.Parameters.AddWithValue("idxProfile", ptrProfile)
            Dim da As New OleDbDataAdapter(cmd)
            da.Fill(dtProfile)
        End Using
        Dim r As DataRow = dtProfile.Rows(0)

        Dim ds As New TPDataSet
        Dim taTrans As New TPDataSetTableAdapters.tblTransactionsTableAdapter
        ' The span covers every punch, including one snapped or rounded past now.
        taTrans.FillByLastRecord(ds.tblTransactions, ptrProfile, #1/1/1900#, #12/31/9999#)

        tpCalcTotals(ds.tblTransactions, CBool(r("AutoLunch")), If(r.IsNull("AutoLunchTime"), 0, CInt(r("AutoLunchTime"))), CInt(r("WeekDefinition")), CDate(r("TimePeriod")))
        taTrans.Update(ds)
    End Sub

    ''' <summary>
    ''' Sets the totals (minutes, or Dash / RedX) of a profile's punches in Trans, taken in
    ''' CalcAsTransDate order. An OUT closes the latest open IN: TransTotal is the minutes between
    ''' them less auto lunch, AutoLunchValue the lunch taken off; an OUT with no open IN gets RedX.
    ''' DailyTotal is the day's sum on the day's last OUT; RunningTotal the week's sum so far on each
    ''' OUT; WeekTotal the week's sum on the week's latest punch. A week starts on WeekDefinition
    ''' (0 = Sunday) at the time of day of TimePeriod, each day at that time. All else is Dash.
    ''' </summary>
    Friend Sub tpCalcTotals(ByVal Trans As DataTable, ByVal AutoLunch As Boolean, ByVal AutoLunchTime As Integer, ByVal WeekDefinition As Integer, ByVal TimePeriod As DateTime)
        Dim Rows() As DataRow = Trans.Select("", "CalcAsTransDate, TransDate")
        ' The new totals of each row, written at the end so that a row is changed only once.
        Dim Totals(Rows.Length - 1) As Dictionary(Of String, Integer)
        Dim OpenIn As Integer = -1
        Dim LastOfWeek As Integer = -1
        Dim LastOfDay As Integer = -1
        Dim WeekStart As DateTime
        Dim DayStart As DateTime
        Dim WeekSum As Integer
        Dim DaySum As Integer

        For i As Integer = 0 To Rows.Length - 1
            Dim t As DateTime = CDate(Rows(i)("CalcAsTransDate"))
            Totals(i) = New Dictionary(Of String, Integer)
            For Each Column As String In New String() {"TransTotal", "AutoLunchValue", "RunningTotal", "DailyTotal", "WeekTotal"}
                Totals(i)(Column) = tpPCMod.TP_TotalValues.Dash
            Next

            ' The latest WeekDefinition weekday at TimePeriod on or before t.
            Dim ws As DateTime = t.Date.AddDays(-((CInt(t.DayOfWeek) - WeekDefinition + 7) Mod 7)) + TimePeriod.TimeOfDay
            If ws > t Then ws = ws.AddDays(-7)
            If ws <> WeekStart Then
                If LastOfWeek >= 0 Then Totals(LastOfWeek)("WeekTotal") = WeekSum
                WeekStart = ws
                WeekSum = 0
            End If
            LastOfWeek = i

            Select Case CInt(Rows(i)("Status"))
                Case tpPCMod.TPStatus.ClockIn
                    OpenIn = i
                Case tpPCMod.TPStatus.ClockOut
                    If OpenIn < 0 Then
                        Totals(i)("TransTotal") = tpPCMod.TP_TotalValues.RedX
                    Else
                        Dim Minutes As Integer = DateDiff(DateInterval.Minute, CDate(Rows(OpenIn)("CalcAsTransDate")), t)
                        Dim Lunch As Integer = 0
                        If AutoLunch And TPTimeBeforeAutoLunch > 0 And Minutes > TPTimeBeforeAutoLunch Then
                            Lunch = (Minutes \ TPTimeBeforeAutoLunch) * AutoLunchTime
                        End If
                        Totals(i)("TransTotal") = Minutes - Lunch
                        Totals(i)("AutoLunchValue") = Lunch
                        WeekSum += Minutes - Lunch
                        OpenIn = -1
                    End If
                    Totals(i)("RunningTotal") = WeekSum

                    ' Days, like the week, start at the time of day of TimePeriod.
                    If (t - TimePeriod.TimeOfDay).Date <> DayStart Then
                        If LastOfDay >= 0 Then Totals(LastOfDay)("DailyTotal") = DaySum
                        DayStart = (t - TimePeriod.TimeOfDay).Date
                        DaySum = 0
                    End If
                    If Totals(i)("TransTotal") >= 0 Then DaySum += Totals(i)("TransTotal")
                    LastOfDay = i
            End Select
        Next

        If LastOfWeek >= 0 Then Totals(LastOfWeek)("WeekTotal") = WeekSum
        If LastOfDay >= 0 Then Totals(LastOfDay)("DailyTotal") = DaySum

        ' Only totals that differ are set, so rows that keep their totals are not saved again.
        For i As Integer = 0 To Rows.Length - 1
            For Each Total As KeyValuePair(Of String, Integer) In Totals(i)
                If IsDBNull(Rows(i)(Total.Key)) OrElse Rows(i)(Total.Key) <> Total.Value Then
                    Rows(i)(Total.Key) = Total.Value
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Writes Text to FileName encrypted with AES under the program's key, the random IV first.
    ''' Returns False when the file cannot be written.
    ''' </summary>
    Public Function tpWriteSecureFile(ByVal FileName As String, ByVal Text As String) As Boolean
        Try
            Using aesAlg As Aes = Aes.Create()
                aesAlg.Key = SecureKey
                Dim Plain() As Byte = System.Text.Encoding.UTF8.GetBytes(Text)
                Dim Cipher() As Byte = aesAlg.CreateEncryptor().TransformFinalBlock(Plain, 0, Plain.Length)
                File.WriteAllBytes(FileName, aesAlg.IV.Concat(Cipher).ToArray())
            End Using
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads a file written by tpWriteSecureFile into Text. A missing file gives "" and True; a
    ''' file that cannot be read or decrypted returns False and leaves Text as it was.
    ''' </summary>
    Public Function tpReadSecureFile(ByVal FileName As String, ByRef Text As String) As Boolean
        Try
            If Not File.Exists(FileName) Then
                Text = ""
                Return True
            End If
            Dim Data() As Byte = File.ReadAllBytes(FileName)
            Using aesAlg As Aes = Aes.Create()
                Dim IVLength As Integer = aesAlg.BlockSize \ 8
                Dim Plain() As Byte = aesAlg.CreateDecryptor(SecureKey, Data.Take(IVLength).ToArray()).TransformFinalBlock(Data, IVLength, Data.Length - IVLength)
                Text = System.Text.Encoding.UTF8.GetString(Plain)
            End Using
            Return True
        Catch
            Return False
        End Try
    End Function

End Module
