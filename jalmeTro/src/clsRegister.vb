Imports Microsoft.Win32
Imports System.Windows.Forms
''' <summary>
''' Decides whether the application may run. The constructor reads registration data from the
''' registry, then Start sets IsOkToUse from local integrity checks, a ping and a periodic server
''' query, showing the registration form when needed. Values live under two keys: the visible one
''' holds form fields and plain IDs, the other holds encrypted copies and timestamps.
''' </summary>
Public Class clsRegister
    ''' <summary>
    ''' Full key path of the visible settings, or empty when no registry root could be found or
    ''' written; Start treats empty as an immediate denial with ERR_NOREG.
    ''' </summary>
    Private regRootPath As String
    ''' <summary>
    ''' Key path for the encrypted values cid, rno, lrd, lac and Reg; unlike regRootPath it never
    ''' includes the company name.
    ''' </summary>
    Private regSecretRootPath As String
    ''' <summary>
    ''' Host plus port suffix built by GetIPAddress; servIsActive puts it into the request URL and
    ''' ShowRegScreen hands it to the form.
    ''' </summary>
    Private IPAddress As String
    Private _regAppName As String
    Private _regSecretAppName As String
    Private _regCompanyName As String
    Private _regWebsite As String
    Private _TrialDays As Integer = 15
    Private _ProductVersion As String
    Private _FirstName As String
    Private _LastName As String
    Private _Company As String
    Private _Address1 As String
    Private _Address2 As String
    Private _City As String
    Private _State As String
    Private _Zip As String
    Private _Phone As String
    Private _Email As String
    Private _CustID As String = String.Empty
    Private _regCode As String = String.Empty
    ''' <summary>
    ''' Decrypted copies of CustID and RegCode from the secret path. Start requires them to equal
    ''' the plain values, so a change in only one of the two registry locations stops the program.
    ''' </summary>
    Private _CustID_Enc As String = String.Empty
    Private _regCode_Enc As String = String.Empty
    ''' <summary>
    ''' Decrypted time of the previous Start, used to detect a clock set backwards.
    ''' </summary>
    Private _lastRunDate As String = String.Empty
    Private _isRegistered As Boolean
    Private _isOnTrialPeriod As Boolean
    Private _isOkToUse As Boolean
    Private _ErrorCode As Integer
    Private _ErrorDesc As String
    ''' <summary>
    ''' Key for every EncryptString and DecryptString call. The constructor already decrypts with
    ''' it, so a value set later through EncryptionKey affects only subsequent reads and writes.
    ''' </summary>
    Private _EncryptionKey As String = "ENCRYPTION_KEY_PLACEHOLDER"
    ''' <summary>
    ''' Values reported through ErrorCode; each is set together with a text in ErrorDesc.
    ''' </summary>
    Private Const ERR_CUSTID_MATCH As Integer = 1000
    Private Const ERR_REGCODE_MATCH As Integer = 1001
    Private Const ERR_NOADDRESS As Integer = 1002
    Private Const ERR_NOREG As Integer = 1003

    ''' <summary>
    ''' Starts permissive: usable and on trial until Start finds a reason to deny.
    ''' </summary>
    Private Sub Initialize()
        _isRegistered = False : _isOnTrialPeriod = True : _isOkToUse = True
    End Sub

    ''' <summary>
    ''' Leaves every path empty, so Start on an instance built this way sets ERR_NOREG and denies
    ''' use.
    ''' </summary>
    Public Sub New()
        Initialize()
    End Sub

    Public Sub New(ByVal AppName As String, ByVal AppSName As String, ByVal CompanyName As String, ByVal WebSite As String, ByVal TrialDays As Integer)
        Initialize()
        ' Names must be assigned before GetRegLocation, which builds its probe paths from them,
        ' and the paths must exist before ReadRegSettings runs.
        _regAppName = AppName : _regSecretAppName = AppSName : _regCompanyName = CompanyName : _regWebsite = WebSite : _TrialDays = TrialDays
        Dim strRootPath As String = GetRegLocation()    'Need to determine where the reg values are being saved -- HKLM or HKCU
        If String.IsNullOrEmpty(strRootPath) Then regRootPath = String.Empty : Exit Sub
        ' Example: root "HKEY_CURRENT_USER\SOFTWARE\", company "Co" and app "App" give
        ' "HKEY_CURRENT_USER\SOFTWARE\Co\App\Setting"; with no company the result is
        ' "HKEY_CURRENT_USER\SOFTWARE\App\Setting".
        regRootPath = strRootPath : If Not String.IsNullOrEmpty(_regCompanyName) Then regRootPath += _regCompanyName
        If Not regRootPath.EndsWith("\") Then regRootPath += "\"
        regRootPath = regRootPath + _regAppName + "\Setting"
        ' With secret name "S" the same root gives "HKEY_CURRENT_USER\SOFTWARE\S\Setting".
        regSecretRootPath = strRootPath + _regSecretAppName + "\Setting"
        ReadRegSettings()
    End Sub

    ''' <summary>
    ''' Call after the five-argument constructor; the outcome is read from IsOkToUse, IsRegistered,
    ''' ErrorCode and ErrorDesc. Every exit goes through DoExit so the run time is always saved.
    ''' </summary>
    Public Sub Start()
        If String.IsNullOrEmpty(regRootPath) Then
            _isOkToUse = False : _ErrorCode = ERR_NOREG : _ErrorDesc = "Unable to due registration. Please make sure you are running as an Administrator"
            GoTo DoExit
        End If
        Try
            ' On a first install all four values are empty, so both checks pass. DecryptString
            ' yields empty when it fails, so an unreadable secret copy fails this check unless the
            ' plain value is empty too.
            If _CustID <> _CustID_Enc Then _isOkToUse = False : _ErrorCode = ERR_CUSTID_MATCH : _ErrorDesc = "CustID Integrity" : GoTo DoExit
            If _regCode <> _regCode_Enc Then _isOkToUse = False : _ErrorCode = ERR_REGCODE_MATCH : _ErrorDesc = "RegCode Integrity" : GoTo DoExit
            If String.IsNullOrEmpty(_CustID) Then  'Not registered
                ' Registering requires the server host to be reachable; without it use is denied
                ' before the form appears.
                IPAddress = GetIPAddress() : If String.IsNullOrEmpty(IPAddress) Then _isOkToUse = False : GoTo DoExit
                ShowRegScreen(True, "Please fill out the form below and then send the registration. You then will get your CustID and RegCode.")
            Else    'Registered
                ' Local registration holds only when the encrypted Reg value equals CustID
                ' followed by RegCode, e.g. "C7" and "R9" need "C7R9". servIsActive writes that
                ' value on code 0 and clears it on code -2.
                If GetProgRegister() = _CustID & _regCode Then _isRegistered = True
                Dim bIsTimeToDoCheck As Boolean = True
                If _isRegistered Then
                    Dim actCheck As Date = CDate("01/01/1938") : Dim sCheck As String = GetLastActiveCheck()
                    If IsDate(sCheck) Then
                        actCheck = DateTime.Parse(sCheck)
                        Dim oAC As TimeSpan = DateTime.Now.Subtract(actCheck)
                        ' Registered users query the server at most once every five days. A
                        ' missing last-check value becomes five days ago in GetLastActiveCheck, so
                        ' the span is 5 whole days and a check happens.
                        If oAC.Days < 5 Then bIsTimeToDoCheck = False
                    Else
                        bIsTimeToDoCheck = True
                    End If
                End If
                If Not bIsTimeToDoCheck And _isRegistered Then
                    If Not String.IsNullOrEmpty(_lastRunDate) Then
                        ' A current time earlier than the recorded last run forces a server check
                        ' even inside the five-day window.
                        If DateTime.Now < DateTime.Parse(_lastRunDate) Then bIsTimeToDoCheck = True 'DateTime before today.. possible time/date change
                    End If
                End If
                If bIsTimeToDoCheck Or _isRegistered = False Then
                    ' Without a reachable host, a registered user keeps running and an
                    ' unregistered one is blocked, with no form shown.
                    IPAddress = GetIPAddress() : If String.IsNullOrEmpty(IPAddress) Then _isOkToUse = _isRegistered : GoTo DoExit
                    Dim bAllowRegUserContinue As Boolean = False : Dim strRetMsg As String = String.Empty
                    ' On a false result, registered users continue only when the server sent no
                    ' reply at all; unregistered users are blocked and see the server message in
                    ' the read-only form.
                    If Not servIsActive(bAllowRegUserContinue, strRetMsg) Then
                        If _isRegistered Then
                            _isOkToUse = bAllowRegUserContinue
                        Else
                            _isOkToUse = False : ShowRegScreen(False, strRetMsg)
                        End If
                    Else
                        ' A true result while unregistered comes from trial code 1, whose message
                        ' the form then shows.
                        If _isRegistered = False Then ShowRegScreen(False, strRetMsg)
                    End If
                    ' Stored whatever the result, which restarts the five-day window.
                    SaveLastActiveCheck(Now.ToString)
                End If
            End If
        Catch ex As Exception
            ' Any exception, including a reply lacking the ':'-separated message that codes -2, -1
            ' and 1 read, denies use.
            _isOkToUse = False
        End Try
' Reached on every path, so lrd is rewritten on each Start.
DoExit:
        SaveLastRunDate()
    End Sub

    ''' <summary>
    ''' Returns only the root prefix for HKLM or HKCU, not the full path. An existing FirstName
    ''' under the HKLM path wins, then HKCU. When neither exists it writes FirstName "Test" to HKLM,
    ''' falling back to HKCU, to prove write access, and returns empty when both writes throw.
    ''' ReadRegSettings then reads that test value as FirstName.
    ''' </summary>
    Private Function GetRegLocation() As String
        'supported formats
        '   HKEY_LOCAL_MACHINE\SOFTWARE\Company (Opt)\AppName
        '   HKEY_CURRENT_USER\SOFTWARE\Company (Opt)\AppName
        Dim regLocation As String = String.Empty
        If _regCompanyName.Length > 0 Then regLocation = _regCompanyName 'Add company name if needed
        Dim regHKLM As String = "HKEY_LOCAL_MACHINE\SOFTWARE\"
        Dim regHKLMPath As String
        If Not String.IsNullOrEmpty(regLocation) Then   'Check to see if we have the company name as path
            regHKLMPath = regHKLM + regLocation + "\" + _regAppName + "\Setting"
        Else
            regHKLMPath = regHKLM + _regAppName + "\Setting"
        End If
        Dim regHKCU As String = "HKEY_CURRENT_USER\SOFTWARE\"
        Dim regHKCUPath As String
        If Not String.IsNullOrEmpty(regLocation) Then   'Check to see if we have the company name as path
            regHKCUPath = regHKCU + regLocation + "\" + _regAppName + "\Setting"
        Else
            regHKCUPath = regHKCU + _regAppName + "\Setting"
        End If

        Dim regHKLMVal As String = CStr(Registry.GetValue(regHKLMPath, "FirstName", ""))

        If Not String.IsNullOrEmpty(regHKLMVal) Then
            GetRegLocation = regHKLM
        Else
            Dim regHKCUVal As String = CStr(Registry.GetValue(regHKCUPath, "FirstName", ""))
            If Not String.IsNullOrEmpty(regHKCUVal) Then
                GetRegLocation = regHKCU
            Else
                'couldn't find location.. check write access
                Try
                    If String.IsNullOrEmpty(regHKLMVal) Then Microsoft.Win32.Registry.SetValue(regHKLMPath, "FirstName", "Test")
                    GetRegLocation = regHKLM    'We were able to save.. set it as the default
                Catch ex As Exception
                    'Unable to save to HKLM.. try HKCU
                    Try
                        If String.IsNullOrEmpty(regHKCUVal) Then Microsoft.Win32.Registry.SetValue(regHKCUPath, "FirstName", "Test")
                        GetRegLocation = regHKCU
                    Catch ex2 As Exception
                        GetRegLocation = String.Empty   'Well can't save for who knows what reason
                    End Try
                End Try
            End If
        End If
    End Function

    ''' <summary>
    ''' Missing values come back as the empty default. Secret values pass through DecryptString,
    ''' which also yields empty when decryption fails.
    ''' </summary>
    Private Sub ReadRegSettings()
        _FirstName = CStr(Registry.GetValue(regRootPath, "FirstName", ""))
        _LastName = CStr(Registry.GetValue(regRootPath, "LastName", ""))
        _Company = CStr(Registry.GetValue(regRootPath, "Company", ""))
        _Address1 = CStr(Registry.GetValue(regRootPath, "Address1", ""))
        _Address2 = CStr(Registry.GetValue(regRootPath, "Address2", ""))
        _City = CStr(Registry.GetValue(regRootPath, "City", ""))
        _State = CStr(Registry.GetValue(regRootPath, "State", ""))
        _Zip = CStr(Registry.GetValue(regRootPath, "Zip", ""))
        _Phone = CStr(Registry.GetValue(regRootPath, "Phone", ""))
        _Email = CStr(Registry.GetValue(regRootPath, "Email", ""))
        _CustID = CStr(Registry.GetValue(regRootPath, "CustID", ""))
        _regCode = CStr(Registry.GetValue(regRootPath, "RegCode", ""))
        _CustID_Enc = DecryptString(CStr(Registry.GetValue(regSecretRootPath, "cid", "")))
        _regCode_Enc = DecryptString(CStr(Registry.GetValue(regSecretRootPath, "rno", "")))
        _lastRunDate = DecryptString(CStr(Registry.GetValue(regSecretRootPath, "lrd", "")))
    End Sub
    ''' <summary>
    ''' With bFirstTime the form is editable and a confirmed form is persisted; otherwise it shows
    ''' stored data read-only. Exceptions inside are swallowed, and the form is disposed in Finally
    ''' on every path.
    ''' </summary>
    Private Sub ShowRegScreen(ByVal bFirstTime As Boolean, ByVal sHeaderMsg As String)
        Dim RegScreen As New frmRegistration
        Try
            ' TrialDays is passed to the form as text.
            RegScreen.IPAddress = IPAddress : RegScreen.TrialDays = CStr(_TrialDays) : RegScreen.Text = RegAppName + " - User Registration"
            RegScreen.LinkLabel1.Text = _regWebsite : RegScreen.LinkLabel1.LinkArea = New LinkArea(0, RegScreen.LinkLabel1.Text.Length)
            RegScreen.LinkLabel1.Links(0).LinkData = _regWebsite
            If bFirstTime Then
                RegScreen.txtMessage.Text = sHeaderMsg
                If RegScreen.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' Stored values reach this object's fields only when a new instance is
                    ' constructed; the current run keeps the values read at construction.
                    Registry.SetValue(regRootPath, "FirstName", RegScreen.txtFirstName.Text)
                    Registry.SetValue(regRootPath, "LastName", RegScreen.txtLastName.Text)
                    Registry.SetValue(regRootPath, "Company", RegScreen.txtCompany.Text)
                    Registry.SetValue(regRootPath, "Address1", RegScreen.txtAddress1.Text)
                    Registry.SetValue(regRootPath, "Address2", RegScreen.txtAddress2.Text)
                    Registry.SetValue(regRootPath, "City", RegScreen.txtCity.Text)
                    Registry.SetValue(regRootPath, "State", RegScreen.txtState.Text)
                    Registry.SetValue(regRootPath, "Zip", RegScreen.txtZip.Text)
                    Registry.SetValue(regRootPath, "Phone", RegScreen.txtPhone.Text)
                    Registry.SetValue(regRootPath, "Email", RegScreen.txtEmail.Text)
                    ' The codes returned by the form are written even when empty, before their
                    ' length is checked below.
                    Registry.SetValue(regRootPath, "CustID", RegScreen.CustID)
                    Registry.SetValue(regRootPath, "RegCode", RegScreen.RegCode)
                    Registry.SetValue(regSecretRootPath, "cid", EncryptString(RegScreen.CustID))
                    Registry.SetValue(regSecretRootPath, "rno", EncryptString(RegScreen.RegCode))

                    ' The dialog is shown a second time to report the outcome; an empty CustID
                    ' leaves the send button enabled so the user can retry.
                    If RegScreen.CustID.Length > 0 Then
                        RegScreen.txtMessage.Text = "You are now registered to use this software for " & vbCrLf & _TrialDays.ToString & " days. To purchase this software and to be fully" & vbCrLf & "registered please visit our website."
                        RegScreen.btnSendRegistration.Enabled = False
                    Else
                        RegScreen.txtMessage.Text = "There was an issue trying to get you registered for the trial" & vbCrLf & "version. Please contact support or try again later."
                        RegScreen.btnSendRegistration.Enabled = True
                    End If
                    RegScreen.ShowDialog()
                Else
                    ' Cancelling the first form denies use for this run.
                    _isOkToUse = False
                    MessageBox.Show("In order to use this software you must fill out the registration.", RegAppName + " Registration")
                End If
            Else
                ' Send is disabled, so this form only displays stored data.
                RegScreen.btnSendRegistration.Enabled = False
                RegScreen.txtMessage.Text = sHeaderMsg
                RegScreen.txtFirstName.Text = _FirstName : RegScreen.txtLastName.Text = _LastName : RegScreen.txtCompany.Text = _Company : RegScreen.txtAddress1.Text = _Address1
                RegScreen.txtAddress2.Text = _Address2 : RegScreen.txtCity.Text = _City : RegScreen.txtState.Text = _State : RegScreen.txtZip.Text = _Zip
                RegScreen.txtPhone.Text = _Phone : RegScreen.txtEmail.Text = _Email : RegScreen.txtCustID.Text = _CustID : RegScreen.txtRegNo.Text = _regCode
                RegScreen.ShowDialog()
            End If
        Catch ex As Exception
        Finally
            RegScreen.Dispose() : RegScreen = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Pings a fixed host synchronously. On success it returns the reply address with ":555"
    ''' appended, which servIsActive uses as host and port; on failure or exception it returns
    ''' empty.
    ''' </summary>
    Private Function GetIPAddress() As String
        Dim PingClass As New clsPingServer
        Try
            PingClass.Main(New String() {"www.vendor-site.example"}, clsPingServer.syncType.synchronously)
            If PingClass.Status = System.Net.NetworkInformation.IPStatus.Success Then
                Dim tmpIP As String = PingClass.IPAddress
                If Not String.IsNullOrEmpty(tmpIP) Then tmpIP = String.Concat(tmpIP, ":555")
                GetIPAddress = tmpIP
            Else
                _ErrorCode = ERR_NOADDRESS : _ErrorDesc = "(" & PingClass.Status.ToString & ") Unable to retrieve address"
                GetIPAddress = String.Empty
            End If
        Catch ex As Exception
            GetIPAddress = String.Empty
        Finally
            ' Runs after either branch: any error text from the ping class overwrites ErrorCode
            ' and ErrorDesc, adding the status when it was not Success.
            If Not String.IsNullOrEmpty(PingClass.ErrorDesc) Then
                _ErrorCode = ERR_NOADDRESS
                If PingClass.Status <> System.Net.NetworkInformation.IPStatus.Success Then
                    _ErrorDesc = "(" & PingClass.Status.ToString & ") Unable to retrieve address"
                Else
                    _ErrorDesc = "Unable to retrieve address"
                End If
            End If
            PingClass = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Write failures are ignored, so a denied registry write does not stop Start from finishing.
    ''' </summary>
    Private Sub SaveLastRunDate()
        Dim sToday As String = EncryptString(Now.ToString)
        Try
            Registry.SetValue(regSecretRootPath, "lrd", sToday)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A new crypto object per call, configured the same as in DecryptString, produces Base64 text.
    ''' A failed encryption returns empty, which is then stored as is.
    ''' </summary>
    Private Function EncryptString(ByVal s As String) As String
        Dim oc As New clsCrypto
        oc.EncryptionAlgorithm = clsCrypto.Algorithm.Rijndael : oc.Encoding = clsCrypto.EncodingType.BASE_64 : oc.Key = _EncryptionKey
        If oc.EncryptString(s) Then Return oc.Content Else Return String.Empty
    End Function
    ''' <summary>
    ''' Reverse of EncryptString; any input that cannot be decrypted, including an empty one, yields
    ''' an empty string.
    ''' </summary>
    Private Function DecryptString(ByVal s As String) As String
        Dim oc As New clsCrypto
        oc.EncryptionAlgorithm = clsCrypto.Algorithm.Rijndael : oc.Encoding = clsCrypto.EncodingType.BASE_64 : oc.Key = _EncryptionKey : oc.Content = s
        If oc.DecryptString Then Return oc.Content Else Return String.Empty
    End Function
    ''' <summary>
    ''' Returns whether the server reports an active registration and updates _isRegistered.
    ''' bAllowRegUsersToContinue becomes true only when the reply is empty.
    ''' </summary>
    Private Function servIsActive(ByRef bAllowRegUsersToContinue As Boolean, ByRef sRetMessage As String) As Boolean
        'Server codes: -2 = registration not found, -1 = not active yet, 0 = success, 1 = trial, 2 = update required

        bAllowRegUsersToContinue = False : sRetMessage = ""
        Dim sURL As String = "http://" & IPAddress & "/ISACTIVE.VAL"
        Dim sQString As String = "regID=" & _regCode & "&prodID=motionalert&prodVer=" & _ProductVersion
        ' The query string is encoded with a shared key, and the reply is decoded with the same
        ' key.
        sQString = jalmeTro.clsUtility.SimpleEncrypt(sQString, "SHARED_KEY_PLACEHOLDER")

        Dim objWebRequest As New clsWebRequest(sURL, sQString)
        objWebRequest.Post()

        If objWebRequest.Response.Length > 0 Then
            Dim sRet As String = jalmeTro.clsUtility.SimpleDecrypt(objWebRequest.Response, "SHARED_KEY_PLACEHOLDER")
            Dim sRetArr() As String = sRet.Split(":"c)
            ' The first field is compared as text; a reply "1:msg" gives code "1" and message
            ' "msg". Only the second field is read, so a message containing ':' is cut at its
            ' first colon.
            Select Case sRetArr(0)
                Case CStr(-2) 'Unable to find registration ID 
                    ' Each '|' in the message becomes a line break. Clearing Reg means the next
                    ' Start no longer finds the local registration match.
                    sRetMessage = sRetArr(1).Replace("|", vbCrLf) : SaveProgRegister("") : _isRegistered = False : Return False
                Case CStr(-1) 'Not ready to active yet.
                    sRetMessage = sRetArr(1) : Return False
                Case CStr(0) 'Success - Software is Active
                    ' Writes the value that Start compares on later runs.
                    SaveProgRegister(_CustID & _regCode) : _isRegistered = True : Return True
                Case CStr(1)
                    ' A trial reply returns True but leaves the user unregistered, so Start shows
                    ' the read-only form with this message.
                    sRetMessage = sRetArr(1) : sRetMessage &= vbCrLf & vbCrLf : sRetMessage &= "You may continue to use this software until the trial expires." & vbCrLf
                    sRetMessage &= "You can also purchase this software at anytime by visiting our website." & vbCrLf : _isRegistered = False : Return True
                Case CStr(2)
                    ' An update requirement shows its own message box and returns False with an
                    ' empty message.
                    MessageBox.Show("A software update is required.", "Software update") : Return False
                Case Else
                    Return False
            End Select
        Else
            sRetMessage = "Unable to retrieve your registration info at this time. Please try again later." : bAllowRegUsersToContinue = True
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the decrypted last-check time, or five days before now when it is missing or not a
    ''' date, which makes Start check at once.
    ''' </summary>
    Public Function GetLastActiveCheck() As String
        Dim lac As String = DecryptString(CStr(Registry.GetValue(regSecretRootPath, "lac", "")))
        If Not IsDate(lac) Then lac = Date.Now.AddDays(-5).ToString
        Return lac
    End Function
    Private Sub SaveLastActiveCheck(ByVal sValue As String)
        Try
            Registry.SetValue(regSecretRootPath, "lac", EncryptString(sValue))
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Stores CustID followed by RegCode, encrypted; an empty value revokes the local registration.
    ''' </summary>
    Private Sub SaveProgRegister(ByVal sValue As String)
        Try
            Registry.SetValue(regSecretRootPath, "Reg", EncryptString(sValue))
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A read exception yields "-1" instead of propagating to Start.
    ''' </summary>
    Private Function GetProgRegister() As String
        Try
            GetProgRegister = DecryptString(CStr(Registry.GetValue(regSecretRootPath, "Reg", "")))
        Catch ex As Exception
            GetProgRegister = "-1"
        End Try
    End Function

#Region "Public Properties"
    'Get only values
    Public ReadOnly Property FirstName() As String
        Get
            Return _FirstName
        End Get
    End Property
    Public ReadOnly Property LastName() As String
        Get
            Return _LastName
        End Get
    End Property
    Public ReadOnly Property Company() As String
        Get
            Return _Company
        End Get
    End Property
    Public ReadOnly Property Address1() As String
        Get
            Return _Address1
        End Get
    End Property
    Public ReadOnly Property Address2() As String
        Get
            Return _Address2
        End Get
    End Property
    Public ReadOnly Property City() As String
        Get
            Return _City
        End Get
    End Property
    Public ReadOnly Property State() As String
        Get
            Return _State
        End Get
    End Property
    Public ReadOnly Property Zip() As String
        Get
            Return _Zip
        End Get
    End Property
    Public ReadOnly Property Phone() As String
        Get
            Return _Phone
        End Get
    End Property
    Public ReadOnly Property Email() As String
        Get
            Return _Email
        End Get
    End Property
    Public ReadOnly Property CustID() As String
        Get
            Return _CustID
        End Get
    End Property
    Public ReadOnly Property RegCode() As String
        Get
            Return _regCode
        End Get
    End Property
    Public ReadOnly Property LastRunDate() As String
        Get
            Return _lastRunDate
        End Get
    End Property
    Public Property EncryptionKey() As String
        Get
            Return _EncryptionKey
        End Get
        Set(ByVal value As String)
            _EncryptionKey = value
        End Set
    End Property
    Public ReadOnly Property IsRegistered() As Boolean
        Get
            Return _isRegistered
        End Get
    End Property
    ''' <summary>
    ''' Set to True by Initialize, and no other code in this class changes it.
    ''' </summary>
    Public ReadOnly Property IsOnTrialPeriod() As Boolean
        Get
            Return _isOnTrialPeriod
        End Get
    End Property
    Public ReadOnly Property IsOkToUse() As Boolean
        Get
            Return _isOkToUse
        End Get
    End Property
    Public ReadOnly Property ErrorCode() As Integer
        Get
            Return _ErrorCode
        End Get
    End Property
    Public ReadOnly Property ErrorDesc() As String
        Get
            Return _ErrorDesc
        End Get
    End Property
    ''' <summary>
    ''' The registry paths are built in the constructor, so a name set afterwards changes only the
    ''' form title and message box captions.
    ''' </summary>
    Public Property RegAppName() As String
        Get
            Return _regAppName
        End Get
        Set(ByVal value As String)
            _regAppName = value
        End Set
    End Property
    Public Property RegSAppName() As String
        Get
            Return _regSecretAppName
        End Get
        Set(ByVal value As String)
            _regSecretAppName = value
        End Set
    End Property
    Public Property CompanyName() As String
        Get
            Return _regCompanyName
        End Get
        Set(ByVal value As String)
            _regCompanyName = value
        End Set
    End Property
    Public Property Website() As String
        Get
            Return _regWebsite
        End Get
        Set(ByVal value As String)
            _regWebsite = value
        End Set
    End Property
    ''' <summary>
    ''' Read by ShowRegScreen for the trial-day text shown on the form.
    ''' </summary>
    Public Property TrailDays() As Integer
        Get
            Return _TrialDays
        End Get
        Set(ByVal value As Integer)
            _TrialDays = value
        End Set
    End Property
    ''' <summary>
    ''' Sent as prodVer in the server query; when unset the value is empty.
    ''' </summary>
    Public Property ProductVersion() As String
        Get
            Return _ProductVersion
        End Get
        Set(ByVal value As String)
            _ProductVersion = value
        End Set
    End Property
#End Region
End Class
