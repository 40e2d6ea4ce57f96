' Defines a typed ADO.NET data set that holds one table, 750_205, with a typed table class and a
' typed row class nested inside it. A new instance builds the table through InitClass.
' Deserialization instead rebuilds the structure from an XML schema stored in the serialization
' info, then calls InitVars to bind the cached fields by column name. The table class creates
' twenty-one columns with their types, lengths and a five-column primary key, and offers typed
' add, remove and find operations. Each row caches its table and passes the cached column objects
' to the base row helpers, so those fields must be bound before any row property is used.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' Serializable, so binary or remoting formatters can carry the data set and rebuild it through the
''' protected constructor below.
''' </summary>
<System.Serializable(), System.Diagnostics.DebuggerStepThrough()> Public Class ds750_205
    Inherits DataSetBase
	
    ''' <summary>
    ''' Cached reference to the single 750_205 table. InitClass sets it for new instances, and
    ''' InitVars sets it after deserialization or cloning. It is Nothing when no table of that name
    ''' exists.
    ''' </summary>
    Private dt750_205 As _750_205DataTable

    ''' <summary>
    ''' Builds a fresh data set whose table has all its columns, by way of InitClass.
    ''' </summary>
    Public Sub New()
		
        InitClass
		
    End Sub

    ''' <summary>
    ''' Rebuilds the data set from serialization info. The table structure comes from the stored XML
    ''' schema, and GetSerializationData then loads the data into it. Rows can only be loaded once
    ''' their columns exist, so this order matters.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
	
        ' GetValue throws SerializationException when the info has no XmlSchema entry, so the Else
        ' branch below runs only when that entry exists but holds Nothing.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not strSchema Is Nothing Then
            Dim ds As New DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' When the schema has no 750_205 table, none is added here, and InitVars later leaves
            ' the cached field Nothing.
            If Not ds.Tables("750_205") Is Nothing Then
                ' The copy constructor takes only the name from the schema table. Bridator columns come
                ' from the Merge below.
                Me.Tables.Add(New _750_205DataTable(ds.Tables("750_205")))
            End If
            ' Name and constraint setting follow the stored schema rather than the defaults that
            ' InitClass would set.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add copies the schema's columns and constraints into the table
            ' added above. preserveChanges False has no effect here because the schema data set
            ' holds no rows.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars must come after the Merge, because only then do the columns exist for its
            ' name lookups to find.
            Me.InitVars()
        Else
            ' No schema was stored, so the default structure is built as for a new instance.
            Me.InitClass()
        End If
        ' Reads the stored data into the structure built above.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds the cached table field, then the table's own column fields, by name. It is used
    ''' after deserialization and cloning, where InitClass has not set them on this instance.
    ''' </summary>
    Friend Sub InitVars()
		
        ' A table named 750_205 of another class makes this cast throw InvalidCastException. A
        ' missing table yields Nothing.
        Me.dt750_205 = CType(Me.Tables("750_205"), _750_205DataTable)
        If Not (Me.dt750_205 Is Nothing) Then
            Me.dt750_205.InitVars
        End If

    End Sub

    ''' <summary>
    ''' Sets up the default structure: data set name, enforced constraints, and one new table whose
    ''' own InitClass creates all the columns and the key.
    ''' </summary>
    Private Sub InitClass()
	
        Me.DataSetName = "ds750_205"
        ' With constraints enforced, adding a row that repeats the five-column key, or that leaves
        ' a non-null column empty, fails at once.
        Me.EnforceConstraints = true
        Me.dt750_205 = New _750_205DataTable
        Me.Tables.Add(Me.dt750_205)
    End Sub

    ''' <summary>
    ''' Returning False tells the component-model serializer not to persist the Tables collection.
    ''' The constructors rebuild the table instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
	
        Return False
		
    End Function
	
    ''' <summary>
    ''' Likewise keeps the Relations collection out of that serialization. This data set defines no
    ''' relations.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
	
        Return False
		
    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type equals objtype exactly; a base type does not
    ''' match. For example, GetType(_750_205DataTable) returns the single table, while
    ''' GetType(DataTableBase) returns Nothing, because no table's runtime type is that base class.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
	
        Dim dtb As DataTable
        For Each dtb In Me.Tables
            If Object.Equals(dtb.GetType(), objtype) Then
                ' Option Strict Off lets this DataTable be returned as DataTableBase through an
                ' implicit cast. That cast throws InvalidCastException if the matching table does
                ' not derive from DataTableBase.
                Return dtb
            End If
        Next
        Return Nothing
		
    End Function

    ''' <summary>
    ''' Returns the cached field as set by the last InitClass or InitVars. It is Nothing after
    ''' deserializing a schema that lacks this table.
    ''' </summary>
    Public ReadOnly Property _750_205() As _750_205DataTable
        Get
            Return Me.dt750_205
        End Get
    End Property

    ''' <summary>
    ''' Without InitVars, the clone's cached field would not be bound to bridator own table.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_205 = CType(MyBase.Clone, ds750_205)
        cln.InitVars
        return cln
    End Function
	
    ''' <summary>
    ''' Typed table for 750_205. It defines the columns, caches each one in a field for the row
    ''' class, and makes NewRow produce _750_205Row objects.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class _750_205DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
		
        ''' <summary>
        ''' Cached column objects. InitClass fills them when the table builds its own columns, and
        ''' InitVars fills them when the columns already exist. The row properties and column
        ''' accessors read only these fields.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcCalcolo As DataColumn
        Private dcTipoOp As DataColumn
        Private dcSogg As DataColumn
        Private dcDiff As DataColumn
        Private dcAvv As DataColumn
        Private dcMarchi As DataColumn
        Private dcAltreAtt As DataColumn
        Private dcImponA As DataColumn
        Private dcImponB As DataColumn
        Private dcImposta As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Used by the data set's InitClass. It creates the full column set, then assigns the
        ''' settings inherited from DataTableBase.
        ''' </summary>
        Friend Sub New()
            ' This name must match the one the data set looks up with Tables("750_205") in
            ' InitVars and in the serialization constructor.
            MyBase.New("750_205")
            Me.InitClass
            ' Both constructors assign these same settings; keep them in step so a freshly built
            ' table and one rebuilt from a schema behave alike.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"		
        End Sub

        ''' <summary>
        ''' Used during deserialization. It takes only the table name and creates no columns, so
        ''' InitVars must run after the schema is merged.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Looks up columns by name. A column missing from the table leaves bridator field Nothing, and
        ''' that column's row property then fails.
        ''' </summary>
        Friend Sub InitVars()
		
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
            Me.dcCalcolo = MyBase.Columns("Calcolo")
            Me.dcTipoOp = MyBase.Columns("TipoOp")
            Me.dcSogg = MyBase.Columns("Sogg")
            Me.dcDiff = MyBase.Columns("Diff")
            Me.dcAvv = MyBase.Columns("Avv")
            Me.dcMarchi = MyBase.Columns("Marchi")
            Me.dcAltreAtt = MyBase.Columns("AltreAtt")
            Me.dcImponA = MyBase.Columns("ImponA")
            Me.dcImponB = MyBase.Columns("ImponB")
            Me.dcImposta = MyBase.Columns("Imposta")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
			
        End Sub

        ''' <summary>
        ''' Each string column has a MaxLength. Setting a longer string makes ADO.NET throw instead
        ''' of truncating. For example, a 5-character ChiaveMov is rejected, because bridator limit is 4.
        ''' </summary>
        Private Sub InitClass()


            ' Columns are added in this order, which fixes their ordinals in the table and in any
            ' schema written from it.
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            dcChiavePadreDic.ExtendedProperties.Add ("PK",True)
            MyBase.Columns.Add(Me.dcChiavePadreDic)
            Me.dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add ("PK",True)
            MyBase.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add ("PK",True)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add ("PK",True)
            MyBase.Columns.Add(Me.dcChiaveMov)
            ' Calcolo and TipoOp have no MaxLength; their allowed values are checked by the row
            ' setters instead.
            Me.dcCalcolo = New DataColumn("Calcolo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalcolo)
            Me.dcTipoOp = New DataColumn("TipoOp", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoOp)
            Me.dcSogg = New DataColumn("Sogg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSogg.MaxLength = 1
            MyBase.Columns.Add(Me.dcSogg)
            ' The Int64 columns keep the default AllowDBNull of True and have no range limit, so
            ' any Int64 value or DBNull can be stored.
            Me.dcDiff = New DataColumn("Diff", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDiff)
            Me.dcAvv = New DataColumn("Avv", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAvv)
            Me.dcMarchi = New DataColumn("Marchi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcMarchi)
            Me.dcAltreAtt = New DataColumn("AltreAtt", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAltreAtt)
            Me.dcImponA = New DataColumn("ImponA", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImponA)
            Me.dcImponB = New DataColumn("ImponB", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImponB)
            Me.dcImposta = New DataColumn("Imposta", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImposta)
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            ' Auto-increment with seed 1 and step 1: in a new table the first created row gets 1,
            ' the next gets 2, and so on.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = false
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' Sys_NumDic has no default value and refuses DBNull. A row must have it set before
            ' Add_750_205Row, or the add throws NoNullAllowedException.
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = false
            MyBase.Columns.Add(Me.dcSys_NumDic)
            ' Passing True makes this unique constraint the table's primary key. That also makes
            ' the five key columns refuse DBNull, and it is what lets FindByKey use Rows.Find. The
            ' PK extended properties above are metadata only and enforce nothing.
            Me.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_205", New System.Data.DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcChiaveMov, Me.dcSys_NumArc}, True))

        End Sub

        ''' <summary>
        ''' Each accessor returns its cached field without a lookup, and the row properties call
        ''' these accessors on every read and write.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreDicColumn() As DataColumn
            Get
                Return dcChiavePadreDic
            End Get
        End Property

        Public ReadOnly Property ChiavePadreCustomColumn() As DataColumn
            Get
                Return dcChiavePadreCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveMovColumn() As DataColumn
            Get
                Return dcChiaveMov
            End Get
        End Property

        Public ReadOnly Property CalcoloColumn() As DataColumn
            Get
                Return dcCalcolo
            End Get
        End Property

        Public ReadOnly Property TipoOpColumn() As DataColumn
            Get
                Return dcTipoOp
            End Get
        End Property

        Public ReadOnly Property SoggColumn() As DataColumn
            Get
                Return dcSogg
            End Get
        End Property

        Public ReadOnly Property DiffColumn() As DataColumn
            Get
                Return dcDiff
            End Get
        End Property

        Public ReadOnly Property AvvColumn() As DataColumn
            Get
                Return dcAvv
            End Get
        End Property

        Public ReadOnly Property MarchiColumn() As DataColumn
            Get
                Return dcMarchi
            End Get
        End Property

        Public ReadOnly Property AltreAttColumn() As DataColumn
            Get
                Return dcAltreAtt
            End Get
        End Property

        Public ReadOnly Property ImponAColumn() As DataColumn
            Get
                Return dcImponA
            End Get
        End Property

        Public ReadOnly Property ImponBColumn() As DataColumn
            Get
                Return dcImponB
            End Get
        End Property

        Public ReadOnly Property ImpostaColumn() As DataColumn
            Get
                Return dcImposta
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted whose deletion has not yet
        ''' been accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast succeeds because NewRowFromBuilder builds this table's rows as _750_205Row. An
        ''' index outside 0 to Count - 1 throws from Rows.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_205Row
            Get
                Return CType(Me.Rows(index),_750_205Row)
            End Get
        End Property

        ''' <summary>
        ''' The base Clone copies the structure without rows. InitVars then points the clone's
        ''' column fields at the clone's own columns, so rows of the clone never read this table's
        ''' columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim dt As _750_205DataTable = CType(MyBase.Clone, _750_205DataTable)
            dt.InitVars
            Return dt
        End Function

        ''' <summary>
        ''' The row is detached. It has bridator identity value but is not in the table until
        ''' Add_750_205Row is called.
        ''' </summary>
        Public Function New_750_205Row() As _750_205Row

            Return CType(Me.NewRow, _750_205Row)

        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out at once rather than marking it Deleted, so no deletion
        ''' remains for change tracking to report.
        ''' </summary>
        Public Sub Remove_750_205Row(ByVal row As _750_205Row)

            Me.Rows.Remove(row)

        End Sub

        ''' <summary>
        ''' Adding checks the key constraint and the non-null columns. For example, a second row
        ''' with the same five key values as an existing row throws ConstraintException.
        ''' </summary>
        Public Sub Add_750_205Row(ByVal row As _750_205Row)

            Me.Rows.Add(row)

        End Sub

        ''' <summary>
        ''' Enumerates the underlying DataRow collection; each item can be cast to _750_205Row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

            Return Me.Rows.GetEnumerator

        End Function

        ''' <summary>
        ''' Overriding this makes NewRow, and so New_750_205Row, return the typed row class.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow

            Return New _750_205Row(builder)

        End Function

        ''' <summary>
        ''' Tells the base table which row class to use when it builds typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type

            Return GetType(_750_205Row)

        End Function
		
        ''' <summary>
        ''' Values must come in the order of the key columns in the constraint at the end of
        ''' InitClass. Rows.Find returns Nothing when no row matches, and the CType passes Nothing
        ''' through.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As System.String, ByVal ChiavePadreCustom As System.String, ByVal ChiaveCustom As System.String, ByVal ChiaveMov As System.String, ByVal Sys_NumArc As System.String) As _750_205Row
        
           Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}),_750_205Row)

        End Function

    End Class

    ''' <summary>
    ''' Typed row. Each property reads or writes its column through the base row helpers, using the
    ''' column objects cached by the table.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class _750_205Row
        Inherits DataRowBase
		
        ''' <summary>
        ''' The table this row was created for, cached once so each property can reach its column
        ''' fields without a cast.
        ''' </summary>
        Private dt750_205 As _750_205DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)

            MyBase.New(rb)
            ' The builder has already attached the row to its table, so this cast finds the typed
            ' table.
            Me.dt750_205 = CType(Me.Table, _750_205DataTable)

        End Sub

        ''' <summary>
        ''' Each property passes the current cell value and the column name to the base helpers. How
        ''' DBNull is converted on read is decided inside those helpers.
        ''' </summary>
        Public Property FLAG() As System.String
            Get

                Return MyBase.GetFieldString(ME(ME.dt750_205.FLAGColumn),ME.dt750_205.FLAGColumn.ColumnName)

            End Get
            Set(ByVal Value As System.String)

                MyBase.SetField(ME(ME.dt750_205.FLAGColumn),value, ME.dt750_205.FLAGColumn.ColumnName)

            End Set
        End Property

        Public Property DatVar() As System.String
            Get

                Return MyBase.GetFieldString(ME(ME.dt750_205.DatVarColumn),ME.dt750_205.DatVarColumn.ColumnName)

            End Get
            Set(ByVal Value As System.String)

                MyBase.SetField(ME(ME.dt750_205.DatVarColumn),value, ME.dt750_205.DatVarColumn.ColumnName)

            End Set
        End Property

        Public Property OraVar() As System.String
            Get

                Return MyBase.GetFieldString(ME(ME.dt750_205.OraVarColumn),ME.dt750_205.OraVarColumn.ColumnName)

            End Get
            Set(ByVal Value As System.String)

                MyBase.SetField(ME(ME.dt750_205.OraVarColumn),value, ME.dt750_205.OraVarColumn.ColumnName)

            End Set
        End Property

        Public Property FlagEdit() As System.String
            Get

                Return MyBase.GetFieldString(ME(ME.dt750_205.FlagEditColumn),ME.dt750_205.FlagEditColumn.ColumnName)

            End Get
            Set(ByVal Value As System.String)

                MyBase.SetField(ME(ME.dt750_205.FlagEditColumn),value, ME.dt750_205.FlagEditColumn.ColumnName)

            End Set
        End Property

        ''' <summary>
        ''' ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov and Sys_NumArc together form
        ''' the primary key. Two rows in the table cannot share all five values.
        ''' </summary>
        Public Property ChiavePadreDic() As System.String
            Get

                Return MyBase.GetFieldString(ME(ME.dt750_205.ChiavePadreDicColumn),ME.dt750_205.ChiavePadreDicColumn.ColumnName)

            End Get
            Set(ByVal Value As System.String)

                MyBase.SetField(ME(ME.dt750_205.ChiavePadreDicColumn),value, ME.dt750_205.ChiavePadreDicColumn.ColumnName)

            End Set
        End Property

        Public Property ChiavePadreCustom() As System.String
            Get

                Return MyBase.GetFieldString(ME(ME.dt750_205.ChiavePadreCustomColumn),ME.dt750_205.ChiavePadreCustomColumn.ColumnName)

            End Get
            Set(ByVal Value As System.String)

                MyBase.SetField(ME(ME.dt750_205.ChiavePadreCustomColumn),value, ME.dt750_205.ChiavePadreCustomColumn.ColumnName)

            End Set
        End Property

        Public Property ChiaveCustom() As System.String
            Get

                Return MyBase.GetFieldString(ME(ME.dt750_205.ChiaveCustomColumn),ME.dt750_205.ChiaveCustomColumn.ColumnName)

            End Get
            Set(ByVal Value As System.String)

                MyBase.SetField(ME(ME.dt750_205.ChiaveCustomColumn),value, ME.dt750_205.ChiaveCustomColumn.ColumnName)

            End Set
        End Property

        Public Property ChiaveMov() As System.String
            Get

                Return MyBase.GetFieldString(ME(ME.dt750_205.ChiaveMovColumn),ME.dt750_205.ChiaveMovColumn.ColumnName)

            End Get
            Set(ByVal Value As System.String)

                MyBase.SetField(ME(ME.dt750_205.ChiaveMovColumn),value, ME.dt750_205.ChiaveMovColumn.ColumnName)

            End Set
        End Property

        Public Property Calcolo() As System.Int16
            Get

                Return MyBase.GetFieldShort(ME(ME.dt750_205.CalcoloColumn),ME.dt750_205.CalcoloColumn.ColumnName)

            End Get
            Set(ByVal Value As System.Int16)

                ' A value is accepted when bridator decimal text appears in the list string. Int16 text
                ' has no leading zeros, and the list has no minus sign, so this list lets only 0
                ' and 1 through.
                If Not CStr("0|1").Contains(Value.ToString) THen
                    ' A rejected value shows a message box and returns without storing anything.
                    ' The field keeps its old value, and the caller gets no exception.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_205",Value.ToString))
                    Return
                End If

                MyBase.SetField(ME(ME.dt750_205.CalcoloColumn),value, ME.dt750_205.CalcoloColumn.ColumnName)

            End Set
        End Property

        Public Property TipoOp() As System.Int16
            Get

                Return MyBase.GetFieldShort(ME(ME.dt750_205.TipoOpColumn),ME.dt750_205.TipoOpColumn.ColumnName)

            End Get
            Set(ByVal Value As System.Int16)

                ' Same substring check as Calcolo. This list contains the decimal text of 0
                ' through 12 and of no other Int16. For example, 7 and 12 are stored, while 13 and
                ' -1 show the message and are dropped.
                If Not CStr("0|1|2|3|4|5|6|7|8|9|10|11|12").Contains(Value.ToString) THen
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoOp della tabella 750_205",Value.ToString))
                    Return
                End If

                MyBase.SetField(ME(ME.dt750_205.TipoOpColumn),value, ME.dt750_205.TipoOpColumn.ColumnName)

            End Set
        End Property

        Public Property Sogg() As System.String
            Get

                Return MyBase.GetFieldString(ME(ME.dt750_205.SoggColumn),ME.dt750_205.SoggColumn.ColumnName)

            End Get
            Set(ByVal Value As System.String)

                MyBase.SetField(ME(ME.dt750_205.SoggColumn),value, ME.dt750_205.SoggColumn.ColumnName)

            End Set
        End Property

        ''' <summary>
        ''' The parameterless form passes False as the flag to GetFieldlong; the overload below lets
        ''' the caller choose that flag.
        ''' </summary>
        Public Property Diff() As System.Int64
            Get

                Return MyBase.GetFieldlong(ME(ME.dt750_205.DiffColumn),ME.dt750_205.DiffColumn.ColumnName, False)

            End Get
            Set(ByVal Value As System.Int64)

                MyBase.SetField(ME(ME.dt750_205.DiffColumn),value, ME.dt750_205.DiffColumn.ColumnName)

            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards bolNegative to GetFieldlong. Avv, Marchi, AltreAtt,
        ''' ImponA, ImponB and Imposta have the same pair.
        ''' </summary>
        Public ReadOnly Property Diff(ByVal bolNegative As Boolean) As System.Int64
            Get

                Return MyBase.GetFieldlong(ME(ME.dt750_205.DiffColumn),ME.dt750_205.DiffColumn.ColumnName,bolNegative)

            End Get
        End Property

        Public Property Avv() As System.Int64
            Get

                Return MyBase.GetFieldlong(ME(ME.dt750_205.AvvColumn),ME.dt750_205.AvvColumn.ColumnName, False)

            End Get
            Set(ByVal Value As System.Int64)

                MyBase.SetField(ME(ME.dt750_205.AvvColumn),value, ME.dt750_205.AvvColumn.ColumnName)

            End Set
        End Property

        Public ReadOnly Property Avv(ByVal bolNegative As Boolean) As System.Int64
            Get

                Return MyBase.GetFieldlong(ME(ME.dt750_205.AvvColumn),ME.dt750_205.AvvColumn.ColumnName,bolNegative)

            End Get
        End Property

        Public Property Marchi() As System.Int64
            Get

                Return MyBase.GetFieldlong(ME(ME.dt750_205.MarchiColumn),ME.dt750_205.MarchiColumn.ColumnName, False)

            End Get
            Set(ByVal Value As System.Int64)

                MyBase.SetField(ME(ME.dt750_205.MarchiColumn),value, ME.dt750_205.MarchiColumn.ColumnName)

            End Set
        End Property

        Public ReadOnly Property Marchi(ByVal bolNegative As Boolean) As System.Int64
            Get

                Return MyBase.GetFieldlong(ME(ME.dt750_205.MarchiColumn),ME.dt750_205.MarchiColumn.ColumnName,bolNegative)

            End Get
        End Property

        Public Property AltreAtt() As System.Int64
            Get

                Return MyBase.GetFieldlong(ME(ME.dt750_205.AltreAttColumn),ME.dt750_205.AltreAttColumn.ColumnName, False)

            End Get
            Set(ByVal Value As System.Int64)

                MyBase.SetField(ME(ME.dt750_205.AltreAttColumn),value, ME.dt750_205.AltreAttColumn.ColumnName)

            End Set
        End Property

        Public ReadOnly Property AltreAtt(ByVal bolNegative As Boolean) As System.Int64
            Get

                Return MyBase.GetFieldlong(ME(ME.dt750_205.AltreAttColumn),ME.dt750_205.AltreAttColumn.ColumnName,bolNegative)

            End Get
        End Property

        Public Property ImponA() As System.Int64
            Get

                Return MyBase.GetFieldlong(ME(ME.dt750_205.ImponAColumn),ME.dt750_205.ImponAColumn.ColumnName, False)

            End Get
            Set(ByVal Value As System.Int64)

                MyBase.SetField(ME(ME.dt750_205.ImponAColumn),value, ME.dt750_205.ImponAColumn.ColumnName)

            End Set
        End Property

        Public ReadOnly Property ImponA(ByVal bolNegative As Boolean) As System.Int64
            Get

                Return MyBase.GetFieldlong(ME(ME.dt750_205.ImponAColumn),ME.dt750_205.ImponAColumn.ColumnName,bolNegative)

            End Get
        End Property

        Public Property ImponB() As System.Int64
            Get

                Return MyBase.GetFieldlong(ME(ME.dt750_205.ImponBColumn),ME.dt750_205.ImponBColumn.ColumnName, False)

            End Get
            Set(ByVal Value As System.Int64)

                MyBase.SetField(ME(ME.dt750_205.ImponBColumn),value, ME.dt750_205.ImponBColumn.ColumnName)

            End Set
        End Property

        Public ReadOnly Property ImponB(ByVal bolNegative As Boolean) As System.Int64
            Get

                Return MyBase.GetFieldlong(ME(ME.dt750_205.ImponBColumn),ME.dt750_205.ImponBColumn.ColumnName,bolNegative)

            End Get
        End Property

        Public Property Imposta() As System.Int64
            Get

                Return MyBase.GetFieldlong(ME(ME.dt750_205.ImpostaColumn),ME.dt750_205.ImpostaColumn.ColumnName, False)

            End Get
            Set(ByVal Value As System.Int64)

                MyBase.SetField(ME(ME.dt750_205.ImpostaColumn),value, ME.dt750_205.ImpostaColumn.ColumnName)

            End Set
        End Property

        Public ReadOnly Property Imposta(ByVal bolNegative As Boolean) As System.Int64
            Get

                Return MyBase.GetFieldlong(ME(ME.dt750_205.ImpostaColumn),ME.dt750_205.ImpostaColumn.ColumnName,bolNegative)

            End Get
        End Property

        ''' <summary>
        ''' Part of the five-column key, with a MaxLength of 3 set in InitClass.
        ''' </summary>
        Public Property Sys_NumArc() As System.String
            Get

                Return MyBase.GetFieldString(ME(ME.dt750_205.Sys_NumArcColumn),ME.dt750_205.Sys_NumArcColumn.ColumnName)

            End Get
            Set(ByVal Value As System.String)

                MyBase.SetField(ME(ME.dt750_205.Sys_NumArcColumn),value, ME.dt750_205.Sys_NumArcColumn.ColumnName)

            End Set
        End Property

        ''' <summary>
        ''' Writing here replaces the value generated at row creation; AutoIncrement alone does not
        ''' block explicit values.
        ''' </summary>
        Public Property Sys_Identity() As System.Int32
            Get

                Return MyBase.GetFieldInt(ME(ME.dt750_205.Sys_IdentityColumn),ME.dt750_205.Sys_IdentityColumn.ColumnName)

            End Get
            Set(ByVal Value As System.Int32)

                MyBase.SetField(ME(ME.dt750_205.Sys_IdentityColumn),value, ME.dt750_205.Sys_IdentityColumn.ColumnName)

            End Set
        End Property

        ''' <summary>
        ''' Nothing in this class fills Sys_NumDic, so callers must supply it, because the column
        ''' refuses DBNull.
        ''' </summary>
        Public Property Sys_NumDic() As System.Int32
            Get

                Return MyBase.GetFieldInt(ME(ME.dt750_205.Sys_NumDicColumn),ME.dt750_205.Sys_NumDicColumn.ColumnName)

            End Get
            Set(ByVal Value As System.Int32)

                MyBase.SetField(ME(ME.dt750_205.Sys_NumDicColumn),value, ME.dt750_205.Sys_NumDicColumn.ColumnName)

            End Set
        End Property

    End Class

End Class
