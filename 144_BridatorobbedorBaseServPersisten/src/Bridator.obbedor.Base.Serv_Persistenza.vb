' Defines a typed ADO.NET dataset with one table, 750_407. Its nested table class builds 39
' columns with length limits, an auto-incrementing identity and a five-column primary key, and its
' nested row class exposes each cell as a typed property. The dataset builds the table itself, or
' on deserialization rebuilds it from an embedded XML schema, merges it in, and then rebinds its
' cached column references. Every path that creates the table without InitClass has to call
' InitVars before any row property is used, because the row accessors read columns only through
' those cached fields. Row properties hand the cell value and column name to helpers on the row
' base class, and several Short setters first check the value against a fixed list.
Option Explicit On
Option Strict On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.ComponentModel

#Region "Database Dataset"

''' <summary>
''' Typed dataset holding only the 750_407 table. The dt750_407 field is the one way typed callers
''' reach that table, so every constructor and Clone must leave it pointing at the table that
''' actually sits in Tables.
''' </summary>
<Serializable(), System.Diagnostics.DebuggerStepThrough()> Public Class ds750_407
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' Cached reference to the table in this dataset's Tables collection. It is set by InitClass or
    ''' InitVars and stays Nothing if a deserialized schema carried no table named 750_407.
    ''' </summary>
    Private dt750_407 As _750_407DataTable

    ''' <summary>
    ''' Normal construction path. InitClass creates the table with all its columns and its key, so
    ''' the instance is usable at once without InitVars.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization constructor. The table structure must exist before GetSerializationData at
    ''' the end loads the rows; otherwise there would be no typed table for the data to land in.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' Reads the schema text stored under the "XmlSchema" key. When it is absent, the Else
        ' branch builds the table from code instead.
        Dim scheme As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not (scheme Is Nothing) Then
            Dim ds As New System.Data.DataSet
            ' The schema is parsed into a throwaway DataSet, with DTD processing prohibited on the
            ' reader, only so that names and structure can be copied from it; its rows are never
            ' used.
            ds.ReadXmlSchema(New Xml.XmlTextReader(New System.IO.StringReader(scheme)) With {.DtdProcessing = Xml.DtdProcessing.Prohibit})
            ' If the schema has no 750_407 table, nothing typed is added, and InitVars later
            ' leaves dt750_407 Nothing, so the _750_407 property returns Nothing.
            If (Not (ds.Tables("750_407")) Is Nothing) Then
                ' This table constructor takes only the schema table's name and does not run
                ' InitClass. Bridator columns arrive through the Merge below.
                MyBase.Tables.Add(New _750_407DataTable(ds.Tables("750_407")))
            End If
            ' Name and constraint enforcement come from the stored schema, not from InitClass's
            ' defaults, so a serialized dataset keeps the EnforceConstraints value it had.
            MyBase.DataSetName = ds.DataSetName
            MyBase.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add copies into this dataset any columns and tables
            ' the schema defines that are not here yet, which fills the empty typed table created
            ' above. preserveChanges False lets incoming values replace existing ones.
            MyBase.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Must follow the Merge, because the column fields can only be bound after the columns
            ' exist.
            InitVars()
        Else
            ' With no schema in the stream, the table is built exactly as in the parameterless
            ' constructor.
            InitClass()
        End If
        ' Loads the serialized row data into the tables prepared above.
        MyBase.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds dt750_407 and the table's column fields after the table was created or copied
    ''' without InitClass. The CType cast throws InvalidCastException if a table named 750_407
    ''' exists but is not the typed class.
    ''' </summary>
    Friend Sub InitVars()
        dt750_407 = CType(MyBase.Tables("750_407"), _750_407DataTable)
        ' The Nothing check keeps a dataset whose schema lacked the table from failing here; later
        ' typed access then returns Nothing.
        If Not (dt750_407 Is Nothing) Then
            dt750_407.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Builds the dataset from code: sets its name, turns constraint checking on so the table's
    ''' unique key is enforced on add and change, and adds a freshly built table.
    ''' </summary>
    Private Sub InitClass()
        MyBase.DataSetName = "ds750_407"
        MyBase.EnforceConstraints = True
        dt750_407 = New _750_407DataTable()
        ' The table is added after dt750_407 is assigned, so the field and the Tables entry are
        ' the same object.
        MyBase.Tables.Add(dt750_407)
    End Sub

    ''' <summary>
    ''' Returning False tells the designer serializer not to persist Tables, because the constructor
    ''' recreates them.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ShouldSerializeTables = False
    End Function

    ''' <summary>
    ''' Same as ShouldSerializeTables for Relations. This dataset defines no relations.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ShouldSerializeRelations = False
    End Function

    ''' <summary>
    ''' Finds a table by exact runtime type. Object.Equals on the two Type objects matches only the
    ''' same class, so a table of a derived class does not match a base type. The first match wins,
    ''' and Nothing comes back when none matches. Example: passing GetType(_750_407DataTable)
    ''' returns the one typed table.
    ''' </summary>
    Public Overloads Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim dtTable As System.Data.DataTable
        For Each dtTable In MyBase.Tables
            If Object.Equals(dtTable.GetType, objtype) Then
                Return CType(dtTable, DataTableBase)
            End If
        Next dtTable
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field, not a fresh lookup in Tables, so it reflects the last InitClass or
    ''' InitVars call.
    ''' </summary>
    Public ReadOnly Property _750_407() As _750_407DataTable
        Get
            Return dt750_407
        End Get
    End Property

    ''' <summary>
    ''' Overrides DataSet.Clone so the result is still a ds750_407. It is returned as DataSet, and
    ''' callers cast it back to reach _750_407.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        ' DataSet.Clone copies structure without rows. InitVars then points the clone's column
        ' fields at the clone's own columns, so bridator accessors do not read this instance.
        Dim cln As ds750_407 = CType(MyBase.Clone, ds750_407)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Typed table for 750_407. Its dc fields cache the DataColumn objects and are the only way the
    ''' row properties find their cells. InitClass creates the columns, and InitVars finds them by
    ''' name when the columns came from elsewhere.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class _750_407DataTable
        Inherits DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' One field per column, filled in the same order InitClass adds the columns. Each stays
        ''' Nothing until InitClass or InitVars runs.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcCodAiuto As DataColumn
        Private dcTipoNorma As DataColumn
        Private dcNumero As DataColumn
        Private dcArticolo As DataColumn
        Private dcComma_Num As DataColumn
        Private dcComma_Let As DataColumn
        Private dcCodCar As DataColumn
        Private dcCodAtt As DataColumn
        Private dcSettore As DataColumn
        Private dcTipoSIEG As DataColumn
        Private dcImporto As DataColumn
        Private dcDataIni As DataColumn
        Private dcDataFin As DataColumn
        Private dcCodRegProg As DataColumn
        Private dcCodCom As DataColumn
        Private dcObbiettivo As DataColumn
        Private dcTipologiaCosti As DataColumn
        Private dcCostiAgev As DataColumn
        Private dcIntAiuto As DataColumn
        Private dcImpAiutoSpet As DataColumn
        Private dcTotImpSpetUlt As DataColumn
        Private dcNumRighiProg As DataColumn
        Private dcNumRighi1Ult As DataColumn
        Private dcQuadro As DataColumn
        Private dcAnno As DataColumn
        Private dcEstensione As DataColumn
        Private dcComma_Est As DataColumn
        Private dcImpDaPDS As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Builds the full structure through InitClass, then sets the base-class settings. The same
        ''' five settings appear in the other constructor.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_407")
            InitClass()
            MyBase.NomeDatabase = "BNSTUDIO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' This constructor is used by the deserialization path. It creates no columns, so
        ''' every column field stays Nothing until InitVars runs after the Merge. Bridator base
        ''' settings must stay in step with the parameterless constructor.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            ' Takes only the name from the source table. No columns, constraints or rows are
            ' copied, so the table is empty until a Merge or similar step fills it.
            MyBase.New(table.TableName)
            MyBase.NomeDatabase = "BNSTUDIO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Each column is looked up by name. A missing name leaves bridator field Nothing, and the
        ''' matching typed property then throws NullReferenceException when used.
        ''' </summary>
        Friend Sub InitVars()
            ' Each lookup is independent, so the order here does not matter. Any column name that
            ' is present gets bound even when others are missing.
            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcChiaveMov = MyBase.Columns("ChiaveMov")
            dcCodAiuto = MyBase.Columns("CodAiuto")
            dcTipoNorma = MyBase.Columns("TipoNorma")
            dcNumero = MyBase.Columns("Numero")
            dcArticolo = MyBase.Columns("Articolo")
            dcComma_Num = MyBase.Columns("Comma_Num")
            dcComma_Let = MyBase.Columns("Comma_Let")
            dcCodCar = MyBase.Columns("CodCar")
            dcCodAtt = MyBase.Columns("CodAtt")
            dcSettore = MyBase.Columns("Settore")
            dcTipoSIEG = MyBase.Columns("TipoSIEG")
            dcImporto = MyBase.Columns("Importo")
            dcDataIni = MyBase.Columns("DataIni")
            dcDataFin = MyBase.Columns("DataFin")
            dcCodRegProg = MyBase.Columns("CodRegProg")
            dcCodCom = MyBase.Columns("CodCom")
            dcObbiettivo = MyBase.Columns("Obbiettivo")
            dcTipologiaCosti = MyBase.Columns("TipologiaCosti")
            dcCostiAgev = MyBase.Columns("CostiAgev")
            dcIntAiuto = MyBase.Columns("IntAiuto")
            dcImpAiutoSpet = MyBase.Columns("ImpAiutoSpet")
            dcTotImpSpetUlt = MyBase.Columns("TotImpSpetUlt")
            dcNumRighiProg = MyBase.Columns("NumRighiProg")
            dcNumRighi1Ult = MyBase.Columns("NumRighi1Ult")
            dcQuadro = MyBase.Columns("Quadro")
            dcAnno = MyBase.Columns("Anno")
            dcEstensione = MyBase.Columns("Estensione")
            dcComma_Est = MyBase.Columns("Comma_Est")
            dcImpDaPDS = MyBase.Columns("ImpDaPDS")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        ''' <summary>
        ''' Creates every column as a stored element column, with no expression and written as an
        ''' XML element. It ends by declaring the five-column key that FindByKey depends on.
        ''' </summary>
        Private Sub InitClass()
            ' MaxLength on string columns is checked whenever a value is stored. Example: FLAG
            ' allows one character, so storing "AB" throws, while "A" is accepted.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreDic.MaxLength = 4
            ' The "PK" extended property is metadata only; it creates no constraint. It is set on
            ' ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov and CodAiuto, which is
            ' not the same set of columns as the key built at the end of this method.
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreDic)
            dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreCustom)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
            dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveMov)
            dcCodAiuto = New DataColumn("CodAiuto", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodAiuto.MaxLength = 3
            dcCodAiuto.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCodAiuto)
            ' Int16 columns carry no MaxLength; their range is the range of Short. Some of them
            ' are also limited by lists in the row setters.
            dcTipoNorma = New DataColumn("TipoNorma", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoNorma)
            dcNumero = New DataColumn("Numero", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNumero.MaxLength = 5
            MyBase.Columns.Add(dcNumero)
            dcArticolo = New DataColumn("Articolo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcArticolo.MaxLength = 5
            MyBase.Columns.Add(dcArticolo)
            dcComma_Num = New DataColumn("Comma_Num", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComma_Num.MaxLength = 5
            MyBase.Columns.Add(dcComma_Num)
            dcComma_Let = New DataColumn("Comma_Let", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComma_Let.MaxLength = 5
            MyBase.Columns.Add(dcComma_Let)
            dcCodCar = New DataColumn("CodCar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCar.MaxLength = 20
            MyBase.Columns.Add(dcCodCar)
            dcCodAtt = New DataColumn("CodAtt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodAtt.MaxLength = 6
            MyBase.Columns.Add(dcCodAtt)
            dcSettore = New DataColumn("Settore", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSettore)
            dcTipoSIEG = New DataColumn("TipoSIEG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoSIEG)
            ' Int64 is used for Importo and the other amount columns, so they hold whole numbers
            ' only. IntAiuto below is the one Decimal column.
            dcImporto = New DataColumn("Importo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImporto)
            dcDataIni = New DataColumn("DataIni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDataIni.MaxLength = 8
            MyBase.Columns.Add(dcDataIni)
            dcDataFin = New DataColumn("DataFin", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDataFin.MaxLength = 8
            MyBase.Columns.Add(dcDataFin)
            dcCodRegProg = New DataColumn("CodRegProg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodRegProg.MaxLength = 2
            MyBase.Columns.Add(dcCodRegProg)
            dcCodCom = New DataColumn("CodCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCom.MaxLength = 4
            MyBase.Columns.Add(dcCodCom)
            dcObbiettivo = New DataColumn("Obbiettivo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcObbiettivo)
            dcTipologiaCosti = New DataColumn("TipologiaCosti", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipologiaCosti)
            dcCostiAgev = New DataColumn("CostiAgev", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiAgev)
            dcIntAiuto = New DataColumn("IntAiuto", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIntAiuto)
            dcImpAiutoSpet = New DataColumn("ImpAiutoSpet", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpAiutoSpet)
            dcTotImpSpetUlt = New DataColumn("TotImpSpetUlt", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotImpSpetUlt)
            dcNumRighiProg = New DataColumn("NumRighiProg", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighiProg)
            dcNumRighi1Ult = New DataColumn("NumRighi1Ult", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighi1Ult)
            dcQuadro = New DataColumn("Quadro", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuadro)
            dcAnno = New DataColumn("Anno", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnno.MaxLength = 4
            MyBase.Columns.Add(dcAnno)
            dcEstensione = New DataColumn("Estensione", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcEstensione)
            dcComma_Est = New DataColumn("Comma_Est", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcComma_Est)
            dcImpDaPDS = New DataColumn("ImpDaPDS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpDaPDS)
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            ' Sys_Identity cannot be null and is numbered automatically, so a new row receives the
            ' next number without the caller setting it. Example: with seed 1 and step 1, the
            ' first generated value is 1 and the next is 2.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            ' Sys_NumDic disallows null and has no default or auto-increment, so a row must have
            ' it set before it is added. Otherwise the add throws NoNullAllowedException.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)
            ' The True argument makes this constraint the table's primary key over ChiavePadreDic,
            ' ChiavePadreCustom, ChiaveCustom, ChiaveMov and Sys_NumArc, in that order. A primary
            ' key also forces those five columns to be non-null, and adding a second row with the
            ' same five values throws ConstraintException while constraints are enforced.
            Dim uqc As UniqueConstraint = New UniqueConstraint("Uqc750_407", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcChiaveMov, dcSys_NumArc}, True)
            ' Rows.Find in FindByKey works only because this key exists; without it Find throws
            ' MissingPrimaryKeyException.
            MyBase.Constraints.Add(uqc)
        End Sub

        ''' <summary>
        ''' These Column properties return the cached fields, and the row properties go through
        ''' them. A property returns Nothing when InitVars could not find its column by name.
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

        Public ReadOnly Property CodAiutoColumn() As DataColumn
            Get
                Return dcCodAiuto
            End Get
        End Property

        Public ReadOnly Property TipoNormaColumn() As DataColumn
            Get
                Return dcTipoNorma
            End Get
        End Property

        Public ReadOnly Property NumeroColumn() As DataColumn
            Get
                Return dcNumero
            End Get
        End Property

        Public ReadOnly Property ArticoloColumn() As DataColumn
            Get
                Return dcArticolo
            End Get
        End Property

        Public ReadOnly Property Comma_NumColumn() As DataColumn
            Get
                Return dcComma_Num
            End Get
        End Property

        Public ReadOnly Property Comma_LetColumn() As DataColumn
            Get
                Return dcComma_Let
            End Get
        End Property

        Public ReadOnly Property CodCarColumn() As DataColumn
            Get
                Return dcCodCar
            End Get
        End Property

        Public ReadOnly Property CodAttColumn() As DataColumn
            Get
                Return dcCodAtt
            End Get
        End Property

        Public ReadOnly Property SettoreColumn() As DataColumn
            Get
                Return dcSettore
            End Get
        End Property

        Public ReadOnly Property TipoSIEGColumn() As DataColumn
            Get
                Return dcTipoSIEG
            End Get
        End Property

        Public ReadOnly Property ImportoColumn() As DataColumn
            Get
                Return dcImporto
            End Get
        End Property

        Public ReadOnly Property DataIniColumn() As DataColumn
            Get
                Return dcDataIni
            End Get
        End Property

        Public ReadOnly Property DataFinColumn() As DataColumn
            Get
                Return dcDataFin
            End Get
        End Property

        Public ReadOnly Property CodRegProgColumn() As DataColumn
            Get
                Return dcCodRegProg
            End Get
        End Property

        Public ReadOnly Property CodComColumn() As DataColumn
            Get
                Return dcCodCom
            End Get
        End Property

        Public ReadOnly Property ObbiettivoColumn() As DataColumn
            Get
                Return dcObbiettivo
            End Get
        End Property

        Public ReadOnly Property TipologiaCostiColumn() As DataColumn
            Get
                Return dcTipologiaCosti
            End Get
        End Property

        Public ReadOnly Property CostiAgevColumn() As DataColumn
            Get
                Return dcCostiAgev
            End Get
        End Property

        Public ReadOnly Property IntAiutoColumn() As DataColumn
            Get
                Return dcIntAiuto
            End Get
        End Property

        Public ReadOnly Property ImpAiutoSpetColumn() As DataColumn
            Get
                Return dcImpAiutoSpet
            End Get
        End Property

        Public ReadOnly Property TotImpSpetUltColumn() As DataColumn
            Get
                Return dcTotImpSpetUlt
            End Get
        End Property

        Public ReadOnly Property NumRighiProgColumn() As DataColumn
            Get
                Return dcNumRighiProg
            End Get
        End Property

        Public ReadOnly Property NumRighi1UltColumn() As DataColumn
            Get
                Return dcNumRighi1Ult
            End Get
        End Property

        Public ReadOnly Property QuadroColumn() As DataColumn
            Get
                Return dcQuadro
            End Get
        End Property

        Public ReadOnly Property AnnoColumn() As DataColumn
            Get
                Return dcAnno
            End Get
        End Property

        Public ReadOnly Property EstensioneColumn() As DataColumn
            Get
                Return dcEstensione
            End Get
        End Property

        Public ReadOnly Property Comma_EstColumn() As DataColumn
            Get
                Return dcComma_Est
            End Get
        End Property

        Public ReadOnly Property ImpDaPDSColumn() As DataColumn
            Get
                Return dcImpDaPDS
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
        ''' The same as Rows.Count. Deleted rows that have not been accepted are still counted,
        ''' since they stay in the collection.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Positional access cast to the typed row. An index outside 0 to Count - 1 throws from the
        ''' Rows collection.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_407Row
            Get
                Return CType(MyBase.Rows(index), _750_407Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            ' As with the dataset, the cloned table gets structure only. InitVars rebinds bridator
            ' column fields before it is handed out.
            Dim t750_407 As _750_407DataTable = CType(MyBase.Clone, _750_407DataTable)
            t750_407.InitVars()
            Return t750_407
        End Function

        ''' <summary>
        ''' NewRow calls NewRowFromBuilder below, so the result is a _750_407Row. It is detached and
        ''' gets no key check until Add_750_407Row adds it.
        ''' </summary>
        Public Function New_750_407Row() As _750_407Row
            Return CType(MyBase.NewRow, _750_407Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection entirely, not marking it Deleted, so the
        ''' removal cannot be rejected or reported later as a deletion.
        ''' </summary>
        Public Sub Remove_750_407Row(ByVal row As _750_407Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' The add is where the key, the non-null and the MaxLength rules are applied to the row as
        ''' a whole. A missing Sys_NumDic or a duplicate key makes it throw, and the row is not
        ''' added.
        ''' </summary>
        Public Sub Add_750_407Row(ByVal row As _750_407Row)
            MyBase.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows directly, so For Each yields DataRow objects that are _750_407Row
        ''' instances; callers cast each item to reach the typed properties.
        ''' </summary>
        Public Overloads Function GetEnumerator() As System.Collections.IEnumerator Implements IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Called by the DataTable whenever it creates a row, which is why NewRow and rows loaded
        ''' by Merge or deserialization come out as _750_407Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_407Row(builder)
        End Function

        ''' <summary>
        ''' Tells the DataTable which row class to use when it makes typed arrays of rows.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(_750_407Row)
        End Function

        ''' <summary>
        ''' The arguments must be passed in the key's column order, the same as the constraint's
        ''' array. The result is Nothing when no row matches; the base cast of Nothing leaves it
        ''' Nothing.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As System.String, ByVal ChiavePadreCustom As System.String, ByVal ChiaveCustom As System.String, ByVal ChiaveMov As System.String, ByVal Sys_NumArc As System.String) As _750_407Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_407Row)
        End Function
    End Class

    ''' <summary>
    ''' Typed row for 750_407. Each property reads or writes one cell through the table's cached
    ''' column field and a helper on DataRowBase, passing the current cell value and the column
    ''' name. Some Short setters reject values outside a fixed list.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class _750_407Row
        Inherits DataRowBase

        ''' <summary>
        ''' Cached typed parent table, taken once when the row is built. The row properties depend
        ''' on this table's column fields being bound.
        ''' </summary>
        Private dt750_407 As _750_407DataTable

        ''' <summary>
        ''' The row caches bridator typed table, so all accessors use that table's column fields.
        ''' Those fields must already be bound by InitClass or InitVars.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            ' The builder links the row to the table that asked for it, so MyBase.Table is
            ' available right after this call.
            MyBase.New(rb)
            ' The cast requires the creating table to be a _750_407DataTable, which
            ' NewRowFromBuilder in that class ensures.
            dt750_407 = CType(MyBase.Table, _750_407DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                ' The getter reads the cell into __val, passes it with the column name to
                ' GetFieldString for the result, then assigns __val back to the cell. That
                ' write-back means a read stores a value and raises the table's column-change
                ' events like any other assignment, so reading a property of a deleted or detached
                ' row can fail where a plain read might not. Every getter below uses this
                ' three-step pattern.
                Dim __val As Object = Me(dt750_407.FLAGColumn)
                FLAG = GetFieldString(__val, dt750_407.FLAGColumn.ColumnName)
                Me(dt750_407.FLAGColumn) = __val
            End Get
            Set(ByVal Value As String)
                ' The current cell value and the new value both go to SetField, and __val is
                ' stored. MaxLength is applied on that store, so a FLAG longer than one
                ' character throws ArgumentException. All the setters below follow this
                ' pattern, each with bridator own column's limit.
                Dim __val As Object = Me(dt750_407.FLAGColumn)
                Call SetField(__val, Value, dt750_407.FLAGColumn.ColumnName)
                Me(dt750_407.FLAGColumn) = __val
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Dim __val As Object = Me(dt750_407.DatVarColumn)
                DatVar = GetFieldString(__val, dt750_407.DatVarColumn.ColumnName)
                Me(dt750_407.DatVarColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.DatVarColumn)
                Call SetField(__val, Value, dt750_407.DatVarColumn.ColumnName)
                Me(dt750_407.DatVarColumn) = __val
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Dim __val As Object = Me(dt750_407.OraVarColumn)
                OraVar = GetFieldString(__val, dt750_407.OraVarColumn.ColumnName)
                Me(dt750_407.OraVarColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.OraVarColumn)
                Call SetField(__val, Value, dt750_407.OraVarColumn.ColumnName)
                Me(dt750_407.OraVarColumn) = __val
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Dim __val As Object = Me(dt750_407.FlagEditColumn)
                FlagEdit = GetFieldString(__val, dt750_407.FlagEditColumn.ColumnName)
                Me(dt750_407.FlagEditColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.FlagEditColumn)
                Call SetField(__val, Value, dt750_407.FlagEditColumn.ColumnName)
                Me(dt750_407.FlagEditColumn) = __val
            End Set
        End Property

        Public Property ChiavePadreDic() As String
            Get
                Dim __val As Object = Me(dt750_407.ChiavePadreDicColumn)
                ChiavePadreDic = GetFieldString(__val, dt750_407.ChiavePadreDicColumn.ColumnName)
                Me(dt750_407.ChiavePadreDicColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.ChiavePadreDicColumn)
                Call SetField(__val, Value, dt750_407.ChiavePadreDicColumn.ColumnName)
                Me(dt750_407.ChiavePadreDicColumn) = __val
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Dim __val As Object = Me(dt750_407.ChiavePadreCustomColumn)
                ChiavePadreCustom = GetFieldString(__val, dt750_407.ChiavePadreCustomColumn.ColumnName)
                Me(dt750_407.ChiavePadreCustomColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.ChiavePadreCustomColumn)
                Call SetField(__val, Value, dt750_407.ChiavePadreCustomColumn.ColumnName)
                Me(dt750_407.ChiavePadreCustomColumn) = __val
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Dim __val As Object = Me(dt750_407.ChiaveCustomColumn)
                ChiaveCustom = GetFieldString(__val, dt750_407.ChiaveCustomColumn.ColumnName)
                Me(dt750_407.ChiaveCustomColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.ChiaveCustomColumn)
                Call SetField(__val, Value, dt750_407.ChiaveCustomColumn.ColumnName)
                Me(dt750_407.ChiaveCustomColumn) = __val
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Dim __val As Object = Me(dt750_407.ChiaveMovColumn)
                ChiaveMov = GetFieldString(__val, dt750_407.ChiaveMovColumn.ColumnName)
                Me(dt750_407.ChiaveMovColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.ChiaveMovColumn)
                Call SetField(__val, Value, dt750_407.ChiaveMovColumn.ColumnName)
                Me(dt750_407.ChiaveMovColumn) = __val
            End Set
        End Property

        Public Property CodAiuto() As String
            Get
                Dim __val As Object = Me(dt750_407.CodAiutoColumn)
                CodAiuto = GetFieldString(__val, dt750_407.CodAiutoColumn.ColumnName)
                Me(dt750_407.CodAiutoColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.CodAiutoColumn)
                Call SetField(__val, Value, dt750_407.CodAiutoColumn.ColumnName)
                Me(dt750_407.CodAiutoColumn) = __val
            End Set
        End Property

        Public Property TipoNorma() As Short
            Get
                Dim __val As Object = Me(dt750_407.TipoNormaColumn)
                TipoNorma = GetFieldShort(__val, dt750_407.TipoNormaColumn.ColumnName)
                Me(dt750_407.TipoNormaColumn) = __val
            End Get
            Set(ByVal Value As Short)
                ' The allowed values are checked with a substring search on the pipe-separated
                ' text, so a value passes when its decimal text appears anywhere in that string.
                ' Example: 4 does not appear in "0|1|2|3|5", so it is rejected, while 5 is stored.
                If Not "0|1|2|3|5".Contains(Value.ToString) Then
                    ' A rejected value only shows a message box and returns. No exception is
                    ' raised and the cell keeps its previous value, so callers cannot tell from
                    ' the call whether the store happened.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoNorma della tabella 750_407", Value.ToString))
                Else
                    Dim __val As Object = Me(dt750_407.TipoNormaColumn)
                    Call SetField(__val, Value, dt750_407.TipoNormaColumn.ColumnName)
                    Me(dt750_407.TipoNormaColumn) = __val
                End If
            End Set
        End Property

        Public Property Numero() As String
            Get
                Dim __val As Object = Me(dt750_407.NumeroColumn)
                Numero = GetFieldString(__val, dt750_407.NumeroColumn.ColumnName)
                Me(dt750_407.NumeroColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.NumeroColumn)
                Call SetField(__val, Value, dt750_407.NumeroColumn.ColumnName)
                Me(dt750_407.NumeroColumn) = __val
            End Set
        End Property

        Public Property Articolo() As String
            Get
                Dim __val As Object = Me(dt750_407.ArticoloColumn)
                Articolo = GetFieldString(__val, dt750_407.ArticoloColumn.ColumnName)
                Me(dt750_407.ArticoloColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.ArticoloColumn)
                Call SetField(__val, Value, dt750_407.ArticoloColumn.ColumnName)
                Me(dt750_407.ArticoloColumn) = __val
            End Set
        End Property

        Public Property Comma_Num() As String
            Get
                Dim __val As Object = Me(dt750_407.Comma_NumColumn)
                Comma_Num = GetFieldString(__val, dt750_407.Comma_NumColumn.ColumnName)
                Me(dt750_407.Comma_NumColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.Comma_NumColumn)
                Call SetField(__val, Value, dt750_407.Comma_NumColumn.ColumnName)
                Me(dt750_407.Comma_NumColumn) = __val
            End Set
        End Property

        Public Property Comma_Let() As String
            Get
                Dim __val As Object = Me(dt750_407.Comma_LetColumn)
                Comma_Let = GetFieldString(__val, dt750_407.Comma_LetColumn.ColumnName)
                Me(dt750_407.Comma_LetColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.Comma_LetColumn)
                Call SetField(__val, Value, dt750_407.Comma_LetColumn.ColumnName)
                Me(dt750_407.Comma_LetColumn) = __val
            End Set
        End Property

        Public Property CodCar() As String
            Get
                Dim __val As Object = Me(dt750_407.CodCarColumn)
                CodCar = GetFieldString(__val, dt750_407.CodCarColumn.ColumnName)
                Me(dt750_407.CodCarColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.CodCarColumn)
                Call SetField(__val, Value, dt750_407.CodCarColumn.ColumnName)
                Me(dt750_407.CodCarColumn) = __val
            End Set
        End Property

        Public Property CodAtt() As String
            Get
                Dim __val As Object = Me(dt750_407.CodAttColumn)
                CodAtt = GetFieldString(__val, dt750_407.CodAttColumn.ColumnName)
                Me(dt750_407.CodAttColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.CodAttColumn)
                Call SetField(__val, Value, dt750_407.CodAttColumn.ColumnName)
                Me(dt750_407.CodAttColumn) = __val
            End Set
        End Property

        Public Property Settore() As Short
            Get
                Dim __val As Object = Me(dt750_407.SettoreColumn)
                Settore = GetFieldShort(__val, dt750_407.SettoreColumn.ColumnName)
                Me(dt750_407.SettoreColumn) = __val
            End Get
            Set(ByVal Value As Short)
                ' Same substring check as TipoNorma. Here 0 through 5 are listed, so for example 6
                ' shows the message and leaves Settore unchanged.
                If Not "0|1|2|3|4|5".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Settore della tabella 750_407", Value.ToString))
                Else
                    Dim __val As Object = Me(dt750_407.SettoreColumn)
                    Call SetField(__val, Value, dt750_407.SettoreColumn.ColumnName)
                    Me(dt750_407.SettoreColumn) = __val
                End If
            End Set
        End Property

        Public Property TipoSIEG() As Short
            Get
                Dim __val As Object = Me(dt750_407.TipoSIEGColumn)
                TipoSIEG = GetFieldShort(__val, dt750_407.TipoSIEGColumn.ColumnName)
                Me(dt750_407.TipoSIEGColumn) = __val
            End Get
            Set(ByVal Value As Short)
                ' The list runs from 0 to 13. Because the search is on text, two-digit values such
                ' as 10 pass only because "10" appears as written, and 14 is rejected.
                If Not "0|1|2|3|4|5|6|7|8|9|10|11|12|13".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSIEG della tabella 750_407", Value.ToString))
                Else
                    Dim __val As Object = Me(dt750_407.TipoSIEGColumn)
                    Call SetField(__val, Value, dt750_407.TipoSIEGColumn.ColumnName)
                    Me(dt750_407.TipoSIEGColumn) = __val
                End If
            End Set
        End Property

        ''' <summary>
        ''' The parameterless form always passes False as the last argument to GetFieldlong. The
        ''' overload below lets the caller pass that flag.
        ''' </summary>
        Public Property Importo() As Int64
            Get
                Dim __val As Object = Me(dt750_407.ImportoColumn)
                Importo = GetFieldlong(__val, dt750_407.ImportoColumn.ColumnName, False)
                Me(dt750_407.ImportoColumn) = __val
            End Get
            Set(ByVal Value As Int64)
                Dim __val As Object = Me(dt750_407.ImportoColumn)
                Call SetField(__val, Value, dt750_407.ImportoColumn.ColumnName)
                Me(dt750_407.ImportoColumn) = __val
            End Set
        End Property

        ''' <summary>
        ''' A read-only variant of Importo that forwards the caller's bolNegative to GetFieldlong.
        ''' It shares the cell and the write-back with the main property, and there is no setter in
        ''' this form.
        ''' </summary>
        Public ReadOnly Property Importo(ByVal bolNegative As Boolean) As Int64
            Get
                Dim __val As Object = Me(dt750_407.ImportoColumn)
                Importo = GetFieldlong(__val, dt750_407.ImportoColumn.ColumnName, bolNegative)
                Me(dt750_407.ImportoColumn) = __val
            End Get
        End Property

        Public Property DataIni() As String
            Get
                Dim __val As Object = Me(dt750_407.DataIniColumn)
                DataIni = GetFieldString(__val, dt750_407.DataIniColumn.ColumnName)
                Me(dt750_407.DataIniColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.DataIniColumn)
                Call SetField(__val, Value, dt750_407.DataIniColumn.ColumnName)
                Me(dt750_407.DataIniColumn) = __val
            End Set
        End Property

        Public Property DataFin() As String
            Get
                Dim __val As Object = Me(dt750_407.DataFinColumn)
                DataFin = GetFieldString(__val, dt750_407.DataFinColumn.ColumnName)
                Me(dt750_407.DataFinColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.DataFinColumn)
                Call SetField(__val, Value, dt750_407.DataFinColumn.ColumnName)
                Me(dt750_407.DataFinColumn) = __val
            End Set
        End Property

        Public Property CodRegProg() As String
            Get
                Dim __val As Object = Me(dt750_407.CodRegProgColumn)
                CodRegProg = GetFieldString(__val, dt750_407.CodRegProgColumn.ColumnName)
                Me(dt750_407.CodRegProgColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.CodRegProgColumn)
                Call SetField(__val, Value, dt750_407.CodRegProgColumn.ColumnName)
                Me(dt750_407.CodRegProgColumn) = __val
            End Set
        End Property

        Public Property CodCom() As String
            Get
                Dim __val As Object = Me(dt750_407.CodComColumn)
                CodCom = GetFieldString(__val, dt750_407.CodComColumn.ColumnName)
                Me(dt750_407.CodComColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.CodComColumn)
                Call SetField(__val, Value, dt750_407.CodComColumn.ColumnName)
                Me(dt750_407.CodComColumn) = __val
            End Set
        End Property

        Public Property Obbiettivo() As Short
            Get
                Dim __val As Object = Me(dt750_407.ObbiettivoColumn)
                Obbiettivo = GetFieldShort(__val, dt750_407.ObbiettivoColumn.ColumnName)
                Me(dt750_407.ObbiettivoColumn) = __val
            End Get
            Set(ByVal Value As Short)
                ' The Obbiettivo list is 0 through 4. Any other value, for example 5, shows the
                ' message and leaves the cell unchanged.
                If Not "0|1|2|3|4".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Obbiettivo della tabella 750_407", Value.ToString))
                Else
                    Dim __val As Object = Me(dt750_407.ObbiettivoColumn)
                    Call SetField(__val, Value, dt750_407.ObbiettivoColumn.ColumnName)
                    Me(dt750_407.ObbiettivoColumn) = __val
                End If
            End Set
        End Property

        Public Property TipologiaCosti() As Short
            Get
                Dim __val As Object = Me(dt750_407.TipologiaCostiColumn)
                TipologiaCosti = GetFieldShort(__val, dt750_407.TipologiaCostiColumn.ColumnName)
                Me(dt750_407.TipologiaCostiColumn) = __val
            End Get
            Set(ByVal Value As Short)
                ' The TipologiaCosti list jumps from 20 to 31. With the substring test, 31 is
                ' stored while 21 through 30 are rejected, because none of those texts appear in
                ' the string.
                If Not "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|31".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipologiaCosti della tabella 750_407", Value.ToString))
                Else
                    Dim __val As Object = Me(dt750_407.TipologiaCostiColumn)
                    Call SetField(__val, Value, dt750_407.TipologiaCostiColumn.ColumnName)
                    Me(dt750_407.TipologiaCostiColumn) = __val
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as Importo: the main property passes False, and the indexed overload below
        ''' forwards the caller's flag.
        ''' </summary>
        Public Property CostiAgev() As Int64
            Get
                Dim __val As Object = Me(dt750_407.CostiAgevColumn)
                CostiAgev = GetFieldlong(__val, dt750_407.CostiAgevColumn.ColumnName, False)
                Me(dt750_407.CostiAgevColumn) = __val
            End Get
            Set(ByVal Value As Int64)
                Dim __val As Object = Me(dt750_407.CostiAgevColumn)
                Call SetField(__val, Value, dt750_407.CostiAgevColumn.ColumnName)
                Me(dt750_407.CostiAgevColumn) = __val
            End Set
        End Property

        Public ReadOnly Property CostiAgev(ByVal bolNegative As Boolean) As Int64
            Get
                Dim __val As Object = Me(dt750_407.CostiAgevColumn)
                CostiAgev = GetFieldlong(__val, dt750_407.CostiAgevColumn.ColumnName, bolNegative)
                Me(dt750_407.CostiAgevColumn) = __val
            End Get
        End Property

        ''' <summary>
        ''' The one Decimal column. GetFieldDec takes the same False flag as the Int64 getters, and
        ''' the overload that follows forwards the caller's flag.
        ''' </summary>
        Public Property IntAiuto() As Decimal
            Get
                Dim __val As Object = Me(dt750_407.IntAiutoColumn)
                IntAiuto = GetFieldDec(__val, dt750_407.IntAiutoColumn.ColumnName, False)
                Me(dt750_407.IntAiutoColumn) = __val
            End Get
            Set(ByVal Value As Decimal)
                Dim __val As Object = Me(dt750_407.IntAiutoColumn)
                Call SetField(__val, Value, dt750_407.IntAiutoColumn.ColumnName)
                Me(dt750_407.IntAiutoColumn) = __val
            End Set
        End Property

        Public ReadOnly Property IntAiuto(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim __val As Object = Me(dt750_407.IntAiutoColumn)
                IntAiuto = GetFieldDec(__val, dt750_407.IntAiutoColumn.ColumnName, bolNegative)
                Me(dt750_407.IntAiutoColumn) = __val
            End Get
        End Property

        ''' <summary>
        ''' Int64 amount with the same pair of main property and flag overload as Importo and
        ''' CostiAgev.
        ''' </summary>
        Public Property ImpAiutoSpet() As Int64
            Get
                Dim __val As Object = Me(dt750_407.ImpAiutoSpetColumn)
                ImpAiutoSpet = GetFieldlong(__val, dt750_407.ImpAiutoSpetColumn.ColumnName, False)
                Me(dt750_407.ImpAiutoSpetColumn) = __val
            End Get
            Set(ByVal Value As Int64)
                Dim __val As Object = Me(dt750_407.ImpAiutoSpetColumn)
                Call SetField(__val, Value, dt750_407.ImpAiutoSpetColumn.ColumnName)
                Me(dt750_407.ImpAiutoSpetColumn) = __val
            End Set
        End Property

        Public ReadOnly Property ImpAiutoSpet(ByVal bolNegative As Boolean) As Int64
            Get
                Dim __val As Object = Me(dt750_407.ImpAiutoSpetColumn)
                ImpAiutoSpet = GetFieldlong(__val, dt750_407.ImpAiutoSpetColumn.ColumnName, bolNegative)
                Me(dt750_407.ImpAiutoSpetColumn) = __val
            End Get
        End Property

        ''' <summary>
        ''' Another Int64 amount using the same property and overload pair. The overload never
        ''' writes a new value except through the getter's write-back.
        ''' </summary>
        Public Property TotImpSpetUlt() As Int64
            Get
                Dim __val As Object = Me(dt750_407.TotImpSpetUltColumn)
                TotImpSpetUlt = GetFieldlong(__val, dt750_407.TotImpSpetUltColumn.ColumnName, False)
                Me(dt750_407.TotImpSpetUltColumn) = __val
            End Get
            Set(ByVal Value As Int64)
                Dim __val As Object = Me(dt750_407.TotImpSpetUltColumn)
                Call SetField(__val, Value, dt750_407.TotImpSpetUltColumn.ColumnName)
                Me(dt750_407.TotImpSpetUltColumn) = __val
            End Set
        End Property

        Public ReadOnly Property TotImpSpetUlt(ByVal bolNegative As Boolean) As Int64
            Get
                Dim __val As Object = Me(dt750_407.TotImpSpetUltColumn)
                TotImpSpetUlt = GetFieldlong(__val, dt750_407.TotImpSpetUltColumn.ColumnName, bolNegative)
                Me(dt750_407.TotImpSpetUltColumn) = __val
            End Get
        End Property

        ''' <summary>
        ''' A Short with no list check, so any Short value goes to SetField. This is unlike Quadro
        ''' and Estensione, whose setters filter values.
        ''' </summary>
        Public Property NumRighiProg() As Short
            Get
                Dim __val As Object = Me(dt750_407.NumRighiProgColumn)
                NumRighiProg = GetFieldShort(__val, dt750_407.NumRighiProgColumn.ColumnName)
                Me(dt750_407.NumRighiProgColumn) = __val
            End Get
            Set(ByVal Value As Short)
                Dim __val As Object = Me(dt750_407.NumRighiProgColumn)
                Call SetField(__val, Value, dt750_407.NumRighiProgColumn.ColumnName)
                Me(dt750_407.NumRighiProgColumn) = __val
            End Set
        End Property

        Public Property NumRighi1Ult() As Short
            Get
                Dim __val As Object = Me(dt750_407.NumRighi1UltColumn)
                NumRighi1Ult = GetFieldShort(__val, dt750_407.NumRighi1UltColumn.ColumnName)
                Me(dt750_407.NumRighi1UltColumn) = __val
            End Get
            Set(ByVal Value As Short)
                Dim __val As Object = Me(dt750_407.NumRighi1UltColumn)
                Call SetField(__val, Value, dt750_407.NumRighi1UltColumn.ColumnName)
                Me(dt750_407.NumRighi1UltColumn) = __val
            End Set
        End Property

        Public Property Quadro() As Short
            Get
                Dim __val As Object = Me(dt750_407.QuadroColumn)
                Quadro = GetFieldShort(__val, dt750_407.QuadroColumn.ColumnName)
                Me(dt750_407.QuadroColumn) = __val
            End Get
            Set(ByVal Value As Short)
                ' The Quadro list is 0 through 21, checked as text. Example: 22 is not in the
                ' string, so it is rejected with the message, while 21 is stored.
                If Not "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Quadro della tabella 750_407", Value.ToString))
                Else
                    Dim __val As Object = Me(dt750_407.QuadroColumn)
                    Call SetField(__val, Value, dt750_407.QuadroColumn.ColumnName)
                    Me(dt750_407.QuadroColumn) = __val
                End If
            End Set
        End Property

        Public Property Anno() As String
            Get
                Dim __val As Object = Me(dt750_407.AnnoColumn)
                Anno = GetFieldString(__val, dt750_407.AnnoColumn.ColumnName)
                Me(dt750_407.AnnoColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.AnnoColumn)
                Call SetField(__val, Value, dt750_407.AnnoColumn.ColumnName)
                Me(dt750_407.AnnoColumn) = __val
            End Set
        End Property

        Public Property Estensione() As Short
            Get
                Dim __val As Object = Me(dt750_407.EstensioneColumn)
                Estensione = GetFieldShort(__val, dt750_407.EstensioneColumn.ColumnName)
                Me(dt750_407.EstensioneColumn) = __val
            End Get
            Set(ByVal Value As Short)
                ' The list is 0 through 31 and is shared word for word with Comma_Est below. Any
                ' Short outside it, including negatives such as -1, shows the message and is not
                ' stored.
                If Not "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21|22|23|24|25|26|27|28|29|30|31".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Estensione della tabella 750_407", Value.ToString))
                Else
                    Dim __val As Object = Me(dt750_407.EstensioneColumn)
                    Call SetField(__val, Value, dt750_407.EstensioneColumn.ColumnName)
                    Me(dt750_407.EstensioneColumn) = __val
                End If
            End Set
        End Property

        Public Property Comma_Est() As Short
            Get
                Dim __val As Object = Me(dt750_407.Comma_EstColumn)
                Comma_Est = GetFieldShort(__val, dt750_407.Comma_EstColumn.ColumnName)
                Me(dt750_407.Comma_EstColumn) = __val
            End Get
            Set(ByVal Value As Short)
                If Not "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21|22|23|24|25|26|27|28|29|30|31".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Comma_Est della tabella 750_407", Value.ToString))
                Else
                    Dim __val As Object = Me(dt750_407.Comma_EstColumn)
                    Call SetField(__val, Value, dt750_407.Comma_EstColumn.ColumnName)
                    Me(dt750_407.Comma_EstColumn) = __val
                End If
            End Set
        End Property

        ''' <summary>
        ''' A Short with no list check, so every Short value reaches SetField.
        ''' </summary>
        Public Property ImpDaPDS() As Short
            Get
                Dim __val As Object = Me(dt750_407.ImpDaPDSColumn)
                ImpDaPDS = GetFieldShort(__val, dt750_407.ImpDaPDSColumn.ColumnName)
                Me(dt750_407.ImpDaPDSColumn) = __val
            End Get
            Set(ByVal Value As Short)
                Dim __val As Object = Me(dt750_407.ImpDaPDSColumn)
                Call SetField(__val, Value, dt750_407.ImpDaPDSColumn.ColumnName)
                Me(dt750_407.ImpDaPDSColumn) = __val
            End Set
        End Property

        ''' <summary>
        ''' Sys_NumArc is the last of the five key columns, so changing it on an added row is
        ''' checked against the other rows' keys, and it may hold at most three characters.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Dim __val As Object = Me(dt750_407.Sys_NumArcColumn)
                Sys_NumArc = GetFieldString(__val, dt750_407.Sys_NumArcColumn.ColumnName)
                Me(dt750_407.Sys_NumArcColumn) = __val
            End Get
            Set(ByVal Value As String)
                Dim __val As Object = Me(dt750_407.Sys_NumArcColumn)
                Call SetField(__val, Value, dt750_407.Sys_NumArcColumn.ColumnName)
                Me(dt750_407.Sys_NumArcColumn) = __val
            End Set
        End Property

        Public Property Sys_Identity() As Int32
            Get
                Dim __val As Object = Me(dt750_407.Sys_IdentityColumn)
                Sys_Identity = GetFieldInt(__val, dt750_407.Sys_IdentityColumn.ColumnName)
                Me(dt750_407.Sys_IdentityColumn) = __val
            End Get
            Set(ByVal Value As Int32)
                Dim __val As Object = Me(dt750_407.Sys_IdentityColumn)
                Call SetField(__val, Value, dt750_407.Sys_IdentityColumn.ColumnName)
                Me(dt750_407.Sys_IdentityColumn) = __val
            End Set
        End Property

        ''' <summary>
        ''' Must hold a value before the row is added, because the column disallows null and has no
        ''' default. Setting it through this property before Add_750_407Row avoids the
        ''' NoNullAllowedException.
        ''' </summary>
        Public Property Sys_NumDic() As Int32
            Get
                Dim __val As Object = Me(dt750_407.Sys_NumDicColumn)
                Sys_NumDic = GetFieldInt(__val, dt750_407.Sys_NumDicColumn.ColumnName)
                Me(dt750_407.Sys_NumDicColumn) = __val
            End Get
            Set(ByVal Value As Int32)
                Dim __val As Object = Me(dt750_407.Sys_NumDicColumn)
                Call SetField(__val, Value, dt750_407.Sys_NumDicColumn.ColumnName)
                Me(dt750_407.Sys_NumDicColumn) = __val
            End Set
        End Property
    End Class

End Class

#End Region
