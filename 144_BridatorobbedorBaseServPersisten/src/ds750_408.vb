' Defines a serializable typed DataSet with one table, 750_408, plus the typed table and row
' classes behind it. ds750_408 owns the table and keeps a typed reference to it. _750_408DataTable
' builds 36 columns and a seven-column unique key, and exposes each column. _750_408Row turns each
' column into a typed property that reads and writes through the base row's field helpers. The
' table, its columns or the set can be rebuilt by deserialization, Merge or Clone, so InitVars
' must then run on the set and then on the table, which re-points the cached references at the
' live objects.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' The set holds exactly the one table added by InitClass or by the serialization constructor.
''' Callers reach it through the _750_408 property or GetTabellaByType.
''' </summary>
<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_408
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' Cached typed reference to the table in Tables. It is assigned in InitClass and reassigned by
    ''' InitVars after deserialization or Clone, so it stays valid only while those paths keep it in
    ''' step with Tables.
    ''' </summary>
    Private dt750_408 As _750_408DataTable

#Region "Public EVENT"
    
#End Region

#Region " Costruttore e inizializzatori"
    ''' <summary>
    ''' A new instance gets an empty table with bridator full column set and the seven-column primary
    ''' key.
    ''' </summary>
    Public Sub New()
        InitClass()
    End Sub
    
    ''' <summary>
    ''' Deserialization path. The schema is read first and used to rebuild the typed table, then the
    ''' row data is loaded. If the stream carries no schema, the full column set is built by
    ''' InitClass instead.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        ' The schema travels as an XML string under the "XmlSchema" key. Its absence is handled by
        ' the Else branch, not by an exception here.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As DataSet = New DataSet()
            ' The schema is loaded into a throwaway DataSet so its table name, set name and
            ' constraint setting can be copied before merging.
            ds.ReadXmlSchema(New Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The typed table is created empty, using only the name of the schema table. Bridator
            ' columns arrive through the Merge below, which is why InitVars has to run after Merge
            ' and not before.
            If (Not (ds.Tables("750_408")) Is Nothing) Then
                Me.Tables.Add(New _750_408DataTable(ds.Tables("750_408")))
            End If
            ' The set name and the constraint setting come from the stream, not from InitClass. So
            ' a set saved with EnforceConstraints False comes back with constraints off, and
            ' duplicate keys are then not rejected.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add copies every column and constraint of the schema table into
            ' the empty typed table created above. With preserveChanges False, the merged schema
            ' replaces rather than keeps local state.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Merge added new column objects, so both the set's table reference and the table's
            ' column fields must be refreshed here before any row property is used.
            Me.InitVars()
        Else
            ' No schema in the stream: a fresh table with all columns and the unique key is built,
            ' exactly as the public constructor does.
            Me.InitClass()
        End If
        ' Row data is read only after the typed table and bridator columns exist, so the rows are built
        ' as _750_408Row.
        Me.GetSerializationData(info, context)
    End Sub
	
    ''' <summary>
    ''' Re-reads the typed table from Tables by its name. If no table "750_408" exists, Tables
    ''' returns Nothing, the field becomes Nothing, and the table's own InitVars is skipped, so the
    ''' _750_408 property then returns Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Friend Sub InitVars()
        Me.dt750_408 = CType(MyBase.Tables("750_408"),_750_408DataTable)
        If Not Me.dt750_408 Is Nothing Then
            Me.dt750_408.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Builds the set from nothing. The table constructor creates all columns and the key before
    ''' the table is added, so the table is complete at the moment it joins Tables.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitClass()
        Me.DataSetName = "ds750_408"
        ' With EnforceConstraints True, a row whose seven key columns match an existing row is
        ' rejected when added. A key column left null is rejected as well.
        Me.EnforceConstraints = True
        Me.dt750_408 = New _750_408DataTable()
        MyBase.Tables.Add(Me.dt750_408)
    End Sub
    
    ''' <summary>
    ''' Returning False keeps property-based serialization from writing out the Tables collection.
    ''' The table is always recreated by InitClass or the serialization constructor rather than
    ''' restored as a property value.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
		Return False
    End Function

    ''' <summary>
    ''' Same as ShouldSerializeTables, for Relations. This set defines no relations.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return (False)
    End Function

    ''' <summary>
    ''' Scans Tables in order and returns the first table whose runtime type equals objtype exactly.
    ''' A base type does not match a derived table. For example, passing
    ''' GetType(ds750_408._750_408DataTable) returns the one table, while passing
    ''' GetType(DataTableBase) returns Nothing.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        Dim t As DataTable
        For Each t In Me.Tables
            If t.GetType().Equals(objtype) Then
                Return CType(t, DataTableBase)
            End If
        Next t
        ' Reached when no table has exactly the requested type, including when Tables is empty.
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field, not a lookup in Tables. It is correct only after InitClass or
    ''' InitVars has run on this instance.
    ''' </summary>
    Public ReadOnly Property _750_408() As _750_408DataTable
        Get
            Return Me.dt750_408
        End Get
    End Property

#End Region
   
    ''' <summary>
    ''' Typed table for 750_408. InitClass defines the columns and the unique key. InitVars re-binds
    ''' the column fields when the columns come from elsewhere. NewRowFromBuilder makes every row a
    ''' _750_408Row, and FindByKey looks rows up by the seven-column key.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_408DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' One cached DataColumn per column, 36 in all. The row properties reach their data only
        ''' through these fields, so each must point at a column of this table: InitClass creates
        ''' them, and InitVars finds them again by name.
        ''' </summary>
        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcChiavePadreDic As System.Data.DataColumn
        Private dcChiavePadreCustom As System.Data.DataColumn
        Private dcChiaveFiglioCustom As System.Data.DataColumn
        Private dcChiaveFiglioMov As System.Data.DataColumn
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
        Private dcCodCar As System.Data.DataColumn
        Private dcQuadro As System.Data.DataColumn
        Private dcAnno As System.Data.DataColumn
        Private dcEstensione As System.Data.DataColumn
        Private dcComma_Est As System.Data.DataColumn
        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
		Private dcSys_NumDic As System.Data.DataColumn
        
        ''' <summary>
        ''' Used for a fresh table. The name passed to the base becomes TableName, which the set's
        ''' InitVars and the serialization constructor use to find the table.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_408")
			Me.InitClass()
            ' Both constructors set the same five base properties, so a table rebuilt from a
            ' schema carries the same settings as one built from scratch.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
		    Me.Schema = ""
		    Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Used during deserialization. Only the source table's name is taken; no columns are
        ''' created here, and InitClass is not called.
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
        ''' Binds each column field by name from Columns. A name missing from the current columns
        ''' leaves its field Nothing, and the row property for that column then fails when used.
        ''' Call it after any operation that replaces the column objects.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThrough()> _
        Friend Sub InitVars()
            Me.dcFLAG = Me.Columns("FLAG")
            Me.dcDatVar = Me.Columns("DatVar")
            Me.dcOraVar = Me.Columns("OraVar")
            Me.dcFlagEdit = Me.Columns("FlagEdit")
            Me.dcChiavePadreDic = Me.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = Me.Columns("ChiavePadreCustom")
            Me.dcChiaveFiglioCustom = Me.Columns("ChiaveFiglioCustom")
            Me.dcChiaveFiglioMov = Me.Columns("ChiaveFiglioMov")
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
            Me.dcCodCar = Me.Columns("CodCar")
            Me.dcQuadro = Me.Columns("Quadro")
            Me.dcAnno = Me.Columns("Anno")
            Me.dcEstensione = Me.Columns("Estensione")
            Me.dcComma_Est = Me.Columns("Comma_Est")
            Me.dcSys_NumArc = Me.Columns("Sys_NumArc")
            Me.dcSys_Identity = Me.Columns("Sys_Identity")
            Me.dcSys_NumDic = Me.Columns("Sys_NumDic")
        End Sub

        ''' <summary>
        ''' Creates all 36 columns in a fixed order, sets string lengths, the identity column and
        ''' the non-null rules, then adds the seven-column unique key. Column order here is the
        ''' order that Columns and the row's ItemArray follow.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitClass()
            Me.dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength limits string values only. Assigning a longer string raises
            ' ArgumentException. For example, DatVar accepts "240115" (6 characters) but not a
            ' 7-character string.
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadreDic = New System.Data.DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
			' The "PK" extended property is metadata only; ADO.NET does not act on it. It is set
			' on the six Chiave columns. The unique constraint added at the end of InitClass is
			' what actually makes them, with Sys_NumArc, the key.
			Me.dcChiavePadreDic.ExtendedProperties.Add("PK",True)
            MyBase.Columns.Add(Me.dcChiavePadreDic)
            Me.dcChiavePadreCustom = New System.Data.DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
			Me.dcChiavePadreCustom.ExtendedProperties.Add("PK",True)
            MyBase.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveFiglioCustom = New System.Data.DataColumn("ChiaveFiglioCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveFiglioCustom.MaxLength = 3
			Me.dcChiaveFiglioCustom.ExtendedProperties.Add("PK",True)
            MyBase.Columns.Add(Me.dcChiaveFiglioCustom)
            Me.dcChiaveFiglioMov = New System.Data.DataColumn("ChiaveFiglioMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveFiglioMov.MaxLength = 4
			Me.dcChiaveFiglioMov.ExtendedProperties.Add("PK",True)
            MyBase.Columns.Add(Me.dcChiaveFiglioMov)
            Me.dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
			Me.dcChiaveCustom.ExtendedProperties.Add("PK",True)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcChiaveMov = New System.Data.DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveMov.MaxLength = 4
			Me.dcChiaveMov.ExtendedProperties.Add("PK",True)
            MyBase.Columns.Add(Me.dcChiaveMov)
            Me.dcDataIni = New System.Data.DataColumn("DataIni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataIni.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataIni)
            Me.dcDataFin = New System.Data.DataColumn("DataFin", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataFin.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataFin)
            Me.dcCodReg = New System.Data.DataColumn("CodReg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodReg.MaxLength = 2
            MyBase.Columns.Add(Me.dcCodReg)
            Me.dcCodCom = New System.Data.DataColumn("CodCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodCom.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodCom)
            ' The Int16 columns here and below are checked against fixed lists of codes in the row
            ' setters, not by the column itself. Storing through the indexer bypasses that check.
            Me.dcObbiettivo = New System.Data.DataColumn("Obbiettivo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcObbiettivo)
            Me.dcTipologiaCosti = New System.Data.DataColumn("TipologiaCosti", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipologiaCosti)
            ' Int64 amount column. Its row getter has an extra overload that passes a bolNegative
            ' flag through to the base helper.
            Me.dcCostiAgev = New System.Data.DataColumn("CostiAgev", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCostiAgev)
            ' Decimal is used for IntAiuto, unlike the two Int64 amount columns, so fractional
            ' values are kept.
            Me.dcIntAiuto = New System.Data.DataColumn("IntAiuto", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIntAiuto)
            Me.dcImpAiutoSpet = New System.Data.DataColumn("ImpAiutoSpet", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpAiutoSpet)
            Me.dcCodAtt = New System.Data.DataColumn("CodAtt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAtt.MaxLength = 6
            MyBase.Columns.Add(Me.dcCodAtt)
            Me.dcSettore = New System.Data.DataColumn("Settore", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSettore)
            Me.dcTipoSIEG = New System.Data.DataColumn("TipoSIEG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoSIEG)
            Me.dcTipoNorma = New System.Data.DataColumn("TipoNorma", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoNorma)
            Me.dcCodRegBase = New System.Data.DataColumn("CodRegBase", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodRegBase.MaxLength = 2
            MyBase.Columns.Add(Me.dcCodRegBase)
            Me.dcNumero = New System.Data.DataColumn("Numero", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumero.MaxLength = 5
            MyBase.Columns.Add(Me.dcNumero)
            Me.dcArticolo = New System.Data.DataColumn("Articolo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcArticolo.MaxLength = 5
            MyBase.Columns.Add(Me.dcArticolo)
            Me.dcComma_Num = New System.Data.DataColumn("Comma_Num", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComma_Num.MaxLength = 5
            MyBase.Columns.Add(Me.dcComma_Num)
            Me.dcComma_Let = New System.Data.DataColumn("Comma_Let", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComma_Let.MaxLength = 5
            MyBase.Columns.Add(Me.dcComma_Let)
            Me.dcCodCar = New System.Data.DataColumn("CodCar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodCar.MaxLength = 20
            MyBase.Columns.Add(Me.dcCodCar)
            Me.dcQuadro = New System.Data.DataColumn("Quadro", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQuadro)
            Me.dcAnno = New System.Data.DataColumn("Anno", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAnno.MaxLength = 4
            MyBase.Columns.Add(Me.dcAnno)
            Me.dcEstensione = New System.Data.DataColumn("Estensione", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcEstensione)
            Me.dcComma_Est = New System.Data.DataColumn("Comma_Est", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcComma_Est)
            ' Sys_NumArc is the seventh key column, so its 3-character limit also bounds that part
            ' of the key.
            Me.dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            ' Identity column. Every row made by NewRow gets the next number, starting at 1 and
            ' rising by 1 (1, 2, 3 …) for a table built here. A table rebuilt from a schema takes
            ' its seed and step from that schema instead.
            Me.dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' Sys_NumDic is non-null and has no default. A new row must get a value before it is
            ' added, or the add fails with NoNullAllowedException.
            Me.dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)
            ' isPrimaryKey True makes these seven columns the table's PrimaryKey. ADO.NET then
            ' sets AllowDBNull False on them, so all seven must be filled before a row is added. A
            ' second row with the same seven values throws ConstraintException while
            ' EnforceConstraints is True. FindByKey depends on this key and bridator column order.
            Me.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_408", New System.Data.DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveFiglioCustom, Me.dcChiaveFiglioMov, Me.dcChiaveCustom,Me.dcChiaveMov,Me.dcSys_NumArc}, True))
        End Sub
#Region "Proprieta'"
		
        ''' <summary>
        ''' Each ...Column property returns the cached field. The row class uses these to index its
        ''' own values, so they are Nothing until InitClass or InitVars has run.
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
		
        Public ReadOnly Property ChiaveFiglioCustomColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiaveFiglioCustom
            End Get
        End Property
		
        Public ReadOnly Property ChiaveFiglioMovColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiaveFiglioMov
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
		
        Public ReadOnly Property CodCarColumn() As System.Data.DataColumn
            Get
                Return Me.dcCodCar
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
		
        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
		
        ''' <summary>
        ''' Used by the row's Sys_Identity property. Its value comes from the auto-increment set in
        ''' InitClass.
        ''' </summary>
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
        ''' Counts every row in Rows, including rows in the Deleted state until changes are
        ''' accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
	    ''' <summary>
	    ''' Zero-based position in Rows. An index outside 0 to Count-1 raises
	    ''' IndexOutOfRangeException. The cast cannot fail for rows created by this table, because
	    ''' NewRowFromBuilder builds only _750_408Row.
	    ''' </summary>
	    Public Default ReadOnly Property Item(ByVal index As Integer) As _750_408Row
            Get
                Return CType(Me.Rows(index), _750_408Row)
            End Get
        End Property

#End Region
        
        ''' <summary>
        ''' The base clone copies the columns into a new table, but the clone's fields would not
        ''' refer to them. InitVars binds the clone's fields to its own columns by name.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_408DataTable = CType(MyBase.Clone(), _750_408DataTable)
            cln.InitVars()
            Return cln
        End Function
        
        ''' <summary>
        ''' The returned row is detached: it already has its Sys_Identity value but is not in Rows,
        ''' and FindByKey cannot see it until Add_750_408Row is called.
        ''' </summary>
        Public Function New_750_408Row() As _750_408Row
            Return CType(Me.NewRow(), _750_408Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out at once instead of marking it Deleted, so no deleted row
        ''' is left behind for later change tracking.
        ''' </summary>
        Public Sub Remove_750_408Row(ByVal row As _750_408Row)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Adding checks the unique key and the non-null columns. A duplicate key raises
        ''' ConstraintException while constraints are enforced; a null Sys_NumDic raises
        ''' NoNullAllowedException.
        ''' </summary>
        Public Sub Add_750_408Row(ByVal row As _750_408Row)
		    Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows directly. Each item is a _750_408Row typed as Object and needs a cast to
        ''' use its typed properties.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function
       
        ''' <summary>
        ''' ADO.NET calls this for every new row, whether from NewRow, Merge, ImportRow or
        ''' deserialization, so every row in the table is a _750_408Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As System.Data.DataRow
            Return New _750_408Row(builder)
        End Function

        ''' <summary>
        ''' Tells ADO.NET which row type to use when it builds typed row arrays, such as the result
        ''' of Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_408Row)
        End Function
        
        ''' <summary>
        ''' Values must be given in the key's column order: ChiavePadreDic, ChiavePadreCustom,
        ''' ChiaveFiglioCustom, ChiaveFiglioMov, ChiaveCustom, ChiaveMov, Sys_NumArc. Returns
        ''' Nothing when no row matches. Raises MissingPrimaryKeyException if the table has no
        ''' primary key, for example when it was rebuilt from a schema that lacks it.
        ''' </summary>
        Public Function FindByKey(ChiavePadreDic As String, ChiavePadreCustom As String, ChiaveFiglioCustom As String, ChiaveFiglioMov As String, ChiaveCustom As String, ChiaveMov As String, Sys_NumArc As String) As _750_408Row
            Return CType(Me.Rows.Find(New Object(){ChiavePadreDic, ChiavePadreCustom, ChiaveFiglioCustom, ChiaveFiglioMov, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_408Row)
        End Function

    End Class
   
    ''' <summary>
    ''' Typed row. Each property reads or writes one column through the base row's helpers, which
    ''' receive the current value and the column name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    public Class _750_408Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        ''' <summary>
        ''' Owning table, cast once in the constructor. Every property reaches its column through
        ''' this reference, so a row is only usable while it belongs to a _750_408DataTable.
        ''' </summary>
        Private dt750_408 As _750_408DataTable
        
        <System.Diagnostics.DebuggerStepThrough()> _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is the table that asked for the row through NewRowFromBuilder, so this cast
            ' holds for every row this table creates.
            Me.dt750_408 = CType(Me.Table, _750_408DataTable)
        End Sub
		
        Public Property FLAG As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				' Me(column) reads the current version of the value. On a row in the Deleted state
				' this raises DeletedRowInaccessibleException before the helper is reached.
				Return Me.GetFieldString(Me(dt750_408.FLAGColumn), Me.dt750_408.FLAGColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				' SetField gets the new value with the column name. Column rules still apply on
				' assignment, such as the 1-character MaxLength of FLAG.
				Me.SetField(Me(dt750_408.FLAGColumn), Value, Me.dt750_408.FLAGColumn.ColumnName)
            End Set
        End Property
		
        Public Property DatVar As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.DatVarColumn), Me.dt750_408.DatVarColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.DatVarColumn), Value, Me.dt750_408.DatVarColumn.ColumnName)
            End Set
        End Property
		
        Public Property OraVar As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.OraVarColumn), Me.dt750_408.OraVarColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.OraVarColumn), Value, Me.dt750_408.OraVarColumn.ColumnName)
            End Set
        End Property
		
        Public Property FlagEdit As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.FlagEditColumn), Me.dt750_408.FlagEditColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.FlagEditColumn), Value, Me.dt750_408.FlagEditColumn.ColumnName)
            End Set
        End Property
		
        Public Property ChiavePadreDic As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.ChiavePadreDicColumn), Me.dt750_408.ChiavePadreDicColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.ChiavePadreDicColumn), Value, Me.dt750_408.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property
		
        Public Property ChiavePadreCustom As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.ChiavePadreCustomColumn), Me.dt750_408.ChiavePadreCustomColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.ChiavePadreCustomColumn), Value, Me.dt750_408.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property
		
        Public Property ChiaveFiglioCustom As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.ChiaveFiglioCustomColumn), Me.dt750_408.ChiaveFiglioCustomColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.ChiaveFiglioCustomColumn), Value, Me.dt750_408.ChiaveFiglioCustomColumn.ColumnName)
            End Set
        End Property
		
        Public Property ChiaveFiglioMov As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.ChiaveFiglioMovColumn), Me.dt750_408.ChiaveFiglioMovColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.ChiaveFiglioMovColumn), Value, Me.dt750_408.ChiaveFiglioMovColumn.ColumnName)
            End Set
        End Property
		
        Public Property ChiaveCustom As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.ChiaveCustomColumn), Me.dt750_408.ChiaveCustomColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.ChiaveCustomColumn), Value, Me.dt750_408.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
		
        Public Property ChiaveMov As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.ChiaveMovColumn), Me.dt750_408.ChiaveMovColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.ChiaveMovColumn), Value, Me.dt750_408.ChiaveMovColumn.ColumnName)
            End Set
        End Property
		
        Public Property DataIni As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.DataIniColumn), Me.dt750_408.DataIniColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.DataIniColumn), Value, Me.dt750_408.DataIniColumn.ColumnName)
            End Set
        End Property
		
        Public Property DataFin As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.DataFinColumn), Me.dt750_408.DataFinColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.DataFinColumn), Value, Me.dt750_408.DataFinColumn.ColumnName)
            End Set
        End Property
		
        Public Property CodReg As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.CodRegColumn), Me.dt750_408.CodRegColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.CodRegColumn), Value, Me.dt750_408.CodRegColumn.ColumnName)
            End Set
        End Property
		
        Public Property CodCom As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.CodComColumn), Me.dt750_408.CodComColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.CodComColumn), Value, Me.dt750_408.CodComColumn.ColumnName)
            End Set
        End Property
		
        ''' <summary>
        ''' The getter reads through GetFieldShort. The setter stores a value only when its decimal
        ''' text is found in the list "0|1|2|3|4".
        ''' </summary>
        Public Property Obbiettivo As Int16
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldShort(Me(dt750_408.ObbiettivoColumn), Me.dt750_408.ObbiettivoColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
                ' The test is a substring search on the value's text. For example, 3 gives "3",
                ' which is found, so it is stored; 7 gives "7", which is not found. A rejected
                ' value only shows a message box: no exception is raised, and the column keeps its
                ' previous value.
                If Not CType("0|1|2|3|4", String).Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Obbiettivo della tabella 750_408", Value.ToString))
                Else
				    Me.SetField(Me(dt750_408.ObbiettivoColumn), Value, Me.dt750_408.ObbiettivoColumn.ColumnName)
                End If
            End Set
        End Property
		
        Public Property TipologiaCosti As Int16
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldShort(Me(dt750_408.TipologiaCostiColumn), Me.dt750_408.TipologiaCostiColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
                ' The list runs 0 to 20 and then jumps to 31. So 21 is rejected, because "21" does
                ' not appear in the text, while 31 is accepted.
                If Not CType("0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|31", String).Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipologiaCosti della tabella 750_408", Value.ToString))
                Else
				    Me.SetField(Me(dt750_408.TipologiaCostiColumn), Value, Me.dt750_408.TipologiaCostiColumn.ColumnName)
                End If
            End Set
        End Property
		
        ''' <summary>
        ''' The plain getter always passes False as the third argument; the overload below lets the
        ''' caller choose it.
        ''' </summary>
        Public Property CostiAgev As Int64
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldlong(Me(dt750_408.CostiAgevColumn), Me.dt750_408.CostiAgevColumn.ColumnName,False)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.CostiAgevColumn), Value, Me.dt750_408.CostiAgevColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload of CostiAgev. It passes the caller's bolNegative to GetFieldlong
        ''' unchanged, and the reading is otherwise the same as the plain getter.
        ''' </summary>
        Public ReadOnly Property CostiAgev(ByVal bolNegative As Boolean) As Int64
            <System.Diagnostics.DebuggerStepThroughAttribute()> Get
				Return Me.GetFieldlong(Me(dt750_408.CostiAgevColumn), Me.dt750_408.CostiAgevColumn.ColumnName,bolNegative)
            End Get
        End Property
		
        ''' <summary>
        ''' Decimal counterpart of the amount properties. The plain getter passes False to
        ''' GetFieldDec, and the indexed overload below passes the caller's flag.
        ''' </summary>
        Public Property IntAiuto As Decimal
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldDec(Me(dt750_408.IntAiutoColumn), Me.dt750_408.IntAiutoColumn.ColumnName,False)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.IntAiutoColumn), Value, Me.dt750_408.IntAiutoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IntAiuto(ByVal bolNegative As Boolean) As Decimal
            <System.Diagnostics.DebuggerStepThroughAttribute()> Get
				Return Me.GetFieldDec(Me(dt750_408.IntAiutoColumn), Me.dt750_408.IntAiutoColumn.ColumnName,bolNegative)
            End Get
        End Property
		
        ''' <summary>
        ''' Same pattern as CostiAgev: the plain getter passes False to GetFieldlong, and the
        ''' read-only overload below passes bolNegative through.
        ''' </summary>
        Public Property ImpAiutoSpet As Int64
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldlong(Me(dt750_408.ImpAiutoSpetColumn), Me.dt750_408.ImpAiutoSpetColumn.ColumnName,False)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.ImpAiutoSpetColumn), Value, Me.dt750_408.ImpAiutoSpetColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpAiutoSpet(ByVal bolNegative As Boolean) As Int64
            <System.Diagnostics.DebuggerStepThroughAttribute()> Get
				Return Me.GetFieldlong(Me(dt750_408.ImpAiutoSpetColumn), Me.dt750_408.ImpAiutoSpetColumn.ColumnName,bolNegative)
            End Get
        End Property
		
        Public Property CodAtt As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.CodAttColumn), Me.dt750_408.CodAttColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.CodAttColumn), Value, Me.dt750_408.CodAttColumn.ColumnName)
            End Set
        End Property
		
        Public Property Settore As Int16
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldShort(Me(dt750_408.SettoreColumn), Me.dt750_408.SettoreColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
                ' Accepts 0 to 5. For example, 6 gives "6", which is not in "0|1|2|3|4|5", so a
                ' message box is shown and the value is not stored.
                If Not CType("0|1|2|3|4|5", String).Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Settore della tabella 750_408", Value.ToString))
                Else
				    Me.SetField(Me(dt750_408.SettoreColumn), Value, Me.dt750_408.SettoreColumn.ColumnName)
                End If
            End Set
        End Property
		
        Public Property TipoSIEG As Int16
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldShort(Me(dt750_408.TipoSIEGColumn), Me.dt750_408.TipoSIEGColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
                ' Accepts 0 to 13. For example, 14 gives "14", which does not appear in the list
                ' text, so it is rejected with a message box.
                If Not CType("0|1|2|3|4|5|6|7|8|9|10|11|12|13", String).Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSIEG della tabella 750_408", Value.ToString))
                Else
				    Me.SetField(Me(dt750_408.TipoSIEGColumn), Value, Me.dt750_408.TipoSIEGColumn.ColumnName)
                End If
            End Set
        End Property
		
        Public Property TipoNorma As Int16
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldShort(Me(dt750_408.TipoNormaColumn), Me.dt750_408.TipoNormaColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
                ' The list skips 4: "0|1|2|3|5". A value of 4 is therefore rejected, while 5 is
                ' stored.
                If Not CType("0|1|2|3|5", String).Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoNorma della tabella 750_408", Value.ToString))
                Else
				    Me.SetField(Me(dt750_408.TipoNormaColumn), Value, Me.dt750_408.TipoNormaColumn.ColumnName)
                End If
            End Set
        End Property
		
        Public Property CodRegBase As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.CodRegBaseColumn), Me.dt750_408.CodRegBaseColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.CodRegBaseColumn), Value, Me.dt750_408.CodRegBaseColumn.ColumnName)
            End Set
        End Property
		
        Public Property Numero As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.NumeroColumn), Me.dt750_408.NumeroColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.NumeroColumn), Value, Me.dt750_408.NumeroColumn.ColumnName)
            End Set
        End Property
		
        Public Property Articolo As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.ArticoloColumn), Me.dt750_408.ArticoloColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.ArticoloColumn), Value, Me.dt750_408.ArticoloColumn.ColumnName)
            End Set
        End Property
		
        Public Property Comma_Num As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.Comma_NumColumn), Me.dt750_408.Comma_NumColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.Comma_NumColumn), Value, Me.dt750_408.Comma_NumColumn.ColumnName)
            End Set
        End Property
		
        Public Property Comma_Let As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.Comma_LetColumn), Me.dt750_408.Comma_LetColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.Comma_LetColumn), Value, Me.dt750_408.Comma_LetColumn.ColumnName)
            End Set
        End Property
		
        Public Property CodCar As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.CodCarColumn), Me.dt750_408.CodCarColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.CodCarColumn), Value, Me.dt750_408.CodCarColumn.ColumnName)
            End Set
        End Property
		
        Public Property Quadro As Int16
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldShort(Me(dt750_408.QuadroColumn), Me.dt750_408.QuadroColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
                ' Accepts 0 to 21. For example, 22 gives "22", which is not in the list, so it is
                ' rejected.
                If Not CType("0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21", String).Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Quadro della tabella 750_408", Value.ToString))
                Else
				    Me.SetField(Me(dt750_408.QuadroColumn), Value, Me.dt750_408.QuadroColumn.ColumnName)
                End If
            End Set
        End Property
		
        Public Property Anno As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.AnnoColumn), Me.dt750_408.AnnoColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.AnnoColumn), Value, Me.dt750_408.AnnoColumn.ColumnName)
            End Set
        End Property
		
        Public Property Estensione As Int16
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldShort(Me(dt750_408.EstensioneColumn), Me.dt750_408.EstensioneColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
                ' Accepts 0 to 31. For example, 32 gives "32", which does not occur in the list
                ' text, so it is rejected with a message box.
                If Not CType("0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21|22|23|24|25|26|27|28|29|30|31", String).Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Estensione della tabella 750_408", Value.ToString))
                Else
				    Me.SetField(Me(dt750_408.EstensioneColumn), Value, Me.dt750_408.EstensioneColumn.ColumnName)
                End If
            End Set
        End Property
		
        Public Property Comma_Est As Int16
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldShort(Me(dt750_408.Comma_EstColumn), Me.dt750_408.Comma_EstColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
                ' Same accepted range as Estensione, 0 to 31, with the same message-box rejection
                ' when a value is not found.
                If Not CType("0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21|22|23|24|25|26|27|28|29|30|31", String).Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Comma_Est della tabella 750_408", Value.ToString))
                Else
				    Me.SetField(Me(dt750_408.Comma_EstColumn), Value, Me.dt750_408.Comma_EstColumn.ColumnName)
                End If
            End Set
        End Property
		
        ''' <summary>
        ''' Seventh key column. Together with the six Chiave columns it must be unique within the
        ''' table, and FindByKey takes it as bridator last argument.
        ''' </summary>
        Public Property Sys_NumArc As String
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldString(Me(dt750_408.Sys_NumArcColumn), Me.dt750_408.Sys_NumArcColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.Sys_NumArcColumn), Value, Me.dt750_408.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
		
        ''' <summary>
        ''' Normally filled by the column's auto-increment when the row is created. The setter can
        ''' still overwrite it, since the column carries no uniqueness rule of its own.
        ''' </summary>
        Public Property Sys_Identity As Int32
            <System.Diagnostics.DebuggerStepThrough()> Get
				Return Me.GetFieldInt(Me(dt750_408.Sys_IdentityColumn), Me.dt750_408.Sys_IdentityColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
				Me.SetField(Me(dt750_408.Sys_IdentityColumn), Value, Me.dt750_408.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
		
		
        ''' <summary>
        ''' The column refuses null, so this must be assigned on each new row before it is added to
        ''' the table.
        ''' </summary>
        Public Property Sys_NumDic As Int32
            <System.Diagnostics.DebuggerStepThrough()> Get
                Return Me.GetFieldInt(Me(dt750_408.Sys_NumDicColumn), Me.dt750_408.Sys_NumDicColumn.ColumnName)
            End Get
            <System.Diagnostics.DebuggerStepThrough()> Set
                Me.SetField(Me(dt750_408.Sys_NumDicColumn), Value, Me.dt750_408.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The base clone produces a new ds750_408 with the table copied over. InitVars then re-reads
    ''' the table from the clone's Tables, so the clone's _750_408 property returns the table that
    ''' the clone actually holds.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Overrides Function Clone() As DataSet
        Dim ds As ds750_408 = CType(MyBase.Clone, ds750_408)
        ds.InitVars()
        Return ds
    End Function
End Class
