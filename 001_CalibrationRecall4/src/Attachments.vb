' Copies user files into a folder tree under an attachments root and records them in
' tblAttachments. Files are grouped by view type name and parent record ID. The table stores each
' path relative to the root, so GetAbsolutePath joins it with the current AttachmentsFolder when a
' file is opened or deleted. AttachmentsFolder takes the root from the stored Settings, and
' GetAttachmentsFolder falls back to a default under the user's Documents folder.
Imports System.IO

Public Class Attachments

    Private _dataHelper As DataHelper

    Friend Sub New(ByVal connectionString As String)
        _dataHelper = New DataHelper(connectionString)
    End Sub

    Public Property AttachmentsFolder() As String
        Get
            Dim tmpFolder As String = String.Empty
            ' If no Settings record is found, tmpFolder stays empty and the default folder is
            ' returned.
            Dim set_ttings As Settings = Settings.GetSettings(_dataHelper.ConnectionString)

            If Not IsNothing(set_ttings) Then
                tmpFolder = set_ttings.AttachmentsPath
            End If
            Return GetAttachmentsFolder(tmpFolder)
        End Get
        Set(ByVal Value As String)
            Dim set_ttings As Settings = Settings.GetSettings(_dataHelper.ConnectionString)
            set_ttings.AttachmentsPath = Value
            set_ttings.Save()
        End Set
    End Property

    Public Shared Function GetAttachmentsFolder(ByVal settingsAttachmentsFolder As String) As String
        ' A path that is set but no longer exists on disk also falls back, for example to
        ' Documents\CalibrationRecall\Attachments.
        If String.IsNullOrEmpty(settingsAttachmentsFolder) OrElse Not Directory.Exists(settingsAttachmentsFolder) Then
            settingsAttachmentsFolder = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            settingsAttachmentsFolder = Path.Combine(settingsAttachmentsFolder, "CalibrationRecall", "Attachments")
        End If
        Return settingsAttachmentsFolder
    End Function

    Private Function GetAbsolutePath(ByVal viewID As Integer, ByVal parentRecordID As Integer) As String
        Dim folder As String
        ' The view ID is cast to the ViewTypes enum and its name becomes the folder, so view 2 and
        ' record 42 give root\<name of view 2>\42. An ID with no enum member yields its number as
        ' the folder name.
        Dim vType As ViewDataBase.ViewTypes = CType(viewID, ViewDataBase.ViewTypes)
        folder = Path.Combine(AttachmentsFolder, vType.ToString)
        Return Path.Combine(folder, parentRecordID.ToString)
    End Function

    ''' <summary>
    ''' Returns the folder where the attachments document stored.
    ''' </summary>
    Public Function GetAbsolutePath(ByVal attachmentID As Integer) As String
        Dim strsql As String
        Dim obj As Object

        strsql = String.Format("SELECT RelativePath from tblAttachments WHERE attachmentID = {0}", attachmentID)

        obj = _dataHelper.ExecuteScalar(strsql)

        ' Returns an empty string when no row matches or RelativePath is blank, and
        ' DeleteAttachment then skips the file deletion.
        If Not IsNothing(obj) AndAlso Not String.IsNullOrEmpty(obj.ToString) Then
            Dim relativePath As String = CType(obj, String)
            Return Path.Combine(AttachmentsFolder, relativePath)
        End If
        Return String.Empty
    End Function

    Private Shared Function GetRelativePath(ByVal viewID As Integer, ByVal parentRecordID As Integer) As String
        Dim vType As ViewDataBase.ViewTypes = CType(viewID, ViewDataBase.ViewTypes)
        ' Builds the same view and record path as the private GetAbsolutePath, but without the
        ' root. AddAttachment stores this part so records stay valid if the root changes.
        Return Path.Combine(vType.ToString, parentRecordID.ToString)
    End Function

    Public Function GetAttachmentList(ByVal parentRecordID As Integer, ByVal ViewID As Integer) As DataSet
        Dim strSQL As String
        strSQL = String.Format("Select AttachmentID, FileName from tblAttachments where ViewID={0} and ParentRecordID={1}", ViewID, parentRecordID)

        Return _dataHelper.ExecuteDataset(strSQL)
    End Function

    Public Sub AddAttachment(ByVal parentRecordID As Integer, ByVal viewID As Integer, ByVal sourceFilePath As String)
        ' get the directory which is to be created as the attachments folder
        Dim absolutePath As String = Me.GetAbsolutePath(viewID, parentRecordID)
        ' if the directory is not present then create the directory
        If Not System.IO.Directory.Exists(absolutePath) Then
            System.IO.Directory.CreateDirectory(absolutePath)
        End If
        ' get the file name
        Dim fileName As String = Path.GetFileName(sourceFilePath)

        ' join to get the full path of the destination file
        Dim destinationFilePath As String = Path.Combine(absolutePath, fileName)
        ' copy the file to the proposed directory
        File.Copy(sourceFilePath, destinationFilePath, True)

        Dim relativePath As String = GetRelativePath(viewID, parentRecordID)

        ' SAVE INFO ABOUT NEW ATTACHMENT TO THE DATABASE
        Dim strsql As String = String.Format("Insert into tblAttachments (ViewID, ParentRecordID, FileName, RelativePath) values ({0},{1},?,?)", viewID, parentRecordID)
        Dim paramList As New List(Of Data.OleDb.OleDbParameter)

        paramList.Add(DataHelper.GetParameter("FileName", fileName, False))
        ' The stored RelativePath includes the file name, for example <view name>\42\report.pdf,
        ' which GetAbsolutePath joins to the root.
        paramList.Add(DataHelper.GetParameter("RelativePath", Path.Combine(relativePath, fileName), False))

        _dataHelper.ExecuteNonQuery(strsql, paramList.ToArray)
    End Sub

    Public Sub DeleteAttachment(ByVal attachmentID As Integer)
        ' get the path of the attachment to be deleted
        Dim absolutePath As String
        Dim affectedRows As Integer
        Dim strsql As String

        ' get the absolute path of the attachment while its record still exists
        absolutePath = Me.GetAbsolutePath(attachmentID)

        ' The path must be read first, because it comes from the row this statement removes.
        strsql = String.Format("Delete * from tblAttachments where attachmentID ={0}", attachmentID)
        ' delete the attachment from the Attachments table
        affectedRows = _dataHelper.ExecuteNonQuery(strsql)

        ' The file is removed only if a row was actually deleted, so an unknown ID leaves the disk
        ' untouched.
        If affectedRows > 0 Then
            ' delete the corresponding file
            If Not String.IsNullOrEmpty(absolutePath) Then
                File.Delete(absolutePath)
            End If
        End If

    End Sub
End Class
