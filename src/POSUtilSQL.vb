Namespace POSDBSQLFront

    Public Module POSUtilSQL

        ''' <summary>
        ''' Returns the database server's clock from NOW(), not this machine's time.
        ''' </summary>
        Public Function GetServerCurrentDateTime(ByVal dbUtil As POSMySQL.POSControl.CDBUtil, ByVal objCnn As MySqlConnection) As Date
            Return CDate(New MySqlCommand("SELECT NOW()", objCnn).ExecuteScalar())
        End Function

    End Module

End Namespace
