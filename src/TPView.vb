Option Strict Off

''' <summary>
''' One profile's punches as DiaViewTrans shows them, each with the names of its company,
''' department, location and shift.
''' </summary>
Public Class TPView
    Inherits DataSet

    ''' <summary>
    ''' Its 22 columns match, by name and in order, the ones FillByPtrProfile selects. The four Name
    ''' columns hold the joined company, department, location and shift names, not the pointers that
    ''' tblTransactions stores. A column added to the query needs a matching entry here.
    ''' </summary>
    Public ReadOnly tblTransactions As DataTable = tpAddTable(Me, "tblTransactions", _
        "Status INTEGER, TransDate DATETIME, CalcAsTransDate DATETIME, TimeAmount INTEGER, AutoLunchValue INTEGER, TransType INTEGER, " & _
        "TransTotal INTEGER, DailyTotal INTEGER, WeekTotal INTEGER, RunningTotal INTEGER, RegularTime INTEGER, " & _
        "OT1 INTEGER, RegularTotal INTEGER, OT1Total INTEGER, OnTimeStatus INTEGER, StationName TEXT, " & _
        "Inserted YESNO, Modified YESNO, NameCompany TEXT, NameDepartment TEXT, NameLocation TEXT, NameShift TEXT")
End Class

Namespace TPViewTableAdapters

    Public Class tblTransactionsTableAdapter
        Inherits tpDataTableAdapter

        ''' <summary>The profile's punches in the order they count (CalcAsTransDate).</summary>
        Public Function FillByPtrProfile(ByVal table As DataTable, ByVal ptrProfile As Double) As Integer
            ' The LEFT JOINs keep a punch whose company, department, location or shift pointer
            ' matches no row, and leave that name null. Jet needs multiple joins nested in
            ' parentheses. TransDate breaks ties between equal CalcAsTransDate values, which is
            ' the same order tpCalcTotals sorts by. ptrProfile is a Double because TPGenPrimaryKey
            ' makes keys as Doubles.
            Return FillTable(table, "SELECT t.Status, t.TransDate, t.CalcAsTransDate, t.TimeAmount, t.AutoLunchValue, t.TransType, t.TransTotal, " & _
                "t.DailyTotal, t.WeekTotal, t.RunningTotal, t.RegularTime, t.OT1, t.RegularTotal, t.OT1Total, t.OnTimeStatus, " & _
                "t.StationName, t.Inserted, t.Modified, c.NameCompany, d.NameDepartment, l.NameLocation, s.NameShift " & _
                "FROM (((tblTransactions AS t LEFT JOIN tblCompany AS c ON t.ptrCompany = c.idxCompany) " & _
                "LEFT JOIN tblDepartment AS d ON t.ptrDepartment = d.idxDepartment) " & _
                "LEFT JOIN tblLocation AS l ON t.ptrLocation = l.idxLocation) " & _
                "LEFT JOIN tblShift AS s ON t.ptrShift = s.idxShift " & _
                "WHERE t.ptrProfile = ? ORDER BY t.CalcAsTransDate, t.TransDate", ptrProfile)
        End Function
    End Class

    Public Class tblProfileTableAdapter
        Inherits tpDataTableAdapter

        Public Function GetLongName(ByVal idxProfile As Double) As Object
            ' The value comes back as an unconverted Object, so the caller decides how to treat a
            ' missing profile or a null name.
            Return Scalar("SELECT NameLong FROM tblProfile WHERE idxProfile = ?", idxProfile)
        End Function
    End Class

    ''' <summary>
    ''' Holds what DiaViewTrans.Designer.vb sets. The dialog saves nothing; the adapters it sets to
    ''' Nothing have no class here.
    ''' </summary>
    Public Class TableAdapterManager
        ''' <summary>
        ''' Holds only the one value that the designer code assigns.
        ''' </summary>
        Public Enum UpdateOrderOption
            InsertUpdateDelete = 0
        End Enum

        Public Property BackupDataSetBeforeUpdate As Boolean
        Public Property UpdateOrder As UpdateOrderOption
        Public Property tblProfileTableAdapter As tblProfileTableAdapter
        ''' <summary>
        ''' These four are typed Object so the designer's Nothing assignments compile without an
        ''' adapter class for these tables.
        ''' </summary>
        Public Property tblCompanyTableAdapter As Object
        Public Property tblDepartmentTableAdapter As Object
        Public Property tblLocationTableAdapter As Object
        Public Property tblShiftTableAdapter As Object
    End Class

End Namespace
