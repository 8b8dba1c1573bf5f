Public NotInheritable Class DiaAbout

    Private Sub DiaAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ApplicationTitle As String
        Dim company As String
        Dim assemblyInfo As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim assemblyName As System.Reflection.AssemblyName = assemblyInfo.GetName()

        ApplicationTitle = assemblyName.Name
        ' These checks have no Else, so when several flags are true the last one wins. For
        ' example, Pro and Ent both set shows "Enterprise Edition". With no flag set, the label
        ' keeps its designer text.
        If (tpDataPath.Cloud) Then
            lblEdition.Text = "Remote"
        End If
        If (tpSysInfo.Retail) Then
            lblEdition.Text = "Retail Edition"
        End If
        If (tpSysInfo.Australian) Then
            lblEdition.Text = "Australian Edition"
        End If
        If (tpSysInfo.Pro) Then
            lblEdition.Text = "Professional Edition"
        End If
        If (tpSysInfo.Ent) Then
            lblEdition.Text = "Enterprise Edition"
        End If
        ' Only the Major, Minor and Build parts are shown. Revision is left out.
        lblVersion.Text = "Version: " & assemblyName.Version.Major & "." & assemblyName.Version.Minor & "     Build:" & assemblyName.Version.Build
        lblDataPathValue.Text = System.IO.Path.GetDirectoryName(tpDataPath.Database)
        lblAppPathValue.Text = System.IO.Path.GetDirectoryName(assemblyInfo.Location)
        lblComputerName.Text = System.Windows.Forms.SystemInformation.ComputerName

        Me.Text = String.Format("About {0}", ApplicationTitle)

        lblProductName.Text = ApplicationTitle

        lblCopyright.Text = My.Application.Info.Copyright
        ' This company name is replaced below by the licensee's name, or hidden when
        ' tpDataPath.Cloud is true.
        lblName.Text = My.Application.Info.CompanyName


        Dim firstName As String
        Dim lastName As String
        Dim serialNo As String
        firstName = tpSysInfo.FirstName
        lastName = tpSysInfo.LastName
        company = tpSysInfo.Company
        serialNo = tpSysInfo.SN

        If (Not tpDataPath.Cloud) Then
            ' If either name is Nothing, the not-activated message is shown.
            If (firstName Is Nothing) Or (lastName Is Nothing) Then
                lblName.Text = "This software license has not been activated."
            Else
                lblName.Text = firstName + " " + lastName
            End If
            lblCompany.Text = company
        Else
            lblName.Visible = False
            lblCompany.Visible = False
            lblLicenseTo.Visible = False
        End If
        ' In Visual Basic, Nothing compares equal to an empty string, so this test does not throw
        ' when serialNo is Nothing. A Nothing serial shows a blank label.
        If ((serialNo = "Eval") Or (serialNo Is Nothing)) Then
            If (serialNo = "Eval") Then
                lblSerial.Text = "Evaluation"
            Else
                lblSerial.Text = ""
            End If
        Else
            ' Takes indexes 0–3 and 5–9 and skips index 4, so "ABCDX12345" shows as "ABCD-12345".
            ' Any serial shorter than 10 characters makes Substring throw.
            lblSerial.Text = "Serial No:      " + serialNo.Substring(0, 4) + "-" + serialNo.Substring(5, 5)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
