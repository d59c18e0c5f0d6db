' Stand-in for PelveDex's licence engine DranoNiaSlicer.dll, which is not to be had here: the two
' functions that a job reaches. The caller's Declares of these two are removed, so its calls bind
' to them. It is a licence check and stays one: it verifies no licence at all.

Public Module DranoNiaSlicer

    ''' <summary>Opens no engine: 0, which the caller reads as "licence cannot be verified".</summary>
    Public Function OpenLicEngine(ByVal Password As String) As Integer
        Return 0
    End Function

    ''' <summary>Nothing was opened, so there is nothing to close.</summary>
    Public Function CloseLicEngine(ByVal License As Integer) As Boolean
        Return False
    End Function

End Module
