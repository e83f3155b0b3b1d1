Imports Mono.Data.Sqlite

''' <summary>
''' Points the program at a fresh copy of the shipped data file, and reads that copy back.
''' </summary>
Friend Module TestData
    Friend Sub UseCopy()
        Dim shipped As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "data.mdb")
        MDB_FILE = Path.GetTempFileName()
        File.Copy(shipped, MDB_FILE, True)
    End Sub

    Friend Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using cn As New SqliteConnection("Data Source=" & MDB_FILE), cmd As SqliteCommand = cn.CreateCommand
            cn.Open()
            cmd.CommandText = sql
            For Each value As Object In values
                cmd.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function
End Module
