Option Explicit On
Option Strict On

Imports Bridator.Framework.Base.Serv_DefBase

<System.Serializable()> _
<System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_109
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    ''' <summary>
    ''' Set only by InitClass or InitVars; it is not kept in step when Tables changes any other
    ''' way.
    ''' </summary>
    Private dt750_109 As _750_109DataTable


#Region "Costruttori DataSet"
    Sub New()
        MyBase.New()
        Call InitClass()

    End Sub

    ''' <summary>
    ''' Rebuilds the data set from the "XmlSchema" entry so the table comes back as
    ''' _750_109DataTable rather than a plain DataTable. Only a stored Nothing value reaches the
    ''' Else branch; a missing entry fails inside GetValue.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)

        If Not (strSchema Is Nothing) Then

            Dim ds As New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

            ' When the schema has no "750_109" table, no typed table is added, and InitVars
            ' leaves dt750_109 as Nothing.
            If ds.Tables("750_109") Is Nothing Then
            Else
                ' The typed table is added before Merge so that the schema's "750_109" table
                ' merges into it by name rather than arriving as a plain DataTable.
                Tables.Add(New _750_109DataTable(ds.Tables("750_109")))
            End If

            ' Name and constraint setting come from the serialized schema, not from the
            ' defaults that InitClass sets.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add is what gives the typed table bridator columns,
            ' because bridator DataTable constructor copies only the name. Any other tables in the
            ' schema are added here as plain DataTables.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' This must come after Merge: before it the columns do not exist yet, and every
            ' column field would stay Nothing.
            Me.InitVars()
        Else
            Call InitClass()
        End If
        ' This runs on both branches and after the tables exist, so the serialized rows are
        ' read into the typed table and not into a missing one.
        Call GetSerializationData(info, context)

    End Sub
    ''' <summary>
    ''' Re-reads the typed table field from Tables by name. Called after deserialization and
    ''' after Clone, whenever the table objects have changed. The CType fails if a plain
    ''' DataTable holds the name "750_109".
    ''' </summary>
    Friend Sub InitVars()
        '--- Tabelle ------------------
        Me.dt750_109 = CType(Me.Tables("750_109"), _750_109DataTable)
        '------------------------------

        '---Inizializzazione Variabili
        If Not (Me.dt750_109 Is Nothing) Then
            Me.dt750_109.InitVars()
        End If


    End Sub

    ''' <summary>
    ''' Default setup for a new, empty data set: one typed table, with constraints enforced.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_109"
        Me.EnforceConstraints = True
        '--- Tabelle ------------------
        Me.dt750_109 = New _750_109DataTable
        Tables.Add(Me.dt750_109)
        '------------------------------


    End Sub

#End Region

#Region "Start - ShouldSerializeTables/Relations for Dataset"
    ''' <summary>
    ''' The constructors rebuild Tables and Relations, so these collections are reported as not
    ''' needing serialization.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function
#End Region

#Region "Start - GetTabellaByType"
    ''' <summary>
    ''' Matches the exact runtime type only, so a table of a derived type is not found when the
    ''' base type is passed. Returns the first match, or Nothing when nothing matches or objtype
    ''' is Nothing. objtype should name a DataTableBase type, since a matching table is cast to
    ''' DataTableBase.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        For Each dt As DataTable In Me.Tables
            If Equals(dt.GetType(), objtype) Then
                Return CType(dt, DataTableBase)
            End If
        Next

        Return Nothing
    End Function

#End Region

#Region "Start - Get Tabelle DbUnico"
    ''' <summary>
    ''' Nothing when the data set was deserialized from a schema without a "750_109" table.
    ''' </summary>
    Public ReadOnly Property _750_109() As _750_109DataTable
        Get
            Return Me.dt750_109
        End Get
    End Property
#End Region

#Region "Start - Clone dataSet"
    ''' <summary>
    ''' The base Clone copies structure only, without rows, and returns the runtime type, so the
    ''' cast holds. InitVars then points the field at the clone's own table, so the accessor
    ''' returns the clone's table.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim lc As ds750_109 = CType(MyBase.Clone(), ds750_109)
        lc.InitVars()
        Return lc
    End Function

#End Region

#Region "Start - DataTable 750_109"
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_109DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        ''' <summary>
        ''' All column fields stay Nothing until InitVars runs.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcCalc_T As DataColumn
        Private dcForzaQuadro As DataColumn
        Private dcT1DiCui As DataColumn
        Private dcT1 As DataColumn
        Private dcT2DiCui As DataColumn
        Private dcT2CostoRid As DataColumn
        Private dcT2CostoAff As DataColumn
        Private dcT2 As DataColumn
        Private dcT3Minusv As DataColumn
        Private dcT3 As DataColumn
        Private dcCalc_T4 As DataColumn
        Private dcT4 As DataColumn
        Private dcT4AltroC2 As DataColumn
        Private dcT4AltroC3 As DataColumn
        Private dcT5DiCui As DataColumn
        Private dcT5 As DataColumn
        Private dcT6 As DataColumn
        Private dcT7 As DataColumn
        Private dcT8 As DataColumn
        Private dcT10 As DataColumn
        Private dcT11 As DataColumn
        Private dcT21DiCui As DataColumn
        Private dcT21DiCuiPart As DataColumn
        Private dcT21 As DataColumn
        Private dcT22CostoAff As DataColumn
        Private dcT22Bar As DataColumn
        Private dcT22DiCui As DataColumn
        Private dcT22DiCuiPart As DataColumn
        Private dcT22 As DataColumn
        Private dcT23Minusv As DataColumn
        Private dcT23 As DataColumn
        Private dcCalc_T24 As DataColumn
        Private dcT24 As DataColumn
        Private dcT24AltroC2 As DataColumn
        Private dcT24AltroC3 As DataColumn
        Private dcT24AltroC4 As DataColumn
        Private dcT25DiCui As DataColumn
        Private dcT25 As DataColumn
        Private dcT26 As DataColumn
        Private dcT27 As DataColumn
        Private dcT28 As DataColumn
        Private dcT29 As DataColumn
        Private dcT30 As DataColumn
        Private dcT31 As DataColumn
        Private dcT32Bar As DataColumn
        Private dcT32 As DataColumn
        Private dcT33Minusv As DataColumn
        Private dcT33 As DataColumn
        Private dcT34 As DataColumn
        Private dcT35DiCui As DataColumn
        Private dcT35 As DataColumn
        Private dcT36 As DataColumn
        Private dcT37 As DataColumn
        Private dcT38 As DataColumn
        Private dcT39 As DataColumn
        Private dcNumModSezIII As DataColumn
        Private dcT63Minusv As DataColumn
        Private dcT63Plusv As DataColumn
        Private dcT64_1 As DataColumn
        Private dcT64_2 As DataColumn
        Private dcT64_3 As DataColumn
        Private dcT64_4 As DataColumn
        Private dcT66 As DataColumn
        Private dcT67 As DataColumn
        Private dcT81DiCui As DataColumn
        Private dcT81 As DataColumn
        Private dcT82DiCui As DataColumn
        Private dcT82 As DataColumn
        Private dcT83_Costo As DataColumn
        Private dcT83DiCui As DataColumn
        Private dcT83 As DataColumn
        Private dcT84DiCui As DataColumn
        Private dcT84 As DataColumn
        Private dcT85Minusv As DataColumn
        Private dcT85 As DataColumn
        Private dcCalc_T86 As DataColumn
        Private dcT86 As DataColumn
        Private dcT87 As DataColumn
        Private dcT87Trust As DataColumn
        Private dcT88 As DataColumn
        Private dcT103EccImpSost As DataColumn
        Private dcT103c1 As DataColumn
        Private dcT103c2 As DataColumn
        Private dcT104 As DataColumn
        Private dcNumModPartR As DataColumn
        Private dcTotImpostaDaVers As DataColumn
        Private dcRataI_Nov As DataColumn
        Private dcRataII_Nov As DataColumn
        Private dcRataIII_Nov As DataColumn
        Private dcCalc_T_Minus As DataColumn
        Private dcT92c1_Ecc_Ins As DataColumn
        Private dcT92c2_Ecc_Ins As DataColumn
        Private dcT92c3_Ecc_Ins As DataColumn
        Private dcT92c4_Ecc_Ins As DataColumn
        Private dcT92c1 As DataColumn
        Private dcT92c2 As DataColumn
        Private dcT92c3 As DataColumn
        Private dcT92c4 As DataColumn
        Private dcT92c5 As DataColumn
        Private dcT93c1_Ecc_Ins As DataColumn
        Private dcT93c2_Ecc_Ins As DataColumn
        Private dcT93c3_Ecc_Ins As DataColumn
        Private dcT93c4_Ecc_Ins As DataColumn
        Private dcT93c1 As DataColumn
        Private dcT93c2 As DataColumn
        Private dcT93c3 As DataColumn
        Private dcT93c4 As DataColumn
        Private dcT93c5 As DataColumn
        Private dcT94c1_Ecc_Ins As DataColumn
        Private dcT94c2_Ecc_Ins As DataColumn
        Private dcT94c3_Ecc_Ins As DataColumn
        Private dcT94c4_Ecc_Ins As DataColumn
        Private dcT94c1 As DataColumn
        Private dcT94c2 As DataColumn
        Private dcT94c3 As DataColumn
        Private dcT94c4 As DataColumn
        Private dcT94c5 As DataColumn
        Private dcT95c1_Ecc_Ins As DataColumn
        Private dcT95c2_Ecc_Ins As DataColumn
        Private dcT95c3_Ecc_Ins As DataColumn
        Private dcT95c4_Ecc_Ins As DataColumn
        Private dcT95c1 As DataColumn
        Private dcT95c2 As DataColumn
        Private dcT95c3 As DataColumn
        Private dcT95c4 As DataColumn
        Private dcT95c5 As DataColumn
        Private dcT96c1_Ecc_Ins As DataColumn
        Private dcT96c2_Ecc_Ins As DataColumn
        Private dcT96c3_Ecc_Ins As DataColumn
        Private dcT96c4_Ecc_Ins As DataColumn
        Private dcT96c1 As DataColumn
        Private dcT96c2 As DataColumn
        Private dcT96c3 As DataColumn
        Private dcT96c4 As DataColumn
        Private dcT96c5 As DataColumn
        Private dcNumModCrypto As DataColumn
        Private dcTotImpDaVers_VIII As DataColumn
        Private dcRataI_IS_VIII As DataColumn
        Private dcRataII_2_VIII As DataColumn
        Private dcRataIII_2_VIII As DataColumn
        Private dcAnnota1 As DataColumn
        Private dcAnnota2 As DataColumn
        Private dcAnnota3 As DataColumn
        Private dcAnnota4 As DataColumn
        Private dcAnnota5 As DataColumn
        Private dcT31DiCui As DataColumn
        Private dcT32DiCui As DataColumn
        Private dcCalc_T34 As DataColumn
        Private dcT102EccImpSost As DataColumn
        Private dcT102c2 As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

#Region "Start - Costructor"
        ''' <summary>
        ''' Table for a new data set. Both constructors set the same database name, year,
        ''' schema, refresh order and program tag, so a change to any of them must be made in
        ''' both.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_109")
            Call InitClass()
            ' The year in the database name and YearForDbUnico are written separately and have
            ' to match.
            MyBase.NomeDatabase = "BNSTUDIO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"

        End Sub
        ''' <summary>
        ''' Takes only the TableName of the given table, not bridator columns or rows; the columns
        ''' are added later by the data set's Merge. The table must not be Nothing.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            MyBase.NomeDatabase = "BNSTUDIO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub
#End Region

#Region "Variabili"
        ''' <summary>
        ''' Each column is looked up by name. A column that is absent from the schema leaves bridator
        ''' field Nothing without raising an error, so renaming a schema column silently unbinds
        ''' bridator field here.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcCalc_T = MyBase.Columns("Calc_T")
            Me.dcForzaQuadro = MyBase.Columns("ForzaQuadro")
            Me.dcT1DiCui = MyBase.Columns("T1DiCui")
            Me.dcT1 = MyBase.Columns("T1")
            Me.dcT2DiCui = MyBase.Columns("T2DiCui")
            Me.dcT2CostoRid = MyBase.Columns("T2CostoRid")
            Me.dcT2CostoAff = MyBase.Columns("T2CostoAff")
            Me.dcT2 = MyBase.Columns("T2")
            Me.dcT3Minusv = MyBase.Columns("T3Minusv")
            Me.dcT3 = MyBase.Columns("T3")
            Me.dcCalc_T4 = MyBase.Columns("Calc_T4")
            Me.dcT4 = MyBase.Columns("T4")
            Me.dcT4AltroC2 = MyBase.Columns("T4AltroC2")
            Me.dcT4AltroC3 = MyBase.Columns("T4AltroC3")
            Me.dcT5DiCui = MyBase.Columns("T5DiCui")
            Me.dcT5 = MyBase.Columns("T5")
            Me.dcT6 = MyBase.Columns("T6")
            Me.dcT7 = MyBase.Columns("T7")
            Me.dcT8 = MyBase.Columns("T8")
            Me.dcT10 = MyBase.Columns("T10")
            Me.dcT11 = MyBase.Columns("T11")
            Me.dcT21DiCui = MyBase.Columns("T21DiCui")
            Me.dcT21DiCuiPart = MyBase.Columns("T21DiCuiPart")
            Me.dcT21 = MyBase.Columns("T21")
            Me.dcT22CostoAff = MyBase.Columns("T22CostoAff")
            Me.dcT22Bar = MyBase.Columns("T22Bar")
            Me.dcT22DiCui = MyBase.Columns("T22DiCui")
            Me.dcT22DiCuiPart = MyBase.Columns("T22DiCuiPart")
            Me.dcT22 = MyBase.Columns("T22")
            Me.dcT23Minusv = MyBase.Columns("T23Minusv")
            Me.dcT23 = MyBase.Columns("T23")
            Me.dcCalc_T24 = MyBase.Columns("Calc_T24")
            Me.dcT24 = MyBase.Columns("T24")
            Me.dcT24AltroC2 = MyBase.Columns("T24AltroC2")
            Me.dcT24AltroC3 = MyBase.Columns("T24AltroC3")
            Me.dcT24AltroC4 = MyBase.Columns("T24AltroC4")
            Me.dcT25DiCui = MyBase.Columns("T25DiCui")
            Me.dcT25 = MyBase.Columns("T25")
            Me.dcT26 = MyBase.Columns("T26")
            Me.dcT27 = MyBase.Columns("T27")
            Me.dcT28 = MyBase.Columns("T28")
            Me.dcT29 = MyBase.Columns("T29")
            Me.dcT30 = MyBase.Columns("T30")
            Me.dcT31 = MyBase.Columns("T31")
            Me.dcT32Bar = MyBase.Columns("T32Bar")
            Me.dcT32 = MyBase.Columns("T32")
            Me.dcT33Minusv = MyBase.Columns("T33Minusv")
            Me.dcT33 = MyBase.Columns("T33")
            Me.dcT34 = MyBase.Columns("T34")
            Me.dcT35DiCui = MyBase.Columns("T35DiCui")
            Me.dcT35 = MyBase.Columns("T35")
            Me.dcT36 = MyBase.Columns("T36")
            Me.dcT37 = MyBase.Columns("T37")
            Me.dcT38 = MyBase.Columns("T38")
            Me.dcT39 = MyBase.Columns("T39")
            Me.dcNumModSezIII = MyBase.Columns("NumModSezIII")
            Me.dcT63Minusv = MyBase.Columns("T63Minusv")
            Me.dcT63Plusv = MyBase.Columns("T63Plusv")
            Me.dcT64_1 = MyBase.Columns("T64_1")
            Me.dcT64_2 = MyBase.Columns("T64_2")
            Me.dcT64_3 = MyBase.Columns("T64_3")
            Me.dcT64_4 = MyBase.Columns("T64_4")
            Me.dcT66 = MyBase.Columns("T66")
            Me.dcT67 = MyBase.Columns("T67")
            Me.dcT81DiCui = MyBase.Columns("T81DiCui")
            Me.dcT81 = MyBase.Columns("T81")
            Me.dcT82DiCui = MyBase.Columns("T82DiCui")
            Me.dcT82 = MyBase.Columns("T82")
            Me.dcT83_Costo = MyBase.Columns("T83_Costo")
            Me.dcT83DiCui = MyBase.Columns("T83DiCui")
            Me.dcT83 = MyBase.Columns("T83")
            Me.dcT84DiCui = MyBase.Columns("T84DiCui")
            Me.dcT84 = MyBase.Columns("T84")
            Me.dcT85Minusv = MyBase.Columns("T85Minusv")
            Me.dcT85 = MyBase.Columns("T85")
            Me.dcCalc_T86 = MyBase.Columns("Calc_T86")
            Me.dcT86 = MyBase.Columns("T86")
            Me.dcT87 = MyBase.Columns("T87")
            Me.dcT87Trust = MyBase.Columns("T87Trust")
            Me.dcT88 = MyBase.Columns("T88")
            Me.dcT103EccImpSost = MyBase.Columns("T103EccImpSost")
            Me.dcT103c1 = MyBase.Columns("T103c1")
            Me.dcT103c2 = MyBase.Columns("T103c2")
            Me.dcT104 = MyBase.Columns("T104")
            Me.dcNumModPartR = MyBase.Columns("NumModPartR")
            Me.dcTotImpostaDaVers = MyBase.Columns("TotImpostaDaVers")
            Me.dcRataI_Nov = MyBase.Columns("RataI_Nov")
            Me.dcRataII_Nov = MyBase.Columns("RataII_Nov")
            Me.dcRataIII_Nov = MyBase.Columns("RataIII_Nov")
            Me.dcCalc_T_Minus = MyBase.Columns("Calc_T_Minus")
            Me.dcT92c1_Ecc_Ins = MyBase.Columns("T92c1_Ecc_Ins")
            Me.dcT92c2_Ecc_Ins = MyBase.Columns("T92c2_Ecc_Ins")
            Me.dcT92c3_Ecc_Ins = MyBase.Columns("T92c3_Ecc_Ins")
            Me.dcT92c4_Ecc_Ins = MyBase.Columns("T92c4_Ecc_Ins")
            Me.dcT92c1 = MyBase.Columns("T92c1")
            Me.dcT92c2 = MyBase.Columns("T92c2")
            Me.dcT92c3 = MyBase.Columns("T92c3")
            Me.dcT92c4 = MyBase.Columns("T92c4")
            Me.dcT92c5 = MyBase.Columns("T92c5")
            Me.dcT93c1_Ecc_Ins = MyBase.Columns("T93c1_Ecc_Ins")
            Me.dcT93c2_Ecc_Ins = MyBase.Columns("T93c2_Ecc_Ins")
            Me.dcT93c3_Ecc_Ins = MyBase.Columns("T93c3_Ecc_Ins")
            Me.dcT93c4_Ecc_Ins = MyBase.Columns("T93c4_Ecc_Ins")
            Me.dcT93c1 = MyBase.Columns("T93c1")
            Me.dcT93c2 = MyBase.Columns("T93c2")
            Me.dcT93c3 = MyBase.Columns("T93c3")
            Me.dcT93c4 = MyBase.Columns("T93c4")
            Me.dcT93c5 = MyBase.Columns("T93c5")
            Me.dcT94c1_Ecc_Ins = MyBase.Columns("T94c1_Ecc_Ins")
            Me.dcT94c2_Ecc_Ins = MyBase.Columns("T94c2_Ecc_Ins")
            Me.dcT94c3_Ecc_Ins = MyBase.Columns("T94c3_Ecc_Ins")
            Me.dcT94c4_Ecc_Ins = MyBase.Columns("T94c4_Ecc_Ins")
            Me.dcT94c1 = MyBase.Columns("T94c1")
            Me.dcT94c2 = MyBase.Columns("T94c2")
            Me.dcT94c3 = MyBase.Columns("T94c3")
            Me.dcT94c4 = MyBase.Columns("T94c4")
            Me.dcT94c5 = MyBase.Columns("T94c5")
            Me.dcT95c1_Ecc_Ins = MyBase.Columns("T95c1_Ecc_Ins")
            Me.dcT95c2_Ecc_Ins = MyBase.Columns("T95c2_Ecc_Ins")
            Me.dcT95c3_Ecc_Ins = MyBase.Columns("T95c3_Ecc_Ins")
            Me.dcT95c4_Ecc_Ins = MyBase.Columns("T95c4_Ecc_Ins")
            Me.dcT95c1 = MyBase.Columns("T95c1")
            Me.dcT95c2 = MyBase.Columns("T95c2")
            Me.dcT95c3 = MyBase.Columns("T95c3")
            Me.dcT95c4 = MyBase.Columns("T95c4")
            Me.dcT95c5 = MyBase.Columns("T95c5")
            Me.dcT96c1_Ecc_Ins = MyBase.Columns("T96c1_Ecc_Ins")
            Me.dcT96c2_Ecc_Ins = MyBase.Columns("T96c2_Ecc_Ins")
            Me.dcT96c3_Ecc_Ins = MyBase.Columns("T96c3_Ecc_Ins")
            Me.dcT96c4_Ecc_Ins = MyBase.Columns("T96c4_Ecc_Ins")
            Me.dcT96c1 = MyBase.Columns("T96c1")
            Me.dcT96c2 = MyBase.Columns("T96c2")
            Me.dcT96c3 = MyBase.Columns("T96c3")
            Me.dcT96c4 = MyBase.Columns("T96c4")
            Me.dcT96c5 = MyBase.Columns("T96c5")
            Me.dcNumModCrypto = MyBase.Columns("NumModCrypto")
            Me.dcTotImpDaVers_VIII = MyBase.Columns("TotImpDaVers_VIII")
            Me.dcRataI_IS_VIII = MyBase.Columns("RataI_IS_VIII")
            Me.dcRataII_2_VIII = MyBase.Columns("RataII_2_VIII")
            Me.dcRataIII_2_VIII = MyBase.Columns("RataIII_2_VIII")
            Me.dcAnnota1 = MyBase.Columns("Annota1")
            Me.dcAnnota2 = MyBase.Columns("Annota2")
            Me.dcAnnota3 = MyBase.Columns("Annota3")
            Me.dcAnnota4 = MyBase.Columns("Annota4")
            Me.dcAnnota5 = MyBase.Columns("Annota5")
            Me.dcT31DiCui = MyBase.Columns("T31DiCui")
            Me.dcT32DiCui = MyBase.Columns("T32DiCui")
            Me.dcCalc_T34 = MyBase.Columns("Calc_T34")
            Me.dcT102EccImpSost = MyBase.Columns("T102EccImpSost")
            Me.dcT102c2 = MyBase.Columns("T102c2")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub


#End Region

    End Class

#End Region

End Class
