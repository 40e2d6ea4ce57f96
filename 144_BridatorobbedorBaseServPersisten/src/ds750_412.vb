' Defines a serializable typed DataSet holding one table named 750_412, plus a typed table class
' that builds and caches its 34 columns and a typed row class whose properties read and write
' those columns through the base row's GetField and SetField helpers. The table's five-column
' unique constraint is also its primary key, and FindByKey and Rows.Find depend on it. The DataSet
' and the table both cache references: the dt750_412 field and the dc column fields. These must be
' rebound with InitVars whenever Tables or Columns are replaced, as happens in deserialization and
' Clone. Each row reaches its columns only through the table it captures when built, so the
' table's fields must be bound before any row property is used. The Short code setters accept only
' listed values; any other value shows a message box and leaves the row unchanged.
Option Explicit On
Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' Serializable, together with the protected SerializationInfo constructor below, lets the set go
''' through runtime serialization. DebuggerStepThrough makes the debugger step over its members.
''' </summary>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_412
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    ''' <summary>
    ''' Typed reference to the table named "750_412". InitClass sets it directly and InitVars
    ''' re-reads it by name. The cast in InitVars throws if a table of that name exists but is of
    ''' another type.
    ''' </summary>
    Private dt750_412 As _750_412DataTable


    ''' <summary>
    ''' Builds the schema from code: the set name, constraint enforcement, and a fresh typed table
    ''' with all its columns and its key.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' InitClass runs after the base constructor, so Tables already exists. It also sets
        ' dt750_412 itself, so no InitVars call is needed.
        InitClass()
    End Sub


    ''' <summary>
    ''' Runs during deserialization. If the stream carries an XmlSchema string, the tables are
    ''' rebuilt from it; otherwise the schema comes from code. Either way, GetSerializationData
    ''' reads the rows last, so the tables and columns must be in place before that call.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
    ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        ' If the entry holds Nothing, the code-defined branch is taken. If there is no XmlSchema
        ' entry at all, GetValue throws and construction fails.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If (Not (strSchema) Is Nothing) Then
            ' A scratch DataSet parses the schema and then serves as the source for both the typed
            ' copy and the Merge.
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ' A malformed schema string raises an exception here, before this set has any tables.
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The typed table must be in Tables before Merge runs. Merge then adds the schema's
            ' columns to it (MissingSchemaAction.Add) instead of creating a plain DataTable with
            ' the same name. The copy constructor adds no columns of bridator own, so here the schema
            ' is their only source.
            If (Not (ds.Tables("750_412")) Is Nothing) Then Me.Tables.Add(New _750_412DataTable(ds.Tables("750_412")))
            ' Order matters. The name and EnforceConstraints are taken from the parsed set first.
            ' Merge with preserveChanges False then fills the typed table's empty Columns and adds
            ' any other schema tables as plain tables. InitVars runs last, when the columns exist.
            ' InitClass does not run on this branch, so the key and column limits are only what
            ' the schema supplies, and FindByKey throws if the schema carries no primary key.
            Me.DataSetName = ds.DataSetName : Me.EnforceConstraints = ds.EnforceConstraints : Me.Merge(ds, False, System.Data.MissingSchemaAction.Add) : Me.InitVars()
        Else
            ' With no schema, the table, columns and five-column key are built exactly as in the
            ' default constructor.
            Me.InitClass()
        End If
        ' Loads the serialized rows into whatever tables exist now; the column names must match
        ' those in the stream.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds the table field by name and lets the table rebind bridator columns. Call it after
    ''' anything that replaces Tables or their columns. When the table is absent, the field stays
    ''' Nothing and the column binding is skipped.
    ''' </summary>
    Friend Sub InitVars()
        ' The lookup is by table name, not by type, so a same-named table of another type makes
        ' this cast throw.
        Me.dt750_412 = CType(Me.Tables("750_412"), _750_412DataTable)
        ' The table's own InitVars rebinds all 34 column fields; row properties need them set.
        If (Not (Me.dt750_412) Is Nothing) Then Me.dt750_412.InitVars()
    End Sub


    ''' <summary>
    ''' Used by the default constructor and the no-schema deserialization path. It assigns dt750_412
    ''' itself.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_412"
        ' With this on, the table's unique key and its required columns are checked as rows are
        ' added or changed.
        Me.EnforceConstraints = True
        ' The table is built before it is added, so its columns and constraint already exist when
        ' it joins Tables.
        Me.dt750_412 = New _750_412DataTable() : Me.Tables.Add(Me.dt750_412)
    End Sub
    ''' <summary>
    ''' Returning False keeps design-time serialization from writing the Tables collection. The
    ''' schema is rebuilt by InitClass or from XmlSchema instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same for Relations. No relations are created in this code.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Scans Tables in order and returns the first table whose runtime type equals objtype exactly;
    ''' a subclass or a base type does not match. For example, GetType(_750_412DataTable) finds the
    ''' typed table, but GetType(System.Data.DataTable) does not.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        For Each dt As System.Data.DataTable In Me.Tables
            ' Shared Object.Equals compares the two Type objects, so a Nothing objtype matches no
            ' table.
            If Equals(dt.GetType, objtype) Then Return dt
        Next
        ' Reached when Tables is empty or no table has exactly that type.
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field without a lookup, so after Tables is replaced it reflects the new
    ''' table only once InitVars has run.
    ''' </summary>
    Public ReadOnly Property _750_412() As _750_412DataTable
        Get
            Return Me.dt750_412
        End Get
    End Property

    ''' <summary>
    ''' The base clone copies structure but no rows. InitVars then points the copy's cached fields
    ''' at bridator own table and columns.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        ' The cast holds because the base clone creates an instance of the runtime type, which is
        ' this class.
        Dim cln As ds750_412 = CType(MyBase.Clone, ds750_412)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Typed table 750_412, with bridator columns cached in dc fields for typed access. ChiavePadreDic,
    ''' ChiavePadreCustom, ChiaveCustom, ChiaveMov and Sys_NumArc together form the primary key.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_412DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column references, one per column, read by the ...Column properties and by every row
        ''' property. InitClass sets them when the table is built in code; otherwise InitVars finds
        ''' them by name.
        ''' </summary>
        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        ''' <summary>
        ''' First of the five key columns; FindByKey's parameters start with this one.
        ''' </summary>
        Private dcChiavePadreDic As System.Data.DataColumn
        Private dcChiavePadreCustom As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn
        Private dcChiaveMov As System.Data.DataColumn
        Private dcDataIni As System.Data.DataColumn
        Private dcDataFin As System.Data.DataColumn
        Private dcCodReg As System.Data.DataColumn
        Private dcCodCom As System.Data.DataColumn
        Private dcObbiettivo As System.Data.DataColumn
        Private dcTipologiaCosti As System.Data.DataColumn
        Private dcCostiAgev As System.Data.DataColumn
        Private dcIntAiuto As System.Data.DataColumn
        Private dcImpAiutoSpet As System.Data.DataColumn
        Private dcCodAtt As System.Data.DataColumn
        Private dcSettore As System.Data.DataColumn
        Private dcTipoSIEG As System.Data.DataColumn
        Private dcTipoNorma As System.Data.DataColumn
        Private dcCodRegBase As System.Data.DataColumn
        Private dcNumero As System.Data.DataColumn
        Private dcArticolo As System.Data.DataColumn
        Private dcComma_Num As System.Data.DataColumn
        Private dcComma_Let As System.Data.DataColumn
        Private dcQuadro As System.Data.DataColumn
        Private dcAnno As System.Data.DataColumn
        Private dcEstensione As System.Data.DataColumn
        Private dcComma_Est As System.Data.DataColumn
        Private dcCodCar As System.Data.DataColumn
        ''' <summary>
        ''' Fifth key column. It is part of the unique constraint but, unlike the other four,
        ''' carries no PK extended property.
        ''' </summary>
        Private dcSys_NumArc As System.Data.DataColumn
        ''' <summary>
        ''' Auto-increment identity. It is not part of the unique key, so duplicate values are not
        ''' rejected.
        ''' </summary>
        Private dcSys_Identity As System.Data.DataColumn
        ''' <summary>
        ''' Required integer with no default value.
        ''' </summary>
        Private dcSys_NumDic As System.Data.DataColumn


        ''' <summary>
        ''' InitClass builds the columns and the constraint before the base-class metadata
        ''' properties are set.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_412")
            ' The metadata values are fixed literals handed to DataTableBase properties; nothing
            ' in this file reads them back.
            Me.InitClass() : Me.NomeDatabase = "BNSTUDIO-2024" : Me.YearForDbUnico = "2024" : Me.Schema = "" : Me.OrdineAggiornamento = 0 : Me.ProgramNs = "obbedor"

        End Sub


        ''' <summary>
        ''' Used only with the table taken from a parsed schema. It copies the name and sets the
        ''' same metadata, so the dc fields stay Nothing until InitVars runs after the merge. A row
        ''' property used before then fails.
        ''' </summary>
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName) : Me.NomeDatabase = "BNSTUDIO-2024" : Me.YearForDbUnico = "2024" : Me.Schema = "" : Me.OrdineAggiornamento = 0 : Me.ProgramNs = "obbedor"

        End Sub


        ''' <summary>
        ''' Columns are looked up by name. A column missing from a loaded schema leaves bridator field
        ''' Nothing, and the matching row property then fails on use.
        ''' </summary>
        Friend Sub InitVars()
            ' Lookup by name. DataColumnCollection falls back to a case-insensitive match, so a
            ' schema's "flag" would also bind here.
            Me.dcFLAG = Me.Columns("FLAG")
            Me.dcDatVar = Me.Columns("DatVar")
            Me.dcOraVar = Me.Columns("OraVar")
            Me.dcFlagEdit = Me.Columns("FlagEdit")
            Me.dcChiavePadreDic = Me.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = Me.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = Me.Columns("ChiaveCustom")
            Me.dcChiaveMov = Me.Columns("ChiaveMov")
            Me.dcDataIni = Me.Columns("DataIni")
            Me.dcDataFin = Me.Columns("DataFin")
            Me.dcCodReg = Me.Columns("CodReg")
            Me.dcCodCom = Me.Columns("CodCom")
            Me.dcObbiettivo = Me.Columns("Obbiettivo")
            Me.dcTipologiaCosti = Me.Columns("TipologiaCosti")
            Me.dcCostiAgev = Me.Columns("CostiAgev")
            Me.dcIntAiuto = Me.Columns("IntAiuto")
            Me.dcImpAiutoSpet = Me.Columns("ImpAiutoSpet")
            Me.dcCodAtt = Me.Columns("CodAtt")
            Me.dcSettore = Me.Columns("Settore")
            Me.dcTipoSIEG = Me.Columns("TipoSIEG")
            Me.dcTipoNorma = Me.Columns("TipoNorma")
            Me.dcCodRegBase = Me.Columns("CodRegBase")
            Me.dcNumero = Me.Columns("Numero")
            Me.dcArticolo = Me.Columns("Articolo")
            Me.dcComma_Num = Me.Columns("Comma_Num")
            Me.dcComma_Let = Me.Columns("Comma_Let")
            Me.dcQuadro = Me.Columns("Quadro")
            Me.dcAnno = Me.Columns("Anno")
            Me.dcEstensione = Me.Columns("Estensione")
            Me.dcComma_Est = Me.Columns("Comma_Est")
            Me.dcCodCar = Me.Columns("CodCar")
            ' If the schema lacks any of the last three columns, their fields stay Nothing, and
            ' the key lookup and the required-value rules depend on the schema alone.
            Me.dcSys_NumArc = Me.Columns("Sys_NumArc")
            Me.dcSys_Identity = Me.Columns("Sys_Identity")
            Me.dcSys_NumDic = Me.Columns("Sys_NumDic")

        End Sub


        ''' <summary>
        ''' Adds 34 columns in a fixed order, which becomes their ordinal order. Each column maps to
        ''' an XML element and has no expression. Each string column gets a MaxLength, so a longer
        ''' value fails when it is stored.
        ''' </summary>
        Private Sub InitClass()
            ' One-character string: storing "AB" exceeds MaxLength 1, and the column throws
            ' ArgumentException.
            Me.dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcFLAG.MaxLength = 1 : MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcDatVar.MaxLength = 6 : MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcOraVar.MaxLength = 4 : MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcFlagEdit.MaxLength = 1 : MyBase.Columns.Add(Me.dcFlagEdit)
            ' These four key columns carry a PK extended property of True. DataTable itself
            ' ignores ExtendedProperties; the marker is only metadata for code that reads it.
            Me.dcChiavePadreDic = New System.Data.DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcChiavePadreDic.MaxLength = 4 : Me.dcChiavePadreDic.ExtendedProperties.Add("PK", True) : MyBase.Columns.Add(Me.dcChiavePadreDic)
            Me.dcChiavePadreCustom = New System.Data.DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcChiavePadreCustom.MaxLength = 3 : Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", True) : MyBase.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcChiaveCustom.MaxLength = 3 : Me.dcChiaveCustom.ExtendedProperties.Add("PK", True) : MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcChiaveMov = New System.Data.DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcChiaveMov.MaxLength = 4 : Me.dcChiaveMov.ExtendedProperties.Add("PK", True) : MyBase.Columns.Add(Me.dcChiaveMov)
            ' DataIni and DataFin are 8-character strings, not date columns, so the column applies
            ' no date check.
            Me.dcDataIni = New System.Data.DataColumn("DataIni", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcDataIni.MaxLength = 8 : MyBase.Columns.Add(Me.dcDataIni)
            Me.dcDataFin = New System.Data.DataColumn("DataFin", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcDataFin.MaxLength = 8 : MyBase.Columns.Add(Me.dcDataFin)
            Me.dcCodReg = New System.Data.DataColumn("CodReg", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcCodReg.MaxLength = 2 : MyBase.Columns.Add(Me.dcCodReg)
            Me.dcCodCom = New System.Data.DataColumn("CodCom", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcCodCom.MaxLength = 4 : MyBase.Columns.Add(Me.dcCodCom)
            ' All eight Int16 columns (Obbiettivo, TipologiaCosti, Settore, TipoSIEG, TipoNorma,
            ' Quadro, Estensione, Comma_Est) are limited to listed codes by their row setters
            ' only. The column itself accepts any Int16 written through the row indexer.
            Me.dcObbiettivo = New System.Data.DataColumn("Obbiettivo", GetType(System.Int16), Nothing, System.Data.MappingType.Element) : MyBase.Columns.Add(Me.dcObbiettivo)
            Me.dcTipologiaCosti = New System.Data.DataColumn("TipologiaCosti", GetType(System.Int16), Nothing, System.Data.MappingType.Element) : MyBase.Columns.Add(Me.dcTipologiaCosti)
            ' CostiAgev and ImpAiutoSpet are Int64 and IntAiuto is Decimal; none of them has a
            ' range check.
            Me.dcCostiAgev = New System.Data.DataColumn("CostiAgev", GetType(System.Int64), Nothing, System.Data.MappingType.Element) : MyBase.Columns.Add(Me.dcCostiAgev)
            Me.dcIntAiuto = New System.Data.DataColumn("IntAiuto", GetType(System.Decimal), Nothing, System.Data.MappingType.Element) : MyBase.Columns.Add(Me.dcIntAiuto)
            Me.dcImpAiutoSpet = New System.Data.DataColumn("ImpAiutoSpet", GetType(System.Int64), Nothing, System.Data.MappingType.Element) : MyBase.Columns.Add(Me.dcImpAiutoSpet)
            Me.dcCodAtt = New System.Data.DataColumn("CodAtt", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcCodAtt.MaxLength = 6 : MyBase.Columns.Add(Me.dcCodAtt)
            Me.dcSettore = New System.Data.DataColumn("Settore", GetType(System.Int16), Nothing, System.Data.MappingType.Element) : MyBase.Columns.Add(Me.dcSettore)
            Me.dcTipoSIEG = New System.Data.DataColumn("TipoSIEG", GetType(System.Int16), Nothing, System.Data.MappingType.Element) : MyBase.Columns.Add(Me.dcTipoSIEG)
            Me.dcTipoNorma = New System.Data.DataColumn("TipoNorma", GetType(System.Int16), Nothing, System.Data.MappingType.Element) : MyBase.Columns.Add(Me.dcTipoNorma)
            Me.dcCodRegBase = New System.Data.DataColumn("CodRegBase", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcCodRegBase.MaxLength = 2 : MyBase.Columns.Add(Me.dcCodRegBase)
            Me.dcNumero = New System.Data.DataColumn("Numero", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcNumero.MaxLength = 5 : MyBase.Columns.Add(Me.dcNumero)
            Me.dcArticolo = New System.Data.DataColumn("Articolo", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcArticolo.MaxLength = 5 : MyBase.Columns.Add(Me.dcArticolo)
            Me.dcComma_Num = New System.Data.DataColumn("Comma_Num", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcComma_Num.MaxLength = 5 : MyBase.Columns.Add(Me.dcComma_Num)
            Me.dcComma_Let = New System.Data.DataColumn("Comma_Let", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcComma_Let.MaxLength = 5 : MyBase.Columns.Add(Me.dcComma_Let)
            Me.dcQuadro = New System.Data.DataColumn("Quadro", GetType(System.Int16), Nothing, System.Data.MappingType.Element) : MyBase.Columns.Add(Me.dcQuadro)
            ' A 4-character string rather than a number.
            Me.dcAnno = New System.Data.DataColumn("Anno", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcAnno.MaxLength = 4 : MyBase.Columns.Add(Me.dcAnno)
            Me.dcEstensione = New System.Data.DataColumn("Estensione", GetType(System.Int16), Nothing, System.Data.MappingType.Element) : MyBase.Columns.Add(Me.dcEstensione)
            Me.dcComma_Est = New System.Data.DataColumn("Comma_Est", GetType(System.Int16), Nothing, System.Data.MappingType.Element) : MyBase.Columns.Add(Me.dcComma_Est)
            ' CodCar allows up to 20 characters, the longest limit in the table.
            Me.dcCodCar = New System.Data.DataColumn("CodCar", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcCodCar.MaxLength = 20 : MyBase.Columns.Add(Me.dcCodCar)
            Me.dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element) : Me.dcSys_NumArc.MaxLength = 3 : MyBase.Columns.Add(Me.dcSys_NumArc)
            ' Required and auto-incremented from seed 1 by step 1. In a fresh table, the first row
            ' made with NewRow gets 1 and the next gets 2.
            Me.dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element) : Me.dcSys_Identity.AllowDBNull = False : Me.dcSys_Identity.AutoIncrement = True : Me.dcSys_Identity.AutoIncrementSeed = 1 : Me.dcSys_Identity.AutoIncrementStep = 1 : MyBase.Columns.Add(Me.dcSys_Identity)
            ' Required with no default. Adding a row that never set it throws
            ' NoNullAllowedException while constraints are enforced.
            Me.dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element) : Me.dcSys_NumDic.AllowDBNull = False : MyBase.Columns.Add(Me.dcSys_NumDic)

            ' With isPrimaryKey True, this constraint also becomes the table's PrimaryKey, which
            ' Rows.Find needs, and all five columns become non-null. Its order, ChiavePadreDic,
            ' ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc, is the order FindByKey
            ' passes its values in. Two rows equal in all five values raise ConstraintException.
            ' Rows that differ only in Sys_NumArc, say "001" and "002", are both allowed.
            Me.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_412", New System.Data.DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcChiaveMov, Me.dcSys_NumArc}, True))
        End Sub


        ''' <summary>
        ''' Each ...Column property returns its cached field unchanged. It is Nothing when InitVars
        ''' found no column of that name, and the row properties then fail.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property

        ''' <summary>
        ''' Key column; both the constraint and FindByKey use this same column object.
        ''' </summary>
        Public ReadOnly Property ChiavePadreDicColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property

        Public ReadOnly Property ChiavePadreCustomColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveMovColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiaveMov
            End Get
        End Property

        Public ReadOnly Property DataIniColumn() As System.Data.DataColumn
            Get
                Return Me.dcDataIni
            End Get
        End Property

        Public ReadOnly Property DataFinColumn() As System.Data.DataColumn
            Get
                Return Me.dcDataFin
            End Get
        End Property

        Public ReadOnly Property CodRegColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodReg
            End Get
        End Property

        Public ReadOnly Property CodComColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodCom
            End Get
        End Property

        Public ReadOnly Property ObbiettivoColumn() As System.Data.DataColumn
            Get
                Return Me.dcObbiettivo
            End Get
        End Property

        Public ReadOnly Property TipologiaCostiColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipologiaCosti
            End Get
        End Property

        Public ReadOnly Property CostiAgevColumn() As System.Data.DataColumn
            Get
                Return Me.dcCostiAgev
            End Get
        End Property

        Public ReadOnly Property IntAiutoColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntAiuto
            End Get
        End Property

        Public ReadOnly Property ImpAiutoSpetColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpAiutoSpet
            End Get
        End Property

        Public ReadOnly Property CodAttColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodAtt
            End Get
        End Property

        Public ReadOnly Property SettoreColumn() As System.Data.DataColumn
            Get
                Return Me.dcSettore
            End Get
        End Property

        Public ReadOnly Property TipoSIEGColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoSIEG
            End Get
        End Property

        Public ReadOnly Property TipoNormaColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoNorma
            End Get
        End Property

        Public ReadOnly Property CodRegBaseColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodRegBase
            End Get
        End Property

        Public ReadOnly Property NumeroColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumero
            End Get
        End Property

        Public ReadOnly Property ArticoloColumn() As System.Data.DataColumn
            Get
                Return Me.dcArticolo
            End Get
        End Property

        Public ReadOnly Property Comma_NumColumn() As System.Data.DataColumn
            Get
                Return Me.dcComma_Num
            End Get
        End Property

        Public ReadOnly Property Comma_LetColumn() As System.Data.DataColumn
            Get
                Return Me.dcComma_Let
            End Get
        End Property

        Public ReadOnly Property QuadroColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuadro
            End Get
        End Property

        Public ReadOnly Property AnnoColumn() As System.Data.DataColumn
            Get
                Return Me.dcAnno
            End Get
        End Property

        Public ReadOnly Property EstensioneColumn() As System.Data.DataColumn
            Get
                Return Me.dcEstensione
            End Get
        End Property

        Public ReadOnly Property Comma_EstColumn() As System.Data.DataColumn
            Get
                Return Me.dcComma_Est
            End Get
        End Property

        Public ReadOnly Property CodCarColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodCar
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property


        ''' <summary>
        ''' Equals Rows.Count, which includes rows marked Deleted but not yet accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Lets table(i) return a typed row. i must be 0 to Count - 1, or the Rows indexer throws.
        ''' A Deleted row is returned too, but reading its current values throws.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_412Row
            Get
                Return CType(Me.Rows(index), _750_412Row)
            End Get
        End Property

        ''' <summary>
        ''' The base clone copies columns and constraints but no rows. InitVars then binds this
        ''' copy's dc fields to the copy's own columns by name.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_412DataTable = CType(MyBase.Clone, _750_412DataTable)
            cln.InitVars()
            Return cln
        End Function


        ''' <summary>
        ''' NewRow creates the row through NewRowFromBuilder, so the cast holds. The row is detached
        ''' and already holds its next Sys_Identity; it enters Rows only through Add_750_412Row.
        ''' </summary>
        Public Function New_750_412Row() As _750_412Row
            Return CType(Me.NewRow, _750_412Row)
        End Function


        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once. This acts as Delete followed by
        ''' AcceptChanges, so no Deleted row is left for a later update.
        ''' </summary>
        Public Sub Remove_750_412Row(ByVal row As _750_412Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Rows.Add checks the five-column key and the required columns. A duplicate key raises
        ''' ConstraintException and the row is not added. A row created by another table is
        ''' rejected.
        ''' </summary>
        Public Sub Add_750_412Row(ByVal row As _750_412Row)
            Me.Rows.Add(row)
        End Sub


        ''' <summary>
        ''' For Each over the table walks Rows in order. Items come out as Object and can be cast to
        ''' _750_412Row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable calls this whenever it creates a row, so each row the table makes is a
        ''' _750_412Row that captures this table in its constructor.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_412Row(builder)
        End Function

        ''' <summary>
        ''' Matches NewRowFromBuilder, so the row type the table reports agrees with the rows it
        ''' builds.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_412Row)
        End Function

        ''' <summary>
        ''' Passes the values to Rows.Find in constraint order, so swapping two arguments searches
        ''' for a different key. For example, FindByKey("0001", "001", "002", "0003", "001") returns
        ''' the row holding exactly those five values, or Nothing if there is none. Rows.Find throws
        ''' if the table has no primary key.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc As String) As _750_412Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_412Row)
        End Function

    End Class


    ''' <summary>
    ''' Typed row. Each property reads or writes one column through the owning table's cached column
    ''' fields and the base row's GetField and SetField helpers. The Long and Decimal columns also
    ''' get a read-only overload that takes bolNegative.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_412Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        ''' <summary>
        ''' Owning table captured at construction; every property finds its column through it.
        ''' </summary>
        Private dt750_412 As _750_412DataTable


        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            ' The builder sets Me.Table before this cast. The cast holds because only this table's
            ' NewRowFromBuilder creates these rows.
            MyBase.New(rb) : Me.dt750_412 = CType(Me.Table, _750_412DataTable)
        End Sub

        ''' <summary>
        ''' Getters follow one pattern: read the raw value, convert it with a GetField helper, then
        ''' store obj back, so whatever the helper leaves in obj becomes the column's value. Setters
        ''' pass the current value and Value to SetField and store the resulting obj.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.FLAGColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.FLAGColumn.ColumnName)
                ' This write happens on every read, so reading needs a row whose column can still
                ' be assigned.
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.FLAGColumn
                Dim obj As Object = MyBase.Item(colonna)
                ' SetField gets the column name, not the column object; obj holds the value to
                ' store afterwards.
                MyBase.SetField(obj, Value, Me.dt750_412.FLAGColumn.ColumnName)
                ' The column's MaxLength of 1, and the key when it applies, are checked at this
                ' store.
                MyBase.Item(colonna) = obj
            End Set
        End Property

        ''' <summary>
        ''' Up to 6 characters; the limit applies when obj is stored.
        ''' </summary>
        Public Property DatVar() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.DatVarColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.DatVarColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.DatVarColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.DatVarColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        ''' <summary>
        ''' Up to 4 characters.
        ''' </summary>
        Public Property OraVar() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.OraVarColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.OraVarColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.OraVarColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.OraVarColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.FlagEditColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.FlagEditColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.FlagEditColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.FlagEditColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        ''' <summary>
        ''' Key column of up to 4 characters. If this row is in the table, storing a value that
        ''' duplicates another row's full key raises ConstraintException at the write-back.
        ''' </summary>
        Public Property ChiavePadreDic() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ChiavePadreDicColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.ChiavePadreDicColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ChiavePadreDicColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.ChiavePadreDicColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ChiavePadreCustomColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.ChiavePadreCustomColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ChiavePadreCustomColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.ChiavePadreCustomColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ChiaveCustomColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.ChiaveCustomColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ChiaveCustomColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.ChiaveCustomColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        ''' <summary>
        ''' Last of the four PK-marked key columns, up to 4 characters.
        ''' </summary>
        Public Property ChiaveMov() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ChiaveMovColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.ChiaveMovColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ChiaveMovColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.ChiaveMovColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        ''' <summary>
        ''' An 8-character string; no date conversion happens in this property.
        ''' </summary>
        Public Property DataIni() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.DataIniColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.DataIniColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.DataIniColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.DataIniColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property DataFin() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.DataFinColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.DataFinColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.DataFinColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.DataFinColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property CodReg() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.CodRegColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.CodRegColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.CodRegColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.CodRegColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property CodCom() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.CodComColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.CodComColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.CodComColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.CodComColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        ''' <summary>
        ''' Read through GetFieldShort. The setter below limits the value to codes 0 to 4.
        ''' </summary>
        Public Property Obbiettivo() As Short
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ObbiettivoColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Short = MyBase.GetFieldShort(obj, Me.dt750_412.ObbiettivoColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As Short)
                ' The value's text is searched as a substring of the pipe-separated list. For
                ' example, 4 gives "4", which occurs, so it is stored. 12 gives "12", which does
                ' not occur, and a negative value starts with "-", which never occurs, so both are
                ' rejected.
                If "0|1|2|3|4".Contains(Value.ToString) = False Then
                    ' On rejection, a message box names the value and Exit Property leaves the
                    ' column as it was. The caller gets no exception.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Obbiettivo della tabella 750_412", Value.ToString).ToString) : Exit Property
                End If
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ObbiettivoColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.ObbiettivoColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property TipologiaCosti() As Short
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.TipologiaCostiColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Short = MyBase.GetFieldShort(obj, Me.dt750_412.TipologiaCostiColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As Short)
                ' Accepts 0 to 20 and 31. For example, 25 gives "25", which is not in the text, so
                ' the message is shown and the row keeps its old value.
                If "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|31".Contains(Value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipologiaCosti della tabella 750_412", Value.ToString).ToString) : Exit Property
                End If
                Dim colonna As System.Data.DataColumn = Me.dt750_412.TipologiaCostiColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.TipologiaCostiColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        ''' <summary>
        ''' Passes False as GetFieldlong's third argument; the overload below passes the caller's
        ''' bolNegative instead.
        ''' </summary>
        Public Property CostiAgev() As Long
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.CostiAgevColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Long = MyBase.GetFieldlong(obj, Me.dt750_412.CostiAgevColumn.ColumnName, False)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As Long)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.CostiAgevColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.CostiAgevColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        ''' <summary>
        ''' Same steps as the plain getter, with the caller's flag; there is no setter.
        ''' </summary>
        Public ReadOnly Property CostiAgev(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.CostiAgevColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Long = MyBase.GetFieldlong(obj, Me.dt750_412.CostiAgevColumn.ColumnName, bolNegative)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
        End Property

        ''' <summary>
        ''' Decimal column read through GetFieldDec, with False as the flag.
        ''' </summary>
        Public Property IntAiuto() As Decimal
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.IntAiutoColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Decimal = MyBase.GetFieldDec(obj, Me.dt750_412.IntAiutoColumn.ColumnName, False)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As Decimal)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.IntAiutoColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.IntAiutoColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that passes bolNegative to GetFieldDec.
        ''' </summary>
        Public ReadOnly Property IntAiuto(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.IntAiutoColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Decimal = MyBase.GetFieldDec(obj, Me.dt750_412.IntAiutoColumn.ColumnName, bolNegative)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
        End Property

        ''' <summary>
        ''' Int64 column with the same pair of getters as CostiAgev.
        ''' </summary>
        Public Property ImpAiutoSpet() As Long
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ImpAiutoSpetColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Long = MyBase.GetFieldlong(obj, Me.dt750_412.ImpAiutoSpetColumn.ColumnName, False)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As Long)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ImpAiutoSpetColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.ImpAiutoSpetColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public ReadOnly Property ImpAiutoSpet(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ImpAiutoSpetColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Long = MyBase.GetFieldlong(obj, Me.dt750_412.ImpAiutoSpetColumn.ColumnName, bolNegative)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
        End Property

        Public Property CodAtt() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.CodAttColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.CodAttColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.CodAttColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.CodAttColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property Settore() As Short
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.SettoreColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Short = MyBase.GetFieldShort(obj, Me.dt750_412.SettoreColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As Short)
                ' Accepts 0 to 5. For example, 6 gives "6", which does not occur in "0|1|2|3|4|5",
                ' so it is rejected.
                If "0|1|2|3|4|5".Contains(Value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Settore della tabella 750_412", Value.ToString).ToString) : Exit Property
                End If
                Dim colonna As System.Data.DataColumn = Me.dt750_412.SettoreColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.SettoreColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property TipoSIEG() As Short
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.TipoSIEGColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Short = MyBase.GetFieldShort(obj, Me.dt750_412.TipoSIEGColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As Short)
                ' Accepts 0 to 13. For example, 14 gives "14", which is absent, so it is rejected.
                If "0|1|2|3|4|5|6|7|8|9|10|11|12|13".Contains(Value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSIEG della tabella 750_412", Value.ToString).ToString) : Exit Property
                End If
                Dim colonna As System.Data.DataColumn = Me.dt750_412.TipoSIEGColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.TipoSIEGColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property TipoNorma() As Short
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.TipoNormaColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Short = MyBase.GetFieldShort(obj, Me.dt750_412.TipoNormaColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As Short)
                ' The list skips 4: "4" does not occur in "0|1|2|3|5", so setting 4 shows the
                ' message and stores nothing.
                If "0|1|2|3|5".Contains(Value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoNorma della tabella 750_412", Value.ToString).ToString) : Exit Property
                End If
                Dim colonna As System.Data.DataColumn = Me.dt750_412.TipoNormaColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.TipoNormaColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property CodRegBase() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.CodRegBaseColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.CodRegBaseColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.CodRegBaseColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.CodRegBaseColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property Numero() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.NumeroColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.NumeroColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.NumeroColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.NumeroColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property Articolo() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ArticoloColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.ArticoloColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.ArticoloColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.ArticoloColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property Comma_Num() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.Comma_NumColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.Comma_NumColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.Comma_NumColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.Comma_NumColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property Comma_Let() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.Comma_LetColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.Comma_LetColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.Comma_LetColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.Comma_LetColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property Quadro() As Short
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.QuadroColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Short = MyBase.GetFieldShort(obj, Me.dt750_412.QuadroColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As Short)
                ' Accepts 0 to 21. For example, 22 gives "22", which does not occur in the list.
                If "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21".Contains(Value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Quadro della tabella 750_412", Value.ToString).ToString) : Exit Property
                End If
                Dim colonna As System.Data.DataColumn = Me.dt750_412.QuadroColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.QuadroColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property Anno() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.AnnoColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.AnnoColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.AnnoColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.AnnoColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property Estensione() As Short
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.EstensioneColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Short = MyBase.GetFieldShort(obj, Me.dt750_412.EstensioneColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As Short)
                ' Accepts 0 to 31. For example, 32 gives "32", which is absent; no listed number
                ' contains a 3 followed by a 2.
                If "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21|22|23|24|25|26|27|28|29|30|31".Contains(Value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Estensione della tabella 750_412", Value.ToString).ToString) : Exit Property
                End If
                Dim colonna As System.Data.DataColumn = Me.dt750_412.EstensioneColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.EstensioneColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        Public Property Comma_Est() As Short
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.Comma_EstColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Short = MyBase.GetFieldShort(obj, Me.dt750_412.Comma_EstColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As Short)
                ' Same 0 to 31 list and check as Estensione.
                If "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21|22|23|24|25|26|27|28|29|30|31".Contains(Value.ToString) = False Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Comma_Est della tabella 750_412", Value.ToString).ToString) : Exit Property
                End If
                Dim colonna As System.Data.DataColumn = Me.dt750_412.Comma_EstColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.Comma_EstColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        ''' <summary>
        ''' Up to 20 characters.
        ''' </summary>
        Public Property CodCar() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.CodCarColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.CodCarColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.CodCarColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.CodCarColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        ''' <summary>
        ''' Fifth key column, up to 3 characters. When this row is in the table, changing it to
        ''' match another row's other four key values raises ConstraintException at the write-back.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.Sys_NumArcColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As String = MyBase.GetFieldString(obj, Me.dt750_412.Sys_NumArcColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As String)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.Sys_NumArcColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.Sys_NumArcColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        ''' <summary>
        ''' Values set here replace the auto-increment number. Duplicates are not rejected, since
        ''' the column is not in the unique key.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.Sys_IdentityColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Integer = MyBase.GetFieldInt(obj, Me.dt750_412.Sys_IdentityColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As Integer)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.Sys_IdentityColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.Sys_IdentityColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property

        ''' <summary>
        ''' Required with no default; set it before Add_750_412Row.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Dim colonna As System.Data.DataColumn = Me.dt750_412.Sys_NumDicColumn
                Dim obj As Object = MyBase.Item(colonna)
                Dim ret As Integer = MyBase.GetFieldInt(obj, Me.dt750_412.Sys_NumDicColumn.ColumnName)
                MyBase.Item(colonna) = obj
                Return ret
            End Get
            Set(ByVal Value As Integer)
                Dim colonna As System.Data.DataColumn = Me.dt750_412.Sys_NumDicColumn
                Dim obj As Object = MyBase.Item(colonna)
                MyBase.SetField(obj, Value, Me.dt750_412.Sys_NumDicColumn.ColumnName)
                MyBase.Item(colonna) = obj
            End Set
        End Property


    End Class

End Class
