' Stand-in for SqlDataSourceEnumerator (Mono's throws NotImplementedException): the SQL Server instances that SQL Server Browser announces on the LAN, of which there are none here.
Namespace Global.System.Data.Sql

    Public Class SqlDataSourceEnumerator
        Public Shared ReadOnly Instance As New SqlDataSourceEnumerator

        ''' <summary>
        ''' Column 0 is the server name, column 1 the instance name; no rows.
        ''' </summary>
        Public Function GetDataSources() As DataTable
            Dim t As New DataTable
            t.Columns.Add("ServerName")
            t.Columns.Add("InstanceName")
            Return t
        End Function
    End Class
End Namespace
