' Stand-in for WMI, whose "WinMgmts:" moniker GetObject cannot bind under Mono. This module, in the
' global namespace, is found before Visual Basic's own GetObject: it answers "WinMgmts:" and hands
' every other path on. The base board's serial number is this machine's.

Public Module WinMgmtsMoniker

    Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        If String.Equals(PathName, "WinMgmts:", StringComparison.OrdinalIgnoreCase) Then Return New WinMgmts.Service()
        Return Interaction.GetObject(PathName, [Class])
    End Function

End Module

Namespace WinMgmts

    Public Class Service
        Public Function InstancesOf(ByVal ClassName As String) As Object()
            If Not String.Equals(ClassName, "Win32_BaseBoard", StringComparison.OrdinalIgnoreCase) Then Return New Object() {}
            Return New Object() {New BaseBoard()}
        End Function
    End Class

    Public Class BaseBoard
        Public ReadOnly Property SerialNumber As String
            Get
                Try
                    Return File.ReadAllText("/sys/class/dmi/id/board_serial").Trim()
                Catch ex As Exception
                    Return File.ReadAllText("/etc/machine-id").Trim()
                End Try
            End Get
        End Property
    End Class

End Namespace
