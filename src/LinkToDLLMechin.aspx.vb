Imports POSMySQL.POSControl
Imports MySql.Data.MySqlClient
Imports POSBackOfficeReport.BackOfficeReport
Imports BackOfficeSettingSQL.BackOfficeSettingSQL
Imports POSDBSQLFront.POSUtilSQL


Partial Public Class LinkOtherSystem_LinkValueDesignSetting
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared by every handler on the page; the same utility object opens the connection and is
    ''' passed to each data call.
    ''' </summary>
    Dim dbUtil As New POSMySQL.POSControl.CDBUtil
    ''' <summary>
    ''' Opened in Page_Load and closed in Page_Unload, so the connection lasts only as long as one
    ''' request.
    ''' </summary>
    Dim objCnn As New MySqlConnection
    Dim staffID As Integer = 1
    Dim dtLangData As DataTable
    ''' <summary>
    ''' Overwritten by SetLanguageDataTable on each request that enters the main branch of
    ''' Page_Load.
    ''' </summary>
    Dim strLangColumnName As String = "Lang2"
    Dim FormatObject As New FormatClass

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' In Visual Basic, And binds tighter than Or, so the setting ForTestData = "1" alone is
        ' enough to run the body.
        If User.Identity.IsAuthenticated <= False And Session("LinkToValueDesignSetting") Or System.Configuration.ConfigurationManager.AppSettings("ForTestData") = "1" Then
            Try
                ' The connection is opened on every request, postbacks included, because
                ' cmdSubmit_Click reuses it.
                objCnn = dbUtil.EstablishConnection

                SetLanguageDataTable()

                If Not Page.IsPostBack Then

                    SetTextInLabel()

                    dvUpdateText.InnerHtml = ""
                    dvErrorMsg.InnerHtml = ""


                    ' Only the first row of the result is read below; any further rows are
                    ' ignored.
                    Dim dt As DataTable = GetValueDesignConfig(dbUtil, objCnn)

                    ' With no saved row, the form defaults to the service API mode with every
                    ' field blank.
                    If dt.Rows.Count = 0 Then
                        optUseAPI.Checked = True
                        optUseDLL.Checked = False
                        txtHostIPAddress.Text = ""
                        txtHostPortNo.Text = ""
                        txtAPIServiceURL.Text = ""
                        txtAPIAccessKey.Text = ""
                        txtAPIPinCode.Text = ""
                        txtAPIVersion.Text = ""

                    Else
                        ' DBNull cannot be converted to String, so null columns are replaced with
                        ' "" before they are assigned to the text boxes below.
                        If IsDBNull(dt.Rows(0)("Host_IPAddress")) Then dt.Rows(0)("Host_IPAddress") = ""
                        If IsDBNull(dt.Rows(0)("Host_PortNo")) Then dt.Rows(0)("Host_PortNo") = ""
                        If IsDBNull(dt.Rows(0)("API_ServiceURL")) Then dt.Rows(0)("API_ServiceURL") = ""
                        If IsDBNull(dt.Rows(0)("API_AccessKey")) Then dt.Rows(0)("API_AccessKey") = ""
                        If IsDBNull(dt.Rows(0)("API_PINCode")) Then dt.Rows(0)("API_PINCode") = ""
                        If IsDBNull(dt.Rows(0)("API_Version")) Then dt.Rows(0)("API_Version") = ""

                        ' Only the value 1 selects the API option; 0 or any other value selects
                        ' the DLL option.
                        If dt.Rows(0)("IsUseServiceAPI") = 1 Then
                            optUseAPI.Checked = True
                        Else
                            optUseDLL.Checked = True
                        End If

                        txtHostIPAddress.Text = dt.Rows(0)("Host_IPAddress")
                        txtHostPortNo.Text = dt.Rows(0)("Host_PortNo")
                        txtAPIServiceURL.Text = dt.Rows(0)("API_ServiceURL")
                        txtAPIAccessKey.Text = dt.Rows(0)("API_AccessKey")
                        txtAPIPinCode.Text = dt.Rows(0)("API_PINCode")
                        txtAPIVersion.Text = dt.Rows(0)("API_Version")
                    End If

                    ' API mode shows the URL, key, PIN and version rows and hides the host rows;
                    ' DLL mode does the reverse. This runs only on the first load.
                    If optUseAPI.Checked = True Then
                        tr_HostIPAddress.Style.Add("display", "none")
                        tr_HostPortNo.Style.Add("display", "none")
                        tr_APIServiceURL.Style.Add("display", "")
                        tr_APIAccessKey.Style.Add("display", "")
                        tr_APIPinCode.Style.Add("display", "")
                        tr_APIVersion.Style.Add("display", "")
                    Else
                        tr_HostIPAddress.Style.Add("display", "")
                        tr_HostPortNo.Style.Add("display", "")
                        tr_APIServiceURL.Style.Add("display", "none")
                        tr_APIAccessKey.Style.Add("display", "none")
                        tr_APIPinCode.Style.Add("display", "none")
                        tr_APIVersion.Style.Add("display", "none")
                    End If

                End If

            Catch ex As Exception
                ' The full exception text is shown, and the save button is disabled so nothing can
                ' be saved over a form that failed to load.
                dvErrorMsg.InnerHtml = ex.ToString()
                cmdSubmit.Enabled = False
            End Try
        End If
    End Sub

    Protected Sub Page_Unload(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Unload
        objCnn.Close()
    End Sub

    Private Sub SetLanguageDataTable()
        Dim rootPath As String = Request.PhysicalApplicationPath
        Dim xmlFileName As String = "Language09.xml"
        Dim formID As Integer = 9008

        ' When no language is chosen, it defaults to 1, giving column "lang1"; a LangID of 2 would
        ' give "lang2".
        If Session("LangID") Is Nothing Then
            Session("LangID") = 1
        End If

        strLangColumnName = "lang" + Session("LangID").ToString()

        ' Loads the entries for form 9008 from Language09.xml under the application root.
        dtLangData = GetLanguageDataTable(rootPath, xmlFileName, CStr(formID), 1)
    End Sub

    Private Sub SetTextInLabel()
        ' Each call looks up the entry with the given numeric id in the chosen language column and
        ' passes the English text as the default.
        lblHeader.Text = GetLanguageText(dtLangData, 1, strLangColumnName, "Link To ValueDesign Config Setting")
        lblDescription.Text = GetLanguageText(dtLangData, 2, strLangColumnName, "Description")
        lblValue.Text = GetLanguageText(dtLangData, 3, strLangColumnName, "Value")
        lblHostIPAddress.Text = GetLanguageText(dtLangData, 4, strLangColumnName, "Host IPAddress")
        lblHostPortNo.Text = GetLanguageText(dtLangData, 5, strLangColumnName, "Host Port No.")
        lblAPIServiceURL.Text = GetLanguageText(dtLangData, 8, strLangColumnName, "API - Service URL")
        lblAPIAccessKey.Text = GetLanguageText(dtLangData, 9, strLangColumnName, "API - Access Key")
        lblAPIPinCode.Text = GetLanguageText(dtLangData, 10, strLangColumnName, "API - PIN Code")
        lblAPIVersion.Text = GetLanguageText(dtLangData, 11, strLangColumnName, "API - Version")
        lblIsUseServiceAPI.Text = GetLanguageText(dtLangData, 12, strLangColumnName, "Use Value Design By")
        optUseAPI.Text = GetLanguageText(dtLangData, 13, strLangColumnName, "From Service API")
        optUseDLL.Text = GetLanguageText(dtLangData, 14, strLangColumnName, "From DLL")


        lblComputerSetting.Text = GetLanguageText(dtLangData, 6, strLangColumnName, "Computer Setting")
        ' The default caption for the button is in Thai rather than English.
        cmdSubmit.Text = GetLanguageText(dtLangData, 7, strLangColumnName, "บันทึก")

    End Sub

    Protected Sub cmdSubmit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSubmit.Click
        dvUpdateText.InnerText = ""
        dvErrorMsg.InnerHtml = ""

        Dim dtSer As Date
        Dim IsUseServiceAPI As Integer

        ' Stored as 1 for the API option and 0 for the DLL option, matching the check in
        ' Page_Load.
        If optUseAPI.Checked Then IsUseServiceAPI = 1 Else IsUseServiceAPI = 0

        Try
            ' All six text fields are saved in both modes, including the ones hidden for the
            ' current mode.
            UpdateValueDesignConfigSetting(dbUtil, objCnn, IsUseServiceAPI, txtHostIPAddress.Text, txtHostPortNo.Text, txtAPIServiceURL.Text, txtAPIAccessKey.Text, txtAPIPinCode.Text, txtAPIVersion.Text)
        Catch ex As Exception
            dvErrorMsg.InnerHtml = ex.ToString()
            ' Leaving here keeps the "Updated" stamp from showing after a failed save.
            Exit Sub
        End Try

        ' The time comes from the database server, not from the web server's clock.
        dtSer = GetServerCurrentDateTime(dbUtil, objCnn)
        ' "F" is the full date and time pattern of the current culture; a horizontal rule follows
        ' it.
        dvUpdateText.InnerHtml = "Updated " & dtSer.ToString("F") + "<hr size=" + Chr(34) + "0" + Chr(34) + ">"


    End Sub



End Class
