Imports System.Windows.Forms
Public Class Helpers

    ''' <summary>
    ''' Examples: "" gives "000001", "A9" gives "B0", "az" gives "ba", "zz" gives "zza", and "12.9"
    ''' gives "13.0". A carry moves left through 9, Z and z, and a dot is kept in place.
    ''' </summary>
    Public Shared Function IncrementString(ByRef cValue As String, ByVal maxlength As Integer) As String
        'Increments a number, inputed as string,
        'Increments each number until an 9 is achived
        'at this point, the previous segement is incremented

        'letter increments
        '    a --> b    |    A --> B    

        'when z --> a, the previous segment is incremented
        Dim vchr As String = String.Empty
        Dim g1 As String = String.Empty
        Dim work As String = String.Empty

        'Hanlde blank value
        If cValue = "" Then
            work = "000001"
        ElseIf cValue.ToUpper = New String("Z", Len(cValue)) Then
            work = cValue & "a"
        Else
            vchr = Right(cValue, 1)
            g1 = Left(cValue, Len(cValue) - 1)

            If vchr = "." Then
                work = IncrementString(g1, maxlength) & "."
            ElseIf IsNumeric(vchr) Then
                If vchr = "9" Then
                    work = If(g1 = "", "1", IncrementString(g1, maxlength)) & 0
                Else
                    work = g1 & Val(vchr) + 1
                End If

            Else ' not IsNumeric(vchr)
                ' A final character that is not a digit, letter or dot gets a "0" appended rather
                ' than being changed.
                Select Case Asc(vchr)
                    Case Is < 65 'not A-Z or a-z
                        work = cValue & "0"
                    Case 65 To 90 ' A -> Z
                        If vchr = "Z" Then
                            work = IncrementString(g1, maxlength) & "A"
                        Else
                            work = g1 & Chr(Asc(vchr) + 1)
                        End If
                    Case 91 To 96 'not A-Z or a-z
                        work = cValue & "0"
                    Case 97 To 122
                        If vchr = "z" Then
                            work = IncrementString(g1, maxlength) & "a"
                        Else
                            work = g1 & Chr(Asc(vchr) + 1)
                        End If
                    Case Is > 122 'not A-Z or a-z
                        work = cValue & "0"
                End Select
            End If
        End If

        If (work.Length > maxlength) Then
            work = work.Substring(0, maxlength)
        End If

        Return work
    End Function
    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal.
    ''' </summary>
    Public Shared Function HandleApostropheValues(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function
End Class
