' Stand-in for ADODB, through which the recorder reaches the licence server's database. That
' server cannot be had here: opening a connection always refuses, and so does all that needs one.

Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
        adOpenKeyset = 1
    End Enum

    Public Enum LockTypeEnum
        adLockReadOnly = 1
        adLockOptimistic = 3
    End Enum

    Public Class Connection
        Public Sub Open(ByVal ConnectionString As String)
            Throw New InvalidOperationException("The licence server refuses the connection.")
        End Sub
    End Class

    Public Class Command
        Public Property ActiveConnection As Object
        Public Property CommandText As String

        Public Function Execute() As Recordset
            Throw New InvalidOperationException("The connection is not open.")
        End Function
    End Class

    Public Class Recordset
        Public Property CursorType As CursorTypeEnum
        Public Property LockType As LockTypeEnum
        Public ReadOnly Property RecordCount As Integer

        Public Sub Open(ByVal Source As Object, ByVal ActiveConnection As Object, ByVal CursorType As CursorTypeEnum, ByVal LockType As LockTypeEnum)
            Throw New InvalidOperationException("The connection is not open.")
        End Sub

        Public Sub Close()
        End Sub
    End Class

End Namespace
