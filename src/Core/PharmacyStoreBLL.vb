Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Core
    Public Class PharmacyStoreBLL
        ' The number of decimals that amounts are shown with.
        Public Function GetHospitalParam() As Integer
            Return CInt(GetDataTable("SELECT HPN_AMOUNT_DECIMALS FROM HOSPITAL_PARAM").Rows(0)(0))
        End Function

        ' The quotations of a store counter of an HO; whereCond adds " and ..." conditions on their columns.
        Public Function GetSavedManufAndSupplierWiseQuotations(ByVal whereCond As String, ByVal storeCounter As String, ByVal hoCode As String) As DataTable
            Return GetDataTable("SELECT QU_NO AS ""QU_NO"", QUD_DATE AS ""QUD_DATE"", SUC_NAME AS ""SUC_NAME"", MFC_DESC AS ""MFC_DESC"", QUC_DESC AS ""QUC_DESC""," &
                " QUD_EXPIRY AS ""QUD_EXPIRY"", QUN_AMOUNT AS ""QUN_AMOUNT"", CASE WHEN QUD_EXPIRY < CURRENT_DATE THEN 'Y' ELSE 'N' END AS ""Expiry""," &
                " QUC_CANCEL AS ""QUC_CANCEL"", QUC_SLNO AS ""QUC_slno""" &
                " FROM PS_QUOTATION LEFT JOIN SUPPLIER ON SUN_SLNO = QUN_SUPPLIER LEFT JOIN MANUFACTURER ON MFN_SLNO = QUN_MANUFACTURER" &
                " WHERE QUC_STORE_COUNTER = @storeCounter AND QUC_HO_CODE = @hoCode" & whereCond,
                New NpgsqlParameter("storeCounter", storeCounter), New NpgsqlParameter("hoCode", hoCode))
        End Function
    End Class
End Namespace
