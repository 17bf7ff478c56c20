' Stand-in for PasteBin's public API (api_login.php and api_post.php with api_option=paste) and
' for its paste pages, since this machine cannot reach PasteBin. It answers in PasteBin's own
' wording, errors included, and keeps the pastes in memory only, for as long as the server runs.
Module PasteBin
    ''' <summary>Developer keys that count as valid; with none, every key is invalid.</summary>
    Public ReadOnly DevKeys As New HashSet(Of String)
    ''' <summary>Accounts, user name to password.</summary>
    Public ReadOnly Accounts As New Dictionary(Of String, String)

    Private Const Alphanumerics As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789"
    Private ReadOnly Gate As New Object()
    Private ReadOnly Randomizer As New Random()
    ''' <summary>User keys handed out by Login, user key to user name.</summary>
    Private ReadOnly UserKeys As New Dictionary(Of String, String)
    Private ReadOnly Pastes As New Dictionary(Of String, Paste)

    Private Class Paste
        Public Name As String
        Public Text As String
        ''' <summary>0 public, 1 unlisted, 2 private.</summary>
        Public Visibility As Integer
        ''' <summary>When the paste expires, in UTC; Nothing for never.</summary>
        Public Expires As Date?
        ''' <summary>The user name, or "" for a guest paste.</summary>
        Public Owner As String
    End Class

    ''' <summary>api_login.php: a new user key for the account, or PasteBin's error text.</summary>
    Public Function Login(ByVal form As Dictionary(Of String, String)) As String
        If Not DevKeys.Contains(Field(form, "api_dev_key")) Then Return "Bad API request, invalid api_dev_key"
        Dim userName As String = Field(form, "api_user_name")
        Dim password As String = Nothing
        If Not Accounts.TryGetValue(userName, password) OrElse password <> Field(form, "api_user_password") Then
            Return "Bad API request, invalid login"
        End If
        Dim key As String = RandomText(32, "0123456789abcdef")
        SyncLock Gate
            UserKeys(key) = userName
        End SyncLock
        Return key
    End Function

    ''' <summary>
    ''' api_post.php with api_option=paste: the address of the new paste, siteAddress followed by
    ''' its 8-character key, or PasteBin's error text.
    ''' </summary>
    Public Function Post(ByVal form As Dictionary(Of String, String), ByVal siteAddress As String) As String
        If Not DevKeys.Contains(Field(form, "api_dev_key")) Then Return "Bad API request, invalid api_dev_key"
        If Field(form, "api_option") <> "paste" Then Return "Bad API request, invalid api_option"

        ' No user key makes a guest paste; a key that Login never handed out is an error.
        Dim owner As String = ""
        Dim userKey As String = Field(form, "api_user_key")
        If userKey <> "" Then
            Dim known As Boolean
            SyncLock Gate
                known = UserKeys.TryGetValue(userKey, owner)
            End SyncLock
            If Not known Then Return "Bad API request, invalid api_user_key"
        End If

        Dim code As String = Field(form, "api_paste_code")
        If code = "" Then Return "Bad API request, api_paste_code was empty"

        Dim visibility As Integer
        Select Case Field(form, "api_paste_private")
            Case "", "0" : visibility = 0
            Case "1" : visibility = 1
            Case "2" : visibility = 2
            Case Else : Return "Bad API request, invalid api_paste_private"
        End Select
        ' Only a signed-in user can make a private paste.
        If visibility = 2 AndAlso owner = "" Then Return "Bad API request, invalid api_paste_private"

        Dim now As Date = Date.UtcNow
        Dim expires As Date?
        Select Case Field(form, "api_paste_expire_date")
            Case "", "N" : expires = Nothing
            Case "10M" : expires = now.AddMinutes(10)
            Case "1H" : expires = now.AddHours(1)
            Case "1D" : expires = now.AddDays(1)
            Case "1M" : expires = now.AddMonths(1)
            Case Else : Return "Bad API request, invalid api_paste_expire_date"
        End Select

        Dim id As String
        SyncLock Gate
            Do
                id = RandomText(8, Alphanumerics)
            Loop While Pastes.ContainsKey(id)
            Pastes(id) = New Paste With {.Name = Field(form, "api_paste_name"), .Text = code, .Visibility = visibility, .Expires = expires, .Owner = owner}
        End SyncLock
        Return siteAddress & id
    End Function

    ''' <summary>
    ''' The text of the paste that urlPath names as "/KEY", or Nothing when there is no such paste
    ''' or it has expired.
    ''' </summary>
    Public Function Find(ByVal urlPath As String) As String
        If Not urlPath.StartsWith("/") Then Return Nothing
        Dim id As String = urlPath.Substring(1)
        Dim found As Paste = Nothing
        SyncLock Gate
            If Not Pastes.TryGetValue(id, found) Then Return Nothing
            If found.Expires.HasValue AndAlso found.Expires.Value <= Date.UtcNow Then
                Pastes.Remove(id)
                Return Nothing
            End If
        End SyncLock
        Return found.Text
    End Function

    ''' <summary>
    ''' The fields of an application/x-www-form-urlencoded body, decoded as UTF-8 with "+" as a
    ''' space. A field given twice keeps its last value.
    ''' </summary>
    Public Function ParseForm(ByVal body As String) As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        For Each pair As String In body.Split("&"c)
            If pair = "" Then Continue For
            Dim equals As Integer = pair.IndexOf("="c)
            If equals < 0 Then
                form(Decode(pair)) = ""
            Else
                form(Decode(pair.Substring(0, equals))) = Decode(pair.Substring(equals + 1))
            End If
        Next
        Return form
    End Function

    Private Function Decode(ByVal text As String) As String
        Return Uri.UnescapeDataString(text.Replace("+", " "))
    End Function

    Private Function Field(ByVal form As Dictionary(Of String, String), ByVal name As String) As String
        Dim value As String = Nothing
        If form.TryGetValue(name, value) Then Return value
        Return ""
    End Function

    Private Function RandomText(ByVal length As Integer, ByVal characters As String) As String
        Dim text As New StringBuilder(length)
        SyncLock Gate
            For i As Integer = 1 To length
                text.Append(characters(Randomizer.Next(characters.Length)))
            Next
        End SyncLock
        Return text.ToString()
    End Function
End Module
