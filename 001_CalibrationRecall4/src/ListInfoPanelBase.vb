Option Strict On

Imports System.ComponentModel

''' <summary>
''' This encapsulates the common High-level behavior for a gridView based
''' info panel. High-level behavior includes:
''' RefreshContents
''' Saving changes to the database
''' </summary>
''' <remarks></remarks>
Public Class ListInfoPanelBase

    ''' <summary>
    ''' The main window's Gage, Workgroup, Rin and User objects, as the detail panels read them.
    ''' </summary>
    Friend Shared ReadOnly Property Gage() As Gage
        Get
            Return frmMain.Gage
        End Get
    End Property

    Friend Shared ReadOnly Property Workgroup() As Workgroup
        Get
            Return frmMain.Workgroup
        End Get
    End Property

    Friend Shared ReadOnly Property Rin() As Rin
        Get
            Return frmMain.Rin
        End Get
    End Property

    Friend Shared ReadOnly Property User() As User
        Get
            Return frmMain.User
        End Get
    End Property

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub


    Dim _gridView As DataGridView


    Private ReadOnly Property GridView() As System.Windows.Forms.DataGridView
        Get
            If IsNothing(_gridView) Then
                ' Only direct child controls are searched, and if there are several grids the
                ' last one wins. A found grid is cached for the panel's lifetime. When no grid
                ' exists, the search repeats on every access.
                For Each ctrl As Control In Me.Controls
                    If (TypeOf ctrl Is DataGridView) Then
                        _gridView = CType(ctrl, DataGridView)
                    End If
                Next
            End If

            Return _gridView
        End Get
    End Property


    Private ReadOnly Property DataBindingSource() As BindingSource
        Get
            If IsNothing(GridView) Then
                Throw New NotImplementedException(String.Format("No gridview has been defined on ListInfoPanel: {0}", Me.Name))
            End If
            If IsNothing(GridView.DataSource) Then
                Throw New NotImplementedException(String.Format("Datasource property has not been set for GridView: {0}", GridView.Name))
            End If

            ' Throws InvalidCastException if the grid is bound to anything other than a
            ' BindingSource.
            Return CType(GridView.DataSource, BindingSource)
        End Get
    End Property

    Protected Overridable ReadOnly Property RowHighlightVisible() As Boolean
        Get
            Return True
        End Get
    End Property


#Region "DataContent Properties"

    ''' <summary>
    ''' Get the current data for the currently selected rowview in the panel's binding source
    ''' </summary>
    ''' <value>null -  no binding source or no current selected datarowview</value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected ReadOnly Property CurrentRowView() As System.Data.DataRowView
        Get
            ' Returns Nothing when the source has no current item. A current item that is not
            ' a DataRowView throws InvalidCastException.
            Return CType(DataBindingSource.Current, DataRowView)
        End Get

    End Property



#End Region


    'Insure that your grid functions as intended.
    '
    ''' <summary>
    ''' Override this method for custom processing to manage 
    ''' control properties and [layout] of databound information on the info form.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend Overridable Sub FixYourGrid()

    End Sub

    ''' <summary>
    ''' Make sure the GridView is setup to display our contents
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend Overrides Sub RefreshContents()

        ' Sort state is captured before the data source is replaced, because columns
        ' regenerate from the new source and the user's sort would be lost.
        Dim sortedColumnName As String = String.Empty
        Dim sortedOrder As Integer = 0
        If (Not IsNothing(GridView.SortedColumn)) Then
            sortedColumnName = GridView.SortedColumn.Name
            sortedOrder = GridView.SortOrder
        End If

        Me.SetTitleText(ParentDisplayName)

        ' A panel with no parent record is disabled, but it still binds to whatever
        ' GetDataSource returns.
        Me.Enabled = HaveCurrentRecord()

        ' Columns are regenerated from the new source, which is why labels, visibility and
        ' sort are reapplied below on every refresh.
        GridView.AutoGenerateColumns = True

        'Only pull the subordinate dataobject for the current record
        'into the gridview as it takes time to do so.
        '      
        'If you don't have a current ParentRecordID(from the master view) set then
        'the datasource defaults in to an empty list so you don't load up all the table's
        'contents in memory on the first open and attempt to display unwanted data in the grid binding.
        '
        Dim ds As DataSet = Me.GetDataSource
        Dim source As BindingSource = Me.DataBindingSource
        source.DataSource = ds
        ' Mono's grid takes no columns from a source it was bound to while empty: bind it again.
        GridView.DataSource = Nothing
        GridView.DataSource = source

        Dim fieldInfos As Dictionary(Of String, FieldInfo) = GetViewData.GetAllFields()

        ' The navigator is bound to the parent's binding source, so it steps through master
        ' records, not the grid's rows.
        Dim gridCurrentRowBindingNavigatorManager As PlainBindingNavigator = GetBindingNavigator(Me.Controls)
        If Not IsNothing(gridCurrentRowBindingNavigatorManager) Then
            gridCurrentRowBindingNavigatorManager.BindingSource = ParentBindingSource
        End If

        'Do universal Grid Setup here using the FieldInfo Structure
        '
        MyGlobals.SetupGridView(GridView, fieldInfos)


        ' Instead of just setting column headers, set all column properties
        '
        Dim pathApp As String
        pathApp = Application.StartupPath()
        For Each column As DataGridViewColumn In GridView.Columns
            Dim info As FieldInfo
            Dim fldName As String = column.Name
            ' Columns with no matching field info keep their generated header and visibility.
            If fieldInfos.ContainsKey(fldName) Then
                info = fieldInfos.Item(fldName)
                column.Visible = info.Visible
                column.HeaderText = info.FieldLabel
                ' This header overrides whatever label the field info supplies.
                If column.Name = "FileName" Then
                    column.HeaderText = "File Name"
                End If
            End If
        Next


        'Fix The remaining grid settings here that aren't handled in the base routine
        '
        GridView.CellBorderStyle = DataGridViewCellBorderStyle.None

        'You can remove the row highlight in ListPanels by not selecting the full row in 
        'the GridView Designer and by setting FullRowSelect to False
        '
        If (Not Me.RowHighlightVisible()) Then
            ' Selection colors equal to the background make the selected row look unselected.
            GridView.DefaultCellStyle.SelectionBackColor = GridView.BackgroundColor
            GridView.DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
        End If


        'Restore previous column sort and order
        '
        If (Not String.IsNullOrEmpty(sortedColumnName)) Then
            ' SortOrder and ListSortDirection are offset by one. For example, Descending (2)
            ' minus 1 gives ListSortDirection.Descending (1), and Ascending (1) gives
            ' Ascending (0). None (0) never reaches here, because no sorted column means no
            ' name was saved.
            GridView.Sort(GridView.Columns(sortedColumnName), CType((sortedOrder - 1), ListSortDirection))
        End If

        ' This runs last so a derived panel's layout changes override the base setup.
        FixYourGrid()

    End Sub


    ''' <summary>
    ''' This scans all the controls in an info panel to find an embedded
    ''' binding navigator associated with this info panel
    ''' </summary>
    ''' <param name="controlCol"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetBindingNavigator(ByVal controlCol As Control.ControlCollection) As PlainBindingNavigator
        ' Only direct children are searched, and the first navigator found is used.
        For Each ctrl As Control In controlCol
            If TypeOf ctrl Is PlainBindingNavigator Then
                Return CType(ctrl, PlainBindingNavigator)
            End If

        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' ListInfoPanels have no save operation needed 
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend Overrides Function SavePendingChanges() As Boolean
        ' Returns False always, because list panels have no pending edits to save.
        Return False
    End Function
End Class
