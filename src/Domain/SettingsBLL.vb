Namespace Cylaza.Mediware.CAS.Domain

    Public Class HospitalSettingsDto
        Public Property CentralStore As Boolean
    End Class

    ''' <summary>Search criteria for the list lookups; the lists here take every row.</summary>
    Public Class Criteria
    End Class

    Public Class SettingsBLL

        ''' <summary>The settings of the signed-in hospital, or Nothing when it has no row.</summary>
        Public Function GetHospitalSettings() As HospitalSettingsDto
            Dim dt As DataTable = Db.Query("SELECT MH_CENTRALSTORE FROM HOSPITAL WHERE MH_CODE=@p0", HttpContext.Current.Session("HoCode"))
            If dt.Rows.Count = 0 Then Return Nothing
            Return New HospitalSettingsDto With {.CentralStore = (dt.Rows(0)("MH_CENTRALSTORE").ToString() = "Y")}
        End Function

        ''' <summary>The screens and fields that the module's settings make mandatory.</summary>
        Public Function GetMandatoryFieldsForModule(ByVal moduleCode As String) As DataTable
            Return Db.Query("SELECT MDC_SCREEN, MDC_FIELD FROM MANDATORY_FIELD WHERE MDC_MODULE=@p0", moduleCode)
        End Function

    End Class

    Public Class MenuBLL

        ''' <summary>The menu rights (CMENU_UNIQUEID) the user holds in the module at the hospital.</summary>
        Public Function GetUserMenuData(ByVal hoCode As String, ByVal userCode As String, ByVal userName As String, ByVal moduleCode As String, ByVal menuType As String, ByVal menuGroup As String) As DataTable
            Return Db.Query("SELECT CMENU_UNIQUEID FROM USER_MENU WHERE MH_CODE=@p0 AND USER_CODE=@p1 AND MODULE_CODE=@p2", hoCode, userCode, moduleCode)
        End Function

    End Class

    Public Class MultiHospitalBLL

        Public Function RetrieveAsDt(ByVal criteria As Criteria) As DataTable
            Return Db.Query("SELECT MH_CODE AS MH_Code, MH_NAME AS MultiHospitalName FROM HOSPITAL ORDER BY MH_NAME")
        End Function

    End Class

End Namespace
