Imports TORMERIX
Imports System.Text

Namespace Global.RenbeRel

    ' The members of Class_WPActivation that its callers use and its file (011) lacks.
    Partial Public Class Class_WPActivation

        ' Sets the licence client going for a product: its server address (each program's
        ' ClassRegistrazione.URLPATH), language, the user stored by a past activation and its window.
        Public Sub Init(ByRef productID As String, ByRef language As String, ByRef url As String)

            ' CInt needs a numeric productID and throws on any other text; the ByRef parameters
            ' are only read, never written back.
            mintproductID = CInt(productID)
            mstrLanguage = language

            mstrPingUrl = url
            mstrUrl = url & "/activation"
            mstrWebDeactivateUrl = url & "/deactivation"
            mstrWebCheckNewUpdate = url & "/update"

            ' The stored settings are keyed by the running assembly's name, so each program that
            ' calls Init reads only the user it saved itself.
            appSetting = My.Application.Info.AssemblyName

            ' GetSetting returns the "" default when nothing has been saved, so a first run starts
            ' with an empty e-mail, activation code and name.
            mstremail = GetSetting(appSetting, ResourceStrings.LookupString(33837), ResourceStrings.LookupString(33828), "")
            mstrActivationCode = GetSetting(appSetting, ResourceStrings.LookupString(33837), ResourceStrings.LookupString(33825), "")
            mstrName = GetSetting(appSetting, ResourceStrings.LookupString(33837), ResourceStrings.LookupString(33854), "")

            ' The status names are kept as the enum member names, for example EActivationStatus.Ok
            ' becomes "Ok".
            mstrStatusOk = EActivationStatus.Ok.ToString()
            mstrStatusBadRequest = EActivationStatus.BadRequest.ToString()
            mstrStatusForbidden = EActivationStatus.Forbidden.ToString()
            mstrStatusNotFound = EActivationStatus.NotFound.ToString()
            mstrStatusConflict = EActivationStatus.Conflict.ToString()

            ' ActivationAssembly reads the code box of this window, so Init has to run before any
            ' activation is attempted.
            mFrmActivation = New ActivationForm

        End Sub

        ' CheckUpdate 1 when the licence is activated, else 0; CheckCor whether the user may update,
        ' CheckTrial whether the program runs as trial.
        Public Sub CheckUpdateUserCor(ByVal product As String, ByRef CheckUpdate As Short, ByRef CheckCor As Boolean, ByRef CheckTrial As Boolean)

            ' The Boolean becomes 1 or 0 because the caller's flag is a Short.
            CheckUpdate = If(Activated, 1, 0)
            CheckCor = mblnUserCanUpdate
            CheckTrial = mblntrial

        End Sub

        ' Sends the user's e-mail and the code typed in the activation window to the server; the
        ' server's answer goes to the window's message.
        Public Sub ActivationAssembly()

            Dim params As String
            Dim statusCode As Short
            Dim resultText As String = ""

            ' The typed code replaces any code loaded by Init, and Trim drops spaces pasted around
            ' it.
            mstrActivationCode = Trim(mFrmActivation.ActivationCodeTextBox.Text)

            ' The request body joins two looked-up prefixes with the URL-encoded e-mail and code,
            ' so characters such as "&" or spaces in them cannot break the field layout.
            params = ResourceStrings.LookupString(34713) & UrlEncode(mstremail)
            params = params & ResourceStrings.LookupString(34688) & UrlEncode(mstrActivationCode)

            ' When the request itself fails, the method leaves with no message and no saved state.
            If Not SendHttpRequest(mstrUrl, params, statusCode, resultText) Then
                Exit Sub
            End If

            ' Only an Ok answer is parsed and saved as the current version; every other status
            ' skips both and goes straight to the message.
            If statusCode = EActivationStatus.Ok Then
                ParseActivationResponse(resultText, mstrWebVersion, mstrWebBuildDate, mdatExpirationForuser, mshortDurata)
                SalvaRegistroVersioneAttuale()
            End If

            ' The message box is shown for every status that reaches here, Ok included.
            MsgBoxOver(getActivationStatusDescription(statusCode), MsgBoxStyle.OkOnly, My.Application.Info.Title)

        End Sub

        ' The reset button of the activation window: clears the stored activation.
        Public Sub settingDelete()

            ClearActivationSettings()

        End Sub

        ' The update server's answer: {"status": ..., "version": ..., "builddate": ..., "url": ...}.
        Private Sub ParseUpdateResponse(ByRef dataToParse As String, ByRef updStatus As String, ByRef updVersion As String, ByRef updBuildDate As String, ByRef updUrl As String)

            ' TryCast yields Nothing when the top-level JSON value is not an object (an array or a
            ' bare string), and the early exit then leaves every ByRef output as the caller passed
            ' it.
            Dim values As Hashtable = TryCast(ParseJson(dataToParse), Hashtable)

            If values Is Nothing Then
                Exit Sub
            End If

            ' A key missing from the answer reads as Nothing from the Hashtable, so only the
            ' fields that are present get a value.
            updStatus = CStr(values("status"))
            updVersion = CStr(values("version"))
            updBuildDate = CStr(values("builddate"))
            updUrl = CStr(values("url"))

        End Sub

        Private Function ParseJson(ByRef content As String) As Object

            ' The index is 1-based to match Mid and Len, which the parse functions use throughout.
            Dim index As Integer = 1

            ResetTrace()

            Return ParseValue(content, index)

        End Function

        ''' <summary>
        ''' On entry index points at the "{"; on exit it points just past the matching "}", or past
        ''' the end of the text if the object is never closed.
        ''' </summary>
        Private Function ParseObject(ByRef content As String, ByRef index As Integer) As Hashtable

            Dim result As New Hashtable
            Dim key As String

            ' Steps over the opening brace.
            index = index + 1

            ' The loop also stops at the end of the text, so an unterminated object returns the
            ' pairs read so far instead of failing.
            Do While index > 0 And index <= Len(content)

                SkipWhitespace(content, index)

                ' An empty object "{}" ends here with no keys.
                If Mid(content, index, 1) = "}" Then
                    index = index + 1
                    Exit Do
                End If

                ' ParseKey and ParseValue each move index past what they read; a repeated key
                ' keeps its last value, because the assignment by key overwrites the earlier one.
                key = ParseKey(content, index)
                result(key) = ParseValue(content, index)

                SkipWhitespace(content, index)

                ' A missing comma is not rejected: the next pass simply tries to read another key
                ' at the current position.
                If Mid(content, index, 1) = "," Then
                    index = index + 1
                End If

            Loop

            Return result

        End Function

        ''' <summary>
        ''' Works like ParseObject, but the values go into a 1-based Collection in the order they
        ''' appear.
        ''' </summary>
        Private Function ParseArray(ByRef content As String, ByRef index As Integer) As Collection

            Dim result As New Collection

            index = index + 1

            Do While index > 0 And index <= Len(content)

                SkipWhitespace(content, index)

                If Mid(content, index, 1) = "]" Then
                    index = index + 1
                    Exit Do
                End If

                result.Add(ParseValue(content, index))

                SkipWhitespace(content, index)

                If Mid(content, index, 1) = "," Then
                    index = index + 1
                End If

            Loop

            Return result

        End Function

        ''' <summary>
        ''' Builds the text by appending each element's ToJson text; only value is used to produce
        ''' the result.
        ''' </summary>
        Private Function ArrayToJson(ByRef value As Object, ByVal dimension As Integer, ByVal prefix As String, ByRef upper As String) As String

            Dim builder As New StringBuilder
            Dim item As Object

            builder.Append("[")

            For Each item In value
                ' A length above 1 means something follows the "[", so the comma goes before every
                ' item but the first; for example, 1 and 2 give "[1,2]".
                If builder.Length > 1 Then
                    builder.Append(",")
                End If
                builder.Append(ToJson(item))
            Next

            builder.Append("]")

            Return builder.ToString

        End Function

    End Class

End Namespace
