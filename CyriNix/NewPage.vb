' Dialog for adding a page to the designer. On load it fills the application list from the REST
' service. On save it checks the inputs and removes the selected model form's controls from Form1.
' It then reuses or creates a model form with the entered name in Form1.Forms, optionally
' generating one TextBox and Label pair per data-model column. Finally it selects the page in
' Form1, redraws it and closes.
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports System.Dynamic

Public Class NewPage

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click

        If ApplicationComboBox.Text.Trim = "" Then
            Form1.ShowMessageBox("The application must be selected", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If PageName.Text.Trim = "" Then
            Form1.ShowMessageBox("A Page Name must be entered", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim newForm As SharedClass.Class1.Form = Form1.GetModelForm(Form1.SelectedForm)
        If newForm Is Nothing Then
            ' With no selected model form, or one without a control list, there is nothing to
            ' remove, so removal is skipped.
            GoTo createandsave
        End If
        If newForm.formControls Is Nothing Then
            GoTo createandsave
        End If

        'Delete all the existing Form Controls
        For p As Integer = Form1.Controls.Count - 1 To 0 Step -1

            For Each modelControl As SharedClass.Class1.FormControl In newForm.formControls

                Dim foundControl As Control

                ' Controls.Item looks up by control Name and gives Nothing when no control on
                ' Form1 has that name.
                foundControl = Form1.Controls.Item(modelControl.Name)

                If Not foundControl Is Nothing Then
                    Form1.Controls.Remove(foundControl)
                    ' Removing alone leaves the control alive, so it is also disposed.
                    foundControl.Dispose()
                End If

            Next
        Next

createandsave:
        'Does it exist already
        newForm = Form1.GetModelForm(PageName.Text)

        If newForm Is Nothing Then
            newForm = New SharedClass.Class1.Form
            newForm.name = PageName.Text
            newForm.application = ApplicationComboBox.Text
            newForm.height = Form1.Height
            newForm.width = Form1.Width
            newForm.top = Form1.Top
            newForm.left = Form1.Left

            Form1.Forms.forms.Add(newForm)

            ' The page is fetched again by name so later steps use whatever GetModelForm returns
            ' for it.
            newForm = Form1.GetModelForm(PageName.Text)

            'If has a Datamodel indicated, then look at the table/view's columns and create controls for all of them
            If DataModel.Text > "" Then
                Dim prop As Integer = 0
                Dim propY As Integer = 20
                Dim propX As Integer = 125

                Dim schemaColumns As String() = Form1.GeneralServices.GetSchemaColumns(DataModel.Text)

                For Each f As String In schemaColumns

                    Dim dModel As New SharedClass.Class1.FormControl

                    dModel.Name = f
                    dModel.Type = "TextBox"
                    dModel.text = ""
                    ' The caption name matches the Label created below, which ties each TextBox to
                    ' its label.
                    dModel.caption = f & "Caption"
                    dModel.borderStyle = 1
                    dModel.autoSize = False
                    dModel.multiLine = False
                    dModel.height = 25
                    dModel.width = 100
                    prop += 1
                    dModel.tabIndex = prop
                    dModel.enabled = True
                    dModel.visible = True
                    dModel.readOnly = False
                    dModel.dataModel = DataModel.Text
                    dModel.dataColumn = f
                    dModel.dataSource = "RestAPI"
                    ' The check ignores case, so "id", "Id" and "ID" all mark the key column.
                    If f.ToUpper = "ID" Then
                        dModel.isID = True
                    Else
                        dModel.isID = False
                    End If
                    propY += 30
                    ' Columns flow down in 30-pixel steps and wrap into a new column 250 pixels to
                    ' the right. With Form1.Height 400 the limit is 300: rows run y=50, 80 … 290,
                    ' then the next gets 320, which resets to y=50 at x=375.
                    If propY > Form1.Height - 100 Then
                        propY = 50
                        propX += 250
                    End If
                    dModel.x = propX
                    dModel.y = propY

                    newForm.formControls.Add(dModel)

                    Dim dModelCaption As New SharedClass.Class1.FormControl
                    dModelCaption.Name = f & "Caption"
                    dModelCaption.Type = "Label"
                    dModelCaption.text = f
                    dModelCaption.autoSize = False
                    dModelCaption.height = 25
                    dModelCaption.width = 100
                    dModelCaption.visible = True

                    ' The label sits in the 100 pixels left of its TextBox, e.g. x=25 for a
                    ' TextBox at x=125.
                    dModelCaption.x = propX - 100
                    dModelCaption.y = propY

                    newForm.formControls.Add(dModelCaption)

                Next
            End If

        End If

        ' This runs for both new and existing pages, but on an existing page only the description
        ' changes.
        newForm.description = Description.Text
        Form1.SelectedForm = PageName.Text
        ' Checking first keeps a reused page name from appearing twice in the list.
        If Not Form1.FormComboBox.Items.Contains(PageName.Text) Then
            Form1.FormComboBox.Items.Add(PageName.Text)
        End If
        Form1.FormComboBox.Text = PageName.Text
        ' Redraw happens after SelectedForm and the combo box point at this page.
        Form1.DrawForm(Nothing)
        Close()

    End Sub

    Private Sub NewPage_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim response As HttpWebResponse = Nothing
        Dim sUrl As String = Form1.GeneralServices.Url & "/Applications"
        Dim request2 As HttpWebRequest = HttpWebRequest.Create(sUrl)

        request2.UserAgent = "RalmenoAPI"
        request2.KeepAlive = True
        request2.Timeout = 10000
        request2.ReadWriteTimeout = 10000
        request2.Accept = "application/json"
        request2.Method = "GET"
        request2.ContentType = "text/html"
        ' Instead of username and password, do authentication header
        Dim username As String = Form1.APIUser
        Dim password As String = Form1.APIPassword
        ' Basic authentication sends the ASCII bytes of "user:password", Base64-encoded.
        Dim svcCredentials As String = Convert.ToBase64String(
            ASCIIEncoding.ASCII.GetBytes(username & ":" & password))
        request2.Headers.Add("Authorization", "Basic " &
            svcCredentials)

        ' This call blocks until the service answers or the 10-second timeout passes.
        response = request2.GetResponse()

        Dim reader As New StreamReader(response.GetResponseStream())
        Dim input As String = reader.ReadToEnd()
        reader.Close()
        response.Close()

        ' The literal {"d":null} is removed before parsing. Each item becomes an ExpandoObject,
        ' and its ApplicationName is read late-bound below.
        Dim applications As Object = JsonConvert.DeserializeObject(Of List(Of ExpandoObject))(input.Replace("{""d"":null}", ""))
        For Each itm As Object In applications
            ApplicationComboBox.Items.Add(itm.ApplicationName)
        Next

    End Sub
End Class
