Imports Newtonsoft.Json.Linq
Imports System.Net.WebRequestMethods
Imports File = System.IO.File
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Data.SqlClient
Imports Guna.UI2.WinForms.Suite
Imports Guna.Charts.WinForms
Imports Guna.UI2.WinForms
Imports System.Linq
Imports Microsoft.VisualBasic.CallType
Imports Microsoft.Web.WebView2.WinForms
Imports Class1 = SharedClass.Class1
Imports Microsoft.Web.WebView2.Core
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports System.Web

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one record under parentNode with its children and grandchildren; arrays nested deeper
    ''' than that are not shown.
    ''' </summary>
    Private Sub AddNodeToTree(formcontrol As Class1.FormControl, nodeToken As JToken, parentNode As TreeNode)
        ' Extract text for the first column
        Dim Col1DataColumn As String = "undefined"
        ' A level with no configured column keeps the key "undefined", so its lookups normally
        ' find nothing.
        Dim Col1DataModel As String = "undefined"
        Dim Col2DataColumn As String = "undefined"
        Dim Col2DataModel As String = "undefined"
        Dim Col3DataColumn As String = "undefined"
        Dim Col3DataModel As String = "undefined"

        ' Only column indexes 0 to 2 are used; if two columns share an index, the later one wins.
        For Each controlColumn In formcontrol.controlColumns
            If controlColumn.columnIndex = 0 Then
                Col1DataColumn = controlColumn.folderDataColumn
                Col1DataModel = controlColumn.folderDataModel
            ElseIf controlColumn.columnIndex = 1 Then
                Col2DataColumn = controlColumn.folderDataColumn
                Col2DataModel = controlColumn.folderDataModel
            ElseIf controlColumn.columnIndex = 2 Then
                Col3DataColumn = controlColumn.folderDataColumn
                Col3DataModel = controlColumn.folderDataModel
            End If
        Next

        ' If the record lacks this field, the node text is Nothing.
        Dim nodeText As String = nodeToken(Col1DataColumn)?.ToString()

        ' Create a new node
        Dim node As New TreeNode(nodeText)

        ' Add the node to the parent node
        parentNode.Nodes.Add(node)

        ' Check if there's a nested array within this token
        Dim childNodesArray As JArray = TryCast(nodeToken(Col2DataModel), JArray)
        ' A missing or non-array child property leaves this node as a leaf.
        If childNodesArray Is Nothing Then
            Return
        End If

        ' Add child nodes
        For Each childToken In childNodesArray
            ' Extract text for this child node
            Dim childNodeText As String = childToken(Col2DataColumn)?.ToString()

            ' Create a new node for the child
            Dim childNode As New TreeNode(childNodeText)

            ' Add the child node to the current node
            node.Nodes.Add(childNode)

            Dim grandChildNodesArray As JArray = TryCast(childToken(Col3DataModel), JArray)
            If grandChildNodesArray Is Nothing Then
                Continue For
            End If

            ' Add grandchild nodes
            For Each grandChildToken In grandChildNodesArray
                ' Extract text for this grandchild node
                Dim grandChildNodeText As String = grandChildToken(Col3DataColumn)?.ToString()

                ' Create a new node for the grandchild
                Dim grandchildNode As New TreeNode(grandChildNodeText)

                ' Add the grandchild node to the child node
                childNode.Nodes.Add(grandchildNode)
            Next
        Next
    End Sub

    Private Sub PopulateTreeViewFromJson(FormControl As Class1.FormControl, ByRef TreeView1 As TreeView, jsonString As String)
        ' Clear existing nodes in the TreeView
        TreeView1.Nodes.Clear()

        ' Create a root node based on the JSON structure
        Dim rootNode As New TreeNode(FormControl.text)
        ' The root is added before parsing, so if the text is not a JSON array the tree is left
        ' holding only the root.
        TreeView1.Nodes.Add(rootNode)

        ' Parse the JSON string into a JArray
        Dim jsonArray As JArray = JArray.Parse(jsonString)

        ' Build the TreeView from JSON data
        For Each token In jsonArray
            AddNodeToTree(FormControl, token, rootNode)
        Next

        ' Expand the root node
        TreeView1.Nodes(0).Expand()
    End Sub

    Public Sub OpenInNewWindow(FormToShow As String, QueryString As String)
        Dim popup = New System.Windows.Forms.Form()
        popup.Name = FormToShow.Replace(" ", "")
        popup.Text = ""
        popup.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        popup.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        popup.ClientSize = New System.Drawing.Size(968, 542)
        popup.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        popup.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        popup.MaximizeBox = False
        popup.MinimizeBox = True
        popup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        AddHandler popup.Activated, AddressOf Form_Activated
        popup.Show()

        ' Pending messages for the new window, such as its activation, are processed while
        ' SelectedForm still holds its previous value.
        System.Windows.Forms.Application.DoEvents()
        ' The page is drawn on the pop-up even where its activation comes later (Mono).
        LastActiveForm = popup

        ' SelectedForm stays set to FormToShow after this returns.
        SelectedForm = FormToShow
        ' The main window's next redraw removes the controls of its own previous page.
        Dim MainPreviousForm As Class1.Form = PreviousSelectedForm
        DrawForm("")
        PreviousSelectedForm = MainPreviousForm

        ' A Nothing or empty query string compares equal to "" here, so no record is loaded into
        ' the popup.
        If QueryString > "" Then
            ' Only the first control with a data model is filled.
            For Each Control As Class1.FormControl In GetModelForm(SelectedForm).formControls
                If Control.dataModel > "" Then
                    FillScreen(Control.dataModel, QueryString, popup)
                    Exit For
                End If
            Next
        End If
    End Sub
End Class
