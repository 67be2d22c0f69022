Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("MinozaDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class MinozaDataSet
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Bound by InitVars to the ODI table in Tables, and Nothing when that table is absent.
    ''' </summary>
    Private tableODI As ODIDataTable
    
    ''' <summary>
    ''' Starts as IncludeSchema. InitClass sets it again, and Clone carries it over to the clone.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Callers use this parameterless constructor, and so do both schema providers in this file. It
    ''' builds the fixed one-table schema, then wires schema-change handling. InitClass runs exactly
    ''' once here, so a new instance always holds a single ODI table, and the ODI property and
    ''' Tables("ODI") refer to it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        ' BeginInit and EndInit bracket InitClass so that all settings and the table are applied
        ' as one initialization. Code that adds more tables or constraints during construction
        ' belongs inside this bracket as well.
        Me.BeginInit
        Me.InitClass
        ' Handlers are attached before EndInit. Only removals react to them; see SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        ' A single delegate instance serves both collections, so SchemaChanged cannot tell from
        ' the sender alone whether a table or a relation was removed. It does not need to, because
        ' it rebinds in either case.
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        ' EndInit closes the bracket opened above. From this point on, the instance is fully built
        ' and the ODI field points at the table that InitClass created.
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Formatters use this constructor to rebuild a serialized instance. The binary path relies on
    ''' the base constructor for tables and rows. The XML path takes the schema string out of info,
    ''' builds tables from it, and only then reads the rows.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' Passing False stops the base constructor from building the schema itself. This
        ' constructor then picks its path by serialization format below.
        MyBase.New(info, context, false)
        ' In the binary format the base constructor has already restored the tables and their
        ' rows, so only the typed field needs rebinding. False skips the column rebinding, because
        ' ODIDataTable's own deserialization constructor already binds its columns.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            ' Handlers are attached only after loading, so table changes made during
            ' deserialization never reach SchemaChanged.
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            ' Return leaves before the XML-only steps below. Running them here would read a schema
            ' and rows on top of tables that the base constructor has already restored.
            Return
        End If
        ' Only the XML format reaches here. The schema travels as a string under the "XmlSchema"
        ' entry and must be in place before GetSerializationData reads the rows.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' The mode recorded in the stream chooses the branch. The SchemaSerializationMode field of
        ' this instance plays no part here, and InitClass has not run on this path.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' The schema is read into a plain DataSet first, so its settings and tables can be
            ' copied onto this typed instance rather than replacing it.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' The schema text is parsed from memory through a StringReader wrapped in an
            ' XmlTextReader. The plain DataSet it lands in is used only as a source for the copy
            ' and Merge that follow.
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' Tables(name) returns Nothing for a name it does not hold, and this test relies on
            ' that. The lookup uses the literal name ODI, which matches the TableName set by the
            ' ODIDataTable constructor.
            If (Not (ds.Tables("ODI")) Is Nothing) Then
                ' The wrapper table starts with no columns; Merge below adds them. If the stream
                ' holds no ODI table, none is added and the ODI property returns Nothing
                ' afterwards.
                MyBase.Tables.Add(New ODIDataTable(ds.Tables("ODI")))
            End If
            ' These dataset-level settings are copied from the parsed schema, so this instance
            ' carries the serialized name, prefix, namespace, culture, case rule and constraint
            ' setting rather than the values of a fresh DataSet.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            ' EnforceConstraints is copied along with the rest. If the stream turned it off, the
            ' unique rule on ObjectID is not checked after loading until it is turned back on.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' PreserveChanges False lets incoming values win. MissingSchemaAction.Add is what
            ' gives the empty wrapper its columns. Example: the wrapper starts with 0 columns and
            ' leaves Merge with all 34 from the stream.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Must follow Merge. Before it the columns do not exist and every column field would
            ' bind to Nothing.
            Me.InitVars
        Else
            ' In the ExcludeSchema case, the schema text is read straight into this instance with
            ' no intermediate DataSet and no ODIDataTable wrapper.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Rows are read only now, after the schema exists in either branch.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last, after the rows are loaded, for the same reason as in the
        ' binary branch: table changes made while loading do not reach SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Typed access to the single table. Only removals run InitVars through SchemaChanged, so a
    ''' table added later under the name ODI is not picked up here until InitVars runs again.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ODI() As ODIDataTable
        Get
            ' Returns the cached field, not a fresh lookup in Tables, so the value is only as
            ' current as the last call to InitVars or InitClass.
            Return Me.tableODI
        End Get
    End Property
    
    ''' <summary>
    ''' The value is kept in a private field of this class, and the setter stores whatever it is
    ''' given without checks. The base class reads this property when the dataset is serialized.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            ' Returns IncludeSchema unless a caller or Clone has set another value since InitClass
            ' last ran.
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows rather than Overrides. The attribute hides the collection from designer
    ''' serialization, and the getter returns the same collection object as the base property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            ' Returning MyBase.Tables means a table added or removed through this property changes
            ' the same collection that InitVars and SchemaChanged observe.
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' InitClass creates no relations, so on a freshly constructed instance this collection starts
    ''' empty. It is shadowed only to hide it from designer serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            ' The same collection that the constructors subscribe to for CollectionChanged.
            ' Removing a relation therefore also runs SchemaChanged and InitVars.
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        ' Builds the same fixed schema as the public constructor, without attaching the schema
        ' change handlers.
        Me.BeginInit
        Me.InitClass
        ' EndInit follows InitClass directly. Nothing else runs between them on this path.
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base clone builds a new instance of this class and copies the schema into it. The
        ' typed field still has to be pointed at the table the clone actually holds.
        Dim cln As MinozaDataSet = CType(MyBase.Clone,MinozaDataSet)
        ' InitVars binds the clone's own ODI table and its column fields. Without it, the clone's
        ' typed fields could stay bound to objects that do not belong to the clone's Tables.
        cln.InitVars
        ' Constructing the clone sets IncludeSchema. Without this line, a clone of an
        ' ExcludeSchema dataset would switch back.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        ' The caller receives the clone typed as DataSet and must cast it back to MinozaDataSet to
        ' use the ODI property.
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' False keeps the designer from writing out the table collection, since InitClass builds
        ' the ODI table itself.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' Same rule as ShouldSerializeTables, applied to the relations collection, which InitClass
        ' never fills.
        Return false
    End Function
    
    ''' <summary>
    ''' Called when the dataset is read through XmlSerializer. With an included schema the current
    ''' tables are discarded and rebuilt from the incoming XML, so a document without an ODI table
    ''' leaves ODI as Nothing.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' The mode is read from the incoming XML, not from this instance's
        ' SchemaSerializationMode.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset drops the existing tables, so rows held before this call are lost.
            Me.Reset
            ' A throwaway DataSet parses the document, including its inline schema. The typed
            ' instance is then filled from it rather than parsing into itself.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' The document is read into a plain DataSet first; its ODI table is then wrapped in
            ' the typed class and filled by Merge, as in the deserializing constructor.
            ds.ReadXml(reader)
            ' Merge below uses MissingSchemaAction.Add. Other tables in the document therefore
            ' arrive as plain DataTables beside ODI, and no typed field tracks them.
            If (Not (ds.Tables("ODI")) Is Nothing) Then
                MyBase.Tables.Add(New ODIDataTable(ds.Tables("ODI")))
            End If
            ' The dataset-level settings are copied from the parsed document before Merge, as in
            ' the deserializing constructor, so this instance takes on the incoming name,
            ' namespace, culture and constraint setting.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' InitVars runs after Merge because only then does the ODI wrapper have columns to
            ' bind. Called earlier, every column field would be bound to Nothing.
            Me.InitVars
        Else
            ' Without an included schema, rows are read into the existing ODI table and its
            ' columns.
            Me.ReadXml(reader)
            ' InitVars rebinds the ODI field and the column fields to whatever Tables holds after
            ' the read, so the typed accessors match the loaded state.
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces this dataset's XSD as an XmlSchema object by writing it to memory and parsing it
    ''' back. Both schema providers call it on a fresh instance, so the result describes what
    ''' InitClass builds.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' The schema is written to memory only, so nothing touches the file system.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        ' With no encoding given, XmlTextWriter writes UTF-8.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewind so XmlSchema.Read parses from the start. Left at the end, the reader would find
        ' no content.
        stream.Position = 0
        ' Passing Nothing as the validation handler makes a schema error during the read raise an
        ' exception instead of being reported to a callback.
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' This overload is the one used by Clone, ReadXmlSerializable, the XML branch of the
    ''' deserializing constructor and SchemaChanged. Each of them needs both the dataset field and
    ''' the column fields rebound.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        ' Binds the dataset field and then the table's column fields.
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' Binds by table name and stores Nothing when no ODI table exists. A plain DataTable under
        ' that name makes this cast throw InvalidCastException.
        Me.tableODI = CType(MyBase.Tables("ODI"),ODIDataTable)
        ' False is passed where the table has already bound its own column fields.
        If (initTable = true) Then
            ' When no ODI table is present the field is Nothing and there are no columns to bind,
            ' so the inner InitVars is skipped.
            If (Not (Me.tableODI) Is Nothing) Then
                ' The table rebinds its 34 column fields by name. This matters after Merge,
                ' cloning or ReadXml, where the columns are not the objects that InitClass
                ' created.
                Me.tableODI.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Builds the fixed schema for a new instance: dataset name, prefix, namespace, constraint
    ''' enforcement, serialization mode and one ODI table. It runs only from the public constructor
    ''' and InitializeDerivedDataSet, both times between BeginInit and EndInit.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        ' DataSetName becomes the root element name when the dataset is written as XML, and it
        ' matches the XmlRoot attribute on the class.
        Me.DataSetName = "MinozaDataSet"
        ' An empty prefix writes elements without a namespace prefix.
        Me.Prefix = ""
        ' Written XML and both schema providers use this namespace. Changing it changes the
        ' element namespace of everything written.
        Me.Namespace = "http://tempuri.org/MinozaDataSet.xsd"
        ' With constraints enforced, ObjectID uniqueness and the non-null rules are checked
        ' whenever rows are added.
        Me.EnforceConstraints = true
        ' Assigned through the overridden property, so the value ends up in the private field of
        ' this class.
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' The field and the collection entry are the same instance, so the ODI property and
        ' Tables("ODI") return one table.
        Me.tableODI = New ODIDataTable()
        MyBase.Tables.Add(Me.tableODI)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeODI() As Boolean
        ' Same rule for the typed ODI property.
        Return false
    End Function
    
    ''' <summary>
    ''' Handles CollectionChanged for both Tables and Relations, with the handlers attached by the
    ''' constructors. Add and Refresh actions are ignored, so typed fields are refreshed only when
    ''' something leaves a collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals rebind. Removing the ODI table leaves the ODI property returning Nothing
        ' rather than a detached table.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            ' Rebinds both the dataset field and the table's column fields. When the removed item
            ' is a relation, the same table is found again and simply rebound.
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named in the class attribute. It returns a wrapper type whose content is any
    ''' element in the dataset namespace, and it registers the full dataset schema in xs.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A fresh instance supplies the namespace and the schema, so settings changed on any other
        ' instance have no effect on what is returned or registered.
        Dim ds As MinozaDataSet = New MinozaDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        ' The returned type is a sequence with a single wildcard limited to the dataset namespace.
        ' XmlSerializer takes the content model from it, while the actual structure lives in the
        ' schema added to xs.
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        ' Only the namespace is restricted. MinOccurs and MaxOccurs keep their default of 1, so
        ' exactly one element from the dataset namespace is expected.
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        ' GetSchemaSerializable writes and reparses the schema, so each call yields a new
        ' XmlSchema object. A reference comparison could not find it in xs, and that is why the
        ' candidates are compared as written bytes.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' When xs already holds schemas for this namespace, each one is written out and compared
        ' with this one. A match returns without adding, so repeated calls do not register the
        ' same schema twice.
        If xs.Contains(dsSchema.TargetNamespace) Then
            ' Two buffers are used: s1 holds this dataset's schema once, and s2 is reused for each
            ' registered candidate in turn.
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' Written once, before the loop, because this schema does not change between
                ' candidates.
                dsSchema.Write(s1)
                ' Schemas(namespace) returns every schema registered under that target namespace.
                ' More than one can be present, so each is tried until one matches.
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' The buffer is emptied before each candidate is written, so a shorter schema
                    ' never leaves bytes from a longer one behind.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas of different length are skipped without a byte comparison. Example:
                    ' 1500 bytes against 1498 bytes goes straight to the next registered schema.
                    If (s1.Length = s2.Length) Then
                        ' Both streams are rewound after writing, because Write leaves each stream
                        ' positioned at its end and a comparison started there would read nothing.
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' The loop stops at the first pair of differing bytes or when s1 runs out.
                        ' Only running out leaves Position equal to Length.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Example: two 1500-byte schemas whose first difference is the 700th byte
                        ' leave the loop with Position at 700, not 1500. This test then fails, and
                        ' the outer loop moves on to the next candidate.
                        If (s1.Position = s1.Length) Then
                            ' Returning inside Try still runs Finally, so both streams are closed.
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally block runs on the early Return as well as on normal completion, so
                ' both buffers are closed on every exit from Try.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when no registered schema matched or the namespace was not yet in xs.
        xs.Add(dsSchema)
        ' The same wrapper type is returned whether or not the schema was added just now.
        Return type
    End Function
    
    ''' <summary>
    ''' Handler signature for the four typed row events of ODIDataTable. The argument carries the
    ''' row already cast to ODIRow together with the action of the underlying event.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub ODIRowChangeEventHandler(ByVal sender As Object, ByVal e As ODIRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class ODIDataTable
        Inherits Global.System.Data.TypedTableBase(Of ODIRow)
        
        ''' <summary>
        ''' Each column field mirrors one entry of Columns. InitClass creates and assigns them, and
        ''' InitVars reassigns them by name after cloning, deserialization or merging.
        ''' </summary>
        Private columnObjectID As Global.System.Data.DataColumn
        
        Private columnFileName As Global.System.Data.DataColumn
        
        Private columnAuthorID As Global.System.Data.DataColumn
        
        Private columnWorkType As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' AudioLength is one of the three nullable columns. The other two are FileType and
        ''' PriorityLevel.
        ''' </summary>
        Private columnAudioLength As Global.System.Data.DataColumn
        
        Private columnFileType As Global.System.Data.DataColumn
        
        Private columnJobNumber As Global.System.Data.DataColumn
        
        Private columnCompression As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The column, field and property all use the lowercase spelling isEncrypted. InitVars
        ''' looks it up under that exact string.
        ''' </summary>
        Private columnisEncrypted As Global.System.Data.DataColumn
        
        Private columnPriority As Global.System.Data.DataColumn
        
        Private columnPriorityLevel As Global.System.Data.DataColumn
        
        Private columnIsFinished As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' RecordingStartDate and RecordingEndDate are the only date columns. Neither has a default
        ''' value.
        ''' </summary>
        Private columnRecordingStartDate As Global.System.Data.DataColumn
        
        Private columnRecordingEndDate As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Ten string pairs follow, Field1Label and Field1Value through Field10Label and
        ''' Field10Value, declared in the same order as the columns that InitClass adds.
        ''' </summary>
        Private columnField1Label As Global.System.Data.DataColumn
        
        Private columnField1Value As Global.System.Data.DataColumn
        
        Private columnField2Label As Global.System.Data.DataColumn
        
        Private columnField2Value As Global.System.Data.DataColumn
        
        Private columnField3Label As Global.System.Data.DataColumn
        
        Private columnField3Value As Global.System.Data.DataColumn
        
        Private columnField4Label As Global.System.Data.DataColumn
        
        Private columnField4Value As Global.System.Data.DataColumn
        
        Private columnField5Label As Global.System.Data.DataColumn
        
        Private columnField5Value As Global.System.Data.DataColumn
        
        Private columnField6Label As Global.System.Data.DataColumn
        
        Private columnField6Value As Global.System.Data.DataColumn
        
        Private columnField7Label As Global.System.Data.DataColumn
        
        Private columnField7Value As Global.System.Data.DataColumn
        
        Private columnField8Label As Global.System.Data.DataColumn
        
        Private columnField8Value As Global.System.Data.DataColumn
        
        Private columnField9Label As Global.System.Data.DataColumn
        
        Private columnField9Value As Global.System.Data.DataColumn
        
        Private columnField10Label As Global.System.Data.DataColumn
        
        Private columnField10Value As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Public constructor for a fully built table. CreateInstance and the dataset's InitClass
        ''' both use it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' The name is set before InitClass. The dataset finds the table by this exact name in
            ' InitVars, ReadXmlSerializable and the deserializing constructor, so renaming it
            ' breaks every one of those lookups.
            Me.TableName = "ODI"
            Me.BeginInit
            ' InitClass runs between BeginInit and EndInit, so the 34 columns, the unique
            ' constraint and the column rules are set up as one initialization.
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Builds an empty shell carrying an existing table's name and settings, with no columns;
        ''' callers fill it through Merge. The source table must belong to a DataSet, since its
        ''' settings are compared with that DataSet's.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            ' MyBase.New is called rather than the parameterless constructor of this class, so
            ' InitClass is skipped and the wrapper starts with no columns, ready for Merge to
            ' supply them.
            MyBase.New
            ' The source table's name is kept, so the wrapper can be found under that name once it
            ' is added to the dataset.
            Me.TableName = table.TableName
            ' Settings equal to the source DataSet's are not copied, so the shell inherits them
            ' from whichever DataSet it joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Cultures are compared by name. Example: "en-US" against "en-US" copies nothing.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            ' The namespaces are compared as plain strings. A table namespace equal to its
            ' DataSet's is left unset here, so it follows the namespace of whatever DataSet the
            ' wrapper joins.
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally, with no comparison to the
            ' DataSet's values.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            ' The base constructor restores the columns, and this binds each field by name. A
            ' column missing from the stream leaves its field Nothing.
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Column accessors return the cached fields. On a table built by InitClass they are never
        ''' Nothing. On a table rebound by InitVars, a column absent from Columns leaves its
        ''' accessor returning Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ObjectIDColumn() As Global.System.Data.DataColumn
            Get
                ' The column behind the unique constraint named Constraint1. It is also the column
                ' whose duplicate values make Rows.Add throw.
                Return Me.columnObjectID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FileNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AuthorIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuthorID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WorkTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorkType
            End Get
        End Property
        
        ''' <summary>
        ''' Column of one of the three nullable fields. Its row getter throws StrongTypingException
        ''' on DBNull, so callers check IsAudioLengthNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AudioLengthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAudioLength
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FileTypeColumn() As Global.System.Data.DataColumn
            Get
                ' Nullable column with no default, so new rows start with DBNull here.
                Return Me.columnFileType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property JobNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJobNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CompressionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompression
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property isEncryptedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnisEncrypted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PriorityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPriority
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PriorityLevelColumn() As Global.System.Data.DataColumn
            Get
                ' Nullable column with default 0. New rows read 0, not DBNull.
                Return Me.columnPriorityLevel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IsFinishedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsFinished
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RecordingStartDateColumn() As Global.System.Data.DataColumn
            Get
                ' Non-nullable column with no default, so every added row must have had this value
                ' set explicitly.
                Return Me.columnRecordingStartDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RecordingEndDateColumn() As Global.System.Data.DataColumn
            Get
                ' Same rule as RecordingStartDateColumn: no default and no DBNull allowed once the
                ' row is added.
                Return Me.columnRecordingEndDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field1LabelColumn() As Global.System.Data.DataColumn
            Get
                ' The ten label/value column accessors follow the same pattern: a non-nullable
                ' string column with an empty-string default.
                Return Me.columnField1Label
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field1ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField1Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field2LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField2Label
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field2ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField2Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field3LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField3Label
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field3ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField3Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field4LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField4Label
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field4ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField4Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field5LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField5Label
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field5ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField5Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field6LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField6Label
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field6ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField6Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field7LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField7Label
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field7ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField7Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field8LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField8Label
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field8ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField8Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field9LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField9Label
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field9ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField9Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field10LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField10Label
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Field10ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField10Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows in the Deleted state stay in Rows until changes are accepted, so they are
                ' counted too.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ODIRow
            Get
                ' Index runs from 0 to Count - 1 and can return a deleted row. The typed
                ' properties of a deleted row throw DeletedRowInaccessibleException.
                Return CType(Me.Rows(index),ODIRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised by OnRowChanging before a row change is applied, and only after the untyped
        ''' RowChanging event.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ODIRowChanging As ODIRowChangeEventHandler
        
        ''' <summary>
        ''' Raised by OnRowChanged after the change has been applied, with the same row and action
        ''' that the untyped event carried.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ODIRowChanged As ODIRowChangeEventHandler
        
        ''' <summary>
        ''' Raised by OnRowDeleting before a row is marked deleted.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ODIRowDeleting As ODIRowChangeEventHandler
        
        ''' <summary>
        ''' Raised by OnRowDeleted after the row is marked deleted. Reading typed properties of that
        ''' row in a handler can throw DeletedRowInaccessibleException, because its current values
        ''' are gone.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ODIRowDeleted As ODIRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddODIRow(ByVal row As ODIRow)
            ' The row must come from NewODIRow of this table and still be detached. A row that
            ' already belongs to a table is rejected with ArgumentException, and the same
            ' uniqueness and non-null checks apply as in the other overload.
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds and adds a row in one call. The Integer and Boolean arguments always supply a
        ''' value, so AudioLength and PriorityLevel cannot be left as DBNull through this overload;
        ''' SetAudioLengthNull or SetPriorityLevelNull must be called afterwards.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddODIRow( _
                    ByVal ObjectID As System.Guid,  _
                    ByVal FileName As String,  _
                    ByVal AuthorID As String,  _
                    ByVal WorkType As String,  _
                    ByVal AudioLength As Integer,  _
                    ByVal FileType As String,  _
                    ByVal JobNumber As Integer,  _
                    ByVal Compression As Integer,  _
                    ByVal isEncrypted As Boolean,  _
                    ByVal Priority As Boolean,  _
                    ByVal PriorityLevel As Integer,  _
                    ByVal IsFinished As Boolean,  _
                    ByVal RecordingStartDate As Date,  _
                    ByVal RecordingEndDate As Date,  _
                    ByVal Field1Label As String,  _
                    ByVal Field1Value As String,  _
                    ByVal Field2Label As String,  _
                    ByVal Field2Value As String,  _
                    ByVal Field3Label As String,  _
                    ByVal Field3Value As String,  _
                    ByVal Field4Label As String,  _
                    ByVal Field4Value As String,  _
                    ByVal Field5Label As String,  _
                    ByVal Field5Value As String,  _
                    ByVal Field6Label As String,  _
                    ByVal Field6Value As String,  _
                    ByVal Field7Label As String,  _
                    ByVal Field7Value As String,  _
                    ByVal Field8Label As String,  _
                    ByVal Field8Value As String,  _
                    ByVal Field9Label As String,  _
                    ByVal Field9Value As String,  _
                    ByVal Field10Label As String,  _
                    ByVal Field10Value As String) As ODIRow
            ' NewRow goes through NewRowFromBuilder, so the cast to ODIRow holds, and the new row
            ' starts with the column defaults from InitClass.
            Dim rowODIRow As ODIRow = CType(Me.NewRow,ODIRow)
            ' The array order must match the column order in InitClass: 34 values, with ObjectID
            ' at index 0, AudioLength at 4, RecordingStartDate at 12, Field1Label at 14 and
            ' Field10Value at 33. Adding or moving a column needs the same change here.
            Dim columnValuesArray() As Object = New Object() {ObjectID, FileName, AuthorID, WorkType, AudioLength, FileType, JobNumber, Compression, isEncrypted, Priority, PriorityLevel, IsFinished, RecordingStartDate, RecordingEndDate, Field1Label, Field1Value, Field2Label, Field2Value, Field3Label, Field3Value, Field4Label, Field4Value, Field5Label, Field5Value, Field6Label, Field6Value, Field7Label, Field7Value, Field8Label, Field8Value, Field9Label, Field9Value, Field10Label, Field10Value}
            ' On a detached row this only fills values. The non-null and uniqueness rules are
            ' checked when Rows.Add runs on the next line.
            rowODIRow.ItemArray = columnValuesArray
            ' A duplicate ObjectID throws ConstraintException here and the row is not added.
            Me.Rows.Add(rowODIRow)
            ' The added row is returned so callers can keep a typed reference to it without
            ' searching the table.
            Return rowODIRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base clone creates the copy through CreateInstance, which is why the cast to
            ' ODIDataTable holds.
            Dim cln As ODIDataTable = CType(MyBase.Clone,ODIDataTable)
            ' InitVars binds the copy's fields to the columns the clone actually holds. Without
            ' it, the column accessors of the copy could return columns that are not in its
            ' Columns collection.
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets the base class produce new instances of this typed table, for example when cloning,
        ''' instead of plain DataTable objects.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Goes through the public constructor, so the new instance is named ODI and gets the
            ' full column set from InitClass.
            Return New ODIDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' Lookup is by column name and yields Nothing for an absent column. Renaming a column
            ' in InitClass needs the same name here.
            Me.columnObjectID = MyBase.Columns("ObjectID")
            Me.columnFileName = MyBase.Columns("FileName")
            Me.columnAuthorID = MyBase.Columns("AuthorID")
            Me.columnWorkType = MyBase.Columns("WorkType")
            Me.columnAudioLength = MyBase.Columns("AudioLength")
            Me.columnFileType = MyBase.Columns("FileType")
            Me.columnJobNumber = MyBase.Columns("JobNumber")
            Me.columnCompression = MyBase.Columns("Compression")
            Me.columnisEncrypted = MyBase.Columns("isEncrypted")
            Me.columnPriority = MyBase.Columns("Priority")
            Me.columnPriorityLevel = MyBase.Columns("PriorityLevel")
            Me.columnIsFinished = MyBase.Columns("IsFinished")
            Me.columnRecordingStartDate = MyBase.Columns("RecordingStartDate")
            Me.columnRecordingEndDate = MyBase.Columns("RecordingEndDate")
            Me.columnField1Label = MyBase.Columns("Field1Label")
            Me.columnField1Value = MyBase.Columns("Field1Value")
            Me.columnField2Label = MyBase.Columns("Field2Label")
            Me.columnField2Value = MyBase.Columns("Field2Value")
            Me.columnField3Label = MyBase.Columns("Field3Label")
            Me.columnField3Value = MyBase.Columns("Field3Value")
            Me.columnField4Label = MyBase.Columns("Field4Label")
            Me.columnField4Value = MyBase.Columns("Field4Value")
            Me.columnField5Label = MyBase.Columns("Field5Label")
            Me.columnField5Value = MyBase.Columns("Field5Value")
            Me.columnField6Label = MyBase.Columns("Field6Label")
            Me.columnField6Value = MyBase.Columns("Field6Value")
            Me.columnField7Label = MyBase.Columns("Field7Label")
            Me.columnField7Value = MyBase.Columns("Field7Value")
            Me.columnField8Label = MyBase.Columns("Field8Label")
            Me.columnField8Value = MyBase.Columns("Field8Value")
            Me.columnField9Label = MyBase.Columns("Field9Label")
            Me.columnField9Value = MyBase.Columns("Field9Value")
            Me.columnField10Label = MyBase.Columns("Field10Label")
            Me.columnField10Value = MyBase.Columns("Field10Value")
        End Sub
        
        ''' <summary>
        ''' Defines the 34 columns in their fixed order, then the unique key on ObjectID and the
        ''' null and default rules for each column. It runs only from the public constructor. Other
        ''' construction paths take their columns from a source and rebind them with InitVars.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' MappingType.Element writes each column as a child element of the row in XML rather
            ' than as an attribute. Nothing as the expression makes it a stored column, not a
            ' computed one.
            Me.columnObjectID = New Global.System.Data.DataColumn("ObjectID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            ' Each column is added right after it is created, so the order of the Columns
            ' collection is the order of these lines. AddODIRow's value array depends on that
            ' order.
            MyBase.Columns.Add(Me.columnObjectID)
            Me.columnFileName = New Global.System.Data.DataColumn("FileName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileName)
            Me.columnAuthorID = New Global.System.Data.DataColumn("AuthorID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAuthorID)
            Me.columnWorkType = New Global.System.Data.DataColumn("WorkType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkType)
            Me.columnAudioLength = New Global.System.Data.DataColumn("AudioLength", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAudioLength)
            Me.columnFileType = New Global.System.Data.DataColumn("FileType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileType)
            Me.columnJobNumber = New Global.System.Data.DataColumn("JobNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJobNumber)
            Me.columnCompression = New Global.System.Data.DataColumn("Compression", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompression)
            Me.columnisEncrypted = New Global.System.Data.DataColumn("isEncrypted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnisEncrypted)
            Me.columnPriority = New Global.System.Data.DataColumn("Priority", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriority)
            Me.columnPriorityLevel = New Global.System.Data.DataColumn("PriorityLevel", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriorityLevel)
            Me.columnIsFinished = New Global.System.Data.DataColumn("IsFinished", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsFinished)
            Me.columnRecordingStartDate = New Global.System.Data.DataColumn("RecordingStartDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecordingStartDate)
            Me.columnRecordingEndDate = New Global.System.Data.DataColumn("RecordingEndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecordingEndDate)
            Me.columnField1Label = New Global.System.Data.DataColumn("Field1Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField1Label)
            Me.columnField1Value = New Global.System.Data.DataColumn("Field1Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField1Value)
            Me.columnField2Label = New Global.System.Data.DataColumn("Field2Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField2Label)
            Me.columnField2Value = New Global.System.Data.DataColumn("Field2Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField2Value)
            Me.columnField3Label = New Global.System.Data.DataColumn("Field3Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField3Label)
            Me.columnField3Value = New Global.System.Data.DataColumn("Field3Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField3Value)
            Me.columnField4Label = New Global.System.Data.DataColumn("Field4Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField4Label)
            Me.columnField4Value = New Global.System.Data.DataColumn("Field4Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField4Value)
            Me.columnField5Label = New Global.System.Data.DataColumn("Field5Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField5Label)
            Me.columnField5Value = New Global.System.Data.DataColumn("Field5Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField5Value)
            Me.columnField6Label = New Global.System.Data.DataColumn("Field6Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField6Label)
            Me.columnField6Value = New Global.System.Data.DataColumn("Field6Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField6Value)
            Me.columnField7Label = New Global.System.Data.DataColumn("Field7Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField7Label)
            Me.columnField7Value = New Global.System.Data.DataColumn("Field7Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField7Value)
            Me.columnField8Label = New Global.System.Data.DataColumn("Field8Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField8Label)
            Me.columnField8Value = New Global.System.Data.DataColumn("Field8Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField8Value)
            Me.columnField9Label = New Global.System.Data.DataColumn("Field9Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField9Label)
            Me.columnField9Value = New Global.System.Data.DataColumn("Field9Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField9Value)
            Me.columnField10Label = New Global.System.Data.DataColumn("Field10Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField10Label)
            Me.columnField10Value = New Global.System.Data.DataColumn("Field10Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField10Value)
            ' This named constraint makes ObjectID unique. While constraints are enforced, a
            ' second row with the same GUID throws ConstraintException on add.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnObjectID}, false))
            ' ObjectID must be present and distinct, so a row without a GUID or with a repeated
            ' one is rejected when it is added.
            Me.columnObjectID.AllowDBNull = false
            Me.columnObjectID.Unique = true
            ' Non-null string columns with an empty-string default accept a fresh row untouched.
            ' For example, a new row reads FileName as "" before anything is assigned.
            Me.columnFileName.AllowDBNull = false
            Me.columnFileName.DefaultValue = CType("",String)
            Me.columnAuthorID.AllowDBNull = false
            Me.columnAuthorID.DefaultValue = CType("",String)
            Me.columnWorkType.AllowDBNull = false
            Me.columnWorkType.DefaultValue = CType("",String)
            ' AudioLength, FileType and PriorityLevel are the only nullable columns. Their row
            ' getters throw StrongTypingException on DBNull, and they alone have Is...Null and
            ' Set...Null helpers.
            Me.columnAudioLength.DefaultValue = CType(0,Integer)
            ' JobNumber and Compression follow the same pattern as the strings, with 0 as the
            ' default. The three Boolean columns below use False.
            Me.columnJobNumber.AllowDBNull = false
            Me.columnJobNumber.DefaultValue = CType(0,Integer)
            Me.columnCompression.AllowDBNull = false
            Me.columnCompression.DefaultValue = CType(0,Integer)
            Me.columnisEncrypted.AllowDBNull = false
            Me.columnisEncrypted.DefaultValue = CType(false,Boolean)
            Me.columnPriority.AllowDBNull = false
            Me.columnPriority.DefaultValue = CType(false,Boolean)
            Me.columnPriorityLevel.DefaultValue = CType(0,Integer)
            Me.columnIsFinished.AllowDBNull = false
            Me.columnIsFinished.DefaultValue = CType(false,Boolean)
            ' The two dates have no default, so a row from NewODIRow holds DBNull in both until
            ' they are set. Rows.Add rejects the row if either is still DBNull.
            Me.columnRecordingStartDate.AllowDBNull = false
            Me.columnRecordingEndDate.AllowDBNull = false
            ' The ten label/value pairs default to empty strings, so unset custom fields are
            ' stored as "" rather than DBNull.
            Me.columnField1Label.AllowDBNull = false
            Me.columnField1Label.DefaultValue = CType("",String)
            Me.columnField1Value.AllowDBNull = false
            Me.columnField1Value.DefaultValue = CType("",String)
            Me.columnField2Label.AllowDBNull = false
            Me.columnField2Label.Caption = "Field1Label"
            Me.columnField2Label.DefaultValue = CType("",String)
            Me.columnField2Value.AllowDBNull = false
            Me.columnField2Value.Caption = "Field1Value"
            Me.columnField2Value.DefaultValue = CType("",String)
            Me.columnField3Label.AllowDBNull = false
            Me.columnField3Label.Caption = "Field1Label"
            Me.columnField3Label.DefaultValue = CType("",String)
            Me.columnField3Value.AllowDBNull = false
            Me.columnField3Value.Caption = "Field1Value"
            Me.columnField3Value.DefaultValue = CType("",String)
            Me.columnField4Label.AllowDBNull = false
            Me.columnField4Label.Caption = "Field1Label"
            Me.columnField4Label.DefaultValue = CType("",String)
            Me.columnField4Value.AllowDBNull = false
            Me.columnField4Value.Caption = "Field1Value"
            Me.columnField4Value.DefaultValue = CType("",String)
            Me.columnField5Label.AllowDBNull = false
            Me.columnField5Label.Caption = "Field1Label"
            Me.columnField5Label.DefaultValue = CType("",String)
            Me.columnField5Value.AllowDBNull = false
            Me.columnField5Value.Caption = "Field1Value"
            Me.columnField5Value.DefaultValue = CType("",String)
            Me.columnField6Label.AllowDBNull = false
            Me.columnField6Label.Caption = "Field1Label"
            Me.columnField6Label.DefaultValue = CType("",String)
            Me.columnField6Value.AllowDBNull = false
            Me.columnField6Value.Caption = "Field1Value"
            Me.columnField6Value.DefaultValue = CType("",String)
            Me.columnField7Label.AllowDBNull = false
            Me.columnField7Label.Caption = "Field1Label"
            Me.columnField7Label.DefaultValue = CType("",String)
            Me.columnField7Value.AllowDBNull = false
            Me.columnField7Value.Caption = "Field1Value"
            Me.columnField7Value.DefaultValue = CType("",String)
            Me.columnField8Label.AllowDBNull = false
            Me.columnField8Label.Caption = "Field1Label"
            Me.columnField8Label.DefaultValue = CType("",String)
            Me.columnField8Value.AllowDBNull = false
            Me.columnField8Value.Caption = "Field1Value"
            Me.columnField8Value.DefaultValue = CType("",String)
            Me.columnField9Label.AllowDBNull = false
            Me.columnField9Label.Caption = "Field1Label"
            Me.columnField9Label.DefaultValue = CType("",String)
            Me.columnField9Value.AllowDBNull = false
            Me.columnField9Value.Caption = "Field1Value"
            Me.columnField9Value.DefaultValue = CType("",String)
            Me.columnField10Label.AllowDBNull = false
            Me.columnField10Label.Caption = "Field1Label"
            Me.columnField10Label.DefaultValue = CType("",String)
            Me.columnField10Value.AllowDBNull = false
            Me.columnField10Value.Caption = "Field1Value"
            Me.columnField10Value.DefaultValue = CType("",String)
        End Sub
        
        ''' <summary>
        ''' Returns a detached row carrying the column defaults. It joins the table only through
        ''' AddODIRow. FileType starts as DBNull, but because that column is nullable it may stay
        ''' unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewODIRow() As ODIRow
            ' The cast holds because NewRow builds every row through NewRowFromBuilder.
            Return CType(Me.NewRow,ODIRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row of this table is created here. That is why the casts to ODIRow in the
            ' indexer, the event overrides and ODIRow's constructor hold.
            Return New ODIRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports ODIRow to the base DataTable as the row class, matching what NewRowFromBuilder
        ''' creates.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ODIRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The typed event is raised only when a handler is attached, and only after the base
            ' class has raised its untyped event.
            If (Not (Me.ODIRowChangedEvent) Is Nothing) Then
                RaiseEvent ODIRowChanged(Me, New ODIRowChangeEvent(CType(e.Row,ODIRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The untyped RowChanging runs first, so untyped handlers see a pending change before
            ' typed ones do.
            MyBase.OnRowChanging(e)
            ' ODIRowChangingEvent is the hidden delegate field that the language creates for the
            ' ODIRowChanging event. Testing it avoids building an event argument when no handler
            ' is attached.
            If (Not (Me.ODIRowChangingEvent) Is Nothing) Then
                RaiseEvent ODIRowChanging(Me, New ODIRowChangeEvent(CType(e.Row,ODIRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call raises the untyped RowDeleted first. The typed event follows with
            ' e.Action passed through unchanged.
            MyBase.OnRowDeleted(e)
            If (Not (Me.ODIRowDeletedEvent) Is Nothing) Then
                RaiseEvent ODIRowDeleted(Me, New ODIRowChangeEvent(CType(e.Row,ODIRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call raises the untyped RowDeleting first. The typed event is raised only
            ' if a handler is attached.
            MyBase.OnRowDeleting(e)
            If (Not (Me.ODIRowDeletingEvent) Is Nothing) Then
                RaiseEvent ODIRowDeleting(Me, New ODIRowChangeEvent(CType(e.Row,ODIRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveODIRow(ByVal row As ODIRow)
            ' Rows.Remove deletes and accepts in one step. The row leaves the table entirely, and
            ' no deleted row remains for change tracking.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for the table type. It describes a sequence of an inline XML Schema
        ''' followed by one diffgram element, plus fixed attributes naming the dataset namespace and
        ''' the table type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' The complex type describes how a table of this class appears when XmlSerializer
            ' writes it on its own: an inline schema followed by the rows in diffgram form.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh dataset supplies both the namespace for the fixed attribute and the schema
            ' registered in xs. The schema registered is the whole dataset's, not just this
            ' table's.
            Dim ds As MinozaDataSet = New MinozaDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard accepts elements from the XML Schema namespace, which is where
            ' the inline schema written ahead of the data belongs.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaAny marks an unbounded count. With MinOccurs 0, any
            ' number of schema elements, including none, may precede the diffgram.
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates wildcard content only where a matching declaration is
            ' known, and lets the rest through unvalidated.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The second wildcard is limited to the diffgram namespace, in which the table's rows
            ' and their change state are serialized.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MaxOccurs keeps its default of 1, so exactly one diffgram element is expected.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed value comes from the namespace that InitClass sets, so changing the
            ' namespace there also changes this attribute.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' This fixed value must match the class name ODIDataTable.
            attribute2.FixedValue = "ODIDataTable"
            type.Attributes.Add(attribute2)
            ' The particle is assigned after both wildcards are added. The order of Items is the
            ' order of the content model, so the schema wildcard comes before the diffgram.
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Same registration rule as GetTypedDataSetSchema: the dataset schema is added to xs
            ' unless a matching one for the namespace is already there.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' Compared as in GetTypedDataSetSchema: this schema is written once, then each
                    ' registered candidate is written into the reused s2 and compared byte by byte
                    ' when the lengths agree.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is emptied before each write, as in the dataset provider, so no bytes
                        ' from an earlier candidate remain.
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Example: two 800-byte schemas that agree in every byte leave
                            ' Position at 800, so the method returns without adding a second copy.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both buffers on the early Return as well as on
                    ' normal completion.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no registered schema for the namespace matched, or when xs held none.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class ODIRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Set once in the constructor to the table that built the row.
        ''' </summary>
        Private tableODI As ODIDataTable
        
        ''' <summary>
        ''' NewRowFromBuilder calls this constructor, so every ODIRow is created for an ODIDataTable
        ''' and the cast below holds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base constructor ties the row to the builder's table, which is why Me.Table is
            ' already set on the next line.
            MyBase.New(rb)
            ' Caches the owning table; every property reads its column through this reference.
            Me.tableODI = CType(Me.Table,ODIDataTable)
        End Sub
        
        ''' <summary>
        ''' ObjectID is non-nullable and unique, and it has no default. A row fresh from NewODIRow
        ''' therefore holds DBNull here until a GUID is assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ObjectID() As System.Guid
            Get
                Dim value As Object = Me(Me.tableODI.ObjectIDColumn)
                If (value Is Nothing) Then
                    Return New Global.System.Guid()
                Else
                    Return CType(value,Global.System.Guid)
                End If
            End Get
            Set
                ' On a row in the table, assigning a GUID already used by another row throws
                ' ConstraintException while constraints are enforced.
                Me(Me.tableODI.ObjectIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FileName() As String
            Get
                ' No Try is needed here: FileName cannot hold DBNull once the row is in the table,
                ' and new rows start as "".
                Return CType(Me(Me.tableODI.FileNameColumn),String)
            End Get
            Set
                Me(Me.tableODI.FileNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AuthorID() As String
            Get
                ' Same rule as FileName: non-nullable with an empty-string default, so a new row
                ' reads "" until set.
                Return CType(Me(Me.tableODI.AuthorIDColumn),String)
            End Get
            Set
                Me(Me.tableODI.AuthorIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WorkType() As String
            Get
                ' Non-nullable string with an empty-string default, read directly with no Try
                ' block.
                Return CType(Me(Me.tableODI.WorkTypeColumn),String)
            End Get
            Set
                Me(Me.tableODI.WorkTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AudioLength() As Integer
            Get
                ' DBNull makes the cast fail, and the failure is reported as
                ' StrongTypingException; call IsAudioLengthNull first. New rows start at 0.
                Try 
                    Return CType(Me(Me.tableODI.AudioLengthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AudioLength' in table 'ODI' is DBNull.", e)
                End Try
            End Get
            Set
                ' Accepts any Integer. To store DBNull, use SetAudioLengthNull instead.
                Me(Me.tableODI.AudioLengthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FileType() As String
            Get
                ' FileType has no default, so on a new row this getter throws until a value is
                ' set.
                Try 
                    Return CType(Me(Me.tableODI.FileTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileType' in table 'ODI' is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning a string replaces DBNull, after which IsFileTypeNull returns False.
                Me(Me.tableODI.FileTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property JobNumber() As Integer
            Get
                ' Non-nullable with default 0, so a new row reads 0 until set.
                Return CType(Me(Me.tableODI.JobNumberColumn),Integer)
            End Get
            Set
                Me(Me.tableODI.JobNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Compression() As Integer
            Get
                ' Non-nullable Integer with default 0. The value is read straight from the column
                ' with no DBNull handling.
                Return CType(Me(Me.tableODI.CompressionColumn),Integer)
            End Get
            Set
                Me(Me.tableODI.CompressionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property isEncrypted() As Boolean
            Get
                ' Reads False on a new row until set, because the column default is False.
                Return CType(Me(Me.tableODI.isEncryptedColumn),Boolean)
            End Get
            Set
                Me(Me.tableODI.isEncryptedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Priority() As Boolean
            Get
                ' Non-nullable Boolean with default False. Separate from PriorityLevel, which
                ' holds the numeric level and may be DBNull.
                Return CType(Me(Me.tableODI.PriorityColumn),Boolean)
            End Get
            Set
                Me(Me.tableODI.PriorityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PriorityLevel() As Integer
            Get
                Try 
                    ' PriorityLevel starts at 0 rather than DBNull, so SetPriorityLevelNull is the
                    ' only way to empty it.
                    Return CType(Me(Me.tableODI.PriorityLevelColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PriorityLevel' in table 'ODI' is DBNull.", e)
                End Try
            End Get
            Set
                ' Accepts any Integer. Storing DBNull goes through SetPriorityLevelNull.
                Me(Me.tableODI.PriorityLevelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IsFinished() As Boolean
            Get
                ' Non-nullable Boolean with default False, read directly.
                Return CType(Me(Me.tableODI.IsFinishedColumn),Boolean)
            End Get
            Set
                Me(Me.tableODI.IsFinishedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RecordingStartDate() As Date
            Get
                ' This column has no default. On a row fresh from NewODIRow, casting DBNull throws
                ' InvalidCastException rather than StrongTypingException.
                Return CType(Me(Me.tableODI.RecordingStartDateColumn),Date)
            End Get
            Set
                ' Setting this value is required before the row can be added, because the column
                ' rejects DBNull and has no default.
                Me(Me.tableODI.RecordingStartDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RecordingEndDate() As Date
            Get
                ' Same rule as RecordingStartDate: set it before reading it on a new row.
                Return CType(Me(Me.tableODI.RecordingEndDateColumn),Date)
            End Get
            Set
                Me(Me.tableODI.RecordingEndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field1Label() As String
            Get
                ' The ten label/value properties all read and write plain strings through the same
                ' cached-column pattern. Once a row is in the table none of these columns can hold
                ' DBNull, so the getters need no Try block.
                Return CType(Me(Me.tableODI.Field1LabelColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field1LabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field1Value() As String
            Get
                ' Paired with Field1Label by name only. No code here ties a label's value to its
                ' value column.
                Return CType(Me(Me.tableODI.Field1ValueColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field1ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field2Label() As String
            Get
                ' Same pattern as Field1Label: a non-null string with default "".
                Return CType(Me(Me.tableODI.Field2LabelColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field2LabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field2Value() As String
            Get
                Return CType(Me(Me.tableODI.Field2ValueColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field2ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field3Label() As String
            Get
                Return CType(Me(Me.tableODI.Field3LabelColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field3LabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field3Value() As String
            Get
                ' Same pattern: a non-null string read with a direct cast.
                Return CType(Me(Me.tableODI.Field3ValueColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field3ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field4Label() As String
            Get
                Return CType(Me(Me.tableODI.Field4LabelColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field4LabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field4Value() As String
            Get
                Return CType(Me(Me.tableODI.Field4ValueColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field4ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field5Label() As String
            Get
                Return CType(Me(Me.tableODI.Field5LabelColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field5LabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field5Value() As String
            Get
                ' Same pattern as the other value columns.
                Return CType(Me(Me.tableODI.Field5ValueColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field5ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field6Label() As String
            Get
                Return CType(Me(Me.tableODI.Field6LabelColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field6LabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field6Value() As String
            Get
                Return CType(Me(Me.tableODI.Field6ValueColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field6ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field7Label() As String
            Get
                Return CType(Me(Me.tableODI.Field7LabelColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field7LabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field7Value() As String
            Get
                ' Same pattern as the other value columns.
                Return CType(Me(Me.tableODI.Field7ValueColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field7ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field8Label() As String
            Get
                Return CType(Me(Me.tableODI.Field8LabelColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field8LabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field8Value() As String
            Get
                Return CType(Me(Me.tableODI.Field8ValueColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field8ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field9Label() As String
            Get
                Return CType(Me(Me.tableODI.Field9LabelColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field9LabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field9Value() As String
            Get
                ' Same pattern as the other value columns.
                Return CType(Me(Me.tableODI.Field9ValueColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field9ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field10Label() As String
            Get
                Return CType(Me(Me.tableODI.Field10LabelColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field10LabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field10Value() As String
            Get
                ' The last of the 34 columns, at index 33 in AddODIRow's value array.
                Return CType(Me(Me.tableODI.Field10ValueColumn),String)
            End Get
            Set
                Me(Me.tableODI.Field10ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAudioLengthNull() As Boolean
            ' True both after SetAudioLengthNull and when the value arrived as DBNull through a
            ' load.
            Return Me.IsNull(Me.tableODI.AudioLengthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAudioLengthNull()
            ' Only the three nullable columns accept DBNull. The other columns reject a DBNull
            ' value when the row is added.
            Me(Me.tableODI.AudioLengthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFileTypeNull() As Boolean
            ' Returns True on any row from NewODIRow until FileType is set, because that column
            ' has no default.
            Return Me.IsNull(Me.tableODI.FileTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFileTypeNull()
            ' Stores DBNull, after which the FileType getter throws StrongTypingException until a
            ' string is assigned.
            Me(Me.tableODI.FileTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPriorityLevelNull() As Boolean
            ' Returns False on a new row, because the column default is 0 rather than DBNull.
            Return Me.IsNull(Me.tableODI.PriorityLevelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPriorityLevelNull()
            ' Afterwards the PriorityLevel getter throws StrongTypingException until a number is
            ' assigned.
            Me(Me.tableODI.PriorityLevelColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class ODIRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The constructor sets both fields and nothing else assigns them, so an argument keeps the
        ''' same row and action for its whole lifetime.
        ''' </summary>
        Private eventRow As ODIRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' The four OnRow overrides of ODIDataTable create this argument, passing the row cast to
        ''' ODIRow and the action of the underlying untyped event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As ODIRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As ODIRow
            Get
                ' Returns the same row object the table holds, not a copy, so changes made through
                ' it affect the table.
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                ' Values such as Add, Change, Delete or Commit tell handlers which operation
                ' raised the event.
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
