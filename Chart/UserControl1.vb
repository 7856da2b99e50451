''' <summary>
''' Holds title styling settings and applies each change to the ChartTitle and GunaChart1 controls.
''' Each setter stores a new value only when it differs from the old one, then calls the matching
''' On…Changed method. The five font properties share one method, which rebuilds the whole font from
''' every flag and the size, so changing one flag keeps the others. Colors are HTML color strings
''' converted with ColorTranslator.FromHtml, and alignment is a ContentAlignment name given as text.
''' On resize the title is laid out across the top and the chart is stretched below it.
''' </summary>
Public Class UserControl1
    ''' <summary>
    ''' Holds an HTML color string such as "#FF0000" or "Red", converted only when it is applied.
    ''' </summary>
    Private _TitleForeColor As String
    Private _TitleBackColor As String
    Private _TitleFontSize As Single
    ''' <summary>
    ''' Holds a ContentAlignment member name such as "TopLeft"; any other text centers the title.
    ''' </summary>
    Private _TitleTextAlign As String
    Private _TitleFontBold As Boolean
    Private _TitleFontItalic As Boolean
    Private _TitleFontUnderline As Boolean
    Private _TitleFontStrikethrough As Boolean

    Public Property TitleForeColor As String

        Set(value As String)
            ' Setting the same value again skips restyling. VB string comparison treats Nothing
            ' and "" as equal, so switching between them does not trigger a change either.
            If _TitleForeColor <> value Then
                ' The field is stored before it is applied, so an unparseable color raises an
                ' exception from FromHtml with the new value already kept.
                _TitleForeColor = value
                OnTitleForeColorChanged()
            End If
        End Set

        Get
            Return _TitleForeColor
        End Get

    End Property

    Public Property TitleBackColor As String

        Set(value As String)
            If _TitleBackColor <> value Then
                _TitleBackColor = value
                OnTitleBackColorChanged()
            End If
        End Set

        Get
            Return _TitleBackColor
        End Get

    End Property

    Public Property TitleFontSize As Single

        Set(value As Single)
            If _TitleFontSize <> value Then
                _TitleFontSize = value
                OnTitleFontChanged()
            End If
        End Set

        Get
            Return _TitleFontSize
        End Get

    End Property

    Public Property TitleTextAlign As String

        Set(value As String)
            If _TitleTextAlign <> value Then
                _TitleTextAlign = value
                OnTitleTextAlignChanged()
            End If
        End Set

        Get
            Return _TitleTextAlign
        End Get

    End Property

    Public Property TitleFontBold As Boolean

        Set(value As Boolean)
            If _TitleFontBold <> value Then
                _TitleFontBold = value
                OnTitleFontChanged()
            End If
        End Set

        Get
            Return _TitleFontBold
        End Get

    End Property

    Public Property TitleFontItalic As Boolean

        Set(value As Boolean)
            If _TitleFontItalic <> value Then
                _TitleFontItalic = value
                OnTitleFontChanged()
            End If
        End Set

        Get
            Return _TitleFontItalic
        End Get

    End Property

    Public Property TitleFontUnderline As Boolean

        Set(value As Boolean)
            If _TitleFontUnderline <> value Then
                _TitleFontUnderline = value
                OnTitleFontChanged()
            End If
        End Set

        Get
            Return _TitleFontUnderline
        End Get

    End Property

    Public Property TitleFontStrikethrough As Boolean

        Set(value As Boolean)
            If _TitleFontStrikethrough <> value Then
                _TitleFontStrikethrough = value
                OnTitleFontChanged()
            End If
        End Set

        Get
            Return _TitleFontStrikethrough
        End Get

    End Property


    Private Sub OnTitleForeColorChanged()

        ' The same color becomes the foreground of both the title and the chart.
        ChartTitle.ForeColor = System.Drawing.ColorTranslator.FromHtml(TitleForeColor)
        GunaChart1.ForeColor = System.Drawing.ColorTranslator.FromHtml(TitleForeColor)

    End Sub

    Private Sub OnTitleBackColorChanged()

        ' The title background color also becomes the chart background.
        ChartTitle.BackColor = System.Drawing.ColorTranslator.FromHtml(TitleBackColor)
        GunaChart1.BackColor = System.Drawing.ColorTranslator.FromHtml(TitleBackColor)

    End Sub

    Private Sub OnTitleFontChanged()

        ' Starts from Regular and ORs in each enabled flag. For example, Bold and Italic both true
        ' gives Bold Or Italic.
        Dim Style As System.Drawing.FontStyle = System.Drawing.FontStyle.Regular

        If TitleFontBold Then Style = Style Or System.Drawing.FontStyle.Bold

        If TitleFontUnderline Then Style = Style Or System.Drawing.FontStyle.Underline

        If TitleFontItalic Then Style = Style Or System.Drawing.FontStyle.Italic

        If TitleFontStrikethrough Then Style = Style Or System.Drawing.FontStyle.Strikeout

        ' Sizes below 8.5 points, including the initial 0, are raised to 8.5. For example, 6 gives
        ' 8.5 and 12 stays 12. The font family is fixed.
        ChartTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, TitleFontSize), Style, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

    End Sub

    Private Sub OnTitleTextAlignChanged()

        ' Text must equal a ContentAlignment name; anything else, including Nothing, reaches Case
        ' Else.
        Select Case TitleTextAlign

            Case "TopLeft"

                ChartTitle.TextAlign = ContentAlignment.TopLeft

            Case "TopCenter"

                ChartTitle.TextAlign = ContentAlignment.TopCenter

            Case "TopRight"

                ChartTitle.TextAlign = ContentAlignment.TopRight

            Case "MiddleLeft"

                ChartTitle.TextAlign = ContentAlignment.MiddleLeft

            Case "MiddleCenter"

                ChartTitle.TextAlign = ContentAlignment.MiddleCenter

            Case "MiddleRight"

                ChartTitle.TextAlign = ContentAlignment.MiddleRight

            Case "BottomLeft"

                ChartTitle.TextAlign = ContentAlignment.BottomLeft

            Case "BottomCenter"

                ChartTitle.TextAlign = ContentAlignment.BottomCenter

            Case "BottomRight"

                ChartTitle.TextAlign = ContentAlignment.BottomRight

            Case Else

                ChartTitle.TextAlign = ContentAlignment.MiddleCenter

        End Select

    End Sub

    ''' <summary>
    ''' No setter runs here, so the title keeps its designer styling until a property is assigned.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Pins the title to the top with 25-pixel margins on each side, and fills the chart across the
    ''' full width down to the bottom while keeping its current Top. For example, a 400×300 control
    ''' gives a 350-wide title and a chart 400 wide and 300 minus its Top high.
    ''' </summary>
    Private Sub UserControl1_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ChartTitle.Top = 0
        ChartTitle.Left = 25
        ChartTitle.Width = Me.Width - 50

        GunaChart1.Height = Me.Height - GunaChart1.Top
        GunaChart1.Left = 0
        GunaChart1.Width = Me.Width

        ' The > "" test passes only for non-empty text, because Nothing compares equal to "". An
        ' unset back color is therefore never passed to FromHtml here.
        If TitleBackColor > "" Then

            ChartTitle.BackColor = System.Drawing.ColorTranslator.FromHtml(TitleBackColor)
            GunaChart1.BackColor = System.Drawing.ColorTranslator.FromHtml(TitleBackColor)

        End If

    End Sub
End Class
