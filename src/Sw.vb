Imports Microsoft.Win32

''' <summary>
''' Licence and trial checks. Everything is kept under HKCU\Software\FP\VellaLix, the key that
''' FmSwReg writes the registered name and key to.
''' </summary>
Public Class Sw
    Public Shared sw_license As String = ""     '登録名
    Public Shared n1 As String = ""             'ライセンスキー（１）
    Public Shared n2 As String = ""             'ライセンスキー（２）：エディション
    Public Shared n3 As String = ""             'ライセンスキー（３）
    Public Shared n4 As String = ""             'ライセンスキー（４）：チェック

    Private Const KEYPATH As String = "Software\FP\VellaLix"
    Private Const DATEFORMAT As String = "yyyy/MM/dd"

    ''' <summary>
    ''' md receives the MD5 of the first three groups as upper-case hex; the fourth group of a key
    ''' is its first eight characters.
    ''' </summary>
    Public Shared Function check_md5(ByVal n1 As String, ByVal n2 As String, ByVal n3 As String, ByRef md As String) As Integer
        Using md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
            md = BitConverter.ToString(md5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(n1 & n2 & n3))).Replace("-", "")
        End Using
        Return 0
    End Function

    ''' <summary>
    ''' True when a registered key is stored and passes check_md5. The second group gives the
    ''' edition: 0720 Professional (1), 0721 Corporate (2), 0722 Public (3).
    ''' </summary>
    Public Function check_ok(ByRef edition As Integer) As Boolean
        Dim md As String = ""
        Dim user, s1, s2, s3, s4 As String
        Using regkey As RegistryKey = Registry.CurrentUser.OpenSubKey(KEYPATH)
            If regkey Is Nothing Then Return False
            user = regkey.GetValue("User")
            s1 = regkey.GetValue("Swno1")
            s2 = regkey.GetValue("Swno2")
            s3 = regkey.GetValue("Swno3")
            s4 = regkey.GetValue("Swno4")
        End Using
        If user Is Nothing Or s1 Is Nothing Or s2 Is Nothing Or s3 Is Nothing Or s4 Is Nothing Then Return False
        check_md5(s1, s2, s3, md)
        If s4.Length <> 8 OrElse s4.ToUpper <> md.Substring(0, 8) Then Return False

        sw_license = user
        n1 = s1
        n2 = s2
        n3 = s3
        n4 = s4
        Select Case s2
            Case "0720"
                edition = 1
            Case "0721"
                edition = 2
            Case "0722"
                edition = 3
        End Select
        Return True
    End Function

    ''' <summary>
    ''' The key must be writable; it is created on the first start.
    ''' </summary>
    Public Function check_inst() As Boolean
        Try
            Using regkey As RegistryKey = Registry.CurrentUser.CreateSubKey(KEYPATH)
                Return regkey IsNot Nothing
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stores the trial's start date on the first start only, before the boot record exists; it
    ''' is never moved.
    ''' </summary>
    Public Sub init_date()
        If check_boot() = 1 And GetDate("StartDate") = Date.MinValue Then SetDate("StartDate")
    End Sub

    ''' <summary>
    ''' remain is the number of days left of the one-year trial; returns 0 while days remain, 1
    ''' after.
    ''' </summary>
    Public Function check_time(ByRef remain As Integer) As Integer
        remain = (GetDate("StartDate").AddYears(1) - Today).Days
        If remain > 0 Then Return 0
        Return 1
    End Function

    ''' <summary>
    ''' Returns 0 when today is earlier than the last start date, that is, the clock was turned
    ''' back; else 1.
    ''' </summary>
    Public Function check_lastdate() As Integer
        If Today < GetDate("LastDate") Then Return 0
        Return 1
    End Function

    Public Sub last_date()
        SetDate("LastDate")
    End Sub

    ''' <summary>
    ''' Returns 1 when the boot record is missing.
    ''' </summary>
    Public Function check_boot() As Integer
        Using regkey As RegistryKey = Registry.CurrentUser.OpenSubKey(KEYPATH)
            If regkey Is Nothing OrElse regkey.GetValue("Boot") Is Nothing Then Return 1
        End Using
        Return 0
    End Function

    Public Sub init_boot()
        Using regkey As RegistryKey = Registry.CurrentUser.CreateSubKey(KEYPATH)
            regkey.SetValue("Boot", Now.ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture))
        End Using
    End Sub

    ''' <summary>
    ''' A missing or unreadable date reads as Date.MinValue.
    ''' </summary>
    Private Function GetDate(ByVal name As String) As Date
        Dim d As Date
        Using regkey As RegistryKey = Registry.CurrentUser.OpenSubKey(KEYPATH)
            If regkey Is Nothing Then Return Date.MinValue
            If Date.TryParseExact(regkey.GetValue(name, ""), DATEFORMAT, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
        End Using
        Return Date.MinValue
    End Function

    Private Sub SetDate(ByVal name As String)
        Using regkey As RegistryKey = Registry.CurrentUser.CreateSubKey(KEYPATH)
            regkey.SetValue(name, Today.ToString(DATEFORMAT, Globalization.CultureInfo.InvariantCulture))
        End Using
    End Sub
End Class
