Option Strict Off
Option Explicit On

Partial Public Class PhotoShieldDataSet
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class PhotoRow
        Inherits Global.System.Data.DataRow
        
        Private tablePhoto As PhotoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePhoto = CType(Me.Table,PhotoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PhotoID() As Integer
            Get
                Return CType(Me(Me.tablePhoto.PhotoIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePhoto.PhotoIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FolderID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePhoto.FolderIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FolderID' in table 'Photo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhoto.FolderIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FileName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePhoto.FileNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileName' in table 'Photo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhoto.FileNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FileDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePhoto.FileDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileDate' in table 'Photo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhoto.FileDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tablePhoto.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'Photo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhoto.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FullFileName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePhoto.FullFileNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FullFileName' in table 'Photo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhoto.FullFileNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FolderRow() As FolderRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FolderPhoto")),FolderRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FolderPhoto"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFolderIDNull() As Boolean
            Return Me.IsNull(Me.tablePhoto.FolderIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFolderIDNull()
            Me(Me.tablePhoto.FolderIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFileNameNull() As Boolean
            Return Me.IsNull(Me.tablePhoto.FileNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFileNameNull()
            Me(Me.tablePhoto.FileNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFileDateNull() As Boolean
            Return Me.IsNull(Me.tablePhoto.FileDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFileDateNull()
            Me(Me.tablePhoto.FileDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tablePhoto.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDescriptionNull()
            Me(Me.tablePhoto.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFullFileNameNull() As Boolean
            Return Me.IsNull(Me.tablePhoto.FullFileNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFullFileNameNull()
            Me(Me.tablePhoto.FullFileNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetPhotoEventRows() As PhotoEventRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("PhotoPhotoEvent")),PhotoEventRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetPhotoKeywordRows() As PhotoKeywordRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("PhotoPhotoKeyword")),PhotoKeywordRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetPhotoPersonRows() As PhotoPersonRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("PhotoPhotoPerson")),PhotoPersonRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetPhotoPlaceRows() As PhotoPlaceRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("PhotoPhotoPlace")),PhotoPlaceRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class PhotoEventRow
        Inherits Global.System.Data.DataRow
        
        Private tablePhotoEvent As PhotoEventDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePhotoEvent = CType(Me.Table,PhotoEventDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PhotoID() As Integer
            Get
                Return CType(Me(Me.tablePhotoEvent.PhotoIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePhotoEvent.PhotoIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property EventID() As Integer
            Get
                Return CType(Me(Me.tablePhotoEvent.EventIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePhotoEvent.EventIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property EventRow() As EventRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("EventPhotoEvent")),EventRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("EventPhotoEvent"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PhotoRow() As PhotoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("PhotoPhotoEvent")),PhotoRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("PhotoPhotoEvent"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class PhotoKeywordRow
        Inherits Global.System.Data.DataRow
        
        Private tablePhotoKeyword As PhotoKeywordDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePhotoKeyword = CType(Me.Table,PhotoKeywordDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PhotoID() As Integer
            Get
                Return CType(Me(Me.tablePhotoKeyword.PhotoIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePhotoKeyword.PhotoIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property KeywordID() As Integer
            Get
                Return CType(Me(Me.tablePhotoKeyword.KeywordIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePhotoKeyword.KeywordIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property KeywordRow() As KeywordRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("KeywordPhotoKeyword")),KeywordRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("KeywordPhotoKeyword"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PhotoRow() As PhotoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("PhotoPhotoKeyword")),PhotoRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("PhotoPhotoKeyword"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class PhotoPersonRow
        Inherits Global.System.Data.DataRow
        
        Private tablePhotoPerson As PhotoPersonDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePhotoPerson = CType(Me.Table,PhotoPersonDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PhotoID() As Integer
            Get
                Return CType(Me(Me.tablePhotoPerson.PhotoIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePhotoPerson.PhotoIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PersonID() As Integer
            Get
                Return CType(Me(Me.tablePhotoPerson.PersonIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePhotoPerson.PersonIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PersonRow() As PersonRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("PersonPhotoPerson")),PersonRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("PersonPhotoPerson"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PhotoRow() As PhotoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("PhotoPhotoPerson")),PhotoRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("PhotoPhotoPerson"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class PhotoPlaceRow
        Inherits Global.System.Data.DataRow
        
        Private tablePhotoPlace As PhotoPlaceDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePhotoPlace = CType(Me.Table,PhotoPlaceDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PhotoID() As Integer
            Get
                Return CType(Me(Me.tablePhotoPlace.PhotoIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePhotoPlace.PhotoIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PlaceID() As Integer
            Get
                Return CType(Me(Me.tablePhotoPlace.PlaceIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePhotoPlace.PlaceIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PhotoRow() As PhotoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("PhotoPhotoPlace")),PhotoRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("PhotoPhotoPlace"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PlaceRow() As PlaceRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("PlacePhotoPlace")),PlaceRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("PlacePhotoPlace"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class PlaceRow
        Inherits Global.System.Data.DataRow
        
        Private tablePlace As PlaceDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePlace = CType(Me.Table,PlaceDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PlaceID() As Integer
            Get
                Return CType(Me(Me.tablePlace.PlaceIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePlace.PlaceIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PlaceName() As String
            Get
                Return CType(Me(Me.tablePlace.PlaceNameColumn),String)
            End Get
            Set
                Me(Me.tablePlace.PlaceNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlace.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'Place' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlace.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tablePlace.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDescriptionNull()
            Me(Me.tablePlace.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetPhotoPlaceRows() As PhotoPlaceRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("PlacePhotoPlace")),PhotoPlaceRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class ResLangRow
        Inherits Global.System.Data.DataRow
        
        Private tableResLang As ResLangDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableResLang = CType(Me.Table,ResLangDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LangID() As Integer
            Get
                Return CType(Me(Me.tableResLang.LangIDColumn),Integer)
            End Get
            Set
                Me(Me.tableResLang.LangIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableResLang.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'ResLang' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResLang.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableResLang.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDescriptionNull()
            Me(Me.tableResLang.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetResStringRows() As ResStringRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("ResLangResString")),ResStringRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class ResStringRow
        Inherits Global.System.Data.DataRow
        
        Private tableResString As ResStringDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableResString = CType(Me.Table,ResStringDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StringID() As Integer
            Get
                Return CType(Me(Me.tableResString.StringIDColumn),Integer)
            End Get
            Set
                Me(Me.tableResString.StringIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LangID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableResString.LangIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LangID' in table 'ResString' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResString.LangIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TypeID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableResString.TypeIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TypeID' in table 'ResString' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResString.TypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ResID() As String
            Get
                Try 
                    Return CType(Me(Me.tableResString.ResIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResID' in table 'ResString' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResString.ResIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ResString() As String
            Get
                Try 
                    Return CType(Me(Me.tableResString.ResStringColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResString' in table 'ResString' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResString.ResStringColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ResLangRow() As ResLangRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("ResLangResString")),ResLangRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("ResLangResString"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ResTypeRow() As ResTypeRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("ResTypeResString")),ResTypeRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("ResTypeResString"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLangIDNull() As Boolean
            Return Me.IsNull(Me.tableResString.LangIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLangIDNull()
            Me(Me.tableResString.LangIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableResString.TypeIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTypeIDNull()
            Me(Me.tableResString.TypeIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsResIDNull() As Boolean
            Return Me.IsNull(Me.tableResString.ResIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetResIDNull()
            Me(Me.tableResString.ResIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsResStringNull() As Boolean
            Return Me.IsNull(Me.tableResString.ResStringColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetResStringNull()
            Me(Me.tableResString.ResStringColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class ResTypeRow
        Inherits Global.System.Data.DataRow
        
        Private tableResType As ResTypeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableResType = CType(Me.Table,ResTypeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TypeID() As Integer
            Get
                Return CType(Me(Me.tableResType.TypeIDColumn),Integer)
            End Get
            Set
                Me(Me.tableResType.TypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableResType.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'ResType' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResType.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableResType.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDescriptionNull()
            Me(Me.tableResType.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetResStringRows() As ResStringRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("ResTypeResString")),ResStringRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class EventsByPhotoRow
        Inherits Global.System.Data.DataRow
        
        Private tableEventsByPhoto As EventsByPhotoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEventsByPhoto = CType(Me.Table,EventsByPhotoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property EventName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventsByPhoto.EventNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventName' in table 'EventsByPhoto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventsByPhoto.EventNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsEventNameNull() As Boolean
            Return Me.IsNull(Me.tableEventsByPhoto.EventNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetEventNameNull()
            Me(Me.tableEventsByPhoto.EventNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class PeopleByPhotoRow
        Inherits Global.System.Data.DataRow
        
        Private tablePeopleByPhoto As PeopleByPhotoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePeopleByPhoto = CType(Me.Table,PeopleByPhotoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PersonName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePeopleByPhoto.PersonNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PersonName' in table 'PeopleByPhoto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePeopleByPhoto.PersonNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPersonNameNull() As Boolean
            Return Me.IsNull(Me.tablePeopleByPhoto.PersonNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPersonNameNull()
            Me(Me.tablePeopleByPhoto.PersonNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
