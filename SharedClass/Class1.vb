''' <summary>
''' The page model: Forms holds the pages, each Form its controls, each FormControl its columns.
''' Form1 saves it as JSON to forms.txt and reads its members by name (CallByName), so the names
''' below are the ones its callers use. Lists start empty, and a JSON null leaves them empty.
''' </summary>
Public Class Class1

    Public Class Forms
        Private _forms As New List(Of Form)
        Public Property forms As List(Of Form)
            Get
                Return _forms
            End Get
            Set(value As List(Of Form))
                _forms = If(value, New List(Of Form))
            End Set
        End Property
    End Class

    Public Class Form
        Public Property name As String
        Public Property application As String
        Public Property description As String
        Public Property left As Integer
        Public Property top As Integer
        Public Property width As Integer
        Public Property height As Integer
        Public Property updateDate As Date
        Public Property OnLoad As String
        Public Property printTemplate As String
        Private _formControls As New List(Of FormControl)
        Public Property formControls As List(Of FormControl)
            Get
                Return _formControls
            End Get
            Set(value As List(Of FormControl))
                _formControls = If(value, New List(Of FormControl))
            End Set
        End Property
    End Class

    Public Class FormControl
        Public Property Name As String
        Public Property Type As String
        Public Property text As String
        ' The name of the label control that captions this one.
        Public Property caption As String
        Public Property x As Integer
        Public Property y As Integer
        Public Property width As Integer
        Public Property height As Integer
        Public Property tabIndex As Integer
        Public Property visible As Boolean
        Public Property enabled As Boolean
        Public Property [readOnly] As Boolean
        ' The name of the container control; empty when the control sits on the page itself.
        Public Property inControl As String
        Public Property selectedTab As String
        Public Property bringToFront As Boolean
        Public Property sendToBack As Boolean
        ' "None", "FixedSingle" or "Fixed3D".
        Public Property borderStyle As String
        ' HTML colour text such as "#FFFFFF".
        Public Property backgroundColor As String
        Public Property foreColor As String
        Public Property textAlign As String
        Public Property fontSize As Single
        Public Property fontBold As Boolean
        Public Property fontItalic As Boolean
        Public Property fontUnderline As Boolean
        Public Property fontStrikethrough As Boolean
        Public Property autoSize As Boolean
        Public Property multiLine As Boolean
        Public Property format As String
        Public Property image As String
        Public Property columnHeadersVisible As Boolean
        Public Property checked As Boolean
        Public Property maxLength As Integer
        Public Property numeric As Boolean
        Public Property datetime As Boolean
        Public Property searchTextSize As Integer
        ' The combo box's Sorted flag.
        Public Property sort As Boolean
        ' The page a hyperlink opens.
        Public Property hyperlink As String
        Public Property url As String
        Public Property dataSource As String
        Public Property dataModel As String
        Public Property dataColumn As String
        Public Property isID As Boolean
        Public Property listDataModel As String
        Public Property listDataSource As String
        Public Property listDataFilter As String
        Public Property iconDataColumn As String
        Public Property itemDataModel As String
        Public Property itemDataColumn As String
        Public Property folderDataModel As String
        ' Numeric text; Nothing when unset.
        Public Property pageSize As String
        Public Property chart As String
        Public Property server As String
        Public Property LoginUser As String
        ' Stored encrypted with the API token.
        Public Property LoginPassword As String
        Public Property MQTTClient As String
        Public Property topic As String
        Public Property item As String
        ' Scripts, VB source text run by Form1.ExecuteDynamicCode.
        Public Property OnClick As String
        Public Property OnGotFocus As String
        Public Property OnLostFocus As String
        Public Property OnTextChanged As String
        Public Property OnItemSelect As String
        Public Property OnItemDragDrop As String
        Public Property AfterSelect As String
        Private _controlColumns As New List(Of controlColumns)
        Public Property controlColumns As List(Of controlColumns)
            Get
                Return _controlColumns
            End Get
            Set(value As List(Of controlColumns))
                _controlColumns = If(value, New List(Of controlColumns))
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A column of a list view, data grid or search list, or a level of a tree view.
    ''' </summary>
    Public Class controlColumns
        Public Property Name As String
        Public Property Type As String
        Public Property Text As String
        Public Property Width As Integer
        Public Property columnIndex As Integer
        Public Property visible As Boolean
        Public Property [readOnly] As Boolean
        Public Property isID As Boolean
        Public Property dataColumn As String
        ' "", "ASC" or "DESC" for a search list; "True" for a grid combo column.
        Public Property sort As String
        Public Property listDataSource As String
        Public Property folderDataModel As String
        Public Property folderDataColumn As String
        Public Property icon As String
    End Class

End Class
