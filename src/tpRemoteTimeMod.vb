Option Strict Off
Option Explicit On
Module tpRemoteTimeMod
	
	''' <summary>
	''' Matches the native TIME_OF_DAY_INFO layout field for field, for use with NetRemoteTOD.
	''' </summary>
	Public Structure TIME_OF_DAY_INFO
		Dim tod_elapsedt As Integer 'time_t elapsed since 00:00:00, Jan 1, 1970
		Dim tod_msecs As Integer 'milliseconds from system reset
		Dim tod_hours As Integer 'current hour(0-23)
        Dim tod_mins As Integer    'current minute(0-59)
		Dim tod_secs As Integer 'current second(0-59)
		Dim tod_hunds As Integer 'current hundreth of second(0-99)
		Dim tod_timezone As Integer 'time zone of server in minutes from UTC, -1 if undefined
		Dim tod_tinterval As Integer 'clock tick length in 10,000th's of a second
		Dim tod_day As Integer 'current day (1-31)
		Dim tod_month As Integer 'current month (1-12)
		Dim tod_year As Integer 'current year (1900-...)
		Dim tod_weekday As Integer 'day of week (0-6, starting with Sunday)
	End Structure
	
	Private Declare Unicode Function NetRemoteTOD Lib "netapi32" (<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPWStr)> ByVal ServerName As String, ByRef BufferPtr As IntPtr) As Integer
	Private Declare Function NetApiBufferFree Lib "netapi32" (ByVal Buffer As IntPtr) As Integer
	
	Private Declare Function GetTimeZoneInformation Lib "kernel32" (ByRef lpTimeZoneInformation As TIME_ZONE_INFORMATION) As Integer
	
	Private Structure TIME_ZONE_INFORMATION
		Dim Bias As Integer
		
		''' <summary>
		''' Under this ANSI declaration, SizeConst 64 gives 64 bytes, the size of the native
		''' 32-wide-character name, so the fields after it keep their offsets.
		''' </summary>
		<VBFixedString(64),System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=64)> Dim StandardName As String
		Dim StandardDate As SYSTEMTIME
		Dim StandardBias As Integer
		
		<VBFixedString(64),System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=64)> Dim DaylightName As String
		Dim DaylightDate As SYSTEMTIME
		Dim DaylightBias As Integer
	End Structure
	
	Private Const TIME_ZONE_ID_INVALID As Integer = -1
	Private Const TIME_ZONE_ID_UNKNOWN As Integer = 0
	Private Const TIME_ZONE_ID_STANDARD As Integer = 1
	Private Const TIME_ZONE_ID_DAYLIGHT As Integer = 2
	
	Public Structure SYSTEMTIME
		Dim wYear As Short
		Dim wMonth As Short
		Dim wDayOfWeek As Short
		Dim wDay As Short
		Dim wHour As Short
		Dim wMinute As Short
		Dim wSecond As Short
		Dim wMilliseconds As Short
	End Structure
	
	Private Declare Sub SystemTimeToTzSpecificLocalTime Lib "kernel32.dll" (ByRef lpTimeZone As TIME_ZONE_INFORMATION, ByRef lpUniversalTime As SYSTEMTIME, ByRef lpLocalTime As SYSTEMTIME)
	
	''' <summary>
	''' Returns st shifted by the current bias. Bias is in minutes and GMT = local + bias. A zone
	''' with Bias 300 and StandardBias 0 turns 08:00 into 13:00, and in daylight time a DaylightBias
	''' of -60 makes the shift 240 minutes. An unknown zone adds nothing after the message. An
	''' invalid zone or an unreadable st returns an empty result because errors are resumed.
	''' </summary>
	Public Function convertToGmt(ByVal st As String) As String
		Dim addMinutes As Long
		Dim retString As String
		
		Dim tz As TIME_ZONE_INFORMATION
		
		'Use GetTimeZoneInformation to get the bias from GMT
		
		On Error Resume Next
		st = Format(st, "General Date")
		
		Dim tzi As Long
		tzi = GetTimeZoneInformation(tz)
		
		If tzi <> TIME_ZONE_ID_INVALID Then
			Select Case tzi
				Case TIME_ZONE_ID_UNKNOWN
					MsgBox("Unknown Time Zone", MsgBoxStyle.OkOnly, "Error!")
				Case TIME_ZONE_ID_STANDARD
					addMinutes = tz.Bias + tz.StandardBias
				Case TIME_ZONE_ID_DAYLIGHT
					addMinutes = tz.Bias + tz.DaylightBias
			End Select
			
			retString = DateAdd("n", addMinutes, st)
		End If
		
		convertToGmt = retString
		
	End Function
	
	''' <summary>
	''' Returns the file server's time by creating an empty file in a Time folder on the share and
	''' reading its last access time. Cloud storage or a blank UNC uses the local clock instead.
	''' </summary>
	Public Function GetFileRemoteTOD() As DateTime
		Dim sTmpFile As String
		Dim datePath As String, filePath As String
		Dim fp As System.IO.FileStream
		
		'Create a file and get the current time according to the server.
		'Initialized within the current data path
        If tpDataPath.Cloud Then
            Return Now()        'local time allowed for remote
        End If

        If tpDataPath.UNC = "" Then
            Return Now()
        End If

        ' This drops the drive letter and colon from Root: UNC "\\srv\share" with Root "F:\TA\"
        ' gives "\\srv\share\TA\Time".
        datePath = tpDataPath.UNC & tpDataPath.Root.Substring(2) & "Time"
        If Not System.IO.Directory.Exists(datePath) Then System.IO.Directory.CreateDirectory(datePath)

        ' One file per computer name, so clients sharing the folder do not use each other's file.
        sTmpFile = System.Windows.Forms.SystemInformation.ComputerName & ".tmp"

        filePath = System.IO.Path.Combine(datePath, sTmpFile)
        'Make sure the tmp file does not exist already
        If System.IO.File.Exists(filePath) Then
            System.IO.File.Delete(filePath)
        End If
        fp = New System.IO.FileStream(filePath, System.IO.FileMode.Create)
		fp.Close()
		
		'Get the last access time on the tmp file
		GetFileRemoteTOD = System.IO.File.GetLastAccessTime(filePath)
		
		'Get rid of temporary time file
        System.IO.File.Delete(filePath)

	End Function

    Public Function tpGetComputerName() As String
        tpGetComputerName = System.Windows.Forms.SystemInformation.ComputerName
    End Function

End Module
