' Defines ds750_034, a typed data set that holds one table named 750_034, together with its typed
' table _750_034DataTable and its row class _750_034Row. All three are built on DataSetBase,
' DataTableBase and DataRowBase from the imported framework namespace. The data set either creates
' the table or rebuilds it from a stored schema during deserialization, and keeps a cached
' reference to it. The table keeps one cached DataColumn field per column and hands each one out
' through a ...Column property. Each row caches its owning table when it is built and sends every
' typed property through the base helpers GetFieldString, GetFieldShort, GetFieldLong,
' GetFieldInt, GetFieldDec and SetField, passing the cell together with the column's name.
' InitVars must run whenever the table object in Tables changes, so that the cached references
' follow the live objects.
Option Explicit On
Option Strict Off
Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Collections
Imports System.Xml.Serialization
Imports System.Data.SqlClient

<System.Serializable()> _
<System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_034
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' Cached reference to the typed table in this data set's Tables collection. InitClass sets it
    ''' to the table it builds, and InitVars reads it again by name. It stays Nothing when a
    ''' deserialized schema has no 750_034 table, and the _750_034 property then returns Nothing.
    ''' </summary>
    Private dt750_034 As _750_034DataTable

    ''' <summary>
    ''' Builds a fresh data set. The base constructor runs first, then InitClass sets the data set
    ''' name, turns constraints on and adds one empty typed table made by the table's parameterless
    ''' constructor.
    ''' </summary>
    Public Sub New()

        MyBase.New()
        ' InitClass has to run here because nothing else adds the table on this path. Without it,
        ' Tables stays empty and the cached field and the _750_034 property stay Nothing.
        InitClass()

    End Sub

    '''<summary>
    ''' Costruttore usato in fase di Deserializzazione
    '''</summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' Calls the base constructor without the serialization arguments. The schema and the rows
        ' held in info are read by the steps below, not by the base class on this path.
        MyBase.New()

        ' SerializationInfo.GetValue throws SerializationException when no entry named XmlSchema
        ' was stored. The Nothing test below therefore only catches an entry that was stored with
        ' a Nothing value, and sends that case down the InitClass branch.
        Dim schema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not (schema Is Nothing) Then
            ' A scratch data set receives the stored schema, so that table names, columns and
            ' settings can be read from it before anything is merged into this instance.
            Dim ds As New DataSet()
            ' ReadXmlSchema loads structure only. After this line ds holds tables and columns but
            ' no rows, and the rows are read later by GetSerializationData.
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(schema)))
            ' The typed table goes in before the merge so Merge fills it instead of adding a plain
            ' DataTable with the same name. The constructor used here copies only the table name.
            ' Bridator columns come from the merge.
            If (Not (ds.Tables("750_034")) Is Nothing) Then Me.Tables.Add(New _750_034DataTable(ds.Tables("750_034")))
            ' The data set name and the constraint flag come from the stored schema, not from
            ' InitClass. A data set that was serialized with EnforceConstraints False therefore
            ' comes back with constraints off, and a renamed data set keeps its stored name.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With preserveChanges False and MissingSchemaAction.Add, every column and table that
            ' the schema has and this instance lacks is copied in. Any table in the schema other
            ' than 750_034 arrives as a plain DataTable, because only 750_034 was added beforehand
            ' as a typed table.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Runs after the merge, so the cached field points at the table that is now in Tables
            ' and that table's own InitVars runs once its merged columns exist. Moving this call
            ' before Merge would let the table see an empty column list.
            Me.InitVars()
        Else
            ' With no schema, the data set is built with bridator default table, the same as with the
            ' public constructor.
            Me.InitClass()
        End If
        ' DataSet.GetSerializationData reads the stored rows into the tables set up above. It
        ' comes last on both branches, so the rows always meet a table whose columns are already
        ' in place.
        Me.GetSerializationData(info, context)

    End Sub

    ''' <summary>
    ''' Reads the typed table back from Tables by name into the cached field, then lets the table
    ''' refresh its own cached state. The deserialization constructor and Clone call it. Any code
    ''' that replaces the table in Tables has to call it as well, or the _750_034 property keeps
    ''' returning the old table.
    ''' </summary>
    Friend Overloads Sub InitVars()
        ' The name lookup returns Nothing when no table is called 750_034, and CType then leaves
        ' the field Nothing. A table with that name that is not a _750_034DataTable makes CType
        ' throw InvalidCastException instead.
        dt750_034 = CType(Me.Tables("750_034"), _750_034DataTable)
        ' The guard skips the table's InitVars when the lookup found nothing, which happens after
        ' deserializing a schema that has no 750_034 table.
        If Not (dt750_034 Is Nothing) Then dt750_034.InitVars()
    End Sub

    ''' <summary>
    ''' Builds the default content: the data set name, constraints turned on and one new typed
    ''' table. The public constructor and the no-schema branch of the deserialization constructor
    ''' both rely on it, so a change here affects both paths.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_034"
        Me.EnforceConstraints = True

        ' The parameterless table constructor is used here, so the table runs its own InitClass.
        ' The copy built from a stored schema during deserialization does not run it.
        dt750_034 = New _750_034DataTable()
        ' The same object is stored in the field and added to Tables, so the field and the
        ' collection agree until Clone or deserialization puts a different table in place.
        Me.Tables.Add(dt750_034)
    End Sub

    ''' <summary>
    ''' Impedisce la serializzazione delle tabelle
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False tells design-time serializers to leave the Tables collection out of what
        ' they persist. The constructors add the table themselves, so nothing is lost from the
        ' built object.
        Return False
    End Function

    ''' <summary>
    ''' Impedisce la serializzazione delle Relazioni
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' Same rule for Relations: returning False keeps the Relations collection out of persisted
        ' output.
        Return False
    End Function

    ''' <summary>
    ''' Restituisce la tabella del dataset che ha il type passato
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        ' Walks Tables in collection order and returns the first table whose runtime type equals
        ' objtype. With only one typed table this is the 750_034 table for
        ' GetType(_750_034DataTable) and Nothing for most other types.
        Dim dt As System.Data.DataTable
        For Each dt In Me.Tables
            ' The type must match exactly, so a table of a derived type is not returned for bridator
            ' base type.
            If Object.Equals(dt.GetType, objtype) Then
                ' CType throws InvalidCastException if objtype matches a table whose type does not
                ' derive from DataTableBase, for example GetType(DataTable) when a plain table was
                ' merged in during deserialization.
                Return CType(dt, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next
        ' Reached when no table has exactly that type. This includes objtype Nothing, because
        ' Object.Equals returns False when one side is Nothing and the other is not.
        Return Nothing
    End Function

    Public ReadOnly Property _750_034() As _750_034DataTable
        Get
            ' Returns the cached field rather than a fresh lookup, so the value is only as current
            ' as the last call to InitClass or InitVars.
            Return Me.dt750_034
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        ' The clone's tables are copies. Bridator field must be re-pointed at the table in bridator own
        ' Tables collection, or it would keep a table the clone does not hold.
        Dim cln As ds750_034 = CType(MyBase.Clone, ds750_034)
        ' The cast on the line above succeeds because DataSet.Clone creates an instance of the
        ' runtime type. The copy then refreshes its own field and its table's cached state.
        cln.InitVars()
        ' The clone holds structure only: DataSet.Clone copies tables, relations and constraints
        ' but no rows.
        Return cln
    End Function

#Region " Tabella [750_034] "
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_034DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        ''' <summary>
        ''' One cached DataColumn field per column of the table. The ...Column properties return
        ''' these fields as they are, and the row class reads and writes cells through them, so each
        ''' field must refer to a column of this same table instance.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcCalc_X As DataColumn
        Private dcForzaQuadro As DataColumn
        Private dcIniUtiCre As DataColumn
        ''' <summary>
        ''' Fields for the X1 line. It has two extra columns, X1_DI and X1_DaRT, ahead of the
        ''' Debito, Cred, Ecc, Rimb and Comp set that the other X lines repeat in whole or in part.
        ''' </summary>
        Private dcX1_DI As DataColumn
        Private dcX1_DaRT As DataColumn
        Private dcX1Debito As DataColumn
        Private dcX1Cred As DataColumn
        Private dcX1Ecc As DataColumn
        Private dcX1Rimb As DataColumn
        Private dcX1Comp As DataColumn
        Private dcX2Debito As DataColumn
        Private dcX2Cred As DataColumn
        Private dcX2Ecc As DataColumn
        Private dcX2Rimb As DataColumn
        Private dcX2Comp As DataColumn
        ''' <summary>
        ''' X3 has Debito, Ecc, Rimb and Comp but no Cred field. Among the X lines only X1, X2, X14,
        ''' X20, X24 and X25 have a Cred field.
        ''' </summary>
        Private dcX3Debito As DataColumn
        Private dcX3Ecc As DataColumn
        Private dcX3Rimb As DataColumn
        Private dcX3Comp As DataColumn
        Private dcX4Debito As DataColumn
        Private dcX4Ecc As DataColumn
        Private dcX4Rimb As DataColumn
        ''' <summary>
        ''' The X4A fields are declared straight after the X4 fields. Like X4, the group has Debito,
        ''' Ecc and Rimb only, with no Cred or Comp field.
        ''' </summary>
        Private dcX4ADebito As DataColumn
        Private dcX4AEcc As DataColumn
        Private dcX4ARimb As DataColumn
        Private dcX5Debito As DataColumn
        Private dcX5Ecc As DataColumn
        Private dcX5Rimb As DataColumn
        Private dcX6Debito As DataColumn
        Private dcX6Ecc As DataColumn
        Private dcX6Rimb As DataColumn
        Private dcX6Comp As DataColumn
        Private dcX7Debito As DataColumn
        Private dcX7Ecc As DataColumn
        Private dcX7Rimb As DataColumn
        Private dcX8Debito As DataColumn
        Private dcX8Ecc As DataColumn
        Private dcX8Rimb As DataColumn
        Private dcX8Comp As DataColumn
        Private dcX9Debito As DataColumn
        Private dcX9Ecc As DataColumn
        Private dcX9Rimb As DataColumn
        Private dcX9Comp As DataColumn
        Private dcX10Debito As DataColumn
        Private dcX10Ecc As DataColumn
        Private dcX10Rimb As DataColumn
        Private dcX10Comp As DataColumn
        Private dcX11Debito As DataColumn
        Private dcX11Ecc As DataColumn
        Private dcX11Rimb As DataColumn
        Private dcX11Comp As DataColumn
        Private dcX12Debito As DataColumn
        Private dcX12Ecc As DataColumn
        Private dcX12Rimb As DataColumn
        Private dcX12Comp As DataColumn
        Private dcX13Debito As DataColumn
        Private dcX13Ecc As DataColumn
        Private dcX13Rimb As DataColumn
        Private dcX13Comp As DataColumn
        ''' <summary>
        ''' X14 has its own pair of extra columns, X14_DI and X14_DaRQ, in the same position that
        ''' X1_DI and X1_DaRT hold for X1.
        ''' </summary>
        Private dcX14_DI As DataColumn
        Private dcX14_DaRQ As DataColumn
        Private dcX14Debito As DataColumn
        Private dcX14Cred As DataColumn
        Private dcX14Ecc As DataColumn
        Private dcX14Rimb As DataColumn
        Private dcX14Comp As DataColumn
        Private dcX15Debito As DataColumn
        Private dcX15Ecc As DataColumn
        Private dcX15Rimb As DataColumn
        Private dcX16Debito As DataColumn
        Private dcX16Ecc As DataColumn
        Private dcX16Rimb As DataColumn
        Private dcX16Comp As DataColumn
        Private dcX17Debito As DataColumn
        Private dcX17Ecc As DataColumn
        Private dcX17Rimb As DataColumn
        Private dcX17Comp As DataColumn
        Private dcX18Debito As DataColumn
        Private dcX18Ecc As DataColumn
        Private dcX18Rimb As DataColumn
        Private dcX18Comp As DataColumn
        ''' <summary>
        ''' The X lines go from X18 to X21 here. The X19 and X20 fields are declared further down,
        ''' after the ImpAdegEsIni field, so a search by position misses them.
        ''' </summary>
        Private dcX21Debito As DataColumn
        Private dcX21Ecc As DataColumn
        Private dcX21Rimb As DataColumn
        ''' <summary>
        ''' X24 and X25 both have an extra column with the _DaRW suffix, unlike the _DaRT of X1 and
        ''' the _DaRQ of X14.
        ''' </summary>
        Private dcX24_DI As DataColumn
        Private dcX24_DaRW As DataColumn
        Private dcX24Debito As DataColumn
        Private dcX24Cred As DataColumn
        Private dcX24Ecc As DataColumn
        Private dcX24Rimb As DataColumn
        Private dcX24Comp As DataColumn
        Private dcX25_DI As DataColumn
        Private dcX25_DaRW As DataColumn
        Private dcX25Debito As DataColumn
        Private dcX25Cred As DataColumn
        Private dcX25Ecc As DataColumn
        Private dcX25Rimb As DataColumn
        Private dcX25Comp As DataColumn
        Private dcSezIITotComp As DataColumn
        Private dcNumRighi_SezII As DataColumn
        Private dcUtiCreQuaRQ As DataColumn
        Private dcUtiCreAltri_I As DataColumn
        Private dcUtiCreAltri_III As DataColumn
        Private dcModCompInt As DataColumn
        Private dcSezII_EccCre As DataColumn
        Private dcSezII_Rimb As DataColumn
        ''' <summary>
        ''' The X35 fields hold codes and text rather than amounts. The row class types
        ''' X35EsoneroGar as a Short checked against a code list and reads the other X35 fields as
        ''' strings.
        ''' </summary>
        Private dcX35EsoneroGar As DataColumn
        Private dcX35Firma As DataColumn
        Private dcX35Interpello As DataColumn
        Private dcX35_A As DataColumn
        Private dcX35_B As DataColumn
        Private dcX35_C As DataColumn
        Private dcX35Firma_2 As DataColumn
        Private dcNumModSezIV As DataColumn
        Private dcTotSez_IV As DataColumn
        Private dcX51Ecc As DataColumn
        Private dcX51DiCui As DataColumn
        Private dcX51Rit As DataColumn
        Private dcX51CreRimb As DataColumn
        Private dcX51CreUt As DataColumn
        Private dcIrap_Cred As DataColumn
        Private dcIrap_Ecc As DataColumn
        Private dcIrap_Rimb As DataColumn
        Private dcIrap_Comp As DataColumn
        Private dcRipTributi As DataColumn
        ''' <summary>
        ''' From TotCreF24_RX on, the row class reads most amount columns as Decimal through
        ''' GetFieldDec. The X line amounts above are read as Long through GetFieldLong.
        ''' </summary>
        Private dcTotCreF24_RX As DataColumn
        Private dcTotCreF24_IQ As DataColumn
        Private dcIS90 As DataColumn
        Private dcTotCreF24 As DataColumn
        Private dcImpSosRidEsPrec As DataColumn
        Private dcImpSosRidEsCorr As DataColumn
        Private dcImpSosRidRate As DataColumn
        Private dcFlagUtiCre As DataColumn
        Private dcSalIrap As DataColumn
        Private dcAcc1Irap As DataColumn
        Private dcImpSostQ49 As DataColumn
        Private dcAcc1Etica As DataColumn
        Private dcSalIVAFE As DataColumn
        Private dcAcc1IVAFE As DataColumn
        Private dcSalIVIE As DataColumn
        Private dcAcc1IVIE As DataColumn
        Private dcDirCamPrinc As DataColumn
        Private dcDirCamUniLoc As DataColumn
        Private dcDirCamTot As DataColumn
        Private dcIvaStuE As DataColumn
        Private dcIvaStuF As DataColumn
        Private dcIvaStuG As DataColumn
        Private dcIvaStu As DataColumn
        Private dcSalSostQ8 As DataColumn
        Private dcImpSostQ14 As DataColumn
        Private dcImpSostQ19Man As DataColumn
        Private dcImpSostQ19 As DataColumn
        Private dcImpSostQ24 As DataColumn
        Private dcImpSostQ25c4 As DataColumn
        Private dcImpSostQ25c6 As DataColumn
        Private dcImpSostQ28 As DataColumn
        Private dcImpSostQ69_1 As DataColumn
        Private dcImpSosNoleggio As DataColumn
        Private dcImpSostQ97 As DataColumn
        Private dcImpSostQ98 As DataColumn
        Private dcDataScad As DataColumn
        Private dcImpAdegEsIni_Giu As DataColumn
        Private dcSalSostT10 As DataColumn
        Private dcSalSostT29 As DataColumn
        Private dcSalSostT39 As DataColumn
        Private dcSalSostT105T106_II As DataColumn
        Private dcSalSostT107T108 As DataColumn
        Private dcImpUtiliAssogRM As DataColumn
        Private dcSalSostM17 As DataColumn
        Private dcSalSostM18 As DataColumn
        Private dcSostM_SezVII As DataColumn
        Private dcSostM_SezVII_I As DataColumn
        Private dcImpSost20_Q14_5 As DataColumn
        Private dcImpSost20_Q92_5 As DataColumn
        Private dcImpSost20_Q93_5 As DataColumn
        Private dcImpSost21_Q14_4 As DataColumn
        Private dcImpSost22_Q14_3 As DataColumn
        Private dcImpSost22_Q19_3 As DataColumn
        Private dcImpSost22_Q19_3Rid As DataColumn
        Private dcImpSost22_Q24_3 As DataColumn
        Private dcImpSost22_Q92_III As DataColumn
        Private dcImpSost22_Q93_3 As DataColumn
        Private dcImpSost22_Q100_3 As DataColumn
        Private dcImpSost22_Q110_3 As DataColumn
        Private dcTotSaldo As DataColumn
        Private dcTotCreDimI As DataColumn
        Private dcTotVersI As DataColumn
        Private dcAcc2Irap As DataColumn
        Private dcAcc2Etica As DataColumn
        Private dcAcc2IVAFE As DataColumn
        Private dcAcc2IVIE As DataColumn
        Private dcAcc2Cripto As DataColumn
        Private dcTot2Acc As DataColumn
        Private dcTotCreDimII As DataColumn
        Private dcTotVersII As DataColumn
        Private dcTotVers As DataColumn
        Private dcImpSost21_Q14_5 As DataColumn
        Private dcImpSost22_Q14_4 As DataColumn
        Private dcImpSost22_Q14_5 As DataColumn
        Private dcImpSost22_Q92_5 As DataColumn
        Private dcImpSost22_Q92_6 As DataColumn
        Private dcImpSost22_Q93_5 As DataColumn
        Private dcImpSost22_Q93_6 As DataColumn
        Private dcImpSost22_Q110_5 As DataColumn
        Private dcImpSost22_Q110_6 As DataColumn
        Private dcImpSost23_Q14_3 As DataColumn
        Private dcImpSost23_Q14_4 As DataColumn
        Private dcImpSost23_Q14_5 As DataColumn
        Private dcImpSost23_Q19_3 As DataColumn
        Private dcImpSost23_Q19_3Rid As DataColumn
        Private dcImpSost23_Q24_3 As DataColumn
        Private dcImpSost23_RM_3NovNew As DataColumn
        Private dcImpSost23_RT_3NovNew As DataColumn
        Private dcImpSost23_RT_3GiuNew As DataColumn
        Private dcImpSosResidua As DataColumn
        Private dcAnnotazioni As DataColumn
        Private dcCalc_Cam As DataColumn
        Private dcTipoSez As DataColumn
        Private dcCodEnteLoc As DataColumn
        Private dcPercMagg As DataColumn
        Private dcImpMagg As DataColumn
        Private dcTipoSogg As DataColumn
        Private dcTipoCateg As DataColumn
        Private dcConfFatt As DataColumn
        Private dcCalc_Fatt As DataColumn
        Private dcE_Fatturato As DataColumn
        Private dcIscritto As DataColumn
        Private dcIscrittoREA As DataColumn
        Private dcDirCamDovuto As DataColumn
        Private dcDirCamVers As DataColumn
        Private dcNumUniLoc As DataColumn
        Private dcDirCamDovLoc As DataColumn
        Private dcDirCamVersSede As DataColumn
        Private dcDirCamAnnoRif As DataColumn
        Private dcDirAnnuo As DataColumn
        Private dcDirAnnuoTot As DataColumn
        Private dcPagato As DataColumn
        Private dcSalIrapP As DataColumn
        Private dcAcc1IrapP As DataColumn
        Private dcSalAltreImpP As DataColumn
        Private dcTotSalP As DataColumn
        Private dcTotCreDimIP As DataColumn
        Private dcTotVersIP As DataColumn
        Private dcAcc2IrapP As DataColumn
        Private dcAcc2EticaP As DataColumn
        Private dcTot2AccP As DataColumn
        Private dcTotCreDimIIP As DataColumn
        Private dcTotVersIIP As DataColumn
        Private dcTotVersP As DataColumn
        Private dcSalIrapD As DataColumn
        Private dcAcc1IrapD As DataColumn
        Private dcIvaParD As DataColumn
        Private dcIvaStuD As DataColumn
        Private dcTotMagStudiD As DataColumn
        Private dcSalAltreImpD As DataColumn
        Private dcTotSalD As DataColumn
        Private dcTotCreDimID As DataColumn
        Private dcTotVersID As DataColumn
        Private dcAcc2IrapD As DataColumn
        Private dcAcc2EticaD As DataColumn
        Private dcTot2AccD As DataColumn
        Private dcTotCreDimIID As DataColumn
        Private dcTotVersIID As DataColumn
        Private dcTotVersD As DataColumn
        Private dcSaldoDebCred As DataColumn
        Private dcIva_No241 As DataColumn
        Private dcIva_NoVistoConf As DataColumn
        Private dcCreImp As DataColumn
        Private dcIR30 As DataColumn
        Private dcPrato As DataColumn
        ''' <summary>
        ''' W2_CalcCredIRES, W_CalcCredIRES and W8_CalcCredIRES are three separate fields. Their row
        ''' setters each check against the same code list, 0 to 6.
        ''' </summary>
        Private dcW2_CalcCredIRES As DataColumn
        Private dcW_CalcCredIRES As DataColumn
        Private dcW8_CalcCredIRES As DataColumn
        Private dcTipoCalcolo As DataColumn
        Private dcCalc_RavvAcc As DataColumn
        Private dcIAccIrap_Prec As DataColumn
        Private dcIIAccIrap_Prec As DataColumn
        Private dcIAccIrapVers_Prec As DataColumn
        Private dcIIAccIrapVers_Prec As DataColumn
        Private dcIAccIrap_Ric As DataColumn
        Private dcIIAccIrap_Ric As DataColumn
        Private dcR_IAccIrap_Prec As DataColumn
        Private dcR_IIAccIrap_Prec As DataColumn
        Private dcImpSostQ96 As DataColumn
        Private dcImpSost24_Q96 As DataColumn
        Private dcImpSost24_Q97 As DataColumn
        Private dcImpSost23_Q92Min3_3 As DataColumn
        Private dcImpSost23_Q92Sup3_5 As DataColumn
        Private dcImpSost23_Q92Sup3_6 As DataColumn
        Private dcImpSost23_Q93Min3_3 As DataColumn
        Private dcImpSost23_Q93Sup3_5 As DataColumn
        Private dcImpSost23_Q93Sup3_6 As DataColumn
        Private dcImpSost24_Q14_2 As DataColumn
        Private dcImpSost24_Q14_3 As DataColumn
        Private dcImpSost24_Q14_4 As DataColumn
        Private dcImpSost24_Q14_5 As DataColumn
        Private dcImpSost24_Q19_2 As DataColumn
        Private dcImpSost24_Q19_2Rid As DataColumn
        Private dcImpSost24_Q19_3 As DataColumn
        Private dcImpSost24_Q19_3Rid As DataColumn
        Private dcImpSost24_Q24_2 As DataColumn
        Private dcImpSost24_Q24_3 As DataColumn
        Private dcImpSost24_RM_3Nov As DataColumn
        Private dcImpSost24_RM_2Giu As DataColumn
        Private dcImpSost24_RM_3Giu As DataColumn
        Private dcImpSost24_RT105 As DataColumn
        Private dcImpSost24_RT107 As DataColumn
        Private dcImpAdegEsIni As DataColumn
        Private dcX20Debito As DataColumn
        Private dcX20Cred As DataColumn
        Private dcX20Ecc As DataColumn
        Private dcX20Rimb As DataColumn
        Private dcX20Comp As DataColumn
        Private dcImpCripto As DataColumn
        Private dcAcc1Cripto As DataColumn
        Private dcImpSost23_Q14_2 As DataColumn
        Private dcImpSost23_Q19_2 As DataColumn
        Private dcImpSost23_Q19_2Rid As DataColumn
        Private dcImpSost23_Q24_2 As DataColumn
        Private dcDaVers23_RM_Nov_2 As DataColumn
        Private dcDaVers23_RT105_Nov_2 As DataColumn
        Private dcDaVers23_RT107_Set_2 As DataColumn
        Private dcImpSost23_Q92_2 As DataColumn
        Private dcImpSost23_Q92_3 As DataColumn
        Private dcImpSost23_Q93_2 As DataColumn
        Private dcImpSost23_Q93_3 As DataColumn
        Private dcImpSost23_Q92_4 As DataColumn
        Private dcImpSost23_Q93_4 As DataColumn
        Private dcX19Debito As DataColumn
        Private dcX19Ecc As DataColumn
        Private dcX19Rimb As DataColumn
        ''' <summary>
        ''' Sys_NumArc, Sys_Identity and Sys_NumDic close the list. Sys_NumArc is also the name of
        ''' the third value that FindByKey passes to Rows.Find, after ChiavePadre and ChiaveCustom.
        ''' </summary>
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' The name "750_034" must match the name that ds750_034 looks up in bridator deserialization
        ''' constructor and InitVars.
        ''' </summary>
        Friend Sub New()
            ' The name passed to the base constructor becomes the TableName that Tables indexes
            ' by. ds750_034 looks the table up by that name in InitVars.
            MyBase.New("750_034")
            ' Only this constructor calls the table's InitClass. The constructor that takes a
            ' DataTable does not call it.
            InitClass()
            ' These five base settings get fixed values. The constructor that takes a DataTable
            ' assigns the same values, so a table rebuilt during deserialization matches one built
            ' here. Any change to a value has to be made in both constructors.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            ' The program namespace must match the obbedor program that owns this table.
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Used during deserialization with the table read from the stored schema. Only that
        ''' table's TableName is taken. A Nothing argument throws NullReferenceException when
        ''' TableName is read.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' The same fixed settings as the parameterless constructor, repeated here because this
            ' path never runs that constructor.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

    End Class

#End Region
End Class

Partial Public Class ds750_034
    Inherits DataSetBase
    Partial Public Class _750_034DataTable
        Inherits DataTableBase
#Region "Column"
        ''' <summary>
        ''' Each ...Column property returns the cached field unchanged, with no lookup by name. The
        ''' row class reads these properties both to reach the cell and to get the ColumnName it
        ''' passes to the base helpers, so both uses always see the same column object.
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
        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property
        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        Public ReadOnly Property Calc_XColumn() As DataColumn
            Get
                Return Me.dcCalc_X
            End Get
        End Property
        Public ReadOnly Property ForzaQuadroColumn() As DataColumn
            Get
                Return Me.dcForzaQuadro
            End Get
        End Property
        Public ReadOnly Property IniUtiCreColumn() As DataColumn
            Get
                Return Me.dcIniUtiCre
            End Get
        End Property
        ''' <summary>
        ''' X1_DIColumn and X1_DaRTColumn expose the two extra X1 columns. The row class reads both
        ''' as Long, like the other X1 amounts.
        ''' </summary>
        Public ReadOnly Property X1_DIColumn() As DataColumn
            Get
                Return Me.dcX1_DI
            End Get
        End Property
        Public ReadOnly Property X1_DaRTColumn() As DataColumn
            Get
                Return Me.dcX1_DaRT
            End Get
        End Property
        Public ReadOnly Property X1DebitoColumn() As DataColumn
            Get
                Return Me.dcX1Debito
            End Get
        End Property
        Public ReadOnly Property X1CredColumn() As DataColumn
            Get
                Return Me.dcX1Cred
            End Get
        End Property
        Public ReadOnly Property X1EccColumn() As DataColumn
            Get
                Return Me.dcX1Ecc
            End Get
        End Property
        Public ReadOnly Property X1RimbColumn() As DataColumn
            Get
                Return Me.dcX1Rimb
            End Get
        End Property
        Public ReadOnly Property X1CompColumn() As DataColumn
            Get
                Return Me.dcX1Comp
            End Get
        End Property
        Public ReadOnly Property X2DebitoColumn() As DataColumn
            Get
                Return Me.dcX2Debito
            End Get
        End Property
        Public ReadOnly Property X2CredColumn() As DataColumn
            Get
                Return Me.dcX2Cred
            End Get
        End Property
        Public ReadOnly Property X2EccColumn() As DataColumn
            Get
                Return Me.dcX2Ecc
            End Get
        End Property
        Public ReadOnly Property X2RimbColumn() As DataColumn
            Get
                Return Me.dcX2Rimb
            End Get
        End Property
        Public ReadOnly Property X2CompColumn() As DataColumn
            Get
                Return Me.dcX2Comp
            End Get
        End Property
        ''' <summary>
        ''' The X3 properties skip Cred, matching the fields: X3 has Debito, Ecc, Rimb and Comp
        ''' only.
        ''' </summary>
        Public ReadOnly Property X3DebitoColumn() As DataColumn
            Get
                Return Me.dcX3Debito
            End Get
        End Property
        Public ReadOnly Property X3EccColumn() As DataColumn
            Get
                Return Me.dcX3Ecc
            End Get
        End Property
        Public ReadOnly Property X3RimbColumn() As DataColumn
            Get
                Return Me.dcX3Rimb
            End Get
        End Property
        Public ReadOnly Property X3CompColumn() As DataColumn
            Get
                Return Me.dcX3Comp
            End Get
        End Property
        ''' <summary>
        ''' X4 exposes Debito, Ecc and Rimb, then the separate X4A set follows.
        ''' </summary>
        Public ReadOnly Property X4DebitoColumn() As DataColumn
            Get
                Return Me.dcX4Debito
            End Get
        End Property
        Public ReadOnly Property X4EccColumn() As DataColumn
            Get
                Return Me.dcX4Ecc
            End Get
        End Property
        Public ReadOnly Property X4RimbColumn() As DataColumn
            Get
                Return Me.dcX4Rimb
            End Get
        End Property
        ''' <summary>
        ''' X4A is bridator own group with bridator own three fields, next to X4 and apart from it.
        ''' Reading X4 members never touches the X4A columns.
        ''' </summary>
        Public ReadOnly Property X4ADebitoColumn() As DataColumn
            Get
                Return Me.dcX4ADebito
            End Get
        End Property
        Public ReadOnly Property X4AEccColumn() As DataColumn
            Get
                Return Me.dcX4AEcc
            End Get
        End Property
        Public ReadOnly Property X4ARimbColumn() As DataColumn
            Get
                Return Me.dcX4ARimb
            End Get
        End Property
        Public ReadOnly Property X5DebitoColumn() As DataColumn
            Get
                Return Me.dcX5Debito
            End Get
        End Property
        Public ReadOnly Property X5EccColumn() As DataColumn
            Get
                Return Me.dcX5Ecc
            End Get
        End Property
        Public ReadOnly Property X5RimbColumn() As DataColumn
            Get
                Return Me.dcX5Rimb
            End Get
        End Property
        Public ReadOnly Property X6DebitoColumn() As DataColumn
            Get
                Return Me.dcX6Debito
            End Get
        End Property
        Public ReadOnly Property X6EccColumn() As DataColumn
            Get
                Return Me.dcX6Ecc
            End Get
        End Property
        Public ReadOnly Property X6RimbColumn() As DataColumn
            Get
                Return Me.dcX6Rimb
            End Get
        End Property
        Public ReadOnly Property X6CompColumn() As DataColumn
            Get
                Return Me.dcX6Comp
            End Get
        End Property
        Public ReadOnly Property X7DebitoColumn() As DataColumn
            Get
                Return Me.dcX7Debito
            End Get
        End Property
        Public ReadOnly Property X7EccColumn() As DataColumn
            Get
                Return Me.dcX7Ecc
            End Get
        End Property
        Public ReadOnly Property X7RimbColumn() As DataColumn
            Get
                Return Me.dcX7Rimb
            End Get
        End Property
        Public ReadOnly Property X8DebitoColumn() As DataColumn
            Get
                Return Me.dcX8Debito
            End Get
        End Property
        Public ReadOnly Property X8EccColumn() As DataColumn
            Get
                Return Me.dcX8Ecc
            End Get
        End Property
        Public ReadOnly Property X8RimbColumn() As DataColumn
            Get
                Return Me.dcX8Rimb
            End Get
        End Property
        Public ReadOnly Property X8CompColumn() As DataColumn
            Get
                Return Me.dcX8Comp
            End Get
        End Property
        Public ReadOnly Property X9DebitoColumn() As DataColumn
            Get
                Return Me.dcX9Debito
            End Get
        End Property
        Public ReadOnly Property X9EccColumn() As DataColumn
            Get
                Return Me.dcX9Ecc
            End Get
        End Property
        Public ReadOnly Property X9RimbColumn() As DataColumn
            Get
                Return Me.dcX9Rimb
            End Get
        End Property
        Public ReadOnly Property X9CompColumn() As DataColumn
            Get
                Return Me.dcX9Comp
            End Get
        End Property
        Public ReadOnly Property X10DebitoColumn() As DataColumn
            Get
                Return Me.dcX10Debito
            End Get
        End Property
        Public ReadOnly Property X10EccColumn() As DataColumn
            Get
                Return Me.dcX10Ecc
            End Get
        End Property
        Public ReadOnly Property X10RimbColumn() As DataColumn
            Get
                Return Me.dcX10Rimb
            End Get
        End Property
        Public ReadOnly Property X10CompColumn() As DataColumn
            Get
                Return Me.dcX10Comp
            End Get
        End Property
        Public ReadOnly Property X11DebitoColumn() As DataColumn
            Get
                Return Me.dcX11Debito
            End Get
        End Property
        Public ReadOnly Property X11EccColumn() As DataColumn
            Get
                Return Me.dcX11Ecc
            End Get
        End Property
        Public ReadOnly Property X11RimbColumn() As DataColumn
            Get
                Return Me.dcX11Rimb
            End Get
        End Property
        Public ReadOnly Property X11CompColumn() As DataColumn
            Get
                Return Me.dcX11Comp
            End Get
        End Property
        Public ReadOnly Property X12DebitoColumn() As DataColumn
            Get
                Return Me.dcX12Debito
            End Get
        End Property
        Public ReadOnly Property X12EccColumn() As DataColumn
            Get
                Return Me.dcX12Ecc
            End Get
        End Property
        Public ReadOnly Property X12RimbColumn() As DataColumn
            Get
                Return Me.dcX12Rimb
            End Get
        End Property
        Public ReadOnly Property X12CompColumn() As DataColumn
            Get
                Return Me.dcX12Comp
            End Get
        End Property
        Public ReadOnly Property X13DebitoColumn() As DataColumn
            Get
                Return Me.dcX13Debito
            End Get
        End Property
        Public ReadOnly Property X13EccColumn() As DataColumn
            Get
                Return Me.dcX13Ecc
            End Get
        End Property
        Public ReadOnly Property X13RimbColumn() As DataColumn
            Get
                Return Me.dcX13Rimb
            End Get
        End Property
        Public ReadOnly Property X13CompColumn() As DataColumn
            Get
                Return Me.dcX13Comp
            End Get
        End Property
        Public ReadOnly Property X14_DIColumn() As DataColumn
            Get
                Return Me.dcX14_DI
            End Get
        End Property
        Public ReadOnly Property X14_DaRQColumn() As DataColumn
            Get
                Return Me.dcX14_DaRQ
            End Get
        End Property
        ''' <summary>
        ''' X14 has the full Debito, Cred, Ecc, Rimb and Comp set after its two extra columns.
        ''' </summary>
        Public ReadOnly Property X14DebitoColumn() As DataColumn
            Get
                Return Me.dcX14Debito
            End Get
        End Property
        Public ReadOnly Property X14CredColumn() As DataColumn
            Get
                Return Me.dcX14Cred
            End Get
        End Property
        Public ReadOnly Property X14EccColumn() As DataColumn
            Get
                Return Me.dcX14Ecc
            End Get
        End Property
        Public ReadOnly Property X14RimbColumn() As DataColumn
            Get
                Return Me.dcX14Rimb
            End Get
        End Property
        Public ReadOnly Property X14CompColumn() As DataColumn
            Get
                Return Me.dcX14Comp
            End Get
        End Property
        Public ReadOnly Property X15DebitoColumn() As DataColumn
            Get
                Return Me.dcX15Debito
            End Get
        End Property
        Public ReadOnly Property X15EccColumn() As DataColumn
            Get
                Return Me.dcX15Ecc
            End Get
        End Property
        Public ReadOnly Property X15RimbColumn() As DataColumn
            Get
                Return Me.dcX15Rimb
            End Get
        End Property
        Public ReadOnly Property X16DebitoColumn() As DataColumn
            Get
                Return Me.dcX16Debito
            End Get
        End Property
        Public ReadOnly Property X16EccColumn() As DataColumn
            Get
                Return Me.dcX16Ecc
            End Get
        End Property
        Public ReadOnly Property X16RimbColumn() As DataColumn
            Get
                Return Me.dcX16Rimb
            End Get
        End Property
        Public ReadOnly Property X16CompColumn() As DataColumn
            Get
                Return Me.dcX16Comp
            End Get
        End Property
        Public ReadOnly Property X17DebitoColumn() As DataColumn
            Get
                Return Me.dcX17Debito
            End Get
        End Property
        Public ReadOnly Property X17EccColumn() As DataColumn
            Get
                Return Me.dcX17Ecc
            End Get
        End Property
        Public ReadOnly Property X17RimbColumn() As DataColumn
            Get
                Return Me.dcX17Rimb
            End Get
        End Property
        Public ReadOnly Property X17CompColumn() As DataColumn
            Get
                Return Me.dcX17Comp
            End Get
        End Property
        Public ReadOnly Property X18DebitoColumn() As DataColumn
            Get
                Return Me.dcX18Debito
            End Get
        End Property
        Public ReadOnly Property X18EccColumn() As DataColumn
            Get
                Return Me.dcX18Ecc
            End Get
        End Property
        Public ReadOnly Property X18RimbColumn() As DataColumn
            Get
                Return Me.dcX18Rimb
            End Get
        End Property
        Public ReadOnly Property X18CompColumn() As DataColumn
            Get
                Return Me.dcX18Comp
            End Get
        End Property
        ''' <summary>
        ''' The X21 properties follow X18 directly. The X19 and X20 properties come later, in the
        ''' second block of column properties.
        ''' </summary>
        Public ReadOnly Property X21DebitoColumn() As DataColumn
            Get
                Return Me.dcX21Debito
            End Get
        End Property
        Public ReadOnly Property X21EccColumn() As DataColumn
            Get
                Return Me.dcX21Ecc
            End Get
        End Property
        Public ReadOnly Property X21RimbColumn() As DataColumn
            Get
                Return Me.dcX21Rimb
            End Get
        End Property
        ''' <summary>
        ''' X24_DIColumn and X24_DaRWColumn mirror the extra pair of X25 further on. Both lines use
        ''' the _DaRW suffix.
        ''' </summary>
        Public ReadOnly Property X24_DIColumn() As DataColumn
            Get
                Return Me.dcX24_DI
            End Get
        End Property
        Public ReadOnly Property X24_DaRWColumn() As DataColumn
            Get
                Return Me.dcX24_DaRW
            End Get
        End Property
        Public ReadOnly Property X24DebitoColumn() As DataColumn
            Get
                Return Me.dcX24Debito
            End Get
        End Property
        Public ReadOnly Property X24CredColumn() As DataColumn
            Get
                Return Me.dcX24Cred
            End Get
        End Property
        Public ReadOnly Property X24EccColumn() As DataColumn
            Get
                Return Me.dcX24Ecc
            End Get
        End Property
        Public ReadOnly Property X24RimbColumn() As DataColumn
            Get
                Return Me.dcX24Rimb
            End Get
        End Property
        Public ReadOnly Property X24CompColumn() As DataColumn
            Get
                Return Me.dcX24Comp
            End Get
        End Property
        Public ReadOnly Property X25_DIColumn() As DataColumn
            Get
                Return Me.dcX25_DI
            End Get
        End Property
        Public ReadOnly Property X25_DaRWColumn() As DataColumn
            Get
                Return Me.dcX25_DaRW
            End Get
        End Property
        Public ReadOnly Property X25DebitoColumn() As DataColumn
            Get
                Return Me.dcX25Debito
            End Get
        End Property
        Public ReadOnly Property X25CredColumn() As DataColumn
            Get
                Return Me.dcX25Cred
            End Get
        End Property
        Public ReadOnly Property X25EccColumn() As DataColumn
            Get
                Return Me.dcX25Ecc
            End Get
        End Property
        Public ReadOnly Property X25RimbColumn() As DataColumn
            Get
                Return Me.dcX25Rimb
            End Get
        End Property
        Public ReadOnly Property X25CompColumn() As DataColumn
            Get
                Return Me.dcX25Comp
            End Get
        End Property
        Public ReadOnly Property SezIITotCompColumn() As DataColumn
            Get
                Return Me.dcSezIITotComp
            End Get
        End Property
        Public ReadOnly Property NumRighi_SezIIColumn() As DataColumn
            Get
                Return Me.dcNumRighi_SezII
            End Get
        End Property
        Public ReadOnly Property UtiCreQuaRQColumn() As DataColumn
            Get
                Return Me.dcUtiCreQuaRQ
            End Get
        End Property
        Public ReadOnly Property UtiCreAltri_IColumn() As DataColumn
            Get
                Return Me.dcUtiCreAltri_I
            End Get
        End Property
        Public ReadOnly Property UtiCreAltri_IIIColumn() As DataColumn
            Get
                Return Me.dcUtiCreAltri_III
            End Get
        End Property
        Public ReadOnly Property ModCompIntColumn() As DataColumn
            Get
                Return Me.dcModCompInt
            End Get
        End Property
        Public ReadOnly Property SezII_EccCreColumn() As DataColumn
            Get
                Return Me.dcSezII_EccCre
            End Get
        End Property
        Public ReadOnly Property SezII_RimbColumn() As DataColumn
            Get
                Return Me.dcSezII_Rimb
            End Get
        End Property
        Public ReadOnly Property X35EsoneroGarColumn() As DataColumn
            Get
                Return Me.dcX35EsoneroGar
            End Get
        End Property
        Public ReadOnly Property X35FirmaColumn() As DataColumn
            Get
                Return Me.dcX35Firma
            End Get
        End Property
        Public ReadOnly Property X35InterpelloColumn() As DataColumn
            Get
                Return Me.dcX35Interpello
            End Get
        End Property
        Public ReadOnly Property X35_AColumn() As DataColumn
            Get
                Return Me.dcX35_A
            End Get
        End Property
        Public ReadOnly Property X35_BColumn() As DataColumn
            Get
                Return Me.dcX35_B
            End Get
        End Property
        Public ReadOnly Property X35_CColumn() As DataColumn
            Get
                Return Me.dcX35_C
            End Get
        End Property
        ''' <summary>
        ''' X35Firma_2 returns bridator own field, separate from X35Firma. The two are distinct
        ''' columns and can hold different values.
        ''' </summary>
        Public ReadOnly Property X35Firma_2Column() As DataColumn
            Get
                Return Me.dcX35Firma_2
            End Get
        End Property
        Public ReadOnly Property NumModSezIVColumn() As DataColumn
            Get
                Return Me.dcNumModSezIV
            End Get
        End Property
        Public ReadOnly Property TotSez_IVColumn() As DataColumn
            Get
                Return Me.dcTotSez_IV
            End Get
        End Property
        ''' <summary>
        ''' The X51 columns stand apart from the numbered X lines. In the row class each one is a
        ''' Long with a sign overload, like those lines.
        ''' </summary>
        Public ReadOnly Property X51EccColumn() As DataColumn
            Get
                Return Me.dcX51Ecc
            End Get
        End Property
        Public ReadOnly Property X51DiCuiColumn() As DataColumn
            Get
                Return Me.dcX51DiCui
            End Get
        End Property
        Public ReadOnly Property X51RitColumn() As DataColumn
            Get
                Return Me.dcX51Rit
            End Get
        End Property
        Public ReadOnly Property X51CreRimbColumn() As DataColumn
            Get
                Return Me.dcX51CreRimb
            End Get
        End Property
        Public ReadOnly Property X51CreUtColumn() As DataColumn
            Get
                Return Me.dcX51CreUt
            End Get
        End Property
        ''' <summary>
        ''' Irap_Cred, Irap_Ecc, Irap_Rimb and Irap_Comp use the same suffix set as the X lines. The
        ''' row class reads them as Long, unlike SalIrap and the other columns with Irap in the
        ''' name, which it reads as Decimal.
        ''' </summary>
        Public ReadOnly Property Irap_CredColumn() As DataColumn
            Get
                Return Me.dcIrap_Cred
            End Get
        End Property
        Public ReadOnly Property Irap_EccColumn() As DataColumn
            Get
                Return Me.dcIrap_Ecc
            End Get
        End Property
        Public ReadOnly Property Irap_RimbColumn() As DataColumn
            Get
                Return Me.dcIrap_Rimb
            End Get
        End Property
        Public ReadOnly Property Irap_CompColumn() As DataColumn
            Get
                Return Me.dcIrap_Comp
            End Get
        End Property
        ''' <summary>
        ''' RipTributiColumn backs a Short code field. Its row setter accepts only 0, 1 or 2.
        ''' </summary>
        Public ReadOnly Property RipTributiColumn() As DataColumn
            Get
                Return Me.dcRipTributi
            End Get
        End Property
        ''' <summary>
        ''' TotCreF24_RX, TotCreF24_IQ, IS90 and TotCreF24 each have their own column. The row class
        ''' reads them as Decimal and never sums one into another.
        ''' </summary>
        Public ReadOnly Property TotCreF24_RXColumn() As DataColumn
            Get
                Return Me.dcTotCreF24_RX
            End Get
        End Property
        Public ReadOnly Property TotCreF24_IQColumn() As DataColumn
            Get
                Return Me.dcTotCreF24_IQ
            End Get
        End Property
        Public ReadOnly Property IS90Column() As DataColumn
            Get
                Return Me.dcIS90
            End Get
        End Property
        Public ReadOnly Property TotCreF24Column() As DataColumn
            Get
                Return Me.dcTotCreF24
            End Get
        End Property
        Public ReadOnly Property ImpSosRidEsPrecColumn() As DataColumn
            Get
                Return Me.dcImpSosRidEsPrec
            End Get
        End Property
        Public ReadOnly Property ImpSosRidEsCorrColumn() As DataColumn
            Get
                Return Me.dcImpSosRidEsCorr
            End Get
        End Property
        Public ReadOnly Property ImpSosRidRateColumn() As DataColumn
            Get
                Return Me.dcImpSosRidRate
            End Get
        End Property
        ''' <summary>
        ''' FlagUtiCreColumn backs a Short code field. Its row setter accepts only 0 or 1.
        ''' </summary>
        Public ReadOnly Property FlagUtiCreColumn() As DataColumn
            Get
                Return Me.dcFlagUtiCre
            End Get
        End Property
        Public ReadOnly Property SalIrapColumn() As DataColumn
            Get
                Return Me.dcSalIrap
            End Get
        End Property
        Public ReadOnly Property Acc1IrapColumn() As DataColumn
            Get
                Return Me.dcAcc1Irap
            End Get
        End Property
        Public ReadOnly Property ImpSostQ49Column() As DataColumn
            Get
                Return Me.dcImpSostQ49
            End Get
        End Property
        Public ReadOnly Property Acc1EticaColumn() As DataColumn
            Get
                Return Me.dcAcc1Etica
            End Get
        End Property
        Public ReadOnly Property SalIVAFEColumn() As DataColumn
            Get
                Return Me.dcSalIVAFE
            End Get
        End Property
        Public ReadOnly Property Acc1IVAFEColumn() As DataColumn
            Get
                Return Me.dcAcc1IVAFE
            End Get
        End Property
        Public ReadOnly Property SalIVIEColumn() As DataColumn
            Get
                Return Me.dcSalIVIE
            End Get
        End Property
        Public ReadOnly Property Acc1IVIEColumn() As DataColumn
            Get
                Return Me.dcAcc1IVIE
            End Get
        End Property
        Public ReadOnly Property DirCamPrincColumn() As DataColumn
            Get
                Return Me.dcDirCamPrinc
            End Get
        End Property
        Public ReadOnly Property DirCamUniLocColumn() As DataColumn
            Get
                Return Me.dcDirCamUniLoc
            End Get
        End Property
        Public ReadOnly Property DirCamTotColumn() As DataColumn
            Get
                Return Me.dcDirCamTot
            End Get
        End Property
        Public ReadOnly Property IvaStuEColumn() As DataColumn
            Get
                Return Me.dcIvaStuE
            End Get
        End Property
        Public ReadOnly Property IvaStuFColumn() As DataColumn
            Get
                Return Me.dcIvaStuF
            End Get
        End Property
        Public ReadOnly Property IvaStuGColumn() As DataColumn
            Get
                Return Me.dcIvaStuG
            End Get
        End Property
        Public ReadOnly Property IvaStuColumn() As DataColumn
            Get
                Return Me.dcIvaStu
            End Get
        End Property
        Public ReadOnly Property SalSostQ8Column() As DataColumn
            Get
                Return Me.dcSalSostQ8
            End Get
        End Property
        Public ReadOnly Property ImpSostQ14Column() As DataColumn
            Get
                Return Me.dcImpSostQ14
            End Get
        End Property
        Public ReadOnly Property ImpSostQ19ManColumn() As DataColumn
            Get
                Return Me.dcImpSostQ19Man
            End Get
        End Property
        Public ReadOnly Property ImpSostQ19Column() As DataColumn
            Get
                Return Me.dcImpSostQ19
            End Get
        End Property
        Public ReadOnly Property ImpSostQ24Column() As DataColumn
            Get
                Return Me.dcImpSostQ24
            End Get
        End Property
        Public ReadOnly Property ImpSostQ25c4Column() As DataColumn
            Get
                Return Me.dcImpSostQ25c4
            End Get
        End Property
        Public ReadOnly Property ImpSostQ25c6Column() As DataColumn
            Get
                Return Me.dcImpSostQ25c6
            End Get
        End Property
        Public ReadOnly Property ImpSostQ28Column() As DataColumn
            Get
                Return Me.dcImpSostQ28
            End Get
        End Property
        Public ReadOnly Property ImpSostQ69_1Column() As DataColumn
            Get
                Return Me.dcImpSostQ69_1
            End Get
        End Property
        Public ReadOnly Property ImpSosNoleggioColumn() As DataColumn
            Get
                Return Me.dcImpSosNoleggio
            End Get
        End Property
        Public ReadOnly Property ImpSostQ97Column() As DataColumn
            Get
                Return Me.dcImpSostQ97
            End Get
        End Property
        Public ReadOnly Property ImpSostQ98Column() As DataColumn
            Get
                Return Me.dcImpSostQ98
            End Get
        End Property
        ''' <summary>
        ''' The row class reads and writes DataScadColumn as a String, not as a date value.
        ''' </summary>
        Public ReadOnly Property DataScadColumn() As DataColumn
            Get
                Return Me.dcDataScad
            End Get
        End Property
        Public ReadOnly Property ImpAdegEsIni_GiuColumn() As DataColumn
            Get
                Return Me.dcImpAdegEsIni_Giu
            End Get
        End Property
        Public ReadOnly Property SalSostT10Column() As DataColumn
            Get
                Return Me.dcSalSostT10
            End Get
        End Property
        Public ReadOnly Property SalSostT29Column() As DataColumn
            Get
                Return Me.dcSalSostT29
            End Get
        End Property
        Public ReadOnly Property SalSostT39Column() As DataColumn
            Get
                Return Me.dcSalSostT39
            End Get
        End Property
        Public ReadOnly Property SalSostT105T106_IIColumn() As DataColumn
            Get
                Return Me.dcSalSostT105T106_II
            End Get
        End Property
        Public ReadOnly Property SalSostT107T108Column() As DataColumn
            Get
                Return Me.dcSalSostT107T108
            End Get
        End Property
        Public ReadOnly Property ImpUtiliAssogRMColumn() As DataColumn
            Get
                Return Me.dcImpUtiliAssogRM
            End Get
        End Property
        Public ReadOnly Property SalSostM17Column() As DataColumn
            Get
                Return Me.dcSalSostM17
            End Get
        End Property
        Public ReadOnly Property SalSostM18Column() As DataColumn
            Get
                Return Me.dcSalSostM18
            End Get
        End Property
        Public ReadOnly Property SostM_SezVIIColumn() As DataColumn
            Get
                Return Me.dcSostM_SezVII
            End Get
        End Property
        Public ReadOnly Property SostM_SezVII_IColumn() As DataColumn
            Get
                Return Me.dcSostM_SezVII_I
            End Get
        End Property
        Public ReadOnly Property ImpSost20_Q14_5Column() As DataColumn
            Get
                Return Me.dcImpSost20_Q14_5
            End Get
        End Property
        Public ReadOnly Property ImpSost20_Q92_5Column() As DataColumn
            Get
                Return Me.dcImpSost20_Q92_5
            End Get
        End Property
        Public ReadOnly Property ImpSost20_Q93_5Column() As DataColumn
            Get
                Return Me.dcImpSost20_Q93_5
            End Get
        End Property
        Public ReadOnly Property ImpSost21_Q14_4Column() As DataColumn
            Get
                Return Me.dcImpSost21_Q14_4
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q14_3Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q14_3
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q19_3Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q19_3
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q19_3RidColumn() As DataColumn
            Get
                Return Me.dcImpSost22_Q19_3Rid
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q24_3Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q24_3
            End Get
        End Property
        ''' <summary>
        ''' This name ends in the Roman _III, while bridator neighbours use Arabic digits such as _3.
        ''' A search for "_Q92_3" will not find it.
        ''' </summary>
        Public ReadOnly Property ImpSost22_Q92_IIIColumn() As DataColumn
            Get
                Return Me.dcImpSost22_Q92_III
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q93_3Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q93_3
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q100_3Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q100_3
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q110_3Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q110_3
            End Get
        End Property
        Public ReadOnly Property TotSaldoColumn() As DataColumn
            Get
                Return Me.dcTotSaldo
            End Get
        End Property
        Public ReadOnly Property TotCreDimIColumn() As DataColumn
            Get
                Return Me.dcTotCreDimI
            End Get
        End Property
        Public ReadOnly Property TotVersIColumn() As DataColumn
            Get
                Return Me.dcTotVersI
            End Get
        End Property
        Public ReadOnly Property Acc2IrapColumn() As DataColumn
            Get
                Return Me.dcAcc2Irap
            End Get
        End Property
        Public ReadOnly Property Acc2EticaColumn() As DataColumn
            Get
                Return Me.dcAcc2Etica
            End Get
        End Property
        Public ReadOnly Property Acc2IVAFEColumn() As DataColumn
            Get
                Return Me.dcAcc2IVAFE
            End Get
        End Property
        Public ReadOnly Property Acc2IVIEColumn() As DataColumn
            Get
                Return Me.dcAcc2IVIE
            End Get
        End Property
        Public ReadOnly Property Acc2CriptoColumn() As DataColumn
            Get
                Return Me.dcAcc2Cripto
            End Get
        End Property
        Public ReadOnly Property Tot2AccColumn() As DataColumn
            Get
                Return Me.dcTot2Acc
            End Get
        End Property
        Public ReadOnly Property TotCreDimIIColumn() As DataColumn
            Get
                Return Me.dcTotCreDimII
            End Get
        End Property
        Public ReadOnly Property TotVersIIColumn() As DataColumn
            Get
                Return Me.dcTotVersII
            End Get
        End Property
        Public ReadOnly Property TotVersColumn() As DataColumn
            Get
                Return Me.dcTotVers
            End Get
        End Property
        Public ReadOnly Property ImpSost21_Q14_5Column() As DataColumn
            Get
                Return Me.dcImpSost21_Q14_5
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q14_4Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q14_4
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q14_5Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q14_5
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q92_5Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q92_5
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q92_6Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q92_6
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q93_5Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q93_5
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q93_6Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q93_6
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q110_5Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q110_5
            End Get
        End Property
        Public ReadOnly Property ImpSost22_Q110_6Column() As DataColumn
            Get
                Return Me.dcImpSost22_Q110_6
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q14_3Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q14_3
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q14_4Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q14_4
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q14_5Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q14_5
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q19_3Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q19_3
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q19_3RidColumn() As DataColumn
            Get
                Return Me.dcImpSost23_Q19_3Rid
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q24_3Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q24_3
            End Get
        End Property
        Public ReadOnly Property ImpSost23_RM_3NovNewColumn() As DataColumn
            Get
                Return Me.dcImpSost23_RM_3NovNew
            End Get
        End Property
        Public ReadOnly Property ImpSost23_RT_3NovNewColumn() As DataColumn
            Get
                Return Me.dcImpSost23_RT_3NovNew
            End Get
        End Property
        Public ReadOnly Property ImpSost23_RT_3GiuNewColumn() As DataColumn
            Get
                Return Me.dcImpSost23_RT_3GiuNew
            End Get
        End Property
        Public ReadOnly Property ImpSosResiduaColumn() As DataColumn
            Get
                Return Me.dcImpSosResidua
            End Get
        End Property
        Public ReadOnly Property AnnotazioniColumn() As DataColumn
            Get
                Return Me.dcAnnotazioni
            End Get
        End Property
        Public ReadOnly Property Calc_CamColumn() As DataColumn
            Get
                Return Me.dcCalc_Cam
            End Get
        End Property
        Public ReadOnly Property TipoSezColumn() As DataColumn
            Get
                Return Me.dcTipoSez
            End Get
        End Property
        Public ReadOnly Property CodEnteLocColumn() As DataColumn
            Get
                Return Me.dcCodEnteLoc
            End Get
        End Property
        Public ReadOnly Property PercMaggColumn() As DataColumn
            Get
                Return Me.dcPercMagg
            End Get
        End Property
        Public ReadOnly Property ImpMaggColumn() As DataColumn
            Get
                Return Me.dcImpMagg
            End Get
        End Property
        ''' <summary>
        ''' TipoSoggColumn and TipoCategColumn back Short code fields. Their row setters accept 0 to
        ''' 4 and 0 to 5 respectively.
        ''' </summary>
        Public ReadOnly Property TipoSoggColumn() As DataColumn
            Get
                Return Me.dcTipoSogg
            End Get
        End Property
        Public ReadOnly Property TipoCategColumn() As DataColumn
            Get
                Return Me.dcTipoCateg
            End Get
        End Property
        Public ReadOnly Property ConfFattColumn() As DataColumn
            Get
                Return Me.dcConfFatt
            End Get
        End Property
        Public ReadOnly Property Calc_FattColumn() As DataColumn
            Get
                Return Me.dcCalc_Fatt
            End Get
        End Property
        Public ReadOnly Property E_FatturatoColumn() As DataColumn
            Get
                Return Me.dcE_Fatturato
            End Get
        End Property
        Public ReadOnly Property IscrittoColumn() As DataColumn
            Get
                Return Me.dcIscritto
            End Get
        End Property
        Public ReadOnly Property IscrittoREAColumn() As DataColumn
            Get
                Return Me.dcIscrittoREA
            End Get
        End Property
        Public ReadOnly Property DirCamDovutoColumn() As DataColumn
            Get
                Return Me.dcDirCamDovuto
            End Get
        End Property
        Public ReadOnly Property DirCamVersColumn() As DataColumn
            Get
                Return Me.dcDirCamVers
            End Get
        End Property
        ''' <summary>
        ''' NumUniLocColumn backs a Short count. Its row setter accepts any value without a list
        ''' check.
        ''' </summary>
        Public ReadOnly Property NumUniLocColumn() As DataColumn
            Get
                Return Me.dcNumUniLoc
            End Get
        End Property
        Public ReadOnly Property DirCamDovLocColumn() As DataColumn
            Get
                Return Me.dcDirCamDovLoc
            End Get
        End Property
        Public ReadOnly Property DirCamVersSedeColumn() As DataColumn
            Get
                Return Me.dcDirCamVersSede
            End Get
        End Property
        Public ReadOnly Property DirCamAnnoRifColumn() As DataColumn
            Get
                Return Me.dcDirCamAnnoRif
            End Get
        End Property
        Public ReadOnly Property DirAnnuoColumn() As DataColumn
            Get
                Return Me.dcDirAnnuo
            End Get
        End Property
        Public ReadOnly Property DirAnnuoTotColumn() As DataColumn
            Get
                Return Me.dcDirAnnuoTot
            End Get
        End Property
        Public ReadOnly Property PagatoColumn() As DataColumn
            Get
                Return Me.dcPagato
            End Get
        End Property
        ''' <summary>
        ''' Block of P-suffixed properties. Each returns bridator own field, so these are separate
        ''' columns from the unsuffixed ones of the same stem. There is a P form only for the
        ''' stems listed here: no IVAFE, IVIE, Cripto or Acc1Etica variant exists with P.
        ''' </summary>
        Public ReadOnly Property SalIrapPColumn() As DataColumn
            Get
                Return Me.dcSalIrapP
            End Get
        End Property
        Public ReadOnly Property Acc1IrapPColumn() As DataColumn
            Get
                Return Me.dcAcc1IrapP
            End Get
        End Property
        Public ReadOnly Property SalAltreImpPColumn() As DataColumn
            Get
                Return Me.dcSalAltreImpP
            End Get
        End Property
        Public ReadOnly Property TotSalPColumn() As DataColumn
            Get
                Return Me.dcTotSalP
            End Get
        End Property
        Public ReadOnly Property TotCreDimIPColumn() As DataColumn
            Get
                Return Me.dcTotCreDimIP
            End Get
        End Property
        Public ReadOnly Property TotVersIPColumn() As DataColumn
            Get
                Return Me.dcTotVersIP
            End Get
        End Property
        Public ReadOnly Property Acc2IrapPColumn() As DataColumn
            Get
                Return Me.dcAcc2IrapP
            End Get
        End Property
        Public ReadOnly Property Acc2EticaPColumn() As DataColumn
            Get
                Return Me.dcAcc2EticaP
            End Get
        End Property
        Public ReadOnly Property Tot2AccPColumn() As DataColumn
            Get
                Return Me.dcTot2AccP
            End Get
        End Property
        Public ReadOnly Property TotCreDimIIPColumn() As DataColumn
            Get
                Return Me.dcTotCreDimIIP
            End Get
        End Property
        Public ReadOnly Property TotVersIIPColumn() As DataColumn
            Get
                Return Me.dcTotVersIIP
            End Get
        End Property
        Public ReadOnly Property TotVersPColumn() As DataColumn
            Get
                Return Me.dcTotVersP
            End Get
        End Property
        Public ReadOnly Property SalIrapDColumn() As DataColumn
            Get
                Return Me.dcSalIrapD
            End Get
        End Property
        Public ReadOnly Property Acc1IrapDColumn() As DataColumn
            Get
                Return Me.dcAcc1IrapD
            End Get
        End Property
        Public ReadOnly Property IvaParDColumn() As DataColumn
            Get
                Return Me.dcIvaParD
            End Get
        End Property
        ''' <summary>
        ''' IvaStuD is separate from IvaStu and from the IvaStuE, IvaStuF and IvaStuG columns
        ''' higher up. Each of the five returns bridator own field.
        ''' </summary>
        Public ReadOnly Property IvaStuDColumn() As DataColumn
            Get
                Return Me.dcIvaStuD
            End Get
        End Property
        Public ReadOnly Property TotMagStudiDColumn() As DataColumn
            Get
                Return Me.dcTotMagStudiD
            End Get
        End Property
        Public ReadOnly Property SalAltreImpDColumn() As DataColumn
            Get
                Return Me.dcSalAltreImpD
            End Get
        End Property
        Public ReadOnly Property TotSalDColumn() As DataColumn
            Get
                Return Me.dcTotSalD
            End Get
        End Property
        Public ReadOnly Property TotCreDimIDColumn() As DataColumn
            Get
                Return Me.dcTotCreDimID
            End Get
        End Property
        Public ReadOnly Property TotVersIDColumn() As DataColumn
            Get
                Return Me.dcTotVersID
            End Get
        End Property
        Public ReadOnly Property Acc2IrapDColumn() As DataColumn
            Get
                Return Me.dcAcc2IrapD
            End Get
        End Property
        Public ReadOnly Property Acc2EticaDColumn() As DataColumn
            Get
                Return Me.dcAcc2EticaD
            End Get
        End Property
        Public ReadOnly Property Tot2AccDColumn() As DataColumn
            Get
                Return Me.dcTot2AccD
            End Get
        End Property
        Public ReadOnly Property TotCreDimIIDColumn() As DataColumn
            Get
                Return Me.dcTotCreDimIID
            End Get
        End Property
        Public ReadOnly Property TotVersIIDColumn() As DataColumn
            Get
                Return Me.dcTotVersIID
            End Get
        End Property
        Public ReadOnly Property TotVersDColumn() As DataColumn
            Get
                Return Me.dcTotVersD
            End Get
        End Property
        ''' <summary>
        ''' The row class handles SaldoDebCred, Iva_No241 and Iva_NoVistoConf as String columns and
        ''' does not check the text.
        ''' </summary>
        Public ReadOnly Property SaldoDebCredColumn() As DataColumn
            Get
                Return Me.dcSaldoDebCred
            End Get
        End Property
        Public ReadOnly Property Iva_No241Column() As DataColumn
            Get
                Return Me.dcIva_No241
            End Get
        End Property
        Public ReadOnly Property Iva_NoVistoConfColumn() As DataColumn
            Get
                Return Me.dcIva_NoVistoConf
            End Get
        End Property
        Public ReadOnly Property CreImpColumn() As DataColumn
            Get
                Return Me.dcCreImp
            End Get
        End Property
        ''' <summary>
        ''' The row class reads IR30 as Decimal through GetFieldDec.
        ''' </summary>
        Public ReadOnly Property IR30Column() As DataColumn
            Get
                Return Me.dcIR30
            End Get
        End Property
#End Region
    End Class
End Class

Partial Public Class ds750_034
    Inherits DataSetBase

    Partial Public Class _750_034DataTable
        Inherits DataTableBase
        Implements IEnumerable



        ''' <summary>
        ''' The column properties return cached fields rather than looking columns up by name.
        ''' They are only meaningful once those fields are set up for this table instance, which
        ''' is why Clone calls InitVars on bridator copy.
        ''' </summary>
        Public ReadOnly Property PratoColumn() As DataColumn
            Get
                Return Me.dcPrato
            End Get
        End Property
        ''' <summary>
        ''' The three CalcCredIRES column properties each map onto their own field. The matching row
        ''' setters each check their own column against the same code list.
        ''' </summary>
        Public ReadOnly Property W2_CalcCredIRESColumn() As DataColumn
            Get
                Return Me.dcW2_CalcCredIRES
            End Get
        End Property
        Public ReadOnly Property W_CalcCredIRESColumn() As DataColumn
            Get
                Return Me.dcW_CalcCredIRES
            End Get
        End Property
        Public ReadOnly Property W8_CalcCredIRESColumn() As DataColumn
            Get
                Return Me.dcW8_CalcCredIRES
            End Get
        End Property
        ''' <summary>
        ''' TipoCalcoloColumn backs a Short whose row setter accepts 0, 1 or 2.
        ''' </summary>
        Public ReadOnly Property TipoCalcoloColumn() As DataColumn
            Get
                Return Me.dcTipoCalcolo
            End Get
        End Property
        Public ReadOnly Property Calc_RavvAccColumn() As DataColumn
            Get
                Return Me.dcCalc_RavvAcc
            End Get
        End Property
        Public ReadOnly Property IAccIrap_PrecColumn() As DataColumn
            Get
                Return Me.dcIAccIrap_Prec
            End Get
        End Property
        Public ReadOnly Property IIAccIrap_PrecColumn() As DataColumn
            Get
                Return Me.dcIIAccIrap_Prec
            End Get
        End Property
        Public ReadOnly Property IAccIrapVers_PrecColumn() As DataColumn
            Get
                Return Me.dcIAccIrapVers_Prec
            End Get
        End Property
        Public ReadOnly Property IIAccIrapVers_PrecColumn() As DataColumn
            Get
                Return Me.dcIIAccIrapVers_Prec
            End Get
        End Property
        Public ReadOnly Property IAccIrap_RicColumn() As DataColumn
            Get
                Return Me.dcIAccIrap_Ric
            End Get
        End Property
        Public ReadOnly Property IIAccIrap_RicColumn() As DataColumn
            Get
                Return Me.dcIIAccIrap_Ric
            End Get
        End Property
        Public ReadOnly Property R_IAccIrap_PrecColumn() As DataColumn
            Get
                Return Me.dcR_IAccIrap_Prec
            End Get
        End Property
        Public ReadOnly Property R_IIAccIrap_PrecColumn() As DataColumn
            Get
                Return Me.dcR_IIAccIrap_Prec
            End Get
        End Property
        Public ReadOnly Property ImpSostQ96Column() As DataColumn
            Get
                Return Me.dcImpSostQ96
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q96Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q96
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q97Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q97
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q92Min3_3Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q92Min3_3
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q92Sup3_5Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q92Sup3_5
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q92Sup3_6Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q92Sup3_6
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q93Min3_3Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q93Min3_3
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q93Sup3_5Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q93Sup3_5
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q93Sup3_6Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q93Sup3_6
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q14_2Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q14_2
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q14_3Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q14_3
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q14_4Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q14_4
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q14_5Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q14_5
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q19_2Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q19_2
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q19_2RidColumn() As DataColumn
            Get
                Return Me.dcImpSost24_Q19_2Rid
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q19_3Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q19_3
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q19_3RidColumn() As DataColumn
            Get
                Return Me.dcImpSost24_Q19_3Rid
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q24_2Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q24_2
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q24_3Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q24_3
            End Get
        End Property
        Public ReadOnly Property ImpSost24_RM_3NovColumn() As DataColumn
            Get
                Return Me.dcImpSost24_RM_3Nov
            End Get
        End Property
        Public ReadOnly Property ImpSost24_RM_2GiuColumn() As DataColumn
            Get
                Return Me.dcImpSost24_RM_2Giu
            End Get
        End Property
        Public ReadOnly Property ImpSost24_RM_3GiuColumn() As DataColumn
            Get
                Return Me.dcImpSost24_RM_3Giu
            End Get
        End Property
        Public ReadOnly Property ImpSost24_RT105Column() As DataColumn
            Get
                Return Me.dcImpSost24_RT105
            End Get
        End Property
        Public ReadOnly Property ImpSost24_RT107Column() As DataColumn
            Get
                Return Me.dcImpSost24_RT107
            End Get
        End Property
        Public ReadOnly Property ImpAdegEsIniColumn() As DataColumn
            Get
                Return Me.dcImpAdegEsIni
            End Get
        End Property
        ''' <summary>
        ''' X20 has the full Debito, Cred, Ecc, Rimb and Comp set. X19 further down has only Debito,
        ''' Ecc and Rimb.
        ''' </summary>
        Public ReadOnly Property X20DebitoColumn() As DataColumn
            Get
                Return Me.dcX20Debito
            End Get
        End Property
        Public ReadOnly Property X20CredColumn() As DataColumn
            Get
                Return Me.dcX20Cred
            End Get
        End Property
        Public ReadOnly Property X20EccColumn() As DataColumn
            Get
                Return Me.dcX20Ecc
            End Get
        End Property
        Public ReadOnly Property X20RimbColumn() As DataColumn
            Get
                Return Me.dcX20Rimb
            End Get
        End Property
        Public ReadOnly Property X20CompColumn() As DataColumn
            Get
                Return Me.dcX20Comp
            End Get
        End Property
        Public ReadOnly Property ImpCriptoColumn() As DataColumn
            Get
                Return Me.dcImpCripto
            End Get
        End Property
        Public ReadOnly Property Acc1CriptoColumn() As DataColumn
            Get
                Return Me.dcAcc1Cripto
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q14_2Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q14_2
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q19_2Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q19_2
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q19_2RidColumn() As DataColumn
            Get
                Return Me.dcImpSost23_Q19_2Rid
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q24_2Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q24_2
            End Get
        End Property
        Public ReadOnly Property DaVers23_RM_Nov_2Column() As DataColumn
            Get
                Return Me.dcDaVers23_RM_Nov_2
            End Get
        End Property
        Public ReadOnly Property DaVers23_RT105_Nov_2Column() As DataColumn
            Get
                Return Me.dcDaVers23_RT105_Nov_2
            End Get
        End Property
        Public ReadOnly Property DaVers23_RT107_Set_2Column() As DataColumn
            Get
                Return Me.dcDaVers23_RT107_Set_2
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q92_2Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q92_2
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q92_3Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q92_3
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q93_2Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q93_2
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q93_3Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q93_3
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q92_4Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q92_4
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q93_4Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q93_4
            End Get
        End Property
        Public ReadOnly Property X19DebitoColumn() As DataColumn
            Get
                Return Me.dcX19Debito
            End Get
        End Property
        Public ReadOnly Property X19EccColumn() As DataColumn
            Get
                Return Me.dcX19Ecc
            End Get
        End Property
        Public ReadOnly Property X19RimbColumn() As DataColumn
            Get
                Return Me.dcX19Rimb
            End Get
        End Property
        ''' <summary>
        ''' Sys_NumArc is also the name of FindByKey's third parameter. That method works only if
        ''' the table's primary key lists its columns in the same order as its parameters.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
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

        ''' <summary>
        ''' Rows.Count includes rows marked Deleted until AcceptChanges runs. Count can therefore be
        ''' larger than the number of rows whose current fields can be read.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_034Row
            Get
                ' The index is zero-based, and an index outside 0 to Count - 1 throws. A row
                ' marked Deleted is still returned, and reading bridator current fields throws.
                Return CType(Me.Rows(index), _750_034Row)
            End Get
        End Property

        ''' <summary>
        ''' MyBase.Clone copies structure without rows. The cast works because DataTable.Clone
        ''' creates an instance of the runtime type.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_034DataTable = CType(MyBase.Clone, _750_034DataTable)

            ' InitVars is called on the copy so that bridator column properties are set up for the
            ' copy itself before it is returned.
            cln.InitVars()

            Return cln
        End Function

        ''' <summary>
        ''' NewRow calls NewRowFromBuilder below, so the result is already a _750_034Row and the
        ''' cast cannot fail. The new row is detached: it belongs to no collection until it is
        ''' passed to Add_750_034Row.
        ''' </summary>
        Public Function New_750_034Row() As _750_034Row
            Return CType(Me.NewRow, _750_034Row)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row outright, which is the same as Delete followed by
        ''' AcceptChanges on that row. No Deleted row is left behind for later change tracking.
        ''' </summary>
        Public Sub Remove_750_034Row(ByVal row As _750_034Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Rows.Add throws ArgumentException if the row already belongs to a table. When a primary
        ''' key is set and constraints are on, a duplicate key throws ConstraintException and the
        ''' row is not added.
        ''' </summary>
        Public Sub Add_750_034Row(ByVal row As _750_034Row)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows directly, so For Each over the table yields the typed rows, including
        ''' any marked Deleted. Adding or removing rows during the loop throws
        ''' InvalidOperationException.
        ''' </summary>
        Public Function GetEnumerator() As Collections.IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' DataTable calls this whenever it creates a row. This is how NewRow, Rows.Add with a
        ''' value array and data loading all produce _750_034Row objects.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_034Row(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which row type to use for its typed row arrays. It must name the same
        ''' class that NewRowFromBuilder creates.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_034Row)
        End Function

        ''' <summary>
        ''' Rows.Find matches the three values against the primary key columns in key order, so this
        ''' works only when the key is ChiavePadre, ChiaveCustom and Sys_NumArc in that order. Find
        ''' throws MissingPrimaryKeyException when no primary key is set. When no row matches,
        ''' Nothing is cast and returned.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_034Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_034Row)
        End Function


    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _750_034Row
        Inherits DataRowBase

        ''' <summary>
        ''' DataTable builds rows through NewRowFromBuilder, which calls this constructor with the
        ''' builder it provides.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The owning table is cast once and cached, so every accessor reaches its column
            ' objects without casting again. The cast throws InvalidCastException if the builder's
            ' table is not a _750_034DataTable.
            Me.dt750_034 = CType(Me.Table, _750_034DataTable)
        End Sub

        ''' <summary>
        ''' FLAG is stored as text. The setter accepts any String and leaves any further handling to
        ''' SetField.
        ''' </summary>
        Public Property FLAG() As String
            Get
                ' The accessors in this part read the cell into obj, let the base helper work on
                ' obj, then write obj back. Any change the helper makes to obj through a ByRef
                ' parameter therefore reaches the row.
                Dim objTmp As Object = Me(Me.dt750_034.FLAGColumn)
                ' Assigning to the property's own name sets the return value, the same as Return.
                ' The column name goes to the helper separately and must name the column read on
                ' the line above.
                FLAG = GetFieldString(objTmp, Me.dt750_034.FLAGColumn.ColumnName)
                ' Writing obj back in a getter goes through the DataRow indexer's setter, so even
                ' a plain read of FLAG stores a value in the cell.
                Me(Me.dt750_034.FLAGColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                Dim objTmp As Object = Me(Me.dt750_034.FLAGColumn)
                ' SetField receives the current cell in obj, the new value and the column name.
                ' Whatever it leaves in obj is what the next line stores.
                SetField(objTmp, Value, Me.dt750_034.FLAGColumn.ColumnName)
                Me(Me.dt750_034.FLAGColumn) = objTmp
            End Set
        End Property
        ''' <summary>
        ''' DatVar and OraVar are plain String columns. These accessors do no date or time parsing.
        ''' </summary>
        Public Property DatVar() As String
            Get
                Dim objTmp As Object = Me(Me.dt750_034.DatVarColumn)
                DatVar = GetFieldString(objTmp, Me.dt750_034.DatVarColumn.ColumnName)
                Me(Me.dt750_034.DatVarColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                Dim objTmp As Object = Me(Me.dt750_034.DatVarColumn)
                SetField(objTmp, Value, Me.dt750_034.DatVarColumn.ColumnName)
                Me(Me.dt750_034.DatVarColumn) = objTmp
            End Set
        End Property
        Public Property OraVar() As String
            Get
                Dim objTmp As Object = Me(Me.dt750_034.OraVarColumn)
                OraVar = GetFieldString(objTmp, Me.dt750_034.OraVarColumn.ColumnName)
                Me(Me.dt750_034.OraVarColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                Dim objTmp As Object = Me(Me.dt750_034.OraVarColumn)
                SetField(objTmp, Value, Me.dt750_034.OraVarColumn.ColumnName)
                Me(Me.dt750_034.OraVarColumn) = objTmp
            End Set
        End Property
        ''' <summary>
        ''' FlagEdit is another unchecked String flag. No allowed-value list applies to it, unlike
        ''' Calc_X below.
        ''' </summary>
        Public Property FlagEdit() As String
            Get
                Dim objTmp As Object = Me(Me.dt750_034.FlagEditColumn)
                FlagEdit = GetFieldString(objTmp, Me.dt750_034.FlagEditColumn.ColumnName)
                Me(Me.dt750_034.FlagEditColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                Dim objTmp As Object = Me(Me.dt750_034.FlagEditColumn)
                SetField(objTmp, Value, Me.dt750_034.FlagEditColumn.ColumnName)
                Me(Me.dt750_034.FlagEditColumn) = objTmp
            End Set
        End Property
        ''' <summary>
        ''' ChiavePadre is the first value FindByKey passes to Rows.Find. If it is part of the
        ''' primary key, changing it files the row under a new key, and a clash with another row
        ''' throws ConstraintException while constraints are on.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Dim objTmp As Object = Me(Me.dt750_034.ChiavePadreColumn)
                ChiavePadre = GetFieldString(objTmp, Me.dt750_034.ChiavePadreColumn.ColumnName)
                Me(Me.dt750_034.ChiavePadreColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                Dim objTmp As Object = Me(Me.dt750_034.ChiavePadreColumn)
                SetField(objTmp, Value, Me.dt750_034.ChiavePadreColumn.ColumnName)
                Me(Me.dt750_034.ChiavePadreColumn) = objTmp
            End Set
        End Property
        ''' <summary>
        ''' ChiaveCustom is the second value FindByKey passes. The same key rules as for ChiavePadre
        ''' apply.
        ''' </summary>
        Public Property ChiaveCustom() As String
            Get
                Dim objTmp As Object = Me(Me.dt750_034.ChiaveCustomColumn)
                ChiaveCustom = GetFieldString(objTmp, Me.dt750_034.ChiaveCustomColumn.ColumnName)
                Me(Me.dt750_034.ChiaveCustomColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                Dim objTmp As Object = Me(Me.dt750_034.ChiaveCustomColumn)
                SetField(objTmp, Value, Me.dt750_034.ChiaveCustomColumn.ColumnName)
                Me(Me.dt750_034.ChiaveCustomColumn) = objTmp
            End Set
        End Property
        ''' <summary>
        ''' Calc_X is the only column here whose setter limits bridator input, accepting just 0 or 1.
        ''' </summary>
        Public Property Calc_X() As Short
            Get
                ' GetFieldShort takes no sign flag, so Calc_X and the other Short fields have no
                ' overload with a Boolean parameter.
                Dim objTmp As Object = Me(Me.dt750_034.Calc_XColumn)
                Calc_X = GetFieldShort(objTmp, Me.dt750_034.Calc_XColumn.ColumnName)
                Me(Me.dt750_034.Calc_XColumn) = objTmp
            End Get
            Set(ByVal Value As Short)
                ' This is a substring test on the pipe-separated list. 0 gives "0" and 1 gives
                ' "1", and both are found. 2 gives "2" and 10 gives "10", and neither is found. A
                ' Short's text never contains a pipe, so only 0 and 1 pass.
                If "0|1".Contains(Value.ToString) = False Then
                    ' MsgBox is modal, so the setter blocks until the user closes the message.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_X della tabella 750_034", Value.ToString))
                    ' Leaves the setter without touching the cell. The column keeps its previous
                    ' value, and the caller is not told the value was refused.
                    Exit Property
                End If

                Dim objTmp As Object = Me(Me.dt750_034.Calc_XColumn)
                SetField(objTmp, Value, Me.dt750_034.Calc_XColumn.ColumnName)
                Me(Me.dt750_034.Calc_XColumn) = objTmp
            End Set
        End Property
        ''' <summary>
        ''' ForzaQuadro and IniUtiCre are plain String columns that use the same read, pass and
        ''' write-back steps as FLAG.
        ''' </summary>
        Public Property ForzaQuadro() As String
            Get
                Dim objTmp As Object = Me(Me.dt750_034.ForzaQuadroColumn)
                ForzaQuadro = GetFieldString(objTmp, Me.dt750_034.ForzaQuadroColumn.ColumnName)
                Me(Me.dt750_034.ForzaQuadroColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                Dim objTmp As Object = Me(Me.dt750_034.ForzaQuadroColumn)
                SetField(objTmp, Value, Me.dt750_034.ForzaQuadroColumn.ColumnName)
                Me(Me.dt750_034.ForzaQuadroColumn) = objTmp
            End Set
        End Property
        Public Property IniUtiCre() As String
            Get
                Dim objTmp As Object = Me(Me.dt750_034.IniUtiCreColumn)
                IniUtiCre = GetFieldString(objTmp, Me.dt750_034.IniUtiCreColumn.ColumnName)
                Me(Me.dt750_034.IniUtiCreColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                Dim objTmp As Object = Me(Me.dt750_034.IniUtiCreColumn)
                SetField(objTmp, Value, Me.dt750_034.IniUtiCreColumn.ColumnName)
                Me(Me.dt750_034.IniUtiCreColumn) = objTmp
            End Set
        End Property
        ''' <summary>
        ''' Long amounts come in pairs. This read-write property always passes False as the sign
        ''' flag, and the ReadOnly overload with a Boolean parameter passes the caller's flag, so
        ''' X1_DI returns the same as X1_DI(False).
        ''' </summary>
        Public Property X1_DI() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1_DIColumn)
                ' GetFieldLong receives the cell, the column name and the sign flag. The cell is
                ' chosen by the column object on the line above, not by the name.
                X1_DI = GetFieldLong(objTmp, Me.dt750_034.X1_DIColumn.ColumnName, False)
                Me(Me.dt750_034.X1_DIColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X1_DIColumn)
                SetField(objTmp, Value, Me.dt750_034.X1_DIColumn.ColumnName)
                Me(Me.dt750_034.X1_DIColumn) = objTmp
            End Set
        End Property
        ''' <summary>
        ''' Visual Basic tells this overload apart from the read-write X1_DI by its parameter list.
        ''' A call with one Boolean argument lands here, and it has no Set, so the write-back of obj
        ''' is its only write to the cell.
        ''' </summary>
        Public ReadOnly Property X1_DI(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1_DIColumn)
                X1_DI = GetFieldLong(objTmp, Me.dt750_034.X1_DIColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X1_DIColumn) = objTmp
            End Get
        End Property
        ''' <summary>
        ''' Same pairing as X1_DI, for the second extra X1 column.
        ''' </summary>
        Public Property X1_DaRT() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1_DaRTColumn)
                X1_DaRT = GetFieldLong(objTmp, Me.dt750_034.X1_DaRTColumn.ColumnName, False)
                Me(Me.dt750_034.X1_DaRTColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X1_DaRTColumn)
                SetField(objTmp, Value, Me.dt750_034.X1_DaRTColumn.ColumnName)
                Me(Me.dt750_034.X1_DaRTColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X1_DaRT(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1_DaRTColumn)
                X1_DaRT = GetFieldLong(objTmp, Me.dt750_034.X1_DaRTColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X1_DaRTColumn) = objTmp
            End Get
        End Property
        ''' <summary>
        ''' X1Debito is the first of the five X1 amounts. Each has a read-write property that passes
        ''' False and a read-only overload that passes the caller's flag.
        ''' </summary>
        Public Property X1Debito() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1DebitoColumn)
                X1Debito = GetFieldLong(objTmp, Me.dt750_034.X1DebitoColumn.ColumnName, False)
                Me(Me.dt750_034.X1DebitoColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X1DebitoColumn)
                SetField(objTmp, Value, Me.dt750_034.X1DebitoColumn.ColumnName)
                Me(Me.dt750_034.X1DebitoColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X1Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1DebitoColumn)
                X1Debito = GetFieldLong(objTmp, Me.dt750_034.X1DebitoColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X1DebitoColumn) = objTmp
            End Get
        End Property
        ''' <summary>
        ''' X1 is one of the lines with a Cred column. The matching columns exist only on the X2,
        ''' X14, X20, X24 and X25 lines.
        ''' </summary>
        Public Property X1Cred() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1CredColumn)
                X1Cred = GetFieldLong(objTmp, Me.dt750_034.X1CredColumn.ColumnName, False)
                Me(Me.dt750_034.X1CredColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X1CredColumn)
                SetField(objTmp, Value, Me.dt750_034.X1CredColumn.ColumnName)
                Me(Me.dt750_034.X1CredColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X1Cred(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1CredColumn)
                X1Cred = GetFieldLong(objTmp, Me.dt750_034.X1CredColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X1CredColumn) = objTmp
            End Get
        End Property
        Public Property X1Ecc() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1EccColumn)
                X1Ecc = GetFieldLong(objTmp, Me.dt750_034.X1EccColumn.ColumnName, False)
                Me(Me.dt750_034.X1EccColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X1EccColumn)
                SetField(objTmp, Value, Me.dt750_034.X1EccColumn.ColumnName)
                Me(Me.dt750_034.X1EccColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X1Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1EccColumn)
                X1Ecc = GetFieldLong(objTmp, Me.dt750_034.X1EccColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X1EccColumn) = objTmp
            End Get
        End Property
        Public Property X1Rimb() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1RimbColumn)
                X1Rimb = GetFieldLong(objTmp, Me.dt750_034.X1RimbColumn.ColumnName, False)
                Me(Me.dt750_034.X1RimbColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X1RimbColumn)
                SetField(objTmp, Value, Me.dt750_034.X1RimbColumn.ColumnName)
                Me(Me.dt750_034.X1RimbColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X1Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1RimbColumn)
                X1Rimb = GetFieldLong(objTmp, Me.dt750_034.X1RimbColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X1RimbColumn) = objTmp
            End Get
        End Property
        Public Property X1Comp() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1CompColumn)
                X1Comp = GetFieldLong(objTmp, Me.dt750_034.X1CompColumn.ColumnName, False)
                Me(Me.dt750_034.X1CompColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X1CompColumn)
                SetField(objTmp, Value, Me.dt750_034.X1CompColumn.ColumnName)
                Me(Me.dt750_034.X1CompColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X1Comp(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1CompColumn)
                X1Comp = GetFieldLong(objTmp, Me.dt750_034.X1CompColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X1CompColumn) = objTmp
            End Get
        End Property
        ''' <summary>
        ''' X2 repeats the five X1 amounts without the two extra columns.
        ''' </summary>
        Public Property X2Debito() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X2DebitoColumn)
                X2Debito = GetFieldLong(objTmp, Me.dt750_034.X2DebitoColumn.ColumnName, False)
                Me(Me.dt750_034.X2DebitoColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X2DebitoColumn)
                SetField(objTmp, Value, Me.dt750_034.X2DebitoColumn.ColumnName)
                Me(Me.dt750_034.X2DebitoColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X2Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X2DebitoColumn)
                X2Debito = GetFieldLong(objTmp, Me.dt750_034.X2DebitoColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X2DebitoColumn) = objTmp
            End Get
        End Property
        Public Property X2Cred() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X2CredColumn)
                X2Cred = GetFieldLong(objTmp, Me.dt750_034.X2CredColumn.ColumnName, False)
                Me(Me.dt750_034.X2CredColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X2CredColumn)
                SetField(objTmp, Value, Me.dt750_034.X2CredColumn.ColumnName)
                Me(Me.dt750_034.X2CredColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X2Cred(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X2CredColumn)
                X2Cred = GetFieldLong(objTmp, Me.dt750_034.X2CredColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X2CredColumn) = objTmp
            End Get
        End Property
        ''' <summary>
        ''' Only the read-write X2Ecc is in this part. Its sign overload is in the next Partial
        ''' block, and Visual Basic merges both into one class.
        ''' </summary>
        Public Property X2Ecc() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X2EccColumn)
                X2Ecc = GetFieldLong(objTmp, Me.dt750_034.X2EccColumn.ColumnName, False)
                Me(Me.dt750_034.X2EccColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X2EccColumn)
                SetField(objTmp, Value, Me.dt750_034.X2EccColumn.ColumnName)
                Me(Me.dt750_034.X2EccColumn) = objTmp
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_034
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' GetFieldlong and GetFieldLong are the same method, because Visual Basic names are not
        ''' case-sensitive. This part spells the same steps with a local col variable.
        ''' </summary>
        Public ReadOnly Property X2Ecc(ByVal bolNegative As Boolean) As Long
            Get
                ' Holding the column in col reads the column property once to reach the cell.
                ' ColumnName still comes from a second read of the same property, which returns
                ' the same cached field.
                Dim col As DataColumn = dt750_034.X2EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X2EccColumn.ColumnName, bolNegative)
                Me(col) = obj
                ' Returns the value read before the write-back, so the write-back cannot change
                ' what the caller gets.
                Return value
            End Get
        End Property

        ''' <summary>
        ''' Declared with As Long and a Set block without a parameter list, so Visual Basic supplies
        ''' an implicit parameter named value of type Long.
        ''' </summary>
        Public Property X2Rimb As Long
            Get
                Dim col As DataColumn = dt750_034.X2RimbColumn
                Dim obj As Object = Me(col)
                ' Inside Get, value is a local Long declared here. It is unrelated to the implicit
                ' value of the Set block.
                Dim value As Long = GetFieldlong(obj, dt750_034.X2RimbColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X2RimbColumn
                Dim obj As Object = Me(col)
                ' Here value is the implicit setter parameter, which holds the caller's Long.
                SetField(obj, value, dt750_034.X2RimbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X2Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X2RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X2RimbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        ''' <summary>
        ''' X2Comp closes the X2 set. Its sign overload below follows the same col pattern.
        ''' </summary>
        Public Property X2Comp As Long
            Get
                Dim col As DataColumn = dt750_034.X2CompColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X2CompColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X2CompColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X2CompColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X2Comp(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X2CompColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X2CompColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        ''' <summary>
        ''' X3 has no Cred accessor, matching its column list. Its four amounts follow the same col
        ''' pattern.
        ''' </summary>
        Public Property X3Debito As Long
            Get
                Dim col As DataColumn = dt750_034.X3DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3DebitoColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X3DebitoColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X3DebitoColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X3Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X3DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3DebitoColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X3Ecc As Long
            Get
                Dim col As DataColumn = dt750_034.X3EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3EccColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X3EccColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X3EccColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X3Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X3EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3EccColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X3Rimb As Long
            Get
                Dim col As DataColumn = dt750_034.X3RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3RimbColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X3RimbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X3RimbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X3Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X3RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3RimbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X3Comp As Long
            Get
                Dim col As DataColumn = dt750_034.X3CompColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3CompColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X3CompColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X3CompColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X3Comp(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X3CompColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X3CompColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        ''' <summary>
        ''' X4 has Debito, Ecc and Rimb only, with no Comp accessor.
        ''' </summary>
        Public Property X4Debito As Long
            Get
                Dim col As DataColumn = dt750_034.X4DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4DebitoColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X4DebitoColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X4DebitoColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X4Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X4DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4DebitoColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X4Ecc As Long
            Get
                Dim col As DataColumn = dt750_034.X4EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4EccColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X4EccColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X4EccColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X4Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X4EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4EccColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X4Rimb As Long
            Get
                Dim col As DataColumn = dt750_034.X4RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4RimbColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X4RimbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X4RimbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X4Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X4RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4RimbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        ''' <summary>
        ''' The X4A accessors reach their own X4A columns, so a write here does not touch the X4
        ''' cells above.
        ''' </summary>
        Public Property X4ADebito As Long
            Get
                Dim col As DataColumn = dt750_034.X4ADebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4ADebitoColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X4ADebitoColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X4ADebitoColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X4ADebito(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X4ADebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4ADebitoColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X4AEcc As Long
            Get
                Dim col As DataColumn = dt750_034.X4AEccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4AEccColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X4AEccColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X4AEccColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X4AEcc(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X4AEccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4AEccColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X4ARimb As Long
            Get
                Dim col As DataColumn = dt750_034.X4ARimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4ARimbColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X4ARimbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X4ARimbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X4ARimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X4ARimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X4ARimbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        ''' <summary>
        ''' X5 has the same three amounts as X4: Debito, Ecc and Rimb.
        ''' </summary>
        Public Property X5Debito As Long
            Get
                Dim col As DataColumn = dt750_034.X5DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X5DebitoColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X5DebitoColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X5DebitoColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X5Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X5DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X5DebitoColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X5Ecc As Long
            Get
                Dim col As DataColumn = dt750_034.X5EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X5EccColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X5EccColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X5EccColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X5Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X5EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X5EccColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X5Rimb As Long
            Get
                Dim col As DataColumn = dt750_034.X5RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X5RimbColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X5RimbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X5RimbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X5Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X5RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X5RimbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        ''' <summary>
        ''' X6 has Comp in addition to the three amounts that X5 has.
        ''' </summary>
        Public Property X6Debito As Long
            Get
                Dim col As DataColumn = dt750_034.X6DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6DebitoColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X6DebitoColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X6DebitoColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X6Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X6DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6DebitoColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X6Ecc As Long
            Get
                Dim col As DataColumn = dt750_034.X6EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6EccColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X6EccColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X6EccColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X6Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X6EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6EccColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X6Rimb As Long
            Get
                Dim col As DataColumn = dt750_034.X6RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6RimbColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X6RimbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X6RimbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X6Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X6RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6RimbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X6Comp As Long
            Get
                Dim col As DataColumn = dt750_034.X6CompColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6CompColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X6CompColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X6CompColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X6Comp(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X6CompColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X6CompColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        ''' <summary>
        ''' X7 has the three amounts of X5 and no Comp.
        ''' </summary>
        Public Property X7Debito As Long
            Get
                Dim col As DataColumn = dt750_034.X7DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X7DebitoColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X7DebitoColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X7DebitoColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X7Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X7DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X7DebitoColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X7Ecc As Long
            Get
                Dim col As DataColumn = dt750_034.X7EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X7EccColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X7EccColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X7EccColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X7Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X7EccColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X7EccColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        Public Property X7Rimb As Long
            Get
                Dim col As DataColumn = dt750_034.X7RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X7RimbColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X7RimbColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X7RimbColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public ReadOnly Property X7Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_034.X7RimbColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X7RimbColumn.ColumnName, bolNegative)
                Me(col) = obj
                Return value
            End Get
        End Property

        ''' <summary>
        ''' X8Debito follows the same read, pass, write-back order as the other amounts. Bridator getter
        ''' fixes the sign setting to False, and bridator setter stores whatever SetField leaves in obj.
        ''' </summary>
        Public Property X8Debito As Long
            Get
                Dim col As DataColumn = dt750_034.X8DebitoColumn
                Dim obj As Object = Me(col)
                Dim value As Long = GetFieldlong(obj, dt750_034.X8DebitoColumn.ColumnName, False)
                Me(col) = obj
                Return value
            End Get
            Set
                Dim col As DataColumn = dt750_034.X8DebitoColumn
                Dim obj As Object = Me(col)
                SetField(obj, value, dt750_034.X8DebitoColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_034
    Inherits DataSetBase

    Partial Public Class _750_034Row
        Inherits DataRowBase

        ''' <summary>
        ''' This part drops obj and col and passes the cell straight to GetFieldlong. If the
        ''' helper's first parameter is ByRef, Visual Basic copies its final value back into the
        ''' cell after the call, which matches the explicit write-back in the parts above.
        ''' </summary>
        Public ReadOnly Property X8Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8DebitoColumn), dt750_034.X8DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The read-write form passes False for the sign flag. The overload below takes the flag
        ''' from the caller.
        ''' </summary>
        Public Property X8Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8EccColumn), dt750_034.X8EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The cell is passed straight in. With a ByRef first parameter, Visual Basic
                ' writes the helper's result back into the cell after the call, so no separate
                ' assignment line is needed.
                SetField(Me(dt750_034.X8EccColumn), value, dt750_034.X8EccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The sign choice is passed unchanged to GetFieldlong, which decides what True does to
        ''' the value. The property itself adds no logic of bridator own.
        ''' </summary>
        Public ReadOnly Property X8Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8EccColumn), dt750_034.X8EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X8Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8RimbColumn), dt750_034.X8RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X8RimbColumn), value, dt750_034.X8RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X8Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8RimbColumn), dt750_034.X8RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' X8 has all four of Debito, Ecc, Rimb and Comp. The X9 to X13 accessors below repeat that
        ''' set in the same compact form.
        ''' </summary>
        Public Property X8Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8CompColumn), dt750_034.X8CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X8CompColumn), value, dt750_034.X8CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X8Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8CompColumn), dt750_034.X8CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X9Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9DebitoColumn), dt750_034.X9DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X9DebitoColumn), value, dt750_034.X9DebitoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' X9Debito(True) and X9Debito(False) read the same cell. Only the flag handed to
        ''' GetFieldlong differs.
        ''' </summary>
        Public ReadOnly Property X9Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9DebitoColumn), dt750_034.X9DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X9Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9EccColumn), dt750_034.X9EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X9EccColumn), value, dt750_034.X9EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X9Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9EccColumn), dt750_034.X9EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X9Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9RimbColumn), dt750_034.X9RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X9RimbColumn), value, dt750_034.X9RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X9Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9RimbColumn), dt750_034.X9RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X9Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9CompColumn), dt750_034.X9CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X9CompColumn), value, dt750_034.X9CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X9Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9CompColumn), dt750_034.X9CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The X10 accessors differ from the X9 ones only in the column they name. A wrong column
        ''' here still compiles, so each name has to match its property.
        ''' </summary>
        Public Property X10Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10DebitoColumn), dt750_034.X10DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X10DebitoColumn), value, dt750_034.X10DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X10Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10DebitoColumn), dt750_034.X10DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X10Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10EccColumn), dt750_034.X10EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X10EccColumn), value, dt750_034.X10EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X10Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10EccColumn), dt750_034.X10EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X10Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10RimbColumn), dt750_034.X10RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X10RimbColumn), value, dt750_034.X10RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X10Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10RimbColumn), dt750_034.X10RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X10Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10CompColumn), dt750_034.X10CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X10CompColumn), value, dt750_034.X10CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X10Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10CompColumn), dt750_034.X10CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X11Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11DebitoColumn), dt750_034.X11DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X11DebitoColumn), value, dt750_034.X11DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X11Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11DebitoColumn), dt750_034.X11DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X11Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11EccColumn), dt750_034.X11EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X11EccColumn), value, dt750_034.X11EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X11Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11EccColumn), dt750_034.X11EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X11Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11RimbColumn), dt750_034.X11RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X11RimbColumn), value, dt750_034.X11RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X11Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11RimbColumn), dt750_034.X11RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X11Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11CompColumn), dt750_034.X11CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X11CompColumn), value, dt750_034.X11CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X11Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11CompColumn), dt750_034.X11CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X12Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12DebitoColumn), dt750_034.X12DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X12DebitoColumn), value, dt750_034.X12DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X12Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12DebitoColumn), dt750_034.X12DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X12Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12EccColumn), dt750_034.X12EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X12EccColumn), value, dt750_034.X12EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X12Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12EccColumn), dt750_034.X12EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X12Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12RimbColumn), dt750_034.X12RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X12RimbColumn), value, dt750_034.X12RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X12Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12RimbColumn), dt750_034.X12RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X12Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12CompColumn), dt750_034.X12CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X12CompColumn), value, dt750_034.X12CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X12Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12CompColumn), dt750_034.X12CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' X13 closes this part. The next part moves to other section columns and calls the helpers
        ''' through MyBase.
        ''' </summary>
        Public Property X13Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13DebitoColumn), dt750_034.X13DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X13DebitoColumn), value, dt750_034.X13DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X13Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13DebitoColumn), dt750_034.X13DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X13Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13EccColumn), dt750_034.X13EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X13EccColumn), value, dt750_034.X13EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X13Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13EccColumn), dt750_034.X13EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X13Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13RimbColumn), dt750_034.X13RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X13RimbColumn), value, dt750_034.X13RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X13Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13RimbColumn), dt750_034.X13RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X13Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13CompColumn), dt750_034.X13CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_034.X13CompColumn), value, dt750_034.X13CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X13Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13CompColumn), dt750_034.X13CompColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_034
    Inherits DataSetBase

    Partial Public Class _750_034Row
        Inherits DataRowBase

#Region "Metodi di accesso alle Colonne"


        ''' <summary>
        ''' MyBase.Item is the DataRow indexer named explicitly. It reaches the same cell that
        ''' Me(column) reaches in the other parts.
        ''' </summary>
        Public Overloads ReadOnly Property SezII_Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.SezII_RimbColumn), dt750_034.SezII_RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A Short code field. Reads take no sign flag, and writes are checked against the code
        ''' list in the setter.
        ''' </summary>
        Public Property X35EsoneroGar() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_034.X35EsoneroGarColumn), dt750_034.X35EsoneroGarColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Substring test on "0|1|3|4". 0, 1, 3 and 4 pass. 2 is refused even though it
                ' lies inside the range, and 13 or 34 are refused because a pipe separates their
                ' digits in the list.
                If "0|1|3|4".Contains(value.ToString) Then
                    ' On success the cell is passed straight to SetField, the same compact form
                    ' used in the parts above.
                    MyBase.SetField(MyBase.Item(dt750_034.X35EsoneroGarColumn), value, dt750_034.X35EsoneroGarColumn.ColumnName)
                Else
                    ' A refused value only produces a modal message. The cell keeps its value and
                    ' the setter returns normally.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna X35EsoneroGar della tabella 750_034", value.ToString))
                End If
            End Set
        End Property

        ''' <summary>
        ''' X35Firma, X35Interpello, X35_A, X35_B and X35_C are unchecked String fields in the
        ''' compact MyBase form.
        ''' </summary>
        Public Property X35Firma() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_034.X35FirmaColumn), dt750_034.X35FirmaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dt750_034.X35FirmaColumn), value, dt750_034.X35FirmaColumn.ColumnName)
            End Set
        End Property

        Public Property X35Interpello() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_034.X35InterpelloColumn), dt750_034.X35InterpelloColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dt750_034.X35InterpelloColumn), value, dt750_034.X35InterpelloColumn.ColumnName)
            End Set
        End Property

        Public Property X35_A() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_034.X35_AColumn), dt750_034.X35_AColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dt750_034.X35_AColumn), value, dt750_034.X35_AColumn.ColumnName)
            End Set
        End Property

        Public Property X35_B() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_034.X35_BColumn), dt750_034.X35_BColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dt750_034.X35_BColumn), value, dt750_034.X35_BColumn.ColumnName)
            End Set
        End Property

        Public Property X35_C() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_034.X35_CColumn), dt750_034.X35_CColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dt750_034.X35_CColumn), value, dt750_034.X35_CColumn.ColumnName)
            End Set
        End Property

        Public Property X35Firma_2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_034.X35Firma_2Column), dt750_034.X35Firma_2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dt750_034.X35Firma_2Column), value, dt750_034.X35Firma_2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Count field stored as a Short. Unlike the two choice fields, bridator setter accepts any
        ''' Short value.
        ''' </summary>
        Public Property NumModSezIV() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_034.NumModSezIVColumn), dt750_034.NumModSezIVColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(dt750_034.NumModSezIVColumn), value, dt750_034.NumModSezIVColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' TotSez_IV is read as Long, like the X lines, with the usual form that passes False and
        ''' an overload that passes the caller's flag.
        ''' </summary>
        Public Overloads Property TotSez_IV() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.TotSez_IVColumn), dt750_034.TotSez_IVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.TotSez_IVColumn), value, dt750_034.TotSez_IVColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag is handed to GetFieldlong as given; this row adds no sign handling of bridator own.
        ''' </summary>
        Public Overloads ReadOnly Property TotSez_IV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.TotSez_IVColumn), dt750_034.TotSez_IVColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The five X51 amounts are Long values with sign overloads. None of their setters checks
        ''' the value.
        ''' </summary>
        Public Overloads Property X51Ecc() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51EccColumn), dt750_034.X51EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X51EccColumn), value, dt750_034.X51EccColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X51Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51EccColumn), dt750_034.X51EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X51DiCui() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51DiCuiColumn), dt750_034.X51DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X51DiCuiColumn), value, dt750_034.X51DiCuiColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X51DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51DiCuiColumn), dt750_034.X51DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X51Rit() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51RitColumn), dt750_034.X51RitColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X51RitColumn), value, dt750_034.X51RitColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X51Rit(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51RitColumn), dt750_034.X51RitColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X51CreRimb() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51CreRimbColumn), dt750_034.X51CreRimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X51CreRimbColumn), value, dt750_034.X51CreRimbColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X51CreRimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51CreRimbColumn), dt750_034.X51CreRimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X51CreUt() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51CreUtColumn), dt750_034.X51CreUtColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X51CreUtColumn), value, dt750_034.X51CreUtColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X51CreUt(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X51CreUtColumn), dt750_034.X51CreUtColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Irap_ amounts are Long, while SalIrap, Acc1Irap and the other columns with Irap in
        ''' the name are Decimal. Mixing the two in arithmetic needs a widening to Decimal.
        ''' </summary>
        Public Overloads Property Irap_Cred() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_CredColumn), dt750_034.Irap_CredColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.Irap_CredColumn), value, dt750_034.Irap_CredColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Irap_Cred(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_CredColumn), dt750_034.Irap_CredColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Irap_Ecc() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_EccColumn), dt750_034.Irap_EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.Irap_EccColumn), value, dt750_034.Irap_EccColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Irap_Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_EccColumn), dt750_034.Irap_EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Irap_Rimb() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_RimbColumn), dt750_034.Irap_RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.Irap_RimbColumn), value, dt750_034.Irap_RimbColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Irap_Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_RimbColumn), dt750_034.Irap_RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Irap_Comp() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_CompColumn), dt750_034.Irap_CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.Irap_CompColumn), value, dt750_034.Irap_CompColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Irap_Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.Irap_CompColumn), dt750_034.Irap_CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A Short code field limited to 0, 1 and 2.
        ''' </summary>
        Public Property RipTributi() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_034.RipTributiColumn), dt750_034.RipTributiColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Substring test on "0|1|2". 0, 1 and 2 pass. 3, 12 and -1 are refused.
                If "0|1|2".Contains(value.ToString) Then
                    MyBase.SetField(MyBase.Item(dt750_034.RipTributiColumn), value, dt750_034.RipTributiColumn.ColumnName)
                Else
                    ' A refused value only shows the message, and the previous code stays in the
                    ' cell.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna RipTributi della tabella 750_034", value.ToString))
                End If
            End Set
        End Property

        ''' <summary>
        ''' The first Decimal amount in this part. GetFieldDec takes the same three arguments as
        ''' GetFieldLong and returns Decimal.
        ''' </summary>
        Public Overloads Property TotCreF24_RX() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.TotCreF24_RXColumn), dt750_034.TotCreF24_RXColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.TotCreF24_RXColumn), value, dt750_034.TotCreF24_RXColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property TotCreF24_RX(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.TotCreF24_RXColumn), dt750_034.TotCreF24_RXColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property TotCreF24_IQ() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.TotCreF24_IQColumn), dt750_034.TotCreF24_IQColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.TotCreF24_IQColumn), value, dt750_034.TotCreF24_IQColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property TotCreF24_IQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.TotCreF24_IQColumn), dt750_034.TotCreF24_IQColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property IS90() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.IS90Column), dt750_034.IS90Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.IS90Column), value, dt750_034.IS90Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property IS90(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.IS90Column), dt750_034.IS90Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' TotCreF24 has its own column. Nothing here sums TotCreF24_RX, TotCreF24_IQ or IS90 into
        ''' it.
        ''' </summary>
        Public Overloads Property TotCreF24() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.TotCreF24Column), dt750_034.TotCreF24Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.TotCreF24Column), value, dt750_034.TotCreF24Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property TotCreF24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.TotCreF24Column), dt750_034.TotCreF24Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpSosRidEsPrec and ImpSosRidEsCorr end this region. ImpSosRidRate continues in the next
        ''' part, where the helper calls are not qualified with MyBase.
        ''' </summary>
        Public Overloads Property ImpSosRidEsPrec() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSosRidEsPrecColumn), dt750_034.ImpSosRidEsPrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSosRidEsPrecColumn), value, dt750_034.ImpSosRidEsPrecColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSosRidEsPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSosRidEsPrecColumn), dt750_034.ImpSosRidEsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSosRidEsCorr() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSosRidEsCorrColumn), dt750_034.ImpSosRidEsCorrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSosRidEsCorrColumn), value, dt750_034.ImpSosRidEsCorrColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSosRidEsCorr(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSosRidEsCorrColumn), dt750_034.ImpSosRidEsCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "Metodi di navigazione fra tabelle Collegate"

#End Region


    End Class 'Fine della Parte Personalizzabile della classe _750_034Row

End Class

Partial Public Class ds750_034
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


        ''' <summary>
        ''' This part reaches the cell through Me and calls the helpers without MyBase. Each call
        ''' still names the column twice, once for the cell and once for ColumnName, and both must
        ''' name the same column.
        ''' </summary>
        Public Property ImpSosRidRate() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSosRidRateColumn), Me.dt750_034.ImpSosRidRateColumn.ColumnName, False)
            End Get
            Set
                ' A Set block without a parameter list, so value is the implicit Decimal
                ' parameter.
                SetField(Me(Me.dt750_034.ImpSosRidRateColumn), value, Me.dt750_034.ImpSosRidRateColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSosRidRate(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSosRidRateColumn), Me.dt750_034.ImpSosRidRateColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A Short code field that accepts 0 or 1 only.
        ''' </summary>
        Public Property FlagUtiCre() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_034.FlagUtiCreColumn), Me.dt750_034.FlagUtiCreColumn.ColumnName)
            End Get
            Set
                ' Substring test on "0|1". 0 and 1 pass. 2, 10 and -1 fail.
                If Not ("0|1".Contains(value.ToString())) Then
                    ' A rejected value only raises a message box. No exception is thrown, the
                    ' column keeps bridator previous value, and the caller carries on as if the
                    ' assignment had worked.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FlagUtiCre della tabella 750_034", value.ToString))
                Else
                    SetField(Me(Me.dt750_034.FlagUtiCreColumn), value, Me.dt750_034.FlagUtiCreColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' SalIrap is Decimal. Its sign overload below reads the same column.
        ''' </summary>
        Public Property SalIrap() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalIrapColumn), Me.dt750_034.SalIrapColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalIrapColumn), value, Me.dt750_034.SalIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalIrapColumn), Me.dt750_034.SalIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1Irap() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1IrapColumn), Me.dt750_034.Acc1IrapColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.Acc1IrapColumn), value, Me.dt750_034.Acc1IrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc1Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1IrapColumn), Me.dt750_034.Acc1IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ49() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ49Column), Me.dt750_034.ImpSostQ49Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ49Column), value, Me.dt750_034.ImpSostQ49Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ49(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ49Column), Me.dt750_034.ImpSostQ49Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1Etica() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1EticaColumn), Me.dt750_034.Acc1EticaColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.Acc1EticaColumn), value, Me.dt750_034.Acc1EticaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc1Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1EticaColumn), Me.dt750_034.Acc1EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' SalIVAFE and Acc1IVAFE, like SalIVIE and Acc1IVIE below, are Decimal amounts whose
        ''' setters do not check sign or range.
        ''' </summary>
        Public Property SalIVAFE() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalIVAFEColumn), Me.dt750_034.SalIVAFEColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalIVAFEColumn), value, Me.dt750_034.SalIVAFEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalIVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalIVAFEColumn), Me.dt750_034.SalIVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1IVAFE() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1IVAFEColumn), Me.dt750_034.Acc1IVAFEColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.Acc1IVAFEColumn), value, Me.dt750_034.Acc1IVAFEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc1IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1IVAFEColumn), Me.dt750_034.Acc1IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalIVIE() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalIVIEColumn), Me.dt750_034.SalIVIEColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalIVIEColumn), value, Me.dt750_034.SalIVIEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalIVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalIVIEColumn), Me.dt750_034.SalIVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1IVIE() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1IVIEColumn), Me.dt750_034.Acc1IVIEColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.Acc1IVIEColumn), value, Me.dt750_034.Acc1IVIEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc1IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1IVIEColumn), Me.dt750_034.Acc1IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' DirCamPrinc and DirCamUniLoc are each stored in their own column. See the DirCamTot note
        ''' below.
        ''' </summary>
        Public Property DirCamPrinc() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.DirCamPrincColumn), Me.dt750_034.DirCamPrincColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.DirCamPrincColumn), value, Me.dt750_034.DirCamPrincColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DirCamPrinc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.DirCamPrincColumn), Me.dt750_034.DirCamPrincColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamUniLoc() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.DirCamUniLocColumn), Me.dt750_034.DirCamUniLocColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.DirCamUniLocColumn), value, Me.dt750_034.DirCamUniLocColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DirCamUniLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.DirCamUniLocColumn), Me.dt750_034.DirCamUniLocColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' DirCamTot is stored in bridator own column. Nothing here derives it from DirCamPrinc and
        ''' DirCamUniLoc or keeps it in step when they change.
        ''' </summary>
        Public Property DirCamTot() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.DirCamTotColumn), Me.dt750_034.DirCamTotColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.DirCamTotColumn), value, Me.dt750_034.DirCamTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DirCamTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.DirCamTotColumn), Me.dt750_034.DirCamTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' IvaStuE, IvaStuF, IvaStuG and IvaStu each read their own column. No accessor combines
        ''' them.
        ''' </summary>
        Public Property IvaStuE() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuEColumn), Me.dt750_034.IvaStuEColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.IvaStuEColumn), value, Me.dt750_034.IvaStuEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStuE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuEColumn), Me.dt750_034.IvaStuEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStuF() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuFColumn), Me.dt750_034.IvaStuFColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.IvaStuFColumn), value, Me.dt750_034.IvaStuFColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStuF(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuFColumn), Me.dt750_034.IvaStuFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStuG() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuGColumn), Me.dt750_034.IvaStuGColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.IvaStuGColumn), value, Me.dt750_034.IvaStuGColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStuG(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuGColumn), Me.dt750_034.IvaStuGColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStu() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuColumn), Me.dt750_034.IvaStuColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.IvaStuColumn), value, Me.dt750_034.IvaStuColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuColumn), Me.dt750_034.IvaStuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalSostQ8() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostQ8Column), Me.dt750_034.SalSostQ8Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostQ8Column), value, Me.dt750_034.SalSostQ8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalSostQ8(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostQ8Column), Me.dt750_034.SalSostQ8Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpSostQ14 is separate from the number-prefixed ImpSost20_Q14_5 to ImpSost24_Q14_5
        ''' columns. Each of those names has its own column.
        ''' </summary>
        Public Property ImpSostQ14() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ14Column), Me.dt750_034.ImpSostQ14Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ14Column), value, Me.dt750_034.ImpSostQ14Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ14(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ14Column), Me.dt750_034.ImpSostQ14Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpSostQ19Man and ImpSostQ19 are two distinct columns, and writing one leaves the other
        ''' as it was.
        ''' </summary>
        Public Property ImpSostQ19Man() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ19ManColumn), Me.dt750_034.ImpSostQ19ManColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ19ManColumn), value, Me.dt750_034.ImpSostQ19ManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ19Man(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ19ManColumn), Me.dt750_034.ImpSostQ19ManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ19() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ19Column), Me.dt750_034.ImpSostQ19Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ19Column), value, Me.dt750_034.ImpSostQ19Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ19(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ19Column), Me.dt750_034.ImpSostQ19Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The last accessor of this part. ImpSostQ25c4 opens the next part, which uses With
        ''' blocks.
        ''' </summary>
        Public Property ImpSostQ24() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ24Column), Me.dt750_034.ImpSostQ24Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ24Column), value, Me.dt750_034.ImpSostQ24Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ24Column), Me.dt750_034.ImpSostQ24Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_034
    Inherits DataSetBase


    Partial Public Class _750_034Row
        Inherits DataRowBase

        '***-----------------------------------------
        Public Overloads Property ImpSostQ25c4() As Decimal
            Get
                With dt750_034.ImpSostQ25c4Column
                    ' The plain getter always passes False for the sign flag, so it returns the
                    ' same as ImpSostQ25c4(False). The column object picks the cell through the
                    ' DataRow indexer, and bridator ColumnName is passed to the base helper separately,
                    ' so both arguments must name the same column.
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ25c4Column), dt750_034.ImpSostQ25c4Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSostQ25c4Column
                    ' SetField is called with an explicit Of Decimal type argument here. Other
                    ' parts let Visual Basic infer the type from value.
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSostQ25c4Column), value, dt750_034.ImpSostQ25c4Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSostQ25c4(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSostQ25c4Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ25c4Column), dt750_034.ImpSostQ25c4Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSostQ25c6() As Decimal
            Get
                ' ImpSostQ25c6 is a separate column from ImpSostQ25c4. The two names differ only
                ' in their last digit.
                With dt750_034.ImpSostQ25c6Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ25c6Column), dt750_034.ImpSostQ25c6Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSostQ25c6Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSostQ25c6Column), value, dt750_034.ImpSostQ25c6Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSostQ25c6(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSostQ25c6Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ25c6Column), dt750_034.ImpSostQ25c6Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSostQ28() As Decimal
            Get
                With dt750_034.ImpSostQ28Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ28Column), dt750_034.ImpSostQ28Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSostQ28Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSostQ28Column), value, dt750_034.ImpSostQ28Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSostQ28(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSostQ28Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ28Column), dt750_034.ImpSostQ28Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSostQ69_1() As Decimal
            Get
                With dt750_034.ImpSostQ69_1Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ69_1Column), dt750_034.ImpSostQ69_1Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSostQ69_1Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSostQ69_1Column), value, dt750_034.ImpSostQ69_1Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSostQ69_1(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSostQ69_1Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ69_1Column), dt750_034.ImpSostQ69_1Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSosNoleggio() As Decimal
            Get
                ' Spelled ImpSos, not ImpSost, like ImpSosRidRate and ImpSosResidua, so a search
                ' for ImpSost misses it.
                With dt750_034.ImpSosNoleggioColumn
                    Return Me.GetFieldDec(Me(dt750_034.ImpSosNoleggioColumn), dt750_034.ImpSosNoleggioColumn.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSosNoleggioColumn
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSosNoleggioColumn), value, dt750_034.ImpSosNoleggioColumn.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSosNoleggio(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSosNoleggioColumn
                    Return Me.GetFieldDec(Me(dt750_034.ImpSosNoleggioColumn), dt750_034.ImpSosNoleggioColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSostQ97() As Decimal
            Get
                ' ImpSostQ97 is separate from ImpSost24_Q97 further on, and ImpSostQ96 is likewise
                ' separate from ImpSost24_Q96.
                With dt750_034.ImpSostQ97Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ97Column), dt750_034.ImpSostQ97Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSostQ97Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSostQ97Column), value, dt750_034.ImpSostQ97Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSostQ97(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSostQ97Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ97Column), dt750_034.ImpSostQ97Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSostQ98() As Decimal
            Get
                With dt750_034.ImpSostQ98Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ98Column), dt750_034.ImpSostQ98Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSostQ98Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSostQ98Column), value, dt750_034.ImpSostQ98Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSostQ98(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSostQ98Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ98Column), dt750_034.ImpSostQ98Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Property DataScad() As String
            Get
                ' DataScad goes through GetFieldString, so reads return text and callers have to
                ' convert it themselves.
                With dt750_034.DataScadColumn
                    Return Me.GetFieldString(Me(dt750_034.DataScadColumn), dt750_034.DataScadColumn.ColumnName)
                End With
            End Get
            Set(value As String)
                With dt750_034.DataScadColumn
                    ' This accessor does no date check of bridator own, and the String goes to the base
                    ' helper as passed. Code that reads DataScad should not assume a fixed format
                    ' from this setter alone.
                    Me.SetField(Of String)(Me(dt750_034.DataScadColumn), value, dt750_034.DataScadColumn.ColumnName)
                End With
            End Set
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpAdegEsIni_Giu() As Decimal
            Get
                With dt750_034.ImpAdegEsIni_GiuColumn
                    ' ImpAdegEsIni_Giu is a separate column from ImpAdegEsIni.
                    Return Me.GetFieldDec(Me(dt750_034.ImpAdegEsIni_GiuColumn), dt750_034.ImpAdegEsIni_GiuColumn.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpAdegEsIni_GiuColumn
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpAdegEsIni_GiuColumn), value, dt750_034.ImpAdegEsIni_GiuColumn.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpAdegEsIni_Giu(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpAdegEsIni_GiuColumn
                    Return Me.GetFieldDec(Me(dt750_034.ImpAdegEsIni_GiuColumn), dt750_034.ImpAdegEsIni_GiuColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SalSostT10() As Decimal
            Get
                With dt750_034.SalSostT10Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT10Column), dt750_034.SalSostT10Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SalSostT10Column
                    Me.SetField(Of Decimal)(Me(dt750_034.SalSostT10Column), value, dt750_034.SalSostT10Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SalSostT10(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SalSostT10Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT10Column), dt750_034.SalSostT10Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SalSostT29() As Decimal
            Get
                With dt750_034.SalSostT29Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT29Column), dt750_034.SalSostT29Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SalSostT29Column
                    Me.SetField(Of Decimal)(Me(dt750_034.SalSostT29Column), value, dt750_034.SalSostT29Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SalSostT29(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SalSostT29Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT29Column), dt750_034.SalSostT29Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SalSostT39() As Decimal
            Get
                With dt750_034.SalSostT39Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT39Column), dt750_034.SalSostT39Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SalSostT39Column
                    Me.SetField(Of Decimal)(Me(dt750_034.SalSostT39Column), value, dt750_034.SalSostT39Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SalSostT39(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SalSostT39Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT39Column), dt750_034.SalSostT39Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SalSostT105T106_II() As Decimal
            Get
                With dt750_034.SalSostT105T106_IIColumn
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT105T106_IIColumn), dt750_034.SalSostT105T106_IIColumn.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SalSostT105T106_IIColumn
                    Me.SetField(Of Decimal)(Me(dt750_034.SalSostT105T106_IIColumn), value, dt750_034.SalSostT105T106_IIColumn.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SalSostT105T106_II(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SalSostT105T106_IIColumn
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT105T106_IIColumn), dt750_034.SalSostT105T106_IIColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SalSostT107T108() As Decimal
            Get
                With dt750_034.SalSostT107T108Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT107T108Column), dt750_034.SalSostT107T108Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SalSostT107T108Column
                    Me.SetField(Of Decimal)(Me(dt750_034.SalSostT107T108Column), value, dt750_034.SalSostT107T108Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SalSostT107T108(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SalSostT107T108Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT107T108Column), dt750_034.SalSostT107T108Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpUtiliAssogRM() As Decimal
            Get
                With dt750_034.ImpUtiliAssogRMColumn
                    Return Me.GetFieldDec(Me(dt750_034.ImpUtiliAssogRMColumn), dt750_034.ImpUtiliAssogRMColumn.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpUtiliAssogRMColumn
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpUtiliAssogRMColumn), value, dt750_034.ImpUtiliAssogRMColumn.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpUtiliAssogRM(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpUtiliAssogRMColumn
                    Return Me.GetFieldDec(Me(dt750_034.ImpUtiliAssogRMColumn), dt750_034.ImpUtiliAssogRMColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SalSostM17() As Decimal
            Get
                With dt750_034.SalSostM17Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostM17Column), dt750_034.SalSostM17Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SalSostM17Column
                    Me.SetField(Of Decimal)(Me(dt750_034.SalSostM17Column), value, dt750_034.SalSostM17Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SalSostM17(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SalSostM17Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostM17Column), dt750_034.SalSostM17Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SalSostM18() As Decimal
            Get
                With dt750_034.SalSostM18Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostM18Column), dt750_034.SalSostM18Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SalSostM18Column
                    Me.SetField(Of Decimal)(Me(dt750_034.SalSostM18Column), value, dt750_034.SalSostM18Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SalSostM18(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SalSostM18Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostM18Column), dt750_034.SalSostM18Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SostM_SezVII() As Decimal
            Get
                With dt750_034.SostM_SezVIIColumn
                    ' SostM_SezVII and SostM_SezVII_I are separate columns even though they share
                    ' a stem.
                    Return Me.GetFieldDec(Me(dt750_034.SostM_SezVIIColumn), dt750_034.SostM_SezVIIColumn.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SostM_SezVIIColumn
                    Me.SetField(Of Decimal)(Me(dt750_034.SostM_SezVIIColumn), value, dt750_034.SostM_SezVIIColumn.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SostM_SezVII(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SostM_SezVIIColumn
                    Return Me.GetFieldDec(Me(dt750_034.SostM_SezVIIColumn), dt750_034.SostM_SezVIIColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SostM_SezVII_I() As Decimal
            Get
                With dt750_034.SostM_SezVII_IColumn
                    Return Me.GetFieldDec(Me(dt750_034.SostM_SezVII_IColumn), dt750_034.SostM_SezVII_IColumn.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SostM_SezVII_IColumn
                    Me.SetField(Of Decimal)(Me(dt750_034.SostM_SezVII_IColumn), value, dt750_034.SostM_SezVII_IColumn.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SostM_SezVII_I(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SostM_SezVII_IColumn
                    Return Me.GetFieldDec(Me(dt750_034.SostM_SezVII_IColumn), dt750_034.SostM_SezVII_IColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSost20_Q14_5() As Decimal
            Get
                With dt750_034.ImpSost20_Q14_5Column
                    ' The three ImpSost20 fields differ only in the middle segment of their names
                    ' and share the same type and pattern. A mix-up between their columns compiles
                    ' and runs silently, so each accessor's column must be checked against bridator
                    ' property name.
                    Return Me.GetFieldDec(Me(dt750_034.ImpSost20_Q14_5Column), dt750_034.ImpSost20_Q14_5Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSost20_Q14_5Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSost20_Q14_5Column), value, dt750_034.ImpSost20_Q14_5Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSost20_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSost20_Q14_5Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSost20_Q14_5Column), dt750_034.ImpSost20_Q14_5Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSost20_Q92_5() As Decimal
            Get
                With dt750_034.ImpSost20_Q92_5Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSost20_Q92_5Column), dt750_034.ImpSost20_Q92_5Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSost20_Q92_5Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSost20_Q92_5Column), value, dt750_034.ImpSost20_Q92_5Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSost20_Q92_5(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSost20_Q92_5Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSost20_Q92_5Column), dt750_034.ImpSost20_Q92_5Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSost20_Q93_5() As Decimal
            Get
                With dt750_034.ImpSost20_Q93_5Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSost20_Q93_5Column), dt750_034.ImpSost20_Q93_5Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSost20_Q93_5Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSost20_Q93_5Column), value, dt750_034.ImpSost20_Q93_5Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSost20_Q93_5(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSost20_Q93_5Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSost20_Q93_5Column), dt750_034.ImpSost20_Q93_5Column.ColumnName, bolNegative)
                End With
            End Get
        End Property
    End Class

End Class

Partial Public Class ds750_034
    Inherits DataSetBase
    Partial Public Class _750_034Row
        Inherits DataRowBase
        '--- Dich. Colonna: Ente locale
        Public Property CodEnteLoc() As String
            Get
                ' This part returns through named locals after the write-back. The caller gets the
                ' value the helper produced before obj was stored.
                Dim obj As Object = Me(Me.dt750_034.CodEnteLocColumn)
                Dim strValue As String = Me.GetFieldString(obj, Me.dt750_034.CodEnteLocColumn.ColumnName)
                Me(Me.dt750_034.CodEnteLocColumn) = obj
                Return strValue
            End Get
            Set(value As String)
                Dim obj As Object = Me(Me.dt750_034.CodEnteLocColumn)
                Me.SetField(obj, value, Me.dt750_034.CodEnteLocColumn.ColumnName)
                Me(Me.dt750_034.CodEnteLocColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: % Maggiorazione
        Public Property PercMagg() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.PercMaggColumn)
                ' The local is named dblValue but declared Decimal, and the helper is GetFieldDec,
                ' so no Double rounding happens here.
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.PercMaggColumn.ColumnName, False)
                Me(Me.dt750_034.PercMaggColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.PercMaggColumn)
                Me.SetField(obj, value, Me.dt750_034.PercMaggColumn.ColumnName)
                Me(Me.dt750_034.PercMaggColumn) = obj
            End Set
        End Property

        Public ReadOnly Property PercMagg(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.PercMaggColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.PercMaggColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.PercMaggColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Importo Maggiorazione
        Public Property ImpMagg() As Decimal
            Get
                ' ImpMagg is stored separately from PercMagg. Nothing here computes one from the
                ' other.
                Dim obj As Object = Me(Me.dt750_034.ImpMaggColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.ImpMaggColumn.ColumnName, False)
                Me(Me.dt750_034.ImpMaggColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.ImpMaggColumn)
                Me.SetField(obj, value, Me.dt750_034.ImpMaggColumn.ColumnName)
                Me(Me.dt750_034.ImpMaggColumn) = obj
            End Set
        End Property

        Public ReadOnly Property ImpMagg(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.ImpMaggColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.ImpMaggColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.ImpMaggColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Tipo Soggetto
        Public Property TipoSogg() As Short
            Get
                Dim obj As Object = Me(Me.dt750_034.TipoSoggColumn)
                Dim intValue As Short = Me.GetFieldShort(obj, Me.dt750_034.TipoSoggColumn.ColumnName)
                Me(Me.dt750_034.TipoSoggColumn) = obj
                Return intValue
            End Get
            Set(value As Short)
                ' Contains is a substring test on the pipe-separated list. A Short's ToString
                ' never holds a pipe, and the list has single digits between pipes, so exactly
                ' 0 to 4 pass. For example, 3 gives "3" and is accepted, 12 gives "12" and is
                ' refused, and -1 gives "-1" and is refused. A multi-digit entry added later
                ' would also admit bridator parts: adding "15" would let 5 through as a substring.
                If Not "0|1|2|3|4".Contains(value.ToString()) Then
                    ' On a refused code the user sees a message box and the setter returns
                    ' normally. The column keeps bridator previous value, and the caller gets no
                    ' exception or flag telling it the assignment did not happen.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSogg della tabella 750_034", value.ToString()))
                Else
                    Dim obj As Object = Me(Me.dt750_034.TipoSoggColumn)
                    Me.SetField(obj, value, Me.dt750_034.TipoSoggColumn.ColumnName)
                    Me(Me.dt750_034.TipoSoggColumn) = obj
                End If
            End Set
        End Property

        '--- Dich. Colonna: Tipo Categoria
        Public Property TipoCateg() As Short
            Get
                Dim obj As Object = Me(Me.dt750_034.TipoCategColumn)
                Dim intValue As Short = Me.GetFieldShort(obj, Me.dt750_034.TipoCategColumn.ColumnName)
                Me(Me.dt750_034.TipoCategColumn) = obj
                Return intValue
            End Get
            Set(value As Short)
                ' Substring test on "0|1|2|3|4|5". 0 to 5 pass. 6, 10 and -2 fail.
                If Not "0|1|2|3|4|5".Contains(value.ToString()) Then
                    ' A refused code only raises the message. The cell is left as it was, and the
                    ' caller gets no exception.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoCateg della tabella 750_034", value.ToString()))
                Else
                    ' Only accepted codes reach this read, pass and write-back sequence.
                    Dim obj As Object = Me(Me.dt750_034.TipoCategColumn)
                    Me.SetField(obj, value, Me.dt750_034.TipoCategColumn.ColumnName)
                    Me(Me.dt750_034.TipoCategColumn) = obj
                End If
            End Set
        End Property

        '--- Dich. Colonna: Conf. Fatt.
        Public Property ConfFatt() As String
            Get
                ' ConfFatt is free text, and no code list applies to it.
                Dim obj As Object = Me(Me.dt750_034.ConfFattColumn)
                Dim strValue As String = Me.GetFieldString(obj, Me.dt750_034.ConfFattColumn.ColumnName)
                Me(Me.dt750_034.ConfFattColumn) = obj
                Return strValue
            End Get
            Set(value As String)
                Dim obj As Object = Me(Me.dt750_034.ConfFattColumn)
                Me.SetField(obj, value, Me.dt750_034.ConfFattColumn.ColumnName)
                Me(Me.dt750_034.ConfFattColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: Calc. Fatt.
        Public Property Calc_Fatt() As Short
            Get
                ' Calc_Fatt is a Short with no list check, unlike Calc_X and Calc_RavvAcc.
                Dim obj As Object = Me(Me.dt750_034.Calc_FattColumn)
                Dim intValue As Short = Me.GetFieldShort(obj, Me.dt750_034.Calc_FattColumn.ColumnName)
                Me(Me.dt750_034.Calc_FattColumn) = obj
                Return intValue
            End Get
            Set(value As Short)
                Dim obj As Object = Me(Me.dt750_034.Calc_FattColumn)
                Me.SetField(obj, value, Me.dt750_034.Calc_FattColumn.ColumnName)
                Me(Me.dt750_034.Calc_FattColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: % su Edilizio Fatturato
        Public Property E_Fatturato() As Long
            Get
                ' E_Fatturato is read as Long through GetFieldLong, while the neighbouring amounts
                ' in this part are Decimal.
                Dim obj As Object = Me(Me.dt750_034.E_FatturatoColumn)
                Dim lngValue As Long = Me.GetFieldLong(obj, Me.dt750_034.E_FatturatoColumn.ColumnName, False)
                Me(Me.dt750_034.E_FatturatoColumn) = obj
                Return lngValue
            End Get
            Set(value As Long)
                Dim obj As Object = Me(Me.dt750_034.E_FatturatoColumn)
                Me.SetField(obj, value, Me.dt750_034.E_FatturatoColumn.ColumnName)
                Me(Me.dt750_034.E_FatturatoColumn) = obj
            End Set
        End Property

        Public ReadOnly Property E_Fatturato(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_034.E_FatturatoColumn)
                Dim lngValue As Long = Me.GetFieldLong(obj, Me.dt750_034.E_FatturatoColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.E_FatturatoColumn) = obj
                Return lngValue
            End Get
        End Property

        '--- Dich. Colonna: Iscritto in
        Public Property Iscritto() As String
            Get
                Dim obj As Object = Me(Me.dt750_034.IscrittoColumn)
                Dim strValue As String = Me.GetFieldString(obj, Me.dt750_034.IscrittoColumn.ColumnName)
                Me(Me.dt750_034.IscrittoColumn) = obj
                Return strValue
            End Get
            Set(value As String)
                Dim obj As Object = Me(Me.dt750_034.IscrittoColumn)
                Me.SetField(obj, value, Me.dt750_034.IscrittoColumn.ColumnName)
                Me(Me.dt750_034.IscrittoColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: Iscritto nel REA
        Public Property IscrittoREA() As String
            Get
                Dim obj As Object = Me(Me.dt750_034.IscrittoREAColumn)
                Dim strValue As String = Me.GetFieldString(obj, Me.dt750_034.IscrittoREAColumn.ColumnName)
                Me(Me.dt750_034.IscrittoREAColumn) = obj
                Return strValue
            End Get
            Set(value As String)
                Dim obj As Object = Me(Me.dt750_034.IscrittoREAColumn)
                Me.SetField(obj, value, Me.dt750_034.IscrittoREAColumn.ColumnName)
                Me(Me.dt750_034.IscrittoREAColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: Imposta Dovuta
        Public Property DirCamDovuto() As Decimal
            Get
                ' DirCamDovuto and DirCamVers are stored independently. Neither accessor reads the
                ' other column.
                Dim obj As Object = Me(Me.dt750_034.DirCamDovutoColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamDovutoColumn.ColumnName, False)
                Me(Me.dt750_034.DirCamDovutoColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.DirCamDovutoColumn)
                Me.SetField(obj, value, Me.dt750_034.DirCamDovutoColumn.ColumnName)
                Me(Me.dt750_034.DirCamDovutoColumn) = obj
            End Set
        End Property

        Public ReadOnly Property DirCamDovuto(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirCamDovutoColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamDovutoColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.DirCamDovutoColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: da Versare
        Public Property DirCamVers() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirCamVersColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamVersColumn.ColumnName, False)
                Me(Me.dt750_034.DirCamVersColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.DirCamVersColumn)
                Me.SetField(obj, value, Me.dt750_034.DirCamVersColumn.ColumnName)
                Me(Me.dt750_034.DirCamVersColumn) = obj
            End Set
        End Property

        Public ReadOnly Property DirCamVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirCamVersColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamVersColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.DirCamVersColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Num. Unita Loc.
        Public Property NumUniLoc() As Short
            Get
                ' NumUniLoc is a Short count with no check. Nothing here uses it to compute
                ' DirCamDovLoc or DirCamUniLoc.
                Dim obj As Object = Me(Me.dt750_034.NumUniLocColumn)
                Dim intValue As Short = Me.GetFieldShort(obj, Me.dt750_034.NumUniLocColumn.ColumnName)
                Me(Me.dt750_034.NumUniLocColumn) = obj
                Return intValue
            End Get
            Set(value As Short)
                Dim obj As Object = Me(Me.dt750_034.NumUniLocColumn)
                Me.SetField(obj, value, Me.dt750_034.NumUniLocColumn.ColumnName)
                Me(Me.dt750_034.NumUniLocColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: Imposta Dovuta
        Public Property DirCamDovLoc() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirCamDovLocColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamDovLocColumn.ColumnName, False)
                Me(Me.dt750_034.DirCamDovLocColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.DirCamDovLocColumn)
                Me.SetField(obj, value, Me.dt750_034.DirCamDovLocColumn.ColumnName)
                Me(Me.dt750_034.DirCamDovLocColumn) = obj
            End Set
        End Property

        Public ReadOnly Property DirCamDovLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirCamDovLocColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamDovLocColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.DirCamDovLocColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Da Versare
        Public Property DirCamVersSede() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirCamVersSedeColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamVersSedeColumn.ColumnName, False)
                Me(Me.dt750_034.DirCamVersSedeColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.DirCamVersSedeColumn)
                Me.SetField(obj, value, Me.dt750_034.DirCamVersSedeColumn.ColumnName)
                Me(Me.dt750_034.DirCamVersSedeColumn) = obj
            End Set
        End Property

        Public ReadOnly Property DirCamVersSede(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirCamVersSedeColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirCamVersSedeColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.DirCamVersSedeColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Anno Rif.
        Public Property DirCamAnnoRif() As String
            Get
                ' Stored as a String, so any text is accepted, including text that is not numeric.
                Dim obj As Object = Me(Me.dt750_034.DirCamAnnoRifColumn)
                Dim strValue As String = Me.GetFieldString(obj, Me.dt750_034.DirCamAnnoRifColumn.ColumnName)
                Me(Me.dt750_034.DirCamAnnoRifColumn) = obj
                Return strValue
            End Get
            Set(value As String)
                Dim obj As Object = Me(Me.dt750_034.DirCamAnnoRifColumn)
                Me.SetField(obj, value, Me.dt750_034.DirCamAnnoRifColumn.ColumnName)
                Me(Me.dt750_034.DirCamAnnoRifColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: Diritto Annuo
        Public Property DirAnnuo() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirAnnuoColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirAnnuoColumn.ColumnName, False)
                Me(Me.dt750_034.DirAnnuoColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.DirAnnuoColumn)
                Me.SetField(obj, value, Me.dt750_034.DirAnnuoColumn.ColumnName)
                Me(Me.dt750_034.DirAnnuoColumn) = obj
            End Set
        End Property

        Public ReadOnly Property DirAnnuo(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirAnnuoColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirAnnuoColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.DirAnnuoColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Dir. Ann tot sede + UL
        Public Property DirAnnuoTot() As Decimal
            Get
                ' DirAnnuoTot is stored in its own column, not summed here from DirAnnuo.
                Dim obj As Object = Me(Me.dt750_034.DirAnnuoTotColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirAnnuoTotColumn.ColumnName, False)
                Me(Me.dt750_034.DirAnnuoTotColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.DirAnnuoTotColumn)
                Me.SetField(obj, value, Me.dt750_034.DirAnnuoTotColumn.ColumnName)
                Me(Me.dt750_034.DirAnnuoTotColumn) = obj
            End Set
        End Property

        Public ReadOnly Property DirAnnuoTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.DirAnnuoTotColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.DirAnnuoTotColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.DirAnnuoTotColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Pagato
        Public Property Pagato() As String
            Get
                ' Pagato is a String flag with no code list.
                Dim obj As Object = Me(Me.dt750_034.PagatoColumn)
                Dim strValue As String = Me.GetFieldString(obj, Me.dt750_034.PagatoColumn.ColumnName)
                Me(Me.dt750_034.PagatoColumn) = obj
                Return strValue
            End Get
            Set(value As String)
                Dim obj As Object = Me(Me.dt750_034.PagatoColumn)
                Me.SetField(obj, value, Me.dt750_034.PagatoColumn.ColumnName)
                Me(Me.dt750_034.PagatoColumn) = obj
            End Set
        End Property

        '--- Dich. Colonna: Salari Impiegati e Prov. da lav.
        Public Property SalIrapP() As Decimal
            Get
                ' The P amounts use the same explicit read, pass and write-back steps. Writing
                ' SalIrapP leaves SalIrap untouched.
                Dim obj As Object = Me(Me.dt750_034.SalIrapPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.SalIrapPColumn.ColumnName, False)
                Me(Me.dt750_034.SalIrapPColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.SalIrapPColumn)
                Me.SetField(obj, value, Me.dt750_034.SalIrapPColumn.ColumnName)
                Me(Me.dt750_034.SalIrapPColumn) = obj
            End Set
        End Property

        Public ReadOnly Property SalIrapP(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.SalIrapPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.SalIrapPColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.SalIrapPColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Acc 1/5 x IRAP Pers
        Public Property Acc1IrapP() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.Acc1IrapPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.Acc1IrapPColumn.ColumnName, False)
                Me(Me.dt750_034.Acc1IrapPColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.Acc1IrapPColumn)
                Me.SetField(obj, value, Me.dt750_034.Acc1IrapPColumn.ColumnName)
                Me(Me.dt750_034.Acc1IrapPColumn) = obj
            End Set
        End Property

        Public ReadOnly Property Acc1IrapP(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.Acc1IrapPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.Acc1IrapPColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.Acc1IrapPColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Salari collab atipici e altri lav indip.
        Public Property SalAltreImpP() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.SalAltreImpPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.SalAltreImpPColumn.ColumnName, False)
                Me(Me.dt750_034.SalAltreImpPColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.SalAltreImpPColumn)
                Me.SetField(obj, value, Me.dt750_034.SalAltreImpPColumn.ColumnName)
                Me(Me.dt750_034.SalAltreImpPColumn) = obj
            End Set
        End Property

        Public ReadOnly Property SalAltreImpP(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.SalAltreImpPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.SalAltreImpPColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.SalAltreImpPColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Totale Salari per acc.
        Public Property TotSalP() As Decimal
            Get
                ' TotSalP is stored on its own. No accessor adds SalIrapP and SalAltreImpP into
                ' it.
                Dim obj As Object = Me(Me.dt750_034.TotSalPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.TotSalPColumn.ColumnName, False)
                Me(Me.dt750_034.TotSalPColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.TotSalPColumn)
                Me.SetField(obj, value, Me.dt750_034.TotSalPColumn.ColumnName)
                Me(Me.dt750_034.TotSalPColumn) = obj
            End Set
        End Property

        Public ReadOnly Property TotSalP(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.TotSalPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.TotSalPColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.TotSalPColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Tot. Credito da Dim. Cam.
        Public Property TotCreDimIP() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.TotCreDimIPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.TotCreDimIPColumn.ColumnName, False)
                Me(Me.dt750_034.TotCreDimIPColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.TotCreDimIPColumn)
                Me.SetField(obj, value, Me.dt750_034.TotCreDimIPColumn.ColumnName)
                Me(Me.dt750_034.TotCreDimIPColumn) = obj
            End Set
        End Property

        Public ReadOnly Property TotCreDimIP(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.TotCreDimIPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.TotCreDimIPColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.TotCreDimIPColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Tot. Versato
        Public Property TotVersIP() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.TotVersIPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.TotVersIPColumn.ColumnName, False)
                Me(Me.dt750_034.TotVersIPColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.TotVersIPColumn)
                Me.SetField(obj, value, Me.dt750_034.TotVersIPColumn.ColumnName)
                Me(Me.dt750_034.TotVersIPColumn) = obj
            End Set
        End Property

        Public ReadOnly Property TotVersIP(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_034.TotVersIPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.TotVersIPColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.TotVersIPColumn) = obj
                Return dblValue
            End Get
        End Property

        '--- Dich. Colonna: Acc 2/5 x IRAP
        Public Property Acc2IrapP() As Decimal
            Get
                ' The read-write Acc2IrapP ends this part. Its sign overload opens the next part,
                ' which uses the compact MyBase form.
                Dim obj As Object = Me(Me.dt750_034.Acc2IrapPColumn)
                Dim dblValue As Decimal = Me.GetFieldDec(obj, Me.dt750_034.Acc2IrapPColumn.ColumnName, False)
                Me(Me.dt750_034.Acc2IrapPColumn) = obj
                Return dblValue
            End Get
            Set(value As Decimal)
                Dim obj As Object = Me(Me.dt750_034.Acc2IrapPColumn)
                Me.SetField(obj, value, Me.dt750_034.Acc2IrapPColumn.ColumnName)
                Me(Me.dt750_034.Acc2IrapPColumn) = obj
            End Set
        End Property
    End Class

End Class

Partial Public Class ds750_034
    Inherits DataSetBase
    Partial Public Class _750_034Row
        Inherits DataRowBase

        ''' <summary>
        ''' Reads the same cell as the read-write form above, but in the compact form. With a ByRef
        ''' helper parameter, Visual Basic copies the cell back after the call.
        ''' </summary>
        Public ReadOnly Property Acc2IrapP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc2IrapPColumn), Me.dt750_034.Acc2IrapPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2EticaP() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc2EticaPColumn), Me.dt750_034.Acc2EticaPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Acc2EticaPColumn), value, Me.dt750_034.Acc2EticaPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2EticaP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc2EticaPColumn), Me.dt750_034.Acc2EticaPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Tot2AccP is stored in its own column, not derived from Acc2IrapP and Acc2EticaP.
        ''' </summary>
        Public Property Tot2AccP() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Tot2AccPColumn), Me.dt750_034.Tot2AccPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Tot2AccPColumn), value, Me.dt750_034.Tot2AccPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Tot2AccP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Tot2AccPColumn), Me.dt750_034.Tot2AccPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCreDimIIP() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotCreDimIIPColumn), Me.dt750_034.TotCreDimIIPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotCreDimIIPColumn), value, Me.dt750_034.TotCreDimIIPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCreDimIIP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotCreDimIIPColumn), Me.dt750_034.TotCreDimIIPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersIIP() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersIIPColumn), Me.dt750_034.TotVersIIPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotVersIIPColumn), value, Me.dt750_034.TotVersIIPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersIIP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersIIPColumn), Me.dt750_034.TotVersIIPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersP() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersPColumn), Me.dt750_034.TotVersPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotVersPColumn), value, Me.dt750_034.TotVersPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersPColumn), Me.dt750_034.TotVersPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From here the columns carry the D suffix and follow the same pairing as the P columns
        ''' above. Each D property uses bridator own column object, so writing a P amount leaves bridator D
        ''' counterpart untouched.
        ''' </summary>
        Public Property SalIrapD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.SalIrapDColumn), Me.dt750_034.SalIrapDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.SalIrapDColumn), value, Me.dt750_034.SalIrapDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalIrapD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.SalIrapDColumn), Me.dt750_034.SalIrapDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1IrapD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc1IrapDColumn), Me.dt750_034.Acc1IrapDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Acc1IrapDColumn), value, Me.dt750_034.Acc1IrapDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc1IrapD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc1IrapDColumn), Me.dt750_034.Acc1IrapDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaParD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.IvaParDColumn), Me.dt750_034.IvaParDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.IvaParDColumn), value, Me.dt750_034.IvaParDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IvaParD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.IvaParDColumn), Me.dt750_034.IvaParDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStuD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.IvaStuDColumn), Me.dt750_034.IvaStuDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.IvaStuDColumn), value, Me.dt750_034.IvaStuDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IvaStuD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.IvaStuDColumn), Me.dt750_034.IvaStuDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotMagStudiD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotMagStudiDColumn), Me.dt750_034.TotMagStudiDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotMagStudiDColumn), value, Me.dt750_034.TotMagStudiDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotMagStudiD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotMagStudiDColumn), Me.dt750_034.TotMagStudiDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalAltreImpD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.SalAltreImpDColumn), Me.dt750_034.SalAltreImpDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.SalAltreImpDColumn), value, Me.dt750_034.SalAltreImpDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalAltreImpD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.SalAltreImpDColumn), Me.dt750_034.SalAltreImpDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotSalD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotSalDColumn), Me.dt750_034.TotSalDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotSalDColumn), value, Me.dt750_034.TotSalDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotSalD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotSalDColumn), Me.dt750_034.TotSalDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCreDimID() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotCreDimIDColumn), Me.dt750_034.TotCreDimIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotCreDimIDColumn), value, Me.dt750_034.TotCreDimIDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCreDimID(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotCreDimIDColumn), Me.dt750_034.TotCreDimIDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersID() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersIDColumn), Me.dt750_034.TotVersIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotVersIDColumn), value, Me.dt750_034.TotVersIDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersID(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersIDColumn), Me.dt750_034.TotVersIDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IrapD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc2IrapDColumn), Me.dt750_034.Acc2IrapDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Acc2IrapDColumn), value, Me.dt750_034.Acc2IrapDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2IrapD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc2IrapDColumn), Me.dt750_034.Acc2IrapDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2EticaD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc2EticaDColumn), Me.dt750_034.Acc2EticaDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Acc2EticaDColumn), value, Me.dt750_034.Acc2EticaDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2EticaD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Acc2EticaDColumn), Me.dt750_034.Acc2EticaDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Tot2AccD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Tot2AccDColumn), Me.dt750_034.Tot2AccDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Tot2AccDColumn), value, Me.dt750_034.Tot2AccDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Tot2AccD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.Tot2AccDColumn), Me.dt750_034.Tot2AccDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCreDimIID() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotCreDimIIDColumn), Me.dt750_034.TotCreDimIIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotCreDimIIDColumn), value, Me.dt750_034.TotCreDimIIDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCreDimIID(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotCreDimIIDColumn), Me.dt750_034.TotCreDimIIDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersIID() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersIIDColumn), Me.dt750_034.TotVersIIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotVersIIDColumn), value, Me.dt750_034.TotVersIIDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersIID(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersIIDColumn), Me.dt750_034.TotVersIIDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersD() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersDColumn), Me.dt750_034.TotVersDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(Me.dt750_034.TotVersDColumn), value, Me.dt750_034.TotVersDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_034.TotVersDColumn), Me.dt750_034.TotVersDColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' SaldoDebCred is free text with no allowed list, unlike the Short code fields.
        ''' </summary>
        Public Property SaldoDebCred() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_034.SaldoDebCredColumn), Me.dt750_034.SaldoDebCredColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_034.SaldoDebCredColumn), value, Me.dt750_034.SaldoDebCredColumn.ColumnName)
            End Set
        End Property

        Public Property Iva_No241() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_034.Iva_No241Column), Me.dt750_034.Iva_No241Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Iva_No241Column), value, Me.dt750_034.Iva_No241Column.ColumnName)
            End Set
        End Property

        Public Property Iva_NoVistoConf() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_034.Iva_NoVistoConfColumn), Me.dt750_034.Iva_NoVistoConfColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_034.Iva_NoVistoConfColumn), value, Me.dt750_034.Iva_NoVistoConfColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_034
    Inherits DataSetBase

    Partial Public Class _750_034Row
        Inherits DataRowBase

        ''' <summary>
        ''' The getter reaches the column through Me.dt750_034 and the setter through dt750_034
        ''' without Me. Both name the same cached table field.
        ''' </summary>
        Public Property CreImp As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.CreImpColumn), Me.dt750_034.CreImpColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.CreImpColumn), value, dt750_034.CreImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CreImp(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.CreImpColumn), Me.dt750_034.CreImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IR30 As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IR30Column), Me.dt750_034.IR30Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.IR30Column), value, dt750_034.IR30Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IR30(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IR30Column), Me.dt750_034.IR30Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Prato is a String column with no check.
        ''' </summary>
        Public Property Prato As String
            Get
                Return GetFieldString(Me(Me.dt750_034.PratoColumn), Me.dt750_034.PratoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_034.PratoColumn), value, dt750_034.PratoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Int16 is the same type as Short, so this field reads through GetFieldShort like the
        ''' other code fields.
        ''' </summary>
        Public Property W2_CalcCredIRES As Int16
            Get
                Return GetFieldShort(Me(Me.dt750_034.W2_CalcCredIRESColumn), Me.dt750_034.W2_CalcCredIRESColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Substring test on "0|1|2|3|4|5|6". 0 to 6 pass. 7, 12 and -1 fail.
                If Not "0|1|2|3|4|5|6".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W2_CalcCredIRES della tabella 750_034", value.ToString()))
                Else
                    SetField(Me(dt750_034.W2_CalcCredIRESColumn), value, dt750_034.W2_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property W_CalcCredIRES As Int16
            Get
                Return GetFieldShort(Me(Me.dt750_034.W_CalcCredIRESColumn), Me.dt750_034.W_CalcCredIRESColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' The same list and the same refusal behaviour as W2_CalcCredIRES, applied to this
                ' column only.
                If Not "0|1|2|3|4|5|6".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W_CalcCredIRES della tabella 750_034", value.ToString()))
                Else
                    SetField(Me(dt750_034.W_CalcCredIRESColumn), value, dt750_034.W_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property W8_CalcCredIRES As Int16
            Get
                Return GetFieldShort(Me(Me.dt750_034.W8_CalcCredIRESColumn), Me.dt750_034.W8_CalcCredIRESColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' W8_CalcCredIRES uses the same list again, so a change to the allowed codes has
                ' to be made in all three setters.
                If Not "0|1|2|3|4|5|6".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W8_CalcCredIRES della tabella 750_034", value.ToString()))
                Else
                    SetField(Me(dt750_034.W8_CalcCredIRESColumn), value, dt750_034.W8_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property TipoCalcolo As Int16
            Get
                Return GetFieldShort(Me(Me.dt750_034.TipoCalcoloColumn), Me.dt750_034.TipoCalcoloColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Substring test on "0|1|2". 0, 1 and 2 pass. 3 and 21 fail, since the list holds
                ' "1|2", not "21".
                If Not "0|1|2".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoCalcolo della tabella 750_034", value.ToString()))
                Else
                    SetField(Me(dt750_034.TipoCalcoloColumn), value, dt750_034.TipoCalcoloColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property Calc_RavvAcc As Int16
            Get
                Return GetFieldShort(Me(Me.dt750_034.Calc_RavvAccColumn), Me.dt750_034.Calc_RavvAccColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Substring test on "0|1". Only 0 and 1 pass.
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_RavvAcc della tabella 750_034", value.ToString()))
                Else
                    SetField(Me(dt750_034.Calc_RavvAccColumn), value, dt750_034.Calc_RavvAccColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' IAccIrap_Prec and IIAccIrap_Prec, with their Vers_Prec, _Ric and R_ counterparts, are
        ''' separate Decimal columns. None of them is derived from another here.
        ''' </summary>
        Public Property IAccIrap_Prec As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IAccIrap_PrecColumn), Me.dt750_034.IAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.IAccIrap_PrecColumn), value, dt750_034.IAccIrap_PrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IAccIrap_Prec(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IAccIrap_PrecColumn), Me.dt750_034.IAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IIAccIrap_Prec As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IIAccIrap_PrecColumn), Me.dt750_034.IIAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.IIAccIrap_PrecColumn), value, dt750_034.IIAccIrap_PrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IIAccIrap_Prec(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IIAccIrap_PrecColumn), Me.dt750_034.IIAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IAccIrapVers_Prec As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IAccIrapVers_PrecColumn), Me.dt750_034.IAccIrapVers_PrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.IAccIrapVers_PrecColumn), value, dt750_034.IAccIrapVers_PrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IAccIrapVers_Prec(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IAccIrapVers_PrecColumn), Me.dt750_034.IAccIrapVers_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IIAccIrapVers_Prec As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IIAccIrapVers_PrecColumn), Me.dt750_034.IIAccIrapVers_PrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.IIAccIrapVers_PrecColumn), value, dt750_034.IIAccIrapVers_PrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IIAccIrapVers_Prec(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IIAccIrapVers_PrecColumn), Me.dt750_034.IIAccIrapVers_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IAccIrap_Ric As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IAccIrap_RicColumn), Me.dt750_034.IAccIrap_RicColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.IAccIrap_RicColumn), value, dt750_034.IAccIrap_RicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IAccIrap_Ric(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IAccIrap_RicColumn), Me.dt750_034.IAccIrap_RicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IIAccIrap_Ric As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IIAccIrap_RicColumn), Me.dt750_034.IIAccIrap_RicColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.IIAccIrap_RicColumn), value, dt750_034.IIAccIrap_RicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IIAccIrap_Ric(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IIAccIrap_RicColumn), Me.dt750_034.IIAccIrap_RicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R_IAccIrap_Prec As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.R_IAccIrap_PrecColumn), Me.dt750_034.R_IAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.R_IAccIrap_PrecColumn), value, dt750_034.R_IAccIrap_PrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R_IAccIrap_Prec(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.R_IAccIrap_PrecColumn), Me.dt750_034.R_IAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R_IIAccIrap_Prec As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.R_IIAccIrap_PrecColumn), Me.dt750_034.R_IIAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.R_IIAccIrap_PrecColumn), value, dt750_034.R_IIAccIrap_PrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R_IIAccIrap_Prec(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.R_IIAccIrap_PrecColumn), Me.dt750_034.R_IIAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ96 As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ96Column), Me.dt750_034.ImpSostQ96Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.ImpSostQ96Column), value, dt750_034.ImpSostQ96Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSostQ96(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ96Column), Me.dt750_034.ImpSostQ96Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q96 As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q96Column), Me.dt750_034.ImpSost24_Q96Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.ImpSost24_Q96Column), value, dt750_034.ImpSost24_Q96Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q96(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q96Column), Me.dt750_034.ImpSost24_Q96Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q97 As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q97Column), Me.dt750_034.ImpSost24_Q97Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.ImpSost24_Q97Column), value, dt750_034.ImpSost24_Q97Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q97(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q97Column), Me.dt750_034.ImpSost24_Q97Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Q92Min3 and Q92Sup3 columns are distinct from the plain ImpSost23_Q92_ columns. The
        ''' names differ only in their middle part.
        ''' </summary>
        Public Property ImpSost23_Q92Min3_3 As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Min3_3Column), Me.dt750_034.ImpSost23_Q92Min3_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.ImpSost23_Q92Min3_3Column), value, dt750_034.ImpSost23_Q92Min3_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q92Min3_3(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Min3_3Column), Me.dt750_034.ImpSost23_Q92Min3_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q92Sup3_5 As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_5Column), Me.dt750_034.ImpSost23_Q92Sup3_5Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.ImpSost23_Q92Sup3_5Column), value, dt750_034.ImpSost23_Q92Sup3_5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q92Sup3_5(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_5Column), Me.dt750_034.ImpSost23_Q92Sup3_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q92Sup3_6 As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_6Column), Me.dt750_034.ImpSost23_Q92Sup3_6Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(dt750_034.ImpSost23_Q92Sup3_6Column), value, dt750_034.ImpSost23_Q92Sup3_6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q92Sup3_6(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_6Column), Me.dt750_034.ImpSost23_Q92Sup3_6Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class

Partial Public Class ds750_034
    Inherits DataSetBase

#Region "Row Class"

    Partial Public Class _750_034Row
        Inherits DataRowBase

        ''' <summary>
        ''' Read as Integer through GetFieldInt. Sys_Identity and Sys_NumDic are the only fields
        ''' here read that way.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(Me(dt750_034.Sys_IdentityColumn), dt750_034.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                ' The setter writes whatever Integer it is given, with no check on the value.
                MyBase.SetField(Me(dt750_034.Sys_IdentityColumn), Value, dt750_034.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        '<summary>
        '(CHIAVE) RIF AL NUMERO PROGRESSIVO DEL DIZIONARIO
        '</summary>
        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(Me(dt750_034.Sys_NumDicColumn), dt750_034.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(Me(dt750_034.Sys_NumDicColumn), Value, dt750_034.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

#End Region

End Class
