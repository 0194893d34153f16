' Runs a modal dialog that collects a six-digit second-factor code in six single-character boxes
' and checks it against a web service. Construction starts a 30-second resend countdown and
' immediately requests a code through SendMFA, and the Resend button restarts both. Every request
' goes through ExecuteGetRequest, which turns any failure into a dictionary carrying Success False
' and a Message, so TryGetSuccessAndMessage reads service replies and local errors the same way. A
' successful verification saves the instance id, stops the timer and closes with DialogResult.OK,
' while a failure leaves the dialog open.
Imports System.Net
Imports System.Runtime.CompilerServices
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports Newtonsoft.Json

Public Class TwoFactorAuthentication

    ''' <summary>
    ''' Placeholders in order are team, user id, client id, MFA mode and code; the fixed host prefix
    ''' is swapped for ApiAddress when the URL is built.
    ''' </summary>
    Private Const VerificationUrlFormat As String = "https://api.evnolia.com/api/Verification-Code2-Fa?team={0}&UserId={1}&ClientId={2}&fa2mode={3}&verificationcode={4}&remember=false"

    Private ReadOnly _teamName As String
    Private ReadOnly _userId As String
    Private ReadOnly _username As String
    Private ReadOnly _clientId As String
    Private ReadOnly _password As String
    Private ReadOnly _MFAMode As String
    ''' <summary>
    ''' Read once when the form is created, sent as the X-Instance-ID header on every request, and
    ''' written back to the same setting after a successful verification.
    ''' </summary>
    Private ReadOnly _instanceId As String = frmOptions.GetValue("MFAID")

    Public Sub New(teamName As String, userId As String, username As String, clientId As String, MFAMode As String, password As String)
        InitializeComponent()
        Me.TopMost = True
        lblCheckMFAType.Text = $"Enter the 6-digit code sent to your {MFAMode}."
        _teamName = teamName
        _userId = userId
        _clientId = clientId
        _MFAMode = MFAMode
        _username = username
        _password = password

        ' The timer object already exists from its field initializer; the constructor only
        ' configures and starts it, then sends the first code synchronously, so any send error box
        ' appears before the dialog is shown.
        countdown = 30
        btnResendMFA.Enabled = False
        Label1.Text = $"Resend available in {countdown} seconds"
        countdownTimer.Interval = 1000
        AddHandler countdownTimer.Tick, AddressOf CheckEnableButton
        countdownTimer.Start()
        SendMFA()
    End Sub



    ''' <summary>
    ''' Set to Nothing by StopCountdown; ResetCountdown replaces it with a fresh instance because
    ''' the stopped one has been disposed.
    ''' </summary>
    Private countdownTimer As System.Windows.Forms.Timer = New System.Windows.Forms.Timer()
    Private countdown As Integer = 30



    ''' <summary>
    ''' Runs once per second. Counting down from 30, the thirtieth tick brings countdown to 0, which
    ''' stops the timer and enables Resend; ticks 1 to 29 only update the label.
    ''' </summary>
    Private Sub CheckEnableButton(sender As Object, e As EventArgs)
        ' A tick can still arrive while the form is being torn down, so the timer is stopped
        ' instead of updating controls.
        If Me.IsDisposed OrElse Me.Disposing Then
            StopCountdown()
            Return
        End If

        countdown -= 1
        If countdown > 0 Then
            Label1.Text = $"Resend available in {countdown} seconds"
        Else
            StopCountdown()
            btnResendMFA.Enabled = True
            Label1.Text = "Resend available"
        End If
    End Sub

    ''' <summary>
    ''' Once the field is Nothing, later calls return at once, so the tick handler, FormClosed, a
    ''' successful verify and ResetCountdown can each call it in any order.
    ''' </summary>
    Private Sub StopCountdown()
        Dim timer As System.Windows.Forms.Timer = countdownTimer
        If timer Is Nothing Then
            Return
        End If

        ' Errors while stopping or disposing are ignored so that the field is still cleared below.
        Try
            timer.Stop()
            RemoveHandler timer.Tick, AddressOf CheckEnableButton
            timer.Dispose()
        Catch
        End Try

        countdownTimer = Nothing
    End Sub

    ''' <summary>
    ''' The old timer is stopped and replaced by a new one with the same one-second interval and
    ''' handler, restarting the count at 30.
    ''' </summary>
    Private Sub ResetCountdown()
        countdown = 30
        btnResendMFA.Enabled = False
        Label1.Text = $"Resend available in {countdown} seconds"
        StopCountdown()
        countdownTimer = New System.Windows.Forms.Timer()
        countdownTimer.Interval = 1000
        AddHandler countdownTimer.Tick, AddressOf CheckEnableButton
        countdownTimer.Start()
    End Sub

    Private Sub TwoFactorAuthentication_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        StopCountdown()
    End Sub


    ''' <summary>
    ''' TextChanged has no Handles clause, so this loop is its only wiring for the six boxes.
    ''' </summary>
    Private Sub TwoFactorAuthentication_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim boxes = New RichTextBox() {rtbOne, rtbTwo, rtbThree, rtbFour, rtbFive, rtbSix}

        For Each tb In boxes
            AddHandler tb.KeyDown, AddressOf TextBox_KeyDown
            AddHandler tb.TextChanged, AddressOf TextBox_TextChanged
        Next
    End Sub

    ''' <summary>
    ''' Clipboard access requires a single-threaded apartment, so the read runs on a dedicated STA
    ''' thread and Join blocks the caller until it finishes. A clipboard error or non-text content
    ''' yields an empty string, which the paste check then rejects by length.
    ''' </summary>
    Private Function GetClipboardTextSTA() As String
        Dim clipboardText As String = String.Empty
        Dim clipboardThread = New Thread(Sub()
                                             Try
                                                 If Clipboard.ContainsText() Then
                                                     clipboardText = Clipboard.GetText()
                                                 End If
                                             Catch
                                                 clipboardText = String.Empty
                                             End Try
                                         End Sub)

        clipboardThread.SetApartmentState(ApartmentState.STA)
        clipboardThread.Start()
        clipboardThread.Join()
        Return clipboardText
    End Function


    Private Sub TextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles rtbOne.KeyDown, rtbFour.KeyDown, rtbFive.KeyDown, rtbSix.KeyDown, rtbThree.KeyDown, rtbTwo.KeyDown
        Dim tb = DirectCast(sender, RichTextBox)
        Dim boxes = GetMfaTextBoxes()
        Dim index = Array.IndexOf(boxes, tb)

        If e.Control AndAlso e.KeyCode = Keys.V Then
            HandlePaste(boxes, e)
        End If

        If e.KeyCode = Keys.Back Then
            HandleBackspace(boxes, tb, index)
        End If
    End Sub

    Private Function GetMfaTextBoxes() As RichTextBox()
        ' Boxes are in left-to-right screen order. Focus moves by position in this array.
        Return New RichTextBox() {rtbOne, rtbTwo, rtbThree, rtbFour, rtbFive, rtbSix}
    End Function

    Private Sub HandlePaste(boxes As RichTextBox(), e As KeyEventArgs)
        Dim clipboardText = GetClipboardTextSTA()
        ' Only exactly six digits are taken: 123456 fills one digit per box, while 12345 or 12 345
        ' falls through to the normal paste into the focused box. Suppressing the key press stops
        ' that normal paste once the boxes are filled.
        If clipboardText.Length = boxes.Length AndAlso clipboardText.All(AddressOf Char.IsDigit) Then
            For i = 0 To boxes.Length - 1
                ' Each assignment raises TextChanged, which pushes focus forward box by box; the
                ' Focus call after the loop then settles on the sixth box.
                boxes(i).Text = clipboardText(i)
            Next
            boxes.Last().Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub HandleBackspace(boxes As RichTextBox(), tb As RichTextBox, index As Integer)
        ' KeyDown fires before the character is removed, so Backspace in a box that still holds a
        ' digit deletes it and stays put; only a second Backspace in the now empty box moves back.
        ' The first box has no predecessor.
        If tb.Text.Length = 0 AndAlso index > 0 Then
            boxes(index - 1).Focus()
        End If
    End Sub

    Private Sub TextBox_TextChanged(sender As Object, e As EventArgs)
        Dim tb = DirectCast(sender, RichTextBox)
        Dim boxes = GetMfaTextBoxes()
        Dim index As Integer = Array.IndexOf(boxes, tb)

        ' A box reaching exactly one character advances focus; index 5 is the last box, so it
        ' keeps focus. Clearing a box to length 0 does not move focus.
        If tb.Text.Length = 1 AndAlso index < 5 Then
            boxes(index + 1).Focus()
        End If
    End Sub


    Private Sub btnVerifyMFA_Click(sender As Object, e As EventArgs) Handles btnVerifyMFA.Click
        Dim fullCode As String = GetMFACode()
        Dim verificationUrl As String = BuildVerificationUrl(fullCode)

        Dim result As Dictionary(Of String, Object) = ExecuteGetRequest(verificationUrl)

        Dim success As Boolean
        Dim message As String
        TryGetSuccessAndMessage(result, success, message)

        ' A reply without a Success key counts as failure because TryGetSuccessAndMessage starts
        ' from False. On failure an empty message shows nothing, and the boxes keep their contents
        ' for another try.
        If success Then
            frmOptions.SetValue("MFAID", _instanceId)
            StopCountdown()
            SetDialogResultAndClose(DialogResult.OK)
        Else
            If Not String.IsNullOrWhiteSpace(message) Then
                MessageBox.Show(message, "2FA Verification", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    Private Function GetMFACode() As String
        ' Joined in screen order; an empty box contributes nothing, so a partly filled form yields
        ' a shorter string.
        Return rtbOne.Text & rtbTwo.Text & rtbThree.Text & rtbFour.Text & rtbFive.Text & rtbSix.Text
    End Function

    Private Function BuildVerificationUrl(code As String) As String
        ' The host is substituted before Format runs, so only the fixed host prefix of the
        ' template changes and the parameters are filled afterwards.
        Return String.Format(VerificationUrlFormat.Replace("https://api.evnolia.com", ApiAddress()), _teamName, _userId, _clientId, _MFAMode, code)
    End Function

    ''' <summary>
    ''' The sign-in service: TWO_FACTOR_API_URL when set (e.g. a stand-in on this machine), else https://api.evnolia.com.
    ''' </summary>
    Private Shared Function ApiAddress() As String
        ' TrimEnd drops trailing slashes, so appending a path starting with /api never produces a
        ' double slash.
        Return If(Environment.GetEnvironmentVariable("TWO_FACTOR_API_URL"), "https://api.evnolia.com").TrimEnd("/"c)
    End Function

    Private Sub SetDialogResultAndClose(result As DialogResult)
        Me.DialogResult = result
        Me.Close()
    End Sub

    Private Sub btnResendMFA_Click(sender As Object, e As EventArgs) Handles btnResendMFA.Click
        ' The countdown restarts before the request, so Resend stays disabled for 30 seconds
        ' whether or not the send succeeds.
        ResetCountdown()
        SendMFA()
        MessageBox.Show("Code sent!")
    End Sub


    ''' <summary>
    ''' Returns parsed JSON on HTTP 200 and an ErrorResult otherwise. Error statuses such as 4xx or
    ''' 5xx surface as a WebException from GetResponse rather than through the status check, which
    ''' only catches other non-200 results such as 204.
    ''' </summary>
    Private Function ExecuteGetRequest(url As String) As Dictionary(Of String, Object)
        Try
            Dim request As HttpWebRequest = CreateGetRequest(url)
            Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
                If response.StatusCode <> HttpStatusCode.OK Then
                    Return ErrorResult($"HTTP {CInt(response.StatusCode)} {response.StatusDescription}")
                End If

                Dim rawJson As String = ReadStream(response.GetResponseStream())
                Return ParseJson(rawJson)
            End Using
        Catch ex As WebException
            Return ErrorResult(BuildWebExceptionMessage(ex))
        Catch ex As Exception
            Return ErrorResult(ex.Message)
        End Try
    End Function

    Private Function CreateGetRequest(url As String) As HttpWebRequest
        Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        request.Method = "GET"
        request.UserAgent = "ShipBridge"
        ' Both the wait for a response and each stream read are capped at 30 seconds; requests run
        ' on the UI thread, so the dialog can freeze for up to that long.
        request.Timeout = 30000
        request.ReadWriteTimeout = 30000
        request.Headers("X-Instance-ID") = _instanceId
        Return request
    End Function

    Private Function ReadStream(stream As System.IO.Stream) As String
        ' A null stream reads as empty, which ParseJson then reports as Empty response body.
        If stream Is Nothing Then
            Return String.Empty
        End If

        Using reader As StreamReader = New StreamReader(stream)
            Return reader.ReadToEnd()
        End Using
    End Function

    Private Function ParseJson(raw As String) As Dictionary(Of String, Object)
        If String.IsNullOrWhiteSpace(raw) Then
            Return ErrorResult("Empty response body.")
        End If

        Try
            Dim obj As Dictionary(Of String, Object) = JsonConvert.DeserializeObject(Of Dictionary(Of String, Object))(raw)

            ' A JSON null and an empty object are both treated as errors, so callers never receive
            ' an empty dictionary from here.
            If obj Is Nothing OrElse obj.Count = 0 Then
                Return ErrorResult("Empty or invalid JSON response.")
            End If

            Return obj
        Catch ex As Exception
            Return ErrorResult($"Failed to parse JSON: {ex.Message}")
        End Try
    End Function


    ''' <summary>
    ''' Uses the same Success and Message keys that TryGetSuccessAndMessage reads, so local failures
    ''' display like service replies.
    ''' </summary>
    Private Function ErrorResult(message As String) As Dictionary(Of String, Object)
        Dim result = New Dictionary(Of String, Object)()
        result.Add("Success", False)
        result.Add("Message", message)
        Return result
    End Function

    ''' <summary>
    ''' Timeouts and connection failures carry no response and return the exception text alone. With
    ''' a response, the server's body replaces the exception text after the HTTP status and
    ''' description; an error while reading the body is ignored and falls back to the exception
    ''' text.
    ''' </summary>
    Private Function BuildWebExceptionMessage(wex As WebException) As String
        Dim defaultMessage As String = wex.Message
        Dim httpResponse As HttpWebResponse = TryCast(wex.Response, HttpWebResponse)

        If httpResponse Is Nothing Then
            Return defaultMessage
        End If

        Dim body As String = String.Empty

        Try
            body = ReadStream(httpResponse.GetResponseStream())
        Catch
        End Try

        If String.IsNullOrWhiteSpace(body) Then
            Return $"HTTP {CInt(httpResponse.StatusCode)} {httpResponse.StatusDescription}. {defaultMessage}"
        Else
            Return $"HTTP {CInt(httpResponse.StatusCode)} {httpResponse.StatusDescription}. {body}"
        End If
    End Function

    ''' <summary>
    ''' The success reply itself is not shown; only a failure, or a reply without Success true,
    ''' raises an error box, with a default text when no message came back.
    ''' </summary>
    Public Sub SendMFA()
        Dim url As String = $"{ApiAddress()}/api/send-2fa?team={_teamName}&clientId={_clientId}&userId={_userId}"

        Dim result As Dictionary(Of String, Object) = ExecuteGetRequest(url)

        Dim success As Boolean
        Dim message As String
        If Not TryGetSuccessAndMessage(result, success, message) OrElse Not success Then
            MessageBox.Show(If(String.IsNullOrWhiteSpace(message), "2FA verification failed.", message),
                        "Error",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Returns False only for a null or empty dictionary; otherwise it returns True even if either
    ''' key is missing, leaving success False and message empty.
    ''' </summary>
    Private Function TryGetSuccessAndMessage(jsonResult As Dictionary(Of String, Object), ByRef success As Boolean, ByRef message As String) As Boolean
        success = False
        message = String.Empty

        If jsonResult Is Nothing OrElse jsonResult.Count = 0 Then
            Return False
        End If

        Dim successValue As Object = Nothing
        If jsonResult.TryGetValue("Success", successValue) Then
            success = Convert.ToBoolean(successValue)
        End If

        Dim messageValue As Object = Nothing
        If jsonResult.TryGetValue("Message", messageValue) Then
            message = Convert.ToString(messageValue)
        End If

        Return True
    End Function

End Class
