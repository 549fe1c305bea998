' Checks a user name and license key, records the outcome in a shared flag, and saves accepted
' credentials through the settings store. The shared constructor picks one of two tables of
' serial/code pairs, and VerifyLicense or VerifyLegacyLicense tests decoded keys against that
' table and against name-derived codes. Initialize re-checks stored credentials at startup and
' then loads a LicenseSession, while TryLogin checks newly entered ones. SessionId and IsReady
' read _session, which is assigned only in Initialize. Each change made through SetLocked raises
' StateChanged.
Imports Localizator

Public NotInheritable Class LoginManager
#Region "Fields"
    Private Shared ReadOnly _entries As ValueEntry()
    Private Shared _session As LicenseSession
    ''' <summary>
    ''' Set to True once a key passes every check, and False when the key is empty, fails decoding
    ''' or matches a listed entry in legacy mode.
    ''' </summary>
    Private Shared _locked As Boolean
    Public Shared _currentUser As String
#End Region

#Region "Constructor -"
    ''' <summary>
    ''' The table is chosen once, when the type is initialized, from AppTheme.UseLegacyKeys: 11
    ''' entries in legacy mode, otherwise 9.
    ''' </summary>
    Shared Sub New()
        _currentUser = DecryptString("", 2)

        If AppTheme.UseLegacyKeys Then
            _entries = New ValueEntry() {
                New ValueEntry With {.Text = DecryptString("", 2), .Number = 222},
                New ValueEntry With {.Text = DecryptString("", 2), .Number = 170},
                New ValueEntry With {.Text = DecryptString("", 2), .Number = 206},
                New ValueEntry With {.Text = DecryptString("", 2), .Number = 186},
                New ValueEntry With {.Text = DecryptString("", 2), .Number = 159},
                New ValueEntry With {.Text = DecryptString("", 2), .Number = 209},
                New ValueEntry With {.Text = DecryptString("", 2), .Number = 140},
                New ValueEntry With {.Text = DecryptString("", 2), .Number = 157},
                New ValueEntry With {.Text = DecryptString("", 2), .Number = 187},
                New ValueEntry With {.Text = DecryptString("", 2), .Number = 164},
                New ValueEntry With {.Text = DecryptString("", 2), .Number = 187}}
        Else
            _entries = New ValueEntry() {
                New ValueEntry With {.Number = 5, .Text = DecryptString("", 2)},
                New ValueEntry With {.Number = 107, .Text = DecryptString("", 2)},
                New ValueEntry With {.Number = 40, .Text = DecryptString("", 2)},
                New ValueEntry With {.Number = 57, .Text = DecryptString("", 2)},
                New ValueEntry With {.Number = 2, .Text = DecryptString("", 2)},
                New ValueEntry With {.Number = 72, .Text = DecryptString("", 2)},
                New ValueEntry With {.Number = 84, .Text = DecryptString("", 2)},
                New ValueEntry With {.Number = 82, .Text = DecryptString("", 2)},
                New ValueEntry With {.Number = 65, .Text = DecryptString("", 2)}}
        End If
    End Sub
#End Region

#Region "Events -"
    Public Shared Event StateChanged As EventHandler
    Public Shared Event LoginSucceeded As EventHandler
#End Region

#Region "Properties -"
    Public Shared ReadOnly Property SessionId() As Integer
        Get
            Return _session.GetSessionId()
        End Get
    End Property

    Public Shared ReadOnly Property IsLocked() As Boolean
        Get
            ' In design mode this reports True whatever _locked holds.
            Return AppTheme.IsDesignMode OrElse _locked
        End Get
    End Property
#End Region

#Region "Methods - Public "
    ''' <summary>
    ''' StateChanged is raised on every call, even when the value is unchanged, with Nothing as
    ''' sender because the class is shared.
    ''' </summary>
    Public Shared Sub SetLocked(ByVal value As Boolean)
        _locked = value
        RaiseEvent StateChanged(Nothing, EventArgs.Empty)
    End Sub

    Public Shared Sub Initialize()
        ' Design mode returns before any session is created.
        If AppTheme.IsDesignMode Then Return

        Try
            Dim userName As String = SettingsStore.GetValue(Of String)(DecryptString("", 14), String.Empty)
            Dim licenseKey As String = SettingsStore.GetValue(Of String)(DecryptString("", 14), String.Empty)
            ' Any exception from verification, such as an expired key, is logged, and control
            ' still reaches the session load below.
            VerifyLicense(userName, licenseKey)
            Dim storedValue As String = SettingsStore.GetValue(Of String)(String.Concat(DecryptString("", 14), AppTheme.ProductKeySuffix), String.Empty)
            ' The flag stays True only when nothing is stored under the suffixed key. With a
            ' verified key and a non-empty stored value, the flag becomes False and the session is
            ' loaded.
            _locked = _locked AndAlso String.IsNullOrEmpty(storedValue)
            If _locked Then Return
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try

        Try
            ' A failure here is only logged, so _session keeps whatever it held before.
            _session = New LicenseSession(15, AppTheme.LicenseFolder)
            _session.Load()
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    Public Shared Function TryLogin(ByVal userName As String, ByVal licenseKey As String) As Boolean
        ' Exceptions from verification are not caught, so they reach the caller, and neither
        ' storing nor LoginSucceeded happens.
        VerifyLicense(userName, licenseKey)

        If _locked Then
            Try
                SettingsStore.SetValue(Of String)(DecryptString("", 17), userName)
                SettingsStore.SetValue(Of String)(DecryptString("", 17), licenseKey)
            Catch ex As Exception
                ErrorLogger.LogException(ex)
            End Try
        End If

        ' This is raised whenever verification did not throw, including when the key was rejected
        ' and the result is False.
        RaiseEvent LoginSucceeded(Nothing, EventArgs.Empty)

        Return _locked
    End Function

    Public Shared Function IsReady() As Boolean
        Return _session.IsReady()
    End Function
#End Region

#Region "Methods - Private "
    Private Shared Sub VerifyLicense(ByVal userName As String, ByVal licenseKey As String)
        ' An empty key clears the field directly, so StateChanged is not raised on this path.
        If String.IsNullOrEmpty(licenseKey) Then
            _locked = False
            Return
        End If

        userName = userName.Trim()
        licenseKey = licenseKey.Trim()

        If AppTheme.UseLegacyKeys Then
            VerifyLegacyLicense(licenseKey, userName)
            Return
        End If

        Dim decoder As KeyDecoder = New KeyDecoder()
        decoder.SetKey(If(AppTheme.IsTrialEdition, DecryptString("", 0), DecryptString("", 0)))
        Dim isValid As Boolean = decoder.IsValid(licenseKey)
        If Not isValid Then
            SetLocked(False)
            Return
        End If

        ' An invalid key is rejected before expiry, and expiry is checked before the trial and
        ' table checks.
        If decoder.GetExpiration(licenseKey) < DateTime.Now Then
            Throw New ApplicationException([Shared].Translate(DecryptString("", 0), 1201))
        End If

        If AppTheme.IsTrialEdition Then
            SetLocked(True)
            Return
        End If

        For Each entry As ValueEntry In _entries
            ' A key counts as listed only when both its serial and its code match the same entry.
            If decoder.GetSerial(licenseKey) = entry.Number AndAlso decoder.GetCode(licenseKey) = entry.Text Then
                Throw New Exception([Shared].Translate(DecryptString("", 0), 1202))
            End If
        Next

        Dim checksum As NameChecksum = New NameChecksum()
        ' Convert.ToInt32 throws a FormatException when the decoded code is not numeric.
        If checksum.Compute(userName) = Convert.ToInt32(decoder.GetCode(licenseKey)) Then
            SetLocked(True)
            Return
        End If

        ' Fallback code is the sum of UTF-16 code units, so "AB" gives 65+66=131, compared as the
        ' text "131".
        Dim sum As Integer = 0
        For Each ch As Char In userName
            sum += AscW(ch)
        Next

        If sum.ToString() <> decoder.GetCode(licenseKey) Then
            Throw New Exception([Shared].Translate(DecryptString("", 0), 1203))
        End If

        SetLocked(True)
    End Sub

    Private Shared Sub VerifyLegacyLicense(ByVal licenseKey As String, ByVal userName As String)
        ' Starting from False makes every early return below leave the flag False.
        SetLocked(False)

        Dim decoder As KeyDecoder = New KeyDecoder(Nothing, Nothing)
        decoder.SetKey(DecryptString("", 16))
        ' With SkipKeyCheck, a key that decodes as valid is accepted without the table, checksum
        ' or expiry checks.
        If AppTheme.SkipKeyCheck Then
            decoder.SetKey(DecryptString("", 16))
        End If

        If Not decoder.IsValid(licenseKey) Then Return

        If AppTheme.SkipKeyCheck Then
            _currentUser = licenseKey
            SetLocked(True)
            Return
        End If

        Dim serial As Long = decoder.GetSerial(licenseKey)
        Dim code As String = decoder.GetCode(licenseKey)
        For Each entry As ValueEntry In _entries
            ' Unlike the non-legacy path, a listed key returns quietly here, leaving the flag
            ' False.
            If serial = entry.Number AndAlso code = entry.Text Then
                Return
            End If
        Next

        Dim checksum As NameChecksum = New NameChecksum()
        If checksum.Compute(userName) <> Convert.ToInt32(decoder.GetCode(licenseKey)) Then
            Throw New ApplicationException([Shared].Translate(DecryptString("", 16), 1204))
        End If

        ' Expiry is tested only after the checksum matches.
        If decoder.GetExpiration(licenseKey) < DateTime.Now Then
            Throw New ApplicationException([Shared].Translate(DecryptString("", 16), 1201))
        End If

        ' _currentUser receives the license key string itself.
        _currentUser = licenseKey
        SetLocked(True)
    End Sub
#End Region

    ''' <summary>
    ''' Serial/code pair. Both Number and Text must equal the decoded values for a key to match.
    ''' </summary>
    Private Class ValueEntry
        Private _number As Integer
        Private _text As String

        Public Property Number() As Integer
            Get
                Return _number
            End Get
            Set(ByVal value As Integer)
                _number = value
            End Set
        End Property

        Public Property Text() As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = value
            End Set
        End Property
    End Class
End Class
