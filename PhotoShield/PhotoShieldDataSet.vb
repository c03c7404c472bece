' Holds a typed DataSet of seventeen named tables and eleven named relations, and keeps a strongly
' typed field for each one so callers can reach it through read-only properties instead of looking
' it up by string. The public constructor builds the schema through InitClass inside a
' BeginInit/EndInit bracket. When rebuilding from an XML stream, each known table name is taken
' from a scratch DataSet, wrapped in its typed table class and added here; the scratch set is then
' merged in so relations, extra schema and rows follow, and InitVars rebinds the fields. The
' binary path, XML reads and Clone also finish by calling InitVars. Both constructors attach the
' SchemaChanged handler to the Tables and Relations collections only after that setup.
<Serializable(), System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), System.Xml.Serialization.XmlRootAttribute("PhotoShieldDataSet"), System.ComponentModel.ToolboxItem(True), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Partial Public Class PhotoShieldDataSet
    Inherits DataSet

    ''' <summary>
    ''' Each table field caches a typed reference to the table of the same name in the base Tables
    ''' collection. InitVars reassigns these fields and leaves one Nothing when no table of that
    ''' name exists, so the matching property can return Nothing.
    ''' </summary>
    Private tableEvent As EventDataTable

    Private tableFolder As FolderDataTable

    Private tableKeyword As KeywordDataTable

    Private tablePerson As PersonDataTable

    Private tablePhoto As PhotoDataTable

    Private tablePhotoEvent As PhotoEventDataTable

    Private tablePhotoKeyword As PhotoKeywordDataTable

    Private tablePhotoPerson As PhotoPersonDataTable

    Private tablePhotoPlace As PhotoPlaceDataTable

    Private tablePlace As PlaceDataTable

    Private tableResLang As ResLangDataTable

    Private tableResString As ResStringDataTable

    Private tableResType As ResTypeDataTable

    ''' <summary>
    ''' The four by-photo tables are cached, restored and rebound exactly like the other tables, but
    ''' none of the eleven relation names below refers to them.
    ''' </summary>
    Private tableEventsByPhoto As EventsByPhotoDataTable

    Private tablePeopleByPhoto As PeopleByPhotoDataTable

    Private tableKeywordsByPhoto As KeywordsByPhotoDataTable

    Private tablePlacesByPhoto As PlacesByPhotoDataTable

    ''' <summary>
    ''' Each relation field is looked up by name in InitVars and is Nothing if the Relations
    ''' collection has no relation of that name.
    ''' </summary>
    Private relationFolderPhoto As DataRelation

    Private relationEventPhotoEvent As DataRelation

    Private relationPhotoPhotoEvent As DataRelation

    Private relationKeywordPhotoKeyword As DataRelation

    Private relationPhotoPhotoKeyword As DataRelation

    Private relationPersonPhotoPerson As DataRelation

    Private relationPhotoPhotoPerson As DataRelation

    Private relationPhotoPhotoPlace As DataRelation

    Private relationPlacePhotoPlace As DataRelation

    Private relationResLangResString As DataRelation

    Private relationResTypeResString As DataRelation

    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode. It starts as IncludeSchema, so the
    ''' schema travels with serialized data unless a caller changes it, and Clone copies it
    ''' explicitly to the new instance.
    ''' </summary>
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        ' BeginInit defers the base DataSet's initialization work until EndInit, so the schema
        ' InitClass builds is finished in one step.
        Me.BeginInit()
        Me.InitClass()
        ' One handler instance serves both collections. It is attached after InitClass, so adding
        ' the initial tables and relations does not raise SchemaChanged.
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        ' For a binary-serialized stream the base constructor has already restored tables and
        ' relations, so InitVars(False) only rebinds the typed fields and does not call each
        ' table's own InitVars. Return then skips the XML schema and data handling below.
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The "XmlSchema" entry holds the schema as XML text and is read on both remaining paths.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        ' With IncludeSchema, the incoming schema is loaded into a scratch DataSet, and each known
        ' table is rebuilt from it as its typed class. Columns therefore come from the stream,
        ' while the object types come from this class.
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As DataSet = New DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' A table name missing from the incoming schema is simply skipped. For example, if the
            ' stream holds only Photo and Folder, just those two typed tables are added, InitVars
            ' leaves the other fifteen fields Nothing, and _Event returns Nothing.
            If (Not (ds.Tables("Event")) Is Nothing) Then
                MyBase.Tables.Add(New EventDataTable(ds.Tables("Event")))
            End If
            If (Not (ds.Tables("Folder")) Is Nothing) Then
                MyBase.Tables.Add(New FolderDataTable(ds.Tables("Folder")))
            End If
            If (Not (ds.Tables("Keyword")) Is Nothing) Then
                MyBase.Tables.Add(New KeywordDataTable(ds.Tables("Keyword")))
            End If
            If (Not (ds.Tables("Person")) Is Nothing) Then
                MyBase.Tables.Add(New PersonDataTable(ds.Tables("Person")))
            End If
            If (Not (ds.Tables("Photo")) Is Nothing) Then
                MyBase.Tables.Add(New PhotoDataTable(ds.Tables("Photo")))
            End If
            If (Not (ds.Tables("PhotoEvent")) Is Nothing) Then
                MyBase.Tables.Add(New PhotoEventDataTable(ds.Tables("PhotoEvent")))
            End If
            If (Not (ds.Tables("PhotoKeyword")) Is Nothing) Then
                MyBase.Tables.Add(New PhotoKeywordDataTable(ds.Tables("PhotoKeyword")))
            End If
            If (Not (ds.Tables("PhotoPerson")) Is Nothing) Then
                MyBase.Tables.Add(New PhotoPersonDataTable(ds.Tables("PhotoPerson")))
            End If
            If (Not (ds.Tables("PhotoPlace")) Is Nothing) Then
                MyBase.Tables.Add(New PhotoPlaceDataTable(ds.Tables("PhotoPlace")))
            End If
            If (Not (ds.Tables("Place")) Is Nothing) Then
                MyBase.Tables.Add(New PlaceDataTable(ds.Tables("Place")))
            End If
            If (Not (ds.Tables("ResLang")) Is Nothing) Then
                MyBase.Tables.Add(New ResLangDataTable(ds.Tables("ResLang")))
            End If
            If (Not (ds.Tables("ResString")) Is Nothing) Then
                MyBase.Tables.Add(New ResStringDataTable(ds.Tables("ResString")))
            End If
            If (Not (ds.Tables("ResType")) Is Nothing) Then
                MyBase.Tables.Add(New ResTypeDataTable(ds.Tables("ResType")))
            End If
            If (Not (ds.Tables("EventsByPhoto")) Is Nothing) Then
                MyBase.Tables.Add(New EventsByPhotoDataTable(ds.Tables("EventsByPhoto")))
            End If
            If (Not (ds.Tables("PeopleByPhoto")) Is Nothing) Then
                MyBase.Tables.Add(New PeopleByPhotoDataTable(ds.Tables("PeopleByPhoto")))
            End If
            If (Not (ds.Tables("KeywordsByPhoto")) Is Nothing) Then
                MyBase.Tables.Add(New KeywordsByPhotoDataTable(ds.Tables("KeywordsByPhoto")))
            End If
            If (Not (ds.Tables("PlacesByPhoto")) Is Nothing) Then
                MyBase.Tables.Add(New PlacesByPhotoDataTable(ds.Tables("PlacesByPhoto")))
            End If
            ' Name, prefix, namespace, locale, case sensitivity and constraint enforcement are
            ' copied from the scratch set before merging, so the merge runs under the stream's
            ' settings.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merging with preserveChanges False and MissingSchemaAction.Add brings over
            ' everything the scratch set has that was not added above, such as relations,
            ' constraints and any unlisted tables.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Rebinds every table and relation field to what now sits in the collections and lets
            ' each typed table run its own InitVars.
            Me.InitVars()
        Else
            ' With ExcludeSchema, the schema text is read straight into this instance instead of
            ' going through a scratch set and typed wrappers.
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        ' Loads the serialized row data. It must come after the schema steps above, because rows
        ' need the tables and columns to exist.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last, so the table additions during deserialization do not raise
        ' SchemaChanged.
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property _Event() As EventDataTable
        Get
            Return Me.tableEvent
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Folder() As FolderDataTable
        Get
            Return Me.tableFolder
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Keyword() As KeywordDataTable
        Get
            Return Me.tableKeyword
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Person() As PersonDataTable
        Get
            Return Me.tablePerson
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Photo() As PhotoDataTable
        Get
            Return Me.tablePhoto
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PhotoEvent() As PhotoEventDataTable
        Get
            Return Me.tablePhotoEvent
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PhotoKeyword() As PhotoKeywordDataTable
        Get
            Return Me.tablePhotoKeyword
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PhotoPerson() As PhotoPersonDataTable
        Get
            Return Me.tablePhotoPerson
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PhotoPlace() As PhotoPlaceDataTable
        Get
            Return Me.tablePhotoPlace
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Place() As PlaceDataTable
        Get
            Return Me.tablePlace
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ResLang() As ResLangDataTable
        Get
            Return Me.tableResLang
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ResString() As ResStringDataTable
        Get
            Return Me.tableResString
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ResType() As ResTypeDataTable
        Get
            Return Me.tableResType
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property EventsByPhoto() As EventsByPhotoDataTable
        Get
            Return Me.tableEventsByPhoto
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PeopleByPhoto() As PeopleByPhotoDataTable
        Get
            Return Me.tablePeopleByPhoto
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property KeywordsByPhoto() As KeywordsByPhotoDataTable
        Get
            Return Me.tableKeywordsByPhoto
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property PlacesByPhoto() As PlacesByPhotoDataTable
        Get
            Return Me.tablePlacesByPhoto
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.BrowsableAttribute(True), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As DataSet
        ' The base Clone produces an instance of this same class, so the cast succeeds. InitVars
        ' then points the clone's fields at the clone's own tables and relations rather than
        ' leaving them unbound.
        Dim cln As PhotoShieldDataSet = CType(MyBase.Clone, PhotoShieldDataSet)
        cln.InitVars()
        ' The base class does not know the derived field behind SchemaSerializationMode, so the
        ' mode is copied by hand. Without this an ExcludeSchema set would clone back to
        ' IncludeSchema.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False here and in ShouldSerializeRelations keeps designers from writing the
        ' Tables and Relations collections. The typed schema is rebuilt by the constructors
        ' instead.
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset empties this instance's tables and relations first, so re-adding tables with
            ' the same names below cannot collide with what was already loaded.
            Me.Reset()
            Dim ds As DataSet = New DataSet
            ds.ReadXml(reader)
            ' As in the constructor, each table present in the incoming document is wrapped in its
            ' typed class, and tables the document lacks are not created.
            If (Not (ds.Tables("Event")) Is Nothing) Then
                MyBase.Tables.Add(New EventDataTable(ds.Tables("Event")))
            End If
            If (Not (ds.Tables("Folder")) Is Nothing) Then
                MyBase.Tables.Add(New FolderDataTable(ds.Tables("Folder")))
            End If
            If (Not (ds.Tables("Keyword")) Is Nothing) Then
                MyBase.Tables.Add(New KeywordDataTable(ds.Tables("Keyword")))
            End If
            If (Not (ds.Tables("Person")) Is Nothing) Then
                MyBase.Tables.Add(New PersonDataTable(ds.Tables("Person")))
            End If
            If (Not (ds.Tables("Photo")) Is Nothing) Then
                MyBase.Tables.Add(New PhotoDataTable(ds.Tables("Photo")))
            End If
            If (Not (ds.Tables("PhotoEvent")) Is Nothing) Then
                MyBase.Tables.Add(New PhotoEventDataTable(ds.Tables("PhotoEvent")))
            End If
            If (Not (ds.Tables("PhotoKeyword")) Is Nothing) Then
                MyBase.Tables.Add(New PhotoKeywordDataTable(ds.Tables("PhotoKeyword")))
            End If
            If (Not (ds.Tables("PhotoPerson")) Is Nothing) Then
                MyBase.Tables.Add(New PhotoPersonDataTable(ds.Tables("PhotoPerson")))
            End If
            If (Not (ds.Tables("PhotoPlace")) Is Nothing) Then
                MyBase.Tables.Add(New PhotoPlaceDataTable(ds.Tables("PhotoPlace")))
            End If
            If (Not (ds.Tables("Place")) Is Nothing) Then
                MyBase.Tables.Add(New PlaceDataTable(ds.Tables("Place")))
            End If
            If (Not (ds.Tables("ResLang")) Is Nothing) Then
                MyBase.Tables.Add(New ResLangDataTable(ds.Tables("ResLang")))
            End If
            If (Not (ds.Tables("ResString")) Is Nothing) Then
                MyBase.Tables.Add(New ResStringDataTable(ds.Tables("ResString")))
            End If
            If (Not (ds.Tables("ResType")) Is Nothing) Then
                MyBase.Tables.Add(New ResTypeDataTable(ds.Tables("ResType")))
            End If
            If (Not (ds.Tables("EventsByPhoto")) Is Nothing) Then
                MyBase.Tables.Add(New EventsByPhotoDataTable(ds.Tables("EventsByPhoto")))
            End If
            If (Not (ds.Tables("PeopleByPhoto")) Is Nothing) Then
                MyBase.Tables.Add(New PeopleByPhotoDataTable(ds.Tables("PeopleByPhoto")))
            End If
            If (Not (ds.Tables("KeywordsByPhoto")) Is Nothing) Then
                MyBase.Tables.Add(New KeywordsByPhotoDataTable(ds.Tables("KeywordsByPhoto")))
            End If
            If (Not (ds.Tables("PlacesByPhoto")) Is Nothing) Then
                MyBase.Tables.Add(New PlacesByPhotoDataTable(ds.Tables("PlacesByPhoto")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Here the scratch set holds rows as well as schema, so the merge copies the data into
            ' the typed tables just added. preserveChanges False lets incoming values overwrite
            ' any existing row values.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' When the schema is excluded, the XML is read into the schema this instance already
            ' has, and InitVars then refreshes the typed fields.
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        ' Builds an XmlSchema object by writing this instance's schema to memory and parsing it
        ' back.
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream
        ' A Nothing encoding lets XmlTextWriter fall back to its default encoding.
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        ' The stream must be rewound after writing. Otherwise the reader would start at the end
        ' and find no schema to parse.
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableEvent = CType(MyBase.Tables("Event"), EventDataTable)
        ' initTable is False only on the binary deserialization path. There the table fields are
        ' rebound, but the tables' own InitVars calls are skipped.
        If (initTable = True) Then
            If (Not (Me.tableEvent) Is Nothing) Then
                Me.tableEvent.InitVars()
            End If
        End If
        Me.tableFolder = CType(MyBase.Tables("Folder"), FolderDataTable)
        If (initTable = True) Then
            If (Not (Me.tableFolder) Is Nothing) Then
                Me.tableFolder.InitVars()
            End If
        End If
        Me.tableKeyword = CType(MyBase.Tables("Keyword"), KeywordDataTable)
        If (initTable = True) Then
            If (Not (Me.tableKeyword) Is Nothing) Then
                Me.tableKeyword.InitVars()
            End If
        End If
        Me.tablePerson = CType(MyBase.Tables("Person"), PersonDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePerson) Is Nothing) Then
                Me.tablePerson.InitVars()
            End If
        End If
        Me.tablePhoto = CType(MyBase.Tables("Photo"), PhotoDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePhoto) Is Nothing) Then
                Me.tablePhoto.InitVars()
            End If
        End If
        Me.tablePhotoEvent = CType(MyBase.Tables("PhotoEvent"), PhotoEventDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePhotoEvent) Is Nothing) Then
                Me.tablePhotoEvent.InitVars()
            End If
        End If
        Me.tablePhotoKeyword = CType(MyBase.Tables("PhotoKeyword"), PhotoKeywordDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePhotoKeyword) Is Nothing) Then
                Me.tablePhotoKeyword.InitVars()
            End If
        End If
        Me.tablePhotoPerson = CType(MyBase.Tables("PhotoPerson"), PhotoPersonDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePhotoPerson) Is Nothing) Then
                Me.tablePhotoPerson.InitVars()
            End If
        End If
        Me.tablePhotoPlace = CType(MyBase.Tables("PhotoPlace"), PhotoPlaceDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePhotoPlace) Is Nothing) Then
                Me.tablePhotoPlace.InitVars()
            End If
        End If
        Me.tablePlace = CType(MyBase.Tables("Place"), PlaceDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePlace) Is Nothing) Then
                Me.tablePlace.InitVars()
            End If
        End If
        Me.tableResLang = CType(MyBase.Tables("ResLang"), ResLangDataTable)
        If (initTable = True) Then
            If (Not (Me.tableResLang) Is Nothing) Then
                Me.tableResLang.InitVars()
            End If
        End If
        Me.tableResString = CType(MyBase.Tables("ResString"), ResStringDataTable)
        If (initTable = True) Then
            If (Not (Me.tableResString) Is Nothing) Then
                Me.tableResString.InitVars()
            End If
        End If
        Me.tableResType = CType(MyBase.Tables("ResType"), ResTypeDataTable)
        If (initTable = True) Then
            If (Not (Me.tableResType) Is Nothing) Then
                Me.tableResType.InitVars()
            End If
        End If
        ' The by-photo tables follow the same pattern: look up by name, cast, and optionally call
        ' their InitVars.
        Me.tableEventsByPhoto = CType(MyBase.Tables("EventsByPhoto"), EventsByPhotoDataTable)
        If (initTable = True) Then
            If (Not (Me.tableEventsByPhoto) Is Nothing) Then
                Me.tableEventsByPhoto.InitVars()
            End If
        End If
        Me.tablePeopleByPhoto = CType(MyBase.Tables("PeopleByPhoto"), PeopleByPhotoDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePeopleByPhoto) Is Nothing) Then
                Me.tablePeopleByPhoto.InitVars()
            End If
        End If
        Me.tableKeywordsByPhoto = CType(MyBase.Tables("KeywordsByPhoto"), KeywordsByPhotoDataTable)
        If (initTable = True) Then
            If (Not (Me.tableKeywordsByPhoto) Is Nothing) Then
                Me.tableKeywordsByPhoto.InitVars()
            End If
        End If
        Me.tablePlacesByPhoto = CType(MyBase.Tables("PlacesByPhoto"), PlacesByPhotoDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePlacesByPhoto) Is Nothing) Then
                Me.tablePlacesByPhoto.InitVars()
            End If
        End If
        ' Relations are rebound whatever initTable says. A name not present in the collection
        ' leaves its field Nothing rather than throwing.
        Me.relationFolderPhoto = Me.Relations("FolderPhoto")
        Me.relationEventPhotoEvent = Me.Relations("EventPhotoEvent")
        Me.relationPhotoPhotoEvent = Me.Relations("PhotoPhotoEvent")
        Me.relationKeywordPhotoKeyword = Me.Relations("KeywordPhotoKeyword")
        Me.relationPhotoPhotoKeyword = Me.Relations("PhotoPhotoKeyword")
        Me.relationPersonPhotoPerson = Me.Relations("PersonPhotoPerson")
        Me.relationPhotoPhotoPerson = Me.Relations("PhotoPhotoPerson")
        Me.relationPhotoPhotoPlace = Me.Relations("PhotoPhotoPlace")
        Me.relationPlacePhotoPlace = Me.Relations("PlacePhotoPlace")
        Me.relationResLangResString = Me.Relations("ResLangResString")
        Me.relationResTypeResString = Me.Relations("ResTypeResString")
    End Sub

End Class
