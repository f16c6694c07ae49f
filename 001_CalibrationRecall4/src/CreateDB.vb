Imports System.IO

''' <summary>
''' Shared functions with no shared state: CreateDatabase copies a template file and then has
''' SetLanguageDefaults write the current language's texts into the copy, while
''' IsCalibrationRecall3DB and IsCalibrationRecall4DB each open a connection string on their own and
''' check one table and column for a version marker, turning any exception into False.
''' </summary>
Public Class CreateDB
    ''' <summary>
    ''' Overwrites the texts seeded in a freshly copied template with the texts of the current
    ''' language. Each update targets a fixed ID, so a row the template lacks is left unchanged
    ''' rather than added. The method always returns True.
    ''' </summary>
    Shared Function SetLanguageDefaults(filename As String) As Boolean

        ' The connection is derived only from the target path, so these updates reach the copied
        ' file and never the template. ConnectionInfo turns the path into the string DataHelper
        ' needs.
        Dim connInfo As New ConnectionInfo(filename)
        ' One DataHelper serves every statement below, and each ExecuteNonQuery call runs on its
        ' own. Nothing here catches exceptions, so if one update fails, the earlier ones stay
        ' written and the exception reaches the caller.
        Dim dataHelper As New DataHelper(connInfo.ConnectionString)

        ' For field labels the key suffix equals the FieldID. For example, FieldID 1 takes t001001
        ' and FieldID 9 takes t001009. Each text passes through HandleApostropheValues before it
        ' is placed between single quotes.
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 1", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001001"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 2", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001002"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 3", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001003"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 4", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001004"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 5", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001005"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 6", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001006"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 7", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001007"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 8", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001008"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 9", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001009"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 10", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001010"))))
        ' The same pattern continues with two-digit IDs: FieldID 11 takes t001011. The number
        ' after "t001" is zero-padded to three digits, which keeps the key and the ID visibly in
        ' step.
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 11", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001011"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 12", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001012"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 13", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001013"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 14", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001014"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 15", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001015"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 16", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001016"))))
        ' FieldID 17 takes t001017. The statements are grouped by blank lines only, and each still
        ' sets just FieldLabel on one row.
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 17", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001017"))))

        ' The second group covers FieldID 18 to 36 with the same key rule, so FieldID 36 takes
        ' t001036. An ID the template lacks matches no row, and the statement changes nothing
        ' without raising an error from the SQL itself.
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 18", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001018"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 19", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001019"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 20", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001020"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 21", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001021"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 22", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001022"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 23", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001023"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 24", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001024"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 25", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001025"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 26", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001026"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 27", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001027"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 28", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001028"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 29", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001029"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 30", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001030"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 31", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001031"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 32", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001032"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 33", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001033"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 34", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001034"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 35", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001035"))))
        ' FieldID 36 closes this block. Adding a field here means adding both the row in the
        ' template and a matching t001 key, or the label stays as seeded.
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 36", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001036"))))


        ' The last field group, FieldID 37 to 42, follows the same rule, ending with FieldID 42
        ' taking t001042.
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 37", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001037"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 38", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001038"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 39", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001039"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 40", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001040"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 41", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001041"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblFields Set FieldLabel='{0}' where FieldID = 42", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001042"))))

        ' A single statement sets two columns of group 1: GroupName from t001101 and
        ' GroupDescription from t001102. Both values are passed through HandleApostropheValues in
        ' the order of the placeholders {0} and {1}.
        dataHelper.ExecuteNonQuery(String.Format("Update tblGroups Set GroupName='{0}', GroupDescription='{1}' Where GroupID = 1", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001101")), Helpers.HandleApostropheValues(LanguageSupport.GetText("t001102"))))


        ' Report IDs are paired with text keys out of numeric order, for example ReportID 1 takes
        ' t000240 and ReportID 2 takes t000239. Keep each ID with its key when editing.
        dataHelper.ExecuteNonQuery(String.Format("Update tblReports Set ReportTitle='{0}' Where ReportID=1", Helpers.HandleApostropheValues(LanguageSupport.GetText("t000240"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblReports Set ReportTitle='{0}' Where ReportID=2", Helpers.HandleApostropheValues(LanguageSupport.GetText("t000239"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblReports Set ReportTitle='{0}' Where ReportID=3", Helpers.HandleApostropheValues(LanguageSupport.GetText("t000241"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblReports Set ReportTitle='{0}' Where ReportID=4", Helpers.HandleApostropheValues(LanguageSupport.GetText("t000236"))))
        ' ReportID 5 takes t000245, the highest key in the t0002xx report range, so no simple
        ' offset maps IDs to keys here.
        dataHelper.ExecuteNonQuery(String.Format("Update tblReports Set ReportTitle='{0}' Where ReportID=5", Helpers.HandleApostropheValues(LanguageSupport.GetText("t000245"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblReports Set ReportTitle='{0}' Where ReportID=6", Helpers.HandleApostropheValues(LanguageSupport.GetText("t000238"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblReports Set ReportTitle='{0}' Where ReportID=7", Helpers.HandleApostropheValues(LanguageSupport.GetText("t000242"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblReports Set ReportTitle='{0}' Where ReportID=8", Helpers.HandleApostropheValues(LanguageSupport.GetText("t000237"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblReports Set ReportTitle='{0}' Where ReportID=9", Helpers.HandleApostropheValues(LanguageSupport.GetText("t000244"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblReports Set ReportTitle='{0}' Where ReportID=10", Helpers.HandleApostropheValues(LanguageSupport.GetText("t000243"))))
        ' From ReportID 11 on, the keys switch to the t0012xx range, and the suffix matches the ID
        ' again: ReportID 11 takes t001211 and ReportID 12 takes t001212.
        dataHelper.ExecuteNonQuery(String.Format("Update tblReports Set ReportTitle='{0}' Where ReportID=11", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001211"))))
        dataHelper.ExecuteNonQuery(String.Format("Update tblReports Set ReportTitle='{0}' Where ReportID=12", Helpers.HandleApostropheValues(LanguageSupport.GetText("t001212"))))

        ' There is no WHERE clause, so every row of tblSetLanguage receives the language text. The
        ' value is delimited with double quotes, unlike the other updates.
        dataHelper.ExecuteNonQuery(String.Format("UPDATE tblSetLanguage SET tblSetLanguage.[language] = ""{0}""", LanguageSupport.GetText("t000000")))

        ' This also has no WHERE clause and updates every tblSettings row. FormNumber00 takes
        ' t000256, while FormNumber01 to FormNumber09 take t000247 to t000255 in order.
        dataHelper.ExecuteNonQuery(String.Format("Update tblSettings Set FormNumber00='{0}', FormNumber01='{1}', FormNumber02='{2}', FormNumber03='{3}', FormNumber04='{4}', FormNumber05='{5}', FormNumber06='{6}', FormNumber07='{7}', FormNumber08='{8}', FormNumber09='{9}'",
                                                 Helpers.HandleApostropheValues(LanguageSupport.GetText("t000256")), Helpers.HandleApostropheValues(LanguageSupport.GetText("t000247")), Helpers.HandleApostropheValues(LanguageSupport.GetText("t000248")), Helpers.HandleApostropheValues(LanguageSupport.GetText("t000249")),
                                                 Helpers.HandleApostropheValues(LanguageSupport.GetText("t000250")), Helpers.HandleApostropheValues(LanguageSupport.GetText("t000251")), Helpers.HandleApostropheValues(LanguageSupport.GetText("t000252")), Helpers.HandleApostropheValues(LanguageSupport.GetText("t000253")),
                                                 Helpers.HandleApostropheValues(LanguageSupport.GetText("t000254")), Helpers.HandleApostropheValues(LanguageSupport.GetText("t000255"))))

        ' The method has no path that returns False, so any failure reaches the caller only as an
        ' exception from a helper call.
        Return True
    End Function

    ''' <summary>
    ''' Copies the template to the target file and then localizes the copy, never the template
    ''' itself. File.Copy is called without overwrite, so an existing target file raises an
    ''' IOException. A missing template raises an Exception whose message is the localized text
    ''' followed by the path searched.
    ''' </summary>
    Shared Function CreateDatabase(filename As String) As Boolean
        ' The template is a file named NewDatabaseTemplate with no extension, looked up in the
        ' folder given by Application.StartupPath, so its location follows where the executable
        ' runs from and not the current directory.
        Dim templatePath = Path.Combine(Application.StartupPath, "NewDatabaseTemplate")
        ' File.Exists also returns False for a directory of that name or a path that cannot be
        ' checked, and all such cases fall through to the exception below.
        If File.Exists(templatePath) Then
            ' The copy is made before any localization. If SetLanguageDefaults later throws, the
            ' new file is left at the target path with only part of its texts replaced. A later
            ' call with the same filename then fails on this copy.
            File.Copy(templatePath, filename)

            ' The Boolean result is not checked because SetLanguageDefaults only ever returns
            ' True.
            CreateDB.SetLanguageDefaults(filename)
            ' True is returned only after localization finishes, so callers never see False from
            ' this function. Either a localized file exists or an exception was raised.
            Return True
        End If
        ' A plain System.Exception is thrown, so callers must catch the general type. The template
        ' path is added after a space, making the message show exactly which location was checked.
        Throw New Exception(LanguageSupport.GetText("t000120") & " " & templatePath)
    End Function

    ''' <summary>
    ''' Older databases are recognized by a "Settings" table whose VersionNumber is "CR35". Any
    ''' exception leaves the function without a Return, so it yields False, the Boolean default.
    ''' </summary>
    Friend Shared Function IsCalibrationRecall3DB(ByVal connectionString As String) As Boolean
        ' The try also covers building the DataHelper, so a connection string that cannot be used
        ' yields False in the same way as a failed check.
        Try
            ' Each check builds its own DataHelper from the string it is given and shares nothing
            ' with CreateDatabase or the other check.
            Dim dataHelper As New DataHelper(connectionString)

            ' The result of VerifyDatabaseFile is returned as it is. Only the table "Settings",
            ' the column VersionNumber and the value "CR35" are passed, and no cleanup step
            ' follows, unlike the current-format check.
            Return dataHelper.VerifyDatabaseFile("Settings", "VersionNumber", "CR35")

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Current databases are recognized by a "tblSettings" table whose VersionNumber is "CR4.0".
    ''' Any exception yields False.
    ''' </summary>
    Public Shared Function IsCalibrationRecall4DB(ByVal connectionString As String) As Boolean
        Try
            ' The version check and SchemaCleanup below use this one helper, so they act on the
            ' same connection string.
            Dim dataHelper As New DataHelper(connectionString)

            ' The table name "tblSettings" and the value "CR4.0" differ from those of the older
            ' check. A file recognized here is therefore tested against a different table and
            ' marker from one tested by IsCalibrationRecall3DB.
            Dim IsCR4 As Boolean = dataHelper.VerifyDatabaseFile("tblSettings", "VersionNumber", "CR4.0")
            ' SchemaCleanup runs whether or not the version matched, and it runs before the result
            ' is returned. If it throws, the check result is lost and False is returned.
            dataHelper.SchemaCleanup()
            ' The stored check result is returned only once SchemaCleanup has completed, so a True
            ' here means both the version match and the cleanup call succeeded.
            Return IsCR4
        Catch ex As Exception

        End Try
    End Function

End Class
