' The database settings that src/schema.sql makes, and the account that Form1 logged in.
Module Var1
    Public Server As String = "localhost"
    Public User As String = "xenbank"
    Public Password As String = "xenbank"
    Public Database As String = "xenbank"

    Public AccNo As String
    Public Owner As String
    Public Balance As String
    Public Pin1 As String
    Public Pin2 As String
    Public Status As String
End Module
