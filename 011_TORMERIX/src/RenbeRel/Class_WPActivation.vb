Imports TORMERIX
Imports System.Text

Namespace Global.RenbeRel

    Partial Public Class Class_WPActivation

#Region "Members"

        ''' <summary>
        ''' Manages the licensing state of the running program. It reads an encoded activation
        ''' record from per-user settings and checks it against the current version and the serial
        ''' of the disk the program starts from. When that check fails, it takes a countdown value
        ''' from LicenseChecker.IsActivated instead. It talks to web endpoints through synchronous
        ''' WinHttp requests, using proxy fields that ProxySet or ProxyGet must load first. Server
        ''' replies go through a small hand-written JSON reader built from ParseValue and its
        ''' helpers, and that reader collects its error messages in mtraceStr. mstrversion must hold
        ''' numeric parts split by a resource separator before Activated, VersioneTrial,
        ''' CheckActivationCode or CheckUpdates run, because each of them splits it and converts the
        ''' parts with CShort.
        ''' </summary>
        Private Const mintCD As Integer = &H1
        Private Const mintSP As Integer = &H2
        Private Const mintCPU As Integer = &H3
        Private Const mintADRMC As Integer = &H4
        Private Const mintBIOS As Integer = &H5
        Private Const mintVC As Integer = &H6
        Private Const mintVH As Integer = &H7

        ''' <summary>
        ''' Address opened by IsWebConnectedPing; the network counts as reachable when WinINet
        ''' returns a nonzero handle for it.
        ''' </summary>
        Private mstrPingUrl As String
        Private mstrWebDeactivateUrl As String
        Private mstrUrl As String
        Private mstrWebCheckNewUpdate As String
        Private mstrAppPath As String 'Path of the Current Running EXE
        Private mstrLanguage As String
        Private mintproductID As Integer 'product id
        Private mstrversion As String ' versione
        Private mstrActivationCode As String
        Private mstremail As String
        ''' <summary>
        ''' Set only by CheckUpdateAvailability, which resets both flags to False before comparing,
        ''' so they reflect the last update check that got a 200 reply.
        ''' </summary>
        Private mblnUpdateAvailable As Boolean
        Private mblnUserCanUpdate As Boolean
        Private mstrNewUpdateExeUrl As String
        Private mstrNewUpdateExeVersion As String
        ''' <summary>
        ''' Passed with mshortku to LicenseChecker.IsActivated and ActivateBySoftPermanent; keysoft
        ''' and KeyRegSoft_DTR read and write these two fields directly.
        ''' </summary>
        Private mstrkeysoft As String
        Private mshortku As Short
        ''' <summary>
        ''' Holds the last value returned by LicenseChecker.IsActivated, or 0 when
        ''' CheckActivationCode catches an exception from that call; CountDown exposes it unchanged.
        ''' </summary>
        Private mintCountDown As Short
        Private mblntrial As Boolean
        ''' <summary>
        ''' CheckUpdateAvailability only ever sets this to True, and only when the fourth version
        ''' part is the one that decides the update.
        ''' </summary>
        Private mblnUpdateMinor As Boolean
        Private mstrName As String
        Private mstrNewUpdateExeVersionForUser As String
        ''' <summary>
        ''' Application name passed to every SaveSetting call here and to every GetSetting call
        ''' except the two date reads in SalvaRegistroVersioneAttuale, which use the assembly name
        ''' instead; SaveSetting stores values in the per-user registry area Visual Basic keeps for
        ''' program settings.
        ''' </summary>
        Private appSetting As String

        Private Const mstrREG As String = "REG"
        Private Const mstrPRODUCTID As String = "PRODUCTID"
        Private Const mstrKeyEmail As String = "EMAIL"
        Private Const mstrCODE As String = "CODE"
        Private Const mstrKeyVersion As String = "VERSION"
        Private Const mstrDATEACTIVATION As String = "DATEACTIVETION"
        Private Const mstrNAMEUSER As String = "NAMEUSER"

        Private Const mstrRegKeyDateActivation As String = "DATEACTIVATION"
        Private Const mstrRegKeyExpirationDate As String = "EXPIRATIONDATE"
        Private Const mstrRegKeyDuration As String = "DURATION"

        ''' <summary>
        ''' Activation dialog used by ShowWindowActivation and MsgBoxOver; both dereference it, so
        ''' it must hold a form before either runs, including when DeActivate reports its result.
        ''' </summary>
        Private mFrmActivation As ActivationForm
        Private mstrWebVersion As String
        Private mstrWebBuildDate As String
        ''' <summary>
        ''' Result of the last CheckActivationCode run; DeActivate and CheckUpdates branch on it,
        ''' and CheckUpdateAvailability picks its rules from it.
        ''' </summary>
        Private mblnActivated As Boolean
        ''' <summary>
        ''' Collects diagnostic text from ParseBoolean, ParseNull and ParseKey when the input does
        ''' not match; GetTrace returns it and ResetTrace empties it.
        ''' </summary>
        Private mtraceStr As String
        ''' <summary>
        ''' Descriptions that getActivationStatusDescription returns for the HTTP statuses 200, 404,
        ''' 400, 403 and 409.
        ''' </summary>
        Private mstrStatusOk As String
        Private mstrStatusNotFound As String
        Private mstrStatusBadRequest As String
        Private mstrStatusForbidden As String
        Private mstrStatusConflict As String
        Private mstrActivationLabel As String
        Private mstrRegistraPopup As String
        Private mstrREQUIRED_DATA As String
        Private mstrError As String
        Private mobjState As Object
        Private strProductName As String
        Private mstrTracing As String
        ''' <summary>
        ''' Filled from the third part of the decoded activation record in CheckActivationCode, or
        ''' set to Now when that part is not a date; SalvaRegistroVersioneAttuale writes it back
        ''' into the record.
        ''' </summary>
        Private mdatExpirationDateReturnedActivation As DateTime
        ''' <summary>
        ''' Duration taken from the fourth part of the activation record or from a deactivation
        ''' reply; both TimeLicensed and Duration return this field.
        ''' </summary>
        Private mshortDurata As Short

        Private Const TF_HIDDEN As Integer = &H2
        Private Const TF_READONLY As Integer = &H1
        Private Const TF_SYSTEM As Integer = &H4
        Private Const TF_ARCHIVE As Integer = &H20
        Private Const TF_DEVICE As Integer = &H40

        ''' <summary>
        ''' Expiration date copied from a deactivation reply by ParseActivationResponse;
        ''' ExpirationForuserDateDiff and NumbeDaysRemainingUpdate measure days from Now to it.
        ''' </summary>
        Private mdatExpirationForuser As DateTime
        ''' <summary>
        ''' Proxy settings read by SendHttpRequest; a value of 1 here turns the proxy on, and
        ''' ProxySet or ProxyGet fill all five fields.
        ''' </summary>
        Private mshortProxyUse As Short
        Private mstrUserProxy As String
        Private mstrAddressProxy As String
        Private mstrPortProxy As String
        Private mstrPassProxy As String

        Private Declare Function InternetGetConnectedState Lib "wininet" (ByRef lpdwFlags As Integer, ByVal dwReserved As Integer) As Integer

#End Region

#Region "Proprietà"

        ''' <summary>
        ''' Trims and stores the proxy values in the fields first, then persists them under one
        ''' settings section. SendHttpRequest therefore uses the new proxy at once, and later
        ''' sessions can reload it. The trimmed text is what gets saved, while the caller's ByRef
        ''' arguments keep their untrimmed values.
        ''' </summary>
        Public Sub ProxySet(ByRef use As Short, ByRef address As String, ByRef port As String, ByRef user As String, ByRef pass As String)

            mshortProxyUse = use
            mstrAddressProxy = Trim(address)
            mstrPortProxy = Trim(port)
            mstrUserProxy = Trim(user)
            mstrPassProxy = Trim(pass)

            SaveSetting(appSetting, ResourceStrings.LookupString(34841), ResourceStrings.LookupString(34926), CStr(mshortProxyUse))
            SaveSetting(appSetting, ResourceStrings.LookupString(34841), ResourceStrings.LookupString(34889), mstrAddressProxy)
            SaveSetting(appSetting, ResourceStrings.LookupString(34841), ResourceStrings.LookupString(34917), mstrPortProxy)
            SaveSetting(appSetting, ResourceStrings.LookupString(34841), ResourceStrings.LookupString(34931), mstrUserProxy)
            SaveSetting(appSetting, ResourceStrings.LookupString(34841), ResourceStrings.LookupString(34845), mstrPassProxy)

        End Sub

        ''' <summary>
        ''' DateDiff counts day boundaries from Now to the stored expiration, and the Long result is
        ''' converted to a string. An expiration ten days ahead gives "10"; a date already past
        ''' gives a negative number such as "-3".
        ''' </summary>
        Public ReadOnly Property ExpirationForuserDateDiff() As String
            Get

                Return DateDiff(DateInterval.Day, Now, mdatExpirationForuser)

            End Get
        End Property

        'Stringa per il traduttore
        Public Shadows ReadOnly Property GetStringResource(ByVal id As Integer) As String
            Get
                ' Looks the text up by numeric id in ProxyCatalog's resource table, so translated
                ' strings come from one place.
                GetStringResource = ProxyCatalog.ResString(id)
            End Get
        End Property

        'Codice Lingua
        Public Shadows ReadOnly Property Language() As String
            Get
                Language = mstrLanguage
            End Get
        End Property

        'traccia
        Public Shadows ReadOnly Property Tracing() As String
            Get
                Tracing = mstrTracing
            End Get
        End Property

        ' tempo rimanente per le versioni trial
        Public Shadows ReadOnly Property TimeLicensed() As Short
            Get
                TimeLicensed = mshortDurata
            End Get
        End Property

        ''' <summary>
        ''' Reads the stored text from settings on every access and returns an empty string when
        ''' nothing was saved.
        ''' </summary>
        Public Shadows ReadOnly Property DateLastActivation() As String
            Get
                Return GetSetting(appSetting, ResourceStrings.LookupString(34884), ResourceStrings.LookupString(34904), "")
            End Get

        End Property

        ' daysremaining
        Public ReadOnly Property NumbeDaysRemainingUpdate() As Short

            Get

                ' Clamped at zero: an expiration three days in the past gives DateDiff -3 and the
                ' property returns 0, while one five days ahead returns 5.
                Dim dataTemp As Date = mdatExpirationForuser

                If DateDiff(DateInterval.Day, Now, dataTemp) < 0 Then

                    Return 0

                Else

                    Return DateDiff(DateInterval.Day, Now, dataTemp)

                End If

            End Get

        End Property

        Public Shadows Property keysoft() As String
            Get
                keysoft = mstrkeysoft
            End Get

            Set(ByVal Value As String)
                mstrkeysoft = Value
            End Set

        End Property

        Public Shadows Property KeyRegSoft_DTR() As Short

            Get
                KeyRegSoft_DTR = mshortku
            End Get

            Set(ByVal Value As Short)
                mshortku = Value
            End Set

        End Property

        ' Proprieta' ProductID
        Public Shadows ReadOnly Property productID() As String
            Get
                ' mintproductID is an Integer, so this getter converts it implicitly to its
                ' decimal text; 42 becomes "42".
                productID = mintproductID
            End Get

        End Property

        ''' <summary>
        ''' Every read refreshes state. CheckActivationCode recomputes mblnActivated from the stored
        ''' settings. IsActivated is then called again with the first two version parts, so
        ''' CountDown is current even when the record is valid. A value written through the setter
        ''' lasts only until the next read.
        ''' </summary>
        Public Shadows Property Activated() As Boolean

            Get

                Dim localActivation As LicenseChecker
                Dim arrVersion As Object
                Dim reg1 As Short
                Dim reg2 As Short

                CheckActivationCode()

                localActivation = New LicenseChecker

                ' mstrversion needs at least two parts that CShort accepts; with only one part,
                ' arrVersion(1) raises an index error.
                arrVersion = Split(mstrversion, ResourceStrings.LookupString(35753))

                reg1 = CShort(arrVersion(0))
                reg2 = CShort(arrVersion(1))

                mintCountDown = localActivation.IsActivated(mstrkeysoft, mshortku, reg1, reg2)

                Activated = mblnActivated

            End Get

            Set(ByVal Value As Boolean)
                mblnActivated = Value
            End Set

        End Property

        ' Proprieta' CountDown
        Public Shadows Property CountDown() As Short

            Get
                CountDown = mintCountDown
            End Get

            Set(ByVal Value As Short)
                mintCountDown = Value
            End Set

        End Property

        Public Shadows Property trial() As Boolean

            Get
                trial = mblntrial
            End Get

            Set(ByVal Value As Boolean)
                mblntrial = Value
            End Set

        End Property

        Public Shadows Property pathExe() As String
            Get
                pathExe = mstrAppPath
            End Get

            Set(ByVal Value As String)
                mstrAppPath = Value
            End Set

        End Property

        ' durata del codice di Attivazione

        Public Shadows ReadOnly Property Duration()
            Get
                ' The property has no declared type, so it returns mshortDurata boxed as Object;
                ' TimeLicensed returns the same field typed as Short.
                Duration = mshortDurata
            End Get

        End Property

        Public Shadows ReadOnly Property ExpirationDateReturnedActivation()
            Get
                ' Declared without a type, so callers receive the DateTime boxed as Object.
                ExpirationDateReturnedActivation = mdatExpirationDateReturnedActivation
            End Get

        End Property

        Public Shadows Property version() As String
            Get
                version = mstrversion
            End Get

            Set(ByVal Value As String)
                mstrversion = Value
            End Set

        End Property

        Public Shadows Property ActivationCode() As String
            Get
                ActivationCode = mstrActivationCode
            End Get

            Set(ByVal Value As String)
                mstrActivationCode = Value
            End Set

        End Property

        Public Shadows Property NameUser() As String
            Get
                NameUser = mstrName
            End Get

            Set(ByVal Value As String)

                mstrName = Value

                ' The setter saves as well, so every assignment writes the new name to settings at
                ' once.
                SaveSetting(appSetting, ResourceStrings.LookupString(35759), ResourceStrings.LookupString(35747), NameUser)

            End Set

        End Property

        Friend ReadOnly Property StoredSettingValue() As String
            Get
                ' Read fresh from settings on each access; an empty string comes back when the
                ' value is absent.
                Return GetSetting(appSetting, ResourceStrings.LookupString(35770), ResourceStrings.LookupString(35774), "")

            End Get

        End Property

        Public Shadows Property Email() As String
            Get
                Email = mstremail
            End Get

            Set(ByVal Value As String)
                mstremail = Value
            End Set

        End Property

        Public Shadows ReadOnly Property url() As String
            Get
                url = mstrUrl
            End Get

        End Property

        'se è disponibile un aggiornamento
        Public Shadows ReadOnly Property UpdateAvailable() As Boolean
            Get
                UpdateAvailable = mblnUpdateAvailable
            End Get

        End Property

        ' se l'utente può eseguire un aggiornamento
        Public Shadows ReadOnly Property UserCanUpdate() As Boolean
            Get
                UserCanUpdate = mblnUserCanUpdate
            End Get

        End Property

        ' link di aggiornamento
        Public Shadows ReadOnly Property UpdateLinkExe() As String
            Get
                UpdateLinkExe = mstrNewUpdateExeUrl
            End Get
        End Property

        ' se l'aggiornamento è minore
        Public Shadows ReadOnly Property UpdateMinor() As Boolean
            Get
                UpdateMinor = mblnUpdateMinor
            End Get

        End Property

        'numero di versioni de aggiornare
        Public Shadows ReadOnly Property UpdateVersion() As String
            Get
                UpdateVersion = mstrNewUpdateExeVersion
            End Get

        End Property

        ' numero di versione per l'utente da aggiornare
        Public Shadows ReadOnly Property UpdateVersionForUser() As String
            Get
                UpdateVersionForUser = mstrNewUpdateExeVersionForUser
            End Get
        End Property

        Public Shadows ReadOnly Property ExpirationForuser() As DateTime
            Get
                ExpirationForuser = mdatExpirationForuser
            End Get

        End Property

        '' Per avere informazioni sul proxy
        Public Sub ProxyGet(ByRef use As Short, ByRef address As String, ByRef port As String, ByRef user As String, ByRef pass As String)

            ' impostazioni per il proxy
            use = CShort(GetSetting(appSetting, ResourceStrings.LookupString(35727), ResourceStrings.LookupString(35715), 0))
            ' The settings are read first and their raw values go back through the ByRef
            ' arguments; only the copies stored in the fields are trimmed, and SendHttpRequest
            ' uses those copies.
            address = GetSetting(appSetting, ResourceStrings.LookupString(35727), ResourceStrings.LookupString(35728), "")
            port = GetSetting(appSetting, ResourceStrings.LookupString(35727), ResourceStrings.LookupString(35738), "")
            user = GetSetting(appSetting, ResourceStrings.LookupString(35727), ResourceStrings.LookupString(35811), "")
            pass = GetSetting(appSetting, ResourceStrings.LookupString(35727), ResourceStrings.LookupString(35833), "")

            ' A missing use setting defaults to 0, which SendHttpRequest treats as no proxy
            ' because it only tests for 1.
            mshortProxyUse = use
            mstrAddressProxy = Trim(address)
            mstrPortProxy = Trim(port)
            mstrUserProxy = Trim(user)
            mstrPassProxy = Trim(pass)

        End Sub

#End Region

#Region "Procedure"

        ''' <summary>
        ''' Opens an ActivationWindow bound to reg with Show, which returns immediately, so the
        ''' caller keeps running while the window is open.
        ''' </summary>
        Public Sub ShowAbout(ByRef reg As Class_WPActivation, Optional ByRef modal As Object = 1)
            Dim frmAbout As New ActivationWindow(reg)
            frmAbout.Show()

        End Sub

        ''' <summary>
        ''' Connectivity is judged by whether WinINet can open mstrPingUrl. A session is opened
        ''' first, then the URL itself. When the session handle is 0, the result is never assigned,
        ''' so the function returns False.
        ''' </summary>
        Public Function IsWebConnectedPing(Optional ByRef ConnType As String = "") As Boolean

            Const INTERNET_FLAG_RELOAD As Integer = &H80000000
            Const INTERNET_FLAG_NO_CACHE_WRITE As Integer = &H4000000
            Const INTERNET_FLAG_KEEP_CONNECTION As Integer = &H400000

            Dim hSession As Integer
            Dim hUrl As Integer
            Dim sAgent As String
            Dim dwFlags As Integer

            sAgent = My.Application.Info.Title

            hSession = ProxyCatalog.InternetOpenA(sAgent, 0, vbNullString, vbNullString, 0)

            If hSession <> 0 Then

                ' The three WinINet flags force a fresh download, keep the reply out of the cache
                ' and ask for the connection to stay open, so a cached copy cannot stand in for a
                ' live network.
                dwFlags = INTERNET_FLAG_RELOAD Or INTERNET_FLAG_NO_CACHE_WRITE Or INTERNET_FLAG_KEEP_CONNECTION

                hUrl = ProxyCatalog.InternetOpenUrlA(hSession, mstrPingUrl, vbNullString, 0, dwFlags, 0)

                If hUrl <> 0 Then

                    IsWebConnectedPing = True

                    ' Only the URL handle is closed here; the session handle is closed after the
                    ' If block on both paths.
                    ProxyCatalog.InternetCloseHandle(hUrl)

                Else

                    IsWebConnectedPing = False

                End If

            End If

            ProxyCatalog.InternetCloseHandle(hSession)

        End Function

        ''' <summary>
        ''' DoEvents lets pending window messages run before the blocking network call. A WebClient
        ''' member named by a resource string is then called late-bound with a second resource
        ''' string. If it returns without throwing, the Using blocks dispose what was opened and
        ''' True is returned. Any exception, whatever its cause, yields False.
        ''' </summary>
        Public Function IsWebConnected(Optional ByRef ConnType As String = "") As Boolean

            System.Windows.Forms.Application.DoEvents()

            Try

                Using client As Object = New System.Net.WebClient()
                    Using stream As Object = CallByName(client, ResourceStrings.LookupString(35786), CallType.Get, ResourceStrings.LookupString(35777))
                        Return True
                    End Using
                End Using

            Catch

                Return False

            End Try

        End Function

        ''' <summary>
        ''' Maps an HTTP status code to one of the description fields. For example, 409 returns
        ''' mstrStatusConflict. Codes 401, 402 and any code not listed leave the description empty.
        ''' </summary>
        Public Function getActivationStatusDescription(ByRef Status As Short) As String
            Dim localstatus As Short
            Dim strDescription As String

            strDescription = ""

            localstatus = Status

            Select Case localstatus

                Case 200 ' registration 0k

                    strDescription = mstrStatusOk

                Case 400 '' invalid user
                    strDescription = mstrStatusBadRequest

                Case 403
                    strDescription = mstrStatusForbidden

                Case 404

                    strDescription = mstrStatusNotFound

                Case 409
                    strDescription = mstrStatusConflict

                Case 401, 402

            End Select

            getActivationStatusDescription = strDescription

        End Function

        ''' <summary>
        ''' Loads the activation form with this object, the language code, the product name and the
        ''' version. It adds a subtitle built from mstrActivationLabel and the product id, then
        ''' shows the form modally. ShowDialog blocks until the user closes it. Productname is also
        ''' kept in strProductName.
        ''' </summary>
        Public Sub ShowWindowActivation(ByRef Productname As String, ByRef reg As Class_WPActivation)

            mFrmActivation.ActivationService = reg

            mFrmActivation.LinkUrl = mstrLanguage

            mFrmActivation.ProductLabel.Text = Productname

            mFrmActivation.HeadingLabel.Text = mstrversion

            mFrmActivation.SubtitleLabel.Text = mstrActivationLabel & ResourceStrings.LookupString(34190) & mintproductID

            strProductName = Productname

            mFrmActivation.ShowDialog()

        End Sub

        ''' <summary>
        ''' Sends params as the request body to inetUrl synchronously, because the third Open
        ''' argument is False, and hands back the status and response text through ByRef arguments.
        ''' The result is set to True only after Send and Status succeed. WinHttp failures such as
        ''' an unreachable host reach the caller as exceptions rather than as a False result.
        ''' </summary>
        Private Function SendHttpRequest(ByRef inetUrl As String, ByRef params As String, ByRef http_status As Short, ByRef result As String) As Boolean

            Dim reqHTTP As WinHttp.WinHttpRequest
            Dim blnUseProxy As Boolean
            Dim hasAuth As Boolean

            reqHTTP = New WinHttp.WinHttpRequest

            With reqHTTP

                .Open(ResourceStrings.LookupString(34295), inetUrl, False)

                .SetRequestHeader(ResourceStrings.LookupString(34250), ResourceStrings.LookupString(34245))

                ' The length header is set from Len(params), the character count of the body.
                .SetRequestHeader(ResourceStrings.LookupString(34179), CStr(Len(params)))

                blnUseProxy = (mshortProxyUse = 1)

                If blnUseProxy Then

                    ' The proxy is applied only when use is 1, both address and port are
                    ' non-empty, and the address contains a resource-defined marker; otherwise no
                    ' proxy settings are applied to the request.
                    If Len(mstrAddressProxy) > 0 And Len(mstrPortProxy) > 0 And InStr(mstrAddressProxy, ResourceStrings.LookupString(34107)) > 0 Then

                        '' nuova gestione del proxy
                        .SetProxy(2, Trim(mstrAddressProxy) & ResourceStrings.LookupString(34105) & Trim(mstrPortProxy), "")

                        ' Credentials are set only when both user and password are non-empty; a
                        ' user name without a password sends none.
                        hasAuth = (Len(mstrUserProxy) > 0 And Len(mstrPassProxy) > 0)

                        If hasAuth Then

                            .SetCredentials(mstrUserProxy, mstrPassProxy, 0)

                        End If

                    End If

                End If

                .Send(params)

                http_status = .Status

                SendHttpRequest = True

                result = .ResponseText

            End With

        End Function

        ' reset registry
        Friend Sub SaveRegistrySettings()

            ' Writes the current email, product id, activation code and user name, plus today's
            ' date as text, to settings. Each field is written as it stands, including empty
            ' strings, so the fields must already hold the values to keep.
            SaveSetting(appSetting, ResourceStrings.LookupString(33837), ResourceStrings.LookupString(33828), mstremail)
            SaveSetting(appSetting, ResourceStrings.LookupString(33837), ResourceStrings.LookupString(33845), CStr(mintproductID))
            SaveSetting(appSetting, ResourceStrings.LookupString(33837), ResourceStrings.LookupString(33825), mstrActivationCode)
            SaveSetting(appSetting, ResourceStrings.LookupString(33837), ResourceStrings.LookupString(33854), mstrName)
            SaveSetting(appSetting, ResourceStrings.LookupString(33837), ResourceStrings.LookupString(33795), CStr(Today))

        End Sub

        ''' <summary>
        ''' The result of ParseJson is cast to a Hashtable, so the reply must be a top-level object.
        ''' Each entry's key is matched against four resource names, and the value is copied into
        ''' the ByRef outputs with CStr, CDate or CShort. Absent keys leave the caller's variables
        ''' unchanged, and unknown keys are ignored. A value that cannot be converted, such as
        ''' non-date text for the expiration key, throws out of this method.
        ''' </summary>
        Private Sub ParseActivationResponse(ByRef dataToParse As String, ByRef OurVersion As String, ByRef OurBuildDate As String, ByRef OurExpirationDate As DateTime, ByRef OurDuration As Short)

            Dim objValues As Object
            Dim htParsedData As Hashtable
            Dim htEnum As IDictionaryEnumerator
            Dim objKey As Object
            Dim objValue As System.Collections.DictionaryEntry

            htParsedData = New Hashtable

            objValues = ParseJson(dataToParse)

            htParsedData = CType(objValues, Hashtable)
            htEnum = htParsedData.GetEnumerator

            While htEnum.MoveNext

                objValue = CType(htEnum.Current, System.Collections.DictionaryEntry)
                objKey = objValue.Key

                ' objKey is typed Object, so this equality is a late-bound comparison with the
                ' looked-up key name.
                If objKey = ResourceStrings.LookupString(33820) Then

                    OurVersion = CStr(objValue.Value)

                ElseIf objKey = ResourceStrings.LookupString(33813) Then

                    OurBuildDate = CStr(objValue.Value)

                ElseIf objKey = ResourceStrings.LookupString(33901) Then

                    OurExpirationDate = CDate(objValue.Value)

                ElseIf objKey = ResourceStrings.LookupString(33917) Then

                    OurDuration = CShort(objValue.Value)

                End If

            End While
        End Sub

        ''' <summary>
        ''' Replaces each input character with its partner string from a 13-entry substitution
        ''' table; characters outside the table add nothing. After every input character, matched or
        ''' not, GetRandomPadding appends extra text, so encoding the same value twice can give
        ''' different output. A four-character input yields four substitutions, each followed by its
        ''' own padding.
        ''' </summary>
        Private Function EncodeActivationCode(ByRef strCode As String) As String

            Dim lngLen As Short
            Dim i As Short
            Dim strChar As String
            Dim strResult As String

            lngLen = Len(strCode)
            strResult = ""

            For i = 1 To lngLen

                strChar = Mid(strCode, i, 1)

                Select Case strChar
                    Case ResourceStrings.LookupString(34661)
                        strResult = strResult & ResourceStrings.LookupString(34627)
                    Case ResourceStrings.LookupString(34683)
                        strResult = strResult & ResourceStrings.LookupString(34625)
                    Case ResourceStrings.LookupString(34681)
                        strResult = strResult & ResourceStrings.LookupString(34631)
                    Case ResourceStrings.LookupString(34687)
                        strResult = strResult & ResourceStrings.LookupString(34629)
                    Case ResourceStrings.LookupString(34685)
                        strResult = strResult & ResourceStrings.LookupString(34651)
                    Case ResourceStrings.LookupString(34675)
                        strResult = strResult & ResourceStrings.LookupString(34649)
                    Case ResourceStrings.LookupString(34673)
                        strResult = strResult & ResourceStrings.LookupString(34655)
                    Case ResourceStrings.LookupString(34679)
                        strResult = strResult & ResourceStrings.LookupString(34653)
                    Case ResourceStrings.LookupString(34677)
                        strResult = strResult & ResourceStrings.LookupString(34643)
                    Case ResourceStrings.LookupString(34635)
                        strResult = strResult & ResourceStrings.LookupString(34641)
                    Case ResourceStrings.LookupString(34633)
                        strResult = strResult & ResourceStrings.LookupString(34647)
                    Case ResourceStrings.LookupString(34639)
                        strResult = strResult & ResourceStrings.LookupString(34645)
                    Case ResourceStrings.LookupString(34637)
                        strResult = strResult & ResourceStrings.LookupString(34475)
                End Select

                strResult = strResult & GetRandomPadding()

            Next

            Return strResult

        End Function

        ''' <summary>
        ''' Reads a stored code through its own 13-entry table and drops any character that matches
        ''' no case. The loop stops one position before the end, so the last character of strCode
        ''' never reaches the table. CheckActivationCode then splits the decoded text and expects
        ''' one, two or four parts.
        ''' </summary>
        Private Function DecodeActivationCode(ByRef strCode As String) As String

            Dim lngLen As Short
            Dim i As Short
            Dim strChar As String
            Dim strResult As String

            lngLen = Len(strCode)
            strResult = ""

            For i = 1 To lngLen - 1

                strChar = Mid(strCode, i, 1)

                Select Case strChar
                    Case ResourceStrings.LookupString(34473)
                        strResult = strResult & ResourceStrings.LookupString(34487)
                    Case ResourceStrings.LookupString(34479)
                        strResult = strResult & ResourceStrings.LookupString(34485)
                    Case ResourceStrings.LookupString(34477)
                        strResult = strResult & ResourceStrings.LookupString(34443)
                    Case ResourceStrings.LookupString(34467)
                        strResult = strResult & ResourceStrings.LookupString(34441)
                    Case ResourceStrings.LookupString(34465)
                        strResult = strResult & ResourceStrings.LookupString(34447)
                    Case ResourceStrings.LookupString(34471)
                        strResult = strResult & ResourceStrings.LookupString(34445)
                    Case ResourceStrings.LookupString(34469)
                        strResult = strResult & ResourceStrings.LookupString(34435)
                    Case ResourceStrings.LookupString(34491)
                        strResult = strResult & ResourceStrings.LookupString(34433)
                    Case ResourceStrings.LookupString(34489)
                        strResult = strResult & ResourceStrings.LookupString(34439)
                    Case ResourceStrings.LookupString(34495)
                        strResult = strResult & ResourceStrings.LookupString(34437)
                    Case ResourceStrings.LookupString(34493)
                        strResult = strResult & ResourceStrings.LookupString(34459)
                    Case ResourceStrings.LookupString(34483)
                        strResult = strResult & ResourceStrings.LookupString(34457)
                    Case ResourceStrings.LookupString(34481)
                        strResult = strResult & ResourceStrings.LookupString(34463)
                End Select

            Next

            Return strResult

        End Function

#Region "varianti"

        ''' <summary>
        ''' Rnd returns a value in [0, 1), so Int(15 * Rnd() + 1) lies between 1 and 15. For
        ''' example, Rnd = 0.5 gives 8.5, which truncates to 8 and selects the case 8 string. A case
        ''' with no statement returns the empty Var.
        ''' </summary>
        Private Function GetRandomPadding() As String
            Dim Var As String
            Dim rand As Short

            rand = CShort(Int(15 * Rnd() + 1))

            Var = ""

            Select Case rand

                Case 1
                    Var = ResourceStrings.LookupString(34461)
                Case 2
                    Var = ResourceStrings.LookupString(34451)
                Case 3
                    Var = ResourceStrings.LookupString(34449)
                Case 4
                    Var = ResourceStrings.LookupString(34455)
                Case 5
                    Var = ResourceStrings.LookupString(34453)
                Case 6
                    Var = ResourceStrings.LookupString(34539)
                Case 7
                Case 8
                    Var = ResourceStrings.LookupString(34537)
                Case 9
                    Var = ResourceStrings.LookupString(34543)
                Case 10
                    Var = ResourceStrings.LookupString(34541)
                Case 11
                    Var = ResourceStrings.LookupString(34531)
                Case 12
                    Var = ResourceStrings.LookupString(34529)
                Case 13
                    Var = ResourceStrings.LookupString(34535)
                Case 14
                    Var = ResourceStrings.LookupString(34533)
                Case 15
                Case Else
                    Var = ResourceStrings.LookupString(34555)

            End Select

            Return Var

        End Function

#End Region

        ''' <summary>
        ''' Maps each character of strCode through a 12-entry table and drops characters that match
        ''' no case. Unlike DecodeActivationCode, its loop runs up to and including the last
        ''' character.
        ''' </summary>
        Private Function DecodeAlternateCode(ByRef strCode As String) As String

            Dim lngLen As Short
            Dim i As Short
            Dim strChar As String
            Dim strResult As String

            lngLen = Len(strCode)
            strResult = ""

            For i = 1 To lngLen

                strChar = Mid(strCode, i, 1)

                Select Case strChar
                    Case ResourceStrings.LookupString(34516)
                        strResult = strResult & ResourceStrings.LookupString(34364)
                    Case ResourceStrings.LookupString(34346)
                        strResult = strResult & ResourceStrings.LookupString(34354)
                    Case ResourceStrings.LookupString(34344)
                        strResult = strResult & ResourceStrings.LookupString(34352)
                    Case ResourceStrings.LookupString(34350)
                        strResult = strResult & ResourceStrings.LookupString(34358)
                    Case ResourceStrings.LookupString(34348)
                        strResult = strResult & ResourceStrings.LookupString(34356)
                    Case ResourceStrings.LookupString(34338)
                        strResult = strResult & ResourceStrings.LookupString(34314)
                    Case ResourceStrings.LookupString(34336)
                        strResult = strResult & ResourceStrings.LookupString(34312)
                    Case ResourceStrings.LookupString(34342)
                        strResult = strResult & ResourceStrings.LookupString(34318)
                    Case ResourceStrings.LookupString(34340)
                        strResult = strResult & ResourceStrings.LookupString(34316)
                    Case ResourceStrings.LookupString(34362)
                        strResult = strResult & ResourceStrings.LookupString(34306)
                    Case ResourceStrings.LookupString(34360)
                        strResult = strResult & ResourceStrings.LookupString(34304)
                    Case ResourceStrings.LookupString(34366)
                        strResult = strResult & ResourceStrings.LookupString(34310)
                End Select

            Next

            Return strResult

        End Function

        Private Sub ClearActivationSettings()

            ' Overwrites three values in one settings section with fixed resource strings rather
            ' than deleting them, so later GetSetting calls see those strings instead of their
            ' defaults.
            SaveSetting(appSetting, ResourceStrings.LookupString(34308), ResourceStrings.LookupString(34411), ResourceStrings.LookupString(34403))
            SaveSetting(appSetting, ResourceStrings.LookupString(34308), ResourceStrings.LookupString(34328), ResourceStrings.LookupString(34332))
            SaveSetting(appSetting, ResourceStrings.LookupString(34308), ResourceStrings.LookupString(34400), ResourceStrings.LookupString(34332))

        End Sub

        ''' <summary>
        ''' Digits and ASCII letters pass through unchanged (codes 48-57, 65-90 and 97-122). Every
        ''' other character becomes a resource prefix followed by Hex of its code. A space, code 32,
        ''' becomes the prefix plus "20", and "@", code 64, becomes the prefix plus "40".
        ''' </summary>
        Private Function UrlEncode(ByVal strValue As String) As String

            Dim lngLen As Short
            Dim i As Short
            Dim intCode As Integer
            Dim strResult As String
            Dim blnEncode As Boolean

            lngLen = Len(strValue)
            strResult = ""

            For i = 1 To lngLen

                intCode = Asc(Mid(strValue, i, 1))

                blnEncode = (intCode < 48 Or intCode > 57) And (intCode < 65 Or intCode > 90) And (intCode < 97 Or intCode > 122)

                If blnEncode Then
                    strResult = strResult & ResourceStrings.LookupString(34404) & Hex(intCode)
                Else
                    strResult = strResult & Chr(intCode)
                End If

            Next

            Return strResult

        End Function

        ''' <summary>
        ''' Walks the text once. When a character equals a resource marker, the next two characters
        ''' are joined to a resource prefix. If IsNumeric accepts the result, it is converted to the
        ''' character with that code; otherwise it is dropped. Start then advances by two so the
        ''' loop skips those characters. Near the end of the text, Mid returns fewer than two
        ''' characters.
        ''' </summary>
        Public Function UrlDecode(ByVal Str_Renamed As String) As String

            Const ENCODING_LOOK_AHEAD As Short = 2
            Dim item As String
            Dim Start As Short
            Dim tempItem As String
            Dim length As Short

            length = Len(Str_Renamed)
            UrlDecode = ""

            For Start = 1 To length

                item = Mid(Str_Renamed, Start, 1)

                If item = ResourceStrings.LookupString(34426) Then

                    tempItem = ResourceStrings.LookupString(34424) & Mid(Str_Renamed, Start + 1, ENCODING_LOOK_AHEAD)

                    If IsNumeric(tempItem) Then
                        item = Chr(CInt(Int(CDbl(tempItem))))
                    Else

                        item = ""

                    End If

                    Start = Start + ENCODING_LOOK_AHEAD

                End If

                UrlDecode = UrlDecode & item

            Next

        End Function

        ''' <summary>
        ''' Scans the text while remembering the previous character and a pending character. The
        ''' 34419 character sets the 34429 character as pending. On the next character that differs
        ''' from it, the pending character is appended after that character and cleared. A 34429
        ''' character that does not follow a 34419 is replaced by the 34417 string.
        ''' </summary>
        Private Function ProcessQuotedText(ByVal strValue As String) As String

            Dim strPrev As String
            Dim strPending As String
            Dim strChar As String
            Dim strResult As String
            Dim i As Integer
            Dim lngLen As Integer
            Dim blnPending As Boolean

            strPrev = ""
            strPending = ""
            strChar = ""
            strResult = ""
            lngLen = Len(strValue)

            For i = 1 To lngLen

                strPrev = strChar

                strChar = Mid(strValue, i, 1)

                blnPending = strPending <> vbNullString And strChar <> strPending

                If blnPending Then
                    strChar = strChar & strPending
                    strPending = ""
                ElseIf strChar = ResourceStrings.LookupString(34429) Then
                    If strPrev <> ResourceStrings.LookupString(34419) Then
                        strChar = ResourceStrings.LookupString(34417)
                    End If
                    strPending = ""
                ElseIf strChar = ResourceStrings.LookupString(34419) Then
                    strPending = ResourceStrings.LookupString(34429)
                End If

                strResult = strResult & strChar

            Next

            Return strResult

        End Function

        ''' <summary>
        ''' Puts Prompt in the activation form's message label instead of opening a message box; Btn
        ''' and Title are accepted but not read.
        ''' </summary>
        Public Sub MsgBoxOver(ByRef Prompt As String, ByRef Btn As MsgBoxStyle, ByRef Title As String)

            mFrmActivation.MessageLabel.Text = Prompt

        End Sub

        Private Function GetTrace() As String
            Return mtraceStr
        End Function

        Private Function GetEmptyCode() As String
            Return ""
        End Function

        ''' <summary>
        ''' Skips whitespace and comments, then dispatches on the next character. Object and array
        ''' openers go to ParseObject and ParseArray, either quote character goes to ParseString,
        ''' and the boolean and null starters go to ParseBoolean and ParseNull. Anything else goes
        ''' to ParseNumber. index is ByRef, and each parser leaves it just past what it consumed,
        ''' which is how nested calls keep their place.
        ''' </summary>
        Private Function ParseValue(ByRef content As String, ByRef index As Integer) As Object

            Dim strChar As String

            SkipWhitespace(content, index)

            strChar = Mid(content, index, 1)

            Select Case strChar

                Case ResourceStrings.LookupString(33226)

                    Return ParseObject(content, index)

                Case ResourceStrings.LookupString(33224)

                    Return ParseArray(content, index)

                Case ResourceStrings.LookupString(33228), ResourceStrings.LookupString(33230)

                    Return ParseString(content, index)

                Case ResourceStrings.LookupString(33216), ResourceStrings.LookupString(33218)

                    Return ParseBoolean(content, index)

                Case ResourceStrings.LookupString(33222)

                    Return ParseNull(content, index)

                Case Else

                    Return ParseNumber(content, index)

            End Select

        End Function

        ''' <summary>
        ''' The opening character at index is remembered as quote, so a string closes only on the
        ''' same character that opened it. After the escape character, the code appends either the
        ''' escaped character itself or a resource replacement. If the text ends with no closing
        ''' quote, the characters gathered so far are returned and index is left past the end.
        ''' </summary>
        Private Function ParseString(ByRef content As String, ByRef index As Integer) As String

            Dim quote As String
            Dim strChar As String
            Dim strCode As String
            Dim result As StringBuilder

            result = New StringBuilder

            SkipWhitespace(content, index)

            quote = Mid(content, index, 1)

            index = index + 1

            Do While index > 0 And index <= Len(content)

                strChar = Mid(content, index, 1)

                Select Case strChar

                    Case ResourceStrings.LookupString(33220)

                        index = index + 1

                        strChar = Mid(content, index, 1)

                        Select Case strChar

                            Case ResourceStrings.LookupString(33242), ResourceStrings.LookupString(33220), ResourceStrings.LookupString(33240), ResourceStrings.LookupString(33246)

                                result.Append(strChar)

                                index = index + 1

                            Case ResourceStrings.LookupString(33244)

                                result.Append(ResourceStrings.LookupString(33064))

                                index = index + 1

                            Case ResourceStrings.LookupString(33234)

                                result.Append(ResourceStrings.LookupString(33070))

                                index = index + 1

                            Case ResourceStrings.LookupString(33232)

                                result.Append(ResourceStrings.LookupString(33068))

                                index = index + 1

                            Case ResourceStrings.LookupString(33238)

                                result.Append(ResourceStrings.LookupString(33058))

                                index = index + 1

                            Case ResourceStrings.LookupString(33236)

                                result.Append(ResourceStrings.LookupString(33056))

                                index = index + 1

                            Case ResourceStrings.LookupString(33066)

                                index = index + 1

                                strCode = Mid(content, index, 4)

                                ' The four characters after the marker go through Val with a
                                ' resource prefix and then ChrW; near the end of content, Mid
                                ' returns fewer than four characters, yet index still advances by
                                ' four.
                                result.Append(ChrW(CInt(Val(ResourceStrings.LookupString(33062) & strCode))))

                                index = index + 4

                        End Select

                    Case quote

                        index = index + 1

                        ParseString = result.ToString

                        result = Nothing

                        Exit Function

                    Case Else

                        result.Append(strChar)

                        index = index + 1

                End Select

            Loop

            ParseString = result.ToString

            result = Nothing

        End Function

        ''' <summary>
        ''' Collects consecutive characters found in a resource-defined set of number characters,
        ''' appending them to a resource initial text. At the first character outside the set, it
        ''' converts the collected text with CDec and leaves index on that character.
        ''' </summary>
        Private Function ParseNumber(ByRef content As String, ByRef index As Integer) As Object

            Dim strValue As String
            Dim strChar As String

            strValue = ResourceStrings.LookupString(33083)

            ParseNumber = 0

            SkipWhitespace(content, index)

            Do While index > 0 And index <= Len(content)

                strChar = Mid(content, index, 1)

                If InStr(ResourceStrings.LookupString(33081), strChar) <> 0 Then

                    strValue = strValue & strChar

                    index = index + 1

                Else

                    ParseNumber = CDec(strValue)

                    Exit Function

                End If

            Loop

        End Function

        ''' <summary>
        ''' Compares four characters with the true literal and five with the false literal, and
        ''' advances index by the matched length. On no match, index stays put, the result is False,
        ''' and a message with the position and the rest of the text is appended to mtraceStr.
        ''' </summary>
        Private Function ParseBoolean(ByRef content As String, ByRef index As Integer) As Boolean

            SkipWhitespace(content, index)

            If Mid(content, index, 4) = ResourceStrings.LookupString(33033) Then
                ParseBoolean = True
                index = index + 4
            ElseIf Mid(content, index, 5) = ResourceStrings.LookupString(33036) Then
                ParseBoolean = False
                index = index + 5
            Else
                mtraceStr = mtraceStr & ResourceStrings.LookupString(33030) & index & ResourceStrings.LookupString(33121) & Mid(content, index) & ResourceStrings.LookupString(33125)
            End If

        End Function

        ''' <summary>
        ''' On a match, returns DBNull.Value and moves index four characters ahead; otherwise
        ''' returns an empty string, leaves index unchanged and records the position in mtraceStr.
        ''' </summary>
        Private Function ParseNull(ByRef content As String, ByRef index As Integer) As Object

            ParseNull = ""

            SkipWhitespace(content, index)

            If Mid(content, index, 4) = ResourceStrings.LookupString(33146) Then

                ParseNull = DBNull.Value
                index = index + 4

            Else
                mtraceStr = mtraceStr & ResourceStrings.LookupString(33149) & index & ResourceStrings.LookupString(33117) & Mid(content, index) & ResourceStrings.LookupString(33105)

            End If

        End Function

        ''' <summary>
        ''' Reads an object key up to the name/value separator. Each of the two quote characters
        ''' toggles its own flag and is not copied. The separator outside quotes is consumed and
        ''' ends the key, while inside quotes it is kept as text. Characters in a resource exclusion
        ''' set are dropped.
        ''' </summary>
        Private Function ParseKey(ByRef content As String, ByRef index As Integer) As String

            Dim dquote As Boolean
            Dim squote As Boolean
            Dim strChar As String

            SkipWhitespace(content, index)

            ParseKey = ""

            Do While index > 0 And index <= Len(content)

                strChar = Mid(content, index, 1)

                Select Case strChar

                    Case ResourceStrings.LookupString(33110)

                        dquote = Not dquote

                        index = index + 1

                        ' After a closing quote the key must be followed by the separator; if it
                        ' is, the next pass reaches the separator case, which consumes it and
                        ' leaves the loop, and if not, a message goes to mtraceStr and the loop
                        ' stops.
                        If Not dquote Then

                            SkipWhitespace(content, index)

                            If Mid(content, index, 1) <> ResourceStrings.LookupString(32938) Then
                                mtraceStr = mtraceStr & ResourceStrings.LookupString(32936) & index & ResourceStrings.LookupString(32951) & ParseKey & ResourceStrings.LookupString(32907)
                                Exit Do
                            End If

                        End If

                    Case ResourceStrings.LookupString(33108)

                        squote = Not squote

                        index = index + 1

                        If Not squote Then

                            SkipWhitespace(content, index)

                            If Mid(content, index, 1) <> ResourceStrings.LookupString(32938) Then
                                mtraceStr = mtraceStr & ResourceStrings.LookupString(32936) & index & ResourceStrings.LookupString(32951) & ParseKey & ResourceStrings.LookupString(32907)
                                Exit Do
                            End If

                        End If

                    Case ResourceStrings.LookupString(32938)

                        index = index + 1

                        If Not dquote And Not squote Then
                            Exit Do
                        End If

                        ParseKey = ParseKey & strChar

                    Case Else

                        If InStr(ResourceStrings.LookupString(32904), strChar) = 0 Then
                            ParseKey = ParseKey & strChar
                        End If

                        index = index + 1

                End Select

            Loop

        End Function

        ''' <summary>
        ''' Advances index past whitespace and comments, stopping on the first other character
        ''' outside a comment. The 32897 and 32903 characters end a single-line comment but not a
        ''' multiline one. The 32925 character twice in a row starts a single-line comment, and
        ''' 32925 followed by 32915 starts a multiline one. Inside a multiline comment, 32915
        ''' followed by 32925 ends it. Reaching the end leaves index one past the last character.
        ''' </summary>
        Private Sub SkipWhitespace(ByRef content As String, ByRef index As Integer)

            Dim comment As Boolean
            Dim pending As Boolean
            Dim MultilineComment As Boolean
            Dim strValue As String

            Do While index > 0 And index <= Len(content)

                strValue = Mid(content, index, 1)

                Select Case strValue

                    Case ResourceStrings.LookupString(32897), ResourceStrings.LookupString(32903)

                        If Not MultilineComment Then
                            pending = False
                            comment = False
                        End If

                    Case ResourceStrings.LookupString(32901), ResourceStrings.LookupString(32923), ResourceStrings.LookupString(32921), ResourceStrings.LookupString(32927)

                    Case ResourceStrings.LookupString(32925)

                        If Not MultilineComment Then
                            If pending Then
                                pending = False
                                comment = True
                            Else
                                pending = True
                                comment = False
                                MultilineComment = False
                            End If
                        Else
                            If pending Then
                                MultilineComment = False
                                pending = False
                                comment = False
                            End If
                        End If

                    Case ResourceStrings.LookupString(32915)

                        If pending Then
                            pending = False
                            comment = True
                            MultilineComment = True
                        Else
                            pending = True
                        End If

                    Case Else

                        If Not comment Then
                            Exit Sub
                        End If

                End Select

                index = index + 1

            Loop

        End Sub

        ''' <summary>
        ''' Serializes by VarType: dates and strings are wrapped in a resource delimiter, with
        ''' strings first escaped by EscapeString. Booleans and Null become resource literals, and
        ''' arrays go to ArrayToJson. An Object is written only if its TypeName matches one of two
        ''' resource names. The first kind is read late-bound through a keys property, a count
        ''' property and a keyed item property, recursing per value; the second is enumerated with
        ''' For Each. Any other Object adds nothing.
        ''' </summary>
        Private Function ToJson(ByRef value As Object) As String

            Dim builder As StringBuilder
            Dim append As Boolean
            Dim i As Integer
            Dim keys As String
            Dim upperBound As Integer
            Dim key As String
            Dim item As String
            Dim upper As String
            Dim vt As VariantType

            builder = New StringBuilder

            upper = ""

            vt = VarType(value)

            Select Case vt

                Case VariantType.Date

                    builder.Append(ResourceStrings.LookupString(32916) & CStr(value) & ResourceStrings.LookupString(32916))

                Case VariantType.String

                    builder.Append(ResourceStrings.LookupString(32916) & EscapeString(value) & ResourceStrings.LookupString(32916))

                Case VariantType.Object

                    append = True

                    If TypeName(value) = ResourceStrings.LookupString(33002) Then

                        builder.Append(ResourceStrings.LookupString(32999))

                        keys = CallByName(value, ResourceStrings.LookupString(33023), CallType.Get)
                        upperBound = CallByName(value, ResourceStrings.LookupString(32997), CallType.Get) - 1

                        For i = 0 To upperBound

                            ' append starts True so that no separator precedes the first element;
                            ' every later element is preceded by the separator.
                            If append Then
                                append = False
                            Else
                                builder.Append(ResourceStrings.LookupString(33010))
                            End If

                            ' keys(i) indexes, late-bound, whatever the keys property returned;
                            ' the value is then fetched by that key and serialized recursively, so
                            ' nested containers produce nested output.
                            key = keys(i)

                            builder.Append(ResourceStrings.LookupString(32916) & key & ResourceStrings.LookupString(33008) & ToJson(CallByName(value, ResourceStrings.LookupString(33013), CallType.Get, key)))

                        Next

                        builder.Append(ResourceStrings.LookupString(32968))

                    ElseIf TypeName(value) = ResourceStrings.LookupString(32974) Then

                        builder.Append(ResourceStrings.LookupString(32987))

                        For Each item In value

                            If append Then
                                append = False
                            Else
                                builder.Append(ResourceStrings.LookupString(33010))
                            End If

                            builder.Append(ToJson(item))

                        Next

                        builder.Append(ResourceStrings.LookupString(32985))

                    End If

                Case VariantType.Boolean

                    If CBool(value) Then
                        builder.Append(ResourceStrings.LookupString(32991))
                    Else
                        builder.Append(ResourceStrings.LookupString(32978))
                    End If

                Case VariantType.Null

                    builder.Append(ResourceStrings.LookupString(32913))

                Case VariantType.Array, VariantType.Array Or VariantType.Object

                    builder.Append(ArrayToJson(value, 1, "", upper))

                Case Else

                    ' Values of other types, such as numbers, go through CStr with one resource
                    ' string replaced by another, so their text does not pass through
                    ' EscapeString.
                    builder.Append(Replace(CStr(value), ResourceStrings.LookupString(33010), ResourceStrings.LookupString(32980)))

            End Select

            ToJson = builder.ToString

            builder = Nothing

        End Function

        ''' <summary>
        ''' The two arrays are parallel: position i pairs a character code to escape with the code
        ''' of the letter written after the resource prefix. For example, 9 (tab) pairs with 116
        ''' ("t") and 10 (line feed) with 110 ("n"), while quote, backslash and slash map to
        ''' themselves. Other codes from 32 to 126 are copied as they are. Everything else becomes a
        ''' second prefix plus four hex digits padded with zeros, so code 1 becomes the prefix and
        ''' "0001".
        ''' </summary>
        Private Function EscapeString(ByRef value As Object) As String

            Dim builder As StringBuilder
            Dim index As Integer
            Dim i As Integer
            Dim escapeCharacters As Object
            Dim escapeReplacements As Object
            Dim c As String
            Dim notFound As Boolean
            Dim codePoint As Object
            Dim length As Integer

            builder = New StringBuilder

            escapeCharacters = New Object() {34, 92, 47, 8, 12, 10, 13, 9}
            escapeReplacements = New Object() {34, 92, 47, 98, 102, 110, 114, 116}

            length = Len(value)

            For index = 1 To length

                notFound = True

                c = Mid(CStr(value), index, 1)

                For i = 0 To 7

                    If c = Chr(escapeCharacters(i)) Then

                        builder.Append(ResourceStrings.LookupString(32810) & Chr(escapeReplacements(i)))

                        notFound = False

                        Exit For

                    End If

                Next

                If notFound Then

                    codePoint = AscW(c)

                    If codePoint > 31 And codePoint < 127 Then
                        builder.Append(c)
                    ElseIf codePoint > -1 Or codePoint < 65535 Then
                        builder.Append(ResourceStrings.LookupString(32808) & New String("0"c, 4 - Len(Hex(codePoint))) & Hex(codePoint))
                    End If

                End If

            Next

            EscapeString = builder.ToString

            builder = Nothing

        End Function

#Region "varia"

        ''' <summary>
        ''' An empty input returns a fixed resource string at once. Otherwise strValue is split into
        ''' groups on one separator, and each group into parts on a second. Parts are read two at a
        ''' time as name and value, with the value escaped by EscapeDigestText, and each group
        ''' becomes one wrapped entry. After the loop, i is one past the last zero-based group
        ''' index, so it equals the number of groups; three groups give 3.
        ''' </summary>
        Private Function BuildDigest(ByRef strValue As String) As String

            Dim sb As New System.Text.StringBuilder
            Dim i As Integer
            Dim j As Integer

            Dim seedArray As Object
            Dim seeds As Object
            Dim StartOfSeedRange As Integer
            Dim EndOfSeedRange As Integer
            Dim StartOfOctets As Integer
            Dim EndOfOctets As Integer
            Dim octet As String

            i = 0

            If strValue = "" Then

                BuildDigest = ResourceStrings.LookupString(32807)

                Exit Function

            End If

            seedArray = Split(strValue, ResourceStrings.LookupString(32826))
            StartOfSeedRange = LBound(seedArray)
            EndOfSeedRange = UBound(seedArray)

            For i = StartOfSeedRange To EndOfSeedRange

                octet = ""

                ' Every group needs an even number of parts because seeds(j + 1) is read for each
                ' j; the trailing & "" turns a Nothing element into an empty string.
                seeds = Split(seedArray(i), ResourceStrings.LookupString(32824))
                StartOfOctets = LBound(seeds)
                EndOfOctets = UBound(seeds)

                For j = StartOfOctets To EndOfOctets Step 2

                    octet = octet & IIf(octet <> "", ResourceStrings.LookupString(32830), "") & ResourceStrings.LookupString(32828) & seeds(j) & ResourceStrings.LookupString(32818) & EscapeDigestText(seeds(j + 1) & "") & ResourceStrings.LookupString(32828)

                Next j

                sb.Append(IIf(Trim(sb.ToString()) <> "", ResourceStrings.LookupString(32822), "") & ResourceStrings.LookupString(32778) & octet & ResourceStrings.LookupString(32776))

            Next i

            BuildDigest = ResourceStrings.LookupString(32782) & sb.ToString() & ResourceStrings.LookupString(32796) & i & ResourceStrings.LookupString(32871)

        End Function
#End Region

#Region "Varianti"

        ''' <summary>
        ''' Replaces codes 8, 9, 10, 12, 13, 34, 39 and 92 (backspace, tab, line feed, form feed,
        ''' carriage return, double quote, single quote and backslash) with resource strings. Braces
        ''' (123 and 125) and every code below 32 or above 127 become a resource prefix plus the
        ''' last four characters of a padding string joined to Hex of the code. For 125, Hex gives
        ''' "7D", so Right keeps the last two padding characters followed by "7D". Other codes are
        ''' copied unchanged.
        ''' </summary>
        Private Function EscapeDigestText(ByRef strValue As String) As String

            Dim i As Integer
            Dim strAppCode As StringBuilder
            Dim lngNumeric As Short
            Dim lngLen As Integer

            strAppCode = New StringBuilder

            lngLen = Len(strValue)

            For i = 1 To lngLen

                lngNumeric = Asc(Mid(strValue, i, 1))

                Select Case lngNumeric
                    Case 8
                        strAppCode.Append(ResourceStrings.LookupString(32889))
                    Case 9
                        strAppCode.Append(ResourceStrings.LookupString(32894))
                    Case 10
                        strAppCode.Append(ResourceStrings.LookupString(32883))
                    Case 12
                        strAppCode.Append(ResourceStrings.LookupString(32880))
                    Case 13
                        strAppCode.Append(ResourceStrings.LookupString(32885))
                    Case 34
                        strAppCode.Append(ResourceStrings.LookupString(32842))
                    Case 39
                        strAppCode.Append(ResourceStrings.LookupString(32847))
                    Case 92
                        strAppCode.Append(ResourceStrings.LookupString(32844))
                    Case 123, 125
                        strAppCode.Append(ResourceStrings.LookupString(32833) & Right(ResourceStrings.LookupString(32838) & Hex(lngNumeric), 4))
                    Case Is < 32, Is > 127
                        strAppCode.Append(ResourceStrings.LookupString(32833) & Right(ResourceStrings.LookupString(32838) & Hex(lngNumeric), 4))
                    Case Else
                        strAppCode.Append(Chr(lngNumeric))
                End Select

            Next

            Return strAppCode.ToString()

        End Function

#End Region

        ''' <summary>
        ''' Clears the collected parser messages so the next parse starts with an empty trace.
        ''' </summary>
        Private Sub ResetTrace()
            mtraceStr = ""

        End Sub

        Private Sub UpdateActivationState()
        End Sub

#End Region

#Region "Funzioni"

        ''' <summary>
        ''' Appends a resource separator and the hdSerial value to code, trims the text and converts
        ''' it to bytes with Encoding.Default. Each byte is then written by WriteLine as a decimal
        ''' number on its own line; byte 65 is written as 65. The file opens on number 1 in Output
        ''' mode, replacing any existing file. hdSerial runs before FileOpen, so if it throws, no
        ''' file is touched.
        ''' </summary>
        Public Sub SaveSettingF(ByRef strFileName As String, ByRef code As String)

            Dim FileSave() As Byte
            Dim i As Short
            Dim sLastItem As Short

            FileSave = System.Text.Encoding.Default.GetBytes(Trim(code & ResourceStrings.LookupString(32857) & hdSerial()))

            'open the file
            FileOpen(1, strFileName, OpenMode.Output)

            sLastItem = UBound(FileSave)

            For i = 0 To sLastItem
                WriteLine(1, FileSave(i))
            Next

            FileClose(1)
        End Sub

        ''' <summary>
        ''' Builds the activation record as version, disk serial, formatted expiration date and
        ''' duration, joined by a resource separator. This is the field order that the four-part
        ''' branch of CheckActivationCode reads. The record is encoded with EncodeActivationCode and
        ''' stored together with the current time. Two dates are then read under the assembly name.
        ''' When the first equals the resource default date, both are written as Now under
        ''' appSetting.
        ''' </summary>
        Public Sub SalvaRegistroVersioneAttuale()
            Dim mstrValoreCodice As String
            Dim nstr As Object
            Dim bstr As String
            Dim astr As String
            Dim datNow As DateTime
            Dim datStored As DateTime
            Dim datLastStored As DateTime

            nstr = CType(hdSerial(), String)
            ' The expiration date is formatted with a resource pattern, and then one resource
            ' substring in the result is replaced by another before it enters the record.
            bstr = mdatExpirationDateReturnedActivation.ToString(ResourceStrings.LookupString(33719)).Replace(ResourceStrings.LookupString(33676), ResourceStrings.LookupString(33666))

            astr = mstrversion & ResourceStrings.LookupString(33723) & nstr & ResourceStrings.LookupString(33723) & bstr & ResourceStrings.LookupString(33723) & mshortDurata

            mstrValoreCodice = EncodeActivationCode(astr)

            'Scrive tutte le informazioni delle versioni
            SaveSetting(appSetting, ResourceStrings.LookupString(32863), ResourceStrings.LookupString(33664), mstrValoreCodice)
            SaveSetting(appSetting, ResourceStrings.LookupString(32863), ResourceStrings.LookupString(32851), CStr(Now))

            datNow = Now

            ' The default passed to GetSetting is the same resource string that the comparison
            ' below converts with CDate, so a missing setting compares equal and triggers the
            ' first-time write; CDate throws if a stored value is not a date.
            datStored = CDate(GetSetting(My.Application.Info.AssemblyName, ResourceStrings.LookupString(33721), ResourceStrings.LookupString(33715), ResourceStrings.LookupString(33708)))
            datLastStored = CDate(GetSetting(My.Application.Info.AssemblyName, ResourceStrings.LookupString(33721), ResourceStrings.LookupString(33688), ResourceStrings.LookupString(33708)))

            If Date.Compare(datStored, CDate(ResourceStrings.LookupString(33708))) = 0 Then

                SaveSetting(appSetting, ResourceStrings.LookupString(32863), ResourceStrings.LookupString(33715), CStr(datNow))
                SaveSetting(appSetting, ResourceStrings.LookupString(32863), ResourceStrings.LookupString(33688), CStr(datNow))

            End If

        End Sub

        ''' <summary>
        ''' Creates a COM object from a resource ProgID and passes Application.StartupPath through
        ''' two late-bound calls, named by resource strings, to obtain objDrive. When a boolean
        ''' property of objDrive is False, it throws instead of returning a value. Otherwise a
        ''' second property is read as an Integer and returned through Math.Abs, so
        ''' CheckActivationCode can compare it with the serial stored in the record.
        ''' </summary>
        Public Function hdSerial() As Integer

            Dim fso As Object
            Dim objDrive As Object
            Dim intserial As Integer

            fso = CreateObject(ResourceStrings.LookupString(33773), "")

            objDrive = CallByName(fso, ResourceStrings.LookupString(33738), CallType.Get, CallByName(fso, ResourceStrings.LookupString(33729), CallType.Get, System.Windows.Forms.Application.StartupPath))

            If CBool(CallByName(objDrive, ResourceStrings.LookupString(33756), CallType.Get)) Then
                intserial = CInt(CallByName(objDrive, ResourceStrings.LookupString(33748), CallType.Get))
            Else
                Throw New Exception(ResourceStrings.LookupString(33575))
            End If

            Return Math.Abs(intserial)

        End Function

#End Region

#Region "mstroduct info"

        ''' <summary>
        ''' Binds a WMI ManagementObject to a resource path, not to strPATH. It reads one property
        ''' as hex text and parses it with Convert.ToInt32 in base 16. "0000001A" gives 26, and
        ''' "FFFFFFFE" parses as -2, which Math.Abs turns into 2.
        ''' </summary>
        Public Function GetVolumeInformation(ByVal strPATH As Object) As Object

            Dim drv As System.Management.ManagementObject
            Dim serialHex As String
            Dim intSerial As Integer
            Dim strUname As String

            strUname = CStr(strPATH)

            drv = New System.Management.ManagementObject(ResourceStrings.LookupString(33591))

            drv.Get()

            serialHex = drv(ResourceStrings.LookupString(33559)).ToString()

            intSerial = Convert.ToInt32(serialHex, 16)

            GetVolumeInformation = Math.Abs(intSerial)

        End Function

#End Region

#Region "TrialVersion"

        ''' <summary>
        ''' Marks the object as a trial and refreshes CountDown from LicenseChecker.IsActivated
        ''' using the first two version parts. When upd is True, it also calls
        ''' ActivateBySoftPermanent with the soft key and KeyRegSoft_DTR, then shows a message box
        ''' that blocks until dismissed.
        ''' </summary>
        Public Sub VersioneTrial(Optional ByVal upd As Boolean = False)

            Dim localActivation As LicenseChecker
            Dim arr As Object
            Dim reg1 As Short
            Dim reg2 As Short

            localActivation = New LicenseChecker

            arr = Split(mstrversion, ResourceStrings.LookupString(33636))

            reg1 = CShort(arr(0))
            reg2 = CShort(arr(1))

            mintCountDown = localActivation.IsActivated(mstrkeysoft, mshortku, reg1, reg2)

            mblntrial = True

            If upd Then

                localActivation.ActivateBySoftPermanent(mstrkeysoft, KeyRegSoft_DTR)

                MsgBox(ResourceStrings.LookupString(33658), MsgBoxStyle.OkOnly)

            End If

        End Sub

#End Region

#Region "Gestione Update"

        ''' <summary>
        ''' Compares the server's version and build-date strings, each split on a resource
        ''' separator, with the four parts of mstrversion. All three strings need four parts that
        ''' CShort accepts. Both flags and the download URL are reset first, so each call replaces
        ''' the previous result.
        ''' </summary>
        Private Sub CheckUpdateAvailability(ByRef dataToParse As String, ByRef versionLiten As String, ByRef buildDateLiten As String, ByRef GoUrl As String)

            Dim arr2() As String
            Dim arrLitenVersion() As String
            Dim arrLitenExpDate() As String

            arr2 = Split(mstrversion, ResourceStrings.LookupString(34619))
            arrLitenVersion = Split(versionLiten, ResourceStrings.LookupString(34619))
            arrLitenExpDate = Split(buildDateLiten, ResourceStrings.LookupString(34619))

            mblnUserCanUpdate = False
            mblnUpdateAvailable = False
            mstrNewUpdateExeUrl = ""

            If mblnActivated Then

                mstrNewUpdateExeVersionForUser = buildDateLiten

                'Se è disponibile un aggiornamento
                If CShort(arrLitenVersion(0)) > CShort(arr2(0)) Then

                    mblnUpdateAvailable = True
                    mstrNewUpdateExeVersion = versionLiten

                ElseIf CShort(arrLitenVersion(1)) > CShort(arr2(1)) Then

                    mblnUpdateAvailable = True
                    mstrNewUpdateExeVersion = versionLiten

                ElseIf CShort(arrLitenVersion(2)) > CShort(arr2(2)) Then

                    mblnUpdateAvailable = True
                    mstrNewUpdateExeVersion = versionLiten

                ElseIf CShort(arrLitenVersion(3)) > CShort(arr2(3)) Then

                    mblnUpdateAvailable = True
                    mstrNewUpdateExeVersion = versionLiten
                    mblnUpdateMinor = True

                End If

                ' Verifica la data di scadenza

                If Not (CShort(arrLitenExpDate(0)) < CShort(arr2(0))) Then

                    mblnUserCanUpdate = True
                    mstrNewUpdateExeUrl = GoUrl

                ElseIf Not (CShort(arrLitenExpDate(1)) < CShort(arr2(1))) Then

                    mblnUserCanUpdate = True
                    mstrNewUpdateExeUrl = GoUrl

                ElseIf Not (CShort(arrLitenExpDate(2)) < CShort(arr2(2))) Then

                    mblnUserCanUpdate = True
                    mstrNewUpdateExeUrl = GoUrl

                ElseIf Not (CShort(arrLitenExpDate(3)) < CShort(arr2(3))) Then

                    mblnUserCanUpdate = True
                    mstrNewUpdateExeUrl = GoUrl

                End If

            Else

                ' When not activated, the download URL is always exposed while UserCanUpdate stays
                ' False; only the availability flags and the version text follow the same
                ' part-by-part test.
                mstrNewUpdateExeUrl = GoUrl
                mstrNewUpdateExeVersion = mstrversion
                mblnUserCanUpdate = False
                mblnUpdateAvailable = False

                If CShort(arrLitenVersion(0)) > CShort(arr2(0)) Then

                    mblnUpdateAvailable = True
                    mstrNewUpdateExeVersion = versionLiten

                ElseIf CShort(arrLitenVersion(1)) > CShort(arr2(1)) Then

                    mblnUpdateAvailable = True
                    mstrNewUpdateExeVersion = versionLiten

                ElseIf CShort(arrLitenVersion(2)) > CShort(arr2(2)) Then

                    mblnUpdateAvailable = True
                    mstrNewUpdateExeVersion = versionLiten

                ElseIf CShort(arrLitenVersion(3)) > CShort(arr2(3)) Then

                    mblnUpdateAvailable = True
                    mstrNewUpdateExeVersion = versionLiten
                    mblnUpdateMinor = True

                End If

            End If

        End Sub

#End Region

#Region "ActivationCode - checkCodeActivation started"

        ''' <summary>
        ''' Decides mblnActivated from the stored record, which has to pass four tests. It must
        ''' decode and split into a known layout, and a companion setting must be present and differ
        ''' from a resource value. Its serial must match hdSerial, and its version must not be older
        ''' in the first three parts. When any test fails, the countdown comes from LicenseChecker,
        ''' with exceptions turned into 0. Activated, DeActivate and CheckUpdates call this first.
        ''' </summary>
        Private Sub CheckActivationCode()

            Dim localstatus As Boolean
            Dim cpr As LicenseChecker
            Dim arrayValuesSplittedFromDigits As Object
            Dim reg1 As Short
            Dim reg2 As Short
            Dim jk As String
            Dim rankInfo As Object
            Dim intSerial As Integer
            Dim rstr As String
            Dim aa As String
            Dim strVersion As String
            Dim arrCode() As String
            Dim arrCurrent() As String

            localstatus = False

            cpr = New LicenseChecker

            arrayValuesSplittedFromDigits = Split(mstrversion, ResourceStrings.LookupString(34617))

            ' These need at least two numeric parts in mstrversion and are passed to IsActivated
            ' at the end when the record is rejected.
            reg1 = CShort(arrayValuesSplittedFromDigits(0))
            reg2 = CShort(arrayValuesSplittedFromDigits(1))

            jk = Trim(GetSetting(appSetting, ResourceStrings.LookupString(34621), ResourceStrings.LookupString(34609), ""))

            rankInfo = Split(DecodeActivationCode(jk), ResourceStrings.LookupString(34623))

            ' The part count picks the layout: one part is the code alone with serial 0, two parts
            ' add the serial, and four parts add an expiration date and a duration. Any other
            ' count leaves jk holding the raw stored text and intSerial 0, which then has to equal
            ' hdSerial to survive.
            If UBound(rankInfo) = 0 Then

                jk = CStr(rankInfo(0))
                intSerial = 0

            ElseIf UBound(rankInfo) = -1 Then

                jk = ""
                intSerial = 0

            ElseIf UBound(rankInfo) = 1 Then

                jk = CStr(rankInfo(0))
                intSerial = CInt(rankInfo(1))

            ElseIf UBound(rankInfo) = 3 Then

                Try
                    ' An expiration part that CDate cannot read falls back to Now rather than
                    ' failing the whole check; the duration uses Val, which gives 0 for text that
                    ' does not start with a number.
                    mdatExpirationDateReturnedActivation = CDate(rankInfo(2))
                Catch ex As Exception
                    mdatExpirationDateReturnedActivation = DateTime.Now
                End Try

                mshortDurata = CShort(Val(rankInfo(3)))

                jk = CStr(rankInfo(0))
                intSerial = CInt(rankInfo(1))

            End If

            rstr = GetSetting(appSetting, ResourceStrings.LookupString(34621), ResourceStrings.LookupString(34569), "")
            aa = ResourceStrings.LookupString(34572)

            ' An empty companion setting, or one equal to the resource marker, cancels the code
            ' even when the record itself is well formed.
            If Len(Trim(rstr)) = 0 Or StrComp(rstr, aa) = 0 Then
                jk = ""
            End If

            ' A record whose serial differs from that of the current volume is discarded; hdSerial
            ' is called outside any Try, so its exception reaches the caller.
            If hdSerial() <> intSerial Then
                jk = ""
            End If

            strVersion = mstrversion

            If Len(jk) = 0 Then

                localstatus = False

            Else

                arrCode = Split(jk, ResourceStrings.LookupString(34617))
                arrCurrent = Split(strVersion, ResourceStrings.LookupString(34617))

                ' Compares the first three parts in this chain of tests. Code 3.2.0 against
                ' version 3.2.0 passes every test and activates. Code 3.1.9 against version 3.2.0
                ' fails at part 1 because 1 is less than 2. jk needs at least three parts.
                If CShort(arrCode(0)) < CShort(arrCurrent(0)) Then
                    localstatus = False
                ElseIf CShort(arrCode(1)) < CShort(arrCurrent(1)) Then
                    localstatus = False
                ElseIf CShort(arrCode(2)) < CShort(arrCurrent(2)) Then
                    localstatus = False
                Else
                    localstatus = True
                End If

            End If

            mblnActivated = localstatus

            ' The countdown is refreshed here only when the record is rejected; the Activated
            ' getter calls IsActivated again either way.
            If Not mblnActivated Then

                Try
                    mintCountDown = cpr.IsActivated(mstrkeysoft, mshortku, reg1, reg2)
                Catch ex As Exception
                    mintCountDown = 0
                End Try

            End If

        End Sub

#End Region

#Region "CheckUpdates"

        ''' <summary>
        ''' Returns False at once, without contacting the server, unless the object is activated and
        ''' both email and activation code are non-blank. Otherwise it sends both, URL-encoded, to
        ''' the deactivation endpoint. It reads version, build date, expiration and duration from
        ''' the reply and clears the stored activation values on status 200 or 404. Only 200 returns
        ''' True.
        ''' </summary>
        Public Function DeActivate() As Boolean

            Dim params As String
            Dim statusCode As Short
            Dim resultText As String
            Dim webVersion As String
            Dim webBuildDate As String
            Dim strDetail As String
            Dim result As Boolean = False

            If Not mblnActivated Then
                Exit Function
            End If

            If Len(Trim(mstremail)) = 0 OrElse Len(Trim(mstrActivationCode)) = 0 Then
                Exit Function
            End If

            params = ResourceStrings.LookupString(34713) & UrlEncode(mstremail)
            params = params & ResourceStrings.LookupString(34688) & UrlEncode(mstrActivationCode)

            resultText = ""
            webVersion = ""
            webBuildDate = ""

            If Not SendHttpRequest(mstrWebDeactivateUrl, params, statusCode, resultText) Then
                Exit Function
            End If

            ' mdatExpirationForuser and mshortDurata are passed ByRef, so reply keys that are
            ' present overwrite the fields directly, while absent keys keep their earlier values.
            ParseActivationResponse(resultText, webVersion, webBuildDate, mdatExpirationForuser, mshortDurata)

            mstrWebVersion = webVersion
            mstrWebBuildDate = webBuildDate

            strDetail = ""

            Select Case statusCode

                Case 200

                    ClearActivationSettings()
                    strDetail = ResourceStrings.LookupString(34706)
                    result = True

                Case 400

                Case 403

                Case 404

                    ClearActivationSettings()

                Case 409

                Case 401, 402

            End Select

            ' The outcome goes to the activation form's label via MsgBoxOver. For 409 the label
            ' shows mstrStatusConflict, then a separator and an empty detail.
            MsgBoxOver(getActivationStatusDescription(statusCode) & ResourceStrings.LookupString(34811) & strDetail, MsgBoxStyle.OkOnly, My.Application.Info.Title)

            ' These three values are saved after every completed request, whatever the status, and
            ' CheckActivationCode then recomputes mblnActivated so that Activated reflects the
            ' settings as they stand after the call.
            SaveSetting(appSetting, ResourceStrings.LookupString(34796), ResourceStrings.LookupString(34809), mstremail)
            SaveSetting(appSetting, ResourceStrings.LookupString(34796), ResourceStrings.LookupString(34803), CStr(mintproductID))
            SaveSetting(appSetting, ResourceStrings.LookupString(34796), ResourceStrings.LookupString(34784), mstrActivationCode)

            CheckActivationCode()

            DeActivate = result

        End Function

        ''' <summary>
        ''' Refreshes activation first, then calls the update endpoint. When not activated it sends
        ''' just the product id; when activated it sends email, activation code and a fixed resource
        ''' suffix. A 200 reply feeds CheckUpdateAvailability, and a 404 while activated clears the
        ''' stored activation values. The return value is always 0, so callers read the results from
        ''' UpdateAvailable, UserCanUpdate and the related properties.
        ''' </summary>
        Public Function CheckUpdates() As Object

            Dim params As String
            Dim statusCode As Short
            Dim resultText As String
            Dim updStatus As String
            Dim updVersion As String
            Dim updBuildDate As String
            Dim updUrl As String

            CheckActivationCode()

            If Not mblnActivated Then
                params = ResourceStrings.LookupString(34761) & UrlEncode(CStr(mintproductID))
            Else
                params = ResourceStrings.LookupString(34756) & UrlEncode(mstremail)
                params = params & ResourceStrings.LookupString(34594) & UrlEncode(mstrActivationCode)
                params = params & ResourceStrings.LookupString(34781)
            End If

            resultText = ""
            updStatus = ""
            updVersion = ""
            updBuildDate = ""
            updUrl = ""

            If SendHttpRequest(mstrWebCheckNewUpdate, params, statusCode, resultText) Then

                ' Replies of 500 characters or more are not parsed, so the four update values stay
                ' as the empty strings set above when CheckUpdateAvailability runs.
                If Len(resultText) < 500 Then
                    ParseUpdateResponse(resultText, updStatus, updVersion, updBuildDate, updUrl)
                End If

                Select Case statusCode

                    Case 200

                        CheckUpdateAvailability(resultText, updVersion, updBuildDate, updUrl)

                    Case 400

                    Case 403

                    Case 404

                        If mblnActivated Then
                            ClearActivationSettings()
                        End If

                    Case 409

                    Case 401, 402

                End Select

            End If

            Return 0

        End Function

#End Region

        ''' <summary>
        ''' Names for the HTTP status codes this class branches on; the same numbers appear as
        ''' literals in getActivationStatusDescription, DeActivate and CheckUpdates.
        ''' </summary>
        Public Enum EActivationStatus As Integer
            BadRequest = 400
            Forbidden = 403
            NotFound = 404
            Conflict = 409
            Ok = 200
        End Enum

    End Class

End Namespace
