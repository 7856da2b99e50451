' Pushes on-screen values back to the server for one data model and clears bound controls on the
' selected model form. UpdateRalmenoObject GETs the record as JSON, copies each bound control's
' value into the deserialized object, mirrors those values onto same-named controls on every open
' form, POSTs the object back, then refills the screen by the returned ID. Both methods walk the
' controls of the form returned by GetModelForm(SelectedForm), matching each control's model name
' case-insensitively against the given DataModel.
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Resets each bound control to an empty state according to its Type. An empty DataModel clears
    ''' every bound control; otherwise only controls whose model matches ignoring case are cleared.
    ''' </summary>
    Sub ClearScreen(Optional DataModel As String = "")
        Dim F = GetModelForm(SelectedForm)
        For Each FCon In F.formControls
            ' In Visual Basic a Nothing string compares equal to "", so controls with no model at
            ' all are skipped here too.
            If FCon.dataModel = "" Then Continue For


            If FCon.dataModel.ToLower = DataModel.ToLower Or DataModel = "" Then
                If FCon.Type = "PictureBox" Then
                    GetControlPictureBox(FCon.Name).Image = Nothing
                ElseIf FCon.Type = "CheckBox" Then
                    GetControlCheckBox(FCon.Name).Checked = False
                ElseIf FCon.Type = "MonthCalendar" Then
                    ' A calendar cannot be blank, so it is reset to today instead.
                    GetControlMonthCalendar(FCon.Name).SetDate(Now)
                ElseIf FCon.Type = "DataGridView" Then
                    Dim Dgv As DataGridView = GetControl(FCon.Name)
                    Dgv.Rows.Clear()
                ElseIf FCon.Type = "ListView" Then
                    Dim Lv As ListView = GetControl(FCon.Name)
                    Lv.Items.Clear()
                ElseIf FCon.Type = "FlowlayoutPanel" Then
                Else
                    ' Any unlisted type, such as a TextBox or Label, is cleared through its Text.
                    GetControl(FCon.Name).Text = ""
                End If
            End If
        Next


    End Sub
    ''' <summary>
    ''' Returns the record's ID on success, or an error or not-found message otherwise, so callers
    ''' get a string either way.
    ''' </summary>
    Function UpdateRalmenoObject(DataModel As String, ID As String) As String
        Dim Url As String
        ' With no ID the new-record endpoint is read: model "Customer" and ID "" give Url &
        ' "/NewCustomer", while ID "42" gives Url & "/Customer?ID=42".
        If ID = "" Then
            Url = GeneralServices.Url & "/New" & DataModel
        Else
            Url = GeneralServices.Url & "/" & DataModel & "?ID=" & ID
        End If
        Dim oWebRequest As HttpWebRequest = WebRequest.Create(Url)
        Dim oHttpWebResponse As HttpWebResponse = Nothing
        oWebRequest.UserAgent = "RalmenoAPI"
        oWebRequest.KeepAlive = True
        oWebRequest.Timeout = 10000
        oWebRequest.ReadWriteTimeout = 10000
        oWebRequest.Accept = "application/json"
        oWebRequest.Method = "GET"
        oWebRequest.ContentType = "text/html"
        ' Basic authentication is the Base64 of "user:password"; the same header value is sent
        ' again with the POST below.
        Dim _auth As String = APIUser & ":" & APIPassword
        Dim _enc As String = Convert.ToBase64String(Encoding.ASCII.GetBytes(_auth))
        oWebRequest.Headers.Add("Authorization", "Basic " & _enc)

        Dim ResponseString As String
        ' GetResponse throws on a non-success status and nothing here catches it, so the exception
        ' reaches the caller.
        oHttpWebResponse = oWebRequest.GetResponse()
        Dim sr As New StreamReader(oHttpWebResponse.GetResponseStream())
        ResponseString = sr.ReadToEnd()
        sr.Close()
        oHttpWebResponse.Close()

        ' The literal {"d":null} wrapper is removed before the body is read as a list of dynamic
        ' records; only the first element is edited below.
        Dim Value As Object = JsonConvert.DeserializeObject(Of List(Of Dynamic.ExpandoObject))(ResponseString.Replace("{""d"":null}", ""))
        ' Nothing is posted when the record was not found.
        If Value.Count = 0 Then
            Return DataModel & " with ID " & ID & " not found to update"
        End If

        Dim F = GetModelForm(SelectedForm)
        For Each FCon In F.formControls
            ' Controls with no model are skipped, and null column names become "" so the ToLower
            ' comparisons below do not throw.
            If IsNothing(FCon.dataModel) Then Continue For
            If IsNothing(FCon.dataColumn) Then FCon.dataColumn = ""

            If FCon.dataModel.ToLower = DataModel.ToLower Then
                Select Case FCon.Type
                    Case "ListView"
                        ' The record property named by listDataModel holds a collection. Row N of
                        ' the ListView is written into element N, and subitem i goes into the
                        ' dataColumn of the i-th control column, so column order must match
                        ' subitem order.
                        Dim FModel = CallByName(Value(0), FCon.listDataModel, CallType.Get)
                        Dim Lv As ListView = GetControl(FCon.Name)
                        For Each itm As ListViewItem In Lv.Items
                            Dim i As Integer = -1
                            For Each col In FCon.controlColumns
                                i = i + 1
                                CallByName(FModel(itm.Index), col.dataColumn, CallType.Set, itm.SubItems(i).Text)
                            Next
                        Next
                    Case Else
                End Select

            End If

            ' The > "" test means the column name is non-empty.
            If FCon.dataModel.ToLower = DataModel.ToLower And FCon.dataColumn > "" Then
                Dim FModel = Value(0)
                ' A dotted column addresses one nested level: "Address.City" sets FModel to
                ' Value(0).Address and FieldName to "City". A name with two or more dots is not
                ' split and is used whole.
                Dim ByDot = FCon.dataColumn.Split(".")
                Dim FieldName As String = FCon.dataColumn
                If UBound(ByDot) = 1 Then
                    FModel = CallByName(Value(0), ByDot(0), CallType.Get)
                    FieldName = ByDot(1)
                End If
                Select Case FCon.Type
                    Case "DateTimePicker"
                        'Find the time part for this control
                        Dim SDate As String = Now.ToString
                        ' A date picker and a time picker can share one column. SDate starts at
                        ' now; a "Time" picker supplies the time part and any other picker the
                        ' date part, so both end up merged into one value.
                        For Each cntTime In F.formControls
                            If cntTime.Type = "DateTimePicker" Then
                                If IsNothing(cntTime.dataModel) Or IsNothing(cntTime.dataColumn) Then
                                Else
                                    If cntTime.dataModel.ToLower = FCon.dataModel.ToLower And cntTime.dataColumn.ToLower = FCon.dataColumn.ToLower Then
                                        If cntTime.format = "Time" Then
                                            SDate = CDate(SDate).ToShortDateString & " " & CDate(GetControl(cntTime.Name).Text).ToShortTimeString
                                        Else
                                            SDate = CDate(GetControl(cntTime.Name).Text).ToShortDateString & " " & CDate(SDate).ToShortTimeString
                                        End If

                                    End If
                                End If
                            End If
                        Next
                        ' Every picker bound to this model and column gets the merged value, and
                        ' the record field stores it as a date string.
                        For Each cntDate In F.formControls
                            If IsNothing(cntDate.dataModel) Or IsNothing(cntDate.dataColumn) Then
                            Else
                                If FCon.dataModel.ToLower = cntDate.dataModel.ToLower And FCon.dataColumn.ToLower = cntDate.dataColumn.ToLower Then
                                    Dim DP As DateTimePicker = GetControl(cntDate.Name)
                                    DP.Value = CDate(SDate)
                                    CallByName(FModel, FieldName, CallType.Set, CDate(SDate).ToString)
                                    ' Copies the value to the same-named control on every open
                                    ' form.
                                    For Each Frm As Form In My.Application.OpenForms
                                        If Not GetControl(FCon.Name, Frm) Is Nothing Then
                                            DP = GetControl(FCon.Name, Frm)
                                            DP.Value = CDate(SDate)
                                        End If
                                    Next
                                End If
                            End If
                        Next

                    Case "MonthCalendar"
                        ' Stores a Date value, unlike the text-based cases that store strings.
                        CallByName(FModel, FieldName, CallType.Set, GetControlMonthCalendar(FCon.Name).SelectionStart.Date)
                        For Each Frm As Form In My.Application.OpenForms
                            If Not GetControl(FCon.Name, Frm) Is Nothing Then GetControlMonthCalendar(FCon.Name, Frm).SelectionStart = GetControlMonthCalendar(FCon.Name).SelectionStart
                        Next
                    Case "CheckBox"
                        CallByName(FModel, FieldName, CallType.Set, GetControlCheckBox(FCon.Name).Checked.ToString)
                        For Each Frm As Form In My.Application.OpenForms
                            If Not GetControl(FCon.Name, Frm) Is Nothing Then GetControlCheckBox(FCon.Name, Frm).Checked = GetControlCheckBox(FCon.Name).Checked
                        Next
                    Case "ToggleSwitch"
                        CallByName(FModel, FieldName, CallType.Set, GetControlToggleSwitch(FCon.Name).Checked.ToString)
                        For Each Frm As Form In My.Application.OpenForms
                            If Not GetControl(FCon.Name, Frm) Is Nothing Then GetControlToggleSwitch(FCon.Name, Frm).Checked = GetControlToggleSwitch(FCon.Name).Checked
                        Next
                    Case "DataGridView"
                        'Nothing to do
                    Case "Label"
                        ' If the current field is Boolean, the label's visibility is stored;
                        ' otherwise its text is stored.
                        Dim Prop = CallByName(FModel, FieldName, CallType.Get)
                        If TypeOf Prop Is Boolean Then
                            CallByName(FModel, FieldName, CallType.Set, GetControl(FCon.Name).Visible)
                        Else
                            CallByName(FModel, FieldName, CallType.Set, GetControl(FCon.Name).Text)
                        End If
                    Case "PictureBox"

                    Case Else
                        Console.WriteLine(FCon.Name & "=" & GetControl(FCon.Name).Text)
                        ' Stored as text whatever the field's original type, then the text is
                        ' copied to same-named controls on other open forms.
                        CallByName(FModel, FieldName, CallType.Set, GetControl(FCon.Name).Text)
                        For Each Frm As Form In My.Application.OpenForms
                            If Not GetControl(FCon.Name, Frm) Is Nothing Then GetControl(FCon.Name, Frm).Text = GetControl(FCon.Name).Text
                        Next
                End Select
            End If
        Next

        ' The whole list is serialized, not just the edited first element.
        Dim RalmenoObjectJson As String = JsonConvert.SerializeObject(Value)
        oHttpWebResponse = Nothing

        ' The POST goes to the plain model URL with no ID; the ID travels inside the JSON body.
        Url = GeneralServices.Url & "/" & DataModel

        oWebRequest = WebRequest.Create(Url)
        oWebRequest.UserAgent = "RalmenoAPI"
        oWebRequest.KeepAlive = True
        oWebRequest.Timeout = 10000
        oWebRequest.ReadWriteTimeout = 10000
        oWebRequest.Accept = "application/json"
        oWebRequest.Method = "POST"
        ' The length is counted in UTF-8 bytes to match the StreamWriter, whose default encoding
        ' is UTF-8 without a byte-order mark.
        oWebRequest.ContentLength = Encoding.UTF8.GetByteCount(RalmenoObjectJson)
        oWebRequest.ContentType = "text/html"

        oWebRequest.Headers.Add("Authorization", "Basic " & _enc)

        Dim oStreamWriter As New StreamWriter(oWebRequest.GetRequestStream())
        oStreamWriter.Write(RalmenoObjectJson)
        oStreamWriter.Close()
        oHttpWebResponse = oWebRequest.GetResponse()
        sr = New StreamReader(oHttpWebResponse.GetResponseStream())
        ResponseString = sr.ReadToEnd()
        sr.Close()
        oHttpWebResponse.Close()

        ' The POST reply is a single object rather than a list. It carries success, Results and
        ' message.
        Value = JsonConvert.DeserializeObject(Of Dynamic.ExpandoObject)(ResponseString.Replace("{""d"":null}", ""))
        ' On success the screen is reloaded with the filter "ID=" plus the returned ID, so new
        ' records show their assigned ID.
        If Value.success = 1 Then
            FillScreen(DataModel, "ID=" & Value.Results(0))
            Return Value.Results(0)
        Else
            ' On failure the server's message is shown and also returned.
            ShowMessageBox(Value.message)
            Return Value.message
        End If
    End Function

End Class
