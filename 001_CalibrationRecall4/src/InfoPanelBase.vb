Option Strict On

Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Runtime.CompilerServices
Imports System.Drawing

'This panel extends a user control with some base functionality that

'This is a form used to display information about an entity on the
'application's main form.  These forms should not implement some of
'the MustInherit methods of the Panel class so that they can be used
'in both bound and unbound (not having a parent record to a specific 
'context.  Methods with behavior different on list and actual form 
'panels require different base classes which inherit from this class. 
'
Public Class InfoPanelBase

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Shared Properties"

    <Browsable(False)> _
    Public Property Category() As ViewDataBase.ViewTypes

    <Browsable(False)> _
    Public Property ParentKeyFieldName() As String

    <Browsable(False)> _
    Public Property ParentDisplayFieldName() As String

    Protected WithEvents m_parentBindingSource As System.Windows.Forms.BindingSource

    <Browsable(False)> _
    Public ReadOnly Property ParentBindingSource() As BindingSource
        Get
            ' The panel must already sit inside a ViewBase, or GetView returns Nothing and
            ' this line throws. HaveCurrentRecord catches that case and reports False.
            Return GetView().ParentBindingSource
        End Get
    End Property

    <Browsable(False)> _
    Public Property isLoadedGroup() As Boolean

#End Region


    '''  This returns a reference to the main form so we can interact with 
    '''  items that reside outside of this panel. 
    Protected Function MyForm() As frmMain
        Return My.Forms.frmMain
    End Function

    Protected Sub SetStatus(ByVal message As String)
        MyForm.SetStatus(message)
    End Sub


    ' This returns the user control that contains this panel
    Protected Function GetView() As ViewBase
        ' The walk starts at the parent, so the panel itself is never returned. The nearest
        ' ViewBase ancestor wins, and Nothing means the panel is not yet parented in a view.
        Dim currentCtrl As Control = Me

        'Traverse up the control hierarchy until you find the parent view,
        'which we need to check.
        '
        While (Not IsNothing(currentCtrl.Parent))
            If TypeOf currentCtrl.Parent Is ViewBase Then
                Return CType(currentCtrl.Parent, ViewBase)
            End If
            currentCtrl = currentCtrl.Parent
        End While

        'Should never get here (every form should be rooted at
        'a View form.
        '
        Return Nothing
    End Function


    Protected Function GetViewData() As ViewDataBase
        Dim parentView As ViewBase = GetView()

        If (Not IsNothing(parentView)) Then

            If (Not parentView.ViewDataBase Is Nothing) Then
                Return parentView.ViewDataBase
            Else
                Return Nothing
            End If

        Else
            Return Nothing
        End If


    End Function


    ''' <summary>
    ''' Refresh the datasource for this panel
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend Overridable Sub RefreshContents()
        ' This is Overridable with a throw rather than MustOverride, so the class stays
        ' concrete and the Windows Forms designer can create it as a base for derived panels.
        ' Every derived panel must override it.
        Throw New NotImplementedException("RefreshContents method must be inherited/implemented")
    End Sub

    ''' <summary>
    ''' Save any pending changes on a panel
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend Overridable Function SavePendingChanges() As Boolean
        Throw New NotImplementedException("SavePendingChanges method must be inherited/implemented")
    End Function

    Protected Overridable Function GetDataSource() As DataSet
        Throw New NotImplementedException("This method must be inherited/implemented")
    End Function


    ''' <summary>
    ''' Does the Master view bding source have a valid current record
    ''' </summary>
    ''' <value></value>
    ''' <returns>True - record pointer into binding source is Valid
    ''' False - record pointer is not Valid (i.e. no records or position is -1
    ''' </returns>
    ''' <remarks></remarks>
    Protected ReadOnly Property HaveCurrentRecord() As Boolean
        Get
            Try
                ' Evaluating ParentBindingSource throws while the panel has no ViewBase
                ' ancestor, and the Catch turns that into False. Position is an Integer, so
                ' IsNothing never rejects it. Only Current and Count decide the result.
                Return (Not IsNothing(ParentBindingSource) AndAlso _
                        Not IsNothing(ParentBindingSource.Position) AndAlso _
                        Not IsNothing(ParentBindingSource.Current) AndAlso _
                        ParentBindingSource.Count > 0)
            Catch ex As Exception
                'This can happen if the object is disposed
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get the Key field Value from the master table recordview 
    ''' Note: This property requires the ParentKeyFieldName designer property to be set
    ''' </summary>
    ''' <value></value>
    ''' <returns>
    ''' Null = No selected master record or zero records (position = -1)
    ''' KeyFieldValue = key field value of master table recordview
    ''' </returns>
    ''' <remarks></remarks>
    Protected ReadOnly Property ParentRecordID() As Integer
        Get
            'If binding manager = Nothing (during run time before Master
            'instantiates this control then display nothing
            '
            If (Not Me.HaveCurrentRecord) Then
                ' Nothing in an Integer property yields 0. A missing record, a DBNull key and
                ' a non-DataRowView current item all return 0, so callers cannot tell them
                ' apart.
                Return Nothing
            End If

            'Make sure developer specifies the field that is the primary key for this object
            'otherwsie cleanup
            '
            If String.IsNullOrEmpty(ParentKeyFieldName) Then
                ' This check runs only after a current record exists, so a missing designer
                ' setting shows up only at run time once data is loaded.
                Throw New Exception("Must specify ParentKeyFieldName in designer")
            End If

            'ensure we have a key value
            '
            Dim key As Integer
            'Don't use an unboundrow generated by unbound addnew
            '
            If TypeOf ParentBindingSource.Current Is DataRowView Then
                Dim drv As DataRowView = CType(ParentBindingSource.Current, DataRowView)
                If (Not Convert.IsDBNull(drv(Me.ParentKeyFieldName))) Then
                    ' CInt throws if the key value cannot convert to a 32-bit integer.
                    key = CInt(drv(ParentKeyFieldName))
                End If
                drv = Nothing
            End If

            Return key

        End Get
    End Property

    ''' <summary>
    ''' Get the display Value from the master table recordview 
    ''' Note: This property requires the ParentDisplayFieldName designer property to be set
    ''' </summary>
    ''' <value></value>
    ''' <returns>
    ''' null = No current record
    ''' nameValue = Client/Case/Folder name
    ''' </returns>
    ''' <remarks></remarks>
    Protected ReadOnly Property ParentDisplayName() As String
        Get

            'If binding manager = Nothing (during run time before Master
            'instantiates this control then display nothing
            '
            If (Not HaveCurrentRecord()) Then
                ' An empty string is returned rather than Nothing, so callers such as
                ' SetTitleText can use the result directly.
                Return String.Empty
            End If

            'Make sure developer specifies the field that is the 
            'display field for the master record (i.e. Client/Case/Folder Name
            '
            If String.IsNullOrEmpty(Me.ParentDisplayFieldName) Then
                Throw New Exception("Must specify ParentDisplayFieldName in designer")
            End If

            Dim displayName As String = String.Empty

            'Don't use an unboundrow generated by unbound addnew
            '
            If TypeOf ParentBindingSource.Current Is DataRowView Then
                Dim drv As DataRowView = CType(ParentBindingSource.Current, DataRowView)
                If (Not Convert.IsDBNull(drv(ParentDisplayFieldName))) Then
                    displayName = drv(ParentDisplayFieldName).ToString
                End If
            End If

            Return displayName


        End Get

    End Property

    ''' <summary>
    ''' RefreshContents in list panels calls this, so derived panels must override it or the
    ''' refresh throws.
    ''' </summary>
    Protected Overridable Sub SetTitleText(ByVal titleText As String)
        Throw New NotImplementedException("This method must be inherited/implemented")
    End Sub


    ''' <summary>
    ''' The default does nothing, which leaves new records bound to the master record's own add
    ''' behavior.
    ''' </summary>
    Protected Overridable Sub InitializeRecord(ByVal ParentRecordID As Integer)
        'You may not want to implement this method in case you want it to be embedded/bound
        'to the current master record as new records are added.  However, with edit/[Ok],[Cancel] views 
        'you may want to create and add a new temporary record so you can control Save/Cancel 
        'behaviors independent of the bound master view's on-row addnew behavior  
    End Sub

End Class
