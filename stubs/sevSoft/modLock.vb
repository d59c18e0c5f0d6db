' Stand-in for the sevLock licence library's module modLock. It keeps the trial data the
' program reads (install date, starts, days used, last run, expired flag) and the user data per
' application name in a file of the user's data folder. It is a licence check and stays one:
' no key and no key file is ever accepted, so the program is never registered.

Imports System.IO

Public Module modLock

    Public Enum eErrorCode
        ErrorCode_None = 0
        ErrorCode_WrongDate = 1
        ErrorCode_InvalidKeyFile = 2
        ErrorCode_NotStarted = 3
    End Enum

    ''' <summary>The registration fields; each UD_ name is the same field as its User name.</summary>
    Public Enum eUserData
        UserName = 1
        UserCompany = 2
        UserAddress = 3
        UserPostalcode = 4
        UserCity = 5
        UserOtherInfo = 6
        UserKey = 7
        UD_EXTRA1 = UserName
        UD_EXTRA2 = UserCompany
        UD_EXTRA3 = UserAddress
        UD_EXTRA4 = UserPostalcode
        UD_EXTRA5 = UserCity
        UD_EXTRA6 = UserOtherInfo
        UD_REGKEY = UserKey
    End Enum

    Private AppName As String
    Private LastError As eErrorCode = eErrorCode.ErrorCode_NotStarted
    Private ReadOnly Values As New Dictionary(Of String, String)
    Private ReadOnly UserData As New Dictionary(Of eUserData, String)
    ''' <summary>The applications whose start this process has counted already.</summary>
    Private ReadOnly Counted As New HashSet(Of String)

    ''' <summary>Takes the licence holder's identifiers (kept by the real library; not used here).</summary>
    Public Sub sevLock_Init(ByVal strName As String, ByVal strCompany As String, ByVal strKey As String)
    End Sub

    ''' <summary>
    ''' Reads the application's data, records the install date on the first start, and counts
    ''' this process's start once with its date. A clock set back before the last run refuses
    ''' the start with ErrorCode_WrongDate.
    ''' </summary>
    Public Function sevLock_StartUp(ByVal strAppName As String) As Boolean
        AppName = strAppName
        Load()
        If Not Values.ContainsKey("InstallDate") Then Values("InstallDate") = Date.Today.ToString("o")
        If Values.ContainsKey("LastRun") AndAlso Date.Now < Date.Parse(Values("LastRun"), Nothing, Globalization.DateTimeStyles.RoundtripKind) Then
            LastError = eErrorCode.ErrorCode_WrongDate
            Return False
        End If
        If Counted.Add(AppName) Then
            Values("StartedCount") = CStr(sevLock_StartedCount() + 1)
            Values("LastRun") = Date.Now.ToString("o")
            Save()
        End If
        LastError = eErrorCode.ErrorCode_None
        Return True
    End Function

    Public Function sevLock_LastErrorCode() As eErrorCode
        Return LastError
    End Function

    ''' <summary>Always 0: no licence is ever accepted.</summary>
    Public Function sevLock_IsRegistered() As Integer
        Return 0
    End Function

    Public Function sevLock_Version() As String
        Return GetType(modLock).Assembly.GetName().Version.ToString()
    End Function

    ''' <summary>An id made from the application name.</summary>
    Public Function sevLock_AppID() As String
        Dim id As ULong = 2166136261UL
        For Each c In If(AppName, "")
            id = ((id Xor CULng(AscW(c))) * 16777619UL) And &HFFFFFFFFUL
        Next
        Return id.ToString("X8")
    End Function

    Public Function sevLock_InstallDate() As Date
        Return ReadDate("InstallDate").Date
    End Function

    Public Function sevLock_StartedCount() As Integer
        Return If(Values.ContainsKey("StartedCount"), CInt(Values("StartedCount")), 0)
    End Function

    ''' <summary>Whole days since the install date.</summary>
    Public Function sevLock_DaysUsed() As Integer
        Return CInt((Date.Today - sevLock_InstallDate()).TotalDays)
    End Function

    Public Function sevLock_LastRunDate() As Date
        Return ReadDate("LastRun")
    End Function

    Public Function sevLock_HasExpired() As Integer
        Return If(Values.ContainsKey("Expired") AndAlso Values("Expired") <> "0", 1, 0)
    End Function

    Public Sub sevLock_SetExpired(ByVal intExpired As Integer)
        Values("Expired") = If(intExpired <> 0, "1", "0")
        Save()
    End Sub

    ''' <summary>Never accepts a key file: 0, with ErrorCode_InvalidKeyFile.</summary>
    Public Function sevLock_ReadKeyFile(ByVal strKeyFile As String, ByVal intFlags As Integer) As Integer
        LastError = eErrorCode.ErrorCode_InvalidKeyFile
        Return 0
    End Function

    ''' <summary>Never accepts a key.</summary>
    Public Function sevLock_CheckKey(ByVal strKey As String) As Boolean
        Return False
    End Function

    Public Function sevLock_GetUserData(ByVal eField As eUserData) As String
        Dim value As String = Nothing
        UserData.TryGetValue(eField, value)
        Return If(value, "")
    End Function

    Public Sub sevLock_SetUserData(ByVal eField As eUserData, ByVal strValue As String)
        UserData(eField) = strValue
    End Sub

    ''' <summary>Stores the user data that was set into the application's file.</summary>
    Public Sub sevLock_SaveUserData()
        For Each field In UserData.Keys
            Values("User" & CInt(field)) = UserData(field)
        Next
        Save()
    End Sub

    ''' <summary>Sets the user data back to what the application's file holds.</summary>
    Public Sub sevLock_ReadUserData()
        Load()
    End Sub

    ''' <summary>Removes the stored user data.</summary>
    Public Sub sevLock_RemoveData(ByVal intFlags As Integer)
        For Each key In Values.Keys.Where(Function(k) k.StartsWith("User")).ToList()
            Values.Remove(key)
        Next
        UserData.Clear()
        Save()
    End Sub

    Private Function ReadDate(key As String) As Date
        If Not Values.ContainsKey(key) Then Return Date.MinValue
        Return Date.Parse(Values(key), Nothing, Globalization.DateTimeStyles.RoundtripKind)
    End Function

    Private Function DataFile() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "sevLock", AppName & ".dat")
    End Function

    Private Sub Load()
        Values.Clear()
        UserData.Clear()
        If AppName Is Nothing OrElse Not File.Exists(DataFile()) Then Return
        For Each line In File.ReadAllLines(DataFile())
            Dim i = line.IndexOf("="c)
            If i > 0 Then Values(line.Substring(0, i)) = line.Substring(i + 1)
        Next
        For Each field As eUserData In [Enum].GetValues(GetType(eUserData))
            If Values.ContainsKey("User" & CInt(field)) Then UserData(field) = Values("User" & CInt(field))
        Next
    End Sub

    Private Sub Save()
        If AppName Is Nothing Then Return
        Directory.CreateDirectory(Path.GetDirectoryName(DataFile()))
        File.WriteAllLines(DataFile(), Values.Select(Function(kv) kv.Key & "=" & kv.Value))
    End Sub

End Module
