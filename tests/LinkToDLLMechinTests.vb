' Tests of the served page (README: ./start) and the setting it stores in MariaDB.
Public Class LinkToDLLMechinTests

    Const PageUrl As String = "http://127.0.0.1:8081/LinkToDLLMechin.aspx"
    Const ConnectionString As String = "Server=127.0.0.1;Database=backoffice;Uid=backoffice;Pwd=backoffice;SslMode=None;CharSet=utf8mb4"
    Const StoredRow As String = "INSERT INTO ValueDesignConfig VALUES (0, '127.0.0.1', '5000', 'http://127.0.0.1/vd', 'key1', '1234', '1.0')"

    ''' <summary>
    ''' Shared, so every test reuses one HttpClient instead of creating one per request.
    ''' </summary>
    Private Shared ReadOnly client As New HttpClient

    ''' <summary>
    ''' Opens a new connection for each statement and returns the first column of the first row, or
    ''' Nothing for statements such as DELETE that return no rows.
    ''' </summary>
    Private Shared Function Sql(ByVal text As String) As Object
        Using objCnn As New MySqlConnection(ConnectionString)
            objCnn.Open()
            Return New MySqlCommand(text, objCnn).ExecuteScalar()
        End Using
    End Function

    Private Shared Function StoredSetting() As String
        Return Sql("SELECT CONCAT_WS('|', COUNT(*), MAX(IsUseServiceAPI), MAX(Host_IPAddress), MAX(Host_PortNo), MAX(API_ServiceURL), MAX(API_AccessKey), MAX(API_PINCode), MAX(API_Version)) FROM ValueDesignConfig")
    End Function

    Private Shared Function OpenPage() As String
        ' Result blocks until the whole page has arrived, and a non-success status makes
        ' GetStringAsync throw.
        Return client.GetStringAsync(PageUrl).Result
    End Function

    ' The opening tag of the element with this id.
    Private Shared Function Tag(ByVal page As String, ByVal id As String) As String
        ' The id goes into the pattern unescaped, so it must hold no regex characters; with no
        ' element of that id the result is empty text.
        Return Regex.Match(page, "<[^>]*\bid=""" & id & """[^>]*>").Value
    End Function

    ' Opens the page, fills it in and presses the button, as a browser posts the form.
    Private Shared Function Save(ByVal useOption As String, ParamArray values() As String) As String
        Dim fields As New Dictionary(Of String, String)
        ' Copies every hidden input the page rendered from a fresh GET, so the post reads as a
        ' postback of that page; the pattern needs type before name and value after name.
        For Each hidden As Match In Regex.Matches(OpenPage(), "<input type=""hidden"" name=""([^""]+)""[^>]*value=""([^""]*)""")
            fields(hidden.Groups(1).Value) = hidden.Groups(2).Value
        Next
        ' The radio group takes optUseDLL or optUseAPI, as the tests pass it.
        fields("UseValueDesign") = useOption
        ' values must hold six items in this order; fewer makes values(i) throw.
        Dim names() As String = {"txtHostIPAddress", "txtHostPortNo", "txtAPIServiceURL", "txtAPIAccessKey", "txtAPIPinCode", "txtAPIVersion"}
        For i As Integer = 0 To names.Length - 1
            fields(names(i)) = values(i)
        Next
        ' Including the button's name marks which submit button was pressed.
        fields("cmdSubmit") = "Save"
        Return client.PostAsync(PageUrl, New FormUrlEncodedContent(fields)).Result.Content.ReadAsStringAsync().Result
    End Function

    <Fact>
    Public Sub OpensWithTheStoredDLLSettingAndTheFileTexts()
        ' Each test resets the table itself because all tests share one database.
        Sql("DELETE FROM ValueDesignConfig")
        Sql(StoredRow)
        Dim page As String = OpenPage()
        ' These texts come from the language file.
        Assert.Contains(">ใช้ Value Design จาก<", page)
        Assert.Contains("value=""บันทึก""", Tag(page, "cmdSubmit"))
        ' StoredRow has IsUseServiceAPI 0, so the DLL option is checked, host rows show and API
        ' rows are hidden.
        Assert.Contains("checked", Tag(page, "optUseDLL"))
        Assert.DoesNotContain("checked", Tag(page, "optUseAPI"))
        Assert.Contains("value=""127.0.0.1""", Tag(page, "txtHostIPAddress"))
        Assert.Contains("value=""key1""", Tag(page, "txtAPIAccessKey"))
        Assert.DoesNotContain("none", Tag(page, "tr_HostPortNo"))
        Assert.Contains("display:none", Tag(page, "tr_APIVersion"))
    End Sub

    <Fact>
    Public Sub OpensOnServiceAPIWithEmptyFieldsWhenNothingOrNullIsStored()
        Sql("DELETE FROM ValueDesignConfig")
        ' The empty entry tests an empty table; the second inserts a row whose other columns are
        ' NULL; both must open on the API option with empty text boxes.
        For Each stored As String In {"", "INSERT INTO ValueDesignConfig (IsUseServiceAPI) VALUES (1)"}
            If stored <> "" Then Sql(stored)
            Dim page As String = OpenPage()
            Assert.Contains("checked", Tag(page, "optUseAPI"))
            Assert.DoesNotContain("value=", Tag(page, "txtHostIPAddress"))
            Assert.DoesNotContain("value=", Tag(page, "txtAPIPinCode"))
            Assert.Contains("display:none", Tag(page, "tr_HostIPAddress"))
            Assert.DoesNotContain("none", Tag(page, "tr_APIServiceURL"))
        Next
    End Sub

    <Fact>
    Public Sub ShowsALoadErrorAndBlocksTheSave()
        ' Renaming makes loading fail without losing data, and Finally restores the table even
        ' when an assertion fails.
        Sql("RENAME TABLE ValueDesignConfig TO ValueDesignConfigHidden")
        Try
            Dim page As String = OpenPage()
            Assert.Matches("id=""dvErrorMsg"">[^<]*ValueDesignConfig' doesn't exist", page)
            Assert.Contains("disabled", Tag(page, "cmdSubmit"))
        Finally
            Sql("RENAME TABLE ValueDesignConfigHidden TO ValueDesignConfig")
        End Try
    End Sub

    <Fact>
    Public Sub SavesANewSettingThenUpdatesTheOneRow()
        Sql("DELETE FROM ValueDesignConfig")
        ' The first save into an empty table inserts; the second must update that same row, so the
        ' count stays 1.
        Assert.Contains("Updated ", Save("optUseDLL", "127.0.0.1", "5000", "", "", "", ""))
        Assert.Equal("1|0|127.0.0.1|5000||||", StoredSetting())
        Assert.Contains("Updated ", Save("optUseAPI", "", "", "http://127.0.0.1/vd", "key2", "9999", "2.1"))
        Assert.Equal("1|1|||http://127.0.0.1/vd|key2|9999|2.1", StoredSetting())
        Dim page As String = OpenPage()
        Assert.Contains("checked", Tag(page, "optUseAPI"))
        Assert.Contains("value=""9999""", Tag(page, "txtAPIPinCode"))
    End Sub

    <Fact>
    Public Sub RefusedValuesShowTheErrorAndKeepTheSetting()
        Sql("DELETE FROM ValueDesignConfig")
        Sql(StoredRow)
        Dim before As String = StoredSetting()
        ' A 21-character API_Version is refused by its column, as the asserted error shows.
        Dim page As String = Save("optUseAPI", "127.0.0.1", "5000", "http://127.0.0.1/vd", "key1", "1234", New String("9"c, 21))
        Assert.Matches("id=""dvErrorMsg"">[^<]*Data too long for column 'API_Version'", page)
        Assert.DoesNotContain("Updated ", page)
        ' The refused save leaves the stored setting exactly as before.
        Assert.Equal(before, StoredSetting())
    End Sub

End Class
