' Holds partnership records in memory as a typed data set with a single table, a typed row class
' and a typed change-event argument class nested inside it. The outer class either builds the
' fixed schema itself or rebuilds it from serialized XML, then calls InitVars to cache its table
' reference. The table's own InitVars caches its fourteen column references, and every typed row
' property reads and writes through those cached columns. When a table or relation is removed,
' SchemaChanged calls InitVars again so the cached references don't keep pointing at detached
' objects. Row events from the base table are raised again as typed events that carry the typed
' row.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml

''' <summary>
''' The data set exposes its one table through the Partnerships property and keeps that reference in
''' step with the Tables collection across construction, cloning, XML reading and schema changes.
''' </summary>
<Serializable(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.ToolboxItem(True)> Public Class Investors
    Inherits DataSet

    ''' <summary>
    ''' Cached by InitClass or InitVars. It is Nothing when no table named "Partnerships" exists,
    ''' for example after Reset or after a deserialized schema that lacks that table.
    ''' </summary>
    Private tablePartnerships As PartnershipsDataTable

    ''' <summary>
    ''' Builds the default schema first and only then subscribes to collection changes. Adding the
    ''' table therefore raises no event here, and SchemaChanged ignores additions anyway.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged
        AddHandler Tables.CollectionChanged, schemaChangedHandler
        AddHandler Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Deserialization path. When the stream carries a schema string under "XmlSchema", the schema
    ''' is rebuilt from that text. Otherwise the built-in schema is used. In both cases the row data
    ''' is loaded afterwards by GetSerializationData.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New()
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As DataSet = New DataSet
            ' Parses the stored schema text into a scratch DataSet, so its table and set-level
            ' settings can be copied into this instance.
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The typed table created here copies only table-level settings and has no columns
            ' yet. Its columns are added to it by the Merge below, because Merge matches tables by
            ' name.
            If Not (ds.Tables("Partnerships") Is Nothing) Then Tables.Add(New PartnershipsDataTable(ds.Tables("Partnerships")))
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With MissingSchemaAction.Add, Merge adds every column and constraint from the
            ' scratch set that the same-named tables here lack. This is how the typed table gets
            ' its columns.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' This must run after Merge. Before that point the columns don't exist, and the column
            ' fields would stay Nothing.
            InitVars()
        Else
            ' No schema string was stored, so the fixed schema from InitClass is used instead.
            InitClass()
        End If
        ' Reads the serialized rows into the tables. It comes after the schema is in place so that
        ' each value has a matching column.
        GetSerializationData(info, context)
        ' Handlers are attached last, so the schema rebuilding above does not trigger
        ' SchemaChanged.
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged
        AddHandler Tables.CollectionChanged, schemaChangedHandler
        AddHandler Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Returns the cached field rather than looking the table up, so its value is only as current
    ''' as the last InitVars call.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> Public ReadOnly Property Partnerships() As PartnershipsDataTable
        Get
            Return Me.tablePartnerships
        End Get
    End Property

    ''' <summary>
    ''' The base clone copies the structure into a new instance. InitVars then points the copy's
    ''' cached field at the copy's own table instead of leaving it unset.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As Investors = CType(MyBase.Clone, Investors)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False tells the base class not to persist the Tables collection, since this class
    ''' recreates its tables itself.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same as ShouldSerializeTables, but for the Relations collection.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Loads XML into this instance. Reset empties the set first, and removing the old table raises
    ''' a Remove change, so SchemaChanged sets the cached field to Nothing until InitVars runs at
    ''' the end.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As XmlReader)
        Reset()
        Dim ds As DataSet = New DataSet
        ' ReadXml reads both schema and data into the scratch set, so the Merge below brings over
        ' rows as well as columns.
        ds.ReadXml(reader)
        ' If the XML has a "Partnerships" table, a typed table with that name is added first, so
        ' the Merge fills a PartnershipsDataTable rather than a plain DataTable.
        If Not (ds.Tables("Partnerships") Is Nothing) Then Tables.Add(New PartnershipsDataTable(ds.Tables("Partnerships")))
        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        ' The False argument does not preserve existing changes. The target is empty after Reset,
        ' so the scratch set's columns, constraints and rows are all copied in.
        Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
        ' The cached table and column references are re-established only once the merged columns
        ' exist.
        InitVars()
    End Sub

    ''' <summary>
    ''' Produces the schema as an XmlSchema object by writing it to memory and parsing it back.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream
        WriteXmlSchema(New XmlTextWriter(stream, Nothing))
        ' The stream must be rewound after writing; otherwise the reader would start at its end
        ' and find no schema to read.
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' CType on a missing table yields Nothing, and the column refresh is then skipped. A table
    ''' named "Partnerships" that is not a PartnershipsDataTable makes the cast throw
    ''' InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tablePartnerships = CType(Me.Tables("Partnerships"), PartnershipsDataTable)
        If Not (Me.tablePartnerships Is Nothing) Then Me.tablePartnerships.InitVars()
    End Sub

    ''' <summary>
    ''' Builds the fixed schema. These set-level settings also serve as the reference values that
    ''' the copying table constructor compares against.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "Investors"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/Investors.xsd"
        ' The locale is fixed instead of taken from the machine, so culture-sensitive string
        ' comparison in the set behaves the same on every machine.
        Me.Locale = New System.Globalization.CultureInfo("en-US")
        ' Combined with the fixed locale, string comparisons, including the unique ID check,
        ' ignore case. Under this setting "a1" and "A1" collide.
        Me.CaseSensitive = False
        Me.EnforceConstraints = True
        Me.tablePartnerships = New PartnershipsDataTable
        Tables.Add(Me.tablePartnerships)
    End Sub

    ''' <summary>
    ''' Returns False, so the Partnerships property is never persisted separately from the data set.
    ''' </summary>
    Private Function ShouldSerializePartnerships() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Only removals matter here. Every path that adds a table calls InitVars itself once the
    ''' columns are in place.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then InitVars()
    End Sub

    ''' <summary>
    ''' Typed handler signature shared by all four row events of the table.
    ''' </summary>
    Public Delegate Sub PartnershipsRowChangeEventHandler(ByVal sender As Object, ByVal e As PartnershipsRowChangeEvent)

    ''' <summary>
    ''' Typed table. Its rows are always PartnershipsRow instances, ID is its primary key, and For
    ''' Each can run over it directly.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class PartnershipsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each column field is filled either by InitClass or by InitVars looking the column up by
        ''' name. After the copying constructor alone they stay Nothing until InitVars runs.
        ''' </summary>
        Private columnActive As DataColumn

        Private columnAddress1 As DataColumn

        Private columnAddress2 As DataColumn

        Private columnAddress3 As DataColumn

        Private columnCapitalization As DataColumn

        Private columnCity As DataColumn

        Private columnContact As DataColumn

        Private columnDateFormed As DataColumn

        Private columnID As DataColumn

        Private columnName As DataColumn

        Private columnState As DataColumn

        Private columnTax_ID As DataColumn

        Private columnTelephone As DataColumn

        Private columnZip As DataColumn

        ''' <summary>
        ''' Creates a complete table with all columns and the ID key. This is used by InitClass and
        ''' CreateInstance.
        ''' </summary>
        Friend Sub New()
            MyBase.New("Partnerships")
            InitClass()
        End Sub

        ''' <summary>
        ''' Copies table-level settings only, not columns or rows. CaseSensitive, Locale and
        ''' Namespace are copied only where they differ from the source's DataSet; otherwise they
        ''' are inherited from the containing set. The source table must belong to a DataSet,
        ''' because its DataSet members are read here.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then Me.CaseSensitive = table.CaseSensitive
            ' Locales are compared by name, so "en-US" against "en-US" counts as equal and is not
            ' copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then Me.Locale = table.Locale
            If (table.Namespace <> table.DataSet.Namespace) Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Counts every entry in Rows. That includes rows marked deleted that have not yet been
        ''' accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The column accessors are Friend so that PartnershipsRow can use them. Each returns a
        ''' cached field and can return Nothing under the conditions noted for those fields.
        ''' </summary>
        Friend ReadOnly Property ActiveColumn() As DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property

        Friend ReadOnly Property Address1Column() As DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property

        Friend ReadOnly Property Address2Column() As DataColumn
            Get
                Return Me.columnAddress2
            End Get
        End Property

        Friend ReadOnly Property Address3Column() As DataColumn
            Get
                Return Me.columnAddress3
            End Get
        End Property

        Friend ReadOnly Property CapitalizationColumn() As DataColumn
            Get
                Return Me.columnCapitalization
            End Get
        End Property

        Friend ReadOnly Property CityColumn() As DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property

        Friend ReadOnly Property ContactColumn() As DataColumn
            Get
                Return Me.columnContact
            End Get
        End Property

        Friend ReadOnly Property DateFormedColumn() As DataColumn
            Get
                Return Me.columnDateFormed
            End Get
        End Property

        Friend ReadOnly Property IDColumn() As DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Friend ReadOnly Property NameColumn() As DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        Friend ReadOnly Property StateColumn() As DataColumn
            Get
                Return Me.columnState
            End Get
        End Property

        Friend ReadOnly Property Tax_IDColumn() As DataColumn
            Get
                Return Me.columnTax_ID
            End Get
        End Property

        Friend ReadOnly Property TelephoneColumn() As DataColumn
            Get
                Return Me.columnTelephone
            End Get
        End Property

        Friend ReadOnly Property ZipColumn() As DataColumn
            Get
                Return Me.columnZip
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at a position in Rows. An out-of-range index fails inside the Rows
        ''' collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As PartnershipsRow
            Get
                Return CType(Me.Rows(index), PartnershipsRow)
            End Get
        End Property

        ''' <summary>
        ''' The four typed events are raised from the On* overrides below, each after the matching
        ''' untyped event.
        ''' </summary>
        Public Event PartnershipsRowChanged As PartnershipsRowChangeEventHandler

        Public Event PartnershipsRowChanging As PartnershipsRowChangeEventHandler

        Public Event PartnershipsRowDeleted As PartnershipsRowChangeEventHandler

        Public Event PartnershipsRowDeleting As PartnershipsRowChangeEventHandler

        ''' <summary>
        ''' Adds a row that already exists, normally one from NewPartnershipsRow. Constraint checks
        ''' on ID apply at this point.
        ''' </summary>
        Public Overloads Sub AddPartnershipsRow(ByVal row As PartnershipsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values are assigned by position, so the array order must match the column order. In the
        ''' default schema that order is Active, Address1, Address2, Address3, Capitalization, City,
        ''' Contact, DateFormed, ID, Name, State, Tax ID, Telephone, Zip. A duplicate or missing ID
        ''' fails when the row is added, and the row is then not kept.
        ''' </summary>
        Public Overloads Function AddPartnershipsRow(ByVal Active As Boolean, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Capitalization As Decimal, ByVal City As String, ByVal Contact As String, ByVal DateFormed As Date, ByVal ID As String, ByVal Name As String, ByVal State As String, ByVal Tax_ID As String, ByVal Telephone As String, ByVal Zip As String) As PartnershipsRow
            Dim rowPartnershipsRow As PartnershipsRow = CType(Me.NewRow, PartnershipsRow)
            rowPartnershipsRow.ItemArray = New Object() {Active, Address1, Address2, Address3, Capitalization, City, Contact, DateFormed, ID, Name, State, Tax_ID, Telephone, Zip}
            Me.Rows.Add(rowPartnershipsRow)
            Return rowPartnershipsRow
        End Function

        ''' <summary>
        ''' Searches the primary key set up in InitClass. Returns Nothing when no row has that ID,
        ''' and the match follows the case rule of the set.
        ''' </summary>
        Public Function FindByID(ByVal ID As String) As PartnershipsRow

            Return CType(Me.Rows.Find(New Object() {ID}), PartnershipsRow)
        End Function

        ''' <summary>
        ''' Enumerates the Rows collection. Items are typed as Object but are PartnershipsRow
        ''' instances created through NewRowFromBuilder.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base clone produces a table of this type through CreateInstance. InitVars then
        ''' re-points the column fields at the clone's own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As PartnershipsDataTable = CType(MyBase.Clone, PartnershipsDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Used by the base class whenever it needs a new table of this exact type.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New PartnershipsDataTable
        End Function

        ''' <summary>
        ''' Looks columns up by name. A column missing from the current schema leaves its field
        ''' Nothing, and row properties using it would then fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnActive = Me.Columns("Active")
            Me.columnAddress1 = Me.Columns("Address1")
            Me.columnAddress2 = Me.Columns("Address2")
            Me.columnAddress3 = Me.Columns("Address3")
            Me.columnCapitalization = Me.Columns("Capitalization")
            Me.columnCity = Me.Columns("City")
            Me.columnContact = Me.Columns("Contact")
            Me.columnDateFormed = Me.Columns("DateFormed")
            Me.columnID = Me.Columns("ID")
            Me.columnName = Me.Columns("Name")
            Me.columnState = Me.Columns("State")
            ' The stored column name contains a space, while the property and field use an
            ' underscore. Lookups must use "Tax ID".
            Me.columnTax_ID = Me.Columns("Tax ID")
            Me.columnTelephone = Me.Columns("Telephone")
            Me.columnZip = Me.Columns("Zip")
        End Sub

        ''' <summary>
        ''' All columns use element mapping, so in XML each value is written as a child element of
        ''' the row.
        ''' </summary>
        Private Sub InitClass()
            Me.columnActive = New DataColumn("Active", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnActive)
            Me.columnAddress1 = New DataColumn("Address1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAddress1)
            Me.columnAddress2 = New DataColumn("Address2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAddress2)
            Me.columnAddress3 = New DataColumn("Address3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAddress3)
            Me.columnCapitalization = New DataColumn("Capitalization", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCapitalization)
            Me.columnCity = New DataColumn("City", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCity)
            Me.columnContact = New DataColumn("Contact", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnContact)
            Me.columnDateFormed = New DataColumn("DateFormed", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDateFormed)
            Me.columnID = New DataColumn("ID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnID)
            Me.columnName = New DataColumn("Name", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnName)
            Me.columnState = New DataColumn("State", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnState)
            Me.columnTax_ID = New DataColumn("Tax ID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTax_ID)
            Me.columnTelephone = New DataColumn("Telephone", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTelephone)
            Me.columnZip = New DataColumn("Zip", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnZip)
            ' The True argument makes ID the primary key, which FindByID depends on.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID}, True))
            ' Because ID can never be DBNull in a stored row, the ID property getter has no DBNull
            ' handling.
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
        End Sub

        ''' <summary>
        ''' Returns a detached row. It joins the table only after AddPartnershipsRow.
        ''' </summary>
        Public Function NewPartnershipsRow() As PartnershipsRow

            Return CType(Me.NewRow, PartnershipsRow)
        End Function

        ''' <summary>
        ''' The base NewRow calls this method, so every row this table creates is a PartnershipsRow,
        ''' and the casts in this class rely on that.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow

            Return New PartnershipsRow(builder)
        End Function

        ''' <summary>
        ''' Reports the typed row class to the base class, so arrays of rows it creates are of that
        ''' type.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PartnershipsRow)
        End Function

        ''' <summary>
        ''' The base call comes first, so handlers of the untyped RowChanged event run before
        ''' handlers of PartnershipsRowChanged. The same order holds for the three overrides below.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PartnershipsRowChanged(Me, New PartnershipsRowChangeEvent(CType(e.Row, PartnershipsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PartnershipsRowChanging(Me, New PartnershipsRowChangeEvent(CType(e.Row, PartnershipsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PartnershipsRowDeleted(Me, New PartnershipsRowChangeEvent(CType(e.Row, PartnershipsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PartnershipsRowDeleting(Me, New PartnershipsRowChangeEvent(CType(e.Row, PartnershipsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out of the table entirely rather than marking it deleted, so
        ''' no deleted version of it remains.
        ''' </summary>
        Public Sub RemovePartnershipsRow(ByVal row As PartnershipsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row. Each property reads or writes one column, and each nullable column has an IsXNull
    ''' and SetXNull pair.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class PartnershipsRow
        Inherits DataRow

        ''' <summary>
        ''' Captured once when the row is built. The row's column lookups go through this table's
        ''' cached column fields.
        ''' </summary>
        Private tablePartnerships As PartnershipsDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablePartnerships = CType(Me.Table, PartnershipsDataTable)
        End Sub

        ''' <summary>
        ''' A DBNull value cannot be cast to Boolean. That InvalidCastException is wrapped in a
        ''' StrongTypingException, so callers should test IsActiveNull first. The other nullable
        ''' properties follow the same pattern.
        ''' </summary>
        Public Property Active() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablePartnerships.ActiveColumn), Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartnerships.ActiveColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' In Visual Basic, converting DBNull to String also throws, so string columns holding
        ''' DBNull fail here as well rather than returning Nothing or an empty string.
        ''' </summary>
        Public Property Address1() As String
            Get
                Try
                    Return CType(Me(Me.tablePartnerships.Address1Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartnerships.Address1Column) = value
            End Set
        End Property

        Public Property Address2() As String
            Get
                Try
                    Return CType(Me(Me.tablePartnerships.Address2Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartnerships.Address2Column) = value
            End Set
        End Property

        Public Property Address3() As String
            Get
                Try
                    Return CType(Me(Me.tablePartnerships.Address3Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartnerships.Address3Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal column. A null value fails the same way as the other nullable properties, so
        ''' check IsCapitalizationNull first.
        ''' </summary>
        Public Property Capitalization() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePartnerships.CapitalizationColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartnerships.CapitalizationColumn) = value
            End Set
        End Property

        Public Property City() As String
            Get
                Try
                    Return CType(Me(Me.tablePartnerships.CityColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartnerships.CityColumn) = value
            End Set
        End Property

        Public Property Contact() As String
            Get
                Try
                    Return CType(Me(Me.tablePartnerships.ContactColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartnerships.ContactColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' DateTime column. A null value fails the same way as the other nullable properties, so
        ''' check IsDateFormedNull first.
        ''' </summary>
        Public Property DateFormed() As Date
            Get
                Try
                    Return CType(Me(Me.tablePartnerships.DateFormedColumn), Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartnerships.DateFormedColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' There is no DBNull wrapping here because stored rows cannot hold DBNull in ID. On a new
        ''' row whose ID has not been set yet, the cast raises InvalidCastException directly.
        ''' Setting a value that another attached row already uses fails the unique check.
        ''' </summary>
        Public Property ID() As String
            Get
                Return CType(Me(Me.tablePartnerships.IDColumn), String)
            End Get
            Set
                Me(Me.tablePartnerships.IDColumn) = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Try
                    Return CType(Me(Me.tablePartnerships.NameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartnerships.NameColumn) = value
            End Set
        End Property

        Public Property State() As String
            Get
                Try
                    Return CType(Me(Me.tablePartnerships.StateColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartnerships.StateColumn) = value
            End Set
        End Property

        Public Property Tax_ID() As String
            Get
                Try
                    Return CType(Me(Me.tablePartnerships.Tax_IDColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartnerships.Tax_IDColumn) = value
            End Set
        End Property

        Public Property Telephone() As String
            Get
                Try
                    Return CType(Me(Me.tablePartnerships.TelephoneColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartnerships.TelephoneColumn) = value
            End Set
        End Property

        Public Property Zip() As String
            Get
                Try
                    Return CType(Me(Me.tablePartnerships.ZipColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartnerships.ZipColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' IsNull tests for DBNull in the column. The matching Set method stores Convert.DBNull,
        ''' which is DBNull.Value, and that makes the typed getter throw until a real value is
        ''' assigned.
        ''' </summary>
        Public Function IsActiveNull() As Boolean
            Return Me.IsNull(Me.tablePartnerships.ActiveColumn)
        End Function

        Public Sub SetActiveNull()
            Me(Me.tablePartnerships.ActiveColumn) = System.Convert.DBNull
        End Sub

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tablePartnerships.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tablePartnerships.Address1Column) = System.Convert.DBNull
        End Sub

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tablePartnerships.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tablePartnerships.Address2Column) = System.Convert.DBNull
        End Sub

        Public Function IsAddress3Null() As Boolean
            Return Me.IsNull(Me.tablePartnerships.Address3Column)
        End Function

        Public Sub SetAddress3Null()
            Me(Me.tablePartnerships.Address3Column) = System.Convert.DBNull
        End Sub

        Public Function IsCapitalizationNull() As Boolean
            Return Me.IsNull(Me.tablePartnerships.CapitalizationColumn)
        End Function

        Public Sub SetCapitalizationNull()
            Me(Me.tablePartnerships.CapitalizationColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tablePartnerships.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tablePartnerships.CityColumn) = System.Convert.DBNull
        End Sub

        Public Function IsContactNull() As Boolean
            Return Me.IsNull(Me.tablePartnerships.ContactColumn)
        End Function

        Public Sub SetContactNull()
            Me(Me.tablePartnerships.ContactColumn) = System.Convert.DBNull
        End Sub

        Public Function IsDateFormedNull() As Boolean
            Return Me.IsNull(Me.tablePartnerships.DateFormedColumn)
        End Function

        Public Sub SetDateFormedNull()
            Me(Me.tablePartnerships.DateFormedColumn) = System.Convert.DBNull
        End Sub

        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablePartnerships.NameColumn)
        End Function

        Public Sub SetNameNull()
            Me(Me.tablePartnerships.NameColumn) = System.Convert.DBNull
        End Sub

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tablePartnerships.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tablePartnerships.StateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsTax_IDNull() As Boolean
            Return Me.IsNull(Me.tablePartnerships.Tax_IDColumn)
        End Function

        Public Sub SetTax_IDNull()
            Me(Me.tablePartnerships.Tax_IDColumn) = System.Convert.DBNull
        End Sub

        Public Function IsTelephoneNull() As Boolean
            Return Me.IsNull(Me.tablePartnerships.TelephoneColumn)
        End Function

        Public Sub SetTelephoneNull()
            Me(Me.tablePartnerships.TelephoneColumn) = System.Convert.DBNull
        End Sub

        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tablePartnerships.ZipColumn)
        End Function

        Public Sub SetZipNull()
            Me(Me.tablePartnerships.ZipColumn) = System.Convert.DBNull
        End Sub
    End Class
    ''' <summary>
    ''' Event data for the typed row events: the affected row and the action reported by the base
    ''' table.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class PartnershipsRowChangeEvent
        Inherits EventArgs

        Private eventRow As PartnershipsRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Stores the row and action as given. Neither can be changed afterwards.
        ''' </summary>
        Public Sub New(ByVal row As PartnershipsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PartnershipsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Carries the base table's DataRowAction unchanged, for example Add, Change or Delete.
        ''' </summary>
        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
