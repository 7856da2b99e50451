' Connects an in-memory form model (forms holding controls, and controls holding columns) with the
' live WinForms controls, and calls a remote HTTP API for data, charts and general methods. Model
' lookups match names case-insensitively, take the first hit, and read or write properties by name
' through late-bound CallByName. Control lookups use the model's "inControl" property, read from
' SelectedForm, to walk up to two container levels on LastActiveForm or a given form. Every API
' call joins GeneralServices.Url with a path, sends Basic credentials built from APIUser and
' APIPassword, and uses ten-second timeouts.
Imports Keyoti.RapidSpell
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32
Imports System.IO
Imports System.Net
Imports System.Text
Imports SharedClass
Imports System.Windows.Forms.VisualStyles
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports Guna.UI2.WinForms
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography

Imports System.IO.Compression
Imports System.Security.Principal
Imports Newtonsoft.Json
Imports System.Net.Mail
Imports SearchControl
Imports Microsoft.Web.WebView2.Core
Imports System.Threading
Imports System.Dynamic
Imports System.Data.OleDb
Imports Newtonsoft.Json.Linq
Imports System.Data.SqlClient
Imports Microsoft.Web.WebView2.WinForms

Partial Public Class Form1

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Scans the model's forms in order and returns the first whose name matches
    ''' case-insensitively, or Nothing when none does.
    ''' </summary>
    Public Function GetModelForm(FormName As String) As Class1.Form
        Dim fForm As Class1.Form
        For Each fForm In Forms.forms
            If fForm.name.ToLower = FormName.ToLower Then
                Return fForm
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Assumes FormName names a form in the model. A direct control-name match wins over a column
    ''' match, because the second scan runs only after the first has found nothing.
    ''' </summary>
    Public Function GetModelControl(FormName As String, ControlName As String) As Class1.FormControl
        Dim fForm As Class1.Form = GetModelForm(FormName)
        Dim fControl As Class1.FormControl
        For Each fControl In fForm.formControls
            If fControl.Name.ToLower = ControlName.ToLower Then
                Return fControl
            End If
        Next
        ' When a column name matches, the owning control is returned, not the column.
        For Each fControl In fForm.formControls
            For Each fColumn In fControl.controlColumns
                If fColumn.Name.ToLower = ControlName.ToLower Then
                    Return fControl
                End If
            Next
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the first column with a matching name across all controls of the form, in control
    ''' order, or Nothing.
    ''' </summary>
    Public Function GetModelColumn(formname As String, ColumnName As String) As Class1.controlColumns
        Dim fform As Class1.Form = GetModelForm(formname)
        For Each fControl In fform.formControls
            For Each fColumn In fControl.controlColumns
                If fColumn.Name.ToLower = ColumnName.ToLower Then
                    Return fColumn
                End If
            Next
        Next
        Return Nothing
    End Function
#Region "Get controls on containers"

    ''' <summary>
    ''' Resolves a control that may sit inside containers. Example: if the model says txtCity is
    ''' inControl pnlAddress and pnlAddress is inControl tabMain, the result is
    ''' form.Controls("tabMain").Controls("pnlAddress").Controls("txtCity"). The model is read from
    ''' SelectedForm, while controls are searched on SelForm, or on LastActiveForm when SelForm is
    ''' Nothing.
    ''' </summary>
    Public Function GetControl(ControlName As String, Optional SelForm As Form = Nothing) As Control
        Dim fForm As Form = LastActiveForm
        If SelForm IsNot Nothing Then fForm = SelForm
        Dim cControl As Control = Nothing
        Try
            ' pControlName is the direct container of the control; an empty result means the
            ' control sits straight on the form.
            Dim pControlName As String = GetModel(SelectedForm, ControlName, "inControl")
            If pControlName > "" Then
                ' A non-empty grandparent means the container is itself nested, so the grandparent
                ' is looked up on the form first and the container inside it.
                If GetModel(SelectedForm, pControlName, "inControl") > "" Then
                    Dim wControl As Control = fForm.Controls(GetModel(SelectedForm, pControlName, "inControl"))
                    If wControl Is Nothing Then
                        ' When the grandparent is not on the form, cControl stays Nothing and the
                        ' lookup falls back to the form's top-level controls.
                        Exit Try
                    End If
                    cControl = wControl.Controls(pControlName)
                Else
                    cControl = fForm.Controls(GetModel(SelectedForm, ControlName, "inControl"))
                End If

            End If
        Catch ex As Exception

        End Try
        ' Any failure in the container walk was swallowed above, so this step always runs. A
        ' missing name yields Nothing from the ControlCollection string indexer rather than an
        ' error.
        If cControl Is Nothing Then
            Return fForm.Controls(ControlName)
        Else
            Return cControl.Controls(ControlName)
        End If
    End Function

    ''' <summary>
    ''' Same container walk as GetControl, with the result returned as a CheckBox.
    ''' </summary>
    Public Function GetControlCheckBox(ControlName As String, Optional SelForm As Form = Nothing) As CheckBox
        Dim fForm As Form = LastActiveForm
        If SelForm IsNot Nothing Then fForm = SelForm
        Dim cControl As Control = Nothing
        Try
            Dim pControlName As String = GetModel(SelectedForm, ControlName, "inControl")
            If pControlName > "" Then
                If GetModel(SelectedForm, pControlName, "inControl") > "" Then
                    Dim wControl As Control = fForm.Controls(GetModel(SelectedForm, pControlName, "inControl"))
                    If wControl Is Nothing Then
                        Exit Try
                    End If
                    cControl = wControl.Controls(pControlName)
                Else
                    cControl = fForm.Controls(GetModel(SelectedForm, ControlName, "inControl"))
                End If

            End If
        Catch ex As Exception

        End Try
        If cControl Is Nothing Then
            Return fForm.Controls(ControlName)
        Else
            Return cControl.Controls(ControlName)
        End If
    End Function

    ''' <summary>
    ''' Same container walk as GetControl, with the result returned as a Guna2ToggleSwitch.
    ''' </summary>
    Public Function GetControlToggleSwitch(ControlName As String, Optional SelForm As Form = Nothing) As Guna2ToggleSwitch
        Dim fForm As Form = LastActiveForm
        If SelForm IsNot Nothing Then fForm = SelForm
        Dim cControl As Control = Nothing
        Try
            Dim pControlName As String = GetModel(SelectedForm, ControlName, "inControl")
            If pControlName > "" Then
                If GetModel(SelectedForm, pControlName, "inControl") > "" Then
                    Dim wControl As Control = fForm.Controls(GetModel(SelectedForm, pControlName, "inControl"))
                    If wControl Is Nothing Then
                        Exit Try
                    End If
                    cControl = wControl.Controls(pControlName)
                Else
                    cControl = fForm.Controls(GetModel(SelectedForm, ControlName, "inControl"))
                End If

            End If
        Catch ex As Exception

        End Try
        If cControl Is Nothing Then
            Return fForm.Controls(ControlName)
        Else
            Return cControl.Controls(ControlName)
        End If
    End Function
    ''' <summary>
    ''' Same container walk as GetControl, with the result returned as a MonthCalendar.
    ''' </summary>
    Public Function GetControlMonthCalendar(ControlName As String, Optional SelForm As Form = Nothing) As MonthCalendar
        Dim fForm As Form = LastActiveForm
        If SelForm IsNot Nothing Then fForm = SelForm
        Dim cControl As Control = Nothing
        Try
            Dim pControlName As String = GetModel(SelectedForm, ControlName, "inControl")
            If pControlName > "" Then
                If GetModel(SelectedForm, pControlName, "inControl") > "" Then
                    Dim wControl As Control = fForm.Controls(GetModel(SelectedForm, pControlName, "inControl"))
                    If wControl Is Nothing Then
                        Exit Try
                    End If
                    cControl = wControl.Controls(pControlName)
                Else
                    cControl = fForm.Controls(GetModel(SelectedForm, ControlName, "inControl"))
                End If

            End If
        Catch ex As Exception

        End Try
        If cControl Is Nothing Then
            Return fForm.Controls(ControlName)
        Else
            Return cControl.Controls(ControlName)
        End If
    End Function
    ''' <summary>
    ''' Same container walk as GetControl, with the result returned as a PictureBox.
    ''' </summary>
    Public Function GetControlPictureBox(ControlName As String, Optional SelForm As Form = Nothing) As PictureBox
        Dim fForm As Form = LastActiveForm
        If SelForm IsNot Nothing Then fForm = SelForm
        Dim cControl As Control = Nothing
        Try
            Dim pControlName As String = GetModel(SelectedForm, ControlName, "inControl")
            If pControlName > "" Then
                If GetModel(SelectedForm, pControlName, "inControl") > "" Then
                    Dim wControl As Control = fForm.Controls(GetModel(SelectedForm, pControlName, "inControl"))
                    If wControl Is Nothing Then
                        Exit Try
                    End If
                    cControl = wControl.Controls(pControlName)
                Else
                    cControl = fForm.Controls(GetModel(SelectedForm, ControlName, "inControl"))
                End If

            End If
        Catch ex As Exception

        End Try
        If cControl Is Nothing Then
            Return fForm.Controls(ControlName)
        Else
            Return cControl.Controls(ControlName)
        End If
    End Function

    ''' <summary>
    ''' Returns a property of a named control or column as a string, or "" when the form is unknown,
    ''' ControlName is Nothing, or nothing matches. Within each control, its columns are checked
    ''' before its own name, so a column can shadow a later control with the same name.
    ''' </summary>
    Function GetModel(FormName As String, ControlName As String, ControlProperty As String) As String
        Dim fForm As Class1.Form = GetModelForm(FormName)
        If fForm Is Nothing Then
            Return ""
        Else
            For Each fControl In fForm.formControls
                ' A Nothing name can match nothing, so every control is skipped and the method
                ' ends with "".
                If ControlName Is Nothing Then
                    Continue For
                End If

                ' Check columns inside the control
                For Each c In fControl.controlColumns
                    ' Columns with no name are skipped so that ToLower is not called on Nothing.
                    ' An error from reading the column property is not caught here and reaches the
                    ' caller.
                    If c.Name IsNot Nothing AndAlso c.Name.ToLower = ControlName.ToLower Then
                        Return CallByName(c, ControlProperty, CallType.Get)
                    End If
                Next

                ' Check if the control name matches
                If fControl.Name.ToLower = ControlName.ToLower Then
                    Try
                        ' A property name the control lacks makes CallByName throw; that is turned
                        ' into "" here.
                        Return CallByName(fControl, ControlProperty, CallType.Get)
                    Catch ex As Exception
                        Return ""
                    End Try
                End If
            Next
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Form-level counterpart: reads the named property from the form model itself.
    ''' </summary>
    Function GetModel(FormName As String, ControlProperty As String) As String
        Dim fForm As Class1.Form = GetModelForm(FormName)
        If fForm Is Nothing Then
            Return ""
        Else
            Return CallByName(fForm, ControlProperty, CallType.Get)
        End If
        Return ""

    End Function
#End Region
#Region "Set controls on containers"
    ''' <summary>
    ''' Writes a property on a named column or control and returns True once the name is found,
    ''' whether or not the value changed. A value is written only when it differs from the current
    ''' one. Each real change also sets the form's updateDate to Now and appends a
    ''' "Name.Property=Value" line to a changelog file.
    ''' </summary>
    Public Function UpdateModel(FormName As String, ControlName As String, ControlProperty As String, ControlValue As String) As Boolean
        Dim fForm As Class1.Form = GetModelForm(FormName)
        If fForm Is Nothing Then
            Return False
        Else
            Dim fControl As Class1.FormControl
            For Each fControl In fForm.formControls
                For Each fColumn In fControl.controlColumns
                    If fColumn.Name.ToLower = ControlName.ToLower Then
                        ' The empty Then branch means an unchanged value causes no write, no
                        ' timestamp and no log line.
                        If CallByName(fColumn, ControlProperty, CallType.Get) = ControlValue Then
                        Else
                            CallByName(fColumn, ControlProperty, CallType.Set, ControlValue)
                            CallByName(fForm, "updateDate", CallType.Set, Now)
                            My.Computer.FileSystem.WriteAllText("c:\ralmeno\oneapp\changelog.txt", ControlName & "." & ControlProperty & "=" & ControlValue & vbCrLf, True)
                        End If
                        Return True
                    End If
                Next
                If fControl.Name.ToLower = ControlName.ToLower Then
                    ' Location arrives as "X,Y". For example, "120,45" sets X to "120" and Y to
                    ' "45". This path neither compares values nor stamps updateDate or logs.
                    If ControlProperty = "Location" Then
                        ' A value with no comma leaves LocationI with one element, so reading
                        ' LocationI(1) throws.
                        Dim LocationI = ControlValue.Split(",")
                        CallByName(fControl, "X", CallType.Set, LocationI(0))
                        CallByName(fControl, "Y", CallType.Set, LocationI(1))
                    Else
                        If CallByName(fControl, ControlProperty, CallType.Get) = ControlValue Then
                        Else
                            CallByName(fControl, ControlProperty, CallType.Set, ControlValue)
                            CallByName(fForm, "updateDate", CallType.Set, Now)
                            My.Computer.FileSystem.WriteAllText("c:\ralmeno\oneapp\changelog.txt", ControlName & "." & ControlProperty & "=" & ControlValue & vbCrLf, True)
                        End If
                    End If
                    Return True
                End If
            Next

        End If
        Return False

    End Function
    ''' <summary>
    ''' Form-level write with the same compare, stamp and log steps as the control version. It
    ''' returns False on every path.
    ''' </summary>
    Public Function UpdateModel(FormName As String, ControlProperty As String, ControlValue As String) As Boolean
        Dim fForm As Class1.Form = GetModelForm(FormName)
        If fForm Is Nothing Then Return False
        If CallByName(fForm, ControlProperty, CallType.Get) = ControlValue Then
        Else
            CallByName(fForm, ControlProperty, CallType.Set, ControlValue)
            CallByName(fForm, "updateDate", CallType.Set, Now)
            My.Computer.FileSystem.WriteAllText("c:\ralmeno\oneapp\changelog.txt", FormName & "." & ControlProperty & "=" & ControlValue & vbCrLf, True)
        End If
        Return False
    End Function

#End Region


    ''' <summary>
    ''' Fetches a list of records from the API as ExpandoObject items. Any failure, such as a
    ''' network error, an HTTP error status or unparseable JSON, returns Nothing instead of
    ''' throwing.
    ''' </summary>
    Function GetRalmenoObject(DataModel As String, Filter As String)
        Try
            Dim aResponse As HttpWebResponse = Nothing
            ' Filter is appended as the raw query string, so the caller must build and encode it.
            Dim aURL As String = GeneralServices.Url & "/" & DataModel & "?" & Filter
            Dim aRequest As HttpWebRequest = WebRequest.Create(aURL)
            aRequest.UserAgent = "RalmenoAPI"
            aRequest.KeepAlive = True
            aRequest.Timeout = 10000
            aRequest.ReadWriteTimeout = 10000
            aRequest.Accept = "application/json"
            aRequest.Method = "GET"
            aRequest.ContentType = "text/html"
            ' Basic authentication: "user:password" is ASCII-encoded and then Base64-encoded into
            ' the Authorization header.
            Dim credentials As String = APIUser & ":" & APIPassword
            Dim credentialBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(credentials)
            Dim encodedCredentials As String = Convert.ToBase64String(credentialBytes)
            aRequest.Headers.Add("Authorization", "Basic " & encodedCredentials)

            aResponse = aRequest.GetResponse

            Dim aReader As New StreamReader(aResponse.GetResponseStream())
            Dim ApiResponse As String = aReader.ReadToEnd

            ' The literal {"d":null} is removed before parsing, so only a JSON array body can
            ' become the List of ExpandoObject.
            Return JsonConvert.DeserializeObject(Of List(Of ExpandoObject))(ApiResponse.Replace("{""d"":null}", ""))
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Turns a list data source into a SQL query. Text without a "." is returned unchanged.
    ''' Otherwise the text is read as comma-separated Table.Column names with an optional "(filter)"
    ''' tail, and the table is taken from the text before the first ".".
    ''' </summary>
    Public Function BuildSQLFromListDataSource(DataSource As String, Optional SearchText As String = "") As String
        Dim Sql As String = ""
        If InStr(DataSource, ".") = 0 Then
            Return DataSource
        Else
            'pull out filter
            Dim Filter As String = ""
            ' Everything from the first "(" onward, parentheses included, becomes the filter.
            ' Example: "Customer.Name,Customer.City (Active=1)" gives the filter "(Active=1)" and
            ' the columns "Customer.Name,Customer.City".
            If InStr(DataSource, "(") > 0 Then
                Filter = Microsoft.VisualBasic.Strings.Mid(DataSource, InStr(DataSource, "("))
                DataSource = Microsoft.VisualBasic.Strings.Mid(DataSource, 1, InStr(DataSource, "(") - 1).Trim
            End If
            Dim myParams() As String = DataSource.Split(",")
            ' Rows are always limited to the current CompanyNbr. For the example, this step gives
            ' "SELECT Customer.Name,Customer.City FROM Customer WHERE CompanyNbr = n", and the
            ' filter adds " AND ((Active=1))".
            Sql = "SELECT " & DataSource & " FROM " & Microsoft.VisualBasic.Strings.Mid(DataSource, 1, InStr(DataSource, ".") - 1) & " WHERE CompanyNbr = " & CompanyNbr
            If Filter > "" Then
                Sql &= " AND (" & Filter & ")"
            End If
            If SearchText > "" Then
                Sql &= " AND ("
                For x = 0 To UBound(myParams)
                    If x > 0 Then
                        Sql &= " OR "
                    End If
                    ' Each listed column is OR-matched against the search text, with single quotes
                    ' doubled. Example: "O'Neil" gives "Customer.Name LIKE '%O''Neil%' OR
                    ' Customer.City LIKE '%O''Neil%'".
                    Sql &= myParams(x) & " LIKE '%" & SearchText.Replace("'", "''") & "%'"
                Next
                Sql &= ")"
            End If


            ' Results are sorted by the first listed column, for example Customer.Name.
            Sql &= " ORDER BY " & myParams(0)
            Console.WriteLine(Sql)
            Return Sql
        End If

    End Function
    ''' <summary>
    ''' Maps a JSON token to a JSON type name, and returns "missing" for Nothing so that an absent
    ''' property can be told apart from an explicit null.
    ''' </summary>
    Public Function GetJsonType(token As JToken) As String
        If token Is Nothing Then Return "missing"

        Select Case token.Type
            Case JTokenType.Null : Return "null"
            Case JTokenType.String : Return "string"
            ' Integers and floats both map to "number", which JSON does not tell apart.
            Case JTokenType.Integer, JTokenType.Float : Return "number"
            Case JTokenType.Boolean : Return "boolean"
            Case JTokenType.Array : Return "array"
            Case JTokenType.Object : Return "object"
            Case JTokenType.Undefined : Return "undefined"
            ' Any other token kind, such as a date, returns its enum name unchanged.
            Case Else : Return token.Type.ToString()
        End Select
    End Function
    ''' <summary>
    ''' Runs a new search on the named search list.
    ''' </summary>
    Public Sub SearchButton_Click(SearchListName As String)
        Dim SearchList As SearchList = GetControl(SearchListName)
        If SearchList Is Nothing Then
            ShowMessageBox("Could not find search list " & SearchListName, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The search starts again from page 1, so results are not shown from a page left over from
        ' an earlier search.
        SearchList.PageNumber = 1
        SearchList.PopulateList()
    End Sub
    ''' <summary>
    ''' Expects JSON shaped as
    ''' {"dataset":[{"Label":..,"fillColor":..,"datapoint":[{"Text":..,"Value":..}]}]}. Unlike
    ''' GetRalmenoObject, request and parse errors propagate to the caller.
    ''' </summary>
    Public Sub PopulateChart(ChartControl As String, Param As String)
        Dim aResponse As HttpWebResponse = Nothing
        ' The chart id is the control's "chart" property in the model. Param is appended as the
        ' raw query string.
        Dim aURL As String = GeneralServices.Url & "/Charts?Chart=" & GetModel(SelectedForm, ChartControl, "chart") & "&" & Param
        Dim aRequest As HttpWebRequest = WebRequest.Create(aURL)
        aRequest.UserAgent = "RalmenoAPI"
        aRequest.KeepAlive = True
        aRequest.Timeout = 10000
        aRequest.ReadWriteTimeout = 10000
        aRequest.Accept = "application/json"
        aRequest.Method = "GET"
        aRequest.ContentType = "text/html"
        Dim credentials As String = APIUser & ":" & APIPassword
        Dim credentialBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(credentials)
        Dim encodedCredentials As String = Convert.ToBase64String(credentialBytes)
        aRequest.Headers.Add("Authorization", "Basic " & encodedCredentials)

        aResponse = aRequest.GetResponse

        Dim aReader As New StreamReader(aResponse.GetResponseStream())
        Dim ApiResponse As String = aReader.ReadToEnd
        Dim obj As Object

        ' The parsed result is reached through late binding, so the names dataset, Label,
        ' fillColor, datapoint, Text and Value must appear in the JSON as written.
        obj = JsonConvert.DeserializeObject(Of ExpandoObject)(ApiResponse.Replace("{""d"":null}", ""))

        ' The control found by name must be a Chart.UserControl1; the conversion fails for any
        ' other control type.
        Dim chartControl1 As Chart.UserControl1 = GetControl(ChartControl)
        Dim Chart1 As Guna.Charts.WinForms.GunaChart = chartControl1.GunaChart1
        Chart1.Datasets.Clear()

        Dim paletteIndex As Integer = -1
        ' The axis maximum is the largest value of all datasets. Starting at 1 keeps it at least 1
        ' when every value is zero or negative.
        Dim maxdp As Double = 1
        ' Each dataset in the response becomes one bar dataset, so the existing datasets were
        ' cleared above.
        For Each chartDataset In obj.dataset
            Dim GunaBarDataset = New Guna.Charts.WinForms.GunaBarDataset()
            ' A dataset without fillColor takes the next of eight fixed palette colors in order. A
            ' ninth or later such dataset matches no Case, so no fill color is added for it.
            If chartDataset.fillColor Is Nothing Then
                paletteIndex += 1
                Select Case paletteIndex
                    Case 0
                        GunaBarDataset.FillColors.Add(ColorTranslator.FromHtml("#5E94FF"))
                    Case 1
                        GunaBarDataset.FillColors.Add(ColorTranslator.FromHtml("#12DA03"))
                    Case 2
                        GunaBarDataset.FillColors.Add(ColorTranslator.FromHtml("#F1F827"))
                    Case 3
                        GunaBarDataset.FillColors.Add(ColorTranslator.FromHtml("#EA3862"))
                    Case 4
                        GunaBarDataset.FillColors.Add(ColorTranslator.FromHtml("#9F05F8"))
                    Case 5
                        GunaBarDataset.FillColors.Add(ColorTranslator.FromHtml("#ADADAE"))
                    Case 6
                        GunaBarDataset.FillColors.Add(ColorTranslator.FromHtml("#FD8423"))
                    Case 7
                        GunaBarDataset.FillColors.Add(ColorTranslator.FromHtml("#0314AF"))
                End Select
            End If
            GunaBarDataset.Label = chartDataset.Label
            GunaBarDataset.YFormat = "{0:N0}"
            For Each datapoint In chartDataset.datapoint
                GunaBarDataset.DataPoints.Add(datapoint.Text, datapoint.Value)
                ' maxdp runs across all datasets. Example: values 3 and 7 in the first dataset and
                ' 5 in the second give a final maximum of 7, and if every value is zero or
                ' negative it stays 1.
                If datapoint.value > maxdp Then
                    maxdp = datapoint.value
                End If
            Next
            ' The maximum is set after each dataset, so the value left at the end covers every
            ' dataset.
            Chart1.YAxes.Ticks.Maximum = maxdp
            Chart1.YAxes.Ticks.HasMaximum = True
            Chart1.Datasets.Add(GunaBarDataset)
        Next
        Chart1.Update()
    End Sub

    ''' <summary>
    ''' Calls any API method and returns the raw response body. Errors are not caught, so a network
    ''' error or an HTTP error status reaches the caller as an exception.
    ''' </summary>
    Function CallAPIMethod(Method As String, QueryString As String, PostData As String) As String
        Dim aResponse As HttpWebResponse = Nothing
        Dim aURL As String = GeneralServices.Url & "/" & Method & "?" & QueryString
        Dim aRequest As HttpWebRequest = WebRequest.Create(aURL)
        aRequest.UserAgent = "RalmenoAPI"
        aRequest.KeepAlive = True
        aRequest.Timeout = 10000
        aRequest.ReadWriteTimeout = 10000
        aRequest.Accept = "application/json"
        aRequest.ContentType = "text/html"
        Dim credentials As String = APIUser & ":" & APIPassword
        Dim credentialBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(credentials)
        Dim encodedCredentials As String = Convert.ToBase64String(credentialBytes)
        aRequest.Headers.Add("Authorization", "Basic " & encodedCredentials)
        ' Method is set before GetRequestStream because HttpWebRequest refuses a request body on
        ' GET. A non-empty PostData selects POST and is written as the body, and the stream is
        ' closed before the response is requested.
        If PostData > "" Then
            aRequest.Method = "POST"
            Dim reqstr As StreamWriter = New StreamWriter(aRequest.GetRequestStream)
            reqstr.Write(PostData)
            reqstr.Close()
        Else
            aRequest.Method = "GET"
        End If
        ' The response is read only after the body, if any, has been fully written and closed.
        aResponse = aRequest.GetResponse

        Dim aReader As New StreamReader(aResponse.GetResponseStream())
        Return aReader.ReadToEnd
    End Function
End Class
