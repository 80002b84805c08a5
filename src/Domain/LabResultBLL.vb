Imports System.Web
Imports Cylaza.Sysatro.CAS.Core

Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' Lab result data: labs, technicians and the lab parameter settings. Each property of
    ''' LABParameterSettingDTO is stored in the column of LAB_PARAMETER_SETTING with its name.
    ''' </summary>
    Public Class LabResultBLL

        ''' <summary>
        ''' The labs: OU_CODE and BCC_DESC.
        ''' </summary>
        Public Function GetDefaultLab() As DataTable
            Return Fill("SELECT OU_CODE, BCC_DESC FROM LAB ORDER BY BCC_DESC")
        End Function

        ''' <summary>
        ''' The lab technicians, LT_CODE and LTC_DESC, of a hospital and a lab; an empty code
        ''' leaves that side open.
        ''' </summary>
        Public Function GetLabTechnician(ByVal hospitalCode As String, ByVal labCode As String) As DataTable
            Return Fill("SELECT LT_CODE, LTC_DESC FROM LAB_TECHNICIAN WHERE (@p0 = '' OR HOSPITAL_CODE = @p0) AND (@p1 = '' OR OU_CODE = @p1) ORDER BY LTC_DESC", hospitalCode, labCode)
        End Function

        ''' <summary>
        ''' The saved parameters of a hospital and lab. NULL text reads as "", a NULL number as 0,
        ''' a NULL default lab or technician as DBNull; with no row, every field keeps its default.
        ''' </summary>
        Public Function GetLabParameter(ByVal hospitalCode As String, ByVal labCode As String) As LABParameterSettingDTO
            Dim dto As New LABParameterSettingDTO
            Dim dt As DataTable = Fill("SELECT * FROM LAB_PARAMETER_SETTING WHERE MultiHospitalCode = @p0 AND Ou_Code = @p1", hospitalCode, labCode)
            If dt.Rows.Count > 0 Then
                For Each prop As Reflection.PropertyInfo In GetType(LABParameterSettingDTO).GetProperties()
                    Dim value As Object = dt.Rows(0)(prop.Name)
                    If prop.PropertyType Is GetType(Object) Then
                        prop.SetValue(dto, value)
                    ElseIf Not IsDBNull(value) Then
                        prop.SetValue(dto, CTypeDynamic(value, prop.PropertyType))
                    End If
                Next
            End If
            Return dto
        End Function

        ''' <summary>
        ''' Inserts or updates the row of dto.MultiHospitalCode and dto.Ou_Code with every field.
        ''' </summary>
        Public Function SaveParameters(ByVal dto As LABParameterSettingDTO) As Boolean
            Dim props() As Reflection.PropertyInfo = GetType(LABParameterSettingDTO).GetProperties()
            Dim names() As String = props.Select(Function(p) p.Name).ToArray()
            Dim sql As String = "INSERT INTO LAB_PARAMETER_SETTING (" & String.Join(", ", names) & ") VALUES (" &
                String.Join(", ", names.Select(Function(n, i) "@p" & i)) & ") ON CONFLICT (MultiHospitalCode, Ou_Code) DO UPDATE SET " &
                String.Join(", ", names.Select(Function(n) n & " = EXCLUDED." & n))
            Return Execute(sql, props.Select(Function(p) p.GetValue(dto)).ToArray()) > 0
        End Function

        ''' <summary>
        ''' Stores the microbiology choices posted with the form for the session's hospital and
        ''' lab. A failure is logged and returns False.
        ''' </summary>
        Public Function SaveMicrobiologySettings() As Boolean
            Dim context As HttpContext = HttpContext.Current
            Try
                Return Execute("INSERT INTO MICROBIOLOGY_SETTING (HOSPITAL_CODE, OU_CODE, ORG_GRP_WISE_ANTI_ENTRY, MIN_INTUBATOR_CONCENTRATION) VALUES (@p0, @p1, @p2, @p3) " &
                    "ON CONFLICT (HOSPITAL_CODE, OU_CODE) DO UPDATE SET ORG_GRP_WISE_ANTI_ENTRY = EXCLUDED.ORG_GRP_WISE_ANTI_ENTRY, MIN_INTUBATOR_CONCENTRATION = EXCLUDED.MIN_INTUBATOR_CONCENTRATION",
                    context.Session("HoCode"), context.Session("LbCode"), context.Request.Form("cmbOrganismGrpWiseAntiBioEntry"), context.Request.Form("cmbIntubatorConcentration")) > 0
            Catch ex As Exception
                Call New GenFunction().AddToLogFile("Method : SaveMicrobiologySettings , Exception: " & ex.Message, ex, "", "")
                Return False
            End Try
        End Function

    End Class

End Namespace
