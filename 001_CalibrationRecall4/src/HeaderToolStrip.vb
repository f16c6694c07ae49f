''' <summary>
''' A header tool strip with no grip and square corners that shows a bold heading on a green
''' gradient, plus an optional right-aligned toggle button. The constructor builds both items and
''' picks the heading font from the shared language setting. Each click of the toggle flips between
''' collapsed and expanded states: it hides or shows the heading and raises Collapse or Expand for
''' the host to handle.
''' </summary>
Public Class HeaderToolStrip : Inherits ToolStrip

#Region " E V E N T S "
    Public Event Collapse()
    Public Event Expand()
#End Region

    Private _headingLabel As ToolStripLabel
    Private _sizer As ToolStripButton

    Public Property HeadingText() As String
        Get
            Return _headingLabel.Text
        End Get
        Set(ByVal value As String)
            _headingLabel.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Maps directly onto the toggle's visibility, which starts False, so the toggle appears only
    ''' once a caller sets this to True.
    ''' </summary>
    Public Property ShowSizer() As Boolean
        Get
            Return _sizer.Visible
        End Get
        Set(ByVal value As Boolean)
            _sizer.Visible = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        Me.GripStyle = ToolStripGripStyle.Hidden
        Me.Renderer = New CustomToolstripRenderer

        Me.BackgroundImage = My.Resources.GreenGradientSwatch

        _headingLabel = New ToolStripLabel("Heading Here")
        _headingLabel.ForeColor = Color.WhiteSmoke
        _headingLabel.Font = New Font(FontFamily.GenericSansSerif, 10.0F, FontStyle.Bold, GraphicsUnit.Point)

        ' Replaces the default 10-point bold font: hi-IN gets Mangal, and ja-JP and zh-CN get
        ' SimSun, all at 8.25 regular.
        If (SharedSettings.Value("lang")) = "hi-IN" Then
            _headingLabel.Font = New System.Drawing.Font("Mangal", 8.25!, System.Drawing.FontStyle.Regular)
        ElseIf (SharedSettings.Value("lang")) = "ja-JP" Or (SharedSettings.Value("lang")) = "zh-CN" Then
            _headingLabel.Font = New System.Drawing.Font("SimSun", 8.25!, System.Drawing.FontStyle.Regular)
        End If
        _headingLabel.AutoSize = True
        _headingLabel.AutoToolTip = True
        _headingLabel.Name = "HeadingLabel"
        Me.Items.Add(_headingLabel)

        _sizer = New ToolStripButton
        _sizer.Text = "<<"
        _sizer.ToolTipText = "Collapse"
        _sizer.Alignment = ToolStripItemAlignment.Right
        _sizer.Visible = False
        AddHandler _sizer.Click, AddressOf SizerClicked
        Me.Items.Add(_sizer)
    End Sub

    Private Sub SizerClicked()
        ' The button's text holds the state: "<<" means expanded, so a click collapses; any other
        ' text expands. The text must change together with the state so the next click reads it
        ' correctly.
        If _sizer.Text = "<<" Then
            _sizer.Text = ">"
            _sizer.ToolTipText = "Expand"
            _headingLabel.Visible = False
            RaiseEvent Collapse()
        Else
            _sizer.Text = "<<"
            _sizer.ToolTipText = "Collapse"
            _headingLabel.Visible = True
            RaiseEvent Expand()
        End If
    End Sub

    Public Class CustomToolstripRenderer : Inherits ToolStripProfessionalRenderer

        Public Sub New()
            MyBase.New()
            Me.RoundedEdges = False

        End Sub

    End Class

End Class
