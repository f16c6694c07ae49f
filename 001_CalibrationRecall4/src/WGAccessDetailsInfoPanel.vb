' Edits the access rights of the record that is current in ParentBindingSource. Those rights are
' held in its "Access" column as a 255-character string of "0" and "1" flags. The super-user radio
' fills all 255 flags with "1", then checks and locks every checkbox in Panel1. The specific radio
' keeps the first eight flags, zeroes the rest and unlocks the checkboxes. After that, each of the
' eight checkboxes writes its own flag at positions 0 to 7 through GetAccessRight and
' UpdateAccess, and the save button hands off to SaveChanges.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports SWP = System.Windows.Forms.ToolStripItemDisplayStyle


Public Class WGAccessDetailsInfoPanel
    Inherits DetailsInfoPanelBase

    ''' <summary>
    ''' The mode last picked by a radio handler, either FormTypes.SuperUser or FormTypes.Specific;
    ''' nothing shown here reads it.
    ''' </summary>
    Private _Type As Integer
    ''' <summary>
    ''' The row of the current record. Every method that writes Access fetches it again from
    ''' ParentBindingSource.Current, so it follows the selected record.
    ''' </summary>
    Private _dr As DataRow

    Public Sub New()

        ' This runs before InitializeComponent, so the language is set before any control of this
        ' panel is created.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()

    End Sub

    Private Sub SaveToolButton_Click(sender As Object, e As EventArgs) Handles SaveToolStripButton.Click
        SaveChanges()
    End Sub

    Protected Overrides Sub SetTitleText(titleText As String)


        Dim txt As String = ""
        If String.IsNullOrEmpty(titleText) Then
            txt = LanguageSupport.GetText("t000487")

        Else
            ' Each & is doubled, which is the Windows Forms escape for a literal ampersand, so a
            ' name like "R&D" is shown as written.
            txt = String.Format(LanguageSupport.GetText("t000479"), titleText.Replace("&", "&&"))
        End If
        Me.InfoPanelHeadingControl1.HeadingText = txt

    End Sub

    Private Sub radioSuperUser_Click(sender As Object, e As EventArgs) Handles radioSuperUser.Click

        _dr = DirectCast(Me.ParentBindingSource.Current, DataRowView).Row
        Dim str As String = String.Empty
        Dim i As Integer = 0
        ' The loop runs for i = 0 to 254, which is 255 times, giving 255 "1" characters: the full
        ' length that UpdateAccess keeps.
        Do
            str &= "1"
            i += 1
        Loop Until i > 254
        _dr("Access") = str

        Dim l As New List(Of CheckBox)
        ' Setting Checked here does not raise the checkboxes' Click handlers, so the flags come
        ' only from the string written above.
        For Each item As Control In Panel1.Controls
            If TypeOf (item) Is CheckBox Then
                DirectCast(item, CheckBox).Enabled = False
                DirectCast(item, CheckBox).Checked = True
            End If
        Next
        _Type = FormTypes.SuperUser

    End Sub

    Private Sub radioSpecific_Click(sender As Object, e As EventArgs) Handles radioSpecific.Click

        _dr = DirectCast(Me.ParentBindingSource.Current, DataRowView).Row
        ' An empty Access string is left empty here; UpdateAccess pads it with zeros on the next
        ' checkbox click.
        If _dr("Access").ToString <> "" Then
            ' The first eight flags, the ones the checkboxes own, are kept. The loop below adds
            ' 247 zeros (i = 0 to 246), so 8 + 247 gives 255 characters.
            Dim strSu As String = _dr("Access").ToString.Substring(0, 8)
            Dim str1 As String = String.Empty
            Dim i As Integer = 0
            Do
                str1 &= "0"
                i += 1
            Loop Until i > 246
            _dr("Access") = strSu + str1
        End If


        Dim l As New List(Of CheckBox)
        For Each item As Control In Panel1.Controls
            If TypeOf (item) Is CheckBox Then
                DirectCast(item, CheckBox).Enabled = True
            End If
        Next
        _Type = FormTypes.Specific

    End Sub

    ''' <summary>
    ''' The eight handlers differ only in the flag position, from 0 for this box up to 7 for
    ''' chkUsersandWG, matching the eight characters that radioSpecific keeps. They handle Click
    ''' rather than CheckedChanged, so only a user click writes a flag.
    ''' </summary>
    Private Sub chkAandDInstruments_CheckedChanged(sender As Object, e As EventArgs) Handles chkAandDInstruments.Click

        ' With no row behind the current item there is nothing to write, so the click is ignored.
        If DirectCast(Me.ParentBindingSource.Current, DataRowView).Row Is Nothing Then
            Return
        End If


        Dim access As String = Me.GetAccessRight(CType(sender, CheckBox))
        Me.UpdateAccess(0, access)

    End Sub

    Private Sub chkEditGenInstrument_CheckedChanged(sender As Object, e As EventArgs) Handles chkEditGenInstrument.Click

        If DirectCast(Me.ParentBindingSource.Current, DataRowView).Row Is Nothing Then
            Return
        End If


        Dim access As String = Me.GetAccessRight(CType(sender, CheckBox))
        Me.UpdateAccess(1, access)

    End Sub

    Private Sub chkEditInsDateCurStat_CheckedChanged(sender As Object, e As EventArgs) Handles chkEditInsDateCurStat.Click

        If DirectCast(Me.ParentBindingSource.Current, DataRowView).Row Is Nothing Then
            Return
        End If

        Dim access As String = Me.GetAccessRight(CType(sender, CheckBox))
        Me.UpdateAccess(2, access)

    End Sub

    Private Sub chkAEDInsHistory_CheckedChanged(sender As Object, e As EventArgs) Handles chkAEDInsHistory.Click

        If DirectCast(Me.ParentBindingSource.Current, DataRowView).Row Is Nothing Then
            Return
        End If

        Dim access As String = Me.GetAccessRight(CType(sender, CheckBox))
        Me.UpdateAccess(3, access)

    End Sub

    Private Sub chkAandDRIN_CheckedChanged(sender As Object, e As EventArgs) Handles chkAandDRIN.Click

        If DirectCast(Me.ParentBindingSource.Current, DataRowView).Row Is Nothing Then
            Return
        End If

        Dim access As String = Me.GetAccessRight(CType(sender, CheckBox))
        Me.UpdateAccess(4, access)

    End Sub

    Private Sub chkEditRIN_CheckedChanged(sender As Object, e As EventArgs) Handles chkEditRIN.Click

        If DirectCast(Me.ParentBindingSource.Current, DataRowView).Row Is Nothing Then
            Return
        End If

        Dim access As String = Me.GetAccessRight(CType(sender, CheckBox))
        Me.UpdateAccess(5, access)


    End Sub

    Private Sub chkCustomizeDB_CheckedChanged(sender As Object, e As EventArgs) Handles chkCustomizeDB.Click
        If DirectCast(Me.ParentBindingSource.Current, DataRowView).Row Is Nothing Then
            Return
        End If

        Dim access As String = Me.GetAccessRight(CType(sender, CheckBox))
        Me.UpdateAccess(6, access)
    End Sub

    Private Sub chkUsersandWG_CheckedChanged(sender As Object, e As EventArgs) Handles chkUsersandWG.Click
        If DirectCast(Me.ParentBindingSource.Current, DataRowView).Row Is Nothing Then
            Return
        End If

        Dim access As String = Me.GetAccessRight(CType(sender, CheckBox))
        Me.UpdateAccess(7, access)
    End Sub

    'This routine gets the access right from the control passed into it by returning "1" if it is checked and "0" if not.
    Private Function GetAccessRight(chkBox As CheckBox) As String

        If (chkBox.Checked) Then
            Return "1"
        Else
            Return "0"
        End If

    End Function


    ''' <summary>
    ''' Replaces the single character at pos and keeps the length at 255. For pos 3, characters 0 to
    ''' 2 are kept, then access, then characters 4 to 254. A shorter stored string is first padded
    ''' with "0" to 255 characters, and anything past position 254 is dropped.
    ''' </summary>
    Private Sub UpdateAccess(pos As Integer, access As String)

        _dr = DirectCast(Me.ParentBindingSource.Current, DataRowView).Row

        Dim s As String = _dr("Access").ToString.PadRight(255, "0"c)
        Dim sFirst As String = String.Empty
        Dim sNew As String = String.Empty
        Dim sEnd As String = String.Empty

        ' Both branches produce the same layout; for pos 0, sFirst would simply be empty.
        If pos <> 0 Then

            sFirst = s.Substring(0, pos)
            ' The tail starts after the replaced character: for pos 5 this is Substring(6, 249),
            ' which covers characters 6 to 254.
            sEnd = s.Substring(pos + 1, 255 - pos - 1)
            sNew = String.Format("{0}{1}{2}", sFirst, access, sEnd)

        Else

            sEnd = s.Substring(pos + 1, 255 - pos - 1)
            sNew = String.Format("{0}{1}", access, sEnd)

        End If

        ' Only the in-memory row changes here.
        _dr("Access") = sNew

    End Sub

End Class
