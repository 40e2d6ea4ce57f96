' Defines a typed ADO.NET DataSet with a single table named "750_346", the typed table class that
' defines its 36 columns, and a typed row class whose properties read and write each column
' through inherited helper methods. The DataSet builds its table in one of two ways: from scratch
' with InitClass, or on deserialization from an XML schema stored in SerializationInfo. Either
' way, InitVars must then rebind the cached table and column fields to the objects this instance
' actually holds. Each row caches its typed table when it is built, so every row property goes
' through the table's cached column fields. Seven key columns form a primary-key unique constraint
' that FindByKey relies on. Several Short setters store only numbers from a fixed list and show a
' message box for any other value.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports Bridator.Framework.Base.Serv_DefBase
Imports Microsoft.VisualBasic

''' <summary>
''' DebuggerStepThrough makes the debugger step over members of this class. Serializable, together
''' with the protected constructor taking SerializationInfo, lets runtime serialization rebuild
''' instances.
''' </summary>
<DebuggerStepThrough()> _
<Serializable()> _
Public Class ds750_346

  Inherits DataSetBase


  ''' <summary>
  ''' Cached reference to the single typed table. InitClass sets it on normal construction, InitVars
  ''' rebinds it after deserialization or cloning, and the _750_346 property returns it.
  ''' </summary>
  Private dt750_346 As _750_346DataTable


  ''' <summary>
  ''' Builds an empty DataSet whose table and columns come from InitClass; no schema is read on this
  ''' path.
  ''' </summary>
  Public Sub New()
    InitClass()
  End Sub


  ''' <summary>
  ''' Deserialization constructor. The schema must be applied before GetSerializationData runs, so
  ''' that the rows it reads find a table with matching columns already in place.
  ''' </summary>
  Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)

    ' Reads the schema text stored under the "XmlSchema" key. When it is present, the typed table
    ' is rebuilt from that schema instead of from InitClass.
    Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))
    If Not strSchema Is Nothing Then
      Dim dsTemp As DataSet = New DataSet
      ' The schema is parsed through an XmlTextReader over the string; a schema that cannot be
      ' parsed raises an exception and no instance is built.
      dsTemp.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
      ' The typed table's copy constructor takes only the table name and does not run InitClass,
      ' so the table added here starts with no columns; its columns arrive with the Merge below.
      If Not dsTemp.Tables("750_346") Is Nothing Then _
        Me.Tables.Add(New _750_346DataTable(dsTemp.Tables("750_346")))
      ' Name and constraint enforcement are copied from the schema before the merge, so this
      ' instance matches the one that was serialized.
      Me.DataSetName = dsTemp.DataSetName
      Me.EnforceConstraints = dsTemp.EnforceConstraints
      ' dsTemp holds only a schema and no rows, so the merge copies structure only.
      ' MissingSchemaAction.Add lets it add every schema column, with its constraints, to the
      ' empty typed table.
      Me.Merge(dsTemp, False, Global.System.Data.MissingSchemaAction.Add)
      ' This must run after Merge so the cached table and bridator column fields refer to objects
      ' that exist in this instance.
      InitVars()
    Else
      ' Without a schema, the table is built from the column definitions in InitClass.
      InitClass()
    End If

    ' Table contents follow the schema: GetSerializationData loads the serialized rows into the
    ' tables that now exist.
    GetSerializationData(info, context)

  End Sub


  ''' <summary>
  ''' Looks the table up by name and, when it is found, rebinds its column fields as well. If no
  ''' table named "750_346" exists, DirectCast of Nothing gives Nothing, the column step is skipped
  ''' and the _750_346 property then returns Nothing.
  ''' </summary>
  Friend Sub InitVars()
    dt750_346 = DirectCast(Me.Tables("750_346"), _750_346DataTable)
    If Not (dt750_346 Is Nothing) Then dt750_346.InitVars()
  End Sub


  ''' <summary>
  ''' Turning enforcement on means the table's unique key is checked each time a row is added or a
  ''' key value changes.
  ''' </summary>
  Private Sub InitClass()
    Me.DataSetName = "ds750_346"
    Me.EnforceConstraints = True

    ' The parameterless table constructor runs the table's own InitClass, so the table arrives
    ' with all of its columns and its key constraint.
    dt750_346 = New _750_346DataTable
    ' Adding the table makes it reachable by name and by type, which InitVars and GetTabellaByType
    ' depend on.
    Me.Tables.Add(dt750_346)
  End Sub


  ''' <summary>
  ''' Returning False tells the DataSet that its Tables collection needs no property-level
  ''' serialization; the table is rebuilt from InitClass or from the schema instead.
  ''' </summary>
  Protected Overrides Function ShouldSerializeTables() As Boolean
    Return False
  End Function


  ''' <summary>
  ''' Same as ShouldSerializeTables, for Relations; this DataSet defines no relations.
  ''' </summary>
  Protected Overrides Function ShouldSerializeRelations() As Boolean
    Return False
  End Function


  ''' <summary>
  ''' Scans the tables in collection order and returns the first whose runtime type is exactly
  ''' objtype. A subclass of objtype does not match, because the test compares Type objects with Is.
  ''' Returns Nothing when no table matches, including when objtype is Nothing.
  ''' </summary>
  Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase

    Dim dt As DataTable

    For Each dt In Me.Tables

      If dt.GetType() Is objtype Then

        ' Option Strict Off allows returning the DataTable as DataTableBase; the narrowing cast is
        ' made at run time.
        Return dt

      End If

    Next

    Return Nothing

  End Function


  ''' <summary>
  ''' Typed access to the cached table. It is Nothing only when InitVars found no table with that
  ''' name.
  ''' </summary>
  Public ReadOnly Property _750_346() As _750_346DataTable
    Get
      Return dt750_346
    End Get
  End Property


  ''' <summary>
  ''' MyBase.Clone copies the structure but not the rows. InitVars then binds the clone's cached
  ''' fields to the clone's own table, so they cannot point at a table belonging to another
  ''' instance.
  ''' </summary>
  Public Overrides Function Clone() As DataSet
    Dim cln As ds750_346 = CType(MyBase.Clone, ds750_346)
    cln.InitVars()
    Return cln
  End Function


  ''' <summary>
  ''' Typed table with 36 columns. Its column fields are set either by InitClass, when it creates
  ''' the columns, or by InitVars, when the columns already exist.
  ''' </summary>
  <DebuggerStepThrough()> _
  Public Class _750_346DataTable
    Inherits DataTableBase

    Implements System.Collections.IEnumerable

    ''' <summary>
    ''' One cached DataColumn per table column. The Column properties and every row property read
    ''' these fields, so each must point at a column of this table instance.
    ''' </summary>
    Private dcFLAG As DataColumn
    Private dcDatVar As DataColumn
    Private dcOraVar As DataColumn
    Private dcFlagEdit As DataColumn
    Private dcChiavePadreDic As DataColumn
    Private dcChiavePadreCustom As DataColumn
    Private dcChiaveFiglioCustom As DataColumn
    Private dcChiaveFiglioMov As DataColumn
    Private dcChiaveCustom As DataColumn
    Private dcChiaveMov As DataColumn
    Private dcQuadro As DataColumn
    Private dcAnno As DataColumn
    Private dcEstensione As DataColumn
    Private dcComma_Est As DataColumn
    Private dcDataIni As DataColumn
    Private dcDataFin As DataColumn
    Private dcCodReg As DataColumn
    Private dcCodCom As DataColumn
    Private dcTipologiaCosti As DataColumn
    Private dcCostiAgev As DataColumn
    Private dcIntAiuto As DataColumn
    Private dcImpAiutoSpet As DataColumn
    Private dcCodAtt As DataColumn
    Private dcSettore As DataColumn
    Private dcTipoSIEG As DataColumn
    Private dcTipoNorma As DataColumn
    Private dcCodRegBase As DataColumn
    Private dcNumero As DataColumn
    Private dcArticolo As DataColumn
    Private dcComma_Num As DataColumn
    Private dcComma_Let As DataColumn
    Private dcCodCar As DataColumn
    Private dcTipoAiuto As DataColumn
    Private dcSys_NumArc As DataColumn
    Private dcSys_Identity As DataColumn
    Private dcSys_NumDic As DataColumn

    ''' <summary>
    ''' Used by the DataSet's InitClass: creates the columns and the key first, then sets the
    ''' inherited settings. Both constructors assign the same five settings, so a change to one
    ''' belongs in the other as well.
    ''' </summary>
    Friend Sub New()
      ' The name must be "750_346", because the DataSet's InitVars and its deserialization
      ' constructor look the table up by that name.
      MyBase.New("750_346")
      InitClass()
      NomeDatabase = "BNSTUDIO-2024"
      YearForDbUnico = "2024"
      Schema = ""
      OrdineAggiornamento = 0
      ProgramNs = "obbedor"
    End Sub


    ''' <summary>
    ''' Used during deserialization. It takes only the name of the given table; the columns are not
    ''' copied here but come later through the DataSet's Merge, after which InitVars binds the
    ''' fields.
    ''' </summary>
    Friend Sub New(ByVal table As DataTable)
      MyBase.New(table.TableName)
      NomeDatabase = "BNSTUDIO-2024"
      YearForDbUnico = "2024"
      Schema = ""
      OrdineAggiornamento = 0
      ProgramNs = "obbedor"
    End Sub


    ''' <summary>
    ''' Columns looks each name up and returns Nothing when the name is missing. A missing column
    ''' leaves bridator field Nothing, and the matching row property then fails when used.
    ''' </summary>
    Friend Sub InitVars()

      dcFLAG = Me.Columns("FLAG")
      dcDatVar = Me.Columns("DatVar")
      dcOraVar = Me.Columns("OraVar")
      dcFlagEdit = Me.Columns("FlagEdit")
      dcChiavePadreDic = Me.Columns("ChiavePadreDic")
      dcChiavePadreCustom = Me.Columns("ChiavePadreCustom")
      dcChiaveFiglioCustom = Me.Columns("ChiaveFiglioCustom")
      dcChiaveFiglioMov = Me.Columns("ChiaveFiglioMov")
      dcChiaveCustom = Me.Columns("ChiaveCustom")
      dcChiaveMov = Me.Columns("ChiaveMov")
      dcQuadro = Me.Columns("Quadro")
      dcAnno = Me.Columns("Anno")
      dcEstensione = Me.Columns("Estensione")
      dcComma_Est = Me.Columns("Comma_Est")
      dcDataIni = Me.Columns("DataIni")
      dcDataFin = Me.Columns("DataFin")
      dcCodReg = Me.Columns("CodReg")
      dcCodCom = Me.Columns("CodCom")
      dcTipologiaCosti = Me.Columns("TipologiaCosti")
      dcCostiAgev = Me.Columns("CostiAgev")
      dcIntAiuto = Me.Columns("IntAiuto")
      dcImpAiutoSpet = Me.Columns("ImpAiutoSpet")
      dcCodAtt = Me.Columns("CodAtt")
      dcSettore = Me.Columns("Settore")
      dcTipoSIEG = Me.Columns("TipoSIEG")
      dcTipoNorma = Me.Columns("TipoNorma")
      dcCodRegBase = Me.Columns("CodRegBase")
      dcNumero = Me.Columns("Numero")
      dcArticolo = Me.Columns("Articolo")
      dcComma_Num = Me.Columns("Comma_Num")
      dcComma_Let = Me.Columns("Comma_Let")
      dcCodCar = Me.Columns("CodCar")
      dcTipoAiuto = Me.Columns("TipoAiuto")
      dcSys_NumArc = Me.Columns("Sys_NumArc")
      dcSys_Identity = Me.Columns("Sys_Identity")
      dcSys_NumDic = Me.Columns("Sys_NumDic")

    End Sub


    ''' <summary>
    ''' Creates the columns in a fixed order and adds each one to the table. String columns get a
    ''' MaxLength, so assigning a longer string raises an exception; for example CodReg holds at
    ''' most 2 characters, so "ABC" is refused.
    ''' </summary>
    Private Sub InitClass()

      dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcFLAG.MaxLength = 1
      Me.Columns.Add(dcFLAG)
      dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcDatVar.MaxLength = 6
      Me.Columns.Add(dcDatVar)
      dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcOraVar.MaxLength = 4
      Me.Columns.Add(dcOraVar)
      dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcFlagEdit.MaxLength = 1
      Me.Columns.Add(dcFlagEdit)
      dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcChiavePadreDic.MaxLength = 4
      ' The "PK" extended property only tags the column; it has no effect on ADO.NET constraints,
      ' which come from the UniqueConstraint at the end. Of the seven key columns, Sys_NumArc is
      ' the only one not tagged.
      dcChiavePadreDic.ExtendedProperties.Add("PK", True)
      Me.Columns.Add(dcChiavePadreDic)
      dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcChiavePadreCustom.MaxLength = 3
      dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
      Me.Columns.Add(dcChiavePadreCustom)
      dcChiaveFiglioCustom = New DataColumn("ChiaveFiglioCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcChiaveFiglioCustom.MaxLength = 3
      dcChiaveFiglioCustom.ExtendedProperties.Add("PK", True)
      Me.Columns.Add(dcChiaveFiglioCustom)
      dcChiaveFiglioMov = New DataColumn("ChiaveFiglioMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcChiaveFiglioMov.MaxLength = 4
      dcChiaveFiglioMov.ExtendedProperties.Add("PK", True)
      Me.Columns.Add(dcChiaveFiglioMov)
      dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcChiaveCustom.MaxLength = 3
      dcChiaveCustom.ExtendedProperties.Add("PK", True)
      Me.Columns.Add(dcChiaveCustom)
      dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcChiaveMov.MaxLength = 4
      dcChiaveMov.ExtendedProperties.Add("PK", True)
      Me.Columns.Add(dcChiaveMov)
      ' Quadro stores a Short; its row setter allows only 0 through 3.
      dcQuadro = New DataColumn("Quadro", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      Me.Columns.Add(dcQuadro)
      dcAnno = New DataColumn("Anno", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcAnno.MaxLength = 4
      Me.Columns.Add(dcAnno)
      ' Estensione, and Comma_Est just below, are Shorts whose row setters allow 0 through 31.
      dcEstensione = New DataColumn("Estensione", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      Me.Columns.Add(dcEstensione)
      dcComma_Est = New DataColumn("Comma_Est", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      Me.Columns.Add(dcComma_Est)
      dcDataIni = New DataColumn("DataIni", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcDataIni.MaxLength = 8
      Me.Columns.Add(dcDataIni)
      dcDataFin = New DataColumn("DataFin", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcDataFin.MaxLength = 8
      Me.Columns.Add(dcDataFin)
      dcCodReg = New DataColumn("CodReg", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcCodReg.MaxLength = 2
      Me.Columns.Add(dcCodReg)
      dcCodCom = New DataColumn("CodCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcCodCom.MaxLength = 4
      Me.Columns.Add(dcCodCom)
      dcTipologiaCosti = New DataColumn("TipologiaCosti", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      Me.Columns.Add(dcTipologiaCosti)
      ' CostiAgev and ImpAiutoSpet are Int64 and IntAiuto is Decimal; the row getters for these
      ' three take a negative flag.
      dcCostiAgev = New DataColumn("CostiAgev", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Me.Columns.Add(dcCostiAgev)
      dcIntAiuto = New DataColumn("IntAiuto", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
      Me.Columns.Add(dcIntAiuto)
      dcImpAiutoSpet = New DataColumn("ImpAiutoSpet", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      Me.Columns.Add(dcImpAiutoSpet)
      dcCodAtt = New DataColumn("CodAtt", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcCodAtt.MaxLength = 6
      Me.Columns.Add(dcCodAtt)
      ' Settore, TipoSIEG and TipoNorma are Shorts whose row setters each check a value list of
      ' their own.
      dcSettore = New DataColumn("Settore", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      Me.Columns.Add(dcSettore)
      dcTipoSIEG = New DataColumn("TipoSIEG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      Me.Columns.Add(dcTipoSIEG)
      dcTipoNorma = New DataColumn("TipoNorma", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      Me.Columns.Add(dcTipoNorma)
      dcCodRegBase = New DataColumn("CodRegBase", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcCodRegBase.MaxLength = 2
      Me.Columns.Add(dcCodRegBase)
      dcNumero = New DataColumn("Numero", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcNumero.MaxLength = 5
      Me.Columns.Add(dcNumero)
      dcArticolo = New DataColumn("Articolo", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcArticolo.MaxLength = 5
      Me.Columns.Add(dcArticolo)
      dcComma_Num = New DataColumn("Comma_Num", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcComma_Num.MaxLength = 5
      Me.Columns.Add(dcComma_Num)
      dcComma_Let = New DataColumn("Comma_Let", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcComma_Let.MaxLength = 5
      Me.Columns.Add(dcComma_Let)
      dcCodCar = New DataColumn("CodCar", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcCodCar.MaxLength = 20
      Me.Columns.Add(dcCodCar)
      dcTipoAiuto = New DataColumn("TipoAiuto", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      Me.Columns.Add(dcTipoAiuto)
      dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcSys_NumArc.MaxLength = 3
      Me.Columns.Add(dcSys_NumArc)
      ' The table fills Sys_Identity itself: the first row added gets 1, the next 2, and so on.
      ' The column cannot be null.
      dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      dcSys_Identity.AllowDBNull = False
      dcSys_Identity.AutoIncrement = True
      dcSys_Identity.AutoIncrementSeed = 1
      dcSys_Identity.AutoIncrementStep = 1
      Me.Columns.Add(dcSys_Identity)
      ' Sys_NumDic has no default and cannot be null, so it must be set on each row before
      ' Add_750_346Row; otherwise adding the row raises an exception.
      dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      dcSys_NumDic.AllowDBNull = False
      Me.Columns.Add(dcSys_NumDic)
      ' The True argument makes these seven columns the table's primary key, which FindByKey
      ' relies on and which also forbids null in them. A second row with the same seven values is
      ' refused, but two rows equal in all six Chiave columns are both allowed when their
      ' Sys_NumArc differs, say "001" and "002".
      Me.Constraints.Add(New UniqueConstraint("Uqc750_346", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveFiglioCustom, dcChiaveFiglioMov, dcChiaveCustom, dcChiaveMov, dcSys_NumArc}, True))

    End Sub


    ''' <summary>
    ''' The Column properties return the cached fields; any column that InitVars did not find gives
    ''' Nothing.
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


    Public ReadOnly Property ChiaveFiglioCustomColumn() As DataColumn
      Get
        Return dcChiaveFiglioCustom
      End Get
    End Property


    Public ReadOnly Property ChiaveFiglioMovColumn() As DataColumn
      Get
        Return dcChiaveFiglioMov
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


    Public ReadOnly Property CodRegColumn() As DataColumn
      Get
        Return dcCodReg
      End Get
    End Property


    Public ReadOnly Property CodComColumn() As DataColumn
      Get
        Return dcCodCom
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


    Public ReadOnly Property TipoNormaColumn() As DataColumn
      Get
        Return dcTipoNorma
      End Get
    End Property


    Public ReadOnly Property CodRegBaseColumn() As DataColumn
      Get
        Return dcCodRegBase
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


    Public ReadOnly Property TipoAiutoColumn() As DataColumn
      Get
        Return dcTipoAiuto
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
    ''' Counts every row in the collection, including rows marked deleted but not yet accepted.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
      Get
        Return Me.Rows.Count
      End Get
    End Property


    ''' <summary>
    ''' Casts the row at a zero-based index; an index outside 0 to Count-1 raises an exception. The
    ''' cast holds because NewRowFromBuilder creates rows of this type.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As _750_346Row
      Get
        Return DirectCast(Me.Rows(index), _750_346Row)
      End Get
    End Property


    ''' <summary>
    ''' Works like the DataSet's Clone: the copied table gets its column fields rebound to its own
    ''' columns.
    ''' </summary>
    Public Overrides Function Clone() As DataTable
      Dim cln As _750_346DataTable = CType(MyBase.Clone, _750_346DataTable)
      cln.InitVars()
      Return cln
    End Function


    ''' <summary>
    ''' The new row is detached from the table. Bridator values and key are not checked until
    ''' Add_750_346Row is called.
    ''' </summary>
    Public Function New_750_346Row() As _750_346Row
      Return DirectCast(Me.NewRow, _750_346Row)
    End Function


    ''' <summary>
    ''' Rows.Remove takes the row out at once, so no deleted row is left behind for change tracking.
    ''' A row that is not in this table raises an exception.
    ''' </summary>
    Public Sub Remove_750_346Row(ByVal row As _750_346Row)
      Me.Rows.Remove(row)
    End Sub


    ''' <summary>
    ''' Adding checks the column rules and the unique key. A duplicate key, a null in a key column
    ''' or a missing Sys_NumDic raises an exception, and the row is not added.
    ''' </summary>
    Public Sub Add_750_346Row(ByVal row As _750_346Row)
      Me.Rows.Add(row)
    End Sub


    ''' <summary>
    ''' Shadows the base GetEnumerator so that For Each over the table walks its rows. Items come
    ''' back as Object holding _750_346Row instances, and rows marked deleted are included.
    ''' </summary>
    Public Shadows Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
      Return Me.Rows.GetEnumerator()
    End Function


    ''' <summary>
    ''' Makes NewRow return a _750_346Row, which New_750_346Row and Item both cast to.
    ''' </summary>
    Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
      Return New _750_346Row(builder)
    End Function


    ''' <summary>
    ''' Reports the row class to the base table, matching what NewRowFromBuilder creates.
    ''' </summary>
    Protected Overrides Function GetRowType() As System.Type
      Return GetType(_750_346Row)
    End Function


    ''' <summary>
    ''' The values go to Rows.Find in the same order as the key columns in InitClass, so the
    ''' arguments must follow that order. Returns Nothing when no row matches all seven values.
    ''' </summary>
    Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveFiglioCustom As String, ByVal ChiaveFiglioMov As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc As String) As _750_346Row
      Return DirectCast(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveFiglioCustom, ChiaveFiglioMov, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_346Row)
    End Function

  End Class


  ''' <summary>
  ''' Typed row. Each property reads or writes one column through inherited helpers, passing the
  ''' current cell value Me(column) and the column name.
  ''' </summary>
  <DebuggerStepThrough()> _
  Public Class _750_346Row
    Inherits DataRowBase

    Private dt750_346 As _750_346DataTable

    ''' <summary>
    ''' The row caches bridator typed table once, at creation. Every property reads bridator column from
    ''' this cached table.
    ''' </summary>
    Friend Sub New(ByVal rb As DataRowBuilder)
      MyBase.New(rb)
      ' The builder has already linked the row to its table, so for rows created by a
      ' _750_346DataTable this cast succeeds.
      dt750_346 = DirectCast(Me.Table, _750_346DataTable)
    End Sub


    ''' <summary>
    ''' Plain string properties hand the value to SetField without any check of their own; the
    ''' length limit is left to the column.
    ''' </summary>
    Public Property FLAG() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.FLAGColumn), dt750_346.FLAGColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.FLAGColumn), Value, dt750_346.FLAGColumn.ColumnName)
      End Set
    End Property


    Public Property DatVar() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.DatVarColumn), dt750_346.DatVarColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.DatVarColumn), Value, dt750_346.DatVarColumn.ColumnName)
      End Set
    End Property


    Public Property OraVar() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.OraVarColumn), dt750_346.OraVarColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.OraVarColumn), Value, dt750_346.OraVarColumn.ColumnName)
      End Set
    End Property


    Public Property FlagEdit() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.FlagEditColumn), dt750_346.FlagEditColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.FlagEditColumn), Value, dt750_346.FlagEditColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' Key column: changing it on a row already in the table is checked against the unique key
    ''' immediately, and a duplicate raises an exception.
    ''' </summary>
    Public Property ChiavePadreDic() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.ChiavePadreDicColumn), dt750_346.ChiavePadreDicColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.ChiavePadreDicColumn), Value, dt750_346.ChiavePadreDicColumn.ColumnName)
      End Set
    End Property


    Public Property ChiavePadreCustom() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.ChiavePadreCustomColumn), dt750_346.ChiavePadreCustomColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.ChiavePadreCustomColumn), Value, dt750_346.ChiavePadreCustomColumn.ColumnName)
      End Set
    End Property


    Public Property ChiaveFiglioCustom() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.ChiaveFiglioCustomColumn), dt750_346.ChiaveFiglioCustomColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.ChiaveFiglioCustomColumn), Value, dt750_346.ChiaveFiglioCustomColumn.ColumnName)
      End Set
    End Property


    Public Property ChiaveFiglioMov() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.ChiaveFiglioMovColumn), dt750_346.ChiaveFiglioMovColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.ChiaveFiglioMovColumn), Value, dt750_346.ChiaveFiglioMovColumn.ColumnName)
      End Set
    End Property


    Public Property ChiaveCustom() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.ChiaveCustomColumn), dt750_346.ChiaveCustomColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.ChiaveCustomColumn), Value, dt750_346.ChiaveCustomColumn.ColumnName)
      End Set
    End Property


    Public Property ChiaveMov() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.ChiaveMovColumn), dt750_346.ChiaveMovColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.ChiaveMovColumn), Value, dt750_346.ChiaveMovColumn.ColumnName)
      End Set
    End Property


    Public Property Quadro() As Short
      Get
        Dim _Short As Short
        ' Short getters read through GetFieldShort. The list check applies only to writes, so a
        ' value loaded by a merge or by deserialization is returned whatever it is.
        _Short = Me.GetFieldShort(Me(dt750_346.QuadroColumn), dt750_346.QuadroColumn.ColumnName)
        Return _Short
      End Get
      Set(ByVal Value As Short)
        ' The test is a text search: the value passes when bridator decimal text occurs in this
        ' pipe-separated list of 0 to 3. For example 2 is stored, while 4 shows the message and
        ' is not stored.
        If Not "0|1|2|3".Contains(Value.ToString) Then

          ' A rejected value only shows a modal message box. No exception is raised, so the caller
          ' is not told of the refusal, and the row keeps its previous value.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Quadro della tabella 750_346", Value.ToString))

        Else

          Me.SetField(Me(dt750_346.QuadroColumn), Value, dt750_346.QuadroColumn.ColumnName)

        End If
      End Set
    End Property


    Public Property Anno() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.AnnoColumn), dt750_346.AnnoColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.AnnoColumn), Value, dt750_346.AnnoColumn.ColumnName)
      End Set
    End Property


    Public Property Estensione() As Short
      Get
        Dim _Short As Short
        _Short = Me.GetFieldShort(Me(dt750_346.EstensioneColumn), dt750_346.EstensioneColumn.ColumnName)
        Return _Short
      End Get
      Set(ByVal Value As Short)
        ' Same text test as Quadro. The list holds only digits and separators, so a value passes
        ' exactly when it is one of 0 through 31: 12 is stored, while 32 and -1 only show the
        ' message.
        If Not "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21|22|23|24|25|26|27|28|29|30|31".Contains(Value.ToString) Then

          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Estensione della tabella 750_346", Value.ToString))

        Else

          Me.SetField(Me(dt750_346.EstensioneColumn), Value, dt750_346.EstensioneColumn.ColumnName)

        End If
      End Set
    End Property


    Public Property Comma_Est() As Short
      Get
        Dim _Short As Short
        _Short = Me.GetFieldShort(Me(dt750_346.Comma_EstColumn), dt750_346.Comma_EstColumn.ColumnName)
        Return _Short
      End Get
      Set(ByVal Value As Short)
        ' Uses the same 0 to 31 list as Estensione.
        If Not "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21|22|23|24|25|26|27|28|29|30|31".Contains(Value.ToString) Then

          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Comma_Est della tabella 750_346", Value.ToString))

        Else

          Me.SetField(Me(dt750_346.Comma_EstColumn), Value, dt750_346.Comma_EstColumn.ColumnName)

        End If
      End Set
    End Property


    Public Property DataIni() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.DataIniColumn), dt750_346.DataIniColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.DataIniColumn), Value, dt750_346.DataIniColumn.ColumnName)
      End Set
    End Property


    Public Property DataFin() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.DataFinColumn), dt750_346.DataFinColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.DataFinColumn), Value, dt750_346.DataFinColumn.ColumnName)
      End Set
    End Property


    Public Property CodReg() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.CodRegColumn), dt750_346.CodRegColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.CodRegColumn), Value, dt750_346.CodRegColumn.ColumnName)
      End Set
    End Property


    Public Property CodCom() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.CodComColumn), dt750_346.CodComColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.CodComColumn), Value, dt750_346.CodComColumn.ColumnName)
      End Set
    End Property


    Public Property TipologiaCosti() As Short
      Get
        Dim _Short As Short
        _Short = Me.GetFieldShort(Me(dt750_346.TipologiaCostiColumn), dt750_346.TipologiaCostiColumn.ColumnName)
        Return _Short
      End Get
      Set(ByVal Value As Short)
        ' The list skips 21 through 30: 20 and 31 are stored, while 25 shows the message and
        ' leaves the previous value in place.
        If Not "0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|31".Contains(Value.ToString) Then

          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipologiaCosti della tabella 750_346", Value.ToString))

        Else

          Me.SetField(Me(dt750_346.TipologiaCostiColumn), Value, dt750_346.TipologiaCostiColumn.ColumnName)

        End If
      End Set
    End Property


    ''' <summary>
    ''' The parameterless CostiAgev passes False as the negative flag to GetFieldlong; the overload
    ''' below lets the caller choose the flag. Both read the same column.
    ''' </summary>
    Public Property CostiAgev() As Long
      Get
        Dim _blnNegative As Boolean = False
        Dim _lValue As Long
        _lValue = Me.GetFieldlong(Me(dt750_346.CostiAgevColumn), dt750_346.CostiAgevColumn.ColumnName, _blnNegative)
        Return _lValue
      End Get
      Set(ByVal Value As Long)
        Me.SetField(Me(dt750_346.CostiAgevColumn), Value, dt750_346.CostiAgevColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that forwards bolNegative unchanged; Visual Basic tells it apart from the
    ''' read-write property by its parameter.
    ''' </summary>
    Public ReadOnly Property CostiAgev(ByVal bolNegative As Boolean) As Long
      Get
        Dim _lValue As Long
        _lValue = Me.GetFieldlong(Me(dt750_346.CostiAgevColumn), dt750_346.CostiAgevColumn.ColumnName, bolNegative)
        Return _lValue
      End Get
    End Property


    ''' <summary>
    ''' IntAiuto follows the same two-form pattern as CostiAgev, using GetFieldDec and a Decimal
    ''' value.
    ''' </summary>
    Public Property IntAiuto() As Decimal
      Get
        Dim _blnNegative As Boolean = False
        Dim _dValue As Decimal
        _dValue = Me.GetFieldDec(Me(dt750_346.IntAiutoColumn), dt750_346.IntAiutoColumn.ColumnName, _blnNegative)
        Return _dValue
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(dt750_346.IntAiutoColumn), Value, dt750_346.IntAiutoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property IntAiuto(ByVal bolNegative As Boolean) As Decimal
      Get
        Dim _dValue As Decimal
        _dValue = Me.GetFieldDec(Me(dt750_346.IntAiutoColumn), dt750_346.IntAiutoColumn.ColumnName, bolNegative)
        Return _dValue
      End Get
    End Property


    ''' <summary>
    ''' ImpAiutoSpet repeats the two-form pattern of CostiAgev for its own Int64 column.
    ''' </summary>
    Public Property ImpAiutoSpet() As Long
      Get
        Dim _blnNegative As Boolean = False
        Dim _lValue As Long
        _lValue = Me.GetFieldlong(Me(dt750_346.ImpAiutoSpetColumn), dt750_346.ImpAiutoSpetColumn.ColumnName, _blnNegative)
        Return _lValue
      End Get
      Set(ByVal Value As Long)
        Me.SetField(Me(dt750_346.ImpAiutoSpetColumn), Value, dt750_346.ImpAiutoSpetColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property ImpAiutoSpet(ByVal bolNegative As Boolean) As Long
      Get
        Dim _lValue As Long
        _lValue = Me.GetFieldlong(Me(dt750_346.ImpAiutoSpetColumn), dt750_346.ImpAiutoSpetColumn.ColumnName, bolNegative)
        Return _lValue
      End Get
    End Property


    Public Property CodAtt() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.CodAttColumn), dt750_346.CodAttColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.CodAttColumn), Value, dt750_346.CodAttColumn.ColumnName)
      End Set
    End Property


    Public Property Settore() As Short
      Get
        Dim _Short As Short
        _Short = Me.GetFieldShort(Me(dt750_346.SettoreColumn), dt750_346.SettoreColumn.ColumnName)
        Return _Short
      End Get
      Set(ByVal Value As Short)
        ' Settore accepts 0 through 5; 6 shows the message and is not stored.
        If Not "0|1|2|3|4|5".Contains(Value.ToString) Then

          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Settore della tabella 750_346", Value.ToString))

        Else

          Me.SetField(Me(dt750_346.SettoreColumn), Value, dt750_346.SettoreColumn.ColumnName)

        End If
      End Set
    End Property


    Public Property TipoSIEG() As Short
      Get
        Dim _Short As Short
        _Short = Me.GetFieldShort(Me(dt750_346.TipoSIEGColumn), dt750_346.TipoSIEGColumn.ColumnName)
        Return _Short
      End Get
      Set(ByVal Value As Short)
        ' TipoSIEG accepts 0 through 13; 14 is refused.
        If Not "0|1|2|3|4|5|6|7|8|9|10|11|12|13".Contains(Value.ToString) Then

          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSIEG della tabella 750_346", Value.ToString))

        Else

          Me.SetField(Me(dt750_346.TipoSIEGColumn), Value, dt750_346.TipoSIEGColumn.ColumnName)

        End If
      End Set
    End Property


    Public Property TipoNorma() As Short
      Get
        Dim _Short As Short
        _Short = Me.GetFieldShort(Me(dt750_346.TipoNormaColumn), dt750_346.TipoNormaColumn.ColumnName)
        Return _Short
      End Get
      Set(ByVal Value As Short)
        ' TipoNorma accepts 0 through 5, the same list as Settore.
        If Not "0|1|2|3|4|5".Contains(Value.ToString) Then

          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoNorma della tabella 750_346", Value.ToString))

        Else

          Me.SetField(Me(dt750_346.TipoNormaColumn), Value, dt750_346.TipoNormaColumn.ColumnName)

        End If
      End Set
    End Property


    Public Property CodRegBase() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.CodRegBaseColumn), dt750_346.CodRegBaseColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.CodRegBaseColumn), Value, dt750_346.CodRegBaseColumn.ColumnName)
      End Set
    End Property


    Public Property Numero() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.NumeroColumn), dt750_346.NumeroColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.NumeroColumn), Value, dt750_346.NumeroColumn.ColumnName)
      End Set
    End Property


    Public Property Articolo() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.ArticoloColumn), dt750_346.ArticoloColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.ArticoloColumn), Value, dt750_346.ArticoloColumn.ColumnName)
      End Set
    End Property


    Public Property Comma_Num() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.Comma_NumColumn), dt750_346.Comma_NumColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.Comma_NumColumn), Value, dt750_346.Comma_NumColumn.ColumnName)
      End Set
    End Property


    Public Property Comma_Let() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.Comma_LetColumn), dt750_346.Comma_LetColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.Comma_LetColumn), Value, dt750_346.Comma_LetColumn.ColumnName)
      End Set
    End Property


    Public Property CodCar() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.CodCarColumn), dt750_346.CodCarColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.CodCarColumn), Value, dt750_346.CodCarColumn.ColumnName)
      End Set
    End Property


    Public Property TipoAiuto() As Short
      Get
        Dim _Short As Short
        _Short = Me.GetFieldShort(Me(dt750_346.TipoAiutoColumn), dt750_346.TipoAiutoColumn.ColumnName)
        Return _Short
      End Get
      Set(ByVal Value As Short)
        ' TipoAiuto accepts 0 through 6; 7 is refused.
        If Not "0|1|2|3|4|5|6".Contains(Value.ToString) Then

          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoAiuto della tabella 750_346", Value.ToString))

        Else

          Me.SetField(Me(dt750_346.TipoAiutoColumn), Value, dt750_346.TipoAiutoColumn.ColumnName)

        End If
      End Set
    End Property


    ''' <summary>
    ''' Sys_NumArc is the seventh key column, so setting it on an attached row is checked against
    ''' the unique key in the same way as the Chiave columns.
    ''' </summary>
    Public Property Sys_NumArc() As String
      Get
        Dim _str As String
        _str = Me.GetFieldString(Me(dt750_346.Sys_NumArcColumn), dt750_346.Sys_NumArcColumn.ColumnName)
        Return _str
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_346.Sys_NumArcColumn), Value, dt750_346.Sys_NumArcColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' The table assigns this value automatically on new rows, and setting it overwrites that
    ''' value. The column is not part of the unique key, so equal values in two rows are not
    ''' refused.
    ''' </summary>
    Public Property Sys_Identity() As Integer
      Get
        Dim _int As Integer
        _int = Me.GetFieldInt(Me(dt750_346.Sys_IdentityColumn), dt750_346.Sys_IdentityColumn.ColumnName)
        Return _int
      End Get
      Set(ByVal Value As Integer)
        Me.SetField(Me(dt750_346.Sys_IdentityColumn), Value, dt750_346.Sys_IdentityColumn.ColumnName)
      End Set
    End Property


    ''' <summary>
    ''' Must be set before the row is added, because the column allows no null and has no default.
    ''' </summary>
    Public Property Sys_NumDic() As Integer
      Get
        Dim _int As Integer
        _int = Me.GetFieldInt(Me(dt750_346.Sys_NumDicColumn), dt750_346.Sys_NumDicColumn.ColumnName)
        Return _int
      End Get
      Set(ByVal Value As Integer)
        Me.SetField(Me(dt750_346.Sys_NumDicColumn), Value, dt750_346.Sys_NumDicColumn.ColumnName)
      End Set
    End Property

  End Class


End Class
