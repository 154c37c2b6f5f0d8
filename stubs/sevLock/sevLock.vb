' Stand-in for the licensing library sevSoft.sevLock, which can't be had here. It does the trial
' bookkeeping for real (one plain-text record per AppId) and refuses every licence key: no key is
' made or accepted here.
Public Class sevLock

    Public Enum sevLockUserMode
        DemoUser
        ltUser
    End Enum

    ' One field is one value; each spelling the demos use is an alias.
    Public Enum sevLockUserData
        UserName = 0
        sevlud_UserName = 0
        ltUserName = 0
        FirmName = 1
        ltUserDetail = 1
        Adress = 2
        ltUserCompany = 2
        Zip = 3
        sevlud_UserPostalcode = 3
        ltUserAdr1 = 3
        City = 4
        sevlud_UserCity = 4
        ltUserAdr2 = 4
        RegisterKey = 5
        sevlud_UserKey = 5
        ltUserKey = 5
    End Enum

    Public Enum sevLockErrCode
        ErrNone = 0
        ErrDateManipulation = 1
        ltDateIsOld = 1
        ErrInvalidKey = 2
        ErrKeyFileNotFound = 3
    End Enum

    Public Enum sevLockRemoveData
        RemoveUserData = 1
        ltRemoveUserData = 1
    End Enum

    Private Shared ReadOnly UserDataNames As String() = {"UserName", "FirmName", "Adress", "Zip", "City", "RegisterKey"}

    Private ReadOnly _Folder As String
    Private ReadOnly _UserData(5) As String
    Private _AppId As String
    Private _ErrCode As sevLockErrCode
    Private _InstallDate As Date
    Private _StartedCount As Integer
    Private _DaysUsed As Integer
    Private _LastRunDate As Date
    Private _Expired As Boolean

    ''' <summary>
    ''' path is the folder of the records; "" means a sevLock folder in the application-data folder.
    ''' </summary>
    Public Sub New(ByVal path As String)
        If path = "" Then
            path = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "sevLock")
        End If
        _Folder = path
    End Sub

    Public Property UserMode As sevLockUserMode

    ''' <summary>
    ''' Opens the record of this application and counts the start.
    ''' </summary>
    Public Property AppId As String
        Get
            Return _AppId
        End Get
        Set(value As String)
            _AppId = value
            Dim record = ReadRecord()
            Dim started As Date = Date.Now
            _InstallDate = ReadDate(record, "InstallDate", started)
            _LastRunDate = ReadDate(record, "LastRunDate", Date.MinValue)
            _StartedCount = Integer.Parse(Field(record, "StartedCount", "0")) + 1
            _DaysUsed = Integer.Parse(Field(record, "DaysUsed", "0"))
            If _LastRunDate.Date <> started.Date Then _DaysUsed += 1
            _ErrCode = If(_LastRunDate > started, sevLockErrCode.ErrDateManipulation, sevLockErrCode.ErrNone)
            _Expired = Boolean.Parse(Field(record, "Expired", "False"))
            ReadUserData()
            Store(New Dictionary(Of String, String) From {
                {"InstallDate", _InstallDate.ToString("o")},
                {"StartedCount", _StartedCount.ToString},
                {"DaysUsed", _DaysUsed.ToString},
                {"LastRunDate", started.ToString("o")}})
        End Set
    End Property

    Public ReadOnly Property ErrCode As sevLockErrCode
        Get
            Return _ErrCode
        End Get
    End Property

    Public ReadOnly Property InstallDate As Date
        Get
            Return _InstallDate
        End Get
    End Property

    Public ReadOnly Property StartedCount As Integer
        Get
            Return _StartedCount
        End Get
    End Property

    Public ReadOnly Property DaysUsed As Integer
        Get
            Return _DaysUsed
        End Get
    End Property

    ''' <summary>
    ''' The previous start; Date.MinValue when there was none.
    ''' </summary>
    Public ReadOnly Property LastRunDate As Date
        Get
            Return _LastRunDate
        End Get
    End Property

    Public Property Expired As Boolean
        Get
            Return _Expired
        End Get
        Set(value As Boolean)
            _Expired = value
            Store(New Dictionary(Of String, String) From {{"Expired", value.ToString}})
        End Set
    End Property

    Public Property UserData(ByVal index As sevLockUserData) As String
        Get
            Return _UserData(index)
        End Get
        Set(value As String)
            _UserData(index) = value
        End Set
    End Property

    Public Sub ClearUserData()
        For i = 0 To _UserData.Length - 1
            _UserData(i) = ""
        Next
    End Sub

    Public Sub SaveUserData()
        Dim fields As New Dictionary(Of String, String)
        For i = 0 To UserDataNames.Length - 1
            fields(UserDataNames(i)) = _UserData(i)
        Next
        Store(fields)
    End Sub

    Public Sub ReadUserData()
        Dim record = ReadRecord()
        For i = 0 To UserDataNames.Length - 1
            _UserData(i) = Field(record, UserDataNames(i), "")
        Next
    End Sub

    Public Sub RemoveData(ByVal data As sevLockRemoveData)
        ClearUserData()
        SaveUserData()
    End Sub

    ''' <summary>
    ''' The licence check. This stand-in refuses every key.
    ''' </summary>
    Public Function IsValidKey(ByVal key As String) As Boolean
        _ErrCode = sevLockErrCode.ErrInvalidKey
        Return False
    End Function

    Public ReadOnly Property IsRegistered As Boolean
        Get
            Return IsValidKey(_UserData(sevLockUserData.RegisterKey))
        End Get
    End Property

    ''' <summary>
    ''' Reads the key from a key file; it goes through the same check as IsValidKey.
    ''' </summary>
    Public Function ReadKeyFile(ByVal file As String, ByVal flag As Boolean) As Boolean
        If Not IO.File.Exists(file) Then
            _ErrCode = sevLockErrCode.ErrKeyFileNotFound
            Return False
        End If
        Return IsValidKey(IO.File.ReadAllText(file).Trim())
    End Function

    Private Function RecordFile() As String
        Return IO.Path.Combine(_Folder, _AppId & ".txt")
    End Function

    ' The record holds one "name=value" line a field.
    Private Function ReadRecord() As Dictionary(Of String, String)
        Dim record As New Dictionary(Of String, String)
        If IO.File.Exists(RecordFile()) Then
            For Each line In IO.File.ReadAllLines(RecordFile())
                Dim i = line.IndexOf("="c)
                If i > 0 Then record(line.Substring(0, i)) = line.Substring(i + 1)
            Next
        End If
        Return record
    End Function

    ' Writes the given fields into the record, keeping the others.
    Private Sub Store(ByVal fields As Dictionary(Of String, String))
        Dim record = ReadRecord()
        For Each f In fields
            record(f.Key) = f.Value
        Next
        IO.Directory.CreateDirectory(_Folder)
        IO.File.WriteAllLines(RecordFile(), record.Select(Function(f) f.Key & "=" & f.Value))
    End Sub

    Private Shared Function Field(ByVal record As Dictionary(Of String, String), ByVal name As String, ByVal fallback As String) As String
        Dim value As String = Nothing
        Return If(record.TryGetValue(name, value), value, fallback)
    End Function

    Private Shared Function ReadDate(ByVal record As Dictionary(Of String, String), ByVal name As String, ByVal fallback As Date) As Date
        Dim value = Field(record, name, Nothing)
        If value Is Nothing Then Return fallback
        Return Date.Parse(value, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.RoundtripKind)
    End Function
End Class
