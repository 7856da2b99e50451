Imports System.IO
Imports System.Reflection
Imports Microsoft.CodeAnalysis
Imports Microsoft.CodeAnalysis.VisualBasic
Imports Newtonsoft.Json
Imports SharedClass

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts the window for the signed-in user: the sign-in window comes first when nobody has
    ''' signed in. The user's folder holds oneapp.ini and forms.txt; without forms.txt the newest
    ''' version of each page comes from the server, as Version Update fetches them. The first page
    ''' is then drawn. Login runs this again after a new sign-in.
    ''' </summary>
    Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A dialog is only hidden when it closes: disposing it gives the next sign-in a new one.
        If LoggedInUserName = "" Then Login.ShowDialog() : Login.Dispose()
        LastActiveForm = Me
        Dim UserFolder As String = "c:\ralmeno\oneapp\" & LoggedInUserName & "\"
        ' c:\ralmeno\ holds the picture cache, the user's folder oneapp.ini and forms.txt.
        My.Computer.FileSystem.CreateDirectory("c:\ralmeno\")
        My.Computer.FileSystem.CreateDirectory(UserFolder)
        If File.Exists(UserFolder & "oneapp.ini") Then INIRecords = File.ReadAllLines(UserFolder & "oneapp.ini") Else INIRecords = New String() {}
        GeneralServices.Url = My.Settings.CyriNix_GeneralServices_GeneralServices
        ' Page images are served from the root of the service's site.
        WebAddress = New Uri(GeneralServices.Url).GetLeftPart(UriPartial.Authority)
        If GetRegistryKey("DirectDBConnection") = "True" Then
            Dim RegistryVerification As New TorteTra.RegistryVerification
            Dim SQLConnectionString As String = RegistryVerification.ReturnSQLConnection(RegistryVerification.ReturnSiteID(), "")
            DBType = RegistryVerification.ReturnDBType()
            SQLConnection = TorteTra.RalmenoData.ReturnConnection(SQLConnectionString, DBType)
            SQLConnection.Open()
        End If
        Forms = New Class1.Forms
        If File.Exists(UserFolder & "forms.txt") Then
            Forms = JsonConvert.DeserializeObject(Of Class1.Forms)(File.ReadAllText(UserFolder & "forms.txt"))
        Else
            For Each Row As DataRow In ReturnRecords("SELECT * FROM ApplicationForms A1 WHERE Version = (SELECT MAX(Version) FROM ApplicationForms A2 WHERE A1.Form = A2.Form) ").Tables(0).Rows
                Forms.forms.Add(JsonConvert.DeserializeObject(Of Class1.Form)(Row("Model").ToString()))
            Next
        End If
        ' A menu item with no items never opens, so its DropDownOpening would never fill it.
        InventoryToolStripMenuItem_DropDownOpening(Me, EventArgs.Empty)
        FulfillmentToolStripMenuItem_DropDownOpening(Me, EventArgs.Empty)
        AdministrationToolStripMenuItem_DropDownOpening(Me, EventArgs.Empty)
        If Forms.forms.Count > 0 Then
            SelectedForm = Forms.forms(0).name
            DrawForm()
        End If
    End Sub

    ''' <summary>
    ''' Compiles a page script, VB source text, and runs it. The script is the body of a function
    ''' that receives sender, the object it is given (this form, the control that raised the
    ''' event, or Nothing), and Form1, this form, whose Public members it may use; what it Returns
    ''' is returned. A compile error is thrown, so callers show it as "Compile Error:".
    ''' </summary>
    Public Function ExecuteDynamicCode(context As Object, code As String) As Object
        Dim Source As String = "Public Module DynamicCode" & vbCrLf &
            "Public Function Run(sender As Object, Form1 As CyriNix.Form1) As Object" & vbCrLf &
            code & vbCrLf & "End Function" & vbCrLf & "End Module"
        Dim References = From a In AppDomain.CurrentDomain.GetAssemblies() Where Not a.IsDynamic AndAlso a.Location > "" Select CType(MetadataReference.CreateFromFile(a.Location), MetadataReference)
        Dim Options As New VisualBasicCompilationOptions(OutputKind.DynamicallyLinkedLibrary, globalImports:=GlobalImport.Parse("Microsoft.VisualBasic", "System", "System.Collections.Generic", "System.Data", "System.Drawing", "System.Linq", "System.Windows.Forms"), optionStrict:=OptionStrict.Off)
        Dim Compilation = VisualBasicCompilation.Create("DynamicCode" & Guid.NewGuid().ToString("N"), {VisualBasicSyntaxTree.ParseText(Source)}, References, Options)
        Using Image As New MemoryStream
            Dim Result = Compilation.Emit(Image)
            If Not Result.Success Then Throw New Exception(String.Join(vbCrLf, From d In Result.Diagnostics Where d.Severity = DiagnosticSeverity.Error Select d.GetMessage()))
            Try
                Return Assembly.Load(Image.ToArray()).GetType("DynamicCode").GetMethod("Run").Invoke(Nothing, New Object() {context, Me})
            Catch ex As TargetInvocationException
                Throw ex.InnerException
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Runs the control's script of the given name (OnClick, OnGotFocus, …) outside design mode,
    ''' as DrawForm runs the page's OnLoad.
    ''' </summary>
    Private Sub RunControlScript(sender As Object, ScriptName As String)
        If DesignModeToolStripMenuItem.Checked = True Then Exit Sub
        Try
            Dim Code As String = GetModel(SelectedForm, sender.Name, ScriptName)
            If Code > "" Then
                ExecuteDynamicCode(sender, Code)
            End If
        Catch ex As Exception
            ShowMessageBox("Compile Error: " & ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' The control the user is working in: the text-box menu and the autocomplete list act on it.
    ''' In design mode it is the control being edited.
    ''' </summary>
    Private Sub SelectObject(sender As Object)
        If DesignModeToolStripMenuItem.Checked = True Then
            If TypeOf sender Is TabPage Then Exit Sub
            Dim c As Control = GetControl(sender.Name)
            If c Is Nothing Then Exit Sub
            SelectedControl = c
            SelectedColumn = Nothing
            SelectedListViewColumn = Nothing
            ToolStripStatusLabel1.Text = "Selected " & SelectedControl.Name
        Else
            SelectedControl = sender
        End If
    End Sub

    Private Sub Object_Click(sender As Object, e As EventArgs)
        SelectObject(sender)
        RunControlScript(sender, "OnClick")
    End Sub

    ''' <summary>
    ''' In design mode focus moves by itself when the page is redrawn, so only a click selects.
    ''' </summary>
    Private Sub Object_GotFocus(sender As Object, e As EventArgs)
        If DesignModeToolStripMenuItem.Checked = False Then SelectObject(sender)
        RunControlScript(sender, "OnGotFocus")
    End Sub

    Private Sub Object_LostFocus(sender As Object, e As EventArgs)
        RunControlScript(sender, "OnLostFocus")
    End Sub

    Private Sub Object_TextChanged(sender As Object, e As EventArgs)
        RunControlScript(sender, "OnTextChanged")
    End Sub

    Private Sub Object_DropDown(sender As Object, e As EventArgs)
        If DesignModeToolStripMenuItem.Checked = False Then SelectObject(sender)
    End Sub

    Private Sub Object_KeyDown(sender As Object, e As KeyEventArgs)
        If DesignModeToolStripMenuItem.Checked = False Then SelectObject(sender)
    End Sub

    ''' <summary>
    ''' Numeric boxes take only digits and the keys that edit or move through the text.
    ''' </summary>
    Private Sub Object_KeyDown_Numeric(sender As Object, e As KeyEventArgs)
        Object_KeyDown(sender, e)
        Select Case e.KeyCode
            Case Keys.D0 To Keys.D9
                If e.Shift Then e.SuppressKeyPress = True
            Case Keys.NumPad0 To Keys.NumPad9, Keys.Back, Keys.Delete, Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.Home, Keys.End, Keys.Tab, Keys.Enter
            Case Else
                If Not e.Control Then e.SuppressKeyPress = True
        End Select
    End Sub

    ''' <summary>
    ''' A right-click opens the text-box menu after MouseUp, so the control is selected first.
    ''' </summary>
    Private Sub Object_MouseUp(sender As Object, e As MouseEventArgs)
        If DesignModeToolStripMenuItem.Checked = False Then SelectObject(sender)
    End Sub

    Private Sub Object_AfterSelect(sender As Object, e As TreeViewEventArgs)
        RunControlScript(sender, "AfterSelect")
    End Sub

    ''' <summary>
    ''' At run time a list view item can be dragged to another list view: it moves there, and the
    ''' target's OnItemDragDrop script runs.
    ''' </summary>
    Private Sub Object_ItemDrag(sender As Object, e As ItemDragEventArgs)
        sender.DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    Private Sub Object_ItemDragEnter(sender As Object, e As DragEventArgs)
        If e.Data.GetDataPresent(GetType(ListViewItem)) Then e.Effect = DragDropEffects.Move Else e.Effect = DragDropEffects.None
    End Sub

    Private Sub Object_ItemDragOver(sender As Object, e As DragEventArgs)
        Object_ItemDragEnter(sender, e)
    End Sub

    Private Sub Object_ItemDragDrop(sender As Object, e As DragEventArgs)
        Dim Item As ListViewItem = e.Data.GetData(GetType(ListViewItem))
        If Item Is Nothing Then Exit Sub
        If Item.ListView IsNot sender Then
            Item.ListView.Items.Remove(Item)
            sender.Items.Add(Item)
        End If
        Item.Selected = True
        RunControlScript(sender, "OnItemDragDrop")
    End Sub

    ''' <summary>
    ''' In design mode a control can be moved onto the page or into a container; Object_DragDrop
    ''' places it.
    ''' </summary>
    Private Sub Form1_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
        If DesignModeToolStripMenuItem.Checked = True AndAlso SelectedControl IsNot Nothing Then e.Effect = DragDropEffects.Move Else e.Effect = DragDropEffects.None
    End Sub

    Private Sub Form1_DragOver(sender As Object, e As DragEventArgs) Handles Me.DragOver
        Form1_DragEnter(sender, e)
    End Sub

End Class
