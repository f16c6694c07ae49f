' Applies translated text to Windows Forms controls, tool strip items and a notify icon. Each
' element's Tag, or a tooltip that begins with "t0", is treated as a resource key and replaced
' with GetText's result. The Control overload walks a form's control tree recursively, chooses its
' action by control type and hands menus and tool strips to private item overloads that descend
' into drop-downs. SetupTelerikSpellCheck separately loads a dictionary file named after the
' current language.
Imports System.Windows.Forms
Imports System.Globalization
Imports System.IO
Imports Telerik.WinControls.RichTextBox.Proofing

Public Class LanguageSupport


    Public Shared Sub LoadLanguageElements(ByVal F As Form, ByVal TT As ToolTip)
        ' Call this function when the form is initialized to set any button displays etc.
        ' Load main form OK and Cancel Buttons

        For Each B As Button In F.Controls.OfType(Of Button)()
            ' Only tooltips starting with "t0" are treated as keys; any other tooltip is kept as
            ' literal text. Only the direct child buttons of F are visited, not buttons nested in
            ' containers.
            If TT.GetToolTip(B).StartsWith("t0") Then TT.SetToolTip(B, GetText(TT.GetToolTip(B)))
        Next
    End Sub


    Public Shared Sub LoadLanguageElements(ByVal CC As System.Windows.Forms.Control)
        Dim arr As String()
        If TypeOf CC Is Form Then
            ' A form's Tag is its caption key; Tag is an Object and is converted implicitly to a
            ' string for the check and the lookup.
            If Not String.IsNullOrEmpty(CType(CC, Form).Tag) Then CC.Text = GetText(CStr(CC.Tag))
        End If
        For Each C As Control In CC.Controls


            If TypeOf C Is Label Then
                If Not String.IsNullOrEmpty(C.Tag) Then CType(C, Label).Text = GetText(C.Tag)

                If TypeOf C Is LinkLabel Then
                    Dim LL = CType(C, LinkLabel)
                    ' LinkLabel derives from Label, so it reaches this point; the link area is
                    ' reset to cover the whole translated text, whose length usually differs from
                    ' the designer text.
                    Dim LK As New LinkArea(0, C.Text.Length)
                    LL.LinkArea = LK

                End If

                ' Skips the remaining type checks and goes straight to the recursion step, so a
                ' label is never also tested as another type.
                GoTo HandleGroupBoxes
            End If


            If TypeOf C Is Button Then

                If Not String.IsNullOrEmpty(C.Tag) Then CType(C, Button).Text = GetText(C.Tag)
                ' Any exception while finding or translating the tooltip is swallowed, and the
                ' button keeps its current tooltip.
                Try

                    If Not IsNothing(C.FindForm()) Then

                        Dim tempc As IEnumerable(Of ToolTip) = C.FindForm.Controls.OfType(Of ToolTip)()

                        If tempc.Count > 0 Then
                            If tempc.ElementAtOrDefault(1).GetToolTip(C).StartsWith("t0") Then tempc.ElementAtOrDefault(1).SetToolTip(C, GetText(tempc.ElementAtOrDefault(1).GetToolTip(C)))
                        End If
                    End If
                Catch ex As Exception
                End Try
                GoTo HandleGroupBoxes
            End If
            If TypeOf C Is DialogBoxHeadingControl Then
                If Not String.IsNullOrEmpty(C.Tag) Then
                    ' The Tag holds two keys separated by "|", heading first and subheading
                    ' second; for example, "t01|t02" gives arr = {"t01", "t02"}. An empty part
                    ' leaves that label unchanged.
                    arr = (C.Tag.ToString()).Split(("|").ToCharArray())
                    If Not String.IsNullOrEmpty(arr(0)) Then CType(C, DialogBoxHeadingControl).lblHeading.Text = GetText(arr(0))
                    If Not String.IsNullOrEmpty(arr(1)) Then CType(C, DialogBoxHeadingControl).lblSubheading.Text = GetText(arr(1))
                End If
            ElseIf TypeOf C Is HeaderPanel Then
                If Not String.IsNullOrEmpty(C.Tag) Then CType(C, HeaderPanel).Label1.Text = GetText(C.Tag)
            ElseIf TypeOf C Is InfoPanelHeadingControl Then
                If Not String.IsNullOrEmpty(C.Tag) Then CType(C, InfoPanelHeadingControl).lblHeading.Text = GetText(C.Tag)
            ElseIf TypeOf C Is CheckBox Then
                If Not String.IsNullOrEmpty(C.Tag) Then C.Text = GetText(C.Tag)
            ElseIf TypeOf C Is RadioButton Then
                If Not String.IsNullOrEmpty(C.Tag) Then C.Text = GetText(C.Tag)
            ElseIf TypeOf C Is MenuStrip Then
                Dim MS As MenuStrip = CType(C, MenuStrip)
                For Each TS As ToolStripMenuItem In MS.Items
                    LoadLanguageElements(TS)
                Next
            ElseIf TypeOf C Is ToolStrip Then
                Dim TS As ToolStrip = CType(C, ToolStrip)
                ' On a tool strip, only buttons and drop-down buttons are translated here; other
                ' item kinds keep their text.
                For Each TSI As ToolStripButton In TS.Items.OfType(Of ToolStripButton)()
                    LoadLanguageElements(TSI)
                Next
                For Each TSI2 As ToolStripDropDownButton In TS.Items.OfType(Of ToolStripDropDownButton)()
                    LoadLanguageElements(TSI2)
                Next
            ElseIf TypeOf C Is GroupBox Then
                If Not String.IsNullOrEmpty(C.Tag) Then C.Text = GetText(C.Tag)
HandleGroupBoxes:

            End If

            ' Runs for every child that has children, including panels and other containers not
            ' matched above, so nested controls are translated at any depth.
            If C.Controls.Count > 0 Then
                ' Recursively call
                LoadLanguageElements(C)
            End If
        Next
    End Sub
    Public Shared Sub LoadLanguageElements(ByVal NI As NotifyIcon)
        If Not String.IsNullOrEmpty(NI.Tag) Then NI.Text = GetText(NI.Tag)
    End Sub

    Private Shared Sub LoadLanguageElements(ByVal I As ToolStripMenuItem)
        ' Call for menustrips
        If I.HasDropDownItems Then
            ' Children are translated before the item itself, and only ToolStripMenuItem entries
            ' are visited, so separators and other item kinds are skipped.
            For Each TS As ToolStripMenuItem In I.DropDownItems.OfType(Of ToolStripMenuItem)()
                LoadLanguageElements(TS)
            Next
        End If
        If Not String.IsNullOrEmpty(I.Tag) Then I.Text = GetText(I.Tag)
        If Not String.IsNullOrEmpty(I.ToolTipText) AndAlso I.ToolTipText.StartsWith("t0") Then I.ToolTipText = GetText(I.ToolTipText)
    End Sub


    Public Shared Function GetText(ByVal key As String) As String
        Dim Result As String = Language.GetSingleTonInstace.GetDisplayText(key)
        ' A missing or empty resource yields a visible marker followed by the key; for example,
        ' key "t0123" gives "!NOT_SPECIFIED! - t0123" instead of blank text.
        If String.IsNullOrEmpty(Result) Then Result = "!NOT_SPECIFIED! - " & key
        Return Result
    End Function

    ''' <summary>
    ''' Translates only the top-level buttons and menu items of the strip by Tag. Unlike the Control
    ''' path, it does not descend into drop-downs and does not translate tooltips.
    ''' </summary>
    Public Shared Sub LoadLanguageElements(ByVal toolStrip As ToolStrip)
        For Each TS As ToolStripButton In toolStrip.Items.OfType(Of ToolStripButton)()
            If Not String.IsNullOrEmpty(TS.Tag) Then TS.Text = GetText(TS.Tag)
        Next
        For Each TS As ToolStripMenuItem In toolStrip.Items.OfType(Of ToolStripMenuItem)()
            If Not String.IsNullOrEmpty(TS.Tag) Then TS.Text = GetText(TS.Tag)
        Next
    End Sub

    Private Shared Sub LoadLanguageElements(ByVal i As ToolStripButton)
        ' The Tag is used only when it is a String, so a button that carries some other object in
        ' its Tag keeps its text.
        If TypeOf i.Tag Is String Then
            If Not String.IsNullOrEmpty(i.Tag) Then i.Text = GetText(i.Tag)
        End If
        If Not String.IsNullOrEmpty(i.ToolTipText) AndAlso i.ToolTipText.StartsWith("t0") Then i.ToolTipText = GetText(i.ToolTipText)
    End Sub

    Private Shared Sub LoadLanguageElements(ByVal i As ToolStripDropDownButton)
        ' Call for menustrips
        If i.HasDropDownItems Then
            For Each TS As ToolStripMenuItem In i.DropDownItems.OfType(Of ToolStripMenuItem)()
                LoadLanguageElements(TS)
            Next
        End If
        If Not String.IsNullOrEmpty(i.Tag) Then i.Text = GetText(i.Tag)
    End Sub

    Public Shared Function SetupTelerikSpellCheck(ByVal C As Telerik.WinControls.UI.RadSpellChecker) As Boolean
        Dim SpellCheckLoaded As Boolean = False
        Dim ISCS As [Telerik].WinControls.UI.IControlSpellChecker = C.GetControlSpellChecker(GetType(System.Windows.Forms.TextBox))
        Dim DSC As DocumentSpellChecker = TryCast(ISCS.SpellChecker, DocumentSpellChecker)
        Dim dataFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        ' Lists every file in the dictionary folder under the common application data path, with
        ' separators adjusted for the platform. Directory.GetFiles throws if the folder does not
        ' exist.
        Dim Dicts As String() = System.IO.Directory.GetFiles(dataFolder & "\Talsalix Group International\Calibration Recall 4\Dictionary".Replace("\"c, IO.Path.DirectorySeparatorChar))
        For Each D As String In Dicts
            'look for DE-de or EN-US
            If System.IO.Path.GetFileNameWithoutExtension(D) = Language.GetSingleTonInstace.CurrentResourceLanguage Then
                SpellCheckLoaded = True
                'add it to spell cker
                Dim DLang As CultureInfo = New CultureInfo(IO.Path.GetFileNameWithoutExtension(D))
                Dim DC As WordDictionary = New WordDictionary()
                Using s As New FileStream(D, FileMode.Open, FileAccess.Read, FileShare.Read)
                    DC.Load(s)
                End Using
                DSC.AddDictionary(DC, DLang)


                ' The checking culture comes from Language.CurrentCulture rather than DLang. The
                ' loop stops at the first match, so at most one dictionary is added, and the
                ' function returns True only when one was loaded.
                DSC.SpellCheckingCulture = Language.GetSingleTonInstace.CurrentCulture
                Exit For

            End If
        Next
        Return SpellCheckLoaded

    End Function

End Class
