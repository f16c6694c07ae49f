''' <summary>
''' Gives callers direct access to the inner combo box.
''' </summary>
Public Class FlatComboBox

    Public ReadOnly Property ComboBox() As ComboBox
        Get
            Return ComboBox1
        End Get
    End Property

End Class
