' Stands in for the CRM's SOAP web service: the MethodAPI*V2 operations the add-in calls, working on
' the SQLite database the host made from Schema.sql. Replies are the XML texts the add-in parses.
Imports System.Globalization
Imports System.Security
Imports System.Text
Imports System.Web
Imports System.Web.Services

Namespace CrmService

    <WebService(Namespace:="http://tempuri.org/")>
    Public Class Service
        Inherits WebService

        ' Filled in by the service itself where a table has them.
        Private Shared ReadOnly Stamps As String() = {"CreatedBy", "CreatedDate", "LastModifiedBy", "LastModifiedDate"}

        <WebMethod()>
        Public Function MethodAPIFieldListV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String) As String
            Return Run(strCompanyAccount, strLogin, strPassword, strTable,
                Function(cn)
                    Dim xml As New StringBuilder()
                    For Each field As DataRow In Fields(cn, strTable).Rows
                        Dim name As String = field("name"), type As String = field("type")
                        Dim dropdown As DataTable = Query(cn, "SELECT DropdownFromTable, DropdownDisplayField FROM FieldDropdown WHERE TableName = @p0 COLLATE NOCASE AND FieldName = @p1 COLLATE NOCASE", strTable, name)
                        Dim editable As Boolean = CLng(field("pk")) = 0 AndAlso Not Stamps.Contains(name)
                        xml.Append("<Record>").Append(Element("FieldName", name))
                        xml.Append(Element("DataType", If(dropdown.Rows.Count > 0, "Dropdown", BaseType(type))))
                        xml.Append(Element("SupportsAdd", editable)).Append(Element("SupportsEdit", editable))
                        xml.Append(Element("IsRequired", CLng(field("notnull")) <> 0))
                        xml.Append(Element("MaxSize", If(type.Contains("("), type.Split("("c, ")"c)(1), "")))
                        If dropdown.Rows.Count > 0 Then
                            xml.Append(Element("DropdownFromTable", dropdown.Rows(0)(0))).Append(Element("DropdownDisplayField", dropdown.Rows(0)(1)))
                        End If
                        xml.Append("</Record>")
                    Next
                    Return Success("", xml.ToString())
                End Function)
        End Function

        <WebMethod()>
        Public Function MethodAPISelect_DataSetV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByRef datReturnedDataSet As DataSet, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String) As String
            Dim ds As New DataSet()
            Dim result As String = Run(strCompanyAccount, strLogin, strPassword, strTable,
                Function(cn)
                    Dim table As DataTable = Query(cn, SelectText(strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy))
                    table.TableName = strTable
                    ds.Tables.Add(table)
                    Return Success("", "")
                End Function)
            datReturnedDataSet = ds
            Return result
        End Function

        <WebMethod()>
        Public Function MethodAPISelect_XMLV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String) As String
            Return Run(strCompanyAccount, strLogin, strPassword, strTable,
                Function(cn)
                    Dim xml As New StringBuilder()
                    For Each row As DataRow In Query(cn, SelectText(strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy)).Rows
                        xml.Append("<Record>")
                        For Each column As DataColumn In row.Table.Columns
                            ' Empty fields are left out, as the add-in reads only the elements present.
                            If Not IsDBNull(row(column)) Then xml.Append(Element(column.ColumnName, row(column)))
                        Next
                        xml.Append("</Record>")
                    Next
                    Return Success("", xml.ToString())
                End Function)
        End Function

        <WebMethod()>
        Public Function MethodAPIInsertV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal arrInsertFieldsArray As String(), ByVal arrInsertValueArray As String()) As String
            Return Run(strCompanyAccount, strLogin, strPassword, strTable,
                Function(cn) Save(cn, strLogin, strTable, arrInsertFieldsArray, arrInsertValueArray, Nothing))
        End Function

        <WebMethod()>
        Public Function MethodAPIUpdateV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal arrUpdateFieldsArray As String(), ByVal arrUpdateValueArray As String(), ByVal intRecordID As String) As String
            Return Run(strCompanyAccount, strLogin, strPassword, strTable,
                Function(cn) Save(cn, strLogin, strTable, arrUpdateFieldsArray, arrUpdateValueArray, intRecordID))
        End Function

        <WebMethod()>
        Public Function MethodAPIGetScreenURLV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTabLinkName As String, ByVal strTabName As String, ByVal intRecordID As String) As String
            Return Run(strCompanyAccount, strLogin, strPassword, Nothing,
                Function(cn)
                    Dim url As String = "http://" & Context.Request.Headers("Host") & "/Screen.aspx?Account=" & HttpUtility.UrlEncode(strCompanyAccount) &
                        "&Tab=" & HttpUtility.UrlEncode(strTabName) & "&TabLink=" & HttpUtility.UrlEncode(strTabLinkName) & "&RecordID=" & CLng(intRecordID)
                    Return Success(" URL = """ & SecurityElement.Escape(url) & """", "")
                End Function)
        End Function

        ' Checks the login and the table, then runs the work; any error becomes a failure reply.
        Private Function Run(ByVal account As String, ByVal login As String, ByVal password As String, ByVal table As String, ByVal work As Func(Of SqliteConnection, String)) As String
            Try
                Using cn As New SqliteConnection("Data Source=" & HttpRuntime.AppDomainAppPath & "crm.db;Version=3")
                    cn.Open()
                    If Query(cn, "SELECT 1 FROM Users WHERE CompanyAccount = @p0 COLLATE NOCASE AND UserName = @p1 COLLATE NOCASE AND Password = @p2 AND IsActive <> 0", account, login, password).Rows.Count = 0 Then
                        Return Failure("The Company Account, Login or Password is not valid.")
                    End If
                    If table IsNot Nothing AndAlso Fields(cn, table).Rows.Count = 0 Then Return Failure("The table '" & table & "' does not exist.")
                    If Query(cn, "SELECT 1 FROM DeniedTable WHERE UserName = @p0 COLLATE NOCASE AND TableName = @p1 COLLATE NOCASE", login, table).Rows.Count > 0 Then
                        Return Failure("The User account specified does not have permissions on this table.")
                    End If
                    Return work(cn)
                End Using
            Catch ex As Exception
                Return Failure(String.Join(" ", ex.Message.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)))
            End Try
        End Function

        ' Inserts (id Nothing) or updates one record from parallel field and value lists.
        Private Function Save(ByVal cn As SqliteConnection, ByVal login As String, ByVal table As String, ByVal names As String(), ByVal values As String(), ByVal id As String) As String
            If names Is Nothing OrElse values Is Nothing OrElse names.Length <> values.Length Then Return Failure("The field and value lists differ in length.")
            Dim types As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each field As DataRow In Fields(cn, table).Rows
                types(field("name")) = field("type")
            Next
            Dim data As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To names.Length - 1
                If Not types.ContainsKey(names(i)) Then Return Failure("The field '" & names(i) & "' does not exist in table '" & table & "'.")
                Try
                    data(names(i)) = ToDb(types(names(i)), values(i))
                Catch ex As Exception
                    Return Failure("The value '" & values(i) & "' does not fit the " & types(names(i)) & " field '" & names(i) & "'.")
                End Try
            Next
            For Each stamp As String In Stamps.Skip(If(id Is Nothing, 0, 2))
                If types.ContainsKey(stamp) Then data(stamp) = If(stamp.EndsWith("By"), login, Date.UtcNow.ToString("yyyy-MM-dd HH:mm:ss"))
            Next
            Dim cols As List(Of String) = data.Keys.ToList()
            Dim args As New List(Of Object)(data.Values)
            Dim sql As String
            If id Is Nothing Then
                sql = "INSERT INTO [" & table & "] ([" & String.Join("], [", cols) & "]) VALUES (" & String.Join(", ", cols.Select(Function(c, i) "@p" & i)) & ")"
            Else
                sql = "UPDATE [" & table & "] SET " & String.Join(", ", cols.Select(Function(c, i) "[" & c & "] = @p" & i)) & " WHERE RecordID = @p" & cols.Count
                args.Add(CLng(id))
            End If
            Using cmd As SqliteCommand = Command(cn, sql, args.ToArray())
                If cmd.ExecuteNonQuery() = 0 Then Return Failure("Record " & id & " does not exist in table '" & table & "'.")
            End Using
            If id Is Nothing Then id = Query(cn, "SELECT last_insert_rowid()").Rows(0)(0).ToString()
            Return Success(" RecordID = """ & id & """", "")
        End Function

        ' The value as the column's type keeps it; dates are stored as UTC text.
        Private Shared Function ToDb(ByVal type As String, ByVal value As String) As Object
            Select Case BaseType(type).ToUpperInvariant()
                Case "BOOLEAN" : Return If(CBool(value), 1, 0)
                Case "INTEGER" : Return CLng(value)
                Case "MONEY", "DOUBLE" : Return Double.Parse(value, CultureInfo.InvariantCulture)
                Case "DATETIME" : Return Date.Parse(value, CultureInfo.InvariantCulture).ToString("yyyy-MM-dd HH:mm:ss")
                Case Else : Return value
            End Select
        End Function

        Private Shared Function BaseType(ByVal type As String) As String
            If type = "" Then Return "Varchar"
            Return type.Split("("c)(0)
        End Function

        Private Shared Function SelectText(ByVal table As String, ByVal fields As String, ByVal where As String, ByVal groupBy As String, ByVal having As String, ByVal orderBy As String) As String
            Dim sql As String = "SELECT " & If(fields = "", "*", fields) & " FROM [" & table & "]"
            If where <> "" Then sql &= " WHERE " & where
            If groupBy <> "" Then sql &= " GROUP BY " & groupBy
            If having <> "" Then sql &= " HAVING " & having
            If orderBy <> "" Then sql &= " ORDER BY " & orderBy
            Return sql
        End Function

        ' name, type, notnull and pk of each column; no rows when the table does not exist.
        Private Shared Function Fields(ByVal cn As SqliteConnection, ByVal table As String) As DataTable
            Return Query(cn, "PRAGMA table_info(""" & table.Replace("""", """""") & """)")
        End Function

        Private Shared Function Query(ByVal cn As SqliteConnection, ByVal sql As String, ByVal ParamArray args As Object()) As DataTable
            Dim table As New DataTable()
            Using cmd As SqliteCommand = Command(cn, sql, args), reader As SqliteDataReader = cmd.ExecuteReader()
                For i As Integer = 0 To reader.FieldCount - 1
                    table.Columns.Add(reader.GetName(i), reader.GetFieldType(i))
                Next
                While reader.Read()
                    Dim values(reader.FieldCount - 1) As Object
                    reader.GetValues(values)
                    table.Rows.Add(values)
                End While
            End Using
            table.AcceptChanges()
            Return table
        End Function

        Private Shared Function Command(ByVal cn As SqliteConnection, ByVal sql As String, ByVal args As Object()) As SqliteCommand
            Dim cmd As New SqliteCommand(sql, cn)
            For i As Integer = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, args(i))
            Next
            Return cmd
        End Function

        ' Dates are sent in UTC with their offset, as the add-in cuts the text at the last + or -.
        Private Shared Function Element(ByVal name As String, ByVal value As Object) As String
            Dim text As String = If(TypeOf value Is Date, CDate(value).ToString("yyyy-MM-ddTHH:mm:ss") & "+00:00", Convert.ToString(value, CultureInfo.InvariantCulture))
            Return "<" & name & ">" & SecurityElement.Escape(text) & "</" & name & ">"
        End Function

        ' The add-in looks for the literal text MethodAPI response = "Success", spaces included.
        Private Shared Function Success(ByVal attributes As String, ByVal records As String) As String
            Return "<?xml version=""1.0"" encoding=""utf-8""?><MethodAPI response = ""Success""" & attributes & ">" & records & "</MethodAPI>"
        End Function

        Private Shared Function Failure(ByVal message As String) As String
            Return "<?xml version=""1.0"" encoding=""utf-8""?><MethodAPI response = """ & SecurityElement.Escape("Failure. " & message) & """ />"
        End Function

    End Class

End Namespace
