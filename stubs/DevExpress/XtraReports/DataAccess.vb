' Stand-in for DevExpress DataAccess (SqlDataSource and its queries, MS SQL connection parameters):
' a data source built at run time with connection parameters runs its queries through
' System.Data.SqlClient and fills one DataTable per query name. Sources the report designers
' build (parameterless, connection set as a property) are design-time only and never connect.

Namespace DevExpress.DataAccess.ConnectionParameters

    Public Enum MsSqlAuthorizationType
        Windows = 0
        SqlServer = 1
    End Enum

    Public MustInherit Class DataConnectionParametersBase
        ' The connection string a run-time source opens.
        Friend MustOverride Function GetConnectionString() As String
    End Class

    Public Class MsSqlConnectionParameters
        Inherits DataConnectionParametersBase

        Public Property ServerName As String = ""
        Public Property DatabaseName As String = ""
        Public Property UserName As String = ""
        Public Property Password As String = ""
        Public Property AuthorizationType As MsSqlAuthorizationType = MsSqlAuthorizationType.Windows

        Public Sub New()
        End Sub

        Public Sub New(serverName As String, databaseName As String, userName As String, password As String, authorizationType As MsSqlAuthorizationType)
            Me.ServerName = serverName
            Me.DatabaseName = databaseName
            Me.UserName = userName
            Me.Password = password
            Me.AuthorizationType = authorizationType
        End Sub

        Friend Overrides Function GetConnectionString() As String
            Dim b As New System.Data.SqlClient.SqlConnectionStringBuilder()
            b.DataSource = ServerName
            b.InitialCatalog = DatabaseName
            If AuthorizationType = MsSqlAuthorizationType.SqlServer Then
                b.UserID = UserName
                b.Password = Password
            Else
                b.IntegratedSecurity = True
            End If
            Return b.ConnectionString
        End Function
    End Class

End Namespace

Namespace DevExpress.DataAccess.Sql

    Public MustInherit Class SqlQuery
        Public Property Name As String = ""
        Public ReadOnly Property Parameters As New List(Of QueryParameter)
        ' The statement this query runs.
        Friend MustOverride Function GetSql() As String
    End Class

    Public Class CustomSqlQuery
        Inherits SqlQuery
        Public Property Sql As String = ""

        Public Sub New()
        End Sub

        Public Sub New(name As String, sql As String)
            Me.Name = name
            Me.Sql = sql
        End Sub

        Friend Overrides Function GetSql() As String
            Return Sql
        End Function
    End Class

    Public Class QueryParameter
        Public Property Name As String
        Public Property Type As Type
        Public Property Value As Object

        Public Sub New(name As String, type As Type, value As Object)
            Me.Name = name
            Me.Type = type
            Me.Value = value
        End Sub
    End Class

    Public Class ColumnInfo
        Public Property Name As String = ""
    End Class

    Public Class TableInfo
        Public Property Name As String = ""
        Public ReadOnly Property SelectedColumns As New List(Of ColumnInfo)
    End Class

    Public Class TableQuery
        Inherits SqlQuery
        Public ReadOnly Property Tables As New List(Of TableInfo)

        Friend Overrides Function GetSql() As String
            ' Only the first table and its selected columns become the SELECT here, with no joins,
            ' filters or sorting, whereas a DevExpress TableQuery can combine several tables
            ' through its relations.
            If Tables.Count = 0 Then Return ""
            Dim t As TableInfo = Tables(0)
            Dim cols As String = "*"
            If t.SelectedColumns.Count > 0 Then cols = String.Join(", ", t.SelectedColumns.Select(Function(c) "[" & c.Name & "]"))
            Return "SELECT " & cols & " FROM [" & t.Name & "]"
        End Function
    End Class

    Public Class SqlDataSource
        Inherits System.ComponentModel.Component

        Private ReadOnly _runtime As Boolean
        Private _data As DataSet

        Public Property Name As String = ""
        Public Property ConnectionName As String = ""
        Public Property ConnectionParameters As DevExpress.DataAccess.ConnectionParameters.DataConnectionParametersBase
        Public Property ResultSchemaSerializable As String = ""
        Public ReadOnly Property Queries As New List(Of SqlQuery)

        ' Designer form: connection given as a property, never opened.
        Public Sub New()
        End Sub

        Public Sub New(connectionParameters As DevExpress.DataAccess.ConnectionParameters.DataConnectionParametersBase)
            Me.ConnectionParameters = connectionParameters
            _runtime = True
        End Sub

        ' Runs every query (once) and keeps one table per query name.
        Public Sub Fill()
            _data = New DataSet()
            For Each q As SqlQuery In Queries
                Dim t As New DataTable(q.Name)
                ' A source made by the parameterless constructor yields only empty tables here,
                ' even when ConnectionName is set; DevExpress resolves ConnectionName to a
                ' connection string from the application configuration and runs the queries.
                If _runtime AndAlso ConnectionParameters IsNot Nothing AndAlso q.GetSql() <> "" Then
                    Using da As New System.Data.SqlClient.SqlDataAdapter(q.GetSql(), ConnectionParameters.GetConnectionString())
                        For Each p As QueryParameter In q.Parameters
                            da.SelectCommand.Parameters.AddWithValue("@" & p.Name, If(p.Value, DBNull.Value))
                        Next
                        da.Fill(t)
                    End Using
                End If
                If Not _data.Tables.Contains(q.Name) Then _data.Tables.Add(t)
            Next
        End Sub

        ' The rows of one query; the first query when the member is empty.
        Friend Function GetTable(member As String) As DataTable
            If _data Is Nothing Then Fill()
            If _data.Tables.Count = 0 Then Return New DataTable()
            If String.IsNullOrEmpty(member) Then Return _data.Tables(0)
            If _data.Tables.Contains(member) Then Return _data.Tables(member)
            Return New DataTable(member)
        End Function
    End Class

End Namespace
