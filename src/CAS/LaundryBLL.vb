Imports System.Configuration
Imports System.Data
Imports Cylaza.Mediware.CAS.Core
Imports MySqlConnector

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Each public method opens its own connection from the "Laundry" connection string and closes
    ''' it before returning.
    ''' </summary>
    Public Class LaundryBLL

        Private Shared Function Connect() As MySqlConnection
            Dim connection As New MySqlConnection(ConfigurationManager.ConnectionStrings("Laundry").ConnectionString)
            connection.Open()
            ' The connection is returned already open; the caller owns it and disposes it through
            ' Using.
            Return connection
        End Function

        ' A command whose values follow the SQL as name, value pairs.
        Private Shared Function NewCommand(ByVal connection As MySqlConnection, ByVal transaction As MySqlTransaction, ByVal sql As String, ByVal ParamArray values() As Object) As MySqlCommand
            Dim command As New MySqlCommand(sql, connection, transaction)
            ' The values alternate name and value, so their count must be even; an odd count makes
            ' values(i + 1) run past the end.
            For i As Integer = 0 To values.Length - 1 Step 2
                command.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
            Next
            Return command
        End Function

        Private Shared Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            ' Both objects are disposed on leaving the block, so the rows are copied into the
            ' table before that happens.
            Using connection As MySqlConnection = Connect(), reader As MySqlDataReader = NewCommand(connection, Nothing, sql, values).ExecuteReader()
                Dim table As New DataTable
                table.Load(reader)
                Return table
            End Using
        End Function

        ' Employees of a department, or of all when it is blank, whose name and code contain the
        ' two filters.
        Public Function GetemployeesForYearlyRequest(ByVal departmentCode As String, ByVal employeeName As String, ByVal employeeCode As String) As DataTable
            ' Filters are bound as parameters, so a quote is matched literally. An empty filter
            ' leaves the pattern as "%%", which matches every non-null value; for example, "riya"
            ' finds "Priya Menon".
            Return Query("SELECT EM_CODE, EMC_NAME FROM EM_EMPLOYEE WHERE (@dept = '' OR EM_DEPT_CODE = @dept) AND EMC_NAME LIKE CONCAT('%', @name, '%') AND EM_CODE LIKE CONCAT('%', @code, '%') ORDER BY EMC_NAME",
                         "@dept", departmentCode, "@name", employeeName, "@code", employeeCode)
        End Function

        Public Function GetDepartments(ByVal name As String) As DataTable
            Return Query("SELECT DEPT_CODE, DEPT_NAME FROM LL_DEPARTMENT WHERE DEPT_NAME LIKE CONCAT('%', @name, '%') ORDER BY DEPT_NAME", "@name", name)
        End Function

        Public Function GetUniformItems(ByVal name As String) As DataTable
            Return Query("SELECT ITEM_CODE, ITEM_NAME FROM LL_UNIFORM_ITEM WHERE ITEM_NAME LIKE CONCAT('%', @name, '%') ORDER BY ITEM_NAME", "@name", name)
        End Function

        ' Saves the header and its rows in one transaction: rows in edit mode are written, rows
        ' marked for removal are left out. A database error undoes it all and gives False.
        Public Function SaveLLuniformRequestHRHOD(ByVal header As LLuniformRequestHRHODhdrDto) As Boolean
            ' The header and all of its rows go through this one connection and transaction, so
            ' they are stored together or not at all.
            Using connection As MySqlConnection = Connect(), transaction As MySqlTransaction = connection.BeginTransaction()
                Try
                    Dim command As MySqlCommand = NewCommand(connection, transaction, "INSERT INTO LL_UNIFORM_REQ_HRHOD_HDR (REF_DATE, REMARKS, USER_CODE, HR_HOD, REQUESTER_CODE) VALUES (@date, @remarks, @user, @type, @requester)",
                        "@date", header.ReferenceDate, "@remarks", header.Remarks, "@user", header.UserCode, "@type", header.WhetherHRorHOD, "@requester", header.UsercodeHRorHOD)
                    ' The header is inserted first so that its generated key is available through
                    ' LastInsertedId.
                    command.ExecuteNonQuery()
                    For Each row As LLuniformRequestHRHODdtlDto In header.UnfrmRqstList
                        If row.EditMode AndAlso Not row.RemoveMode Then
                            ' The id is read from the header command, not the row command, so
                            ' every row points to the same header; for example, header id 7 gives
                            ' REQ_ID 7 for each row.
                            NewCommand(connection, transaction, "INSERT INTO LL_UNIFORM_REQ_HRHOD_DTL (REQ_ID, SERIAL, DEPT_CODE, EM_CODE, ITEM_CODE, QTY) VALUES (@id, @serial, @dept, @emp, @item, @qty)",
                                "@id", command.LastInsertedId, "@serial", row.ListOrderSerial, "@dept", row.DepartmentCode, "@emp", row.EmployeeCode, "@item", row.ItemCode, "@qty", row.Qty).ExecuteNonQuery()
                        End If
                    Next
                    transaction.Commit()
                    Return True
                Catch ex As MySqlException
                    ' A failing row, such as one with an unknown item code, also removes the
                    ' header inserted before it.
                    transaction.Rollback()
                    Dim log As New GenFunction
                    ' The log line carries the requesting user and an empty form name.
                    log.AddToLogFile("Method : SaveLLuniformRequestHRHOD , Exception: " & ex.Message, ex, header.UserCode, "")
                    Return False
                End Try
            End Using
        End Function

    End Class

End Namespace
