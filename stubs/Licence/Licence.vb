' Stand-in for the maker's licence library (hardware key, licence manager), which is not to be had.
' It always refuses: no licence is installed, no key exists and nothing unlocks the program.
Public NotInheritable Class HardwareDetector
    ''' <summary>
    ''' The machine's activation code, the hardware id a user quotes to ask for a key; it is no key.
    ''' </summary>
    Public Shared Function ActivationCode(ByVal useMachine As Boolean, ByVal useUser As Boolean, ByVal useDisk As Boolean, ByVal useNetwork As Boolean) As String
        Dim id As String = ""
        If useMachine Then id &= Environment.MachineName
        If useUser Then id &= Environment.UserName
        If useDisk Then id &= Environment.SystemDirectory
        If useNetwork Then id &= Environment.UserDomainName
        Return (CUInt(id.GetHashCode() And &H7FFFFFFF)).ToString("X8")
    End Function

    Public Shared Function IsLicensed() As Boolean
        Return False
    End Function

    Public Shared Function VerifyDllChecksum(ByVal file As String) As Boolean
        Return False
    End Function
End Class

Public Module LicenceKeys
    ''' <summary>
    ''' The licence keys installed on this machine, by name: none.
    ''' </summary>
    Public Function LicenseManager() As SortedList
        Return New SortedList
    End Function
End Module
