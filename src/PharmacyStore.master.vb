Public Class PharmacyStore_PharmacyStore
    Inherits System.Web.UI.MasterPage
    Protected WithEvents txtStoreCounter As Global.System.Web.UI.HtmlControls.HtmlInputText

    ' The store counter field shows Session("StoreCounter"); a posted new counter replaces it before the page's events run.
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Page.IsPostBack Then
            Session("StoreCounter") = txtStoreCounter.Value
        Else
            txtStoreCounter.Value = Session("StoreCounter")
        End If
    End Sub
End Class
