' Lets a user search and page through one data model's records from a JSON web service and shows
' them in a ListView. PopulateList builds a GET query from the column sorts, search text and
' current page, sends it with Basic credentials, then fills the rows and the page list. The load
' handler seeds the page number and size, and the search button and both pager combos call
' PopulateList. A shared DontRefresh flag stops the page combo from refetching when PopulateList
' sets it.
Imports SharedClass
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Dynamic
Imports Newtonsoft.Json

Public Class SearchList

    ''' <summary>
    ''' Must be set before Load or PopulateList run; it supplies dataModel, listDataFilter and the
    ''' columns.
    ''' </summary>
    Public ControlModel As SharedClass.Class1.FormControl

    Public APIUser As String = ""
    Public APIPassword As String = ""

    Public PageNumber As Integer = 0
    Public PageSize As Integer = 0

    Public Title As String = ""

    Public GeneralServices As New GeneralServices.GeneralServices()

    ''' <summary>
    ''' Set just before PopulateList writes the page combo text, so the change that follows is
    ''' ignored once instead of fetching again.
    ''' </summary>
    Private DontRefresh As Boolean = False

    Public Event ColumnWidthChanged As EventHandler
    Public Event SelectedIndexChanged As EventHandler

    Public Sub PopulateList()

        Dim SortText As String = ""

        ' Only one sort is sent: each column with a non-empty sort overwrites SortText, so the
        ' last such column wins.
        For Each col As SharedClass.Class1.controlColumns In ControlModel.controlColumns
            If col.sort Is Nothing Then col.sort = ""
            If col.sort <> "" Then SortText = col.dataColumn & " " & col.sort
        Next

        Dim response As HttpWebResponse = Nothing
        ' Offset is the number of records skipped: page 3 at size 100 gives (3 - 1) * 100 = 200.
        Dim url As String = GeneralServices.Url & "/" & ControlModel.dataModel & "?Filter=" & ControlModel.listDataFilter & "&Sort=" & SortText & "&Search=" & Uri.EscapeDataString(SearchText.Text) & "&Offset=" & (PageNumber - 1) * PageSize & "&Records=" & PageSize

        Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        request.UserAgent = "RalmenoAPI"
        request.KeepAlive = True
        request.Timeout = 10000
        request.ReadWriteTimeout = 10000
        request.Accept = "application/json"
        request.Method = "GET"
        request.ContentType = "text/html"

        Dim credentials As String = APIUser & ":" & APIPassword
        Dim encodedCredentials As String = Convert.ToBase64String(Encoding.ASCII.GetBytes(credentials))
        request.Headers.Add("Authorization", "Basic " & encodedCredentials)

        ' A failed or timed-out request throws here, and this method does not catch it.
        response = CType(request.GetResponse(), HttpWebResponse)

        Dim reader As New StreamReader(response.GetResponseStream())
        Dim responseText As String = reader.ReadToEnd()
        response.Close()

        ' A {"d":null} fragment is removed before parsing. The result is late bound, so items and
        ' RecordCount are looked up by name at run time.
        Dim result As Object = JsonConvert.DeserializeObject(Of ExpandoObject)(responseText.Replace("{""d"":null}", ""))

        ListView1.Items.Clear()

        For Each item As Object In result.items
            ' A row starts with the item's ID. Sub-items follow in columnIndex order 0, 1, 2 and
            ' stop at the first missing index, so columns 0, 1 and 3 show only 0 and 1. With a
            ' duplicate index, the first matching column is used.
            ListView1.Items.Add(CallByName(item, "ID", CallType.Get))

            Dim columnIndex As Integer = -1
            Do
                columnIndex += 1
                Dim found As Boolean = False
                For Each col As SharedClass.Class1.controlColumns In ControlModel.controlColumns
                    If col.columnIndex = columnIndex Then
                        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add(CStr(CallByName(item, col.dataColumn, CallType.Get)))
                        found = True
                        Exit For
                    End If
                Next
                If Not found Then Exit Do
            Loop
        Next

        If PageSizeComboBox.Text = "" Then PageSizeComboBox.Text = "100"

        If result.RecordCount > 0 Then
            PageNumberComboBox.Items.Clear()
            ' The page count rounds up: 250 records at size 100 gives 249 \ 100 + 1 = 3 pages. The
            ' size comes from the combo text, not from PageSize.
            For pageIndex As Object = 1 To (result.RecordCount - 1) \ Val(PageSizeComboBox.Text) + 1
                PageNumberComboBox.Items.Add(pageIndex)
            Next
            DontRefresh = True
            PageNumberComboBox.Text = PageNumber
        End If

    End Sub

    Private Sub SearchList_Load(sender As Object, e As EventArgs) Handles Me.Load

        If Title = "" Then
            TitleLabel.Text = (ControlModel.dataModel & " Search").Trim()
        Else
            TitleLabel.Text = Title
        End If

        ' Zero means the host set no page, so the list starts at page 1.
        If PageNumber = 0 Then
            PageNumber = 1
            PageNumberComboBox.Text = "1"
        Else
            PageNumberComboBox.Text = PageNumber
        End If

        If PageSize = 0 Then
            PageSizeComboBox.Text = "100"
        Else
            PageSizeComboBox.Text = PageSize
        End If

        PageNumberLabel.BackColor = BackColor
        PageSizeLabel.BackColor = BackColor

    End Sub

    Private Sub SearchList_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' The right margin matches the left one, and the pager controls sit at fixed offsets below
        ' the list and from its right edge.
        ListView1.Width = Me.Width - ListView1.Left - ListView1.Left
        ListView1.Height = Me.Height - 58
        PageSizeLabel.Top = ListView1.Height + 39
        PageNumberLabel.Top = ListView1.Height + 39
        PageSizeComboBox.Top = ListView1.Height + 36
        PageNumberComboBox.Top = ListView1.Height + 36

        PageNumberComboBox.Left = ListView1.Width - 60
        PageNumberLabel.Left = ListView1.Width - 95
        PageSizeComboBox.Left = ListView1.Width - 175
        PageSizeLabel.Left = ListView1.Width - 240

        SearchButton.Left = ListView1.Width - SearchButton.Width
        SearchText.Left = SearchButton.Left - SearchText.Width

    End Sub

    Private Sub PageSizeComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PageSizeComboBox.SelectedIndexChanged
        PageSize = CInt(PageSizeComboBox.Text)
        ' Nothing is fetched until the list already holds rows. A new size starts again at page 1.
        If ListView1.Items.Count > 0 Then
            PageNumber = 1
            PopulateList()
        End If
    End Sub

    Private Sub PageNumberComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PageNumberComboBox.SelectedIndexChanged
        ' The flag is cleared here, so only the one change made by PopulateList is skipped.
        If DontRefresh Then
            DontRefresh = False
        Else
            PageNumber = PageNumberComboBox.Text
            If ListView1.Items.Count > 0 Then
                PopulateList()
            End If
        End If

    End Sub

    Private Sub SearchButton_Click(sender As Object, e As EventArgs) Handles SearchButton.Click
        PageNumber = 1
        PopulateList()
    End Sub

    Private Sub ListView1_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged

        ' The ListView's Name is overwritten with this control's name so a host can tell which
        ' SearchList raised the event.
        sender.name = Me.Name
        RaiseEvent ColumnWidthChanged(sender, e)

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

        sender.name = Me.Name
        RaiseEvent SelectedIndexChanged(sender, e)

    End Sub

End Class
