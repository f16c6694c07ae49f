' Base user control for a view's option panel: on load it asks the subclass to read its options,
' then walks every nested control and routes each input's change event to one handler. That
' handler ignores changes while _initializing is set. Otherwise it re-reads the options through
' SetViewOptions, re-enables controls, and raises ViewOptionsChanged before refreshing the main
' form's info panel. Subclasses supply the option reading, loading and enabling by overriding the
' empty Overridable members, and they expose their result through m_queryID and m_parameter.
Imports System.Windows.Forms
Imports System.Windows.Forms.Control
Public Class ViewOptionsBase

    ''' <summary>
    ''' Both values reach callers through GetQueryID and GetParameter; GetParameter hands out this
    ''' same list rather than a copy, so changes made by either side are shared.
    ''' </summary>
    Protected m_queryID As Integer
    Protected m_parameter As New List(Of ParameterGroup)

    Public Event ViewOptionsChanged(sender As ViewOptionsBase, e As EventArgs)

    ''' <summary>
    ''' True only while RefreshOptionsData runs LoadOptions, so control values set from code do not
    ''' fire a round of view changes.
    ''' </summary>
    Private _initializing As Boolean
    Protected m_viewTitle As String = String.Empty

    ''' <summary>
    ''' SetViewOptions runs before the handlers are attached, so reading the initial control values
    ''' here cannot trigger HandleViewOptionChange.
    ''' </summary>
    Private Sub ViewOptionsBase_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetViewOptions()
        SetupHandlers(Me)
        SetupStandardBehaviors()
        EnableControls()
    End Sub

    Friend Overridable Sub InitializeQueryMaintenanceControl()
        Throw New NotImplementedException("InitializeQuerymaintenanceControl method must be implemented")
    End Sub

    ''' <summary>
    ''' Recurses into every control that has children, so inputs inside panels, group boxes and a
    ''' QueryMaintenanceControl are all wired; running it again on the same control would attach
    ''' each handler a second time.
    ''' </summary>
    Private Sub SetupHandlers(ByVal parentControl As Control)
        'Recursively set up handlers for all controls in Me.Controls
        For Each c As Control In parentControl.Controls
            'Set up events specific to the type of control
            If TypeOf c Is QueryMaintenanceControl Then
                With DirectCast(c, QueryMaintenanceControl)
                    AddHandler .QueryAdded, AddressOf CustomQueryAdded
                    AddHandler .QueryDeleted, AddressOf CustomQueryDeleted
                    AddHandler .QueryEdited, AddressOf CustomQueryEdited
                End With
            End If

            If TypeOf c Is NumericUpDown Then
                Dim rs As NumericUpDown = DirectCast(c, NumericUpDown)
                AddHandler rs.ValueChanged, AddressOf HandleViewOptionChange
            Else
                If TypeOf c Is System.Windows.Forms.ComboBox Then
                    Dim cbo As System.Windows.Forms.ComboBox = DirectCast(c, System.Windows.Forms.ComboBox)
                    AddHandler cbo.SelectedIndexChanged, AddressOf HandleViewOptionChange
                Else
                    If TypeOf c Is CheckBox Then
                        Dim chk As CheckBox = DirectCast(c, CheckBox)
                        AddHandler chk.CheckedChanged, AddressOf HandleViewOptionChange
                    Else
                        If TypeOf c Is System.Windows.Forms.TextBox Then
                            Dim txt As System.Windows.Forms.TextBox = DirectCast(c, System.Windows.Forms.TextBox)

                            AddHandler txt.TextChanged, AddressOf HandleViewOptionChange

                        Else
                            If TypeOf c Is RadioButton Then
                                Dim rb As RadioButton = DirectCast(c, RadioButton)
                                AddHandler rb.CheckedChanged, AddressOf HandleViewOptionChange
                            Else
                                ' Buttons count as option changes too: a click takes the same path
                                ' as a changed value.
                                If TypeOf c Is Button Then
                                    Dim btn As Button = DirectCast(c, Button)
                                    AddHandler btn.Click, AddressOf HandleViewOptionChange
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            'Process any children of this control
            If c.HasChildren Then
                SetupHandlers(c)
            End If
        Next
    End Sub

    Private Sub SetupStandardBehaviors()
        'Set up radio buttons contained in table layout panels to not have autosize and set ellipsis when text too large to fit
        For Each c As Control In Me.Controls
            ' Only TableLayoutPanels that are direct children of this control are visited; radio
            ' buttons nested deeper keep their own sizing.
            If TypeOf c Is TableLayoutPanel Then
                For Each rbc As Control In c.Controls
                    If TypeOf rbc Is RadioButton Then
                        With DirectCast(rbc, System.Windows.Forms.RadioButton)
                            .AutoEllipsis = True
                            .AutoSize = False
                        End With
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the first checked CheckBox found, in Controls order, among the direct children of
    ''' top-level TableLayoutPanels, or Nothing when none is checked.
    ''' </summary>
    Protected Function GetCheckedOption() As CheckBox
        Dim c As Control
        Dim cb As Control

        For Each c In Me.Controls
            If TypeOf c Is TableLayoutPanel Then
                For Each cb In c.Controls
                    If TypeOf cb Is CheckBox Then
                        If DirectCast(cb, System.Windows.Forms.CheckBox).Checked Then
                            Return DirectCast(cb, CheckBox)
                        End If
                    End If
                Next
            End If
        Next

        Return Nothing
    End Function

    Protected Function GetCheckedOption(value As String) As CheckBox
        Dim c As Control
        Dim cb As Control

        For Each c In Me.Controls
            If TypeOf c Is TableLayoutPanel Then
                For Each cb In c.Controls
                    If TypeOf cb Is CheckBox Then
                        If DirectCast(cb, CheckBox).Checked Then
                            Return DirectCast(cb, CheckBox)
                        End If
                    End If
                Next
            End If
        Next

        Return Nothing
    End Function

    Friend Function GetParameter() As List(Of ParameterGroup)
        Return m_parameter
    End Function

    Friend Function GetQueryID() As Integer
        Return m_queryID
    End Function

    Friend Overridable ReadOnly Property ViewTitle() As String
        Get
            Return m_viewTitle
        End Get
    End Property

    ''' <summary>
    ''' e is passed as Nothing, so handlers must not read it; the info panel reload runs only after
    ''' every handler has returned, since RaiseEvent calls them synchronously.
    ''' </summary>
    Protected Sub RaiseViewOptionsChangedEvent()
        RaiseEvent ViewOptionsChanged(Me, Nothing)
        frmMain.CurrentView().LoadCurrentInfoPanel()
    End Sub

    Friend Sub RefreshOptionsData()
        _initializing = True
        LoadOptions()
        _initializing = False
    End Sub

    Protected Overridable Sub LoadOptions()
        'Set individual options
    End Sub

    Protected Overridable Sub EnableControls()
        'Enable or Disable Controls
    End Sub

    ''' <summary>
    ''' Like InitializeQueryMaintenanceControl, this throws unless a subclass overrides it.
    ''' </summary>
    Protected Overridable Function GetViewData() As ViewDataBase
        Throw New Exception("GetViewData must be overridden by view options implementations")
    End Function

    ''' <summary>
    ''' Order matters: options are re-read before EnableControls so that enabling reflects the new
    ''' values, and both steps finish before listeners are notified.
    ''' </summary>
    Protected Overridable Sub HandleViewOptionChanged()
        If _initializing Then Return
        SetViewOptions()
        EnableControls()
        RaiseViewOptionsChangedEvent()
    End Sub

    Protected Overridable Sub HandleViewOptionChange(sender As System.Object, e As System.EventArgs)
        If _initializing Then Return
        ' Senders other than the six wired control types are dropped, so a call with any other
        ' sender does nothing.
        If (Not (TypeOf sender Is CheckBox) AndAlso Not (TypeOf sender Is System.Windows.Forms.ComboBox) AndAlso _
           Not (TypeOf sender Is System.Windows.Forms.NumericUpDown) AndAlso Not (TypeOf sender Is System.Windows.Forms.TextBox) AndAlso Not (TypeOf sender Is System.Windows.Forms.RadioButton) AndAlso Not (TypeOf sender Is Button)) Then Return
        HandleViewOptionChanged()
    End Sub

    Protected Overridable Sub SetViewOptions()
        'Must be implemented in any derived options views
    End Sub

    ''' <summary>
    ''' An added query runs SetViewOptions first, so the new selection is in m_queryID and
    ''' m_parameter before listeners react; deleted and edited queries only raise the event.
    ''' </summary>
    Private Sub CustomQueryAdded(ByVal queryID As Integer)
        SetViewOptions()
        RaiseViewOptionsChangedEvent()
    End Sub

    Private Sub CustomQueryDeleted(ByVal queryID As Integer)
        RaiseViewOptionsChangedEvent()
    End Sub

    Private Sub CustomQueryEdited(ByVal queryID As Integer)
        RaiseViewOptionsChangedEvent()
    End Sub

    Public Overridable Sub LoadCustomLayout()
    End Sub
End Class
