Public Class NavBar    ' it hold view options which are user options panels
    Inherits System.Windows.Forms.UserControl

#Region "DECLARATIONS"

    ''' <summary>
    ''' Hold the panel view data
    ''' </summary>
    Friend Class NavPanelView
        Private _category As ViewDataBase.ViewTypes
        Private _toolkey As String
        Private _navOptions As ViewOptionsBase
        Private _headingText As String
        Friend Sub New(cat As ViewDataBase.ViewTypes, heading As String, toolkey As String, options As ViewOptionsBase)
            _category = cat
            _toolkey = toolkey
            _navOptions = options
            _headingText = heading
        End Sub

        ''' <summary>
        ''' This leaves every field at its default: Category is the zero value and ViewOptions is
        ''' Nothing.
        ''' </summary>
        Friend Sub New()

        End Sub

        Friend ReadOnly Property HeadingText() As String
            Get
                Return _headingText
            End Get
        End Property
        Friend ReadOnly Property Category() As ViewDataBase.ViewTypes
            Get
                Return _category
            End Get
        End Property

        Friend ReadOnly Property ViewOptions() As ViewOptionsBase
            Get
                Return _navOptions
            End Get
        End Property

    End Class
#End Region


    Public Sub New()
        ' Multilingual Support
        LanguageSupport.LoadLanguageElements(Me)
        ' This call is required by the designer.
        InitializeComponent()
        stackStrip.Renderer = New StackRenderer()
        ' This replaces the designer's string Tags ("t000044" and so on) with NavPanelView
        ' objects. From here on, getViewInfo and SetView cast every stack button's Tag without
        ' checking it.
        GageStackButton.Tag = New NavPanelView(ViewDataBase.ViewTypes.Gage, "Gage", String.Empty, GageViewOptions1)
        RinStackButton.Tag = New NavPanelView(ViewDataBase.ViewTypes.Rin, "RIN", String.Empty, RinViewOptions1)
        UserStackButton.Tag = New NavPanelView(ViewDataBase.ViewTypes.User, "User", String.Empty, UserViewOptions1)
        WorkGroupStackButton.Tag = New NavPanelView(ViewDataBase.ViewTypes.Workgroup, "Workgroup", String.Empty, WorkgroupViewOptions1)
        ' The Reports view has no button on the bar: View > Reports selects it through a hidden one.
        stackStrip.Items.Add(New ToolStripButton With {.Visible = False, .Tag = New NavPanelView(ViewDataBase.ViewTypes.Reports, "Reports", String.Empty, ReportsViewOptions1)})

        GageStackButton.Text = LanguageSupport.GetText("t000044")
        RinStackButton.Text = LanguageSupport.GetText("t000045")
        UserStackButton.Text = LanguageSupport.GetText("t000046")
        WorkGroupStackButton.Text = LanguageSupport.GetText("t000047")

        ' Every child of MainOptionsPanel must be a ViewOptionsBase, because the loop casts each
        ' one. Filling them all into the same area lets BringToFront in SetView decide which one
        ' shows.
        For Each pnl As ViewOptionsBase In MainOptionsPanel.Controls
            pnl.Dock = DockStyle.Fill
        Next
        ' Setting Checked directly raises neither NavGroupChanging nor NavGroupChanged, and leaves
        ' the header text as the designer set it.
        GageStackButton.Checked = True
    End Sub

    ''' <summary>
    ''' Retrieve view options form a view type
    ''' </summary>
    ''' <returns>ViewOptionsBase</returns>
    Friend Function GetViewOptionsControl(ByVal viewIndex As ViewDataBase.ViewTypes) As ViewOptionsBase
        ' This returns Nothing for a category that no button carries, such as Reports.
        For Each button As ToolStripItem In stackStrip.Items
            If TypeOf (button.Tag) Is NavPanelView AndAlso CType(button.Tag, NavBar.NavPanelView).Category = viewIndex Then
                Return CType(button.Tag, NavBar.NavPanelView).ViewOptions
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Extract a navPanelView
    ''' </summary>
    Private Function getViewInfo(ByVal b As ToolStripButton) As NavPanelView
        Return CType(b.Tag, NavPanelView)
    End Function

    ''' <summary>
    ''' Find the currently selected view.
    ''' </summary>
    Private ReadOnly Property SelectedButton() As ToolStripButton
        Get
            ' Every item in stackStrip must be a ToolStripButton, because the loop casts each one.
            ' The first checked button wins.
            For Each b As ToolStripButton In stackStrip.Items
                If b.Checked Then Return b
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Returns the category of the selected NavPanelView
    ''' </summary>
    Friend ReadOnly Property SelectedNavGroup() As ViewDataBase.ViewTypes
        Get
            ' This relies on one button being checked, which the constructor sets and SetView
            ' keeps.
            Return getViewInfo(SelectedButton).Category
        End Get
    End Property
    ''' <summary>
    ''' Clicks on the options stacks
    ''' Look at each button and if that button is the one which was selected
    ''' then turn it on and turn the others off.
    ''' This is not necessary with radio buttons but because radio buttons
    ''' don't look "normal" we use these plain buttons and implement our own
    ''' select logic.
    ''' </summary>
    Private Sub stackButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GageStackButton.Click, RinStackButton.Click, UserStackButton.Click, WorkGroupStackButton.Click
        'Make sure that it is allowed to leave the current view
        If Not Me.ParentForm.ValidateChildren Then Return
        Dim b As ToolStripButton = CType(sender, ToolStripButton)
        ' Clicking the current view returns here, so no change events are raised.
        If b.Checked Then Return
        Dim cat As ViewDataBase.ViewTypes = getViewInfo(b).Category
        SetView(cat)
    End Sub

    ''' <summary>
    ''' If cat matches no button, as with Reports, every button ends up unchecked and no panel is
    ''' brought to front.
    ''' </summary>
    Friend Sub SetView(ByVal cat As ViewDataBase.ViewTypes)
        ' NavGroupChanging cannot cancel the switch, since nothing is read back from the handlers.
        RaiseEvent NavGroupChanging(Me, New System.EventArgs())
        For Each b As ToolStripButton In stackStrip.Items
            Dim i As NavBar.NavPanelView = getViewInfo(b)
            If i.Category = cat Then

                ' Headings are chosen by comparing enum member names as strings, so renaming a
                ' ViewTypes member silently leaves the heading unchanged.
                If i.Category.ToString = "Gage" Then
                    HeaderToolStrip1.HeadingText = LanguageSupport.GetText("t000110")
                ElseIf i.Category.ToString = "Rin" Then
                    HeaderToolStrip1.HeadingText = LanguageSupport.GetText("t000111")
                ElseIf i.Category.ToString = "User" Then
                    HeaderToolStrip1.HeadingText = LanguageSupport.GetText("t000112")
                ElseIf i.Category.ToString = "Workgroup" Then
                    HeaderToolStrip1.HeadingText = LanguageSupport.GetText("t000113")
                ElseIf i.Category.ToString = "Reports" Then
                    HeaderToolStrip1.HeadingText = LanguageSupport.GetText("t000114")
                End If
                b.Checked = True
                ' This panel is drawn over the other Fill-docked panels.
                i.ViewOptions.BringToFront()
                ' to not reinitialize the ScanParmList
                MyGlobals.flag = False
            Else : b.Checked = False
            End If
        Next

        ' NavGroupChanged passes Nothing for both sender and args, so handlers must not use them.
        RaiseEvent NavGroupChanged(Nothing, Nothing)
    End Sub
#Region "EVENTS"

    ''' <summary>
    ''' Occurs after roll back during the selected index change event.
    ''' </summary>
    Friend Event NavGroupChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' occurs when view group is changing
    ''' </summary>
    Friend Event NavGroupChanging(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Event Collapse()
    Public Event Expand()
#End Region

    Private Sub HeaderToolStrip1_Collapse() Handles HeaderToolStrip1.Collapse

        MainOptionsPanel.Visible = False
        ' Each button text must be non-empty, or Substring throws. Collapsing keeps only the first
        ' character, so "Gage" shows as "G".
        GageStackButton.Text = GageStackButton.Text.Substring(0, 1)
        GageStackButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        RinStackButton.Text = RinStackButton.Text.Substring(0, 1)
        RinStackButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        UserStackButton.Text = UserStackButton.Text.Substring(0, 1)
        UserStackButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        WorkGroupStackButton.Text = WorkGroupStackButton.Text.Substring(0, 1)
        WorkGroupStackButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        RaiseEvent Collapse()

    End Sub

    Private Sub HeaderToolStrip1_Expand() Handles HeaderToolStrip1.Expand

        MainOptionsPanel.Visible = True
        ' Expand restores the text from language keys, not from the text that was shown before
        ' collapsing, so any other text set on the buttons is lost.
        GageStackButton.Text = LanguageSupport.GetText("t000044")
        GageStackButton.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        RinStackButton.Text = LanguageSupport.GetText("t000045")
        RinStackButton.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        UserStackButton.Text = LanguageSupport.GetText("t000046")
        UserStackButton.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        WorkGroupStackButton.Text = LanguageSupport.GetText("t000047")
        WorkGroupStackButton.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        RaiseEvent Expand()

    End Sub

    Private Sub HeaderToolStrip1_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs)

    End Sub

    ''' <summary>
    ''' A renderer that draws the little bars in stacknavigation
    ''' </summary>
    Friend Class StackRenderer
        Inherits ToolStripProfessionalRenderer
        Private Shared titleBarGripBmp As Bitmap
        ' Base64 encoded version of the grip image.
        Private Shared titleBarGripEnc As String = "Qk16AQAAAAAAADYAAAAoAAAAIwAAAAMAAAABABgAAAAAAAAAAADEDgAAxA4AAAAAAAAAAAAAuGMy+/n5+/n5uGMyuGMy+/n5+/n5uGMyuGMy+/n5+/n5uGMyuGMy+/n5+/n5uGMyuGMy+/n5+/n5uGMyuGMy+/n5+/n5uGMyuGMy+/n5+/n5uGMyuGMy+/n5+/n5uGMyuGMy+/n5+/n5ANj+RzIomHRh+/n5wm8/RzIomHRh+/n5wm8/RzIomHRh+/n5wm8/RzIomHRh+/n5wm8/RzIomHRh+/n5wm8/RzIomHRh+/n5wm8/RzIomHRh+/n5wm8/RzIomHRh+/n5wm8/RzIomHRh+/n5ANj+RzIoRzIozHtMzHtMRzIoRzIozHtMzHtMRzIoRzIozHtMzHtMRzIoRzIozHtMzHtMRzIoRzIozHtMzHtMRzIoRzIozHtMzHtMRzIoRzIozHtMzHtMRzIoRzIozHtMzHtMRzIoRzIozHtMANj+"

        ' These are the 2-D colors (as opposed to the five colors in the 
        ' ProfessionalColorTable class) used for the gradients in the title bar.
        Private Shared titlebarColor1 As Color = Color.FromArgb(179, 179, 178)
        Private Shared titlebarColor2 As Color = Color.FromArgb(168, 168, 168)
        Private Shared titlebarColor3 As Color = Color.FromArgb(150, 150, 150)
        Private Shared titlebarColor4 As Color = Color.FromArgb(130, 130, 130)
        Private Shared titlebarColor5 As Color = Color.FromArgb(115, 115, 115)
        Private Shared titlebarColor6 As Color = Color.FromArgb(90, 90, 90)
        Private Shared titlebarColor7 As Color = Color.FromArgb(69, 69, 69)
        Private Shared borderColor As Color = Color.FromArgb(115, 115, 115)

        Shared Sub New()
            ' The grip bitmap is decoded once and shared by every StackRenderer instance.
            titleBarGripBmp = DeserializeFromBase64(titleBarGripEnc)
        End Sub

        Public Sub New()
            ' Square corners keep the button rectangles flush with the strip edges.
            Me.RoundedEdges = False
        End Sub

        Private Shared Function DeserializeFromBase64(ByVal data As String) As Bitmap
            ' The MemoryStream is left open because a Bitmap needs its source stream for as long
            ' as the Bitmap lives.
            Dim ms As New System.IO.MemoryStream(Convert.FromBase64String(data))
            Return New Bitmap(ms)
        End Function

        Private Sub DrawTitleBar(ByVal g As Graphics, ByVal rect As Rectangle)
            Dim img As Image = titleBarGripBmp

            ' Render the background gradient
            Using p1 As New Pen(titlebarColor1), p2 As New Pen(titlebarColor2), p3 As New Pen(titlebarColor3), p4 As New Pen(titlebarColor4), p5 As New Pen(titlebarColor5), p6 As New Pen(titlebarColor6), p7 As New Pen(titlebarColor7)
                g.DrawLine(p1, rect.X, rect.Y, rect.X + rect.Width, rect.Y)
                g.DrawLine(p2, rect.X, rect.Y + 1, rect.X + rect.Width, rect.Y + 1)
                g.DrawLine(p3, rect.X, rect.Y + 2, rect.X + rect.Width, rect.Y + 2)
                g.DrawLine(p4, rect.X, rect.Y + 3, rect.X + rect.Width, rect.Y + 3)
                g.DrawLine(p5, rect.X, rect.Y + 4, rect.X + rect.Width, rect.Y + 4)
                g.DrawLine(p6, rect.X, rect.Y + 5, rect.X + rect.Width, rect.Y + 5)
                g.DrawLine(p7, rect.X, rect.Y + 6, rect.X + rect.Width, rect.Y + 6)
            End Using

            ' This centres the grip horizontally. An image 40 wide in a bar 200 wide starts at x
            ' 80, and one pixel down from the top row.
            g.DrawImage(img, New Point(CInt((rect.X + (rect.Width / 2 - img.Width / 2))), rect.Y + 1))
        End Sub
        ''' <summary>
        ''' Change look of tool strip top
        ''' </summary>
        Protected Overrides Sub OnRenderGrip(ByVal e As ToolStripGripRenderEventArgs)
            ' A height of 7 matches the seven one-pixel rows that DrawTitleBar paints, from rect.Y
            ' through rect.Y + 6.
            DrawTitleBar(e.Graphics, New Rectangle(0, 0, e.ToolStrip.Width, 7))
        End Sub

        ''' <summary>
        ''' By default, rendering the top of the toolstrip renders a line at the bottom.
        ''' Instead, re-render that as the bottom border of the title bar.
        ''' </summary>
        Protected Overrides Sub OnRenderToolStripBorder(ByVal e As ToolStripRenderEventArgs)
            ' This paints the title bar in place of the default border line.
            DrawTitleBar(e.Graphics, New Rectangle(0, 0, e.ToolStrip.Width, 7))
        End Sub
        Protected Overrides Sub OnRenderButtonBackground(ByVal e As ToolStripItemRenderEventArgs)
            Dim g As Graphics = e.Graphics

            Dim rect As New Rectangle([Point].Empty, e.Item.Size)


            ' Render the background gradient
            Dim c1 As Color = Color.FromArgb(179, 179, 178)
            Dim c2 As Color = Color.FromArgb(69, 69, 69)

            ' This renderer must only draw ToolStripButtons, because other item kinds would fail
            ' this cast.
            Dim b As ToolStripButton = CType(e.Item, ToolStripButton)
            ' A pressed or checked button takes precedence over hover highlighting.
            If b.Pressed OrElse b.Checked Then
                c1 = Color.FromArgb(0, 165, 229)
                c2 = Color.FromArgb(61, 104, 139)
            ElseIf b.Selected Then
                c1 = Color.FromArgb(188, 253, 183)
                c2 = Color.FromArgb(54, 171, 45)
            End If
            Using brush As New System.Drawing.Drawing2D.LinearGradientBrush(rect, c1, c2, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                g.FillRectangle(brush, rect)
            End Using

            ' Render the border rectangle.
            e.Graphics.DrawRectangle(SystemPens.ControlDarkDark, rect)

            ' Draw the top and left edges of the rectangle.
            g.DrawLine(SystemPens.ControlDarkDark, rect.X, rect.Y, rect.Width - 1, rect.Y)
            g.DrawLine(SystemPens.ControlDarkDark, rect.X, rect.Y, rect.X, rect.Height - 1)
            ' This looks one pixel below the button in strip coordinates. It gets Nothing only for
            ' the bottom button, so the closing bottom line is drawn there alone.
            Dim below As ToolStripButton = CType(b.Owner.GetItemAt(b.Bounds.X, b.Bounds.Bottom + 1), ToolStripButton)
            ' For cells at the bottom edge of the toolbar, always draw the rectangle 
            ' all the way around.
            If below Is Nothing Then
                g.DrawLine(SystemPens.ControlDarkDark, rect.X, rect.Height - 1, rect.X + rect.Width - 1, rect.Height - 1)
            End If

        End Sub

    End Class

End Class
