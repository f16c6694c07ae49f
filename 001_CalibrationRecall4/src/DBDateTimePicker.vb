Imports System.Globalization

Public Class DBDateTimePicker
    Inherits DateTimePicker

    Dim _isNull As Boolean ' It is true if the underlying property value is null. 
    Dim _flagging As Boolean ' True if validating or closing up 

    Dim ci As New System.Globalization.CultureInfo(SharedSettings.Value("lang").Trim)

    Sub New()
        Me.MinDate = New Date(1960, 1, 1)
        Me.Format = DateTimePickerFormat.Custom

    End Sub

    Private Sub SetControlValue( _
   ByVal val As Object)

        ' This method is called when the underlying propery value changes. 

        If _flagging Then Return
        _flagging = True

        If Convert.IsDBNull(val) OrElse IsNothing(val) Then
            ' Handle null value. 
            ' Set a flag, put the control in an empty state. 
            If _isNull = False Then
                _isNull = True
                Me.CustomFormat = " " ' String.empty blows up the format string!
            End If
        ElseIf val < Me.MinDate Then

            'if the val is before the minDate (default to 1/1/1753, set to 1/1/1960) then change it to 1/1/1960
            _isNull = False
            Me.CustomFormat = ci.DateTimeFormat.ShortDatePattern
            MyBase.Value = Convert.ToDateTime(Me.MinDate).Date
        ElseIf IsDate(val) Then
            ' Handle valid value. 
            ' Put the control in non-null state. 
            _isNull = False
            Me.CustomFormat = ci.DateTimeFormat.ShortDatePattern
            MyBase.Value = Convert.ToDateTime(val).Date
        End If
        ' Mono's picker does not redraw when only its format changes (to or from the empty one).
        Invalidate()

        _flagging = False

    End Sub

    Private Sub SetDBValue( _
    ByVal val As Object)

        Dim ciCurr As CultureInfo = New CultureInfo(SharedSettings.Value("lang").Trim)

        ' This method is called when the control's value changes after 
        ' validation. The subroutine sets the underlying value. 

        If _flagging Then Return
        _flagging = True

        'if the val is before the minDate (default to 1/1/1753, set to 1/1/1960) then treat it as null
        If Not Convert.IsDBNull(val) AndAlso Not IsNothing(val) AndAlso CDate(val) < Me.MinDate Then
            val = DBNull.Value
        End If

        If Convert.IsDBNull(val) OrElse IsNothing(val) Then
            ' Handle null value. 
            ' Set a flag, set the underlying value to null. 
            If _isNull = False Then
                _isNull = True
                Me.CustomFormat = " " ' String.empty blows up the format string!
                Me.Format = DateTimePickerFormat.Custom
            End If
        ElseIf IsDate(val) Then
            ' Handle valid value. 
            ' Put the control in non-null state, 
            ' set the underlying value to the control value. 
            _isNull = False
            Me.CustomFormat = ciCurr.DateTimeFormat.ShortDatePattern

            Dim newDT As DateTime = Convert.ToDateTime(val)
            MyBase.Value = newDT.Date

            Me.Format = DateTimePickerFormat.Custom
        End If

        Invalidate()
        For Each b As Binding In Me.DataBindings
            b.WriteValue()
        Next

        _flagging = False

    End Sub

    Public Overloads Property Value() As Object
        ' Wrap the underlying value with a control property.
        ' Use this instead of the .Value property of the base control.
        Get
            If _isNull Then
                Return DBNull.Value
            Else
                Return MyBase.Value
            End If
        End Get
        Set(ByVal value As Object)
            SetControlValue(value)
        End Set
    End Property

    Public Sub SetValue(Value As Object)
        'to trigger events since they do not fire when value is set directly
        SetDBValue(Value)
    End Sub

    Private Sub DBDateTimePicker_CloseUp(sender As Object, e As EventArgs) Handles Me.CloseUp
        SetDBValue(MyBase.Value)
    End Sub

    Private Sub DBDateTimePicker_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
            SetDBValue(Convert.DBNull)
        End If
    End Sub
    Private Sub DBDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles Me.ValueChanged
        Dim t As DateTimePicker = CType(sender, DateTimePicker)
        SetDBValue(t.Value)
    End Sub
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'DBDateTimePicker
        '
        Me.ResumeLayout(False)

    End Sub
End Class
