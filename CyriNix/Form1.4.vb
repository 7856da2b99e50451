Imports System.IO

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Lets SafeSetText call itself again through Control.Invoke, on the thread that owns the
    ''' control.
    ''' </summary>
    Private Delegate Sub UpdateControlTextDelegate(Ctrl As Control, value As String)

    Private Sub MQTTPublish(key As String, JSONString As String)
    End Sub

    ''' <summary>
    ''' Sets a control's text from any thread. If the call has to cross threads, it runs itself
    ''' again through Invoke on the control's own thread, where InvokeRequired is False, so the text
    ''' is set there. A Nothing control is ignored.
    ''' </summary>
    Private Sub SafeSetText(Ctrl As Control, value As String)
        If Ctrl Is Nothing Then Exit Sub
        If Ctrl.InvokeRequired Then
            Ctrl.Invoke(New UpdateControlTextDelegate(AddressOf SafeSetText), New Object() {Ctrl, value})
        Else
            Ctrl.Text = value
        End If
    End Sub

    Private Sub SafeSetChecked(chk As CheckBox, value As Boolean)
        If chk Is Nothing Then Exit Sub
        If chk.InvokeRequired Then
            ' Invoke blocks until the lambda has run on the thread that owns the check box.
            chk.Invoke(Sub() chk.Checked = value)
        Else
            chk.Checked = value
        End If
    End Sub

    Private Sub SafeLoadPicture(pic As PictureBox, urlOrPath As String)
        If pic Is Nothing Then Exit Sub
        If pic.InvokeRequired Then
            pic.Invoke(Sub() pic.Load(urlOrPath))
        Else
            ' A path or URL that cannot be loaded leaves the picture as it was.
            Try
                pic.Load(urlOrPath)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub SafeSetDate(cal As MonthCalendar, dt As Date)
        If cal Is Nothing Then Exit Sub
        If cal.InvokeRequired Then
            cal.Invoke(Sub() cal.SetDate(dt))
        Else
            cal.SetDate(dt)
        End If
    End Sub

    ''' <summary>
    ''' A DirectDBConnection value of exactly "True" sends the SQL over the connection that
    ''' Form1_Load opens. Any other value, or no entry, sends it to the web service with APIToken.
    ''' The statement is passed through CStr, so the caller may hand over any value that converts to
    ''' text.
    ''' </summary>
    Public Function ReturnRecords(SQLStatement As Object) As DataSet
        If GetRegistryKey("DirectDBConnection") = "True" Then
            Return TorteTra.RalmenoData.ReturnRecords(CStr(SQLStatement), SQLConnection, DBType)
        Else
            Return Me.GeneralServices.ReturnDataset(APIToken, CStr(SQLStatement))
        End If
    End Function

    Public Function ExecuteNonQuery(SQLStatement As Object) As Long
        If GetRegistryKey("DirectDBConnection") = "True" Then
            ' SQLCommand is a shared field, replaced on every call here and in ExecuteScalar.
            SQLCommand = TorteTra.RalmenoData.ReturnCommand(CStr(SQLStatement), SQLConnection, DBType)
            Return SQLCommand.ExecuteNonQuery()
        Else
            Return Me.GeneralServices.ExecuteNonQuery(APIToken, CStr(SQLStatement))
        End If
    End Function

    Public Function ExecuteScalar(SQLStatement As Object) As Long
        If GetRegistryKey("DirectDBConnection") = "True" Then
            SQLCommand = TorteTra.RalmenoData.ReturnCommand(CStr(SQLStatement), SQLConnection, DBType)
            ' The single value is converted with CLng, so it must convert to a Long or the call
            ' throws.
            Return CLng(SQLCommand.ExecuteScalar())
        Else
            Return Me.GeneralServices.ExecuteScalar(APIToken, CStr(SQLStatement))
        End If
    End Function

    ''' <summary>
    ''' Shows the server's message for MessageType, which is sent as the Type query value (callers
    ''' may pass a whole text such as "Compile Error: …"). The reply's JSON gives message and may
    ''' give Prompt, Height and width. Any failure, from network to a missing message, returns 0 and
    ''' shows nothing.
    ''' </summary>
    Public Function ShowMessageBox(MessageType As String, Optional Prompt As MsgBoxStyle = MsgBoxStyle.OkOnly) As MsgBoxResult
        Dim Result As MsgBoxResult
        Try
            ' Disposing the default instance means the next use of My.Forms.MessageBox builds a
            ' new form, so no button shown by an earlier call stays visible.
            My.Forms.MessageBox.Dispose()
        Catch ex As Exception
        End Try
        Try
            Dim request As System.Net.HttpWebRequest
            Dim response As System.Net.HttpWebResponse = Nothing
            ' Each "=" becomes "-", so "a=b" is sent as "a-b".
            Dim url As String = Me.GeneralServices.Url & "/MessageBox?Type=" & MessageType.Replace("=", "-")
            request = CType(System.Net.WebRequest.Create(url), System.Net.HttpWebRequest)
            request.UserAgent = "RalmenoAPI"
            request.KeepAlive = True
            ' Connecting and reading each get 10 seconds. A timeout throws and ends in the catch
            ' with a result of 0.
            request.Timeout = 10000
            request.ReadWriteTimeout = 10000
            request.Accept = "application/json"
            request.Method = "GET"
            request.ContentType = "text/html"
            ' Basic authentication: "user:password" as ASCII bytes, Base64-encoded.
            Dim credentials As String = APIUser & ":" & APIPassword
            Dim encoded As String = Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(credentials))
            request.Headers.Add("Authorization", "Basic " & encoded)
            response = CType(request.GetResponse(), System.Net.HttpWebResponse)
            Dim reader As New StreamReader(response.GetResponseStream())
            Dim json As String = reader.ReadToEnd()
            reader.Close()
            response.Close()
            ' A reply of exactly {"d":null} becomes an empty string, which deserializes to
            ' Nothing. HasMember then throws, so that reply shows no box and returns 0.
            Dim messageData As Object = Newtonsoft.Json.JsonConvert.DeserializeObject(Of System.Dynamic.ExpandoObject)(json.Replace("{""d"":null}", ""))
            ' Members are checked with HasMember before use, because reading a member an
            ' ExpandoObject lacks throws. A Prompt from the server replaces the caller's.
            If HasMember(messageData, "Prompt") AndAlso messageData.Prompt IsNot Nothing Then Prompt = CType(messageData.Prompt, MsgBoxStyle)
            ' Any other style sets no button flag.
            Select Case Prompt
                Case MsgBoxStyle.YesNo
                    My.Forms.MessageBox.ShowYesButton = True
                    My.Forms.MessageBox.ShowNoButton = True
                Case MsgBoxStyle.YesNoCancel
                    My.Forms.MessageBox.ShowYesButton = True
                    My.Forms.MessageBox.ShowNoButton = True
                    My.Forms.MessageBox.ShowCancelButton = True
                Case MsgBoxStyle.OkOnly
                    My.Forms.MessageBox.ShowOKButton = True
                Case MsgBoxStyle.OkCancel
                    My.Forms.MessageBox.ShowOKButton = True
                    My.Forms.MessageBox.ShowCancelButton = True
            End Select
            ' A message starting with "http" in any case is opened as a page. Other text is placed
            ' in the HTML as it is, so markup in it is rendered.
            If Mid(CStr(messageData.message.tolower), 1, 4) = "http" Then
                My.Forms.MessageBox.WebBrowser1.Navigate(New Uri(CStr(messageData.message)))
            Else
                My.Forms.MessageBox.WebBrowser1.DocumentText = CStr("<center>" & messageData.message & "</center>")
            End If
            ' Height and width default to 200 pixels each. The key names match in any case.
            If Not HasMember(messageData, "Height") OrElse messageData.Height Is Nothing Then
                My.Forms.MessageBox.Height = 200
            Else
                My.Forms.MessageBox.Height = CInt(messageData.Height)
            End If
            If Not HasMember(messageData, "width") OrElse messageData.width Is Nothing Then
                My.Forms.MessageBox.Width = 200
            Else
                My.Forms.MessageBox.Width = CInt(messageData.width)
            End If
            ' The DialogResult is cast by number. OK, Cancel, Yes and No have the same values in
            ' both enums.
            Result = CType(My.Forms.MessageBox.ShowDialog(), MsgBoxResult)
        Catch ex As Exception
            ' 0 is no MsgBoxResult member, so a caller can tell a failure from any button.
            Result = CType(0, MsgBoxResult)
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Casts to IDictionary(Of String, Object), which ExpandoObject implements, and compares keys
    ''' case-insensitively. Nothing or a non-dictionary throws.
    ''' </summary>
    Private Function HasMember(data As Object, name As String) As Boolean
        For Each k As String In CType(data, System.Collections.Generic.IDictionary(Of String, Object)).Keys
            If String.Equals(k, name, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Focuses the first editable field of the page. Candidates are TextBox, ComboBox, CheckBox and
    ''' RadioButton controls that are visible in the model and on screen and not read-only. The
    ''' lowest model tabIndex wins, then the highest on the form, then the leftmost. For example,
    ''' two tab 1 fields at (50,20) and (10,20) tie on Y, and (10,20) gets focus. Nothing is focused
    ''' if none qualify, or if every tabIndex is 999999 or more.
    ''' </summary>
    Public Sub SetFormFocus()
        Dim LowestTab As Integer = 999999
        Dim LowestY As Integer = 999999
        Dim LowestX As Integer = 999999
        Dim FocusName As String = ""
        Dim frm As SharedClass.Class1.Form = GetModelForm(SelectedForm)
        If frm IsNot Nothing Then
            For Each FormControl As SharedClass.Class1.FormControl In frm.formControls
                If (FormControl.Type = "TextBox" Or FormControl.Type = "ComboBox" Or FormControl.Type = "CheckBox" Or FormControl.Type = "RadioButton") And FormControl.visible And Not FormControl.readOnly Then
                    Dim ctl As Control = GetControl(FormControl.Name, Nothing)
                    If ctl IsNot Nothing Then
                        If ctl.Visible Then
                            ' Going through screen coordinates gives positions relative to this
                            ' form, so fields in different containers or tab pages compare fairly.
                            Dim pt As Point = Me.PointToClient(GetControl(FormControl.Name, Nothing).PointToScreen(Point.Empty))
                            If FormControl.tabIndex < LowestTab Then
                                LowestTab = FormControl.tabIndex
                                LowestX = pt.X
                                LowestY = pt.Y
                                FocusName = FormControl.Name
                            ElseIf FormControl.tabIndex = LowestTab Then
                                If pt.Y < LowestY Then
                                    LowestY = pt.Y
                                    LowestX = pt.X
                                    FocusName = FormControl.Name
                                ElseIf pt.Y = LowestY Then
                                    If pt.X < LowestX Then
                                        LowestX = pt.X
                                        FocusName = FormControl.Name
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            If FocusName > "" Then GetControl(FocusName, Nothing).Focus()
        End If
    End Sub

    ''' <summary>
    ''' The payload is decoded with Encoding.Default. Every control of the current page whose topic
    ''' &amp; "/" &amp; item equals the message topic is updated according to its type. The Safe
    ''' helpers move each update onto the control's thread when needed.
    ''' </summary>
    Private Sub MQTTClient_MqttMsgPublishReceived(sender As Object, e As uPLibrary.Networking.M2Mqtt.Messages.MqttMsgPublishEventArgs)
        Dim Message As String = System.Text.Encoding.Default.GetString(e.Message)


        Dim frm As SharedClass.Class1.Form
        frm = GetModelForm(SelectedForm)
        If frm IsNot Nothing Then
            For Each FormControl As SharedClass.Class1.FormControl In frm.formControls
                If FormControl.topic & "/" & FormControl.item = e.Topic Then
                    If FormControl.Type = "PictureBox" Then
                        Try
                            SafeLoadPicture(GetControlPictureBox(FormControl.Name, Nothing), Message)
                        Catch ex As Exception

                        End Try
                    ElseIf FormControl.Type = "CheckBox" Then
                        ' Only "1" or "true" in any case checks the box. Any other text, such as
                        ' "yes", unchecks it.
                        If Message = "1" Or Message.ToLower = "true" Then
                            SafeSetChecked(GetControlCheckBox(FormControl.Name, Nothing), True)
                        Else
                            SafeSetChecked(GetControlCheckBox(FormControl.Name, Nothing), False)
                        End If


                    ElseIf FormControl.Type = "MonthCalendar" Then
                        Dim dt As Date
                        ' A date that does not parse is ignored, and the calendar keeps its date.
                        If Date.TryParse(Message, dt) Then SafeSetDate(CType(GetControl(FormControl.Name, Nothing), MonthCalendar), dt)
                    Else
                        ' Any other type of control gets the raw payload as its text.
                        SafeSetText(GetControl(FormControl.Name, Nothing), Message)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' In design mode every command key is swallowed, so the page's controls never receive it.
    ''' Exactly Ctrl+V, Ctrl+C and Ctrl+P run paste, copy and properties, so Ctrl+Shift+V does
    ''' nothing. Outside design mode keys go the normal way.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean

        If Me.DesignModeToolStripMenuItem.Checked = True Then

            If keyData = (Keys.Control Or Keys.V) Then
                PasteToolStripMenuItem_Click(Me, EventArgs.Empty)
            End If

            If keyData = (Keys.Control Or Keys.C) Then
                CopyToolStripMenuItem_Click(Me, EventArgs.Empty)
            End If

            If keyData = (Keys.Control Or Keys.P) Then
                PropertiesToolStripMenuItem_Click(Me, EventArgs.Empty)

            End If

            Return (True)
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Function ValidateCertificate(sender As Object, certificate As System.Security.Cryptography.X509Certificates.X509Certificate,
                             chain As System.Security.Cryptography.X509Certificates.X509Chain,
                             sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        ' A certificate is accepted only when no SSL policy error is reported.
        Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
    End Function

    ''' <summary>
    ''' Searches INIRecords, the lines of oneapp.ini loaded in Form1_Load, for a key matched trimmed
    ''' and in any case. The value is the text after the first "=", not trimmed, so
    ''' "DirectDBConnection = True" gives " True", which is not "True". A matching line with no "=",
    ''' or INIRecords being Nothing, throws inside the Try and gives "".
    ''' </summary>
    Public Function GetRegistryKey(KeyName As String) As String
        Try
            For i As Integer = 0 To UBound(INIRecords)
                Dim Parts() As String = Split(INIRecords(i), "=", 2)
                If Parts(0).Trim.ToLower = KeyName.Trim.ToLower Then Return Parts(1)
            Next
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Changes memory only; SaveRegistry writes the file. The first matching line is rewritten with
    ''' KeyName as given, and a missing key is appended.
    ''' </summary>
    Public Sub SetRegistryKey(KeyName As String, KeyValue As String)
        For i As Integer = 0 To UBound(INIRecords)
            Dim Parts() As String = Split(INIRecords(i), "=")
            If Parts(0).Trim.ToLower = KeyName.Trim.ToLower Then
                INIRecords(i) = KeyName & "=" & KeyValue
                Exit Sub
            End If
        Next
        ' On an empty array UBound is -1, so this makes a one-element array holding the new line.
        ReDim Preserve INIRecords(UBound(INIRecords) + 1)
        INIRecords(UBound(INIRecords)) = KeyName & "=" & KeyValue
    End Sub

    ''' <summary>
    ''' Writes to oneapp.saving first and replaces oneapp.ini only after the writer has closed, so a
    ''' failure while writing leaves the old file in place. Blank entries are dropped. Nothing is
    ''' saved when no one has signed in.
    ''' </summary>
    Public Sub SaveRegistry()
        If LoggedInUserName = "" Then Exit Sub
        Dim Writer As StreamWriter
        Try
            ' Clears a leftover oneapp.saving. A missing file is ignored.
            Kill("c:\ralmeno\oneapp\" & LoggedInUserName & "\oneapp.saving")
        Catch ex As Exception
        End Try
        Writer = New StreamWriter("c:\ralmeno\oneapp\" & LoggedInUserName & "\oneapp.saving", False)
        For i As Integer = 0 To UBound(INIRecords)
            If INIRecords(i) > "" Then Writer.WriteLine(INIRecords(i))
        Next
        Writer.Close()
        Try
            ' Rename needs the target name free, so the old oneapp.ini is deleted first.
            Kill("c:\ralmeno\oneapp\" & LoggedInUserName & "\oneapp.ini")
        Catch ex As Exception
        End Try
        Try
            Rename("c:\ralmeno\oneapp\" & LoggedInUserName & "\oneapp.saving", "c:\ralmeno\oneapp\" & LoggedInUserName & "\oneapp.ini")
        Catch ex As Exception
        End Try
    End Sub

End Class
