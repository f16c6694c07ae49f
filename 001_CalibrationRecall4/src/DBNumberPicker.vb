Option Strict On
Imports System.Windows.Forms

Public Class DBNumberPicker
    Inherits NumericUpDown
    Dim _isNull As Boolean ' It is true if the underlying property value is null. 
    Dim _flagging As Boolean ' True if validating or closing up 

    Private Sub SetDBValue( _
    ByVal val As Object)

        ' This method is called when the control's value changes after 
        ' validation. The subroutine sets the underlying value. 
        If _flagging Then Return
        _flagging = True
        Try
            If Convert.IsDBNull(val) OrElse IsNothing(val) Then
                ' Handle null value. 
                ' Set a flag, set the underlying value to null. 
                _isNull = True
                MyBase.Value = 0
            ElseIf IsNumeric(val) Then
                ' Handle valid value. 
                ' Put the control in non-null state, 
                ' set the underlying value to the control value. 
                _isNull = False
                MyBase.Value = CDec(val)
            End If
        Finally
            _flagging = False
        End Try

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
            SetDBValue(value)
        End Set
    End Property

    Private Sub my_ValueChanged(sender As Object, e As EventArgs) Handles Me.ValueChanged
        Dim t As NumericUpDown = CType(sender, NumericUpDown)
        SetDBValue(t.Value)
    End Sub

End Class
