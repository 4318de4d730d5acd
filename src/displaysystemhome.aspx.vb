' On the first request only, the page shows each home-screen section the user's menu rights allow
' and fills the outlet dropdown. CheckUserRights reads the user's menu rows using session values
' and un-hides the div for each menu id it finds. LoadOutLets then binds pharmacies to DdlOutLet.
Imports System.Data
Imports Cylaza.Sysatro.CAS.Domain

Partial Class DS_DisplaySystemHome
    Inherits System.Web.UI.Page

#Region "--- Pageload ---"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Postbacks skip both steps, so rights and outlets are not fetched again.
        If Not Page.IsPostBack Then
            CheckUserRights()
            'CHECK CREDENTIALS
            'LOAD DYNAMIC DATA
            LoadOutLets()
        End If
    End Sub

#End Region


#Region "--- Validate user rights ---"
    Sub CheckUserRights()
        Try
            Dim objMenuBll As New MenuBLL()
            Dim dt As DataTable = objMenuBll.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "TV", "E", "")
            If dt.Rows.Count > 0 Then
                ' Removing the inline display style makes the div visible. A div whose menu id has
                ' no matching row keeps its style.
                If dt.Select("CMENU_UNIQUEID='TV_SHOWSCREENS'").Count > 0 Then divShow.Style.Remove("display")
                If dt.Select("CMENU_UNIQUEID='TV_QUERY_MANAGEMENT'").Count > 0 Then divQms.Style.Remove("display")
                If dt.Select("CMENU_UNIQUEID='TV_OPSELF_REGISTRATION'").Count > 0 Then divOPReg.Style.Remove("display")
                If dt.Select("CMENU_UNIQUEID='TV_PHARMACY_DISPENSING'").Count > 0 Then divPharmacyDispensing.Style.Remove("display")
                If dt.Select("CMENU_UNIQUEID='TV_SETTINGS'").Count > 0 Then divSettings.Style.Remove("display")
                If dt.Select("CMENU_UNIQUEID='TV_OP_TOKENCALLS'").Count > 0 Then divOpTokenCalls.Style.Remove("display")
                If dt.Select("CMENU_UNIQUEID='TV_PHARMACY_TOKEN'").Count > 0 Then divPharmBill.Style.Remove("display")

            End If

        Catch ex As Exception
            Dim objgen As New GenFunction
            ' The exception is logged with the method name and URL and then swallowed, so
            ' Page_Load still goes on to LoadOutLets.
            objgen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

#End Region

#Region "--- Bind Outlet Dropdownlist data ---"
    Private Sub LoadOutLets()
        Dim objTVDisplaySystemBLL As New TVDisplaySystemBLL()
        Dim dtOutLets As DataTable = objTVDisplaySystemBLL.GetAllPharmacy()
        DdlOutLet.DataSource = dtOutLets
        DdlOutLet.DataTextField = "PHC_NAME"
        DdlOutLet.DataValueField = "OU_CODE"
        DdlOutLet.DataBind()
        ' Inserting after DataBind puts the "--Select--" placeholder at index 0 with value "0",
        ' ahead of the bound OU_CODE items.
        DdlOutLet.Items.Insert(0, New ListItem("--Select--", "0"))
    End Sub
#End Region

End Class
