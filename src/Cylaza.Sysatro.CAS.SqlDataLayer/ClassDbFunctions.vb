Namespace Cylaza.Sysatro.CAS.SqlDataLayer

    Public Class ClassDbFunctions

        ''' <summary>
        ''' CDate parses with the current culture, but output uses the invariant culture, so
        ''' "dd/MM/yyyy" always gives slashes, e.g. 2026-12-10 becomes 10/12/2026.
        ''' </summary>
        Public Function GetDateString(ByVal value As Object, ByVal format As String) As String
            Return CDate(value).ToString(format, CultureInfo.InvariantCulture)
        End Function

        ' Runs a query on web.config's connection string; the parameters come as pairs of name and value.
        Public Function GetDataTable(ByVal strSql As String, ByVal ParamArray parameters() As Object) As DataTable
            Dim objSetting As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("EMR")
            ' The provider comes from the connection string's ProviderName, so the same code runs
            ' on any registered ADO.NET provider; the tests run it on SQLite.
            Dim objFactory As DbProviderFactory = DbProviderFactories.GetFactory(objSetting.ProviderName)
            Dim dt As DataTable = New DataTable()
            Using con As DbConnection = objFactory.CreateConnection()
                con.ConnectionString = objSetting.ConnectionString
                Dim cmd As DbCommand = con.CreateCommand()
                cmd.CommandText = strSql
                ' Step 2 walks name/value pairs: ("@PtNo", "P1") makes one parameter named @PtNo
                ' with value P1.
                For i As Integer = 0 To parameters.Length - 1 Step 2
                    Dim param As DbParameter = cmd.CreateParameter()
                    param.ParameterName = parameters(i)
                    ' A Nothing value becomes DBNull.Value, so the query compares against SQL
                    ' NULL.
                    param.Value = If(parameters(i + 1), DBNull.Value)
                    cmd.Parameters.Add(param)
                Next
                Dim adapter As DbDataAdapter = objFactory.CreateDataAdapter()
                adapter.SelectCommand = cmd
                ' Fill opens the closed connection itself and closes it again; Using then disposes
                ' it.
                adapter.Fill(dt)
            End Using
            ' The filled table is detached from the connection and stays usable after the Using
            ' block.
            Return dt
        End Function

    End Class

End Namespace
