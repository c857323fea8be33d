' Stand-in for Cylaza.Mediware.CAS.Core and the hospital's database: only the members that the
' portal calls (see README). The data is one XML file, read on each call as a database is queried
' on each call; an element left out of a row is a null (DBNull) value.
Imports System.Configuration
Imports System.Web
Imports Cylaza.Mediware.CAS.Domain

Namespace Core

    Friend Module CasData
        ' The tables and their columns; PUN_SLNO is a number, every other column text.
        Private ReadOnly Tables As New Dictionary(Of String, String) From {
            {"Hospital", "HoCode,HospitalName,CentralHospital,WebImagePath"},
            {"Doctor", "DoCode,DocName,Active,HoCode"},
            {"PortalUser", "PUN_SLNO,PUC_LOGINNAME,PUC_DISPLAYNAME,PUC_FAMILYNAME,PUC_DOCODE,PUC_PATIENTNO,PUC_HOCODE"},
            {"PortalSettings", "PSC_HOCODE,PSC_DEFAULTHOSPITAL,PSC_ENABLELABRESULT,PSC_ENABLEBBDONAR,PSC_ENABLETABULARVIEW,PSC_ENABLEPFILEATTACHMENTS,PSC_ENABLERADRESULT,PSC_ENABLETREATMENTVIEW,PSC_ENABLEPACKAGEBOOKING"},
            {"LinkedPatient", "PUN_SLNO,PatientNo"},
            {"Patient", "PatientNo,PatientPhoto"}}

        ' The file named by the CAS_DATA_FILE environment variable, else by the CasDataFile setting,
        ' relative to the site's root.
        Private Function DataFile() As String
            Dim file As String = Environment.GetEnvironmentVariable("CAS_DATA_FILE")
            If String.IsNullOrEmpty(file) Then file = ConfigurationManager.AppSettings("CasDataFile")
            Return IO.Path.Combine(HttpRuntime.AppDomainAppPath, file)
        End Function

        ' The rows of a table that meet all the criteria, in the file's order.
        Friend Function Rows(ByVal table As String, ParamArray criteria() As Criteria) As DataTable
            Dim data As New DataSet("CasData")
            For Each t As KeyValuePair(Of String, String) In Tables
                Dim columns As DataColumnCollection = data.Tables.Add(t.Key).Columns
                For Each column As String In t.Value.Split(","c)
                    columns.Add(column, If(column = "PUN_SLNO", GetType(Integer), GetType(String)))
                Next
            Next
            data.ReadXml(DataFile(), XmlReadMode.IgnoreSchema)
            Dim filter As String = String.Join(" AND ", From c In criteria Where c.Filter <> "" Select "(" & c.Filter & ")")
            Return New DataView(data.Tables(table), filter, "", DataViewRowState.CurrentRows).ToTable()
        End Function

        Friend Function Where(ByVal field As String, ByVal value As Object) As Criteria
            Dim criteria As New Criteria
            criteria.Add(field, "=", value, " ")
            Return criteria
        End Function
    End Module

    Public Class HospitalBLL
        Public Function Retrieve(ByVal criteria As Criteria) As List(Of HospitalDto)
            Return (From row As DataRow In Rows("Hospital", criteria).Rows
                    Select New HospitalDto With {.CentralHospital = row("CentralHospital").ToString() = "Y"}).ToList()
        End Function

        Public Function RetrieveAsDt() As DataTable
            Return Rows("Hospital")
        End Function
    End Class

    Public Class DoctorBLL
        ' The doctors of one hospital that meet the criteria.
        Public Function RetrieveAsDt(ByVal criteria As Criteria, ByVal hoCode As String) As DataTable
            Return Rows("Doctor", criteria, Where("HoCode", hoCode))
        End Function

        ' The doctors of every hospital that meet the criteria.
        Public Function GetMultiHospitalDoctors(ByVal criteria As Criteria, ByVal hoCode As String) As DataTable
            Return Rows("Doctor", criteria)
        End Function
    End Class

    Public Class PortalUserBLL
        Public Function GetAllPortalUsers() As DataTable
            Return Rows("PortalUser")
        End Function

        ' The settings rows of one hospital, of every hospital for "".
        Public Function GetPortalSettings(ByVal hoCode As String) As DataTable
            If hoCode = "" Then Return Rows("PortalSettings")
            Return Rows("PortalSettings", Where("PSC_HOCODE", hoCode))
        End Function

        Public Function GetLinkedPatients(ByVal portalUserCode As String) As DataTable
            Return Rows("LinkedPatient", Where("PUN_SLNO", portalUserCode))
        End Function
    End Class

    Public Class PatientBLL
        ' Selects by the patient number; the other arguments are accepted as the callers give them.
        Public Function GetPatientById(ByVal patientNo As String, ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String) As DataTable
            Return Rows("Patient", Where("PatientNo", patientNo))
        End Function
    End Class

    Public Class SettingsBLL
        ' The settings stored with the first hospital.
        Public Function GetHospitalSettings() As HospitalSettingsDto
            Dim hospitals As DataTable = Rows("Hospital")
            Dim settings As New HospitalSettingsDto
            If hospitals.Rows.Count > 0 Then settings.WebImagePath = hospitals.Rows(0)("WebImagePath").ToString()
            Return settings
        End Function
    End Class

End Namespace
