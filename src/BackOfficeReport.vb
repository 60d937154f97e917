Namespace POSBackOfficeReport

    Public Module BackOfficeReport

        ' The texts of one form from a language file of rows FormID, TextID, Lang1, Lang2, ...
        Public Function GetLanguageDataTable(ByVal rootPath As String, ByVal xmlFileName As String, ByVal formID As String, ByVal langID As Integer) As DataTable
            Dim ds As New DataSet
            ds.ReadXml(System.IO.Path.Combine(rootPath, xmlFileName))
            ' Clone copies only the columns, so the result starts empty and receives just the rows
            ' whose FormID equals formID; with no match it comes back empty but still has the
            ' columns.
            Dim dt As DataTable = ds.Tables(0).Clone()
            For Each dr As DataRow In ds.Tables(0).Rows
                If dr("FormID") = formID Then dt.ImportRow(dr)
            Next
            Return dt
        End Function

        ''' <summary>
        ''' Returns the first row for textID whose text in columnName is neither null nor empty, so
        ''' a blank row is skipped and a later row with that TextID can supply the text; defaultText
        ''' comes back when the column is absent or nothing matches.
        ''' </summary>
        Public Function GetLanguageText(ByVal dtLangData As DataTable, ByVal textID As Integer, ByVal columnName As String, ByVal defaultText As String) As String
            If dtLangData.Columns.Contains(columnName) Then
                For Each dr As DataRow In dtLangData.Rows
                    If dr("TextID") = textID AndAlso Not IsDBNull(dr(columnName)) AndAlso dr(columnName) <> "" Then Return dr(columnName)
                Next
            End If
            Return defaultText
        End Function

    End Module

End Namespace
