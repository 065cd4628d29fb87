Imports MySql.Data.MySqlClient

''' <summary>
''' The data module: runs the program's SQL as it is on the market database of My.Settings.DRANENIXConnectionString.
''' </summary>
Public Module BD

    ''' <summary>Set by a model step that fails; Modelo reads it to stop a run.</summary>
    Public erroresCount As Integer

    Private Function Connect() As MySqlConnection
        Dim cn As New MySqlConnection(My.Settings.DRANENIXConnectionString)
        cn.Open()
        Return cn
    End Function

    ''' <summary>Runs a query (or a batch that ends in one) and returns its rows; values fill @p0, @p1, ...</summary>
    Public Function queryDataTable(ByVal sql As String, ParamArray values() As Object) As DataTable
        Return queryDataSet(sql, values).Tables(0)
    End Function

    Public Function QueryView(ByVal sql As String) As DataTable
        Return queryDataTable(sql)
    End Function

    Public Function queryDataSet(ByVal sql As String, ParamArray values() As Object) As DataSet
        Dim ds As New DataSet
        Using cn = Connect(), da As New MySqlDataAdapter(Command(sql, cn, values))
            da.Fill(ds)
        End Using
        If ds.Tables.Count = 0 Then ds.Tables.Add()
        Return ds
    End Function

    ''' <summary>Runs a statement that returns no rows; gives the number of rows it touched.</summary>
    Public Function QueryUpdate(ByVal sql As String, ParamArray values() As Object) As Integer
        Using cn = Connect(), cmd = Command(sql, cn, values)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Function Command(ByVal sql As String, ByVal cn As MySqlConnection, ByVal values() As Object) As MySqlCommand
        Dim cmd As New MySqlCommand(sql, cn)
        For i = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return cmd
    End Function

    Public Function QueryInsert(ByVal sql As String) As Integer
        Return QueryUpdate(sql)
    End Function

    Public Function QueryDelete(ByVal sql As String) As Integer
        Return QueryUpdate(sql)
    End Function

    Public Function ExecuteQuerytAlter(ByVal sql As String) As Integer
        Return QueryUpdate(sql)
    End Function

    ''' <summary>Name of the schema the program works on.</summary>
    Public Function getname() As String
        Using cn = Connect()
            Return cn.Database
        End Using
    End Function

    ''' <summary>Writes the added, changed and deleted rows of a table loaded from VVSR back to it.</summary>
    Public Function BatchUpdate_VVSR(ByVal table As DataTable) As Boolean
        Return SaveChanges(table, "VVSR")
    End Function

    ''' <summary>Saves the changes of a DataTable into the database table of that name, by its primary key.</summary>
    Friend Function SaveChanges(ByVal table As DataTable, ByVal tableName As String) As Boolean
        Try
            Using cn = Connect(), da As New MySqlDataAdapter("Select * From " & tableName, cn), cb As New MySqlCommandBuilder(da)
                da.Update(table)
            End Using
            Return True
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return False
        End Try
    End Function

End Module
