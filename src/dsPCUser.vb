Option Strict Off

Namespace dsPCUserTableAdapters

    Public Class tblSysTableAdapter
        Inherits tpPCUserTableAdapter

        ''' <summary>True lets every user clock on this PC; False only those with an access row.</summary>
        Public Function GetSelectAll() As Object
            Return Scalar("SELECT SelectAll FROM tblSys")
        End Function

        Public Function SetSelectAll(ByVal selectAll As Boolean) As Integer
            Return Execute("UPDATE tblSys SET SelectAll = ?", selectAll)
        End Function
    End Class

    Public Class tblPCUserAccessTableAdapter
        Inherits tpPCUserTableAdapter

        ''' <summary>How many access rows the user has on this PC; 0 blocks the user unless SelectAll is on.</summary>
        Public Function UserEnabled(ByVal userID As Integer) As Integer
            Return CInt(Scalar("SELECT COUNT(*) FROM tblPCUserAccess WHERE UserID = ?", userID))
        End Function

        Public Function InsertPCUser(ByVal userID As Integer) As Integer
            Return Execute("INSERT INTO tblPCUserAccess (UserID) VALUES (?)", userID)
        End Function
    End Class

End Namespace
