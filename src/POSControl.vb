Namespace POSMySQL.POSControl

    Public Class CDBUtil

        ' Opens the back office database named by the connection string "BackOffice" in Web.config.
        Public Function EstablishConnection() As MySqlConnection
            Dim objCnn As New MySqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("BackOffice").ConnectionString)
            objCnn.Open()
            Return objCnn
        End Function

    End Class

End Namespace
