' Defines a serializable typed data set holding one table, 750_045, along with its typed table and
' typed row classes. The data set builds the table on construction, or from an XML schema carried
' in serialization data. After deserialization and Clone it rebinds its cached table field through
' InitVars. The table class creates the columns, their length limits and a five-column primary
' key, and exposes each column through a property. The row class reads and writes every cell
' through base-class helpers, and every Int16 setter except ProStato accepts only values from a
' fixed list.
Imports System

Imports System.Xml

Imports System.Runtime.Serialization

Imports System.ComponentModel

Imports Bridator.Framework.Base.Serv_DefBase
''' <summary>
''' Typed data set with a single table. Any step that replaces the table set must be followed by
''' InitVars, or the _750_045 property keeps returning a table the set no longer holds.
''' DebuggerStepThrough makes the debugger step over this code rather than into it.
''' </summary>
<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> Public Class ds750_045
    Inherits DataSetBase
    ''' <summary>
    ''' Cached reference to the table in Tables. InitClass sets it for a new instance and InitVars
    ''' resets it after the table set changes. It is Nothing when a deserialized schema had no table
    ''' named 750_045.
    ''' </summary>
    Private dt750_045 As _750_045DataTable
#Region " Costruttori "
    ''' <summary>
    ''' A new instance always holds one empty 750_045 table with all its columns and the primary key
    ''' already in place, because InitClass runs here.
    ''' </summary>
    Public Sub New()
        Call InitClass()
    End Sub
    ''' <summary>
    ''' Deserialization constructor. When an XML schema travelled with the data, the table and bridator
    ''' columns are rebuilt from that schema. Otherwise the fixed layout from InitClass is used.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)

        ' SerializationInfo.GetValue throws SerializationException if no entry named XmlSchema
        ' exists at all. A present entry holding Nothing takes the fixed-layout branch below.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not strSchema Is Nothing Then
            Dim ds As DataSet = New DataSet
            ' The schema goes into a scratch data set first. Bridator name, constraint setting and
            ' tables can then be copied across before any rows arrive.
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            ' Only a table named exactly 750_045 gets the typed class. The table constructor used
            ' here copies just the name, not the columns, so the new table has no columns until
            ' the Merge below adds them.
            If Not (ds.Tables("750_045") Is Nothing) Then
                Me.Tables.Add(New _750_045DataTable(ds.Tables("750_045")))
            End If

            ' Name and constraint setting are taken from the schema, so they follow what was
            ' serialized rather than the fixed values InitClass would set.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The scratch data set holds schema only, with no rows, so this Merge transfers
            ' structure. With MissingSchemaAction.Add, every column of 750_045 and any other table
            ' in the schema that this set lacks is added here.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars must follow Merge. Before the merge the typed table has no columns, so
            ' binding earlier would leave every column field Nothing, and every row accessor would
            ' then fail.
            Me.InitVars()
        Else
            ' No schema came with the data, so the same fixed layout as the default constructor is
            ' built.
            Me.InitClass()
        End If
        ' Reads the serialized row data into the structure just built. The tables and columns must
        ' exist first, because the data is loaded into them.
        Me.GetSerializationData(info, context)

    End Sub
    ''' <summary>
    ''' Rebinds the cached table and bridator column fields after the table set has been replaced, as
    ''' happens after deserialization and Clone. When "750_045" is absent the field stays Nothing
    ''' and the table step is skipped.
    ''' </summary>
    Friend Sub InitVars()
        ' CType gives Nothing when no table has that name. If a table of that name exists but is
        ' not the typed class, the cast throws InvalidCastException.
        Me.dt750_045 = CType(Me.Tables("750_045"), _750_045DataTable)
        If Not (Me.dt750_045 Is Nothing) Then
            ' The typed table rebinds its own column fields, because a table built from a schema,
            ' or cloned, has columns that its InitClass never assigned to those fields.
            Me.dt750_045.InitVars()
        End If
    End Sub
    ''' <summary>
    ''' Fixed layout used for new instances and for deserialization without a schema. The
    ''' parameterless table constructor runs the table's InitClass, so columns and key exist before
    ''' the table is added to Tables.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_045"
        ' With EnforceConstraints True, the unique key is checked at each row add and each key
        ' change, so a duplicate five-part key throws ConstraintException at once instead of
        ' later.
        Me.EnforceConstraints = True
        Me.dt750_045 = New _750_045DataTable
        Me.Tables.Add(Me.dt750_045)
    End Sub
#End Region
    ''' <summary>
    ''' Returning False tells code that follows the ShouldSerialize naming pattern, such as
    ''' designers persisting property values, not to write out Tables. The structure comes from
    ''' InitClass or from the serialized schema instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Same rule for Relations. This class itself adds no relations.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Walks Tables and returns the first table whose runtime type equals objtype exactly, so a
    ''' subclass of objtype does not match. For example, passing GetType(DataTableBase) does not
    ''' return the typed 750_045 table, though that table derives from it. When nothing matches, the
    ''' loop ends and Nothing is returned.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        For Each dt As DataTable In Me.Tables

            If Object.Equals(dt.GetType, objtype) Then
                ' If objtype names a type that does not derive from DataTableBase and a table of
                ' that type is present, this cast throws InvalidCastException instead of returning
                ' Nothing.
                Return CType(dt, DataTableBase)
            End If
        Next
        Return Nothing

    End Function
    ''' <summary>
    ''' Returns the cached field without any lookup. On the schema path it can be Nothing, so
    ''' callers there must check it before use.
    ''' </summary>
    Public ReadOnly Property _750_045() As _750_045DataTable
        Get
            Return Me.dt750_045
        End Get
    End Property
    ''' <summary>
    ''' The base Clone copies structure without rows into a new instance of this class. InitVars
    ''' then re-reads the table by name, so the copy's cached field points at a table that the copy
    ''' itself holds.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim dsCopia As ds750_045
        dsCopia = CType(MyBase.Clone(), ds750_045)
        dsCopia.InitVars()
        Return dsCopia

    End Function
    ''' <summary>
    ''' Typed table for one row per expense entry. Every coded Int16 column except ProStato is
    ''' restricted by bridator row setter, not by the column.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class _750_045DataTable
        Inherits DataTableBase
        Implements IEnumerable
#Region " Dichiarazione colonne "
        ''' <summary>
        ''' Each dc field caches one column of this table. InitClass assigns them for a table built
        ''' from scratch, and InitVars assigns them for a table built from a schema or cloned. The
        ''' Column properties and every row accessor read these fields.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcCodFis As DataColumn
        Private dcSpeRec As DataColumn
        Private dcSpeMobili As DataColumn
        Private dcTipo As DataColumn
        Private dcSpeSisma As DataColumn
        Private dcBonusVerde As DataColumn
        Private dcSpeInfraRicVeicElett As DataColumn
        Private dcSpeRicVeicElett110 As DataColumn
        Private dcSpeRicVeicElett70 As DataColumn
        Private dcSpeElimBarrArch As DataColumn
        Private dcPeriodo As DataColumn
        Private dcMaggSisma As DataColumn
        Private dcFlag110 As DataColumn
        Private dcCodice As DataColumn
        Private dcIdImmobile As DataColumn
        Private dcCondominio As DataColumn
        Private dcCodCom As DataColumn
        Private dcFlagLoc As DataColumn
        Private dcComune As DataColumn
        Private dcTerUrb As DataColumn
        Private dcUrbCom As DataColumn
        Private dcFoglio As DataColumn
        Private dcPartC1 As DataColumn
        Private dcPartC2 As DataColumn
        Private dcSubAlt As DataColumn
        Private dcAltri_Condominio As DataColumn
        Private dcConData As DataColumn
        Private dcConSerie As DataColumn
        Private dcConNum As DataColumn
        Private dcConSottoNum As DataColumn
        Private dcConCodComUffReg As DataColumn
        Private dcConDesUff As DataColumn
        Private dcAccCodId As DataColumn
        Private dcAccData As DataColumn
        Private dcAccNum As DataColumn
        Private dcAccCodPro As DataColumn
        Private dcAccDesPro As DataColumn
        Private dcProvenienza As DataColumn
        Private dcProCodFis As DataColumn
        Private dcProStato As DataColumn
        Private dcPeriodoVerde As DataColumn
        ''' <summary>
        ''' Sys_NumArc and Sys_Identity are both part of the primary key, while Sys_NumDic is
        ''' outside the key but does not allow DBNull.
        ''' </summary>
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn
#End Region
#Region " Costruttori "
        ''' <summary>
        ''' Constructor for a table built from scratch. The table is named 750_045, InitClass adds
        ''' the columns and the key, and then the base properties NomeDatabase, YearForDbUnico,
        ''' Schema, OrdineAggiornamento and ProgramNs are set.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_045")
            Call InitClass()
            ' These base property values are repeated in the other constructor. A change here must
            ' be copied there, or tables created on the two paths will carry different settings.
            MyBase.NomeDatabase = "TELROTRO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub
        ''' <summary>
        ''' Constructor for the deserialization path. Only the source table's name is used and no
        ''' columns are created here, so the table stays without columns until the data set's Merge
        ''' adds them. Its column fields stay Nothing until InitVars runs.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)

            MyBase.NomeDatabase = "TELROTRO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub
        ''' <summary>
        ''' Binds every column field by name. A name missing from Columns leaves bridator field Nothing,
        ''' and the matching accessor then returns Nothing.
        ''' </summary>
        Friend Sub InitVars()
            ' The Columns indexer by name falls back to a case-insensitive match when no exact
            ' match exists. A schema whose column names differ in more than case leaves the
            ' matching field Nothing.
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcCodFis = MyBase.Columns("CodFis")
            Me.dcSpeRec = MyBase.Columns("SpeRec")
            Me.dcSpeMobili = MyBase.Columns("SpeMobili")
            Me.dcTipo = MyBase.Columns("Tipo")
            Me.dcSpeSisma = MyBase.Columns("SpeSisma")
            Me.dcBonusVerde = MyBase.Columns("BonusVerde")
            Me.dcSpeInfraRicVeicElett = MyBase.Columns("SpeInfraRicVeicElett")
            Me.dcSpeRicVeicElett110 = MyBase.Columns("SpeRicVeicElett110")
            Me.dcSpeRicVeicElett70 = MyBase.Columns("SpeRicVeicElett70")
            Me.dcSpeElimBarrArch = MyBase.Columns("SpeElimBarrArch")
            Me.dcPeriodo = MyBase.Columns("Periodo")
            Me.dcMaggSisma = MyBase.Columns("MaggSisma")
            Me.dcFlag110 = MyBase.Columns("Flag110")
            Me.dcCodice = MyBase.Columns("Codice")
            Me.dcIdImmobile = MyBase.Columns("IdImmobile")
            Me.dcCondominio = MyBase.Columns("Condominio")
            Me.dcCodCom = MyBase.Columns("CodCom")
            Me.dcFlagLoc = MyBase.Columns("FlagLoc")
            Me.dcComune = MyBase.Columns("Comune")
            Me.dcTerUrb = MyBase.Columns("TerUrb")
            Me.dcUrbCom = MyBase.Columns("UrbCom")
            Me.dcFoglio = MyBase.Columns("Foglio")
            Me.dcPartC1 = MyBase.Columns("PartC1")
            Me.dcPartC2 = MyBase.Columns("PartC2")
            Me.dcSubAlt = MyBase.Columns("SubAlt")
            Me.dcAltri_Condominio = MyBase.Columns("Altri_Condominio")
            Me.dcConData = MyBase.Columns("ConData")
            Me.dcConSerie = MyBase.Columns("ConSerie")
            Me.dcConNum = MyBase.Columns("ConNum")
            Me.dcConSottoNum = MyBase.Columns("ConSottoNum")
            Me.dcConCodComUffReg = MyBase.Columns("ConCodComUffReg")
            Me.dcConDesUff = MyBase.Columns("ConDesUff")
            Me.dcAccCodId = MyBase.Columns("AccCodId")
            Me.dcAccData = MyBase.Columns("AccData")
            Me.dcAccNum = MyBase.Columns("AccNum")
            Me.dcAccCodPro = MyBase.Columns("AccCodPro")
            Me.dcAccDesPro = MyBase.Columns("AccDesPro")
            Me.dcProvenienza = MyBase.Columns("Provenienza")
            Me.dcProCodFis = MyBase.Columns("ProCodFis")
            Me.dcProStato = MyBase.Columns("ProStato")
            Me.dcPeriodoVerde = MyBase.Columns("PeriodoVerde")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        Private Sub InitClass()
            ' Columns are added in statement order, so ordinals follow this method: FLAG is
            ' ordinal 0 and Sys_NumDic is the last. Any code that reads cells by ordinal depends
            ' on this order staying fixed.
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength applies only to String columns. Storing a longer string in the column
            ' throws ArgumentException; for example, seven characters in DatVar exceed its limit
            ' of 6.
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
            ' The PK extended property marks only the three Chiave columns. It is metadata that
            ' other code can read and enforces nothing by itself; the real key is the five-column
            ' constraint at the end of this method.
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadreDic)
            Me.dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcCodFis = New DataColumn("CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFis.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFis)
            ' SpeRec, the other Spe columns, BonusVerde and IdImmobile are Int64 with no default
            ' value, so a new row holds DBNull in them until each one is set.
            Me.dcSpeRec = New DataColumn("SpeRec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSpeRec)
            Me.dcSpeMobili = New DataColumn("SpeMobili", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSpeMobili)
            ' The Int16 columns carry no list of allowed values at the column level. A value
            ' written through the row indexer, by Merge or by deserialization therefore bypasses
            ' the checks in the row setters.
            Me.dcTipo = New DataColumn("Tipo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipo)
            Me.dcSpeSisma = New DataColumn("SpeSisma", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSpeSisma)
            Me.dcBonusVerde = New DataColumn("BonusVerde", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcBonusVerde)
            Me.dcSpeInfraRicVeicElett = New DataColumn("SpeInfraRicVeicElett", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSpeInfraRicVeicElett)
            Me.dcSpeRicVeicElett110 = New DataColumn("SpeRicVeicElett110", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSpeRicVeicElett110)
            Me.dcSpeRicVeicElett70 = New DataColumn("SpeRicVeicElett70", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSpeRicVeicElett70)
            Me.dcSpeElimBarrArch = New DataColumn("SpeElimBarrArch", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSpeElimBarrArch)
            Me.dcPeriodo = New DataColumn("Periodo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcPeriodo)
            Me.dcMaggSisma = New DataColumn("MaggSisma", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcMaggSisma.MaxLength = 1
            MyBase.Columns.Add(Me.dcMaggSisma)
            Me.dcFlag110 = New DataColumn("Flag110", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFlag110)
            Me.dcCodice = New DataColumn("Codice", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCodice)
            Me.dcIdImmobile = New DataColumn("IdImmobile", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIdImmobile)
            Me.dcCondominio = New DataColumn("Condominio", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCondominio.MaxLength = 1
            MyBase.Columns.Add(Me.dcCondominio)
            Me.dcCodCom = New DataColumn("CodCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodCom.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodCom)
            Me.dcFlagLoc = New DataColumn("FlagLoc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagLoc.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagLoc)
            Me.dcComune = New DataColumn("Comune", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcComune.MaxLength = 35
            MyBase.Columns.Add(Me.dcComune)
            Me.dcTerUrb = New DataColumn("TerUrb", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTerUrb)
            Me.dcUrbCom = New DataColumn("UrbCom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcUrbCom.MaxLength = 3
            MyBase.Columns.Add(Me.dcUrbCom)
            Me.dcFoglio = New DataColumn("Foglio", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFoglio.MaxLength = 5
            MyBase.Columns.Add(Me.dcFoglio)
            Me.dcPartC1 = New DataColumn("PartC1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPartC1.MaxLength = 5
            MyBase.Columns.Add(Me.dcPartC1)
            Me.dcPartC2 = New DataColumn("PartC2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcPartC2.MaxLength = 4
            MyBase.Columns.Add(Me.dcPartC2)
            Me.dcSubAlt = New DataColumn("SubAlt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSubAlt.MaxLength = 4
            MyBase.Columns.Add(Me.dcSubAlt)
            Me.dcAltri_Condominio = New DataColumn("Altri_Condominio", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAltri_Condominio.MaxLength = 1
            MyBase.Columns.Add(Me.dcAltri_Condominio)
            Me.dcConData = New DataColumn("ConData", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcConData.MaxLength = 8
            MyBase.Columns.Add(Me.dcConData)
            Me.dcConSerie = New DataColumn("ConSerie", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcConSerie)
            Me.dcConNum = New DataColumn("ConNum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcConNum.MaxLength = 6
            MyBase.Columns.Add(Me.dcConNum)
            Me.dcConSottoNum = New DataColumn("ConSottoNum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcConSottoNum.MaxLength = 3
            MyBase.Columns.Add(Me.dcConSottoNum)
            Me.dcConCodComUffReg = New DataColumn("ConCodComUffReg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcConCodComUffReg.MaxLength = 4
            MyBase.Columns.Add(Me.dcConCodComUffReg)
            Me.dcConDesUff = New DataColumn("ConDesUff", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcConDesUff.MaxLength = 28
            MyBase.Columns.Add(Me.dcConDesUff)
            Me.dcAccCodId = New DataColumn("AccCodId", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAccCodId.MaxLength = 17
            MyBase.Columns.Add(Me.dcAccCodId)
            Me.dcAccData = New DataColumn("AccData", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAccData.MaxLength = 8
            MyBase.Columns.Add(Me.dcAccData)
            Me.dcAccNum = New DataColumn("AccNum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAccNum.MaxLength = 9
            MyBase.Columns.Add(Me.dcAccNum)
            Me.dcAccCodPro = New DataColumn("AccCodPro", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAccCodPro.MaxLength = 2
            MyBase.Columns.Add(Me.dcAccCodPro)
            Me.dcAccDesPro = New DataColumn("AccDesPro", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAccDesPro.MaxLength = 28
            MyBase.Columns.Add(Me.dcAccDesPro)
            Me.dcProvenienza = New DataColumn("Provenienza", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcProvenienza)
            Me.dcProCodFis = New DataColumn("ProCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProCodFis.MaxLength = 11
            MyBase.Columns.Add(Me.dcProCodFis)
            Me.dcProStato = New DataColumn("ProStato", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcProStato)
            Me.dcPeriodoVerde = New DataColumn("PeriodoVerde", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcPeriodoVerde)
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            ' The table numbers Sys_Identity itself: with seed 1 and step 1, the first generated
            ' value is 1, the next is 2, and so on. AllowDBNull False keeps the column from ever
            ' holding DBNull.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_NumDic has no default and does not allow DBNull, so it must be given a value
            ' before Add_750_045Row. Otherwise the add throws NoNullAllowedException.
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)
            ' pk(4) declares five slots, 0 through 4, because a VB array bound is the last index.
            ' The order of these assignments fixes the order in which FindByKey must pass its
            ' values.
            Dim pk(4) As DataColumn
            pk(0) = Me.dcChiavePadreDic
            pk(1) = Me.dcChiavePadreCustom
            pk(2) = Me.dcChiaveCustom
            pk(3) = Me.dcSys_NumArc
            pk(4) = Me.dcSys_Identity
            ' The third argument True makes this constraint the table's primary key. That sets
            ' AllowDBNull False on all five columns, so each needs a value before a row is added,
            ' and it is what lets Rows.Find in FindByKey work. For example, two rows equal in the
            ' three Chiave columns and Sys_NumArc can coexist if their Sys_Identity values differ.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_045", pk, True))
        End Sub
#End Region
#Region " Metodi Public di accesso ai campi (Columns) "
        ''' <summary>
        ''' Each Column property returns its cached field as it is. On a table built from a schema,
        ''' the field is Nothing for any column the schema lacked.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        Public ReadOnly Property ChiavePadreDicColumn() As DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property
        Public ReadOnly Property ChiavePadreCustomColumn() As DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property
        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        Public ReadOnly Property CodFisColumn() As DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property
        Public ReadOnly Property SpeRecColumn() As DataColumn
            Get
                Return Me.dcSpeRec
            End Get
        End Property
        Public ReadOnly Property SpeMobiliColumn() As DataColumn
            Get
                Return Me.dcSpeMobili
            End Get
        End Property
        Public ReadOnly Property TipoColumn() As DataColumn
            Get
                Return Me.dcTipo
            End Get
        End Property
        Public ReadOnly Property SpeSismaColumn() As DataColumn
            Get
                Return Me.dcSpeSisma
            End Get
        End Property
        Public ReadOnly Property BonusVerdeColumn() As DataColumn
            Get
                Return Me.dcBonusVerde
            End Get
        End Property
        Public ReadOnly Property SpeInfraRicVeicElettColumn() As DataColumn
            Get
                Return Me.dcSpeInfraRicVeicElett
            End Get
        End Property
        Public ReadOnly Property SpeRicVeicElett110Column() As DataColumn
            Get
                Return Me.dcSpeRicVeicElett110
            End Get
        End Property
        Public ReadOnly Property SpeRicVeicElett70Column() As DataColumn
            Get
                Return Me.dcSpeRicVeicElett70
            End Get
        End Property
        Public ReadOnly Property SpeElimBarrArchColumn() As DataColumn
            Get
                Return Me.dcSpeElimBarrArch
            End Get
        End Property
        Public ReadOnly Property PeriodoColumn() As DataColumn
            Get
                Return Me.dcPeriodo
            End Get
        End Property
        Public ReadOnly Property MaggSismaColumn() As DataColumn
            Get
                Return Me.dcMaggSisma
            End Get
        End Property
        Public ReadOnly Property Flag110Column() As DataColumn
            Get
                Return Me.dcFlag110
            End Get
        End Property
        Public ReadOnly Property CodiceColumn() As DataColumn
            Get
                Return Me.dcCodice
            End Get
        End Property
        Public ReadOnly Property IdImmobileColumn() As DataColumn
            Get
                Return Me.dcIdImmobile
            End Get
        End Property
        Public ReadOnly Property CondominioColumn() As DataColumn
            Get
                Return Me.dcCondominio
            End Get
        End Property
        Public ReadOnly Property CodComColumn() As DataColumn
            Get
                Return Me.dcCodCom
            End Get
        End Property
        Public ReadOnly Property FlagLocColumn() As DataColumn
            Get
                Return Me.dcFlagLoc
            End Get
        End Property
        Public ReadOnly Property ComuneColumn() As DataColumn
            Get
                Return Me.dcComune
            End Get
        End Property
        Public ReadOnly Property TerUrbColumn() As DataColumn
            Get
                Return Me.dcTerUrb
            End Get
        End Property
        Public ReadOnly Property UrbComColumn() As DataColumn
            Get
                Return Me.dcUrbCom
            End Get
        End Property
        Public ReadOnly Property FoglioColumn() As DataColumn
            Get
                Return Me.dcFoglio
            End Get
        End Property
        Public ReadOnly Property PartC1Column() As DataColumn
            Get
                Return Me.dcPartC1
            End Get
        End Property
        Public ReadOnly Property PartC2Column() As DataColumn
            Get
                Return Me.dcPartC2
            End Get
        End Property
        Public ReadOnly Property SubAltColumn() As DataColumn
            Get
                Return Me.dcSubAlt
            End Get
        End Property
        Public ReadOnly Property Altri_CondominioColumn() As DataColumn
            Get
                Return Me.dcAltri_Condominio
            End Get
        End Property
        Public ReadOnly Property ConDataColumn() As DataColumn
            Get
                Return Me.dcConData
            End Get
        End Property
        Public ReadOnly Property ConSerieColumn() As DataColumn
            Get
                Return Me.dcConSerie
            End Get
        End Property
        Public ReadOnly Property ConNumColumn() As DataColumn
            Get
                Return Me.dcConNum
            End Get
        End Property
        Public ReadOnly Property ConSottoNumColumn() As DataColumn
            Get
                Return Me.dcConSottoNum
            End Get
        End Property
        Public ReadOnly Property ConCodComUffRegColumn() As DataColumn
            Get
                Return Me.dcConCodComUffReg
            End Get
        End Property
        Public ReadOnly Property ConDesUffColumn() As DataColumn
            Get
                Return Me.dcConDesUff
            End Get
        End Property
        Public ReadOnly Property AccCodIdColumn() As DataColumn
            Get
                Return Me.dcAccCodId
            End Get
        End Property
        Public ReadOnly Property AccDataColumn() As DataColumn
            Get
                Return Me.dcAccData
            End Get
        End Property
        Public ReadOnly Property AccNumColumn() As DataColumn
            Get
                Return Me.dcAccNum
            End Get
        End Property
        Public ReadOnly Property AccCodProColumn() As DataColumn
            Get
                Return Me.dcAccCodPro
            End Get
        End Property
        Public ReadOnly Property AccDesProColumn() As DataColumn
            Get
                Return Me.dcAccDesPro
            End Get
        End Property
        Public ReadOnly Property ProvenienzaColumn() As DataColumn
            Get
                Return Me.dcProvenienza
            End Get
        End Property
        Public ReadOnly Property ProCodFisColumn() As DataColumn
            Get
                Return Me.dcProCodFis
            End Get
        End Property
        Public ReadOnly Property ProStatoColumn() As DataColumn
            Get
                Return Me.dcProStato
            End Get
        End Property
        Public ReadOnly Property PeriodoVerdeColumn() As DataColumn
            Get
                Return Me.dcPeriodoVerde
            End Get
        End Property
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        ''' <summary>
        ''' This is the auto-increment key column. A row that writes Sys_Identity directly must keep
        ''' the five-part key unique, or the write throws ConstraintException while the row is in
        ''' the table.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property
#End Region
        ''' <summary>
        ''' Rows.Count includes rows marked Deleted but not yet accepted. It excludes rows created
        ''' by New_750_045Row that have not yet been added.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' The index is zero-based over Rows, and an index outside 0 to Count minus 1 throws
        ''' IndexOutOfRangeException. The cast holds because NewRowFromBuilder makes every row of
        ''' this table a _750_045Row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_045Row
            Get
                Return CType(Me.Rows(index), _750_045Row)
            End Get
        End Property
        ''' <summary>
        ''' InitVars re-reads every column field by name from the copy's Columns collection, so the
        ''' copy's Column properties and rows refer to columns that the copy actually holds.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim dtClone As _750_045DataTable
            dtClone = CType(MyBase.Clone, _750_045DataTable)
            dtClone.InitVars()
            Return dtClone
        End Function
        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the result is a _750_045Row. It is detached:
        ''' it is not in Rows and is not counted until it is passed to Add_750_045Row.
        ''' </summary>
        Public Function New_750_045Row() As _750_045Row

            Return CType(Me.NewRow, _750_045Row)

        End Function
        ''' <summary>
        ''' Rows.Remove takes the row out at once instead of marking it Deleted. The removal
        ''' therefore does not show up as a change in GetChanges or to code that saves deletions,
        ''' and a row not in this table makes the call throw.
        ''' </summary>
        Public Sub Remove_750_045Row(ByVal row As _750_045Row)

            Me.Rows.Remove(row)

        End Sub
        ''' <summary>
        ''' Adding checks the unique key and the non-null columns. A duplicate five-part key throws
        ''' ConstraintException, DBNull in Sys_NumDic or in any key column throws
        ''' NoNullAllowedException, and in either case the row is not added.
        ''' </summary>
        Public Sub Add_750_045Row(ByVal row As _750_045Row)

            Me.Rows.Add(row)

        End Sub
        ''' <summary>
        ''' Items come back typed as Object, so a For Each over this table needs a cast to
        ''' _750_045Row. Adding or removing rows during the loop makes the enumerator throw
        ''' InvalidOperationException.
        ''' </summary>
        Public Overloads Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator

            Return Me.Rows.GetEnumerator

        End Function
        ''' <summary>
        ''' DataTable calls this whenever it creates a row, including through NewRow, Merge and data
        ''' loading, which is why every row of this table is a _750_045Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow

            Return New _750_045Row(builder)

        End Function
        ''' <summary>
        ''' Both this method and NewRowFromBuilder name _750_045Row. Changing one without the other
        ''' makes the row type the table reports differ from the rows it creates.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type

            Return GetType(_750_045Row)

        End Function
        ''' <summary>
        ''' Looks a row up by bridator full five-part key, in the same order as the unique constraint.
        ''' Returns Nothing when no row matches.
        ''' </summary>
        Public Function FindByKey( _
                    ByVal ChiavePadreDic As String _
                     , ByVal ChiavePadreCustom As String _
                     , ByVal ChiaveCustom As String _
                     , ByVal Sys_NumArc As String _
                     , ByVal Sys_Identity As Integer _
                     ) As _750_045Row

            ' The values go into an object array in key order, and Rows.Find compares them with
            ' the primary key set in InitClass. If no primary key is set on the table, Find throws
            ' MissingPrimaryKeyException.
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_045Row)

        End Function
    End Class
    ''' <summary>
    ''' Typed row class. Each property reads or writes one cell of its own table through the base
    ''' helpers GetFieldString, GetFieldlong, GetFieldShort, GetFieldInt and SetField, passing the
    ''' column name along. Int64 columns also have a read-only overload taking bolNegative, which is
    ''' handed to GetFieldlong; the plain getter passes False.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class _750_045Row
        Inherits DataRowBase
        ''' <summary>
        ''' Owning table, stored so that accessors reach the typed Column properties without casting
        ''' Me.Table each time.
        ''' </summary>
        Private dt750_045 As _750_045DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The owning table is captured once at construction. Every accessor reaches bridator column
            ' through this field.
            Me.dt750_045 = CType(Me.Table, _750_045DataTable)
        End Sub
        ''' <summary>
        ''' Pattern shared by every property below: the getter reads Me(column) and passes it with
        ''' the column name to a base helper, and the setter passes the current cell value, the new
        ''' value and the name to SetField. If the column field is Nothing, as for a column missing
        ''' from a deserialized schema, Me(column) throws ArgumentNullException.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.FLAGColumn), Me.dt750_045.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.FLAGColumn), Value, Me.dt750_045.FLAGColumn.ColumnName)
            End Set
        End Property
        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.DatVarColumn), Me.dt750_045.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.DatVarColumn), Value, Me.dt750_045.DatVarColumn.ColumnName)
            End Set
        End Property
        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.OraVarColumn), Me.dt750_045.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.OraVarColumn), Value, Me.dt750_045.OraVarColumn.ColumnName)
            End Set
        End Property
        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.FlagEditColumn), Me.dt750_045.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.FlagEditColumn), Value, Me.dt750_045.FlagEditColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' ChiavePadreDic is part of the primary key and holds at most 4 characters. Changing it on
        ''' a row already in the table is checked against the unique constraint, and a new key equal
        ''' to another row's throws ConstraintException.
        ''' </summary>
        Public Property ChiavePadreDic() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.ChiavePadreDicColumn), Me.dt750_045.ChiavePadreDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.ChiavePadreDicColumn), Value, Me.dt750_045.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property
        Public Property ChiavePadreCustom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.ChiavePadreCustomColumn), Me.dt750_045.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.ChiavePadreCustomColumn), Value, Me.dt750_045.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property
        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.ChiaveCustomColumn), Me.dt750_045.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.ChiaveCustomColumn), Value, Me.dt750_045.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        Public Property CodFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.CodFisColumn), Me.dt750_045.CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.CodFisColumn), Value, Me.dt750_045.CodFisColumn.ColumnName)
            End Set
        End Property
        Public Property SpeRec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.SpeRecColumn), Me.dt750_045.SpeRecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dt750_045.SpeRecColumn), Value, Me.dt750_045.SpeRecColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Reads the same cell as SpeRec but passes the caller's bolNegative to GetFieldlong. It is
        ''' read-only, so writes go through the parameterless SpeRec.
        ''' </summary>
        Public ReadOnly Property SpeRec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.SpeRecColumn), Me.dt750_045.SpeRecColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SpeMobili() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.SpeMobiliColumn), Me.dt750_045.SpeMobiliColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dt750_045.SpeMobiliColumn), Value, Me.dt750_045.SpeMobiliColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeMobili(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.SpeMobiliColumn), Me.dt750_045.SpeMobiliColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Tipo() As Int16
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_045.TipoColumn), Me.dt750_045.TipoColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Membership is tested on a pipe-delimited string: the value is wrapped in pipes
                ' and searched for as a substring. For example, 12 becomes |12| and is found, so
                ' it is stored; 14 becomes |14|, which is not found, so it is rejected.
                If Not "|0|1|2|3|4|5|6|7|8|9|10|11|12|13|".Contains("|" & Value.ToString & "|") Then
                    ' A rejected value only shows a message box. The setter neither stores it nor
                    ' throws, so the row keeps bridator previous value and the caller gets no error.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Tipo della tabella 750_045", Value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_045.TipoColumn), Value, Me.dt750_045.TipoColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property SpeSisma() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.SpeSismaColumn), Me.dt750_045.SpeSismaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dt750_045.SpeSismaColumn), Value, Me.dt750_045.SpeSismaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeSisma(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.SpeSismaColumn), Me.dt750_045.SpeSismaColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BonusVerde() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.BonusVerdeColumn), Me.dt750_045.BonusVerdeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dt750_045.BonusVerdeColumn), Value, Me.dt750_045.BonusVerdeColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BonusVerde(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.BonusVerdeColumn), Me.dt750_045.BonusVerdeColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SpeInfraRicVeicElett() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.SpeInfraRicVeicElettColumn), Me.dt750_045.SpeInfraRicVeicElettColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dt750_045.SpeInfraRicVeicElettColumn), Value, Me.dt750_045.SpeInfraRicVeicElettColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeInfraRicVeicElett(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.SpeInfraRicVeicElettColumn), Me.dt750_045.SpeInfraRicVeicElettColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SpeRicVeicElett110() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.SpeRicVeicElett110Column), Me.dt750_045.SpeRicVeicElett110Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dt750_045.SpeRicVeicElett110Column), Value, Me.dt750_045.SpeRicVeicElett110Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeRicVeicElett110(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.SpeRicVeicElett110Column), Me.dt750_045.SpeRicVeicElett110Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SpeRicVeicElett70() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.SpeRicVeicElett70Column), Me.dt750_045.SpeRicVeicElett70Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dt750_045.SpeRicVeicElett70Column), Value, Me.dt750_045.SpeRicVeicElett70Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeRicVeicElett70(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.SpeRicVeicElett70Column), Me.dt750_045.SpeRicVeicElett70Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SpeElimBarrArch() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.SpeElimBarrArchColumn), Me.dt750_045.SpeElimBarrArchColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dt750_045.SpeElimBarrArchColumn), Value, Me.dt750_045.SpeElimBarrArchColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeElimBarrArch(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.SpeElimBarrArchColumn), Me.dt750_045.SpeElimBarrArchColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Periodo() As Int16
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_045.PeriodoColumn), Me.dt750_045.PeriodoColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' The allowed values are not contiguous here. For example, 1 becomes |1|, which
                ' does not occur even though |10| and |11| contain the digit, so it is rejected;
                ' 15 becomes |15| and is stored. Values 1 to 3 and 12 to 14 are all rejected, as
                ' is any negative value.
                If Not "|0|4|5|6|7|8|9|10|11|15|16|17|18|19|20|21|22|".Contains("|" & Value.ToString & "|") Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Periodo della tabella 750_045", Value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_045.PeriodoColumn), Value, Me.dt750_045.PeriodoColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property MaggSisma() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.MaggSismaColumn), Me.dt750_045.MaggSismaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.MaggSismaColumn), Value, Me.dt750_045.MaggSismaColumn.ColumnName)
            End Set
        End Property
        Public Property Flag110() As Int16
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_045.Flag110Column), Me.dt750_045.Flag110Column.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Only 0, 1 and 2 pass. For example, 3 becomes |3|, which is not in the list, so a
                ' message box appears and the previous value stays.
                If Not "|0|1|2|".Contains("|" & Value.ToString & "|") Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Flag110 della tabella 750_045", Value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_045.Flag110Column), Value, Me.dt750_045.Flag110Column.ColumnName)
                End If
            End Set
        End Property
        Public Property Codice() As Int16
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_045.CodiceColumn), Me.dt750_045.CodiceColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Codice accepts 0, 1 and 4 but not 2 or 3. For example, 2 becomes |2|, which this
                ' list does not contain.
                If Not "|0|1|4|".Contains("|" & Value.ToString & "|") Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Codice della tabella 750_045", Value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_045.CodiceColumn), Value, Me.dt750_045.CodiceColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property IdImmobile() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.IdImmobileColumn), Me.dt750_045.IdImmobileColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dt750_045.IdImmobileColumn), Value, Me.dt750_045.IdImmobileColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IdImmobile(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_045.IdImmobileColumn), Me.dt750_045.IdImmobileColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Condominio() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.CondominioColumn), Me.dt750_045.CondominioColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.CondominioColumn), Value, Me.dt750_045.CondominioColumn.ColumnName)
            End Set
        End Property
        Public Property CodCom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.CodComColumn), Me.dt750_045.CodComColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.CodComColumn), Value, Me.dt750_045.CodComColumn.ColumnName)
            End Set
        End Property
        Public Property FlagLoc() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.FlagLocColumn), Me.dt750_045.FlagLocColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.FlagLocColumn), Value, Me.dt750_045.FlagLocColumn.ColumnName)
            End Set
        End Property
        Public Property Comune() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.ComuneColumn), Me.dt750_045.ComuneColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.ComuneColumn), Value, Me.dt750_045.ComuneColumn.ColumnName)
            End Set
        End Property
        Public Property TerUrb() As Int16
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_045.TerUrbColumn), Me.dt750_045.TerUrbColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Same three-value list as Flag110, but it is a separate literal, so changing one
                ' list does not change the other.
                If Not "|0|1|2|".Contains("|" & Value.ToString & "|") Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TerUrb della tabella 750_045", Value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_045.TerUrbColumn), Value, Me.dt750_045.TerUrbColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property UrbCom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.UrbComColumn), Me.dt750_045.UrbComColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.UrbComColumn), Value, Me.dt750_045.UrbComColumn.ColumnName)
            End Set
        End Property
        Public Property Foglio() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.FoglioColumn), Me.dt750_045.FoglioColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.FoglioColumn), Value, Me.dt750_045.FoglioColumn.ColumnName)
            End Set
        End Property
        Public Property PartC1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.PartC1Column), Me.dt750_045.PartC1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.PartC1Column), Value, Me.dt750_045.PartC1Column.ColumnName)
            End Set
        End Property
        Public Property PartC2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.PartC2Column), Me.dt750_045.PartC2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.PartC2Column), Value, Me.dt750_045.PartC2Column.ColumnName)
            End Set
        End Property
        Public Property SubAlt() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.SubAltColumn), Me.dt750_045.SubAltColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.SubAltColumn), Value, Me.dt750_045.SubAltColumn.ColumnName)
            End Set
        End Property
        Public Property Altri_Condominio() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.Altri_CondominioColumn), Me.dt750_045.Altri_CondominioColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.Altri_CondominioColumn), Value, Me.dt750_045.Altri_CondominioColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The column is limited to 8 characters. No format is checked in this accessor, so any
        ''' text within the limit is passed on to SetField.
        ''' </summary>
        Public Property ConData() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.ConDataColumn), Me.dt750_045.ConDataColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.ConDataColumn), Value, Me.dt750_045.ConDataColumn.ColumnName)
            End Set
        End Property
        Public Property ConSerie() As Int16
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_045.ConSerieColumn), Me.dt750_045.ConSerieColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Values 0 through 6 pass. For example, 7 becomes |7| and is rejected, and -1
                ' becomes |-1|, which is also absent from the list.
                If Not "|0|1|2|3|4|5|6|".Contains("|" & Value.ToString & "|") Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ConSerie della tabella 750_045", Value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_045.ConSerieColumn), Value, Me.dt750_045.ConSerieColumn.ColumnName)
                End If
            End Set
        End Property
        Public Property ConNum() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.ConNumColumn), Me.dt750_045.ConNumColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.ConNumColumn), Value, Me.dt750_045.ConNumColumn.ColumnName)
            End Set
        End Property
        Public Property ConSottoNum() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.ConSottoNumColumn), Me.dt750_045.ConSottoNumColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.ConSottoNumColumn), Value, Me.dt750_045.ConSottoNumColumn.ColumnName)
            End Set
        End Property
        Public Property ConCodComUffReg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.ConCodComUffRegColumn), Me.dt750_045.ConCodComUffRegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.ConCodComUffRegColumn), Value, Me.dt750_045.ConCodComUffRegColumn.ColumnName)
            End Set
        End Property
        Public Property ConDesUff() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.ConDesUffColumn), Me.dt750_045.ConDesUffColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.ConDesUffColumn), Value, Me.dt750_045.ConDesUffColumn.ColumnName)
            End Set
        End Property
        Public Property AccCodId() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.AccCodIdColumn), Me.dt750_045.AccCodIdColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.AccCodIdColumn), Value, Me.dt750_045.AccCodIdColumn.ColumnName)
            End Set
        End Property
        Public Property AccData() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.AccDataColumn), Me.dt750_045.AccDataColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.AccDataColumn), Value, Me.dt750_045.AccDataColumn.ColumnName)
            End Set
        End Property
        Public Property AccNum() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.AccNumColumn), Me.dt750_045.AccNumColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.AccNumColumn), Value, Me.dt750_045.AccNumColumn.ColumnName)
            End Set
        End Property
        Public Property AccCodPro() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.AccCodProColumn), Me.dt750_045.AccCodProColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.AccCodProColumn), Value, Me.dt750_045.AccCodProColumn.ColumnName)
            End Set
        End Property
        Public Property AccDesPro() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.AccDesProColumn), Me.dt750_045.AccDesProColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.AccDesProColumn), Value, Me.dt750_045.AccDesProColumn.ColumnName)
            End Set
        End Property
        Public Property Provenienza() As Int16
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_045.ProvenienzaColumn), Me.dt750_045.ProvenienzaColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Only 0 and 1 pass; any other Int16 value, for example 2, shows the message and
                ' leaves the cell unchanged.
                If Not "|0|1|".Contains("|" & Value.ToString & "|") Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Provenienza della tabella 750_045", Value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_045.ProvenienzaColumn), Value, Me.dt750_045.ProvenienzaColumn.ColumnName)
                End If
            End Set
        End Property
        ''' <summary>
        ''' The ProCodFis column holds at most 11 characters, against 16 for CodFis.
        ''' </summary>
        Public Property ProCodFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.ProCodFisColumn), Me.dt750_045.ProCodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.ProCodFisColumn), Value, Me.dt750_045.ProCodFisColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Unlike the other Int16 setters, this one has no list check, so any Int16 value, negative
        ''' ones included, goes straight to SetField.
        ''' </summary>
        Public Property ProStato() As Int16
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_045.ProStatoColumn), Me.dt750_045.ProStatoColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                MyBase.SetField(Me(Me.dt750_045.ProStatoColumn), Value, Me.dt750_045.ProStatoColumn.ColumnName)
            End Set
        End Property
        Public Property PeriodoVerde() As Int16
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_045.PeriodoVerdeColumn), Me.dt750_045.PeriodoVerdeColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Accepts 0, 12 and 13. For example, 1 becomes |1|, which does not occur in the
                ' list even though |12| and |13| begin with the digit 1, so it is rejected.
                If Not "|0|12|13|".Contains("|" & Value.ToString & "|") Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna PeriodoVerde della tabella 750_045", Value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_045.PeriodoVerdeColumn), Value, Me.dt750_045.PeriodoVerdeColumn.ColumnName)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Sys_NumArc is a key column of at most 3 characters. Changing it on a row already added
        ''' rechecks the five-part key.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_045.Sys_NumArcColumn), Me.dt750_045.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dt750_045.Sys_NumArcColumn), Value, Me.dt750_045.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The setter can override the auto-increment value with an explicit one. On a row in the
        ''' table, a value that repeats another row's full key throws ConstraintException.
        ''' </summary>
        Public Property Sys_Identity() As Int32
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_045.Sys_IdentityColumn), Me.dt750_045.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                MyBase.SetField(Me(Me.dt750_045.Sys_IdentityColumn), Value, Me.dt750_045.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The Sys_NumDic column does not allow DBNull, so this setter must run before the row is
        ''' added. The value is not part of the primary key.
        ''' </summary>
        Public Property Sys_NumDic() As Int32
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_045.Sys_NumDicColumn), Me.dt750_045.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                MyBase.SetField(Me(Me.dt750_045.Sys_NumDicColumn), Value, Me.dt750_045.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class
End Class
