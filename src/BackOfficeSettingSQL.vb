Namespace BackOfficeSettingSQL

    Public Module BackOfficeSettingSQL

        ''' <summary>
        ''' Fills a new table with every row and column of ValueDesignConfig; an empty table gives
        ''' columns with no rows.
        ''' </summary>
        Public Function GetValueDesignConfig(ByVal dbUtil As POSMySQL.POSControl.CDBUtil, ByVal objCnn As MySqlConnection) As DataTable
            Dim dt As New DataTable
            Dim adapter As New MySqlDataAdapter("SELECT * FROM ValueDesignConfig", objCnn)
            adapter.Fill(dt)
            Return dt
        End Function

        ' Adds the setting's row when none is stored yet, else updates the stored row.
        Public Sub UpdateValueDesignConfigSetting(ByVal dbUtil As POSMySQL.POSControl.CDBUtil, ByVal objCnn As MySqlConnection, ByVal isUseServiceAPI As Integer,
                                                  ByVal hostIPAddress As String, ByVal hostPortNo As String, ByVal apiServiceURL As String,
                                                  ByVal apiAccessKey As String, ByVal apiPinCode As String, ByVal apiVersion As String)
            ' The count decides between INSERT and UPDATE, and the one command object is reused
            ' for the chosen statement; objCnn must already be open for ExecuteScalar to run.
            Dim cmd As New MySqlCommand("SELECT COUNT(*) FROM ValueDesignConfig", objCnn)
            If CInt(cmd.ExecuteScalar()) = 0 Then
                cmd.CommandText = "INSERT INTO ValueDesignConfig (IsUseServiceAPI, Host_IPAddress, Host_PortNo, API_ServiceURL, API_AccessKey, API_PINCode, API_Version) " &
                    "VALUES (@IsUseServiceAPI, @Host_IPAddress, @Host_PortNo, @API_ServiceURL, @API_AccessKey, @API_PINCode, @API_Version)"
            Else
                ' The UPDATE has no WHERE clause, so it rewrites every stored row; the table is
                ' kept as a single setting row, which the save test checks stays at a count of 1.
                cmd.CommandText = "UPDATE ValueDesignConfig SET IsUseServiceAPI = @IsUseServiceAPI, Host_IPAddress = @Host_IPAddress, Host_PortNo = @Host_PortNo, " &
                    "API_ServiceURL = @API_ServiceURL, API_AccessKey = @API_AccessKey, API_PINCode = @API_PINCode, API_Version = @API_Version"
            End If
            ' Parameters are added after the text is chosen, and both statements use the same
            ' seven names, so one set serves either; values travel as parameters rather than
            ' inside the SQL text.
            cmd.Parameters.AddWithValue("@IsUseServiceAPI", isUseServiceAPI)
            cmd.Parameters.AddWithValue("@Host_IPAddress", hostIPAddress)
            cmd.Parameters.AddWithValue("@Host_PortNo", hostPortNo)
            cmd.Parameters.AddWithValue("@API_ServiceURL", apiServiceURL)
            cmd.Parameters.AddWithValue("@API_AccessKey", apiAccessKey)
            cmd.Parameters.AddWithValue("@API_PINCode", apiPinCode)
            cmd.Parameters.AddWithValue("@API_Version", apiVersion)
            ' A value too long for its column fails here, and the refusal test shows the stored
            ' row left as it was.
            cmd.ExecuteNonQuery()
        End Sub

    End Module

End Namespace
