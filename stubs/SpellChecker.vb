' Stand-in for the Telerik spell checker (RadSpellChecker and its proofing classes): a word list
' dictionary, one word a line; Check finds the words of a text box not in it and lets the user
' replace each.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace Telerik.WinControls
    Friend Module Placeholder
    End Module
End Namespace

Namespace Telerik.WinControls.RichTextBox.Proofing

    Public Class WordDictionary
        Friend ReadOnly Words As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

        Public Sub Load(ByVal stream As IO.Stream)
            Using reader As New IO.StreamReader(stream)
                Dim line = reader.ReadLine()
                While line IsNot Nothing
                    If line.Trim() <> "" Then Words.Add(line.Trim())
                    line = reader.ReadLine()
                End While
            End Using
        End Sub
    End Class

    Public Class DocumentSpellChecker
        Private ReadOnly _dictionaries As New Dictionary(Of String, WordDictionary)
        Public Property SpellCheckingCulture As CultureInfo = CultureInfo.CurrentCulture

        Public Sub AddDictionary(ByVal dictionary As WordDictionary, ByVal culture As CultureInfo)
            _dictionaries(culture.Name) = dictionary
        End Sub

        Public Function CheckWordIsCorrect(ByVal word As String) As Boolean
            Dim d As WordDictionary = Nothing
            If Not _dictionaries.TryGetValue(SpellCheckingCulture.Name, d) Then d = _dictionaries.Values.FirstOrDefault()
            If d Is Nothing Then Return True
            Return d.Words.Contains(word) OrElse Regex.IsMatch(word, "^[\d\W]+$")
        End Function
    End Class

End Namespace

Namespace Telerik.WinControls.UI

    Public Interface IControlSpellChecker
        ReadOnly Property SpellChecker As Object
    End Interface

    Friend Class TextBoxSpellChecker
        Implements IControlSpellChecker
        Friend ReadOnly Checker As New Telerik.WinControls.RichTextBox.Proofing.DocumentSpellChecker

        Public ReadOnly Property SpellChecker As Object Implements IControlSpellChecker.SpellChecker
            Get
                Return Checker
            End Get
        End Property
    End Class

    Public Class RadSpellChecker
        Inherits System.ComponentModel.Component

        Private ReadOnly _textBoxChecker As New TextBoxSpellChecker
        Public Property EnableCompleteMessageBox As Boolean = True

        ' Asks for each word the dictionary lacks; the answer replaces it, an empty answer keeps it.
        Public Shared Property AskReplacement As Func(Of String, String) =
            Function(word) InputBox(String.Format("""{0}"" is not in the dictionary. Replace it with:", word), "Spell check", word)

        Public Function GetControlSpellChecker(ByVal controlType As Type) As IControlSpellChecker
            ' The controlType argument is ignored here, so every control type gets the one text
            ' box checker. Telerik's RadSpellChecker instead hands back the checker registered for
            ' the type it is given.
            Return _textBoxChecker
        End Function

        Public Sub Check(ByVal control As Control)
            Dim box = TryCast(control, TextBoxBase)
            If box Is Nothing Then Return
            Dim checker = _textBoxChecker.Checker
            box.Text = Regex.Replace(box.Text, "[\p{L}']+", Function(m)
                                                                Dim word = m.Value.Trim("'"c)
                                                                If word = "" OrElse checker.CheckWordIsCorrect(word) Then Return m.Value
                                                                ' Each unknown word goes to the single
                                                                ' AskReplacement prompt, where Telerik's checker
                                                                ' opens its own spelling dialog with suggestions.
                                                                Dim answer = AskReplacement(word)
                                                                Return If(String.IsNullOrEmpty(answer), m.Value, m.Value.Replace(word, answer))
                                                            End Function)
            If EnableCompleteMessageBox Then MessageBox.Show("The spelling check is complete.")
        End Sub
    End Class

End Namespace
