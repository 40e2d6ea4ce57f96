Option Explicit On
Option Strict Off

Imports System.Collections.Generic
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Collections
Imports System
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Xml.Serialization
Imports System.ComponentModel

<System.Serializable(), System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_040
    Inherits DataSetBase

    ''' <summary>
    ''' Cached reference to the typed table. Anything that rebuilds Tables must call InitVars
    ''' afterwards, or this field keeps pointing at a table that is no longer in the set.
    ''' </summary>
    Private dt750_040 As _750_040DataTable

    ''' <summary>
    ''' Builds an empty set holding a single typed table named "750_040", with constraints enforced.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization constructor. When the serialized data carries an "XmlSchema" entry, the set
    ''' is rebuilt from that schema. Otherwise it falls back to the same layout as the parameterless
    ''' constructor. In both cases the row data is read only at the end, once the tables exist.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        ' Without a schema entry there is nothing to rebuild from, so the default table is created
        ' instead.
        If (Not (strSchema) Is Nothing) Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' If the schema has no "750_040" table, no typed table is added. In that case
            ' dt750_040 stays Nothing and the _750_040 property returns Nothing.
            If (Not (ds.Tables("750_040")) Is Nothing) Then
                ' The DataTable constructor copies only the name and does not call InitClass. The
                ' columns therefore reach this table through the Merge below, which adds any
                ' schema the target lacks.
                Me.Tables.Add(New _750_040DataTable(ds.Tables("750_040")))
            End If
            ' Name and constraint mode are taken from the serialized schema before merging. This
            ' way the rebuilt set behaves like the one that was serialized.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add lets the merge create the columns and any other tables found
            ' in the schema. preserveChanges False means incoming values overwrite existing ones.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Must follow the Tables.Add above. InitVars looks the table up by name, and the
            ' cached field would stay Nothing if it ran earlier.
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        ' Reads the row data. It comes after the schema work because the rows need their columns
        ' and tables to be defined already.
        GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Re-binds the cached field to whatever table named "750_040" is currently in the set. It is
    ''' called after deserialization and after Clone, both of which replace the table instances.
    ''' </summary>
    Friend Sub InitVars()
        ' If no table has that name, the lookup yields Nothing and the guard below skips the
        ' table-level InitVars. If a table has that name but is not a _750_040DataTable, the CType
        ' throws InvalidCastException.
        Me.dt750_040 = CType(MyBase.Tables("750_040"), _750_040DataTable)
        If Not Me.dt750_040 Is Nothing Then
            Me.dt750_040.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Default layout shared by the parameterless constructor and by the deserialization
    ''' constructor when no schema is present. The table name set by the table constructor must
    ''' match the "750_040" lookups in InitVars and in the deserialization constructor.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_040"
        ' With constraints enforced, any unique or foreign-key violation raises at the moment the
        ' row is changed, not later.
        Me.EnforceConstraints = True
        Me.dt750_040 = New _750_040DataTable()
        MyBase.Tables.Add(Me.dt750_040)
    End Sub

    ''' <summary>
    ''' Returning False keeps designer code serialization from writing the Tables collection. The
    ''' table layout comes from the typed classes and, on deserialization, from the "XmlSchema"
    ''' entry.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same reason as ShouldSerializeTables: relations are not emitted by code serialization.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type is exactly objtype. A base type or interface
    ''' never matches, so a derived table class would not be found by bridator parent type. Returns
    ''' Nothing when no table matches or when Tables is empty.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim dt As DataTable
        For Each dt In Tables
            ' Exact type comparison, not a compatibility test, so subclassing a table class
            ' changes the result of this lookup.
            If Object.Equals(dt.GetType, objtype) Then
                ' Widening from DataTable to DataTableBase happens here. If objtype names a table
                ' class that does not derive from DataTableBase, this conversion throws instead of
                ' returning the table.
                Return dt
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field without a lookup. It is only correct once InitClass or InitVars has
    ''' run for the current set of tables.
    ''' </summary>
    Public ReadOnly Property _750_040() As _750_040DataTable
        Get
            Return Me.dt750_040
        End Get
    End Property

    ''' <summary>
    ''' The base Clone creates a new instance of this class and fills it with copies of the schema,
    ''' without rows. The copy's cached field may therefore refer to a table that is not in bridator
    ''' Tables collection, which is why InitVars re-reads it.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_040 = CType(MyBase.Clone(), ds750_040)
        ' Without this call, cln._750_040 could return a table detached from the clone, and rows
        ' added through it would not belong to the cloned set.
        cln.InitVars()
        Return cln
    End Function

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_040DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        ''' <summary>
        ''' One field per column of the "750_040" table. The names are kept as they appear in the
        ''' table and must stay in step with the column names used wherever the table is loaded or
        ''' saved.
        ''' </summary>
        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcChiavePadre As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn
        Private dcForzaQuadro As System.Data.DataColumn
        Private dcQuadroChiuso As System.Data.DataColumn
        Private dcTipoIns As System.Data.DataColumn
        Private dcProvenienzaISI As System.Data.DataColumn
        Private dcCalc_Q As System.Data.DataColumn
        Private dcMagRicSts As System.Data.DataColumn
        Private dcMaggComp As System.Data.DataColumn
        Private dcSemplif As System.Data.DataColumn
        Private dcRicart85Man As System.Data.DataColumn
        Private dcRicart85IRAP As System.Data.DataColumn
        Private dcVarRimFinIRAP As System.Data.DataColumn
        Private dcContErLeggeIRAP_RG As System.Data.DataColumn
        Private dcContErLeggeIRAP As System.Data.DataColumn
        Private dcTotCompPosIRAP As System.Data.DataColumn
        Private dcCostMatPrimeIRAP As System.Data.DataColumn
        Private dcNumGGItaIRAP1 As System.Data.DataColumn
        Private dcNumGGItaIRAP2 As System.Data.DataColumn
        Private dcNumGGItaIRAP3 As System.Data.DataColumn
        Private dcNumGGEstIRAP1 As System.Data.DataColumn
        Private dcNumGGEstIRAP2 As System.Data.DataColumn
        Private dcNumGGEstIRAP3 As System.Data.DataColumn
        Private dcSpeTrasCorrIRAP1 As System.Data.DataColumn
        Private dcSpeTrasCorrIRAP2 As System.Data.DataColumn
        Private dcSpeTrasCorrIRAP3 As System.Data.DataColumn
        Private dcTotCostiTrasIRAP1 As System.Data.DataColumn
        Private dcTotCostiTrasIRAP2 As System.Data.DataColumn
        Private dcTotCostiTrasIRAP3 As System.Data.DataColumn
        Private dcDedTrasferteIRAP1 As System.Data.DataColumn
        Private dcDedTrasferteIRAP2 As System.Data.DataColumn
        Private dcDedTrasferteIRAP3 As System.Data.DataColumn
        Private dcCostiServIRAP As System.Data.DataColumn
        Private dcAmmStruMatIRAP As System.Data.DataColumn
        Private dcAmmStruImmIRAP As System.Data.DataColumn
        Private dcCanLocBeniStruIRAP As System.Data.DataColumn
        Private dcDetasSism As System.Data.DataColumn
        Private dcDetasCOVID As System.Data.DataColumn
        Private dcTotCompNegIRAP As System.Data.DataColumn
        Private dcQuoValProdAgri As System.Data.DataColumn
        Private dcValoreprod As System.Data.DataColumn
        Private dcDisattivaRip As System.Data.DataColumn
        Private dcFlagNoRe As System.Data.DataColumn
        Private dcNoPresenta As System.Data.DataColumn
        Private dcSoggAgrDedNoMagg As System.Data.DataColumn
        Private dcDirittoCam As System.Data.DataColumn
        Private dcIrapPerIres As System.Data.DataColumn
        Private dcRinnIrapBil As System.Data.DataColumn
        Private dcAnnoOpzArt5bis As System.Data.DataColumn
        Private dcRicvprestIRAP As System.Data.DataColumn
        Private dcVarRimLavIRAP As System.Data.DataColumn
        Private dcVarCorsoLavIRAP As System.Data.DataColumn
        Private dcIncrImmLavintIRAP As System.Data.DataColumn
        Private dcAltriRicProvIRAP As System.Data.DataColumn
        Private dcIntAProvAssIRAP As System.Data.DataColumn
        Private dcTotCompPos As System.Data.DataColumn
        Private dcCostMatPrimeIndIRAP As System.Data.DataColumn
        Private dcCostiServiziIndIRAP As System.Data.DataColumn
        Private dcCosBeniTerziIndIRAP As System.Data.DataColumn
        Private dcAmmImmImmIndIRAP As System.Data.DataColumn
        Private dcAmmImmMatIndIRAP As System.Data.DataColumn
        Private dcVarMatPriIndIRAP As System.Data.DataColumn
        Private dcOneriDivGestIRAP As System.Data.DataColumn
        Private dcIntPOnIRAP As System.Data.DataColumn
        Private dcTotCompNeg As System.Data.DataColumn
        Private dcCostiart11c1lB As System.Data.DataColumn
        Private dcQuotaIntLeas As System.Data.DataColumn
        Private dcSvalPerdCrediti As System.Data.DataColumn
        Private dcICI As System.Data.DataColumn
        Private dcAmmIndMarAvv As System.Data.DataColumn
        Private dcInteressiPassInd As System.Data.DataColumn
        Private dcVarAumIASIFRSc1 As System.Data.DataColumn
        Private dcVarAumIASIFRS As System.Data.DataColumn
        Private dcNumGGItaVarAum1 As System.Data.DataColumn
        Private dcNumGGItaVarAum2 As System.Data.DataColumn
        Private dcNumGGItaVarAum3 As System.Data.DataColumn
        Private dcNumGGEstVarAum1 As System.Data.DataColumn
        Private dcNumGGEstVarAum2 As System.Data.DataColumn
        Private dcNumGGEstVarAum3 As System.Data.DataColumn
        Private dcSpeTrasCorrVarAum1 As System.Data.DataColumn
        Private dcSpeTrasCorrVarAum2 As System.Data.DataColumn
        Private dcSpeTrasCorrVarAum3 As System.Data.DataColumn
        Private dcTotCostiTrasVarAum1 As System.Data.DataColumn
        Private dcTotCostiTrasVarAum2 As System.Data.DataColumn
        Private dcTotCostiTrasVarAum3 As System.Data.DataColumn
        Private dcDedTrasferteVarAum1 As System.Data.DataColumn
        Private dcDedTrasferteVarAum2 As System.Data.DataColumn
        Private dcDedTrasferteVarAum3 As System.Data.DataColumn
        Private dcDed99AumAutot As System.Data.DataColumn
        Private dcDed99AumDiv As System.Data.DataColumn
        Private dcCod1AltVarAum As System.Data.DataColumn
        Private dcImp1AltVarAum As System.Data.DataColumn
        Private dcCod2AltVarAum As System.Data.DataColumn
        Private dcAltVarAumISA As System.Data.DataColumn
        Private dcCod3AltVarAum As System.Data.DataColumn
        Private dcAltVarAumAdStudi As System.Data.DataColumn
        Private dcCod4AltVarAum As System.Data.DataColumn
        Private dcImp4AltVarAum As System.Data.DataColumn
        Private dcCod5AltVarAum As System.Data.DataColumn
        Private dcImp5AltVarAum As System.Data.DataColumn
        Private dcCod6AltVarAum As System.Data.DataColumn
        Private dcImp6AltVarAum As System.Data.DataColumn
        Private dcCod11AltVarAum As System.Data.DataColumn
        Private dcImp11AltVarAum As System.Data.DataColumn
        Private dcCod14AltVarAum As System.Data.DataColumn
        Private dcImp14AltVarAum As System.Data.DataColumn
        Private dcCod99AltVarAum As System.Data.DataColumn
        Private dcAltVarAumDivSucc As System.Data.DataColumn
        Private dcAltVarAum As System.Data.DataColumn
        Private dcTotVarAumento As System.Data.DataColumn
        Private dcAmmMarchiAvv As System.Data.DataColumn
        Private dcUtilFndRiscOnDed As System.Data.DataColumn
        Private dcVarDimIASIFRSc1 As System.Data.DataColumn
        Private dcVarDimIASIFRS As System.Data.DataColumn
        Private dcNumGGItaVarDim1 As System.Data.DataColumn
        Private dcNumGGItaVarDim2 As System.Data.DataColumn
        Private dcNumGGItaVarDim3 As System.Data.DataColumn
        Private dcNumGGEstVarDim1 As System.Data.DataColumn
        Private dcNumGGEstVarDim2 As System.Data.DataColumn
        Private dcNumGGEstVarDim3 As System.Data.DataColumn
        Private dcSpeTrasCorrVarDim1 As System.Data.DataColumn
        Private dcSpeTrasCorrVarDim2 As System.Data.DataColumn
        Private dcSpeTrasCorrVarDim3 As System.Data.DataColumn
        Private dcTotCostiTrasVarDim1 As System.Data.DataColumn
        Private dcTotCostiTrasVarDim2 As System.Data.DataColumn
        Private dcTotCostiTrasVarDim3 As System.Data.DataColumn
        Private dcDedTrasferteVarDim1 As System.Data.DataColumn
        Private dcDedTrasferteVarDim2 As System.Data.DataColumn
        Private dcDedTrasferteVarDim3 As System.Data.DataColumn
        Private dcCod2AltVarDim As System.Data.DataColumn
        Private dcImp2AltVarDim As System.Data.DataColumn
        Private dcCod3AltVarDim As System.Data.DataColumn
        Private dcImp3AltVarDim As System.Data.DataColumn
        Private dcCod4AltVarDim As System.Data.DataColumn
        Private dcImp4AltVarDim As System.Data.DataColumn
        Private dcCod5AltVarDim As System.Data.DataColumn
        Private dcFlagImp5VarDim As System.Data.DataColumn
        Private dcImp5AltVarDim As System.Data.DataColumn
        Private dcCod6AltVarDim As System.Data.DataColumn
        Private dcImp6AltVarDim As System.Data.DataColumn
        Private dcCod7AltVarDim As System.Data.DataColumn
        Private dcImp7AltVarDim As System.Data.DataColumn
        Private dcCod8AltVarDim As System.Data.DataColumn
        Private dcImp8AltVarDim As System.Data.DataColumn
        Private dcCod9AltVarDim As System.Data.DataColumn
        Private dcImp9AltVarDim As System.Data.DataColumn
        Private dcCod10AltVarDim As System.Data.DataColumn
        Private dcImp10AltVarDim As System.Data.DataColumn
        Private dcCod12AltVarDim As System.Data.DataColumn
        Private dcImp12AltVarDim As System.Data.DataColumn
        Private dcCod13AltVarDim As System.Data.DataColumn
        Private dcImp13AltVarDim As System.Data.DataColumn
        Private dcCod15AltVarDim As System.Data.DataColumn
        Private dcImp15AltVarDim As System.Data.DataColumn
        Private dcCod16AltVarDim As System.Data.DataColumn
        Private dcImp16AltVarDim As System.Data.DataColumn
        Private dcCod19AltVarDim As System.Data.DataColumn
        Private dcImp19AltVarDim As System.Data.DataColumn
        Private dcCod99AltVarDim As System.Data.DataColumn
        Private dcVarDivSucc As System.Data.DataColumn
        Private dcAltVarDim As System.Data.DataColumn
        Private dcTotVarDim As System.Data.DataColumn
        Private dcValprodVar As System.Data.DataColumn
        Private dcReddimpDetforf As System.Data.DataColumn
        Private dcRetCompAltSomme As System.Data.DataColumn
        Private dcIntPassivi As System.Data.DataColumn
        Private dcValprodForf As System.Data.DataColumn
        Private dcCorrAgrM1 As System.Data.DataColumn
        Private dcAcqxProdM1 As System.Data.DataColumn
        Private dcValProdAgrM1 As System.Data.DataColumn
        Private dcCorrAgrM2 As System.Data.DataColumn
        Private dcAcqxProdM2 As System.Data.DataColumn
        Private dcValProdAgrM2 As System.Data.DataColumn
        Private dcCompProfArtc1 As System.Data.DataColumn
        Private dcRettCompensi As System.Data.DataColumn
        Private dcCompProfArtc2 As System.Data.DataColumn
        Private dcCostiAttEsRE As System.Data.DataColumn
        Private dcCostiAttEsRettc1 As System.Data.DataColumn
        Private dcCostiAttEs As System.Data.DataColumn
        Private dcValProdArti As System.Data.DataColumn
        Private dcValProdS1C1 As System.Data.DataColumn
        Private dcValProdS1C2 As System.Data.DataColumn
        Private dcValProdS1C3 As System.Data.DataColumn
        Private dcValProdS2C1 As System.Data.DataColumn
        Private dcValProdS2C2 As System.Data.DataColumn
        Private dcValProdS2C3 As System.Data.DataColumn
        Private dcValProdS3C1 As System.Data.DataColumn
        Private dcValProdS3C2 As System.Data.DataColumn
        Private dcValProdS3C3 As System.Data.DataColumn
        Private dcValProdS4C1 As System.Data.DataColumn
        Private dcValProdS4C2 As System.Data.DataColumn
        Private dcValProdS4C3 As System.Data.DataColumn
        Private dcValProdS4MIIC1 As System.Data.DataColumn
        Private dcValProdS4MIIC2 As System.Data.DataColumn
        Private dcValProdS4MIIC3 As System.Data.DataColumn
        Private dcValProdS5C1 As System.Data.DataColumn
        Private dcValProdS5C2 As System.Data.DataColumn
        Private dcValProdS5C3 As System.Data.DataColumn
        Private dcTotValProdNetc_3 As System.Data.DataColumn
        Private dcDedArt11C1LettA As System.Data.DataColumn
        Private dcDedArt11c_4Bis As System.Data.DataColumn
        Private dcDedCosResPersDip As System.Data.DataColumn
        Private dcDeduzRicercatori As System.Data.DataColumn
        Private dcDedContrCons As System.Data.DataColumn
        Private dcFlagIC66IS5 As System.Data.DataColumn
        Private dcGiorniIC66IS5 As System.Data.DataColumn
        Private dcUltDeduzione As System.Data.DataColumn
        Private dcUltDedEsclGEIE As System.Data.DataColumn
        Private dcValoreProdNetta As System.Data.DataColumn
        Private dcValProdNettaPrec As System.Data.DataColumn
        Private dcValProdNettaCorr As System.Data.DataColumn
        Private dcCostiPrecBis As System.Data.DataColumn
        Private dcCostiLavAssPrec As System.Data.DataColumn
        Private dcDedSpettPrec1 As System.Data.DataColumn
        Private dcDedSpettCorr1 As System.Data.DataColumn
        Private dcDedSpettPrec6 As System.Data.DataColumn
        Private dcDedSpettCorr6 As System.Data.DataColumn
        Private dcDedSpettPrec8 As System.Data.DataColumn
        Private dcDedSpettCorr8 As System.Data.DataColumn
        Private dcDedSpettPrec7 As System.Data.DataColumn
        Private dcDedSpettCorr7 As System.Data.DataColumn
        Private dcCostiLavAssPrecBis As System.Data.DataColumn
        Private dcCostiLavAssCorrBis As System.Data.DataColumn
        Private dcOneriFinPrecBis As System.Data.DataColumn
        Private dcOneriFinPrec As System.Data.DataColumn
        Private dcQuoCostEsPrec As System.Data.DataColumn
        Private dcQuoCostEsCorr As System.Data.DataColumn
        Private dcIRAPDovCorr As System.Data.DataColumn
        Private dcAccVerLordo_Flag As System.Data.DataColumn
        Private dcAccVerLordo As System.Data.DataColumn
        Private dcDovutoIrapIRPrec As System.Data.DataColumn
        Private dcSaldoIrapPrec As System.Data.DataColumn
        Private dcSalIRAPRavv As System.Data.DataColumn
        Private dcAccVerRavv As System.Data.DataColumn
        Private dcOpzDedIRAP As System.Data.DataColumn
        Private dcDedCod12 As System.Data.DataColumn
        Private dcDedCod33 As System.Data.DataColumn
        Private dcRipContrAssi As System.Data.DataColumn
        Private dcIS1c2 As System.Data.DataColumn
        Private dcIS4DiCuiAdd As System.Data.DataColumn
        Private dcIS4c3 As System.Data.DataColumn
        Private dcIS5Posit As System.Data.DataColumn
        Private dcIS5c2 As System.Data.DataColumn
        Private dcLavStag As System.Data.DataColumn
        Private dcDedCosRes As System.Data.DataColumn
        Private dcIS8 As System.Data.DataColumn
        Private dcIS9 As System.Data.DataColumn
        Private dcIS10 As System.Data.DataColumn
        Private dcISIICasPar As System.Data.DataColumn
        Private dcIS11c1 As System.Data.DataColumn
        Private dcIS11c2 As System.Data.DataColumn
        Private dcIS16 As System.Data.DataColumn
        Private dcIS17DaContab As System.Data.DataColumn
        Private dcIS17 As System.Data.DataColumn
        Private dcIS18DaContab As System.Data.DataColumn
        Private dcIS18 As System.Data.DataColumn
        Private dcIS19calc As System.Data.DataColumn
        Private dcIS19 As System.Data.DataColumn
        Private dcFlagEsonero As System.Data.DataColumn
        Private dcEsonero As System.Data.DataColumn
        Private dcIS20 As System.Data.DataColumn
        Private dcIS29 As System.Data.DataColumn
        Private dcIS30 As System.Data.DataColumn
        Private dcIS31 As System.Data.DataColumn
        Private dcAltRegImposta As System.Data.DataColumn
        Private dcAltRegTotImpo As System.Data.DataColumn
        Private dcAltRegAccoRid As System.Data.DataColumn
        Private dcIS33Opzione As System.Data.DataColumn
        Private dcIS33Revoca As System.Data.DataColumn
        Private dcOpzIrapBil As System.Data.DataColumn
        Private dcFlagOpzArt5bis As System.Data.DataColumn
        Private dcFlagIS35 As System.Data.DataColumn
        Private dcIS35Sez1 As System.Data.DataColumn
        Private dcIS35Cod1 As System.Data.DataColumn
        Private dcIS35Sez2 As System.Data.DataColumn
        Private dcIS35Cod2 As System.Data.DataColumn
        Private dcIS35Sez3 As System.Data.DataColumn
        Private dcIS35Cod3 As System.Data.DataColumn
        Private dcIS35Sez4 As System.Data.DataColumn
        Private dcIS35Cod4 As System.Data.DataColumn
        Private dcIS35Sez5 As System.Data.DataColumn
        Private dcIS35Cod5 As System.Data.DataColumn
        Private dcIS38Tot As System.Data.DataColumn
        Private dcQuotaGeieIS As System.Data.DataColumn
        Private dcUltDedGEIEIS As System.Data.DataColumn
        Private dcTotAgAccZFU As System.Data.DataColumn
        Private dcTotAgevZFU As System.Data.DataColumn
        Private dcRipFromRS37 As System.Data.DataColumn
        Private dcCreAceIV As System.Data.DataColumn
        Private dcCreAceIII As System.Data.DataColumn
        Private dcCreAceII As System.Data.DataColumn
        Private dcCreAceI As System.Data.DataColumn
        Private dcCreAceCorr As System.Data.DataColumn
        Private dcCreResIVPeriodo As System.Data.DataColumn
        Private dcCreResIIIPeriodo As System.Data.DataColumn
        Private dcCreResIIPeriodo As System.Data.DataColumn
        Private dcCreResIPeriodo As System.Data.DataColumn
        Private dcCreResIV As System.Data.DataColumn
        Private dcCreResIII As System.Data.DataColumn
        Private dcCreResII As System.Data.DataColumn
        Private dcResPrecDichIS As System.Data.DataColumn
        Private dcResPresDichIS As System.Data.DataColumn
        Private dcCreResUti As System.Data.DataColumn
        Private dcCreResDaRip As System.Data.DataColumn
        Private dcSezPerDeduz As System.Data.DataColumn
        Private dcRecDedExtNeg As System.Data.DataColumn
        Private dcValProdEsclPat As System.Data.DataColumn
        Private dcValProdEsclDoc As System.Data.DataColumn
        Private dcPlusvEsclPat As System.Data.DataColumn
        Private dcPlusvEsclDoc As System.Data.DataColumn
        Private dcPatentAgevPrec As System.Data.DataColumn
        Private dcPatentRecTass As System.Data.DataColumn
        Private dcEccPrDichCre190 As System.Data.DataColumn
        Private dcCompF24Cre190 As System.Data.DataColumn
        Private dcCredUtilCompCre190 As System.Data.DataColumn
        Private dcCreConsCre190 As System.Data.DataColumn
        Private dcErroriContInte As System.Data.DataColumn
        Private dcMaggiorCredito As System.Data.DataColumn
        Private dcTipoAiuto As System.Data.DataColumn
        Private dcQuadro As System.Data.DataColumn
        Private dcTipoNorma As System.Data.DataColumn
        Private dcAnno As System.Data.DataColumn
        Private dcCodRegBase As System.Data.DataColumn
        Private dcNumero As System.Data.DataColumn
        Private dcArticolo As System.Data.DataColumn
        Private dcEstensione As System.Data.DataColumn
        Private dcComma_Num As System.Data.DataColumn
        Private dcComma_Est As System.Data.DataColumn
        Private dcComma_Let As System.Data.DataColumn
        Private dcCodCar As System.Data.DataColumn
        Private dcCodForGiu As System.Data.DataColumn
        Private dcDimImpresa As System.Data.DataColumn
        Private dcCodAtt As System.Data.DataColumn
        Private dcSettore As System.Data.DataColumn
        Private dcTipoSIEG As System.Data.DataColumn
        Private dcImporto As System.Data.DataColumn
        Private dcNumModIS201 As System.Data.DataColumn
        Private dcDataIni As System.Data.DataColumn
        Private dcDataFin As System.Data.DataColumn
        Private dcCodRegProg As System.Data.DataColumn
        Private dcCodCom As System.Data.DataColumn
        Private dcTipologiaCosti As System.Data.DataColumn
        Private dcCostiAgev As System.Data.DataColumn
        Private dcIntAiuto As System.Data.DataColumn
        Private dcImpAiutoSpet As System.Data.DataColumn
        Private dcTotImpSpetUlt As System.Data.DataColumn
        Private dcAssImpUnica As System.Data.DataColumn
        Private dcParIva1 As System.Data.DataColumn
        Private dcParIva2 As System.Data.DataColumn
        Private dcParIva3 As System.Data.DataColumn
        Private dcParIva4 As System.Data.DataColumn
        Private dcParIva5 As System.Data.DataColumn
        Private dcParIva6 As System.Data.DataColumn
        Private dcNumModIS202 As System.Data.DataColumn
        Private dcAliCampione As System.Data.DataColumn
        Private dcImpCampione As System.Data.DataColumn
        Private dcImpCampioneUlt As System.Data.DataColumn
        Private dcTotAbbattimento As System.Data.DataColumn
        Private dcTotImpCampione As System.Data.DataColumn
        Private dcNumModIS210 As System.Data.DataColumn
        Private dcNumRighi1UltIS210 As System.Data.DataColumn
        Private dcNumModIS211 As System.Data.DataColumn
        Private dcCodAliCampione As System.Data.DataColumn
        Private dcProdEuroCampione As System.Data.DataColumn
        Private dcProdFranchiCampione As System.Data.DataColumn
        Private dcCredResAnnoPrec As System.Data.DataColumn
        Private dcCredImpAllogSoc As System.Data.DataColumn
        Private dcCredRipAllogSoc As System.Data.DataColumn
        Private dcNumModIS231 As System.Data.DataColumn
        Private dcAmmCompVerCOVID As System.Data.DataColumn
        Private dcNumRifTransf As System.Data.DataColumn
        Private dcNumRighi1UltIS211 As System.Data.DataColumn
        Private dcRipEuroCampione As System.Data.DataColumn
        Private dcRipFranchiCampione As System.Data.DataColumn
        Private dcIR20 As System.Data.DataColumn
        Private dcIR21 As System.Data.DataColumn
        Private dcCreAceIR As System.Data.DataColumn
        Private dcCreAceIRRes As System.Data.DataColumn
        Private dcIR22c2 As System.Data.DataColumn
        Private dcIR22c3 As System.Data.DataColumn
        Private dcIR23 As System.Data.DataColumn
        Private dcIR23Mod As System.Data.DataColumn
        Private dcIR24 As System.Data.DataColumn
        Private dcDiffZFU As System.Data.DataColumn
        Private dcIAccDovIR As System.Data.DataColumn
        Private dcIAccVerIR As System.Data.DataColumn
        Private dcIIAccDovIR As System.Data.DataColumn
        Private dcIIAccVerIR As System.Data.DataColumn
        Private dcCreRivAttiRec As System.Data.DataColumn
        Private dcIR25VersF24 As System.Data.DataColumn
        Private dcCodReg As System.Data.DataColumn
        Private dcDesReg_Irap As System.Data.DataColumn
        Private dcIrapDaVers As System.Data.DataColumn
        Private dcIR26 As System.Data.DataColumn
        Private dcIR27 As System.Data.DataColumn
        Private dcIR28Man As System.Data.DataColumn
        Private dcEccZFU As System.Data.DataColumn
        Private dcIR28c3 As System.Data.DataColumn
        Private dcIR29 As System.Data.DataColumn
        Private dcIR30 As System.Data.DataColumn
        Private dcUtiCreIrap As System.Data.DataColumn
        Private dcModCompInt As System.Data.DataColumn
        Private dcTotValProd_Rid As System.Data.DataColumn
        Private dcDedart11c1letta_Rid As System.Data.DataColumn
        Private dcDedart11c1aIC67_Rid As System.Data.DataColumn
        Private dcDedCosPersDip_Rid As System.Data.DataColumn
        Private dcDedRicercatori_Rid As System.Data.DataColumn
        Private dcDedContrCons_Rid As System.Data.DataColumn
        Private dcUlterioreDed_Rid As System.Data.DataColumn
        Private dcUltDedGEIE_Rid As System.Data.DataColumn
        Private dcValProdNet_Rid As System.Data.DataColumn
        Private dcEsonero_Rid As System.Data.DataColumn
        Private dcReddMin_Rid As System.Data.DataColumn
        Private dcRetrSomme_Cont_Rid As System.Data.DataColumn
        Private dcRetrSomme_Rid As System.Data.DataColumn
        Private dcIntPass_Cont_Rid As System.Data.DataColumn
        Private dcIntPass_Rid As System.Data.DataColumn
        Private dcDeduzioni_Rid As System.Data.DataColumn
        Private dcValProd_Rid As System.Data.DataColumn
        Private dcTotImpRid_Rid As System.Data.DataColumn
        Private dcTotValProdNetc_3_P As System.Data.DataColumn

        Private dcDedArt11C1LettA_P As System.Data.DataColumn
        Private dcDedArt11c_4Bis_P As System.Data.DataColumn
        Private dcDedIncOcc_P As System.Data.DataColumn
        Private dcDedCosResPersDip_P As System.Data.DataColumn
        Private dcDeduzRicercatori_P As System.Data.DataColumn
        Private dcDedContrCons_P As System.Data.DataColumn
        Private dcUltDedEsclGEIE_P As System.Data.DataColumn
        Private dcValoreProdNetta_P As System.Data.DataColumn
        Private dcIR21_P As System.Data.DataColumn
        Private dcIR22c3_P As System.Data.DataColumn

        Private dcIR23Mod_P As System.Data.DataColumn
        Private dcIR24_P As System.Data.DataColumn
        Private dcIR25VersF24_P As System.Data.DataColumn
        Private dcIR26_P As System.Data.DataColumn
        Private dcIR27_P As System.Data.DataColumn
        Private dcCostiServizi2Cont As System.Data.DataColumn
        Private dcCostiServiziAum As System.Data.DataColumn
        Private dcCostiServizi2Aum As System.Data.DataColumn
        Private dcCostiServiziDim As System.Data.DataColumn
        Private dcCostiServizi3Dim As System.Data.DataColumn
        Private dcCostservRfRg As System.Data.DataColumn
        Private dcAmmoImmCon As System.Data.DataColumn
        Private dcAmmoImmAltreAum As System.Data.DataColumn
        Private dcAmmoImmAltreDim As System.Data.DataColumn
        Private dcAmmoImmRFDim As System.Data.DataColumn
        Private dcContrErLegge2Cont As System.Data.DataColumn
        Private dcContrErLeggeAum As System.Data.DataColumn
        Private dcContrErLegge2Aum As System.Data.DataColumn
        Private dcContrErLegge2Dim As System.Data.DataColumn
        Private dcAmmoMatCon As System.Data.DataColumn
        Private dcAmmoMatAltreAum As System.Data.DataColumn
        Private dcAmmoMatAltreDim As System.Data.DataColumn
        Private dcAmmoMatRFDim As System.Data.DataColumn
        Private dcNumRighiProg As System.Data.DataColumn
        Private dcNumRighiUlt As System.Data.DataColumn
        Private dcNumRighi1UltUnica As System.Data.DataColumn
        Private dcNumRighi1UltCItalia As System.Data.DataColumn
        Private dcCodAiuto As System.Data.DataColumn
        Private dcAmmCompCOVID_RIP231 As System.Data.DataColumn
        Private dcDeduzioni_Rid_Flag As System.Data.DataColumn
        Private dcNumModIS240 As System.Data.DataColumn
        Private dcNumRighiMeccFront As System.Data.DataColumn
        Private dcCod11AltVarDim As System.Data.DataColumn
        Private dcImp11AltVarDim As System.Data.DataColumn
        Private dcDedReddAttEstero As System.Data.DataColumn

        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_NumDic As System.Data.DataColumn

        ''' <summary>
        ''' Parameterless table constructor. The name "750_040" is the key the dataset uses to find
        ''' this table, so changing it breaks InitVars and the deserialization constructor.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_040")
            ' Columns are created here, before the base properties below are assigned.
            InitClass()
            ' NomeDatabase, YearForDbUnico, Schema, OrdineAggiornamento and ProgramNs are set the
            ' same way in both constructors. Any change to one constructor must be repeated in the
            ' other, or tables built from a schema will differ from tables built directly.
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Wraps an existing table by taking only bridator name. InitClass is not called, so the new
        ''' table starts with no columns, and bridator column fields are not bound by this constructor.
        ''' Callers rely on a following Merge to bring in the schema and data.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' Same values as in the parameterless constructor. They are set explicitly here
            ' because none of them is copied from the source table.
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

    End Class
End Class

Partial Public Class ds750_040
    Inherits DataSetBase

    Partial Public Class _750_040DataTable
        Inherits DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' Builds the full column set of _750_040DataTable: several hundred typed columns, each
        ''' added in a fixed order, then the key constraint. Column ordinals follow the order of the
        ''' Add calls. Inserting a column in the middle therefore shifts every later ordinal and
        ''' changes the element order that WriteXml produces. Columns.Add rejects a name already
        ''' present with DuplicateNameException, so running this method again on a table that is
        ''' already built fails on the first column. Each dc field ends up pointing at the column
        ''' object just added, so a field and bridator column name have to be changed together.
        ''' </summary>
        Private Sub InitClass()
            ' No column is given an expression (the third argument is Nothing) or a DefaultValue.
            ' Every value in a new row therefore starts as DBNull, not zero and not an empty
            ' string, and code that sums or compares these values must allow for that. Columns
            ' such as TotCompPos, TotVarAumento or TotVarDim are plain stored values, and the
            ' table never recalculates them from other columns. MappingType.Element writes each
            ' column as an XML element named after the column when the table is saved or loaded as
            ' XML. Renaming a column therefore changes the XML shape as well as lookups by name.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' A MaxLength of 1 lets this column hold a single character. Assigning a longer string
            ' throws ArgumentException instead of cutting the string down. Some flags in this
            ' table are one-character text and others, such as FlagIS35, FlagEsonero and
            ' AccVerLordo_Flag, are Int16. A test written for one kind does not carry over to the
            ' other.
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            ' This is text of at most six characters. The column checks length only, so sorting
            ' and comparison are by string and no other check is made on the content.
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            ' This is text of at most four characters, and length is the only thing the column
            ' checks.
            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            ' FlagEdit is one-character text, like FLAG above it, and it is subject to the same
            ' length check.
            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            ' This column is part of the enforced key, so once the constraint is in place a row
            ' without a value here cannot be added. The four-character limit is checked when the
            ' value is assigned, and an over-long string is rejected, not truncated.
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The "PK" entry is only a marker in ExtendedProperties, and ADO.NET does nothing with
            ' it by itself. The key the table actually enforces is the constraint at the end of
            ' this method. Only ChiavePadre and ChiaveCustom carry the marker, while the enforced
            ' key also includes Sys_NumArc. Anything that builds a key from the marker therefore
            ' finds two columns where the constraint has three. The collection rejects a second
            ' "PK" on the same column, so the marker can be added only once per column.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            ' This carries the same marker as ChiavePadre, and the two markers should be kept in
            ' step if the key ever changes. The limit is three characters, and a longer value is
            ' refused when it is assigned.
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
            ' ForzaQuadro and QuadroChiuso are one-character text. Nothing in the table links them
            ' to each other or to Quadro further down, which is Int16.
            dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcForzaQuadro.MaxLength = 1
            MyBase.Columns.Add(dcForzaQuadro)
            dcQuadroChiuso = New DataColumn("QuadroChiuso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcQuadroChiuso.MaxLength = 1
            MyBase.Columns.Add(dcQuadroChiuso)
            ' Int16 columns accept values from -32768 to 32767. A value outside that range, such
            ' as 40000, is rejected with an exception when assigned and does not wrap around. The
            ' same limit applies to every Int16 column below, including the NumMod and NumGG
            ' columns.
            dcTipoIns = New DataColumn("TipoIns", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoIns)
            ' ProvenienzaISI and Calc_Q are Int16, so they hold small whole numbers, not
            ' one-character text like the flags above.
            dcProvenienzaISI = New DataColumn("ProvenienzaISI", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProvenienzaISI)
            dcCalc_Q = New DataColumn("Calc_Q", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_Q)
            ' The numeric amounts in this table are Int64 and store whole numbers only, so a
            ' fractional part does not survive assignment and any rounding has to happen before
            ' the value is written. The only columns that keep a fraction are the Decimal ones:
            ' QuoCostEsPrec, QuoCostEsCorr, IntAiuto, IAccDovIR, IAccVerIR, IIAccDovIR and
            ' IIAccVerIR.
            dcMagRicSts = New DataColumn("MagRicSts", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMagRicSts)
            dcMaggComp = New DataColumn("MaggComp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMaggComp)
            dcSemplif = New DataColumn("Semplif", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSemplif.MaxLength = 1
            MyBase.Columns.Add(dcSemplif)
            ' Ricart85Man and Ricart85IRAP are two independent Int64 columns.
            dcRicart85Man = New DataColumn("Ricart85Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRicart85Man)
            dcRicart85IRAP = New DataColumn("Ricart85IRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRicart85IRAP)
            dcVarRimFinIRAP = New DataColumn("VarRimFinIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarRimFinIRAP)
            ' ContErLeggeIRAP_RG and ContErLeggeIRAP are separate columns, and a value in one is
            ' never reflected in the other.
            dcContErLeggeIRAP_RG = New DataColumn("ContErLeggeIRAP_RG", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcContErLeggeIRAP_RG)
            dcContErLeggeIRAP = New DataColumn("ContErLeggeIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcContErLeggeIRAP)
            dcTotCompPosIRAP = New DataColumn("TotCompPosIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCompPosIRAP)
            dcCostMatPrimeIRAP = New DataColumn("CostMatPrimeIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostMatPrimeIRAP)
            ' This is the first of three numbered slots. NumGGIta, NumGGEst, SpeTrasCorr,
            ' TotCostiTras and DedTrasferte each take slots 1 to 3, and the same fifteen-column
            ' shape appears again for the VarAum and VarDim suffixes. Adding a slot to one group
            ' does not add it to the others. The NumGG columns are Int16 and the other four kinds
            ' are Int64.
            dcNumGGItaIRAP1 = New DataColumn("NumGGItaIRAP1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaIRAP1)
            dcNumGGItaIRAP2 = New DataColumn("NumGGItaIRAP2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaIRAP2)
            dcNumGGItaIRAP3 = New DataColumn("NumGGItaIRAP3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaIRAP3)
            dcNumGGEstIRAP1 = New DataColumn("NumGGEstIRAP1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstIRAP1)
            dcNumGGEstIRAP2 = New DataColumn("NumGGEstIRAP2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstIRAP2)
            dcNumGGEstIRAP3 = New DataColumn("NumGGEstIRAP3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstIRAP3)
            dcSpeTrasCorrIRAP1 = New DataColumn("SpeTrasCorrIRAP1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrIRAP1)
            dcSpeTrasCorrIRAP2 = New DataColumn("SpeTrasCorrIRAP2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrIRAP2)
            dcSpeTrasCorrIRAP3 = New DataColumn("SpeTrasCorrIRAP3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrIRAP3)
            dcTotCostiTrasIRAP1 = New DataColumn("TotCostiTrasIRAP1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasIRAP1)
            dcTotCostiTrasIRAP2 = New DataColumn("TotCostiTrasIRAP2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasIRAP2)
            dcTotCostiTrasIRAP3 = New DataColumn("TotCostiTrasIRAP3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasIRAP3)
            dcDedTrasferteIRAP1 = New DataColumn("DedTrasferteIRAP1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteIRAP1)
            dcDedTrasferteIRAP2 = New DataColumn("DedTrasferteIRAP2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteIRAP2)
            dcDedTrasferteIRAP3 = New DataColumn("DedTrasferteIRAP3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteIRAP3)
            dcCostiServIRAP = New DataColumn("CostiServIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiServIRAP)
            dcAmmStruMatIRAP = New DataColumn("AmmStruMatIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmStruMatIRAP)
            dcAmmStruImmIRAP = New DataColumn("AmmStruImmIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmStruImmIRAP)
            dcCanLocBeniStruIRAP = New DataColumn("CanLocBeniStruIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCanLocBeniStruIRAP)
            dcDetasSism = New DataColumn("DetasSism", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDetasSism)
            dcDetasCOVID = New DataColumn("DetasCOVID", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDetasCOVID)
            dcTotCompNegIRAP = New DataColumn("TotCompNegIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCompNegIRAP)
            dcQuoValProdAgri = New DataColumn("QuoValProdAgri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuoValProdAgri)
            dcValoreprod = New DataColumn("Valoreprod", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValoreprod)
            ' DisattivaRip through RinnIrapBil are seven one-character text columns. Each accepts
            ' any single character or DBNull, because the column checks only the length.
            dcDisattivaRip = New DataColumn("DisattivaRip", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDisattivaRip.MaxLength = 1
            MyBase.Columns.Add(dcDisattivaRip)
            dcFlagNoRe = New DataColumn("FlagNoRe", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagNoRe.MaxLength = 1
            MyBase.Columns.Add(dcFlagNoRe)
            dcNoPresenta = New DataColumn("NoPresenta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNoPresenta.MaxLength = 1
            MyBase.Columns.Add(dcNoPresenta)
            dcSoggAgrDedNoMagg = New DataColumn("SoggAgrDedNoMagg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSoggAgrDedNoMagg.MaxLength = 1
            MyBase.Columns.Add(dcSoggAgrDedNoMagg)
            dcDirittoCam = New DataColumn("DirittoCam", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDirittoCam.MaxLength = 1
            MyBase.Columns.Add(dcDirittoCam)
            dcIrapPerIres = New DataColumn("IrapPerIres", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIrapPerIres.MaxLength = 1
            MyBase.Columns.Add(dcIrapPerIres)
            dcRinnIrapBil = New DataColumn("RinnIrapBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRinnIrapBil.MaxLength = 1
            MyBase.Columns.Add(dcRinnIrapBil)
            ' AnnoOpzArt5bis is Int16, while Anno further down is text of up to four characters.
            ' Comparing the two needs a conversion on one side, because an Int16 is never equal to
            ' a string value in a DataRow.
            dcAnnoOpzArt5bis = New DataColumn("AnnoOpzArt5bis", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAnnoOpzArt5bis)
            dcRicvprestIRAP = New DataColumn("RicvprestIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRicvprestIRAP)
            dcVarRimLavIRAP = New DataColumn("VarRimLavIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarRimLavIRAP)
            dcVarCorsoLavIRAP = New DataColumn("VarCorsoLavIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarCorsoLavIRAP)
            dcIncrImmLavintIRAP = New DataColumn("IncrImmLavintIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIncrImmLavintIRAP)
            dcAltriRicProvIRAP = New DataColumn("AltriRicProvIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltriRicProvIRAP)
            dcIntAProvAssIRAP = New DataColumn("IntAProvAssIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIntAProvAssIRAP)
            ' TotCompPos is a separate column from TotCompPosIRAP above. Both are stored values,
            ' and nothing in the table keeps them equal.
            dcTotCompPos = New DataColumn("TotCompPos", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCompPos)
            dcCostMatPrimeIndIRAP = New DataColumn("CostMatPrimeIndIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostMatPrimeIndIRAP)
            dcCostiServiziIndIRAP = New DataColumn("CostiServiziIndIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiServiziIndIRAP)
            dcCosBeniTerziIndIRAP = New DataColumn("CosBeniTerziIndIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCosBeniTerziIndIRAP)
            dcAmmImmImmIndIRAP = New DataColumn("AmmImmImmIndIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmImmImmIndIRAP)
            dcAmmImmMatIndIRAP = New DataColumn("AmmImmMatIndIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmImmMatIndIRAP)
            dcVarMatPriIndIRAP = New DataColumn("VarMatPriIndIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarMatPriIndIRAP)
            dcOneriDivGestIRAP = New DataColumn("OneriDivGestIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcOneriDivGestIRAP)
            dcIntPOnIRAP = New DataColumn("IntPOnIRAP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIntPOnIRAP)
            ' TotCompNeg is likewise separate from TotCompNegIRAP, and the two can hold different
            ' values.
            dcTotCompNeg = New DataColumn("TotCompNeg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCompNeg)
            dcCostiart11c1lB = New DataColumn("Costiart11c1lB", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiart11c1lB)
            dcQuotaIntLeas = New DataColumn("QuotaIntLeas", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuotaIntLeas)
            dcSvalPerdCrediti = New DataColumn("SvalPerdCrediti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSvalPerdCrediti)
            dcICI = New DataColumn("ICI", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcICI)
            dcAmmIndMarAvv = New DataColumn("AmmIndMarAvv", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmIndMarAvv)
            dcInteressiPassInd = New DataColumn("InteressiPassInd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcInteressiPassInd)
            ' VarAumIASIFRSc1 and VarAumIASIFRS are two independent Int64 columns, and the table
            ' does not relate one to the other.
            dcVarAumIASIFRSc1 = New DataColumn("VarAumIASIFRSc1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarAumIASIFRSc1)
            dcVarAumIASIFRS = New DataColumn("VarAumIASIFRS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarAumIASIFRS)
            ' This repeats the three-slot shape of the IRAP block under the VarAum suffix, with
            ' the same types and the same order, so code that walks one block by offset can walk
            ' this one the same way.
            dcNumGGItaVarAum1 = New DataColumn("NumGGItaVarAum1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaVarAum1)
            dcNumGGItaVarAum2 = New DataColumn("NumGGItaVarAum2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaVarAum2)
            dcNumGGItaVarAum3 = New DataColumn("NumGGItaVarAum3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaVarAum3)
            dcNumGGEstVarAum1 = New DataColumn("NumGGEstVarAum1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstVarAum1)
            dcNumGGEstVarAum2 = New DataColumn("NumGGEstVarAum2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstVarAum2)
            dcNumGGEstVarAum3 = New DataColumn("NumGGEstVarAum3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstVarAum3)
            dcSpeTrasCorrVarAum1 = New DataColumn("SpeTrasCorrVarAum1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrVarAum1)
            dcSpeTrasCorrVarAum2 = New DataColumn("SpeTrasCorrVarAum2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrVarAum2)
            dcSpeTrasCorrVarAum3 = New DataColumn("SpeTrasCorrVarAum3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrVarAum3)
            dcTotCostiTrasVarAum1 = New DataColumn("TotCostiTrasVarAum1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasVarAum1)
            dcTotCostiTrasVarAum2 = New DataColumn("TotCostiTrasVarAum2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasVarAum2)
            dcTotCostiTrasVarAum3 = New DataColumn("TotCostiTrasVarAum3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasVarAum3)
            dcDedTrasferteVarAum1 = New DataColumn("DedTrasferteVarAum1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteVarAum1)
            dcDedTrasferteVarAum2 = New DataColumn("DedTrasferteVarAum2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteVarAum2)
            dcDedTrasferteVarAum3 = New DataColumn("DedTrasferteVarAum3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteVarAum3)
            dcDed99AumAutot = New DataColumn("Ded99AumAutot", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDed99AumAutot)
            dcDed99AumDiv = New DataColumn("Ded99AumDiv", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDed99AumDiv)
            ' Each two-character CodNAltVarAum is followed by the amount that belongs with it. The
            ' pairing exists only through position and the number in the name, and nothing in the
            ' table links the two columns. Not every code has an ImpN partner: Cod2 is followed by
            ' AltVarAumISA, Cod3 by AltVarAumAdStudi and Cod99 by AltVarAumDivSucc. The numbers
            ' used are 1 to 6, 11, 14 and 99, so the slots are not continuous and cannot be
            ' reached by counting from 1 to N.
            dcCod1AltVarAum = New DataColumn("Cod1AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod1AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod1AltVarAum)
            dcImp1AltVarAum = New DataColumn("Imp1AltVarAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp1AltVarAum)
            dcCod2AltVarAum = New DataColumn("Cod2AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod2AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod2AltVarAum)
            dcAltVarAumISA = New DataColumn("AltVarAumISA", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltVarAumISA)
            dcCod3AltVarAum = New DataColumn("Cod3AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod3AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod3AltVarAum)
            dcAltVarAumAdStudi = New DataColumn("AltVarAumAdStudi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltVarAumAdStudi)
            dcCod4AltVarAum = New DataColumn("Cod4AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod4AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod4AltVarAum)
            dcImp4AltVarAum = New DataColumn("Imp4AltVarAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp4AltVarAum)
            dcCod5AltVarAum = New DataColumn("Cod5AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod5AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod5AltVarAum)
            dcImp5AltVarAum = New DataColumn("Imp5AltVarAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp5AltVarAum)
            dcCod6AltVarAum = New DataColumn("Cod6AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod6AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod6AltVarAum)
            dcImp6AltVarAum = New DataColumn("Imp6AltVarAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp6AltVarAum)
            dcCod11AltVarAum = New DataColumn("Cod11AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod11AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod11AltVarAum)
            dcImp11AltVarAum = New DataColumn("Imp11AltVarAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp11AltVarAum)
            dcCod14AltVarAum = New DataColumn("Cod14AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod14AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod14AltVarAum)
            dcImp14AltVarAum = New DataColumn("Imp14AltVarAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp14AltVarAum)
            dcCod99AltVarAum = New DataColumn("Cod99AltVarAum", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod99AltVarAum.MaxLength = 2
            MyBase.Columns.Add(dcCod99AltVarAum)
            dcAltVarAumDivSucc = New DataColumn("AltVarAumDivSucc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltVarAumDivSucc)
            dcAltVarAum = New DataColumn("AltVarAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltVarAum)
            dcTotVarAumento = New DataColumn("TotVarAumento", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotVarAumento)
            dcAmmMarchiAvv = New DataColumn("AmmMarchiAvv", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmMarchiAvv)
            dcUtilFndRiscOnDed = New DataColumn("UtilFndRiscOnDed", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUtilFndRiscOnDed)
            ' The same holds for VarDimIASIFRSc1 and VarDimIASIFRS on the VarDim side.
            dcVarDimIASIFRSc1 = New DataColumn("VarDimIASIFRSc1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarDimIASIFRSc1)
            dcVarDimIASIFRS = New DataColumn("VarDimIASIFRS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarDimIASIFRS)
            ' This is the third copy of the three-slot shape, under the VarDim suffix. All three
            ' copies must change together if code treats them as parallel.
            dcNumGGItaVarDim1 = New DataColumn("NumGGItaVarDim1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaVarDim1)
            dcNumGGItaVarDim2 = New DataColumn("NumGGItaVarDim2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaVarDim2)
            dcNumGGItaVarDim3 = New DataColumn("NumGGItaVarDim3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGItaVarDim3)
            dcNumGGEstVarDim1 = New DataColumn("NumGGEstVarDim1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstVarDim1)
            dcNumGGEstVarDim2 = New DataColumn("NumGGEstVarDim2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstVarDim2)
            dcNumGGEstVarDim3 = New DataColumn("NumGGEstVarDim3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumGGEstVarDim3)
            dcSpeTrasCorrVarDim1 = New DataColumn("SpeTrasCorrVarDim1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrVarDim1)
            dcSpeTrasCorrVarDim2 = New DataColumn("SpeTrasCorrVarDim2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrVarDim2)
            dcSpeTrasCorrVarDim3 = New DataColumn("SpeTrasCorrVarDim3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSpeTrasCorrVarDim3)
            dcTotCostiTrasVarDim1 = New DataColumn("TotCostiTrasVarDim1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasVarDim1)
            dcTotCostiTrasVarDim2 = New DataColumn("TotCostiTrasVarDim2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasVarDim2)
            dcTotCostiTrasVarDim3 = New DataColumn("TotCostiTrasVarDim3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotCostiTrasVarDim3)
            dcDedTrasferteVarDim1 = New DataColumn("DedTrasferteVarDim1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteVarDim1)
            dcDedTrasferteVarDim2 = New DataColumn("DedTrasferteVarDim2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteVarDim2)
            dcDedTrasferteVarDim3 = New DataColumn("DedTrasferteVarDim3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedTrasferteVarDim3)
            ' The AltVarDim list starts at Cod2, and there is no Cod1AltVarDim. The numbers used
            ' here are 2 to 10, 12, 13, 15, 16, 19 and 99, with 11 added further down. The same
            ' number does not mean the same slot in both lists: AltVarAum has 1, 11 and 14, while
            ' AltVarDim has 7 to 10, 12 and 13.
            dcCod2AltVarDim = New DataColumn("Cod2AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod2AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod2AltVarDim)
            dcImp2AltVarDim = New DataColumn("Imp2AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp2AltVarDim)
            dcCod3AltVarDim = New DataColumn("Cod3AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod3AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod3AltVarDim)
            dcImp3AltVarDim = New DataColumn("Imp3AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp3AltVarDim)
            dcCod4AltVarDim = New DataColumn("Cod4AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod4AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod4AltVarDim)
            dcImp4AltVarDim = New DataColumn("Imp4AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp4AltVarDim)
            dcCod5AltVarDim = New DataColumn("Cod5AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod5AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod5AltVarDim)
            ' This Int16 column sits between Cod5AltVarDim and Imp5AltVarDim. Slot 5 of the
            ' AltVarDim list is the only code and amount pair in either list with a third column
            ' beside it, so code that treats every slot as exactly two columns misreads this one.
            dcFlagImp5VarDim = New DataColumn("FlagImp5VarDim", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFlagImp5VarDim)
            dcImp5AltVarDim = New DataColumn("Imp5AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp5AltVarDim)
            dcCod6AltVarDim = New DataColumn("Cod6AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod6AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod6AltVarDim)
            dcImp6AltVarDim = New DataColumn("Imp6AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp6AltVarDim)
            dcCod7AltVarDim = New DataColumn("Cod7AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod7AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod7AltVarDim)
            dcImp7AltVarDim = New DataColumn("Imp7AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp7AltVarDim)
            dcCod8AltVarDim = New DataColumn("Cod8AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod8AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod8AltVarDim)
            dcImp8AltVarDim = New DataColumn("Imp8AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp8AltVarDim)
            dcCod9AltVarDim = New DataColumn("Cod9AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod9AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod9AltVarDim)
            dcImp9AltVarDim = New DataColumn("Imp9AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp9AltVarDim)
            dcCod10AltVarDim = New DataColumn("Cod10AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod10AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod10AltVarDim)
            dcImp10AltVarDim = New DataColumn("Imp10AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp10AltVarDim)
            dcCod12AltVarDim = New DataColumn("Cod12AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod12AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod12AltVarDim)
            dcImp12AltVarDim = New DataColumn("Imp12AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp12AltVarDim)
            dcCod13AltVarDim = New DataColumn("Cod13AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod13AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod13AltVarDim)
            dcImp13AltVarDim = New DataColumn("Imp13AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp13AltVarDim)
            dcCod15AltVarDim = New DataColumn("Cod15AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod15AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod15AltVarDim)
            dcImp15AltVarDim = New DataColumn("Imp15AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp15AltVarDim)
            dcCod16AltVarDim = New DataColumn("Cod16AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod16AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod16AltVarDim)
            dcImp16AltVarDim = New DataColumn("Imp16AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp16AltVarDim)
            dcCod19AltVarDim = New DataColumn("Cod19AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod19AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod19AltVarDim)
            dcImp19AltVarDim = New DataColumn("Imp19AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp19AltVarDim)
            ' Cod99AltVarDim has no Imp99AltVarDim partner. The columns that follow it are
            ' VarDivSucc, AltVarDim and TotVarDim, all Int64 and all stored independently.
            dcCod99AltVarDim = New DataColumn("Cod99AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod99AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod99AltVarDim)
            dcVarDivSucc = New DataColumn("VarDivSucc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcVarDivSucc)
            dcAltVarDim = New DataColumn("AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltVarDim)
            dcTotVarDim = New DataColumn("TotVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotVarDim)
            dcValprodVar = New DataColumn("ValprodVar", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValprodVar)
            dcReddimpDetforf = New DataColumn("ReddimpDetforf", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddimpDetforf)
            dcRetCompAltSomme = New DataColumn("RetCompAltSomme", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRetCompAltSomme)
            dcIntPassivi = New DataColumn("IntPassivi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIntPassivi)
            dcValprodForf = New DataColumn("ValprodForf", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValprodForf)
            ' CorrAgrM1, AcqxProdM1 and ValProdAgrM1 form one set of three, and the M2 columns
            ' repeat it. ValProdAgrM1 and ValProdAgrM2 are stored values, not computed from the
            ' other two.
            dcCorrAgrM1 = New DataColumn("CorrAgrM1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCorrAgrM1)
            dcAcqxProdM1 = New DataColumn("AcqxProdM1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcqxProdM1)
            dcValProdAgrM1 = New DataColumn("ValProdAgrM1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdAgrM1)
            dcCorrAgrM2 = New DataColumn("CorrAgrM2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCorrAgrM2)
            dcAcqxProdM2 = New DataColumn("AcqxProdM2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAcqxProdM2)
            dcValProdAgrM2 = New DataColumn("ValProdAgrM2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdAgrM2)
            dcCompProfArtc1 = New DataColumn("CompProfArtc1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCompProfArtc1)
            dcRettCompensi = New DataColumn("RettCompensi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRettCompensi)
            dcCompProfArtc2 = New DataColumn("CompProfArtc2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCompProfArtc2)
            dcCostiAttEsRE = New DataColumn("CostiAttEsRE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiAttEsRE)
            dcCostiAttEsRettc1 = New DataColumn("CostiAttEsRettc1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiAttEsRettc1)
            dcCostiAttEs = New DataColumn("CostiAttEs", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiAttEs)
            dcValProdArti = New DataColumn("ValProdArti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdArti)
            ' ValProdS1C1 to ValProdS5C3 are five numbered sets of three, and an extra
            ' ValProdS4MII set of three follows S4. That makes 6 × 3 = 18 Int64 columns in this
            ' run. Code that loops S1 to S5 by name misses the S4MII set.
            dcValProdS1C1 = New DataColumn("ValProdS1C1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS1C1)
            dcValProdS1C2 = New DataColumn("ValProdS1C2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS1C2)
            dcValProdS1C3 = New DataColumn("ValProdS1C3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS1C3)
            dcValProdS2C1 = New DataColumn("ValProdS2C1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS2C1)
            dcValProdS2C2 = New DataColumn("ValProdS2C2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS2C2)
            dcValProdS2C3 = New DataColumn("ValProdS2C3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS2C3)
            dcValProdS3C1 = New DataColumn("ValProdS3C1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS3C1)
            dcValProdS3C2 = New DataColumn("ValProdS3C2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS3C2)
            dcValProdS3C3 = New DataColumn("ValProdS3C3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS3C3)
            dcValProdS4C1 = New DataColumn("ValProdS4C1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS4C1)
            dcValProdS4C2 = New DataColumn("ValProdS4C2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS4C2)
            dcValProdS4C3 = New DataColumn("ValProdS4C3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS4C3)
            dcValProdS4MIIC1 = New DataColumn("ValProdS4MIIC1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS4MIIC1)
            dcValProdS4MIIC2 = New DataColumn("ValProdS4MIIC2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS4MIIC2)
            dcValProdS4MIIC3 = New DataColumn("ValProdS4MIIC3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS4MIIC3)
            dcValProdS5C1 = New DataColumn("ValProdS5C1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS5C1)
            dcValProdS5C2 = New DataColumn("ValProdS5C2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS5C2)
            dcValProdS5C3 = New DataColumn("ValProdS5C3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdS5C3)
            dcTotValProdNetc_3 = New DataColumn("TotValProdNetc_3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotValProdNetc_3)
            dcDedArt11C1LettA = New DataColumn("DedArt11C1LettA", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedArt11C1LettA)
            dcDedArt11c_4Bis = New DataColumn("DedArt11c_4Bis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedArt11c_4Bis)
            dcDedCosResPersDip = New DataColumn("DedCosResPersDip", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedCosResPersDip)
            dcDeduzRicercatori = New DataColumn("DeduzRicercatori", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDeduzRicercatori)
            dcDedContrCons = New DataColumn("DedContrCons", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedContrCons)
            dcFlagIC66IS5 = New DataColumn("FlagIC66IS5", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFlagIC66IS5)
            dcGiorniIC66IS5 = New DataColumn("GiorniIC66IS5", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcGiorniIC66IS5)
            dcUltDeduzione = New DataColumn("UltDeduzione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUltDeduzione)
            dcUltDedEsclGEIE = New DataColumn("UltDedEsclGEIE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUltDedEsclGEIE)
            dcValoreProdNetta = New DataColumn("ValoreProdNetta", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValoreProdNetta)
            dcValProdNettaPrec = New DataColumn("ValProdNettaPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdNettaPrec)
            dcValProdNettaCorr = New DataColumn("ValProdNettaCorr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdNettaCorr)
            dcCostiPrecBis = New DataColumn("CostiPrecBis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiPrecBis)
            dcCostiLavAssPrec = New DataColumn("CostiLavAssPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiLavAssPrec)
            ' The DedSpettPrec and DedSpettCorr pairs are numbered 1, 6, 8 and 7, in that order.
            ' Their ordinals do not follow the numbers in their names.
            dcDedSpettPrec1 = New DataColumn("DedSpettPrec1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettPrec1)
            dcDedSpettCorr1 = New DataColumn("DedSpettCorr1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettCorr1)
            dcDedSpettPrec6 = New DataColumn("DedSpettPrec6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettPrec6)
            dcDedSpettCorr6 = New DataColumn("DedSpettCorr6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettCorr6)
            dcDedSpettPrec8 = New DataColumn("DedSpettPrec8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettPrec8)
            dcDedSpettCorr8 = New DataColumn("DedSpettCorr8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettCorr8)
            dcDedSpettPrec7 = New DataColumn("DedSpettPrec7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettPrec7)
            dcDedSpettCorr7 = New DataColumn("DedSpettCorr7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedSpettCorr7)
            dcCostiLavAssPrecBis = New DataColumn("CostiLavAssPrecBis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiLavAssPrecBis)
            dcCostiLavAssCorrBis = New DataColumn("CostiLavAssCorrBis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiLavAssCorrBis)
            dcOneriFinPrecBis = New DataColumn("OneriFinPrecBis", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcOneriFinPrecBis)
            dcOneriFinPrec = New DataColumn("OneriFinPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcOneriFinPrec)
            ' A Decimal column without further settings stores the whole System.Decimal value, up
            ' to 28 or 29 significant digits. Any rounding to a fixed number of places must be
            ' done by the code that writes the value.
            dcQuoCostEsPrec = New DataColumn("QuoCostEsPrec", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuoCostEsPrec)
            dcQuoCostEsCorr = New DataColumn("QuoCostEsCorr", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuoCostEsCorr)
            dcIRAPDovCorr = New DataColumn("IRAPDovCorr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIRAPDovCorr)
            ' AccVerLordo_Flag is Int16 and the amount after it is Int64. The flag is a value of
            ' bridator own, and nothing here ties it to the amount.
            dcAccVerLordo_Flag = New DataColumn("AccVerLordo_Flag", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAccVerLordo_Flag)
            dcAccVerLordo = New DataColumn("AccVerLordo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAccVerLordo)
            dcDovutoIrapIRPrec = New DataColumn("DovutoIrapIRPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDovutoIrapIRPrec)
            dcSaldoIrapPrec = New DataColumn("SaldoIrapPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSaldoIrapPrec)
            dcSalIRAPRavv = New DataColumn("SalIRAPRavv", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSalIRAPRavv)
            dcAccVerRavv = New DataColumn("AccVerRavv", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAccVerRavv)
            dcOpzDedIRAP = New DataColumn("OpzDedIRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcOpzDedIRAP)
            dcDedCod12 = New DataColumn("DedCod12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedCod12)
            dcDedCod33 = New DataColumn("DedCod33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedCod33)
            dcRipContrAssi = New DataColumn("RipContrAssi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRipContrAssi)
            dcIS1c2 = New DataColumn("IS1c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS1c2)
            dcIS4DiCuiAdd = New DataColumn("IS4DiCuiAdd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS4DiCuiAdd)
            dcIS4c3 = New DataColumn("IS4c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS4c3)
            dcIS5Posit = New DataColumn("IS5Posit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS5Posit)
            dcIS5c2 = New DataColumn("IS5c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS5c2)
            dcLavStag = New DataColumn("LavStag", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcLavStag)
            dcDedCosRes = New DataColumn("DedCosRes", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedCosRes)
            dcIS8 = New DataColumn("IS8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS8)
            dcIS9 = New DataColumn("IS9", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS9)
            dcIS10 = New DataColumn("IS10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS10)
            ' ISIICasPar is one-character text placed among Int64 IS columns. Code that reads this
            ' run of IS columns as numbers must skip it.
            dcISIICasPar = New DataColumn("ISIICasPar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcISIICasPar.MaxLength = 1
            MyBase.Columns.Add(dcISIICasPar)
            dcIS11c1 = New DataColumn("IS11c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS11c1)
            dcIS11c2 = New DataColumn("IS11c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS11c2)
            dcIS16 = New DataColumn("IS16", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS16)
            dcIS17DaContab = New DataColumn("IS17DaContab", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS17DaContab)
            dcIS17 = New DataColumn("IS17", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS17)
            dcIS18DaContab = New DataColumn("IS18DaContab", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS18DaContab)
            dcIS18 = New DataColumn("IS18", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS18)
            dcIS19calc = New DataColumn("IS19calc", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS19calc)
            dcIS19 = New DataColumn("IS19", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS19)
            ' FlagEsonero is Int16 and Esonero is one-character text. They are separate columns of
            ' different types, and setting one leaves the other as it was. Esonero_Rid, further
            ' down, is a third column and is also text.
            dcFlagEsonero = New DataColumn("FlagEsonero", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFlagEsonero)
            dcEsonero = New DataColumn("Esonero", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcEsonero.MaxLength = 1
            MyBase.Columns.Add(dcEsonero)
            dcIS20 = New DataColumn("IS20", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS20)
            dcIS29 = New DataColumn("IS29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS29)
            dcIS30 = New DataColumn("IS30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS30)
            dcIS31 = New DataColumn("IS31", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS31)
            dcAltRegImposta = New DataColumn("AltRegImposta", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltRegImposta)
            dcAltRegTotImpo = New DataColumn("AltRegTotImpo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltRegTotImpo)
            dcAltRegAccoRid = New DataColumn("AltRegAccoRid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltRegAccoRid)
            ' IS33Opzione and IS33Revoca are separate one-character columns. The table has no rule
            ' between them, so any combination can be stored.
            dcIS33Opzione = New DataColumn("IS33Opzione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIS33Opzione.MaxLength = 1
            MyBase.Columns.Add(dcIS33Opzione)
            dcIS33Revoca = New DataColumn("IS33Revoca", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIS33Revoca.MaxLength = 1
            MyBase.Columns.Add(dcIS33Revoca)
            dcOpzIrapBil = New DataColumn("OpzIrapBil", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOpzIrapBil.MaxLength = 1
            MyBase.Columns.Add(dcOpzIrapBil)
            dcFlagOpzArt5bis = New DataColumn("FlagOpzArt5bis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagOpzArt5bis.MaxLength = 1
            MyBase.Columns.Add(dcFlagOpzArt5bis)
            ' FlagIS35 is followed by five section and code pairs. Each IS35SezN is Int16 and each
            ' IS35CodN is text of up to six characters. Pairs are matched by the number in the
            ' name, and nothing in the table checks that a code has bridator section or the other way
            ' round.
            dcFlagIS35 = New DataColumn("FlagIS35", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFlagIS35)
            dcIS35Sez1 = New DataColumn("IS35Sez1", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS35Sez1)
            dcIS35Cod1 = New DataColumn("IS35Cod1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIS35Cod1.MaxLength = 6
            MyBase.Columns.Add(dcIS35Cod1)
            dcIS35Sez2 = New DataColumn("IS35Sez2", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS35Sez2)
            dcIS35Cod2 = New DataColumn("IS35Cod2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIS35Cod2.MaxLength = 6
            MyBase.Columns.Add(dcIS35Cod2)
            dcIS35Sez3 = New DataColumn("IS35Sez3", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS35Sez3)
            dcIS35Cod3 = New DataColumn("IS35Cod3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIS35Cod3.MaxLength = 6
            MyBase.Columns.Add(dcIS35Cod3)
            dcIS35Sez4 = New DataColumn("IS35Sez4", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS35Sez4)
            dcIS35Cod4 = New DataColumn("IS35Cod4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIS35Cod4.MaxLength = 6
            MyBase.Columns.Add(dcIS35Cod4)
            dcIS35Sez5 = New DataColumn("IS35Sez5", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS35Sez5)
            dcIS35Cod5 = New DataColumn("IS35Cod5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIS35Cod5.MaxLength = 6
            MyBase.Columns.Add(dcIS35Cod5)
            dcIS38Tot = New DataColumn("IS38Tot", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIS38Tot)
            dcQuotaGeieIS = New DataColumn("QuotaGeieIS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuotaGeieIS)
            dcUltDedGEIEIS = New DataColumn("UltDedGEIEIS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUltDedGEIEIS)
            dcTotAgAccZFU = New DataColumn("TotAgAccZFU", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotAgAccZFU)
            dcTotAgevZFU = New DataColumn("TotAgevZFU", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotAgevZFU)
            dcRipFromRS37 = New DataColumn("RipFromRS37", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRipFromRS37)
            dcCreAceIV = New DataColumn("CreAceIV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreAceIV)
            dcCreAceIII = New DataColumn("CreAceIII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreAceIII)
            dcCreAceII = New DataColumn("CreAceII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreAceII)
            dcCreAceI = New DataColumn("CreAceI", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreAceI)
            dcCreAceCorr = New DataColumn("CreAceCorr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreAceCorr)
            dcCreResIVPeriodo = New DataColumn("CreResIVPeriodo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResIVPeriodo)
            dcCreResIIIPeriodo = New DataColumn("CreResIIIPeriodo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResIIIPeriodo)
            dcCreResIIPeriodo = New DataColumn("CreResIIPeriodo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResIIPeriodo)
            dcCreResIPeriodo = New DataColumn("CreResIPeriodo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResIPeriodo)
            dcCreResIV = New DataColumn("CreResIV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResIV)
            dcCreResIII = New DataColumn("CreResIII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResIII)
            dcCreResII = New DataColumn("CreResII", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResII)
            dcResPrecDichIS = New DataColumn("ResPrecDichIS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcResPrecDichIS)
            dcResPresDichIS = New DataColumn("ResPresDichIS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcResPresDichIS)
            dcCreResUti = New DataColumn("CreResUti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResUti)
            dcCreResDaRip = New DataColumn("CreResDaRip", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreResDaRip)
            dcSezPerDeduz = New DataColumn("SezPerDeduz", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSezPerDeduz)
            dcRecDedExtNeg = New DataColumn("RecDedExtNeg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRecDedExtNeg)
            dcValProdEsclPat = New DataColumn("ValProdEsclPat", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdEsclPat)
            dcValProdEsclDoc = New DataColumn("ValProdEsclDoc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdEsclDoc)
            dcPlusvEsclPat = New DataColumn("PlusvEsclPat", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPlusvEsclPat)
            dcPlusvEsclDoc = New DataColumn("PlusvEsclDoc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPlusvEsclDoc)
            dcPatentAgevPrec = New DataColumn("PatentAgevPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPatentAgevPrec)
            dcPatentRecTass = New DataColumn("PatentRecTass", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcPatentRecTass)
            dcEccPrDichCre190 = New DataColumn("EccPrDichCre190", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcEccPrDichCre190)
            dcCompF24Cre190 = New DataColumn("CompF24Cre190", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCompF24Cre190)
            dcCredUtilCompCre190 = New DataColumn("CredUtilCompCre190", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCredUtilCompCre190)
            dcCreConsCre190 = New DataColumn("CreConsCre190", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreConsCre190)
            dcErroriContInte = New DataColumn("ErroriContInte", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcErroriContInte)
            dcMaggiorCredito = New DataColumn("MaggiorCredito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcMaggiorCredito)
            ' TipoAiuto, Quadro and TipoNorma are Int16 and accept any value in the Int16 range.
            dcTipoAiuto = New DataColumn("TipoAiuto", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoAiuto)
            dcQuadro = New DataColumn("Quadro", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuadro)
            dcTipoNorma = New DataColumn("TipoNorma", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoNorma)
            ' Anno is stored as text of at most four characters. Sorting and comparison therefore
            ' go character by character, and "999" sorts after "1000" because '9' comes after '1'.
            ' Numeric order holds only while every value has the same length.
            dcAnno = New DataColumn("Anno", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnno.MaxLength = 4
            MyBase.Columns.Add(dcAnno)
            dcCodRegBase = New DataColumn("CodRegBase", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodRegBase.MaxLength = 2
            MyBase.Columns.Add(dcCodRegBase)
            ' Numero, Articolo, Comma_Num and Comma_Let are text of up to five characters, while
            ' Estensione and Comma_Est beside them are Int16. In the text columns "5" and "05" are
            ' different values.
            dcNumero = New DataColumn("Numero", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNumero.MaxLength = 5
            MyBase.Columns.Add(dcNumero)
            dcArticolo = New DataColumn("Articolo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcArticolo.MaxLength = 5
            MyBase.Columns.Add(dcArticolo)
            dcEstensione = New DataColumn("Estensione", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcEstensione)
            dcComma_Num = New DataColumn("Comma_Num", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComma_Num.MaxLength = 5
            MyBase.Columns.Add(dcComma_Num)
            dcComma_Est = New DataColumn("Comma_Est", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcComma_Est)
            dcComma_Let = New DataColumn("Comma_Let", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComma_Let.MaxLength = 5
            MyBase.Columns.Add(dcComma_Let)
            ' CodCar allows up to 20 characters. It is the second longest text column after
            ' DesReg_Irap at 28 and ahead of NumRifTransf at 17.
            dcCodCar = New DataColumn("CodCar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCar.MaxLength = 20
            MyBase.Columns.Add(dcCodCar)
            dcCodForGiu = New DataColumn("CodForGiu", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodForGiu.MaxLength = 2
            MyBase.Columns.Add(dcCodForGiu)
            ' DimImpresa, Settore and TipoSIEG are Int16 codes. The table does not restrict them
            ' to any particular set of values.
            dcDimImpresa = New DataColumn("DimImpresa", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDimImpresa)
            dcCodAtt = New DataColumn("CodAtt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodAtt.MaxLength = 6
            MyBase.Columns.Add(dcCodAtt)
            dcSettore = New DataColumn("Settore", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSettore)
            dcTipoSIEG = New DataColumn("TipoSIEG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoSIEG)
            dcImporto = New DataColumn("Importo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImporto)
            ' The NumMod columns are Int16, while the NumRighi columns are Int64. A NumRighi value
            ' can therefore exceed what a NumMod column can take.
            dcNumModIS201 = New DataColumn("NumModIS201", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModIS201)
            ' DataIni and DataFin are text of at most eight characters. The column checks only
            ' their length, and comparisons between them are string comparisons.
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
            dcTipologiaCosti = New DataColumn("TipologiaCosti", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipologiaCosti)
            dcCostiAgev = New DataColumn("CostiAgev", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiAgev)
            ' IntAiuto is Decimal, unlike the Int64 amounts around it, so it keeps a fractional
            ' part that ImpAiutoSpet and the other columns here would lose.
            dcIntAiuto = New DataColumn("IntAiuto", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIntAiuto)
            dcImpAiutoSpet = New DataColumn("ImpAiutoSpet", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpAiutoSpet)
            dcTotImpSpetUlt = New DataColumn("TotImpSpetUlt", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotImpSpetUlt)
            dcAssImpUnica = New DataColumn("AssImpUnica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAssImpUnica.MaxLength = 1
            MyBase.Columns.Add(dcAssImpUnica)
            ' ParIva1 to ParIva6 each hold up to 11 characters. There are exactly six slots, so a
            ' row can keep at most six such values, and a seventh has no column to go into.
            dcParIva1 = New DataColumn("ParIva1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcParIva1.MaxLength = 11
            MyBase.Columns.Add(dcParIva1)
            dcParIva2 = New DataColumn("ParIva2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcParIva2.MaxLength = 11
            MyBase.Columns.Add(dcParIva2)
            dcParIva3 = New DataColumn("ParIva3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcParIva3.MaxLength = 11
            MyBase.Columns.Add(dcParIva3)
            dcParIva4 = New DataColumn("ParIva4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcParIva4.MaxLength = 11
            MyBase.Columns.Add(dcParIva4)
            dcParIva5 = New DataColumn("ParIva5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcParIva5.MaxLength = 11
            MyBase.Columns.Add(dcParIva5)
            dcParIva6 = New DataColumn("ParIva6", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcParIva6.MaxLength = 11
            MyBase.Columns.Add(dcParIva6)
            dcNumModIS202 = New DataColumn("NumModIS202", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModIS202)
            dcAliCampione = New DataColumn("AliCampione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAliCampione.MaxLength = 6
            MyBase.Columns.Add(dcAliCampione)
            dcImpCampione = New DataColumn("ImpCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCampione)
            dcImpCampioneUlt = New DataColumn("ImpCampioneUlt", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCampioneUlt)
            dcTotAbbattimento = New DataColumn("TotAbbattimento", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotAbbattimento)
            dcTotImpCampione = New DataColumn("TotImpCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotImpCampione)
            dcNumModIS210 = New DataColumn("NumModIS210", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModIS210)
            dcNumRighi1UltIS210 = New DataColumn("NumRighi1UltIS210", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighi1UltIS210)
            dcNumModIS211 = New DataColumn("NumModIS211", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModIS211)
            dcCodAliCampione = New DataColumn("CodAliCampione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodAliCampione.MaxLength = 6
            MyBase.Columns.Add(dcCodAliCampione)
            dcProdEuroCampione = New DataColumn("ProdEuroCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProdEuroCampione)
            dcProdFranchiCampione = New DataColumn("ProdFranchiCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProdFranchiCampione)
            dcCredResAnnoPrec = New DataColumn("CredResAnnoPrec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCredResAnnoPrec)
            dcCredImpAllogSoc = New DataColumn("CredImpAllogSoc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCredImpAllogSoc)
            dcCredRipAllogSoc = New DataColumn("CredRipAllogSoc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCredRipAllogSoc)
            dcNumModIS231 = New DataColumn("NumModIS231", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModIS231)
            dcAmmCompVerCOVID = New DataColumn("AmmCompVerCOVID", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmCompVerCOVID)
            ' NumRifTransf holds up to 17 characters, and a longer value is refused when assigned.
            dcNumRifTransf = New DataColumn("NumRifTransf", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNumRifTransf.MaxLength = 17
            MyBase.Columns.Add(dcNumRifTransf)
            dcNumRighi1UltIS211 = New DataColumn("NumRighi1UltIS211", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighi1UltIS211)
            dcRipEuroCampione = New DataColumn("RipEuroCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRipEuroCampione)
            dcRipFranchiCampione = New DataColumn("RipFranchiCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRipFranchiCampione)
            dcIR20 = New DataColumn("IR20", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR20)
            dcIR21 = New DataColumn("IR21", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR21)
            dcCreAceIR = New DataColumn("CreAceIR", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreAceIR)
            dcCreAceIRRes = New DataColumn("CreAceIRRes", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreAceIRRes)
            dcIR22c2 = New DataColumn("IR22c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR22c2)
            dcIR22c3 = New DataColumn("IR22c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR22c3)
            dcIR23 = New DataColumn("IR23", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR23)
            dcIR23Mod = New DataColumn("IR23Mod", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR23Mod)
            dcIR24 = New DataColumn("IR24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR24)
            dcDiffZFU = New DataColumn("DiffZFU", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDiffZFU)
            ' The four IAcc and IIAcc columns are Decimal, while IR24 before them and
            ' CreRivAttiRec after them are Int64. Moving values between these columns can
            ' therefore drop a fraction.
            dcIAccDovIR = New DataColumn("IAccDovIR", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIAccDovIR)
            dcIAccVerIR = New DataColumn("IAccVerIR", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIAccVerIR)
            dcIIAccDovIR = New DataColumn("IIAccDovIR", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIIAccDovIR)
            dcIIAccVerIR = New DataColumn("IIAccVerIR", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIIAccVerIR)
            dcCreRivAttiRec = New DataColumn("CreRivAttiRec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCreRivAttiRec)
            dcIR25VersF24 = New DataColumn("IR25VersF24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR25VersF24)
            ' CodReg is one of three separate two-character columns, along with CodRegBase and
            ' CodRegProg. Setting one does not affect the others.
            dcCodReg = New DataColumn("CodReg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodReg.MaxLength = 2
            MyBase.Columns.Add(dcCodReg)
            ' DesReg_Irap is the longest text column, at 28 characters.
            dcDesReg_Irap = New DataColumn("DesReg_Irap", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDesReg_Irap.MaxLength = 28
            MyBase.Columns.Add(dcDesReg_Irap)
            dcIrapDaVers = New DataColumn("IrapDaVers", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIrapDaVers)
            dcIR26 = New DataColumn("IR26", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR26)
            dcIR27 = New DataColumn("IR27", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR27)
            dcIR28Man = New DataColumn("IR28Man", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR28Man)
            dcEccZFU = New DataColumn("EccZFU", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcEccZFU)
            dcIR28c3 = New DataColumn("IR28c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR28c3)
            dcIR29 = New DataColumn("IR29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR29)
            dcIR30 = New DataColumn("IR30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR30)
            dcUtiCreIrap = New DataColumn("UtiCreIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUtiCreIrap)
            dcModCompInt = New DataColumn("ModCompInt", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcModCompInt)
            ' The _Rid columns carry the _Rid suffix on names that appear earlier, but they are
            ' separate columns. The table does not copy or derive them from the unsuffixed ones.
            ' Some names also differ in spelling from their unsuffixed counterparts, for example
            ' Dedart11c1letta_Rid next to DedArt11C1LettA.
            dcTotValProd_Rid = New DataColumn("TotValProd_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotValProd_Rid)
            dcDedart11c1letta_Rid = New DataColumn("Dedart11c1letta_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedart11c1letta_Rid)
            dcDedart11c1aIC67_Rid = New DataColumn("Dedart11c1aIC67_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedart11c1aIC67_Rid)
            dcDedCosPersDip_Rid = New DataColumn("DedCosPersDip_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedCosPersDip_Rid)
            dcDedRicercatori_Rid = New DataColumn("DedRicercatori_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedRicercatori_Rid)
            dcDedContrCons_Rid = New DataColumn("DedContrCons_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedContrCons_Rid)
            dcUlterioreDed_Rid = New DataColumn("UlterioreDed_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUlterioreDed_Rid)
            dcUltDedGEIE_Rid = New DataColumn("UltDedGEIE_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUltDedGEIE_Rid)
            dcValProdNet_Rid = New DataColumn("ValProdNet_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProdNet_Rid)
            dcEsonero_Rid = New DataColumn("Esonero_Rid", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcEsonero_Rid.MaxLength = 1
            MyBase.Columns.Add(dcEsonero_Rid)
            dcReddMin_Rid = New DataColumn("ReddMin_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcReddMin_Rid)
            dcRetrSomme_Cont_Rid = New DataColumn("RetrSomme_Cont_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRetrSomme_Cont_Rid)
            dcRetrSomme_Rid = New DataColumn("RetrSomme_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRetrSomme_Rid)
            dcIntPass_Cont_Rid = New DataColumn("IntPass_Cont_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIntPass_Cont_Rid)
            dcIntPass_Rid = New DataColumn("IntPass_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIntPass_Rid)
            dcDeduzioni_Rid = New DataColumn("Deduzioni_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDeduzioni_Rid)
            dcValProd_Rid = New DataColumn("ValProd_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValProd_Rid)
            dcTotImpRid_Rid = New DataColumn("TotImpRid_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotImpRid_Rid)
            ' The _P columns follow the same pattern with a _P suffix, and are likewise filled
            ' independently. DedIncOcc_P has no unsuffixed column in this table, so code that
            ' strips the suffix to find a partner column finds nothing for it.
            dcTotValProdNetc_3_P = New DataColumn("TotValProdNetc_3_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTotValProdNetc_3_P)
            dcDedArt11C1LettA_P = New DataColumn("DedArt11C1LettA_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedArt11C1LettA_P)
            dcDedArt11c_4Bis_P = New DataColumn("DedArt11c_4Bis_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedArt11c_4Bis_P)
            dcDedIncOcc_P = New DataColumn("DedIncOcc_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedIncOcc_P)
            dcDedCosResPersDip_P = New DataColumn("DedCosResPersDip_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedCosResPersDip_P)
            dcDeduzRicercatori_P = New DataColumn("DeduzRicercatori_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDeduzRicercatori_P)
            dcDedContrCons_P = New DataColumn("DedContrCons_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedContrCons_P)
            dcUltDedEsclGEIE_P = New DataColumn("UltDedEsclGEIE_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcUltDedEsclGEIE_P)
            dcValoreProdNetta_P = New DataColumn("ValoreProdNetta_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValoreProdNetta_P)
            dcIR21_P = New DataColumn("IR21_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR21_P)
            dcIR22c3_P = New DataColumn("IR22c3_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR22c3_P)
            dcIR23Mod_P = New DataColumn("IR23Mod_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR23Mod_P)
            dcIR24_P = New DataColumn("IR24_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR24_P)
            dcIR25VersF24_P = New DataColumn("IR25VersF24_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR25VersF24_P)
            dcIR26_P = New DataColumn("IR26_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR26_P)
            dcIR27_P = New DataColumn("IR27_P", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcIR27_P)
            dcCostiServizi2Cont = New DataColumn("CostiServizi2Cont", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiServizi2Cont)
            dcCostiServiziAum = New DataColumn("CostiServiziAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiServiziAum)
            dcCostiServizi2Aum = New DataColumn("CostiServizi2Aum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiServizi2Aum)
            dcCostiServiziDim = New DataColumn("CostiServiziDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiServiziDim)
            dcCostiServizi3Dim = New DataColumn("CostiServizi3Dim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostiServizi3Dim)
            dcCostservRfRg = New DataColumn("CostservRfRg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCostservRfRg)
            dcAmmoImmCon = New DataColumn("AmmoImmCon", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoImmCon)
            dcAmmoImmAltreAum = New DataColumn("AmmoImmAltreAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoImmAltreAum)
            dcAmmoImmAltreDim = New DataColumn("AmmoImmAltreDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoImmAltreDim)
            dcAmmoImmRFDim = New DataColumn("AmmoImmRFDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoImmRFDim)
            dcContrErLegge2Cont = New DataColumn("ContrErLegge2Cont", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcContrErLegge2Cont)
            dcContrErLeggeAum = New DataColumn("ContrErLeggeAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcContrErLeggeAum)
            dcContrErLegge2Aum = New DataColumn("ContrErLegge2Aum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcContrErLegge2Aum)
            dcContrErLegge2Dim = New DataColumn("ContrErLegge2Dim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcContrErLegge2Dim)
            dcAmmoMatCon = New DataColumn("AmmoMatCon", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoMatCon)
            dcAmmoMatAltreAum = New DataColumn("AmmoMatAltreAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoMatAltreAum)
            dcAmmoMatAltreDim = New DataColumn("AmmoMatAltreDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoMatAltreDim)
            dcAmmoMatRFDim = New DataColumn("AmmoMatRFDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmoMatRFDim)
            ' NumRighiProg, NumRighiUlt, NumRighi1UltUnica and NumRighi1UltCItalia are Int64 and
            ' start as DBNull like every other numeric column here.
            dcNumRighiProg = New DataColumn("NumRighiProg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighiProg)
            dcNumRighiUlt = New DataColumn("NumRighiUlt", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighiUlt)
            dcNumRighi1UltUnica = New DataColumn("NumRighi1UltUnica", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighi1UltUnica)
            dcNumRighi1UltCItalia = New DataColumn("NumRighi1UltCItalia", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighi1UltCItalia)
            ' CodAiuto is text of up to six characters, the same limit as AliCampione,
            ' CodAliCampione, CodAtt and the IS35Cod columns.
            dcCodAiuto = New DataColumn("CodAiuto", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodAiuto.MaxLength = 6
            MyBase.Columns.Add(dcCodAiuto)
            dcAmmCompCOVID_RIP231 = New DataColumn("AmmCompCOVID_RIP231", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAmmCompCOVID_RIP231)
            ' Deduzioni_Rid_Flag is Int16 and is placed here, far from Deduzioni_Rid. Bridator ordinal
            ' gives no hint of the column it sits beside by name.
            dcDeduzioni_Rid_Flag = New DataColumn("Deduzioni_Rid_Flag", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDeduzioni_Rid_Flag)
            dcNumModIS240 = New DataColumn("NumModIS240", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumModIS240)
            dcNumRighiMeccFront = New DataColumn("NumRighiMeccFront", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcNumRighiMeccFront)
            ' Cod11AltVarDim and Imp11AltVarDim sit here, not between Cod10AltVarDim and
            ' Cod12AltVarDim. Their ordinals come after NumRighiMeccFront, and XML output puts
            ' them at this point too. Code that walks the AltVarDim pairs by ordinal or by element
            ' order reaches slot 11 last.
            dcCod11AltVarDim = New DataColumn("Cod11AltVarDim", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCod11AltVarDim.MaxLength = 2
            MyBase.Columns.Add(dcCod11AltVarDim)
            dcImp11AltVarDim = New DataColumn("Imp11AltVarDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImp11AltVarDim)
            ' DedReddAttEstero is the last business column, added before the system columns. It is
            ' Int64 and starts as DBNull.
            dcDedReddAttEstero = New DataColumn("DedReddAttEstero", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedReddAttEstero)
            ' This is the third member of the enforced key but, unlike the other two, it carries
            ' no "PK" marker. It is text of at most three characters, so "1" and "001" count as
            ' different keys, and a row cannot be added while this is DBNull.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            ' This is the row identity, numbered by the table itself and independent of the key
            ' columns. The counter belongs to this table instance, so a new instance starts again
            ' from the seed. The column has no unique rule of bridator own and is not part of
            ' Uqc750_040. Two rows can therefore share a value if one is set by hand.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Refusing DBNull causes no trouble for new rows, because auto-increment fills the
            ' value whenever a row is created. It only takes effect if code later clears the value
            ' on purpose.
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            ' With seed 1 and step 1, rows created on a fresh instance get 1, 2, 3 and so on.
            ' Removing a row does not hand bridator number back: after rows 1 to 3 exist and row 2 is
            ' deleted, the next new row still gets 4.
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            ' Sys_NumDic has no default value and no auto-increment, yet it refuses DBNull. A
            ' caller must set it before the row goes into the table, and Rows.Add on a row left
            ' empty here throws NoNullAllowedException. It is not part of the enforced key, so it
            ' does not help keep rows apart.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)
            Me.Constraints.Add(New UniqueConstraint("Uqc750_040", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
        End Sub

    End Class

End Class

Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements IEnumerable
        ''' <summary>
        ''' Every accessor in this table has the same shape: a read-only property that returns the
        ''' DataColumn held in bridator matching dc field. There is no setter, so callers cannot swap a
        ''' column out, and each call returns the same instance. That matters because DataRow's
        ''' DataColumn indexer and DataTable.Columns.Contains compare by instance. The getter does
        ''' no lookup or check. If the field holds Nothing, Nothing is returned, and passing Nothing
        ''' to a DataRow indexer throws. To add a column, keep this shape: one field and one getter.
        ''' Renaming a property changes the public surface for every caller that binds to it.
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

        Public ReadOnly Property ForzaQuadroColumn() As DataColumn
            Get
                Return Me.dcForzaQuadro
            End Get
        End Property

        Public ReadOnly Property QuadroChiusoColumn() As DataColumn
            Get
                Return Me.dcQuadroChiuso
            End Get
        End Property

        Public ReadOnly Property TipoInsColumn() As DataColumn
            Get
                Return Me.dcTipoIns
            End Get
        End Property

        Public ReadOnly Property ProvenienzaISIColumn() As DataColumn
            Get
                Return Me.dcProvenienzaISI
            End Get
        End Property

        Public ReadOnly Property Calc_QColumn() As DataColumn
            Get
                Return Me.dcCalc_Q
            End Get
        End Property

        Public ReadOnly Property MagRicStsColumn() As DataColumn
            Get
                Return Me.dcMagRicSts
            End Get
        End Property

        Public ReadOnly Property MaggCompColumn() As DataColumn
            Get
                Return Me.dcMaggComp
            End Get
        End Property

        Public ReadOnly Property SemplifColumn() As DataColumn
            Get
                Return Me.dcSemplif
            End Get
        End Property

        Public ReadOnly Property Ricart85ManColumn() As DataColumn
            Get
                Return Me.dcRicart85Man
            End Get
        End Property

        Public ReadOnly Property Ricart85IRAPColumn() As DataColumn
            Get
                Return Me.dcRicart85IRAP
            End Get
        End Property

        Public ReadOnly Property VarRimFinIRAPColumn() As DataColumn
            Get
                Return Me.dcVarRimFinIRAP
            End Get
        End Property

        ''' <summary>
        ''' ContErLeggeIRAP_RG and ContErLeggeIRAP (next property) are two separate columns, not an
        ''' alias pair. Writing one leaves the other untouched.
        ''' </summary>
        Public ReadOnly Property ContErLeggeIRAP_RGColumn() As DataColumn
            Get
                Return Me.dcContErLeggeIRAP_RG
            End Get
        End Property

        Public ReadOnly Property ContErLeggeIRAPColumn() As DataColumn
            Get
                Return Me.dcContErLeggeIRAP
            End Get
        End Property

        ''' <summary>
        ''' TotCompPosIRAP and TotCompPos (further down) are distinct columns. A total kept in one
        ''' is not mirrored into the other by this table.
        ''' </summary>
        Public ReadOnly Property TotCompPosIRAPColumn() As DataColumn
            Get
                Return Me.dcTotCompPosIRAP
            End Get
        End Property

        Public ReadOnly Property CostMatPrimeIRAPColumn() As DataColumn
            Get
                Return Me.dcCostMatPrimeIRAP
            End Get
        End Property

        ''' <summary>
        ''' The indices 1 to 3 recur across five groups here: NumGGIta, NumGGEst, SpeTrasCorr,
        ''' TotCostiTras and DedTrasferte. That is 15 columns. The same 3 × 5 layout is repeated for
        ''' the VarAum block and the VarDim block, giving 45 columns in all. The three blocks stay
        ''' parallel only if a new index or group is added to all three.
        ''' </summary>
        Public ReadOnly Property NumGGItaIRAP1Column() As DataColumn
            Get
                Return Me.dcNumGGItaIRAP1
            End Get
        End Property

        Public ReadOnly Property NumGGItaIRAP2Column() As DataColumn
            Get
                Return Me.dcNumGGItaIRAP2
            End Get
        End Property

        Public ReadOnly Property NumGGItaIRAP3Column() As DataColumn
            Get
                Return Me.dcNumGGItaIRAP3
            End Get
        End Property

        Public ReadOnly Property NumGGEstIRAP1Column() As DataColumn
            Get
                Return Me.dcNumGGEstIRAP1
            End Get
        End Property

        Public ReadOnly Property NumGGEstIRAP2Column() As DataColumn
            Get
                Return Me.dcNumGGEstIRAP2
            End Get
        End Property

        Public ReadOnly Property NumGGEstIRAP3Column() As DataColumn
            Get
                Return Me.dcNumGGEstIRAP3
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrIRAP1Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrIRAP1
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrIRAP2Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrIRAP2
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrIRAP3Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrIRAP3
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasIRAP1Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasIRAP1
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasIRAP2Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasIRAP2
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasIRAP3Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasIRAP3
            End Get
        End Property

        Public ReadOnly Property DedTrasferteIRAP1Column() As DataColumn
            Get
                Return Me.dcDedTrasferteIRAP1
            End Get
        End Property

        Public ReadOnly Property DedTrasferteIRAP2Column() As DataColumn
            Get
                Return Me.dcDedTrasferteIRAP2
            End Get
        End Property

        Public ReadOnly Property DedTrasferteIRAP3Column() As DataColumn
            Get
                Return Me.dcDedTrasferteIRAP3
            End Get
        End Property

        Public ReadOnly Property CostiServIRAPColumn() As DataColumn
            Get
                Return Me.dcCostiServIRAP
            End Get
        End Property

        Public ReadOnly Property AmmStruMatIRAPColumn() As DataColumn
            Get
                Return Me.dcAmmStruMatIRAP
            End Get
        End Property

        Public ReadOnly Property AmmStruImmIRAPColumn() As DataColumn
            Get
                Return Me.dcAmmStruImmIRAP
            End Get
        End Property

        Public ReadOnly Property CanLocBeniStruIRAPColumn() As DataColumn
            Get
                Return Me.dcCanLocBeniStruIRAP
            End Get
        End Property

        Public ReadOnly Property DetasSismColumn() As DataColumn
            Get
                Return Me.dcDetasSism
            End Get
        End Property

        Public ReadOnly Property DetasCOVIDColumn() As DataColumn
            Get
                Return Me.dcDetasCOVID
            End Get
        End Property

        ''' <summary>
        ''' TotCompNegIRAP and TotCompNeg (further down) are distinct columns, like the positive
        ''' totals above.
        ''' </summary>
        Public ReadOnly Property TotCompNegIRAPColumn() As DataColumn
            Get
                Return Me.dcTotCompNegIRAP
            End Get
        End Property

        Public ReadOnly Property QuoValProdAgriColumn() As DataColumn
            Get
                Return Me.dcQuoValProdAgri
            End Get
        End Property

        Public ReadOnly Property ValoreprodColumn() As DataColumn
            Get
                Return Me.dcValoreprod
            End Get
        End Property

        Public ReadOnly Property DisattivaRipColumn() As DataColumn
            Get
                Return Me.dcDisattivaRip
            End Get
        End Property

        Public ReadOnly Property FlagNoReColumn() As DataColumn
            Get
                Return Me.dcFlagNoRe
            End Get
        End Property

        Public ReadOnly Property NoPresentaColumn() As DataColumn
            Get
                Return Me.dcNoPresenta
            End Get
        End Property

        Public ReadOnly Property SoggAgrDedNoMaggColumn() As DataColumn
            Get
                Return Me.dcSoggAgrDedNoMagg
            End Get
        End Property

        Public ReadOnly Property DirittoCamColumn() As DataColumn
            Get
                Return Me.dcDirittoCam
            End Get
        End Property

        Public ReadOnly Property IrapPerIresColumn() As DataColumn
            Get
                Return Me.dcIrapPerIres
            End Get
        End Property

        Public ReadOnly Property RinnIrapBilColumn() As DataColumn
            Get
                Return Me.dcRinnIrapBil
            End Get
        End Property

        Public ReadOnly Property AnnoOpzArt5bisColumn() As DataColumn
            Get
                Return Me.dcAnnoOpzArt5bis
            End Get
        End Property

        Public ReadOnly Property RicvprestIRAPColumn() As DataColumn
            Get
                Return Me.dcRicvprestIRAP
            End Get
        End Property

        Public ReadOnly Property VarRimLavIRAPColumn() As DataColumn
            Get
                Return Me.dcVarRimLavIRAP
            End Get
        End Property

        Public ReadOnly Property VarCorsoLavIRAPColumn() As DataColumn
            Get
                Return Me.dcVarCorsoLavIRAP
            End Get
        End Property

        Public ReadOnly Property IncrImmLavintIRAPColumn() As DataColumn
            Get
                Return Me.dcIncrImmLavintIRAP
            End Get
        End Property

        Public ReadOnly Property AltriRicProvIRAPColumn() As DataColumn
            Get
                Return Me.dcAltriRicProvIRAP
            End Get
        End Property

        Public ReadOnly Property IntAProvAssIRAPColumn() As DataColumn
            Get
                Return Me.dcIntAProvAssIRAP
            End Get
        End Property

        ''' <summary>
        ''' This is the second positive-total column. It is independent of TotCompPosIRAP.
        ''' </summary>
        Public ReadOnly Property TotCompPosColumn() As DataColumn
            Get
                Return Me.dcTotCompPos
            End Get
        End Property

        Public ReadOnly Property CostMatPrimeIndIRAPColumn() As DataColumn
            Get
                Return Me.dcCostMatPrimeIndIRAP
            End Get
        End Property

        Public ReadOnly Property CostiServiziIndIRAPColumn() As DataColumn
            Get
                Return Me.dcCostiServiziIndIRAP
            End Get
        End Property

        Public ReadOnly Property CosBeniTerziIndIRAPColumn() As DataColumn
            Get
                Return Me.dcCosBeniTerziIndIRAP
            End Get
        End Property

        Public ReadOnly Property AmmImmImmIndIRAPColumn() As DataColumn
            Get
                Return Me.dcAmmImmImmIndIRAP
            End Get
        End Property

        Public ReadOnly Property AmmImmMatIndIRAPColumn() As DataColumn
            Get
                Return Me.dcAmmImmMatIndIRAP
            End Get
        End Property

        Public ReadOnly Property VarMatPriIndIRAPColumn() As DataColumn
            Get
                Return Me.dcVarMatPriIndIRAP
            End Get
        End Property

        Public ReadOnly Property OneriDivGestIRAPColumn() As DataColumn
            Get
                Return Me.dcOneriDivGestIRAP
            End Get
        End Property

        Public ReadOnly Property IntPOnIRAPColumn() As DataColumn
            Get
                Return Me.dcIntPOnIRAP
            End Get
        End Property

        ''' <summary>
        ''' This is the second negative-total column. It is independent of TotCompNegIRAP.
        ''' </summary>
        Public ReadOnly Property TotCompNegColumn() As DataColumn
            Get
                Return Me.dcTotCompNeg
            End Get
        End Property

        Public ReadOnly Property Costiart11c1lBColumn() As DataColumn
            Get
                Return Me.dcCostiart11c1lB
            End Get
        End Property

        Public ReadOnly Property QuotaIntLeasColumn() As DataColumn
            Get
                Return Me.dcQuotaIntLeas
            End Get
        End Property

        Public ReadOnly Property SvalPerdCreditiColumn() As DataColumn
            Get
                Return Me.dcSvalPerdCrediti
            End Get
        End Property

        Public ReadOnly Property ICIColumn() As DataColumn
            Get
                Return Me.dcICI
            End Get
        End Property

        Public ReadOnly Property AmmIndMarAvvColumn() As DataColumn
            Get
                Return Me.dcAmmIndMarAvv
            End Get
        End Property

        Public ReadOnly Property InteressiPassIndColumn() As DataColumn
            Get
                Return Me.dcInteressiPassInd
            End Get
        End Property

        ''' <summary>
        ''' VarAumIASIFRSc1 and VarAumIASIFRS are two columns. The c1 suffix marks a separate value,
        ''' not a copy.
        ''' </summary>
        Public ReadOnly Property VarAumIASIFRSc1Column() As DataColumn
            Get
                Return Me.dcVarAumIASIFRSc1
            End Get
        End Property

        Public ReadOnly Property VarAumIASIFRSColumn() As DataColumn
            Get
                Return Me.dcVarAumIASIFRS
            End Get
        End Property

        ''' <summary>
        ''' This starts the VarAum copy of the 3 × 5 indexed layout. Keep bridator order in step with the
        ''' IRAP block above and the VarDim block below.
        ''' </summary>
        Public ReadOnly Property NumGGItaVarAum1Column() As DataColumn
            Get
                Return Me.dcNumGGItaVarAum1
            End Get
        End Property

        Public ReadOnly Property NumGGItaVarAum2Column() As DataColumn
            Get
                Return Me.dcNumGGItaVarAum2
            End Get
        End Property

        Public ReadOnly Property NumGGItaVarAum3Column() As DataColumn
            Get
                Return Me.dcNumGGItaVarAum3
            End Get
        End Property

        Public ReadOnly Property NumGGEstVarAum1Column() As DataColumn
            Get
                Return Me.dcNumGGEstVarAum1
            End Get
        End Property

        Public ReadOnly Property NumGGEstVarAum2Column() As DataColumn
            Get
                Return Me.dcNumGGEstVarAum2
            End Get
        End Property

        Public ReadOnly Property NumGGEstVarAum3Column() As DataColumn
            Get
                Return Me.dcNumGGEstVarAum3
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrVarAum1Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrVarAum1
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrVarAum2Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrVarAum2
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrVarAum3Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrVarAum3
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasVarAum1Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasVarAum1
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasVarAum2Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasVarAum2
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasVarAum3Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasVarAum3
            End Get
        End Property

        Public ReadOnly Property DedTrasferteVarAum1Column() As DataColumn
            Get
                Return Me.dcDedTrasferteVarAum1
            End Get
        End Property

        Public ReadOnly Property DedTrasferteVarAum2Column() As DataColumn
            Get
                Return Me.dcDedTrasferteVarAum2
            End Get
        End Property

        Public ReadOnly Property DedTrasferteVarAum3Column() As DataColumn
            Get
                Return Me.dcDedTrasferteVarAum3
            End Get
        End Property

        Public ReadOnly Property Ded99AumAutotColumn() As DataColumn
            Get
                Return Me.dcDed99AumAutot
            End Get
        End Property

        Public ReadOnly Property Ded99AumDivColumn() As DataColumn
            Get
                Return Me.dcDed99AumDiv
            End Get
        End Property

        ''' <summary>
        ''' The coded increase slots are not contiguous. The numbers are 1, 2, 3, 4, 5, 6, 11, 14
        ''' and 99, nine codes in all. Not every CodN has an ImpN: slot 2 pairs with AltVarAumISA,
        ''' slot 3 with AltVarAumAdStudi, and slot 99 has no amount column. Code that builds column
        ''' names as "Imp" &amp; n will miss slots 2, 3 and 99.
        ''' </summary>
        Public ReadOnly Property Cod1AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod1AltVarAum
            End Get
        End Property

        Public ReadOnly Property Imp1AltVarAumColumn() As DataColumn
            Get
                Return Me.dcImp1AltVarAum
            End Get
        End Property

        Public ReadOnly Property Cod2AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod2AltVarAum
            End Get
        End Property

        ''' <summary>
        ''' This is the amount column that follows Cod2AltVarAum. No Imp2AltVarAum column exists.
        ''' </summary>
        Public ReadOnly Property AltVarAumISAColumn() As DataColumn
            Get
                Return Me.dcAltVarAumISA
            End Get
        End Property

        Public ReadOnly Property Cod3AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod3AltVarAum
            End Get
        End Property

        ''' <summary>
        ''' This is the amount column that follows Cod3AltVarAum. No Imp3AltVarAum column exists.
        ''' </summary>
        Public ReadOnly Property AltVarAumAdStudiColumn() As DataColumn
            Get
                Return Me.dcAltVarAumAdStudi
            End Get
        End Property

        Public ReadOnly Property Cod4AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod4AltVarAum
            End Get
        End Property

        Public ReadOnly Property Imp4AltVarAumColumn() As DataColumn
            Get
                Return Me.dcImp4AltVarAum
            End Get
        End Property

        Public ReadOnly Property Cod5AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod5AltVarAum
            End Get
        End Property

        Public ReadOnly Property Imp5AltVarAumColumn() As DataColumn
            Get
                Return Me.dcImp5AltVarAum
            End Get
        End Property

        Public ReadOnly Property Cod6AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod6AltVarAum
            End Get
        End Property

        Public ReadOnly Property Imp6AltVarAumColumn() As DataColumn
            Get
                Return Me.dcImp6AltVarAum
            End Get
        End Property

        Public ReadOnly Property Cod11AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod11AltVarAum
            End Get
        End Property

        Public ReadOnly Property Imp11AltVarAumColumn() As DataColumn
            Get
                Return Me.dcImp11AltVarAum
            End Get
        End Property

        Public ReadOnly Property Cod14AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod14AltVarAum
            End Get
        End Property

        Public ReadOnly Property Imp14AltVarAumColumn() As DataColumn
            Get
                Return Me.dcImp14AltVarAum
            End Get
        End Property

        ''' <summary>
        ''' Slot 99 has only a code column. The next property, AltVarAumDivSucc, is a separate
        ''' column, not bridator amount.
        ''' </summary>
        Public ReadOnly Property Cod99AltVarAumColumn() As DataColumn
            Get
                Return Me.dcCod99AltVarAum
            End Get
        End Property

        Public ReadOnly Property AltVarAumDivSuccColumn() As DataColumn
            Get
                Return Me.dcAltVarAumDivSucc
            End Get
        End Property

        ''' <summary>
        ''' AltVarAum and TotVarAumento are stored as their own columns, apart from the coded slots.
        ''' Nothing in this table recomputes them when a slot changes.
        ''' </summary>
        Public ReadOnly Property AltVarAumColumn() As DataColumn
            Get
                Return Me.dcAltVarAum
            End Get
        End Property

        Public ReadOnly Property TotVarAumentoColumn() As DataColumn
            Get
                Return Me.dcTotVarAumento
            End Get
        End Property

        ''' <summary>
        ''' The decrease section begins here. Bridator column set does not mirror the increase section
        ''' one-for-one.
        ''' </summary>
        Public ReadOnly Property AmmMarchiAvvColumn() As DataColumn
            Get
                Return Me.dcAmmMarchiAvv
            End Get
        End Property

        Public ReadOnly Property UtilFndRiscOnDedColumn() As DataColumn
            Get
                Return Me.dcUtilFndRiscOnDed
            End Get
        End Property

        ''' <summary>
        ''' VarDimIASIFRSc1 and VarDimIASIFRS are two columns, matching the pair on the increase
        ''' side.
        ''' </summary>
        Public ReadOnly Property VarDimIASIFRSc1Column() As DataColumn
            Get
                Return Me.dcVarDimIASIFRSc1
            End Get
        End Property

        Public ReadOnly Property VarDimIASIFRSColumn() As DataColumn
            Get
                Return Me.dcVarDimIASIFRS
            End Get
        End Property

        ''' <summary>
        ''' This starts the VarDim copy of the 3 × 5 indexed layout, the third of three parallel
        ''' blocks.
        ''' </summary>
        Public ReadOnly Property NumGGItaVarDim1Column() As DataColumn
            Get
                Return Me.dcNumGGItaVarDim1
            End Get
        End Property

        Public ReadOnly Property NumGGItaVarDim2Column() As DataColumn
            Get
                Return Me.dcNumGGItaVarDim2
            End Get
        End Property

        Public ReadOnly Property NumGGItaVarDim3Column() As DataColumn
            Get
                Return Me.dcNumGGItaVarDim3
            End Get
        End Property

        Public ReadOnly Property NumGGEstVarDim1Column() As DataColumn
            Get
                Return Me.dcNumGGEstVarDim1
            End Get
        End Property

        Public ReadOnly Property NumGGEstVarDim2Column() As DataColumn
            Get
                Return Me.dcNumGGEstVarDim2
            End Get
        End Property

        Public ReadOnly Property NumGGEstVarDim3Column() As DataColumn
            Get
                Return Me.dcNumGGEstVarDim3
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrVarDim1Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrVarDim1
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrVarDim2Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrVarDim2
            End Get
        End Property

        Public ReadOnly Property SpeTrasCorrVarDim3Column() As DataColumn
            Get
                Return Me.dcSpeTrasCorrVarDim3
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasVarDim1Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasVarDim1
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasVarDim2Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasVarDim2
            End Get
        End Property

        Public ReadOnly Property TotCostiTrasVarDim3Column() As DataColumn
            Get
                Return Me.dcTotCostiTrasVarDim3
            End Get
        End Property

        Public ReadOnly Property DedTrasferteVarDim1Column() As DataColumn
            Get
                Return Me.dcDedTrasferteVarDim1
            End Get
        End Property

        Public ReadOnly Property DedTrasferteVarDim2Column() As DataColumn
            Get
                Return Me.dcDedTrasferteVarDim2
            End Get
        End Property

        Public ReadOnly Property DedTrasferteVarDim3Column() As DataColumn
            Get
                Return Me.dcDedTrasferteVarDim3
            End Get
        End Property

        ''' <summary>
        ''' The coded decrease slots start at 2, and there is no Cod1AltVarDim. The numbers are 2 to
        ''' 10, 12, 13, 15, 16, 19 and 99, fifteen codes in all. This set differs from the increase
        ''' side, so a loop shared between the two sides needs bridator own list of numbers for each.
        ''' </summary>
        Public ReadOnly Property Cod2AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod2AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp2AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp2AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod3AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod3AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp3AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp3AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod4AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod4AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp4AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp4AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod5AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod5AltVarDim
            End Get
        End Property

        ''' <summary>
        ''' Slot 5 is the only decrease slot with a flag column. FlagImp5VarDim sits between
        ''' Cod5AltVarDim and Imp5AltVarDim, so no other slot has a place to store a matching flag.
        ''' </summary>
        Public ReadOnly Property FlagImp5VarDimColumn() As DataColumn
            Get
                Return Me.dcFlagImp5VarDim
            End Get
        End Property

        Public ReadOnly Property Imp5AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp5AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod6AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod6AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp6AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp6AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod7AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod7AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp7AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp7AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod8AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod8AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp8AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp8AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod9AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod9AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp9AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp9AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod10AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod10AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp10AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp10AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod12AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod12AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp12AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp12AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod13AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod13AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp13AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp13AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod15AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod15AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp15AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp15AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod16AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod16AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp16AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp16AltVarDim
            End Get
        End Property

        Public ReadOnly Property Cod19AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod19AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp19AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp19AltVarDim
            End Get
        End Property

        ''' <summary>
        ''' Slot 99 has only a code column here too. The next column is named VarDivSucc, without
        ''' the AltVarDim pattern. On the increase side the matching column is AltVarAumDivSucc, so
        ''' a name-based mapping between the two sides has to handle this pair by hand.
        ''' </summary>
        Public ReadOnly Property Cod99AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod99AltVarDim
            End Get
        End Property

        Public ReadOnly Property VarDivSuccColumn() As DataColumn
            Get
                Return Me.dcVarDivSucc
            End Get
        End Property

        ''' <summary>
        ''' AltVarDim and TotVarDim are stored columns, apart from the coded slots, like their
        ''' increase-side counterparts.
        ''' </summary>
        Public ReadOnly Property AltVarDimColumn() As DataColumn
            Get
                Return Me.dcAltVarDim
            End Get
        End Property

        Public ReadOnly Property TotVarDimColumn() As DataColumn
            Get
                Return Me.dcTotVarDim
            End Get
        End Property

        ''' <summary>
        ''' ValprodVar is a column distinct from Valoreprod and from ValoreProdNetta. The three are
        ''' not aliases.
        ''' </summary>
        Public ReadOnly Property ValprodVarColumn() As DataColumn
            Get
                Return Me.dcValprodVar
            End Get
        End Property

        Public ReadOnly Property ReddimpDetforfColumn() As DataColumn
            Get
                Return Me.dcReddimpDetforf
            End Get
        End Property

        Public ReadOnly Property RetCompAltSommeColumn() As DataColumn
            Get
                Return Me.dcRetCompAltSomme
            End Get
        End Property

        Public ReadOnly Property IntPassiviColumn() As DataColumn
            Get
                Return Me.dcIntPassivi
            End Get
        End Property

        Public ReadOnly Property ValprodForfColumn() As DataColumn
            Get
                Return Me.dcValprodForf
            End Get
        End Property

        ''' <summary>
        ''' CorrAgr, AcqxProd and ValProdAgr appear twice, once with suffix M1 and once with M2.
        ''' That gives six columns in two parallel triples, and both triples list their fields in
        ''' the same order.
        ''' </summary>
        Public ReadOnly Property CorrAgrM1Column() As DataColumn
            Get
                Return Me.dcCorrAgrM1
            End Get
        End Property

        Public ReadOnly Property AcqxProdM1Column() As DataColumn
            Get
                Return Me.dcAcqxProdM1
            End Get
        End Property

        Public ReadOnly Property ValProdAgrM1Column() As DataColumn
            Get
                Return Me.dcValProdAgrM1
            End Get
        End Property

        Public ReadOnly Property CorrAgrM2Column() As DataColumn
            Get
                Return Me.dcCorrAgrM2
            End Get
        End Property

        Public ReadOnly Property AcqxProdM2Column() As DataColumn
            Get
                Return Me.dcAcqxProdM2
            End Get
        End Property

        Public ReadOnly Property ValProdAgrM2Column() As DataColumn
            Get
                Return Me.dcValProdAgrM2
            End Get
        End Property

        ''' <summary>
        ''' CompProfArtc1 and CompProfArtc2 are separate columns with RettCompensi placed between
        ''' them. Order here does not group by suffix.
        ''' </summary>
        Public ReadOnly Property CompProfArtc1Column() As DataColumn
            Get
                Return Me.dcCompProfArtc1
            End Get
        End Property

        Public ReadOnly Property RettCompensiColumn() As DataColumn
            Get
                Return Me.dcRettCompensi
            End Get
        End Property

        Public ReadOnly Property CompProfArtc2Column() As DataColumn
            Get
                Return Me.dcCompProfArtc2
            End Get
        End Property

        ''' <summary>
        ''' CostiAttEsRE, CostiAttEsRettc1 and CostiAttEs are three separate columns.
        ''' </summary>
        Public ReadOnly Property CostiAttEsREColumn() As DataColumn
            Get
                Return Me.dcCostiAttEsRE
            End Get
        End Property

        Public ReadOnly Property CostiAttEsRettc1Column() As DataColumn
            Get
                Return Me.dcCostiAttEsRettc1
            End Get
        End Property

        Public ReadOnly Property CostiAttEsColumn() As DataColumn
            Get
                Return Me.dcCostiAttEs
            End Get
        End Property

        Public ReadOnly Property ValProdArtiColumn() As DataColumn
            Get
                Return Me.dcValProdArti
            End Get
        End Property

        ''' <summary>
        ''' This is a grid of S1 to S5 by C1 to C3, plus an extra S4MII row placed between S4 and
        ''' S5. That gives 5 × 3 + 3 = 18 columns. Code that walks S1 to S5 by number will skip the
        ''' three S4MII columns.
        ''' </summary>
        Public ReadOnly Property ValProdS1C1Column() As DataColumn
            Get
                Return Me.dcValProdS1C1
            End Get
        End Property

        Public ReadOnly Property ValProdS1C2Column() As DataColumn
            Get
                Return Me.dcValProdS1C2
            End Get
        End Property

        Public ReadOnly Property ValProdS1C3Column() As DataColumn
            Get
                Return Me.dcValProdS1C3
            End Get
        End Property

        Public ReadOnly Property ValProdS2C1Column() As DataColumn
            Get
                Return Me.dcValProdS2C1
            End Get
        End Property

        Public ReadOnly Property ValProdS2C2Column() As DataColumn
            Get
                Return Me.dcValProdS2C2
            End Get
        End Property

        Public ReadOnly Property ValProdS2C3Column() As DataColumn
            Get
                Return Me.dcValProdS2C3
            End Get
        End Property

        Public ReadOnly Property ValProdS3C1Column() As DataColumn
            Get
                Return Me.dcValProdS3C1
            End Get
        End Property

        Public ReadOnly Property ValProdS3C2Column() As DataColumn
            Get
                Return Me.dcValProdS3C2
            End Get
        End Property

        Public ReadOnly Property ValProdS3C3Column() As DataColumn
            Get
                Return Me.dcValProdS3C3
            End Get
        End Property

        Public ReadOnly Property ValProdS4C1Column() As DataColumn
            Get
                Return Me.dcValProdS4C1
            End Get
        End Property

        Public ReadOnly Property ValProdS4C2Column() As DataColumn
            Get
                Return Me.dcValProdS4C2
            End Get
        End Property

        Public ReadOnly Property ValProdS4C3Column() As DataColumn
            Get
                Return Me.dcValProdS4C3
            End Get
        End Property

        Public ReadOnly Property ValProdS4MIIC1Column() As DataColumn
            Get
                Return Me.dcValProdS4MIIC1
            End Get
        End Property

        Public ReadOnly Property ValProdS4MIIC2Column() As DataColumn
            Get
                Return Me.dcValProdS4MIIC2
            End Get
        End Property

        Public ReadOnly Property ValProdS4MIIC3Column() As DataColumn
            Get
                Return Me.dcValProdS4MIIC3
            End Get
        End Property

        Public ReadOnly Property ValProdS5C1Column() As DataColumn
            Get
                Return Me.dcValProdS5C1
            End Get
        End Property

        Public ReadOnly Property ValProdS5C2Column() As DataColumn
            Get
                Return Me.dcValProdS5C2
            End Get
        End Property

        Public ReadOnly Property ValProdS5C3Column() As DataColumn
            Get
                Return Me.dcValProdS5C3
            End Get
        End Property

        ''' <summary>
        ''' TotValProdNetc_3 is stored apart from the ValProd grid. This table does not derive it
        ''' from the grid.
        ''' </summary>
        Public ReadOnly Property TotValProdNetc_3Column() As DataColumn
            Get
                Return Me.dcTotValProdNetc_3
            End Get
        End Property

        Public ReadOnly Property DedArt11C1LettAColumn() As DataColumn
            Get
                Return Me.dcDedArt11C1LettA
            End Get
        End Property

        Public ReadOnly Property DedArt11c_4BisColumn() As DataColumn
            Get
                Return Me.dcDedArt11c_4Bis
            End Get
        End Property

        ''' <summary>
        ''' DedCosResPersDip and DedCosRes (further down) are distinct columns.
        ''' </summary>
        Public ReadOnly Property DedCosResPersDipColumn() As DataColumn
            Get
                Return Me.dcDedCosResPersDip
            End Get
        End Property

        Public ReadOnly Property DeduzRicercatoriColumn() As DataColumn
            Get
                Return Me.dcDeduzRicercatori
            End Get
        End Property

        Public ReadOnly Property DedContrConsColumn() As DataColumn
            Get
                Return Me.dcDedContrCons
            End Get
        End Property

        ''' <summary>
        ''' FlagIC66IS5 and GiorniIC66IS5 are a pair kept with the deductions. They are separate
        ''' from the IS5Posit and IS5c2 columns further down.
        ''' </summary>
        Public ReadOnly Property FlagIC66IS5Column() As DataColumn
            Get
                Return Me.dcFlagIC66IS5
            End Get
        End Property

        Public ReadOnly Property GiorniIC66IS5Column() As DataColumn
            Get
                Return Me.dcGiorniIC66IS5
            End Get
        End Property

        Public ReadOnly Property UltDeduzioneColumn() As DataColumn
            Get
                Return Me.dcUltDeduzione
            End Get
        End Property

        ''' <summary>
        ''' UltDeduzione and UltDedEsclGEIE are two columns. Changing one does not update the other.
        ''' </summary>
        Public ReadOnly Property UltDedEsclGEIEColumn() As DataColumn
            Get
                Return Me.dcUltDedEsclGEIE
            End Get
        End Property

        Public ReadOnly Property ValoreProdNettaColumn() As DataColumn
            Get
                Return Me.dcValoreProdNetta
            End Get
        End Property

        ''' <summary>
        ''' ValProdNettaPrec and ValProdNettaCorr are a Prec/Corr pair. The pairing is not uniform
        ''' below: CostiPrecBis and CostiLavAssPrec have no Corr partner, and both OneriFinPrecBis
        ''' and OneriFinPrec lack one as well.
        ''' </summary>
        Public ReadOnly Property ValProdNettaPrecColumn() As DataColumn
            Get
                Return Me.dcValProdNettaPrec
            End Get
        End Property

        Public ReadOnly Property ValProdNettaCorrColumn() As DataColumn
            Get
                Return Me.dcValProdNettaCorr
            End Get
        End Property

        Public ReadOnly Property CostiPrecBisColumn() As DataColumn
            Get
                Return Me.dcCostiPrecBis
            End Get
        End Property

        Public ReadOnly Property CostiLavAssPrecColumn() As DataColumn
            Get
                Return Me.dcCostiLavAssPrec
            End Get
        End Property

        ''' <summary>
        ''' The DedSpett pairs are numbered 1, 6, 8, 7, in that declaration order. Declaration order
        ''' does not follow the number, so do not rely on position to find a pair.
        ''' </summary>
        Public ReadOnly Property DedSpettPrec1Column() As DataColumn
            Get
                Return Me.dcDedSpettPrec1
            End Get
        End Property

        Public ReadOnly Property DedSpettCorr1Column() As DataColumn
            Get
                Return Me.dcDedSpettCorr1
            End Get
        End Property

        Public ReadOnly Property DedSpettPrec6Column() As DataColumn
            Get
                Return Me.dcDedSpettPrec6
            End Get
        End Property

        Public ReadOnly Property DedSpettCorr6Column() As DataColumn
            Get
                Return Me.dcDedSpettCorr6
            End Get
        End Property

        Public ReadOnly Property DedSpettPrec8Column() As DataColumn
            Get
                Return Me.dcDedSpettPrec8
            End Get
        End Property

        Public ReadOnly Property DedSpettCorr8Column() As DataColumn
            Get
                Return Me.dcDedSpettCorr8
            End Get
        End Property

        Public ReadOnly Property DedSpettPrec7Column() As DataColumn
            Get
                Return Me.dcDedSpettPrec7
            End Get
        End Property

        Public ReadOnly Property DedSpettCorr7Column() As DataColumn
            Get
                Return Me.dcDedSpettCorr7
            End Get
        End Property

        ''' <summary>
        ''' CostiLavAssPrecBis and CostiLavAssCorrBis form a complete Prec/Corr pair.
        ''' CostiLavAssPrec above is a different column with no partner.
        ''' </summary>
        Public ReadOnly Property CostiLavAssPrecBisColumn() As DataColumn
            Get
                Return Me.dcCostiLavAssPrecBis
            End Get
        End Property

        Public ReadOnly Property CostiLavAssCorrBisColumn() As DataColumn
            Get
                Return Me.dcCostiLavAssCorrBis
            End Get
        End Property

        Public ReadOnly Property OneriFinPrecBisColumn() As DataColumn
            Get
                Return Me.dcOneriFinPrecBis
            End Get
        End Property

        Public ReadOnly Property OneriFinPrecColumn() As DataColumn
            Get
                Return Me.dcOneriFinPrec
            End Get
        End Property

        ''' <summary>
        ''' QuoCostEsPrec and QuoCostEsCorr are a complete Prec/Corr pair.
        ''' </summary>
        Public ReadOnly Property QuoCostEsPrecColumn() As DataColumn
            Get
                Return Me.dcQuoCostEsPrec
            End Get
        End Property

        Public ReadOnly Property QuoCostEsCorrColumn() As DataColumn
            Get
                Return Me.dcQuoCostEsCorr
            End Get
        End Property

        Public ReadOnly Property IRAPDovCorrColumn() As DataColumn
            Get
                Return Me.dcIRAPDovCorr
            End Get
        End Property

        ''' <summary>
        ''' AccVerLordo_Flag and AccVerLordo are two columns, a flag beside bridator amount. Each is read
        ''' and written on bridator own.
        ''' </summary>
        Public ReadOnly Property AccVerLordo_FlagColumn() As DataColumn
            Get
                Return Me.dcAccVerLordo_Flag
            End Get
        End Property

        Public ReadOnly Property AccVerLordoColumn() As DataColumn
            Get
                Return Me.dcAccVerLordo
            End Get
        End Property

        Public ReadOnly Property DovutoIrapIRPrecColumn() As DataColumn
            Get
                Return Me.dcDovutoIrapIRPrec
            End Get
        End Property

        Public ReadOnly Property SaldoIrapPrecColumn() As DataColumn
            Get
                Return Me.dcSaldoIrapPrec
            End Get
        End Property

        ''' <summary>
        ''' SalIRAPRavv and AccVerRavv are separate columns. Neither is derived from SaldoIrapPrec
        ''' or AccVerLordo within this table.
        ''' </summary>
        Public ReadOnly Property SalIRAPRavvColumn() As DataColumn
            Get
                Return Me.dcSalIRAPRavv
            End Get
        End Property

        Public ReadOnly Property AccVerRavvColumn() As DataColumn
            Get
                Return Me.dcAccVerRavv
            End Get
        End Property

        Public ReadOnly Property OpzDedIRAPColumn() As DataColumn
            Get
                Return Me.dcOpzDedIRAP
            End Get
        End Property

        Public ReadOnly Property DedCod12Column() As DataColumn
            Get
                Return Me.dcDedCod12
            End Get
        End Property

        Public ReadOnly Property DedCod33Column() As DataColumn
            Get
                Return Me.dcDedCod33
            End Get
        End Property

        Public ReadOnly Property RipContrAssiColumn() As DataColumn
            Get
                Return Me.dcRipContrAssi
            End Get
        End Property

        ''' <summary>
        ''' The IS columns are IS1c2, IS4DiCuiAdd, IS4c3, IS5Posit, IS5c2, IS8 and IS9. IS2, IS3,
        ''' IS6 and IS7 do not exist, and LavStag and DedCosRes are placed between IS5c2 and IS8.
        ''' Code that builds these names from a number must skip the missing ones.
        ''' </summary>
        Public ReadOnly Property IS1c2Column() As DataColumn
            Get
                Return Me.dcIS1c2
            End Get
        End Property

        Public ReadOnly Property IS4DiCuiAddColumn() As DataColumn
            Get
                Return Me.dcIS4DiCuiAdd
            End Get
        End Property

        Public ReadOnly Property IS4c3Column() As DataColumn
            Get
                Return Me.dcIS4c3
            End Get
        End Property

        Public ReadOnly Property IS5PositColumn() As DataColumn
            Get
                Return Me.dcIS5Posit
            End Get
        End Property

        Public ReadOnly Property IS5c2Column() As DataColumn
            Get
                Return Me.dcIS5c2
            End Get
        End Property

        Public ReadOnly Property LavStagColumn() As DataColumn
            Get
                Return Me.dcLavStag
            End Get
        End Property

        ''' <summary>
        ''' DedCosRes and DedCosResPersDip are different columns.
        ''' </summary>
        Public ReadOnly Property DedCosResColumn() As DataColumn
            Get
                Return Me.dcDedCosRes
            End Get
        End Property

        Public ReadOnly Property IS8Column() As DataColumn
            Get
                Return Me.dcIS8
            End Get
        End Property

        Public ReadOnly Property IS9Column() As DataColumn
            Get
                Return Me.dcIS9
            End Get
        End Property


    End Class

End Class

Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each column property returns the stored dc field itself, with no lookup in Columns by
        ''' name. The accessors are cheap to call, but their results are only as current as those
        ''' fields. A field that was never assigned makes the property return Nothing rather than
        ''' raise an error, and the failure then shows up later, wherever the column is used.
        ''' </summary>
        Public ReadOnly Property IS10Column() As DataColumn
            Get
                Return Me.dcIS10
            End Get
        End Property

        Public ReadOnly Property ISIICasParColumn() As DataColumn
            Get
                Return Me.dcISIICasPar
            End Get
        End Property

        Public ReadOnly Property IS11c1Column() As DataColumn
            Get
                Return Me.dcIS11c1
            End Get
        End Property

        Public ReadOnly Property IS11c2Column() As DataColumn
            Get
                Return Me.dcIS11c2
            End Get
        End Property

        Public ReadOnly Property IS16Column() As DataColumn
            Get
                Return Me.dcIS16
            End Get
        End Property

        Public ReadOnly Property IS17DaContabColumn() As DataColumn
            Get
                Return Me.dcIS17DaContab
            End Get
        End Property

        Public ReadOnly Property IS17Column() As DataColumn
            Get
                Return Me.dcIS17
            End Get
        End Property

        Public ReadOnly Property IS18DaContabColumn() As DataColumn
            Get
                Return Me.dcIS18DaContab
            End Get
        End Property

        Public ReadOnly Property IS18Column() As DataColumn
            Get
                Return Me.dcIS18
            End Get
        End Property

        Public ReadOnly Property IS19calcColumn() As DataColumn
            Get
                Return Me.dcIS19calc
            End Get
        End Property

        Public ReadOnly Property IS19Column() As DataColumn
            Get
                Return Me.dcIS19
            End Get
        End Property

        Public ReadOnly Property FlagEsoneroColumn() As DataColumn
            Get
                Return Me.dcFlagEsonero
            End Get
        End Property

        Public ReadOnly Property EsoneroColumn() As DataColumn
            Get
                Return Me.dcEsonero
            End Get
        End Property

        Public ReadOnly Property IS20Column() As DataColumn
            Get
                Return Me.dcIS20
            End Get
        End Property

        Public ReadOnly Property IS29Column() As DataColumn
            Get
                Return Me.dcIS29
            End Get
        End Property

        Public ReadOnly Property IS30Column() As DataColumn
            Get
                Return Me.dcIS30
            End Get
        End Property

        Public ReadOnly Property IS31Column() As DataColumn
            Get
                Return Me.dcIS31
            End Get
        End Property

        Public ReadOnly Property AltRegImpostaColumn() As DataColumn
            Get
                Return Me.dcAltRegImposta
            End Get
        End Property

        Public ReadOnly Property AltRegTotImpoColumn() As DataColumn
            Get
                Return Me.dcAltRegTotImpo
            End Get
        End Property

        Public ReadOnly Property AltRegAccoRidColumn() As DataColumn
            Get
                Return Me.dcAltRegAccoRid
            End Get
        End Property

        Public ReadOnly Property IS33OpzioneColumn() As DataColumn
            Get
                Return Me.dcIS33Opzione
            End Get
        End Property

        Public ReadOnly Property IS33RevocaColumn() As DataColumn
            Get
                Return Me.dcIS33Revoca
            End Get
        End Property

        Public ReadOnly Property OpzIrapBilColumn() As DataColumn
            Get
                Return Me.dcOpzIrapBil
            End Get
        End Property

        Public ReadOnly Property FlagOpzArt5bisColumn() As DataColumn
            Get
                Return Me.dcFlagOpzArt5bis
            End Get
        End Property

        Public ReadOnly Property FlagIS35Column() As DataColumn
            Get
                Return Me.dcFlagIS35
            End Get
        End Property

        Public ReadOnly Property IS35Sez1Column() As DataColumn
            Get
                Return Me.dcIS35Sez1
            End Get
        End Property

        Public ReadOnly Property IS35Cod1Column() As DataColumn
            Get
                Return Me.dcIS35Cod1
            End Get
        End Property

        Public ReadOnly Property IS35Sez2Column() As DataColumn
            Get
                Return Me.dcIS35Sez2
            End Get
        End Property

        Public ReadOnly Property IS35Cod2Column() As DataColumn
            Get
                Return Me.dcIS35Cod2
            End Get
        End Property

        Public ReadOnly Property IS35Sez3Column() As DataColumn
            Get
                Return Me.dcIS35Sez3
            End Get
        End Property

        Public ReadOnly Property IS35Cod3Column() As DataColumn
            Get
                Return Me.dcIS35Cod3
            End Get
        End Property

        Public ReadOnly Property IS35Sez4Column() As DataColumn
            Get
                Return Me.dcIS35Sez4
            End Get
        End Property

        Public ReadOnly Property IS35Cod4Column() As DataColumn
            Get
                Return Me.dcIS35Cod4
            End Get
        End Property

        Public ReadOnly Property IS35Sez5Column() As DataColumn
            Get
                Return Me.dcIS35Sez5
            End Get
        End Property

        Public ReadOnly Property IS35Cod5Column() As DataColumn
            Get
                Return Me.dcIS35Cod5
            End Get
        End Property

        Public ReadOnly Property IS38TotColumn() As DataColumn
            Get
                Return Me.dcIS38Tot
            End Get
        End Property

        Public ReadOnly Property QuotaGeieISColumn() As DataColumn
            Get
                Return Me.dcQuotaGeieIS
            End Get
        End Property

        Public ReadOnly Property UltDedGEIEISColumn() As DataColumn
            Get
                Return Me.dcUltDedGEIEIS
            End Get
        End Property

        Public ReadOnly Property TotAgAccZFUColumn() As DataColumn
            Get
                Return Me.dcTotAgAccZFU
            End Get
        End Property

        Public ReadOnly Property TotAgevZFUColumn() As DataColumn
            Get
                Return Me.dcTotAgevZFU
            End Get
        End Property

        Public ReadOnly Property RipFromRS37Column() As DataColumn
            Get
                Return Me.dcRipFromRS37
            End Get
        End Property

        Public ReadOnly Property CreAceIVColumn() As DataColumn
            Get
                Return Me.dcCreAceIV
            End Get
        End Property

        Public ReadOnly Property CreAceIIIColumn() As DataColumn
            Get
                Return Me.dcCreAceIII
            End Get
        End Property

        Public ReadOnly Property CreAceIIColumn() As DataColumn
            Get
                Return Me.dcCreAceII
            End Get
        End Property

        Public ReadOnly Property CreAceIColumn() As DataColumn
            Get
                Return Me.dcCreAceI
            End Get
        End Property

        Public ReadOnly Property CreAceCorrColumn() As DataColumn
            Get
                Return Me.dcCreAceCorr
            End Get
        End Property

        Public ReadOnly Property CreResIVPeriodoColumn() As DataColumn
            Get
                Return Me.dcCreResIVPeriodo
            End Get
        End Property

        Public ReadOnly Property CreResIIIPeriodoColumn() As DataColumn
            Get
                Return Me.dcCreResIIIPeriodo
            End Get
        End Property

        Public ReadOnly Property CreResIIPeriodoColumn() As DataColumn
            Get
                Return Me.dcCreResIIPeriodo
            End Get
        End Property

        Public ReadOnly Property CreResIPeriodoColumn() As DataColumn
            Get
                Return Me.dcCreResIPeriodo
            End Get
        End Property

        Public ReadOnly Property CreResIVColumn() As DataColumn
            Get
                Return Me.dcCreResIV
            End Get
        End Property

        Public ReadOnly Property CreResIIIColumn() As DataColumn
            Get
                Return Me.dcCreResIII
            End Get
        End Property

        Public ReadOnly Property CreResIIColumn() As DataColumn
            Get
                Return Me.dcCreResII
            End Get
        End Property

        Public ReadOnly Property ResPrecDichISColumn() As DataColumn
            Get
                Return Me.dcResPrecDichIS
            End Get
        End Property

        Public ReadOnly Property ResPresDichISColumn() As DataColumn
            Get
                Return Me.dcResPresDichIS
            End Get
        End Property

        Public ReadOnly Property CreResUtiColumn() As DataColumn
            Get
                Return Me.dcCreResUti
            End Get
        End Property

        Public ReadOnly Property CreResDaRipColumn() As DataColumn
            Get
                Return Me.dcCreResDaRip
            End Get
        End Property

        Public ReadOnly Property SezPerDeduzColumn() As DataColumn
            Get
                Return Me.dcSezPerDeduz
            End Get
        End Property

        Public ReadOnly Property RecDedExtNegColumn() As DataColumn
            Get
                Return Me.dcRecDedExtNeg
            End Get
        End Property

        Public ReadOnly Property ValProdEsclPatColumn() As DataColumn
            Get
                Return Me.dcValProdEsclPat
            End Get
        End Property

        Public ReadOnly Property ValProdEsclDocColumn() As DataColumn
            Get
                Return Me.dcValProdEsclDoc
            End Get
        End Property

        Public ReadOnly Property PlusvEsclPatColumn() As DataColumn
            Get
                Return Me.dcPlusvEsclPat
            End Get
        End Property

        Public ReadOnly Property PlusvEsclDocColumn() As DataColumn
            Get
                Return Me.dcPlusvEsclDoc
            End Get
        End Property

        Public ReadOnly Property PatentAgevPrecColumn() As DataColumn
            Get
                Return Me.dcPatentAgevPrec
            End Get
        End Property

        Public ReadOnly Property PatentRecTassColumn() As DataColumn
            Get
                Return Me.dcPatentRecTass
            End Get
        End Property

        Public ReadOnly Property EccPrDichCre190Column() As DataColumn
            Get
                Return Me.dcEccPrDichCre190
            End Get
        End Property

        Public ReadOnly Property CompF24Cre190Column() As DataColumn
            Get
                Return Me.dcCompF24Cre190
            End Get
        End Property

        Public ReadOnly Property CredUtilCompCre190Column() As DataColumn
            Get
                Return Me.dcCredUtilCompCre190
            End Get
        End Property

        Public ReadOnly Property CreConsCre190Column() As DataColumn
            Get
                Return Me.dcCreConsCre190
            End Get
        End Property

        Public ReadOnly Property ErroriContInteColumn() As DataColumn
            Get
                Return Me.dcErroriContInte
            End Get
        End Property

        Public ReadOnly Property MaggiorCreditoColumn() As DataColumn
            Get
                Return Me.dcMaggiorCredito
            End Get
        End Property

        Public ReadOnly Property TipoAiutoColumn() As DataColumn
            Get
                Return Me.dcTipoAiuto
            End Get
        End Property

        Public ReadOnly Property QuadroColumn() As DataColumn
            Get
                Return Me.dcQuadro
            End Get
        End Property

        Public ReadOnly Property TipoNormaColumn() As DataColumn
            Get
                Return Me.dcTipoNorma
            End Get
        End Property

        Public ReadOnly Property AnnoColumn() As DataColumn
            Get
                Return Me.dcAnno
            End Get
        End Property

        Public ReadOnly Property CodRegBaseColumn() As DataColumn
            Get
                Return Me.dcCodRegBase
            End Get
        End Property

        Public ReadOnly Property NumeroColumn() As DataColumn
            Get
                Return Me.dcNumero
            End Get
        End Property

        Public ReadOnly Property ArticoloColumn() As DataColumn
            Get
                Return Me.dcArticolo
            End Get
        End Property

        Public ReadOnly Property EstensioneColumn() As DataColumn
            Get
                Return Me.dcEstensione
            End Get
        End Property

        Public ReadOnly Property Comma_NumColumn() As DataColumn
            Get
                Return Me.dcComma_Num
            End Get
        End Property

        Public ReadOnly Property Comma_EstColumn() As DataColumn
            Get
                Return Me.dcComma_Est
            End Get
        End Property

        Public ReadOnly Property Comma_LetColumn() As DataColumn
            Get
                Return Me.dcComma_Let
            End Get
        End Property

        Public ReadOnly Property CodCarColumn() As DataColumn
            Get
                Return Me.dcCodCar
            End Get
        End Property

        Public ReadOnly Property CodForGiuColumn() As DataColumn
            Get
                Return Me.dcCodForGiu
            End Get
        End Property

        Public ReadOnly Property DimImpresaColumn() As DataColumn
            Get
                Return Me.dcDimImpresa
            End Get
        End Property

        Public ReadOnly Property CodAttColumn() As DataColumn
            Get
                Return Me.dcCodAtt
            End Get
        End Property

        Public ReadOnly Property SettoreColumn() As DataColumn
            Get
                Return Me.dcSettore
            End Get
        End Property

        Public ReadOnly Property TipoSIEGColumn() As DataColumn
            Get
                Return Me.dcTipoSIEG
            End Get
        End Property

        Public ReadOnly Property ImportoColumn() As DataColumn
            Get
                Return Me.dcImporto
            End Get
        End Property

        Public ReadOnly Property NumModIS201Column() As DataColumn
            Get
                Return Me.dcNumModIS201
            End Get
        End Property

        Public ReadOnly Property DataIniColumn() As DataColumn
            Get
                Return Me.dcDataIni
            End Get
        End Property

        Public ReadOnly Property DataFinColumn() As DataColumn
            Get
                Return Me.dcDataFin
            End Get
        End Property

        Public ReadOnly Property CodRegProgColumn() As DataColumn
            Get
                Return Me.dcCodRegProg
            End Get
        End Property

        Public ReadOnly Property CodComColumn() As DataColumn
            Get
                Return Me.dcCodCom
            End Get
        End Property

        Public ReadOnly Property TipologiaCostiColumn() As DataColumn
            Get
                Return Me.dcTipologiaCosti
            End Get
        End Property

        Public ReadOnly Property CostiAgevColumn() As DataColumn
            Get
                Return Me.dcCostiAgev
            End Get
        End Property

        Public ReadOnly Property IntAiutoColumn() As DataColumn
            Get
                Return Me.dcIntAiuto
            End Get
        End Property

        Public ReadOnly Property ImpAiutoSpetColumn() As DataColumn
            Get
                Return Me.dcImpAiutoSpet
            End Get
        End Property

        Public ReadOnly Property TotImpSpetUltColumn() As DataColumn
            Get
                Return Me.dcTotImpSpetUlt
            End Get
        End Property

        Public ReadOnly Property AssImpUnicaColumn() As DataColumn
            Get
                Return Me.dcAssImpUnica
            End Get
        End Property

        Public ReadOnly Property ParIva1Column() As DataColumn
            Get
                Return Me.dcParIva1
            End Get
        End Property

        Public ReadOnly Property ParIva2Column() As DataColumn
            Get
                Return Me.dcParIva2
            End Get
        End Property

        Public ReadOnly Property ParIva3Column() As DataColumn
            Get
                Return Me.dcParIva3
            End Get
        End Property

        Public ReadOnly Property ParIva4Column() As DataColumn
            Get
                Return Me.dcParIva4
            End Get
        End Property

        Public ReadOnly Property ParIva5Column() As DataColumn
            Get
                Return Me.dcParIva5
            End Get
        End Property

        Public ReadOnly Property ParIva6Column() As DataColumn
            Get
                Return Me.dcParIva6
            End Get
        End Property

        Public ReadOnly Property NumModIS202Column() As DataColumn
            Get
                Return Me.dcNumModIS202
            End Get
        End Property

        Public ReadOnly Property AliCampioneColumn() As DataColumn
            Get
                Return Me.dcAliCampione
            End Get
        End Property

        Public ReadOnly Property ImpCampioneColumn() As DataColumn
            Get
                Return Me.dcImpCampione
            End Get
        End Property

        Public ReadOnly Property ImpCampioneUltColumn() As DataColumn
            Get
                Return Me.dcImpCampioneUlt
            End Get
        End Property

        Public ReadOnly Property TotAbbattimentoColumn() As DataColumn
            Get
                Return Me.dcTotAbbattimento
            End Get
        End Property

        Public ReadOnly Property TotImpCampioneColumn() As DataColumn
            Get
                Return Me.dcTotImpCampione
            End Get
        End Property

        Public ReadOnly Property NumModIS210Column() As DataColumn
            Get
                Return Me.dcNumModIS210
            End Get
        End Property

        Public ReadOnly Property NumRighi1UltIS210Column() As DataColumn
            Get
                Return Me.dcNumRighi1UltIS210
            End Get
        End Property

        Public ReadOnly Property NumModIS211Column() As DataColumn
            Get
                Return Me.dcNumModIS211
            End Get
        End Property

        Public ReadOnly Property CodAliCampioneColumn() As DataColumn
            Get
                Return Me.dcCodAliCampione
            End Get
        End Property

        Public ReadOnly Property ProdEuroCampioneColumn() As DataColumn
            Get
                Return Me.dcProdEuroCampione
            End Get
        End Property

        Public ReadOnly Property ProdFranchiCampioneColumn() As DataColumn
            Get
                Return Me.dcProdFranchiCampione
            End Get
        End Property

        Public ReadOnly Property CredResAnnoPrecColumn() As DataColumn
            Get
                Return Me.dcCredResAnnoPrec
            End Get
        End Property

        Public ReadOnly Property CredImpAllogSocColumn() As DataColumn
            Get
                Return Me.dcCredImpAllogSoc
            End Get
        End Property

        Public ReadOnly Property CredRipAllogSocColumn() As DataColumn
            Get
                Return Me.dcCredRipAllogSoc
            End Get
        End Property

        Public ReadOnly Property NumModIS231Column() As DataColumn
            Get
                Return Me.dcNumModIS231
            End Get
        End Property

        Public ReadOnly Property AmmCompVerCOVIDColumn() As DataColumn
            Get
                Return Me.dcAmmCompVerCOVID
            End Get
        End Property

        Public ReadOnly Property NumRifTransfColumn() As DataColumn
            Get
                Return Me.dcNumRifTransf
            End Get
        End Property

        Public ReadOnly Property NumRighi1UltIS211Column() As DataColumn
            Get
                Return Me.dcNumRighi1UltIS211
            End Get
        End Property

        Public ReadOnly Property RipEuroCampioneColumn() As DataColumn
            Get
                Return Me.dcRipEuroCampione
            End Get
        End Property

        Public ReadOnly Property RipFranchiCampioneColumn() As DataColumn
            Get
                Return Me.dcRipFranchiCampione
            End Get
        End Property

        Public ReadOnly Property IR20Column() As DataColumn
            Get
                Return Me.dcIR20
            End Get
        End Property

        Public ReadOnly Property IR21Column() As DataColumn
            Get
                Return Me.dcIR21
            End Get
        End Property

        Public ReadOnly Property CreAceIRColumn() As DataColumn
            Get
                Return Me.dcCreAceIR
            End Get
        End Property

        Public ReadOnly Property CreAceIRResColumn() As DataColumn
            Get
                Return Me.dcCreAceIRRes
            End Get
        End Property

        Public ReadOnly Property IR22c2Column() As DataColumn
            Get
                Return Me.dcIR22c2
            End Get
        End Property

        Public ReadOnly Property IR22c3Column() As DataColumn
            Get
                Return Me.dcIR22c3
            End Get
        End Property

        Public ReadOnly Property IR23Column() As DataColumn
            Get
                Return Me.dcIR23
            End Get
        End Property

        Public ReadOnly Property IR23ModColumn() As DataColumn
            Get
                Return Me.dcIR23Mod
            End Get
        End Property

        Public ReadOnly Property IR24Column() As DataColumn
            Get
                Return Me.dcIR24
            End Get
        End Property

        Public ReadOnly Property DiffZFUColumn() As DataColumn
            Get
                Return Me.dcDiffZFU
            End Get
        End Property

        Public ReadOnly Property IAccDovIRColumn() As DataColumn
            Get
                Return Me.dcIAccDovIR
            End Get
        End Property

        Public ReadOnly Property IAccVerIRColumn() As DataColumn
            Get
                Return Me.dcIAccVerIR
            End Get
        End Property

        Public ReadOnly Property IIAccDovIRColumn() As DataColumn
            Get
                Return Me.dcIIAccDovIR
            End Get
        End Property

        Public ReadOnly Property IIAccVerIRColumn() As DataColumn
            Get
                Return Me.dcIIAccVerIR
            End Get
        End Property

        Public ReadOnly Property CreRivAttiRecColumn() As DataColumn
            Get
                Return Me.dcCreRivAttiRec
            End Get
        End Property

        Public ReadOnly Property IR25VersF24Column() As DataColumn
            Get
                Return Me.dcIR25VersF24
            End Get
        End Property

        Public ReadOnly Property CodRegColumn() As DataColumn
            Get
                Return Me.dcCodReg
            End Get
        End Property

        Public ReadOnly Property DesReg_IrapColumn() As DataColumn
            Get
                Return Me.dcDesReg_Irap
            End Get
        End Property

        Public ReadOnly Property IrapDaVersColumn() As DataColumn
            Get
                Return Me.dcIrapDaVers
            End Get
        End Property

        Public ReadOnly Property IR26Column() As DataColumn
            Get
                Return Me.dcIR26
            End Get
        End Property

        Public ReadOnly Property IR27Column() As DataColumn
            Get
                Return Me.dcIR27
            End Get
        End Property

        Public ReadOnly Property IR28ManColumn() As DataColumn
            Get
                Return Me.dcIR28Man
            End Get
        End Property

        Public ReadOnly Property EccZFUColumn() As DataColumn
            Get
                Return Me.dcEccZFU
            End Get
        End Property

        Public ReadOnly Property IR28c3Column() As DataColumn
            Get
                Return Me.dcIR28c3
            End Get
        End Property

        Public ReadOnly Property IR29Column() As DataColumn
            Get
                Return Me.dcIR29
            End Get
        End Property

        Public ReadOnly Property IR30Column() As DataColumn
            Get
                Return Me.dcIR30
            End Get
        End Property

        Public ReadOnly Property UtiCreIrapColumn() As DataColumn
            Get
                Return Me.dcUtiCreIrap
            End Get
        End Property

        Public ReadOnly Property ModCompIntColumn() As DataColumn
            Get
                Return Me.dcModCompInt
            End Get
        End Property

        Public ReadOnly Property TotValProd_RidColumn() As DataColumn
            Get
                Return Me.dcTotValProd_Rid
            End Get
        End Property

        Public ReadOnly Property Dedart11c1letta_RidColumn() As DataColumn
            Get
                Return Me.dcDedart11c1letta_Rid
            End Get
        End Property

        Public ReadOnly Property Dedart11c1aIC67_RidColumn() As DataColumn
            Get
                Return Me.dcDedart11c1aIC67_Rid
            End Get
        End Property

        Public ReadOnly Property DedCosPersDip_RidColumn() As DataColumn
            Get
                Return Me.dcDedCosPersDip_Rid
            End Get
        End Property

        Public ReadOnly Property DedRicercatori_RidColumn() As DataColumn
            Get
                Return Me.dcDedRicercatori_Rid
            End Get
        End Property

        Public ReadOnly Property DedContrCons_RidColumn() As DataColumn
            Get
                Return Me.dcDedContrCons_Rid
            End Get
        End Property

        Public ReadOnly Property UlterioreDed_RidColumn() As DataColumn
            Get
                Return Me.dcUlterioreDed_Rid
            End Get
        End Property

        Public ReadOnly Property UltDedGEIE_RidColumn() As DataColumn
            Get
                Return Me.dcUltDedGEIE_Rid
            End Get
        End Property

        Public ReadOnly Property ValProdNet_RidColumn() As DataColumn
            Get
                Return Me.dcValProdNet_Rid
            End Get
        End Property

        Public ReadOnly Property Esonero_RidColumn() As DataColumn
            Get
                Return Me.dcEsonero_Rid
            End Get
        End Property

        Public ReadOnly Property ReddMin_RidColumn() As DataColumn
            Get
                Return Me.dcReddMin_Rid
            End Get
        End Property

        Public ReadOnly Property RetrSomme_Cont_RidColumn() As DataColumn
            Get
                Return Me.dcRetrSomme_Cont_Rid
            End Get
        End Property

        Public ReadOnly Property RetrSomme_RidColumn() As DataColumn
            Get
                Return Me.dcRetrSomme_Rid
            End Get
        End Property

        Public ReadOnly Property IntPass_Cont_RidColumn() As DataColumn
            Get
                Return Me.dcIntPass_Cont_Rid
            End Get
        End Property

        Public ReadOnly Property IntPass_RidColumn() As DataColumn
            Get
                Return Me.dcIntPass_Rid
            End Get
        End Property

        Public ReadOnly Property Deduzioni_RidColumn() As DataColumn
            Get
                Return Me.dcDeduzioni_Rid
            End Get
        End Property

        Public ReadOnly Property ValProd_RidColumn() As DataColumn
            Get
                Return Me.dcValProd_Rid
            End Get
        End Property

        Public ReadOnly Property TotImpRid_RidColumn() As DataColumn
            Get
                Return Me.dcTotImpRid_Rid
            End Get
        End Property

        Public ReadOnly Property TotValProdNetc_3_PColumn() As DataColumn
            Get
                Return Me.dcTotValProdNetc_3_P
            End Get
        End Property

        Public ReadOnly Property DedArt11C1LettA_PColumn() As DataColumn
            Get
                Return Me.dcDedArt11C1LettA_P
            End Get
        End Property

        Public ReadOnly Property DedArt11c_4Bis_PColumn() As DataColumn
            Get
                Return Me.dcDedArt11c_4Bis_P
            End Get
        End Property

        Public ReadOnly Property DedIncOcc_PColumn() As DataColumn
            Get
                Return Me.dcDedIncOcc_P
            End Get
        End Property

        Public ReadOnly Property DedCosResPersDip_PColumn() As DataColumn
            Get
                Return Me.dcDedCosResPersDip_P
            End Get
        End Property

        Public ReadOnly Property DeduzRicercatori_PColumn() As DataColumn
            Get
                Return Me.dcDeduzRicercatori_P
            End Get
        End Property

        Public ReadOnly Property DedContrCons_PColumn() As DataColumn
            Get
                Return Me.dcDedContrCons_P
            End Get
        End Property

        Public ReadOnly Property UltDedEsclGEIE_PColumn() As DataColumn
            Get
                Return Me.dcUltDedEsclGEIE_P
            End Get
        End Property

        Public ReadOnly Property ValoreProdNetta_PColumn() As DataColumn
            Get
                Return Me.dcValoreProdNetta_P
            End Get
        End Property

        Public ReadOnly Property IR21_PColumn() As DataColumn
            Get
                Return Me.dcIR21_P
            End Get
        End Property

        Public ReadOnly Property IR22c3_PColumn() As DataColumn
            Get
                Return Me.dcIR22c3_P
            End Get
        End Property

        Public ReadOnly Property IR23Mod_PColumn() As DataColumn
            Get
                Return Me.dcIR23Mod_P
            End Get
        End Property

        Public ReadOnly Property IR24_PColumn() As DataColumn
            Get
                Return Me.dcIR24_P
            End Get
        End Property

        Public ReadOnly Property IR25VersF24_PColumn() As DataColumn
            Get
                Return Me.dcIR25VersF24_P
            End Get
        End Property

        Public ReadOnly Property IR26_PColumn() As DataColumn
            Get
                Return Me.dcIR26_P
            End Get
        End Property

        Public ReadOnly Property IR27_PColumn() As DataColumn
            Get
                Return Me.dcIR27_P
            End Get
        End Property

        Public ReadOnly Property CostiServizi2ContColumn() As DataColumn
            Get
                Return Me.dcCostiServizi2Cont
            End Get
        End Property

        Public ReadOnly Property CostiServiziAumColumn() As DataColumn
            Get
                Return Me.dcCostiServiziAum
            End Get
        End Property

        Public ReadOnly Property CostiServizi2AumColumn() As DataColumn
            Get
                Return Me.dcCostiServizi2Aum
            End Get
        End Property

        Public ReadOnly Property CostiServiziDimColumn() As DataColumn
            Get
                Return Me.dcCostiServiziDim
            End Get
        End Property

        Public ReadOnly Property CostiServizi3DimColumn() As DataColumn
            Get
                Return Me.dcCostiServizi3Dim
            End Get
        End Property

        Public ReadOnly Property CostservRfRgColumn() As DataColumn
            Get
                Return Me.dcCostservRfRg
            End Get
        End Property

        Public ReadOnly Property AmmoImmConColumn() As DataColumn
            Get
                Return Me.dcAmmoImmCon
            End Get
        End Property

        Public ReadOnly Property AmmoImmAltreAumColumn() As DataColumn
            Get
                Return Me.dcAmmoImmAltreAum
            End Get
        End Property

        Public ReadOnly Property AmmoImmAltreDimColumn() As DataColumn
            Get
                Return Me.dcAmmoImmAltreDim
            End Get
        End Property

        Public ReadOnly Property AmmoImmRFDimColumn() As DataColumn
            Get
                Return Me.dcAmmoImmRFDim
            End Get
        End Property

        Public ReadOnly Property ContrErLegge2ContColumn() As DataColumn
            Get
                Return Me.dcContrErLegge2Cont
            End Get
        End Property

        Public ReadOnly Property ContrErLeggeAumColumn() As DataColumn
            Get
                Return Me.dcContrErLeggeAum
            End Get
        End Property

        Public ReadOnly Property ContrErLegge2AumColumn() As DataColumn
            Get
                Return Me.dcContrErLegge2Aum
            End Get
        End Property

        Public ReadOnly Property ContrErLegge2DimColumn() As DataColumn
            Get
                Return Me.dcContrErLegge2Dim
            End Get
        End Property

        Public ReadOnly Property AmmoMatConColumn() As DataColumn
            Get
                Return Me.dcAmmoMatCon
            End Get
        End Property

        Public ReadOnly Property AmmoMatAltreAumColumn() As DataColumn
            Get
                Return Me.dcAmmoMatAltreAum
            End Get
        End Property

        Public ReadOnly Property AmmoMatAltreDimColumn() As DataColumn
            Get
                Return Me.dcAmmoMatAltreDim
            End Get
        End Property

        Public ReadOnly Property AmmoMatRFDimColumn() As DataColumn
            Get
                Return Me.dcAmmoMatRFDim
            End Get
        End Property

        Public ReadOnly Property NumRighiProgColumn() As DataColumn
            Get
                Return Me.dcNumRighiProg
            End Get
        End Property

        Public ReadOnly Property NumRighiUltColumn() As DataColumn
            Get
                Return Me.dcNumRighiUlt
            End Get
        End Property

        Public ReadOnly Property NumRighi1UltUnicaColumn() As DataColumn
            Get
                Return Me.dcNumRighi1UltUnica
            End Get
        End Property

        Public ReadOnly Property NumRighi1UltCItaliaColumn() As DataColumn
            Get
                Return Me.dcNumRighi1UltCItalia
            End Get
        End Property

        Public ReadOnly Property CodAiutoColumn() As DataColumn
            Get
                Return Me.dcCodAiuto
            End Get
        End Property

        Public ReadOnly Property AmmCompCOVID_RIP231Column() As DataColumn
            Get
                Return Me.dcAmmCompCOVID_RIP231
            End Get
        End Property

        Public ReadOnly Property Deduzioni_Rid_FlagColumn() As DataColumn
            Get
                Return Me.dcDeduzioni_Rid_Flag
            End Get
        End Property

        Public ReadOnly Property NumModIS240Column() As DataColumn
            Get
                Return Me.dcNumModIS240
            End Get
        End Property

        Public ReadOnly Property NumRighiMeccFrontColumn() As DataColumn
            Get
                Return Me.dcNumRighiMeccFront
            End Get
        End Property

        Public ReadOnly Property Cod11AltVarDimColumn() As DataColumn
            Get
                Return Me.dcCod11AltVarDim
            End Get
        End Property

        Public ReadOnly Property Imp11AltVarDimColumn() As DataColumn
            Get
                Return Me.dcImp11AltVarDim
            End Get
        End Property

        Public ReadOnly Property DedReddAttEsteroColumn() As DataColumn
            Get
                Return Me.dcDedReddAttEstero
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArc is also the third part of the key that FindByKey passes to Rows.Find.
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

        Public ReadOnly Property Count() As Integer
            Get
                ' The count includes rows marked Deleted that have not yet been accepted. It
                ' excludes detached rows created with New_750_040Row and not yet added. For a
                ' table with 3 rows, 1 of them deleted, this returns 3.
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' This is the default property, so table(i) gives the typed row without a cast.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_040Row
            Get
                ' The index is zero-based and follows Rows order. An index below 0, or equal to or
                ' above Count, makes Rows throw IndexOutOfRangeException. The returned row may be
                ' in the Deleted state.
                Return CType(Me.Rows(index), _750_040Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            ' DataTable.Clone copies the schema, meaning columns, constraints and key, but no
            ' rows. It builds the copy through CreateInstance, which by default creates an object
            ' of this same runtime type, so the cast holds. A derived table without a usable
            ' parameterless constructor would break it.
            Dim cln As _750_040DataTable = CType(MyBase.Clone(), _750_040DataTable)
            ' InitVars runs on the clone before the clone is returned. Callers therefore receive a
            ' table whose own setup has already been done, and they must not depend on anything
            ' set up only on the source table.
            cln.InitVars()
            Return cln
        End Function

        Public Function New_750_040Row() As _750_040Row
            ' The new row is detached. It does not appear in Rows, Count or FindByKey until
            ' Add_750_040Row is called. Bridator columns start at their defaults, so the key columns
            ' must be filled in before the add, or the primary key check rejects the row.
            Return CType(Me.NewRow, _750_040Row)
        End Function

        Public Sub Remove_750_040Row(ByVal row As _750_040Row)
            ' Rows.Remove takes the row out of the collection at once. It behaves like Delete
            ' followed by AcceptChanges, so no Deleted row is left behind. A data adapter update
            ' will therefore never send a delete for it. Where the removal has to reach the
            ' database, mark the row with Delete instead and leave it in the table until the
            ' update has run.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_040Row(ByVal row As _750_040Row)
            ' The row must be one created by this table's New_750_040Row and not yet added. A row
            ' that belongs to another table makes Rows.Add throw ArgumentException. A primary key
            ' that is already present, or a missing value in a column that forbids nulls, makes it
            ' throw ConstraintException or NoNullAllowedException. When Add fails, the row stays
            ' detached. After a successful Add the row's state is Added, so an update inserts it.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' This iterates Rows directly, including rows in the Deleted state that have not yet
            ' been accepted. The items come out as Object and need a cast to _750_040Row. Reading
            ' a field of a Deleted row throws DeletedRowInaccessibleException, so check RowState
            ' first if deletes may be pending.
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' ADO.NET calls this for every row it creates, whether through NewRow, a load or a
            ' merge. That makes every row in this table a _750_040Row, which is what lets the
            ' CType casts in Item, New_750_040Row and FindByKey succeed. Returning a plain DataRow
            ' here would make those casts throw InvalidCastException.
            Return New _750_040Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' This must name the same type that NewRowFromBuilder creates. ADO.NET uses it when it
            ' builds typed row arrays for this table, such as the results of Select.
            Return GetType(_750_040Row)
        End Function

        ''' <summary>
        ''' Looks a row up by bridator primary key. The three values go to Rows.Find in this order, so
        ''' the table's primary key must be exactly ChiavePadre, ChiaveCustom, Sys_NumArc, in that
        ''' sequence. If the key columns are reordered, the same call matches the wrong columns or
        ''' fails. If the table has no primary key, Rows.Find throws MissingPrimaryKeyException. If
        ''' the key has a different number of columns, it throws ArgumentException. When no row
        ''' matches, Find returns Nothing and CType passes Nothing through, so callers must test the
        ''' result before using it. The key values are compared under the table's CaseSensitive
        ''' setting. A primary key cannot hold duplicates, so at most one row can match.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_040Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_040Row)
        End Function
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
        Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The constructor is Friend, so code outside the assembly cannot create rows directly.
        ''' Rows come from New_750_040Row, or from ADO.NET through NewRowFromBuilder. The builder
        ''' has already tied the row to bridator table, so Me.Table is set when the cast runs.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The cast assumes the builder belongs to a _750_040DataTable, and NewRowFromBuilder
            ' always satisfies that. A row built for any other table would fail here.
            dt750_040 = CType(Me.Table, _750_040DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                ' Reads through the base helper, passing the column's name along with the value.
                ' Me(column) reads the current version, so calling this on a row in the Deleted
                ' state throws before the helper runs.
                Return MyBase.GetFieldString(Me(dt750_040.FLAGColumn), dt750_040.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Writes go through the base SetField helper rather than assigning Me(column)
                ' directly, so the helper receives the column name together with the value.
                MyBase.SetField(Me(dt750_040.FLAGColumn), Value, dt750_040.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                ' Same read path as FLAG: the current version is read and handed to the base
                ' helper along with the column name.
                Return MyBase.GetFieldString(Me(dt750_040.DatVarColumn), dt750_040.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Same write path as FLAG. On an attached row that is not being edited, the change
                ' takes effect at once and moves the row to Modified if it was Unchanged.
                MyBase.SetField(Me(dt750_040.DatVarColumn), Value, dt750_040.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                ' Same read path as FLAG, and the same failure on a row in the Deleted state.
                Return MyBase.GetFieldString(Me(dt750_040.OraVarColumn), dt750_040.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Same write path as FLAG.
                MyBase.SetField(Me(dt750_040.OraVarColumn), Value, dt750_040.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                ' Same read path as FLAG.
                Return MyBase.GetFieldString(Me(dt750_040.FlagEditColumn), dt750_040.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Same write path as FLAG.
                MyBase.SetField(Me(dt750_040.FlagEditColumn), Value, dt750_040.FlagEditColumn.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Text setters pass the value to SetField unchanged. Among the columns here, only Calc_Q
        ''' is validated before writing.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return GetFieldString(Me(dt750_040.ChiavePadreColumn), dt750_040.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_040.ChiavePadreColumn), value, dt750_040.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(Me(dt750_040.ChiaveCustomColumn), dt750_040.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_040.ChiaveCustomColumn), value, dt750_040.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        Public Property ForzaQuadro() As String
            Get
                Return GetFieldString(Me(dt750_040.ForzaQuadroColumn), dt750_040.ForzaQuadroColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_040.ForzaQuadroColumn), value, dt750_040.ForzaQuadroColumn.ColumnName)
            End Set
        End Property
        Public Property QuadroChiuso() As String
            Get
                Return GetFieldString(Me(dt750_040.QuadroChiusoColumn), dt750_040.QuadroChiusoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_040.QuadroChiusoColumn), value, dt750_040.QuadroChiusoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Short columns have no sign-flag overload, and their setters store any Short unchecked,
        ''' negatives included.
        ''' </summary>
        Public Property TipoIns() As Short
            Get
                Return GetFieldShort(Me(dt750_040.TipoInsColumn), dt750_040.TipoInsColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.TipoInsColumn), value, dt750_040.TipoInsColumn.ColumnName)
            End Set
        End Property
        Public Property ProvenienzaISI() As Short
            Get
                Return GetFieldShort(Me(dt750_040.ProvenienzaISIColumn), dt750_040.ProvenienzaISIColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.ProvenienzaISIColumn), value, dt750_040.ProvenienzaISIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The getter does no check. A value that reached the column some other way, such as from
        ''' loaded data, comes back as stored even when it is outside 0 and 1.
        ''' </summary>
        Public Property Calc_Q() As Short
            Get
                Return GetFieldShort(Me(dt750_040.Calc_QColumn), dt750_040.Calc_QColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Only 0 and 1 pass. Short.ToString gives just digits and an optional minus sign,
                ' so the substring test on "0|1" matches only "0" or "1". For example, 10 gives
                ' "10" and -1 gives "-1", and neither occurs in "0|1", so both are refused.
                If Not "0|1".Contains(value.ToString) Then
                    ' On refusal the user gets a modal message, the column keeps bridator previous
                    ' value and no exception is raised. A caller can only tell the write was
                    ' refused by reading Calc_Q back.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Q della tabella 750_040", value.ToString))
                Else
                    ' This is the only write path for Calc_Q, so the 0/1 rule holds only for
                    ' values assigned through this setter.
                    SetField(Me(dt750_040.Calc_QColumn), value, dt750_040.Calc_QColumn.ColumnName)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Each long amount comes as a pair. This parameterless form always reads with the sign
        ''' flag False, and it is the only one that can write.
        ''' </summary>
        Public Property MagRicSts() As Long
            Get
                Return GetFieldlong(Me(dt750_040.MagRicStsColumn), dt750_040.MagRicStsColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.MagRicStsColumn), value, dt750_040.MagRicStsColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload differs only by the Boolean argument, so MagRicSts and MagRicSts(True) are
        ''' separate calls. Being ReadOnly, it cannot be assigned, so writes go through the
        ''' parameterless form.
        ''' </summary>
        Public ReadOnly Property MagRicSts(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.MagRicStsColumn), dt750_040.MagRicStsColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property MaggComp() As Long
            Get
                Return GetFieldlong(Me(dt750_040.MaggCompColumn), dt750_040.MaggCompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.MaggCompColumn), value, dt750_040.MaggCompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property MaggComp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.MaggCompColumn), dt750_040.MaggCompColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Semplif() As String
            Get
                Return GetFieldString(Me(dt750_040.SemplifColumn), dt750_040.SemplifColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_040.SemplifColumn), value, dt750_040.SemplifColumn.ColumnName)
            End Set
        End Property
        Public Property Ricart85Man() As Long
            Get
                Return GetFieldlong(Me(dt750_040.Ricart85ManColumn), dt750_040.Ricart85ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.Ricart85ManColumn), value, dt750_040.Ricart85ManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Ricart85Man(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.Ricart85ManColumn), dt750_040.Ricart85ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Ricart85IRAP() As Long
            Get
                Return GetFieldlong(Me(dt750_040.Ricart85IRAPColumn), dt750_040.Ricart85IRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.Ricart85IRAPColumn), value, dt750_040.Ricart85IRAPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Ricart85IRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.Ricart85IRAPColumn), dt750_040.Ricart85IRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property VarRimFinIRAP() As Long
            Get
                Return GetFieldlong(Me(dt750_040.VarRimFinIRAPColumn), dt750_040.VarRimFinIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.VarRimFinIRAPColumn), value, dt750_040.VarRimFinIRAPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property VarRimFinIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.VarRimFinIRAPColumn), dt750_040.VarRimFinIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ContErLeggeIRAP_RG() As Long
            Get
                Return GetFieldlong(Me(dt750_040.ContErLeggeIRAP_RGColumn), dt750_040.ContErLeggeIRAP_RGColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.ContErLeggeIRAP_RGColumn), value, dt750_040.ContErLeggeIRAP_RGColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ContErLeggeIRAP_RG(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.ContErLeggeIRAP_RGColumn), dt750_040.ContErLeggeIRAP_RGColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ContErLeggeIRAP() As Long
            Get
                Return GetFieldlong(Me(dt750_040.ContErLeggeIRAPColumn), dt750_040.ContErLeggeIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.ContErLeggeIRAPColumn), value, dt750_040.ContErLeggeIRAPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ContErLeggeIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.ContErLeggeIRAPColumn), dt750_040.ContErLeggeIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotCompPosIRAP() As Long
            Get
                Return GetFieldlong(Me(dt750_040.TotCompPosIRAPColumn), dt750_040.TotCompPosIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.TotCompPosIRAPColumn), value, dt750_040.TotCompPosIRAPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotCompPosIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.TotCompPosIRAPColumn), dt750_040.TotCompPosIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CostMatPrimeIRAP() As Long
            Get
                Return GetFieldlong(Me(dt750_040.CostMatPrimeIRAPColumn), dt750_040.CostMatPrimeIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.CostMatPrimeIRAPColumn), value, dt750_040.CostMatPrimeIRAPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CostMatPrimeIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.CostMatPrimeIRAPColumn), dt750_040.CostMatPrimeIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each numbered column, 1 to 3, is read and written on bridator own, and nothing in this row
        ''' keeps the numbered columns consistent with one another.
        ''' </summary>
        Public Property NumGGItaIRAP1() As Short
            Get
                Return GetFieldShort(Me(dt750_040.NumGGItaIRAP1Column), dt750_040.NumGGItaIRAP1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.NumGGItaIRAP1Column), value, dt750_040.NumGGItaIRAP1Column.ColumnName)
            End Set
        End Property
        Public Property NumGGItaIRAP2() As Short
            Get
                Return GetFieldShort(Me(dt750_040.NumGGItaIRAP2Column), dt750_040.NumGGItaIRAP2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.NumGGItaIRAP2Column), value, dt750_040.NumGGItaIRAP2Column.ColumnName)
            End Set
        End Property
        Public Property NumGGItaIRAP3() As Short
            Get
                Return GetFieldShort(Me(dt750_040.NumGGItaIRAP3Column), dt750_040.NumGGItaIRAP3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.NumGGItaIRAP3Column), value, dt750_040.NumGGItaIRAP3Column.ColumnName)
            End Set
        End Property
        Public Property NumGGEstIRAP1() As Short
            Get
                Return GetFieldShort(Me(dt750_040.NumGGEstIRAP1Column), dt750_040.NumGGEstIRAP1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.NumGGEstIRAP1Column), value, dt750_040.NumGGEstIRAP1Column.ColumnName)
            End Set
        End Property
        Public Property NumGGEstIRAP2() As Short
            Get
                Return GetFieldShort(Me(dt750_040.NumGGEstIRAP2Column), dt750_040.NumGGEstIRAP2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.NumGGEstIRAP2Column), value, dt750_040.NumGGEstIRAP2Column.ColumnName)
            End Set
        End Property
        Public Property NumGGEstIRAP3() As Short
            Get
                Return GetFieldShort(Me(dt750_040.NumGGEstIRAP3Column), dt750_040.NumGGEstIRAP3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dt750_040.NumGGEstIRAP3Column), value, dt750_040.NumGGEstIRAP3Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The numbered long amounts follow the same pair pattern, with the flag False by default
        ''' and an indexed read-only overload. Any Long is stored without a range check.
        ''' </summary>
        Public Property SpeTrasCorrIRAP1() As Long
            Get
                Return GetFieldlong(Me(dt750_040.SpeTrasCorrIRAP1Column), dt750_040.SpeTrasCorrIRAP1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.SpeTrasCorrIRAP1Column), value, dt750_040.SpeTrasCorrIRAP1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeTrasCorrIRAP1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.SpeTrasCorrIRAP1Column), dt750_040.SpeTrasCorrIRAP1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SpeTrasCorrIRAP2() As Long
            Get
                Return GetFieldlong(Me(dt750_040.SpeTrasCorrIRAP2Column), dt750_040.SpeTrasCorrIRAP2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.SpeTrasCorrIRAP2Column), value, dt750_040.SpeTrasCorrIRAP2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeTrasCorrIRAP2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.SpeTrasCorrIRAP2Column), dt750_040.SpeTrasCorrIRAP2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SpeTrasCorrIRAP3() As Long
            Get
                Return GetFieldlong(Me(dt750_040.SpeTrasCorrIRAP3Column), dt750_040.SpeTrasCorrIRAP3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.SpeTrasCorrIRAP3Column), value, dt750_040.SpeTrasCorrIRAP3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeTrasCorrIRAP3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.SpeTrasCorrIRAP3Column), dt750_040.SpeTrasCorrIRAP3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotCostiTrasIRAP1() As Long
            Get
                Return GetFieldlong(Me(dt750_040.TotCostiTrasIRAP1Column), dt750_040.TotCostiTrasIRAP1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_040.TotCostiTrasIRAP1Column), value, dt750_040.TotCostiTrasIRAP1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotCostiTrasIRAP1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_040.TotCostiTrasIRAP1Column), dt750_040.TotCostiTrasIRAP1Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class ' _750_040Row
End Class ' ds750_040

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Partial Public Class ds750_040
    Inherits DataSetBase

    Partial Public Class _750_040Row
        Inherits DataRowBase

        ''' <summary>
        ''' This column is only read here, and the caller chooses how a negative value is read. No
        ''' parameterless form is declared for it, so every read has to pass the flag explicitly.
        ''' </summary>
        Public ReadOnly Property VarCorsoLavIRAP(ByVal bolNegative As Boolean) As Long
            Get
                ' The value and the column name come from the same column object. If a new
                ' accessor is copied from this one, both arguments must be changed together or the
                ' value and the name will disagree.
                Return Me.GetFieldlong(Me(Me.dt750_040.VarCorsoLavIRAPColumn), Me.dt750_040.VarCorsoLavIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each amount comes as an overloaded pair. This parameterless form reads and writes, and
        ''' bridator getter always passes False, so IncrImmLavintIRAP returns the same as
        ''' IncrImmLavintIRAP(False).
        ''' </summary>
        Public Property IncrImmLavintIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IncrImmLavintIRAPColumn), Me.dt750_040.IncrImmLavintIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The flag affects reads only. The write goes through SetField with no flag,
                ' whatever reading a caller picks later.
                Me.SetField(Me(Me.dt750_040.IncrImmLavintIRAPColumn), value, Me.dt750_040.IncrImmLavintIRAPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic picks between the pair by argument count, so this read-only form is a
        ''' separate member from the one above. Only this form lets a caller pass True, and editing
        ''' one getter does not change the other.
        ''' </summary>
        Public ReadOnly Property IncrImmLavintIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IncrImmLavintIRAPColumn), Me.dt750_040.IncrImmLavintIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This pair follows the same pattern as IncrImmLavintIRAP: the parameterless getter is
        ''' fixed at False, and the overload below takes the caller's flag.
        ''' </summary>
        Public Property AltriRicProvIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltriRicProvIRAPColumn), Me.dt750_040.AltriRicProvIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.AltriRicProvIRAPColumn), value, Me.dt750_040.AltriRicProvIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriRicProvIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltriRicProvIRAPColumn), Me.dt750_040.AltriRicProvIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IntAProvAssIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IntAProvAssIRAPColumn), Me.dt750_040.IntAProvAssIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IntAProvAssIRAPColumn), value, Me.dt750_040.IntAProvAssIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IntAProvAssIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IntAProvAssIRAPColumn), Me.dt750_040.IntAProvAssIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is stored like any other column. Nothing in this row derives it from the
        ''' amounts above, so writing a component leaves it unchanged until it is set itself.
        ''' </summary>
        Public Property TotCompPos() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotCompPosColumn), Me.dt750_040.TotCompPosColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.TotCompPosColumn), value, Me.dt750_040.TotCompPosColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Reading the total with True and a component with False can mix two readings of negative
        ''' values, so callers that sum or compare amounts should pass the same flag to every read.
        ''' </summary>
        Public ReadOnly Property TotCompPos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotCompPosColumn), Me.dt750_040.TotCompPosColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostMatPrimeIndIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostMatPrimeIndIRAPColumn), Me.dt750_040.CostMatPrimeIndIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.CostMatPrimeIndIRAPColumn), value, Me.dt750_040.CostMatPrimeIndIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostMatPrimeIndIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostMatPrimeIndIRAPColumn), Me.dt750_040.CostMatPrimeIndIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiServiziIndIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServiziIndIRAPColumn), Me.dt750_040.CostiServiziIndIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.CostiServiziIndIRAPColumn), value, Me.dt750_040.CostiServiziIndIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostiServiziIndIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServiziIndIRAPColumn), Me.dt750_040.CostiServiziIndIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CosBeniTerziIndIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CosBeniTerziIndIRAPColumn), Me.dt750_040.CosBeniTerziIndIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.CosBeniTerziIndIRAPColumn), value, Me.dt750_040.CosBeniTerziIndIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CosBeniTerziIndIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CosBeniTerziIndIRAPColumn), Me.dt750_040.CosBeniTerziIndIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmImmImmIndIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmImmImmIndIRAPColumn), Me.dt750_040.AmmImmImmIndIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.AmmImmImmIndIRAPColumn), value, Me.dt750_040.AmmImmImmIndIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmImmImmIndIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmImmImmIndIRAPColumn), Me.dt750_040.AmmImmImmIndIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmImmMatIndIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmImmMatIndIRAPColumn), Me.dt750_040.AmmImmMatIndIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.AmmImmMatIndIRAPColumn), value, Me.dt750_040.AmmImmMatIndIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmImmMatIndIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmImmMatIndIRAPColumn), Me.dt750_040.AmmImmMatIndIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarMatPriIndIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarMatPriIndIRAPColumn), Me.dt750_040.VarMatPriIndIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.VarMatPriIndIRAPColumn), value, Me.dt750_040.VarMatPriIndIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarMatPriIndIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarMatPriIndIRAPColumn), Me.dt750_040.VarMatPriIndIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OneriDivGestIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.OneriDivGestIRAPColumn), Me.dt750_040.OneriDivGestIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.OneriDivGestIRAPColumn), value, Me.dt750_040.OneriDivGestIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OneriDivGestIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.OneriDivGestIRAPColumn), Me.dt750_040.OneriDivGestIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IntPOnIRAP() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IntPOnIRAPColumn), Me.dt750_040.IntPOnIRAPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IntPOnIRAPColumn), value, Me.dt750_040.IntPOnIRAPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IntPOnIRAP(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IntPOnIRAPColumn), Me.dt750_040.IntPOnIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is likewise stored on bridator own. Setting any of the cost, depreciation or
        ''' interest amounts does not update it.
        ''' </summary>
        Public Property TotCompNeg() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotCompNegColumn), Me.dt750_040.TotCompNegColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.TotCompNegColumn), value, Me.dt750_040.TotCompNegColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCompNeg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotCompNegColumn), Me.dt750_040.TotCompNegColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Like every pair here, the getter and setter touch only their own column, so any
        ''' cross-field consistency has to be kept by the caller.
        ''' </summary>
        Public Property Costiart11c1lB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Costiart11c1lBColumn), Me.dt750_040.Costiart11c1lBColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.Costiart11c1lBColumn), value, Me.dt750_040.Costiart11c1lBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Costiart11c1lB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Costiart11c1lBColumn), Me.dt750_040.Costiart11c1lBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaIntLeas() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.QuotaIntLeasColumn), Me.dt750_040.QuotaIntLeasColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.QuotaIntLeasColumn), value, Me.dt750_040.QuotaIntLeasColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaIntLeas(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.QuotaIntLeasColumn), Me.dt750_040.QuotaIntLeasColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SvalPerdCrediti() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SvalPerdCreditiColumn), Me.dt750_040.SvalPerdCreditiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.SvalPerdCreditiColumn), value, Me.dt750_040.SvalPerdCreditiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SvalPerdCrediti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SvalPerdCreditiColumn), Me.dt750_040.SvalPerdCreditiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ICI() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ICIColumn), Me.dt750_040.ICIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.ICIColumn), value, Me.dt750_040.ICIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ICI(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ICIColumn), Me.dt750_040.ICIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmIndMarAvv() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmIndMarAvvColumn), Me.dt750_040.AmmIndMarAvvColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.AmmIndMarAvvColumn), value, Me.dt750_040.AmmIndMarAvvColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmIndMarAvv(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmIndMarAvvColumn), Me.dt750_040.AmmIndMarAvvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property InteressiPassInd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.InteressiPassIndColumn), Me.dt750_040.InteressiPassIndColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.InteressiPassIndColumn), value, Me.dt750_040.InteressiPassIndColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property InteressiPassInd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.InteressiPassIndColumn), Me.dt750_040.InteressiPassIndColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This column is separate from VarAumIASIFRS below. Writing one never touches the other,
        ''' so the two can hold different values.
        ''' </summary>
        Public Property VarAumIASIFRSc1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarAumIASIFRSc1Column), Me.dt750_040.VarAumIASIFRSc1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.VarAumIASIFRSc1Column), value, Me.dt750_040.VarAumIASIFRSc1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarAumIASIFRSc1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarAumIASIFRSc1Column), Me.dt750_040.VarAumIASIFRSc1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The overload below is the only way to read this column with the caller's flag. The
        ''' parameterless getter always reads it with False.
        ''' </summary>
        Public Property VarAumIASIFRS() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarAumIASIFRSColumn), Me.dt750_040.VarAumIASIFRSColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.VarAumIASIFRSColumn), value, Me.dt750_040.VarAumIASIFRSColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarAumIASIFRS(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarAumIASIFRSColumn), Me.dt750_040.VarAumIASIFRSColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        '''<summary>
        ''' Rappresenta il campo Codice della variazione in aumento altre causali
        '''</summary>
        Public Property Cod5AltVarAum() As String
            Get
                ' The cell is looked up by the column object, and the name comes from that
                ' same object, so the value and the name given to the helper always refer to
                ' the same column.
                Return Me.GetFieldString(Me(Me.dt750_040.Cod5AltVarAumColumn), Me.dt750_040.Cod5AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' Only the code column is written here. The matching amount Imp5AltVarAum has
                ' bridator own setter, so a caller that sets one and not the other leaves them out
                ' of step.
                Me.SetField(Of String)(Me(Me.dt750_040.Cod5AltVarAumColumn), value, Me.dt750_040.Cod5AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public Property Imp5AltVarAum() As Int64
            Get
                ' Plain reads always pass False for the negative flag. Callers who want the
                ' other reading must use the overload that takes bolNegative.
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp5AltVarAumColumn), Me.dt750_040.Imp5AltVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                ' The current cell value is passed to SetField together with the new value and
                ' the column name. The value is typed Int64, so amounts up to
                ' 9,223,372,036,854,775,807 are accepted as they are.
                Me.SetField(Of Int64)(Me(Me.dt750_040.Imp5AltVarAumColumn), value, Me.dt750_040.Imp5AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public ReadOnly Property Imp5AltVarAum(ByVal bolNegative As Boolean) As Int64
            Get
                ' This overload differs from the parameterless getter only in passing on the
                ' caller's flag, so Imp5AltVarAum(False) gives the same read as
                ' Imp5AltVarAum(). It is read-only, so writes always go through the
                ' parameterless property. VB allows both under one name because they differ in
                ' parameter count.
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp5AltVarAumColumn), Me.dt750_040.Imp5AltVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Codice della variazione in aumento altre causali
        '''</summary>
        Public Property Cod6AltVarAum() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod6AltVarAumColumn), Me.dt750_040.Cod6AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_040.Cod6AltVarAumColumn), value, Me.dt750_040.Cod6AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public Property Imp6AltVarAum() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp6AltVarAumColumn), Me.dt750_040.Imp6AltVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.Imp6AltVarAumColumn), value, Me.dt750_040.Imp6AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public ReadOnly Property Imp6AltVarAum(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp6AltVarAumColumn), Me.dt750_040.Imp6AltVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Codice della variazione in aumento altre causali
        '''</summary>
        Public Property Cod11AltVarAum() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod11AltVarAumColumn), Me.dt750_040.Cod11AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_040.Cod11AltVarAumColumn), value, Me.dt750_040.Cod11AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public Property Imp11AltVarAum() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp11AltVarAumColumn), Me.dt750_040.Imp11AltVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.Imp11AltVarAumColumn), value, Me.dt750_040.Imp11AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public ReadOnly Property Imp11AltVarAum(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp11AltVarAumColumn), Me.dt750_040.Imp11AltVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Codice della variazione in aumento altre causali
        '''</summary>
        Public Property Cod14AltVarAum() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod14AltVarAumColumn), Me.dt750_040.Cod14AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_040.Cod14AltVarAumColumn), value, Me.dt750_040.Cod14AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public Property Imp14AltVarAum() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp14AltVarAumColumn), Me.dt750_040.Imp14AltVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.Imp14AltVarAumColumn), value, Me.dt750_040.Imp14AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public ReadOnly Property Imp14AltVarAum(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp14AltVarAumColumn), Me.dt750_040.Imp14AltVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Descrizione
        '''</summary>
        Public Property Cod99AltVarAum() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod99AltVarAumColumn), Me.dt750_040.Cod99AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_040.Cod99AltVarAumColumn), value, Me.dt750_040.Cod99AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public Property AltVarAumDivSucc() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltVarAumDivSuccColumn), Me.dt750_040.AltVarAumDivSuccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.AltVarAumDivSuccColumn), value, Me.dt750_040.AltVarAumDivSuccColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public ReadOnly Property AltVarAumDivSucc(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltVarAumDivSuccColumn), Me.dt750_040.AltVarAumDivSuccColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public Property AltVarAum() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltVarAumColumn), Me.dt750_040.AltVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.AltVarAumColumn), value, Me.dt750_040.AltVarAumColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento altre causali
        '''</summary>
        Public ReadOnly Property AltVarAum(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltVarAumColumn), Me.dt750_040.AltVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo del totale della variazione in aumento
        '''</summary>
        Public Property TotVarAumento() As Int64
            Get
                ' The total is stored like any other column. These accessors never add the
                ' single increases into it, so after changing any of them the caller has to
                ' set the total again if it is to match.
                Return Me.GetFieldlong(Me(Me.dt750_040.TotVarAumentoColumn), Me.dt750_040.TotVarAumentoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.TotVarAumentoColumn), value, Me.dt750_040.TotVarAumentoColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo del totale della variazione in aumento
        '''</summary>
        Public ReadOnly Property TotVarAumento(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotVarAumentoColumn), Me.dt750_040.TotVarAumentoColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo dell'ammontare dei marchi d'immobilizzazione materiale e/o i costi acquisto beni immobilizzabili
        '''</summary>
        Public Property AmmMarchiAvv() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmMarchiAvvColumn), Me.dt750_040.AmmMarchiAvvColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.AmmMarchiAvvColumn), value, Me.dt750_040.AmmMarchiAvvColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo dell'ammontare dei marchi d'immobilizzazione materiale e/o i costi acquisto beni immobilizzabili
        '''</summary>
        Public ReadOnly Property AmmMarchiAvv(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AmmMarchiAvvColumn), Me.dt750_040.AmmMarchiAvvColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo dell'utile d'esercizio di fondi d'investimento mobiliare chiusi di cui alla L 344/2003
        '''</summary>
        Public Property UtilFndRiscOnDed() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.UtilFndRiscOnDedColumn), Me.dt750_040.UtilFndRiscOnDedColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.UtilFndRiscOnDedColumn), value, Me.dt750_040.UtilFndRiscOnDedColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo dell'utile d'esercizio di fondi d'investimento mobiliare chiusi di cui alla L 344/2003
        '''</summary>
        Public ReadOnly Property UtilFndRiscOnDed(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.UtilFndRiscOnDedColumn), Me.dt750_040.UtilFndRiscOnDedColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property VarDimIASIFRSc1() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarDimIASIFRSc1Column), Me.dt750_040.VarDimIASIFRSc1Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.VarDimIASIFRSc1Column), value, Me.dt750_040.VarDimIASIFRSc1Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public ReadOnly Property VarDimIASIFRSc1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarDimIASIFRSc1Column), Me.dt750_040.VarDimIASIFRSc1Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property VarDimIASIFRS() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarDimIASIFRSColumn), Me.dt750_040.VarDimIASIFRSColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.VarDimIASIFRSColumn), value, Me.dt750_040.VarDimIASIFRSColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo della variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public ReadOnly Property VarDimIASIFRS(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarDimIASIFRSColumn), Me.dt750_040.VarDimIASIFRSColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Numero giorni variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property NumGGItaVarDim1() As Short
            Get
                ' Day counts are Short, which holds -32768 to 32767. They are read without a
                ' negative flag, and there is no overload that takes one.
                Return Me.GetFieldShort(Me(Me.dt750_040.NumGGItaVarDim1Column), Me.dt750_040.NumGGItaVarDim1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Callers compiled with Option Strict Off may assign an Integer here. A value
                ' outside the Short range, such as 40000, raises OverflowException at the
                ' conversion, before SetField is reached.
                Me.SetField(Of Short)(Me(Me.dt750_040.NumGGItaVarDim1Column), value, Me.dt750_040.NumGGItaVarDim1Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Numero giorni variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property NumGGItaVarDim2() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.NumGGItaVarDim2Column), Me.dt750_040.NumGGItaVarDim2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_040.NumGGItaVarDim2Column), value, Me.dt750_040.NumGGItaVarDim2Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Numero giorni variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property NumGGItaVarDim3() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.NumGGItaVarDim3Column), Me.dt750_040.NumGGItaVarDim3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_040.NumGGItaVarDim3Column), value, Me.dt750_040.NumGGItaVarDim3Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo 4 chiffre Numero  giorni variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property NumGGEstVarDim1() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.NumGGEstVarDim1Column), Me.dt750_040.NumGGEstVarDim1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_040.NumGGEstVarDim1Column), value, Me.dt750_040.NumGGEstVarDim1Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo 4 chiffre Numero  giorni variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property NumGGEstVarDim2() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.NumGGEstVarDim2Column), Me.dt750_040.NumGGEstVarDim2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_040.NumGGEstVarDim2Column), value, Me.dt750_040.NumGGEstVarDim2Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo 4 chiffre Numero  giorni variazione in aumento per dimunuzione rimanenze primo anno applicazione IAS/IFRS
        '''</summary>
        Public Property NumGGEstVarDim3() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.NumGGEstVarDim3Column), Me.dt750_040.NumGGEstVarDim3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_040.NumGGEstVarDim3Column), value, Me.dt750_040.NumGGEstVarDim3Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo speciali della variazione in aumento per trasformazione immobili di alloggio sociale
        '''</summary>
        Public Property SpeTrasCorrVarDim1() As Int64
            Get
                ' SpeTrasCorrVarDim1, 2 and 3 are three separate columns. Each setter writes
                ' only bridator own column, and none of them updates TotCostiTrasVarDim1.
                Return Me.GetFieldlong(Me(Me.dt750_040.SpeTrasCorrVarDim1Column), Me.dt750_040.SpeTrasCorrVarDim1Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.SpeTrasCorrVarDim1Column), value, Me.dt750_040.SpeTrasCorrVarDim1Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo speciali della variazione in aumento per trasformazione immobili di alloggio sociale
        '''</summary>
        Public ReadOnly Property SpeTrasCorrVarDim1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SpeTrasCorrVarDim1Column), Me.dt750_040.SpeTrasCorrVarDim1Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo speciali della variazione in aumento per trasformazione immobili di alloggio sociale
        '''</summary>
        Public Property SpeTrasCorrVarDim2() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SpeTrasCorrVarDim2Column), Me.dt750_040.SpeTrasCorrVarDim2Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.SpeTrasCorrVarDim2Column), value, Me.dt750_040.SpeTrasCorrVarDim2Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo speciali della variazione in aumento per trasformazione immobili di alloggio sociale
        '''</summary>
        Public ReadOnly Property SpeTrasCorrVarDim2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SpeTrasCorrVarDim2Column), Me.dt750_040.SpeTrasCorrVarDim2Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo speciali della variazione in aumento per trasformazione immobili di alloggio sociale
        '''</summary>
        Public Property SpeTrasCorrVarDim3() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SpeTrasCorrVarDim3Column), Me.dt750_040.SpeTrasCorrVarDim3Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.SpeTrasCorrVarDim3Column), value, Me.dt750_040.SpeTrasCorrVarDim3Column.ColumnName)
            End Set
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo speciali della variazione in aumento per trasformazione immobili di alloggio sociale
        '''</summary>
        Public ReadOnly Property SpeTrasCorrVarDim3(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SpeTrasCorrVarDim3Column), Me.dt750_040.SpeTrasCorrVarDim3Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        ''' Rappresenta il campo Importo del totale dei costi di transizione variazioni in aumento per trasformazione immobili di alloggio sociale
        '''</summary>
        Public Property TotCostiTrasVarDim1() As Int64
            Get
                ' Unlike the other amounts in this row, this total has no overload taking
                ' bolNegative, so bridator reads always pass False.
                Return Me.GetFieldlong(Me(Me.dt750_040.TotCostiTrasVarDim1Column), Me.dt750_040.TotCostiTrasVarDim1Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_040.TotCostiTrasVarDim1Column), value, Me.dt750_040.TotCostiTrasVarDim1Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        'Totali costi trasferta di competenza variabile o variaz  ([l] da ds750_030.obbedor_030.[ToTCostiTrasVarDim*])
'**************************************************************************************
'Totale per la 1^ variabile dimensionale
'**************************************************************************************
Public ReadOnly Property TotCostiTrasVarDim1(ByVal bolNegative As Boolean) As Long
  Get 
    ' The flag is passed to GetFieldlong unchanged. True asks for the amount with bridator sign
    ' reversed and False for it as stored, so each caller chooses the sign at read time instead of
    ' storing a negated value.
    Return GetFieldlong(Me(dt750_040.TotCostiTrasVarDim1Column), dt750_040.TotCostiTrasVarDim1Column.ColumnName, bolNegative)
  End Get
End Property
'**************************************************************************************
'Totale per la 2^ variabile dimensionale
'**************************************************************************************
Public Property TotCostiTrasVarDim2() As Long
  Get 
    ' The plain and flagged forms share one name and are told apart only by their argument list.
    ' row.TotCostiTrasVarDim2 binds here, while row.TotCostiTrasVarDim2(True) binds to the
    ' read-only overload below. This getter always passes False, so it matches the overload called
    ' with False.
    Return GetFieldlong(Me(dt750_040.TotCostiTrasVarDim2Column), dt750_040.TotCostiTrasVarDim2Column.ColumnName, False)
  End Get
  Set (value As Long) 
    ' The column name comes from the same column object that is indexed. The name handed to the
    ' helper therefore always matches the column being written, even if the column is renamed in
    ' the table.
    SetField(Me(dt750_040.TotCostiTrasVarDim2Column), value, dt750_040.TotCostiTrasVarDim2Column.ColumnName)
  End Set
End Property
''' <summary>
''' Both overloads read the same column as the setter above. A value written there is what this
''' property sees, and the only difference is the sign requested through the flag.
''' </summary>
Public ReadOnly Property TotCostiTrasVarDim2(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.TotCostiTrasVarDim2Column), dt750_040.TotCostiTrasVarDim2Column.ColumnName, bolNegative)
  End Get
End Property
'**************************************************************************************
'Totale per la 3^ variabile dimensionale
'**************************************************************************************
Public Property TotCostiTrasVarDim3() As Long
  Get 
    ' Me(column) uses the DataRow indexer. On a deleted row it throws before the helper is
    ' reached, so these properties only work on rows that are not deleted.
    Return GetFieldlong(Me(dt750_040.TotCostiTrasVarDim3Column), dt750_040.TotCostiTrasVarDim3Column.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.TotCostiTrasVarDim3Column), value, dt750_040.TotCostiTrasVarDim3Column.ColumnName)
  End Set
End Property
Public ReadOnly Property TotCostiTrasVarDim3(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.TotCostiTrasVarDim3Column), dt750_040.TotCostiTrasVarDim3Column.ColumnName, bolNegative)
  End Get
End Property
'Deduz. trasferte di competenza variabile o variaz([l] da ds750_030.obbedor_030.[DedTrasferteVarDim])
'*************************************************************************************
'Deduzione trasferte per la 1^ variabile dimensionale
'*************************************************************************************
Public Property DedTrasferteVarDim1() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.DedTrasferteVarDim1Column), dt750_040.DedTrasferteVarDim1Column.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.DedTrasferteVarDim1Column), value, dt750_040.DedTrasferteVarDim1Column.ColumnName)
  End Set
End Property
Public ReadOnly Property DedTrasferteVarDim1(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.DedTrasferteVarDim1Column), dt750_040.DedTrasferteVarDim1Column.ColumnName, bolNegative)
  End Get
End Property
'**************************************************************************************
'Deduzione trasferte per la 2^ variabile dimensionale
'**************************************************************************************
Public Property DedTrasferteVarDim2() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.DedTrasferteVarDim2Column), dt750_040.DedTrasferteVarDim2Column.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.DedTrasferteVarDim2Column), value, dt750_040.DedTrasferteVarDim2Column.ColumnName)
  End Set
End Property
Public ReadOnly Property DedTrasferteVarDim2(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.DedTrasferteVarDim2Column), dt750_040.DedTrasferteVarDim2Column.ColumnName, bolNegative)
  End Get
End Property
'**************************************************************************************
'Deduzione trasferte per la 3^ variabile dimensionale
'**************************************************************************************
Public Property DedTrasferteVarDim3() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.DedTrasferteVarDim3Column), dt750_040.DedTrasferteVarDim3Column.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.DedTrasferteVarDim3Column), value, dt750_040.DedTrasferteVarDim3Column.ColumnName)
  End Set
End Property
Public ReadOnly Property DedTrasferteVarDim3(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.DedTrasferteVarDim3Column), dt750_040.DedTrasferteVarDim3Column.ColumnName, bolNegative)
  End Get
End Property
'Spese elencate in variaz. al contratto Es. per i lavoro B.U.Camerunr ([l] da ds750_030.obbedor_030.[Cod(Imp)AltVarDim])
'**************************************************************************************
Public Property Cod2AltVarDim() As String
  Get 
    ' Codes are read through GetFieldString and take no sign flag. Only the amount columns have
    ' the flagged read-only overload.
    Return GetFieldString(Me(dt750_040.Cod2AltVarDimColumn), dt750_040.Cod2AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    ' Each code and bridator numbered amount are stored in separate columns, and nothing in this class
    ' links them. Setting Cod2AltVarDim leaves Imp2AltVarDim as it was, so callers have to update
    ' the pair together.
    SetField(Me(dt750_040.Cod2AltVarDimColumn), value, dt750_040.Cod2AltVarDimColumn.ColumnName)
  End Set
End Property
 

''' <summary>
''' Only the number in the name ties this amount to Cod2AltVarDim. Each numbered slot repeats the
''' same set: a code, a plain amount and a flagged read of that amount.
''' </summary>
Public Property Imp2AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp2AltVarDimColumn), dt750_040.Imp2AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp2AltVarDimColumn), value, dt750_040.Imp2AltVarDimColumn.ColumnName)
  End Set
End Property
''' <summary>
''' Read-only: there is no setter taking the flag, so a reversed sign can only be produced when
''' reading and can never be stored through this property.
''' </summary>
Public ReadOnly Property Imp2AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp2AltVarDimColumn), dt750_040.Imp2AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod3AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod3AltVarDimColumn), dt750_040.Cod3AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod3AltVarDimColumn), value, dt750_040.Cod3AltVarDimColumn.ColumnName)
  End Set
End Property
 

Public Property Imp3AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp3AltVarDimColumn), dt750_040.Imp3AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp3AltVarDimColumn), value, dt750_040.Imp3AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp3AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp3AltVarDimColumn), dt750_040.Imp3AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod4AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod4AltVarDimColumn), dt750_040.Cod4AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod4AltVarDimColumn), value, dt750_040.Cod4AltVarDimColumn.ColumnName)
  End Set
End Property
 

Public Property Imp4AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp4AltVarDimColumn), dt750_040.Imp4AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp4AltVarDimColumn), value, dt750_040.Imp4AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp4AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp4AltVarDimColumn), dt750_040.Imp4AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod5AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod5AltVarDimColumn), dt750_040.Cod5AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod5AltVarDimColumn), value, dt750_040.Cod5AltVarDimColumn.ColumnName)
  End Set
End Property
 
''' <summary>
''' Slot 5 alone carries this Short value alongside bridator code and amount. It is read through
''' GetFieldShort without a sign option, and setting it changes neither Cod5AltVarDim nor
''' Imp5AltVarDim.
''' </summary>
Public Property FlagImp5VarDim() As Short
  Get 
    Return GetFieldShort(Me(dt750_040.FlagImp5VarDimColumn), dt750_040.FlagImp5VarDimColumn.ColumnName)
  End Get
  Set (value As Short) 
    SetField(Me(dt750_040.FlagImp5VarDimColumn), value, dt750_040.FlagImp5VarDimColumn.ColumnName)
  End Set
End Property

''' <summary>
''' Writes go to the amount column only. The flag above is kept in bridator own column and has to be set
''' separately when the amount changes.
''' </summary>
Public Property Imp5AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp5AltVarDimColumn), dt750_040.Imp5AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp5AltVarDimColumn), value, dt750_040.Imp5AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp5AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp5AltVarDimColumn), dt750_040.Imp5AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod6AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod6AltVarDimColumn), dt750_040.Cod6AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod6AltVarDimColumn), value, dt750_040.Cod6AltVarDimColumn.ColumnName)
  End Set
End Property
 

Public Property Imp6AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp6AltVarDimColumn), dt750_040.Imp6AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp6AltVarDimColumn), value, dt750_040.Imp6AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp6AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp6AltVarDimColumn), dt750_040.Imp6AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod7AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod7AltVarDimColumn), dt750_040.Cod7AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod7AltVarDimColumn), value, dt750_040.Cod7AltVarDimColumn.ColumnName)
  End Set
End Property
 

Public Property Imp7AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp7AltVarDimColumn), dt750_040.Imp7AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp7AltVarDimColumn), value, dt750_040.Imp7AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp7AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp7AltVarDimColumn), dt750_040.Imp7AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod8AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod8AltVarDimColumn), dt750_040.Cod8AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod8AltVarDimColumn), value, dt750_040.Cod8AltVarDimColumn.ColumnName)
  End Set
End Property
 

Public Property Imp8AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp8AltVarDimColumn), dt750_040.Imp8AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp8AltVarDimColumn), value, dt750_040.Imp8AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp8AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp8AltVarDimColumn), dt750_040.Imp8AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod9AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod9AltVarDimColumn), dt750_040.Cod9AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod9AltVarDimColumn), value, dt750_040.Cod9AltVarDimColumn.ColumnName)
  End Set
End Property
 

Public Property Imp9AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp9AltVarDimColumn), dt750_040.Imp9AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp9AltVarDimColumn), value, dt750_040.Imp9AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp9AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp9AltVarDimColumn), dt750_040.Imp9AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod10AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod10AltVarDimColumn), dt750_040.Cod10AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod10AltVarDimColumn), value, dt750_040.Cod10AltVarDimColumn.ColumnName)
  End Set
End Property
 

Public Property Imp10AltVarDim() As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp10AltVarDimColumn), dt750_040.Imp10AltVarDimColumn.ColumnName, False)
  End Get
  Set (value As Long) 
    SetField(Me(dt750_040.Imp10AltVarDimColumn), value, dt750_040.Imp10AltVarDimColumn.ColumnName)
  End Set
End Property
Public ReadOnly Property Imp10AltVarDim(ByVal bolNegative As Boolean) As Long
  Get 
    Return GetFieldlong(Me(dt750_040.Imp10AltVarDimColumn), dt750_040.Imp10AltVarDimColumn.ColumnName, bolNegative)
  End Get
End Property

 
Public Property Cod12AltVarDim() As String
  Get 
    Return GetFieldString(Me(dt750_040.Cod12AltVarDimColumn), dt750_040.Cod12AltVarDimColumn.ColumnName)
  End Get
  Set (value As String) 
    SetField(Me(dt750_040.Cod12AltVarDimColumn), value, dt750_040.Cod12AltVarDimColumn.ColumnName)
  End Set
End Property
 
        
    End Class
  End Class    

Partial Public Class ds750_040
    Inherits DataSetBase
    
    Partial Public Class _750_040Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Each amount follows one pattern: a read-write property with no arguments and a read-only
        ''' overload that takes bolNegative. The getter, the setter and the overload must all name
        ''' the same column object and the same ColumnName. Otherwise one form reads or writes a
        ''' different field, and nothing reports an error.
        ''' </summary>
        Public Property CompProfArtc1() As Long
            Get
                ' The column is passed twice: once to fetch the row value through Me(column) and
                ' once by name for the helper. Both must come from the same column, or the value
                ' and the name no longer match.
                Return Me.GetFieldlong(Me(Me.dt750_040.CompProfArtc1Column), Me.dt750_040.CompProfArtc1Column.ColumnName, False)
            End Get
            Set
                ' Amounts are whole numbers. Because Option Strict is Off, a caller can assign a
                ' fractional value, which is converted to Long with round-half-to-even before it
                ' gets here. For example, 12.5 is stored as 12 and 13.5 as 14, so round explicitly
                ' first if another rule is wanted.
                Me.SetField(Me(Me.dt750_040.CompProfArtc1Column), value, Me.dt750_040.CompProfArtc1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This read-only overload hands the caller's bolNegative straight to GetFieldlong. The
        ''' parameterless getter passes False, so CompProfArtc1 and CompProfArtc1(False) make the
        ''' same call. Writing is possible only through the parameterless form.
        ''' </summary>
        Public ReadOnly Property CompProfArtc1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CompProfArtc1Column), Me.dt750_040.CompProfArtc1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' RettCompensi is bridator own column. It is not worked out here from CompProfArtc1 or
        ''' CompProfArtc2, so changing those leaves it as it is.
        ''' </summary>
        Public Property RettCompensi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.RettCompensiColumn), Me.dt750_040.RettCompensiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.RettCompensiColumn), value, Me.dt750_040.RettCompensiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RettCompensi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.RettCompensiColumn), Me.dt750_040.RettCompensiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' CompProfArtc2 has bridator own column, separate from CompProfArtc1. Writing one never touches
        ''' the other.
        ''' </summary>
        Public Property CompProfArtc2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CompProfArtc2Column), Me.dt750_040.CompProfArtc2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.CompProfArtc2Column), value, Me.dt750_040.CompProfArtc2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CompProfArtc2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CompProfArtc2Column), Me.dt750_040.CompProfArtc2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' CostiAttEsRE, CostiAttEsRettc1 and CostiAttEs are three independent columns. None is
        ''' derived from the others in this row, so a caller that needs them consistent must set
        ''' each one.
        ''' </summary>
        Public Property CostiAttEsRE() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiAttEsREColumn), Me.dt750_040.CostiAttEsREColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.CostiAttEsREColumn), value, Me.dt750_040.CostiAttEsREColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostiAttEsRE(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiAttEsREColumn), Me.dt750_040.CostiAttEsREColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CostiAttEsRettc1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiAttEsRettc1Column), Me.dt750_040.CostiAttEsRettc1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.CostiAttEsRettc1Column), value, Me.dt750_040.CostiAttEsRettc1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostiAttEsRettc1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiAttEsRettc1Column), Me.dt750_040.CostiAttEsRettc1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CostiAttEs() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiAttEsColumn), Me.dt750_040.CostiAttEsColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.CostiAttEsColumn), value, Me.dt750_040.CostiAttEsColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostiAttEs(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiAttEsColumn), Me.dt750_040.CostiAttEsColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' ValProdArti stands alone and is not part of the numbered ValProd grid that follows.
        ''' </summary>
        Public Property ValProdArti() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdArtiColumn), Me.dt750_040.ValProdArtiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdArtiColumn), value, Me.dt750_040.ValProdArtiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdArti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdArtiColumn), Me.dt750_040.ValProdArtiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' ValProdS1C1 through ValProdS4C3 use one numbering, S1 to S4 by C1 to C3, which gives
        ''' twelve pairs of accessors. Adding a cell means adding both properties and a matching
        ''' column on the table.
        ''' </summary>
        Public Property ValProdS1C1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS1C1Column), Me.dt750_040.ValProdS1C1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS1C1Column), value, Me.dt750_040.ValProdS1C1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS1C1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS1C1Column), Me.dt750_040.ValProdS1C1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS1C2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS1C2Column), Me.dt750_040.ValProdS1C2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS1C2Column), value, Me.dt750_040.ValProdS1C2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS1C2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS1C2Column), Me.dt750_040.ValProdS1C2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS1C3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS1C3Column), Me.dt750_040.ValProdS1C3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS1C3Column), value, Me.dt750_040.ValProdS1C3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS1C3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS1C3Column), Me.dt750_040.ValProdS1C3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The S2 group repeats the S1 layout. Only the column referenced changes, so check the
        ''' digits when copying a block.
        ''' </summary>
        Public Property ValProdS2C1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS2C1Column), Me.dt750_040.ValProdS2C1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS2C1Column), value, Me.dt750_040.ValProdS2C1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS2C1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS2C1Column), Me.dt750_040.ValProdS2C1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS2C2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS2C2Column), Me.dt750_040.ValProdS2C2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS2C2Column), value, Me.dt750_040.ValProdS2C2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS2C2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS2C2Column), Me.dt750_040.ValProdS2C2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS2C3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS2C3Column), Me.dt750_040.ValProdS2C3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS2C3Column), value, Me.dt750_040.ValProdS2C3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS2C3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS2C3Column), Me.dt750_040.ValProdS2C3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The S3 group has the same layout. A digit copied wrongly here would bind to an existing
        ''' S1 or S2 column and compile without complaint.
        ''' </summary>
        Public Property ValProdS3C1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS3C1Column), Me.dt750_040.ValProdS3C1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS3C1Column), value, Me.dt750_040.ValProdS3C1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS3C1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS3C1Column), Me.dt750_040.ValProdS3C1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS3C2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS3C2Column), Me.dt750_040.ValProdS3C2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS3C2Column), value, Me.dt750_040.ValProdS3C2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS3C2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS3C2Column), Me.dt750_040.ValProdS3C2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS3C3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS3C3Column), Me.dt750_040.ValProdS3C3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS3C3Column), value, Me.dt750_040.ValProdS3C3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS3C3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS3C3Column), Me.dt750_040.ValProdS3C3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The S4 group has the same layout as S1 to S3.
        ''' </summary>
        Public Property ValProdS4C1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4C1Column), Me.dt750_040.ValProdS4C1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS4C1Column), value, Me.dt750_040.ValProdS4C1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS4C1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4C1Column), Me.dt750_040.ValProdS4C1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS4C2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4C2Column), Me.dt750_040.ValProdS4C2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS4C2Column), value, Me.dt750_040.ValProdS4C2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS4C2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4C2Column), Me.dt750_040.ValProdS4C2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS4C3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4C3Column), Me.dt750_040.ValProdS4C3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS4C3Column), value, Me.dt750_040.ValProdS4C3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS4C3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4C3Column), Me.dt750_040.ValProdS4C3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' ValProdS4MIIC1 to ValProdS4MIIC3 are three further columns next to the S4 ones. They are
        ''' separate fields from ValProdS4C1 to ValProdS4C3, and writing one set does not change the
        ''' other.
        ''' </summary>
        Public Property ValProdS4MIIC1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4MIIC1Column), Me.dt750_040.ValProdS4MIIC1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS4MIIC1Column), value, Me.dt750_040.ValProdS4MIIC1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' As with every overload here, bolNegative is only passed through. What it changes in the
        ''' returned value is decided by GetFieldlong, not by this row.
        ''' </summary>
        Public ReadOnly Property ValProdS4MIIC1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4MIIC1Column), Me.dt750_040.ValProdS4MIIC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS4MIIC2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4MIIC2Column), Me.dt750_040.ValProdS4MIIC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS4MIIC2Column), value, Me.dt750_040.ValProdS4MIIC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ValProdS4MIIC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4MIIC2Column), Me.dt750_040.ValProdS4MIIC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdS4MIIC3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4MIIC3Column), Me.dt750_040.ValProdS4MIIC3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdS4MIIC3Column), value, Me.dt750_040.ValProdS4MIIC3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is the last amount in the row. A new amount needs the same pair of accessors and a
        ''' column on the table under the same name.
        ''' </summary>
        Public ReadOnly Property ValProdS4MIIC3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdS4MIIC3Column), Me.dt750_040.ValProdS4MIIC3Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class

Partial Public Class ds750_040
    Inherits DataSetBase

    Partial Public Class _750_040Row
        Inherits DataRowBase
        ''' <summary>
        ''' Each amount is a pair of properties. This one always reads with bolNegative set to False
        ''' and is the only write path. The overload below reads the same column and passes on the
        ''' caller's flag. The pairs that follow repeat this shape for other columns.
        ''' </summary>
        Public Property ValProdS5C1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdS5C1Column), dt750_040.ValProdS5C1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' Every setter in this row hands SetField the current cell, the new value and the
                ' column name in the same order. A change to how values are stored belongs there,
                ' not in each property.
                Me.SetField(Me.Item(dt750_040.ValProdS5C1Column), Value, dt750_040.ValProdS5C1Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload is read-only because it shares bridator column with the property above, so
        ''' writes go through that setter.
        ''' </summary>
        Public ReadOnly Property ValProdS5C1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdS5C1Column), dt750_040.ValProdS5C1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValProdS5C2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdS5C2Column), dt750_040.ValProdS5C2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.ValProdS5C2Column), Value, dt750_040.ValProdS5C2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValProdS5C2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdS5C2Column), dt750_040.ValProdS5C2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValProdS5C3() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdS5C3Column), dt750_040.ValProdS5C3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.ValProdS5C3Column), Value, dt750_040.ValProdS5C3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValProdS5C3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdS5C3Column), dt750_040.ValProdS5C3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotValProdNetc_3() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.TotValProdNetc_3Column), dt750_040.TotValProdNetc_3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.TotValProdNetc_3Column), Value, dt750_040.TotValProdNetc_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotValProdNetc_3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.TotValProdNetc_3Column), dt750_040.TotValProdNetc_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedArt11C1LettA() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedArt11C1LettAColumn), dt750_040.DedArt11C1LettAColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedArt11C1LettAColumn), Value, dt750_040.DedArt11C1LettAColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedArt11C1LettA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedArt11C1LettAColumn), dt750_040.DedArt11C1LettAColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedArt11c_4Bis() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedArt11c_4BisColumn), dt750_040.DedArt11c_4BisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedArt11c_4BisColumn), Value, dt750_040.DedArt11c_4BisColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedArt11c_4Bis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedArt11c_4BisColumn), dt750_040.DedArt11c_4BisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedCosResPersDip() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedCosResPersDipColumn), dt750_040.DedCosResPersDipColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedCosResPersDipColumn), Value, dt750_040.DedCosResPersDipColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedCosResPersDip(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedCosResPersDipColumn), dt750_040.DedCosResPersDipColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DeduzRicercatori() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DeduzRicercatoriColumn), dt750_040.DeduzRicercatoriColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DeduzRicercatoriColumn), Value, dt750_040.DeduzRicercatoriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DeduzRicercatori(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DeduzRicercatoriColumn), dt750_040.DeduzRicercatoriColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedContrCons() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedContrConsColumn), dt750_040.DedContrConsColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedContrConsColumn), Value, dt750_040.DedContrConsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedContrCons(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedContrConsColumn), dt750_040.DedContrConsColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Only the setter limits the range; the getter returns whatever the column holds,
        ''' including values written to the row or table without going through this property.
        ''' </summary>
        Public Property FlagIC66IS5() As Short
            Get
                ' GetFieldShort takes no bolNegative argument, so the Short columns have no
                ' signed-read overload.
                Return Me.GetFieldShort(Me.Item(dt750_040.FlagIC66IS5Column), dt750_040.FlagIC66IS5Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Short.ToString produces only digits and an optional minus sign, and the digits
                ' in "0|1|2" are separated by bars, so this substring test passes exactly 0, 1 and
                ' 2. For example, 12 gives "12" and -1 gives "-1", and neither appears in the
                ' string.
                If Not "0|1|2".Contains(Value.ToString) Then
                    ' A rejected value opens a modal message box naming the value and the column,
                    ' so this setter needs an environment that can show one. With Value = 3 the
                    ' text starts "Il valore 3 non e' un valore ammesso".
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FlagIC66IS5 della tabella 750_040", Value.ToString))
                    ' Returning here leaves the stored flag unchanged and raises no exception, so
                    ' the caller gets no signal that the assignment was dropped; read the property
                    ' back if the outcome matters.
                    Return
                End If
                Me.SetField(Me.Item(dt750_040.FlagIC66IS5Column), Value, dt750_040.FlagIC66IS5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Unlike the flag above, this day count is written with no range check, so any Short,
        ''' negative ones included, reaches the column.
        ''' </summary>
        Public Property GiorniIC66IS5() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_040.GiorniIC66IS5Column), dt750_040.GiorniIC66IS5Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me.Item(dt750_040.GiorniIC66IS5Column), Value, dt750_040.GiorniIC66IS5Column.ColumnName)
            End Set
        End Property

        Public Property UltDeduzione() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.UltDeduzioneColumn), dt750_040.UltDeduzioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.UltDeduzioneColumn), Value, dt750_040.UltDeduzioneColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property UltDeduzione(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.UltDeduzioneColumn), dt750_040.UltDeduzioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property UltDedEsclGEIE() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.UltDedEsclGEIEColumn), dt750_040.UltDedEsclGEIEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.UltDedEsclGEIEColumn), Value, dt750_040.UltDedEsclGEIEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property UltDedEsclGEIE(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.UltDedEsclGEIEColumn), dt750_040.UltDedEsclGEIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValoreProdNetta() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValoreProdNettaColumn), dt750_040.ValoreProdNettaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.ValoreProdNettaColumn), Value, dt750_040.ValoreProdNettaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValoreProdNetta(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValoreProdNettaColumn), dt750_040.ValoreProdNettaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValProdNettaPrec() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdNettaPrecColumn), dt750_040.ValProdNettaPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.ValProdNettaPrecColumn), Value, dt750_040.ValProdNettaPrecColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValProdNettaPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdNettaPrecColumn), dt750_040.ValProdNettaPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValProdNettaCorr() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdNettaCorrColumn), dt750_040.ValProdNettaCorrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.ValProdNettaCorrColumn), Value, dt750_040.ValProdNettaCorrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValProdNettaCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.ValProdNettaCorrColumn), dt750_040.ValProdNettaCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiPrecBis() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CostiPrecBisColumn), dt750_040.CostiPrecBisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.CostiPrecBisColumn), Value, dt750_040.CostiPrecBisColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CostiPrecBis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CostiPrecBisColumn), dt750_040.CostiPrecBisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiLavAssPrec() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CostiLavAssPrecColumn), dt750_040.CostiLavAssPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.CostiLavAssPrecColumn), Value, dt750_040.CostiLavAssPrecColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CostiLavAssPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CostiLavAssPrecColumn), dt750_040.CostiLavAssPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedSpettPrec1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettPrec1Column), dt750_040.DedSpettPrec1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedSpettPrec1Column), Value, dt750_040.DedSpettPrec1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedSpettPrec1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettPrec1Column), dt750_040.DedSpettPrec1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedSpettCorr1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettCorr1Column), dt750_040.DedSpettCorr1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedSpettCorr1Column), Value, dt750_040.DedSpettCorr1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedSpettCorr1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettCorr1Column), dt750_040.DedSpettCorr1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedSpettPrec6() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettPrec6Column), dt750_040.DedSpettPrec6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedSpettPrec6Column), Value, dt750_040.DedSpettPrec6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedSpettPrec6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettPrec6Column), dt750_040.DedSpettPrec6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedSpettCorr6() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettCorr6Column), dt750_040.DedSpettCorr6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedSpettCorr6Column), Value, dt750_040.DedSpettCorr6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DedSpettCorr6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettCorr6Column), dt750_040.DedSpettCorr6Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This amount has only the parameterless accessor, so reads always pass False for
        ''' bolNegative and no overload exists to pass True.
        ''' </summary>
        Public Property DedSpettPrec8() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.DedSpettPrec8Column), dt750_040.DedSpettPrec8Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(dt750_040.DedSpettPrec8Column), Value, dt750_040.DedSpettPrec8Column.ColumnName)
            End Set
        End Property
    End Class
End Class

Partial Public Class ds750_040
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Sign-aware reads are overloads with the same name taking bolNegative, which is passed
        ''' unchanged to GetFieldlong; the parameterless form of each amount always passes False.
        ''' </summary>
        Public ReadOnly Property DedSpettPrec8(bolNegative As Boolean) As Long
            Get
                ' The raw cell value and the column name both go to the helper, so how DBNull or
                ' an unexpected type is turned into a number is decided there, not in this row.
                Return Me.GetFieldlong(Me(Me.dt750_040.DedSpettPrec8Column), Me.dt750_040.DedSpettPrec8Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Write and default read for this amount; writes go through SetField with the column name,
        ''' so whatever the base row does on a change applies to every property here alike.
        ''' </summary>
        Public Property DedSpettCorr8() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedSpettCorr8Column), Me.dt750_040.DedSpettCorr8Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.DedSpettCorr8Column), value, Me.dt750_040.DedSpettCorr8Column.ColumnName)

            End Set
        End Property


        ''' <summary>
        ''' Passing an argument selects this read-only overload; with no argument the read-write
        ''' property above is used, so assignments can only target that one.
        ''' </summary>
        Public ReadOnly Property DedSpettCorr8(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedSpettCorr8Column), Me.dt750_040.DedSpettCorr8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedSpettPrec7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedSpettPrec7Column), Me.dt750_040.DedSpettPrec7Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.DedSpettPrec7Column), value, Me.dt750_040.DedSpettPrec7Column.ColumnName)

            End Set
        End Property


        Public ReadOnly Property DedSpettPrec7(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedSpettPrec7Column), Me.dt750_040.DedSpettPrec7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedSpettCorr7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedSpettCorr7Column), Me.dt750_040.DedSpettCorr7Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.DedSpettCorr7Column), value, Me.dt750_040.DedSpettCorr7Column.ColumnName)

            End Set
        End Property


        Public ReadOnly Property DedSpettCorr7(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedSpettCorr7Column), Me.dt750_040.DedSpettCorr7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiLavAssPrecBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiLavAssPrecBisColumn), Me.dt750_040.CostiLavAssPrecBisColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.CostiLavAssPrecBisColumn), value, Me.dt750_040.CostiLavAssPrecBisColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property CostiLavAssPrecBis(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiLavAssPrecBisColumn), Me.dt750_040.CostiLavAssPrecBisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiLavAssCorrBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiLavAssCorrBisColumn), Me.dt750_040.CostiLavAssCorrBisColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.CostiLavAssCorrBisColumn), value, Me.dt750_040.CostiLavAssCorrBisColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property CostiLavAssCorrBis(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiLavAssCorrBisColumn), Me.dt750_040.CostiLavAssCorrBisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OneriFinPrecBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.OneriFinPrecBisColumn), Me.dt750_040.OneriFinPrecBisColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.OneriFinPrecBisColumn), value, Me.dt750_040.OneriFinPrecBisColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property OneriFinPrecBis(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.OneriFinPrecBisColumn), Me.dt750_040.OneriFinPrecBisColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OneriFinPrec() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.OneriFinPrecColumn), Me.dt750_040.OneriFinPrecColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.OneriFinPrecColumn), value, Me.dt750_040.OneriFinPrecColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property OneriFinPrec(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.OneriFinPrecColumn), Me.dt750_040.OneriFinPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This quota is stored as Decimal and read with GetFieldDec, so it keeps the fractional
        ''' digits that the Long amounts around it cannot hold; moving it to Long would truncate
        ''' them.
        ''' </summary>
        Public Property QuoCostEsPrec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_040.QuoCostEsPrecColumn), Me.dt750_040.QuoCostEsPrecColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_040.QuoCostEsPrecColumn), value, Me.dt750_040.QuoCostEsPrecColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property QuoCostEsPrec(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_040.QuoCostEsPrecColumn), Me.dt750_040.QuoCostEsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuoCostEsCorr() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_040.QuoCostEsCorrColumn), Me.dt750_040.QuoCostEsCorrColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_040.QuoCostEsCorrColumn), value, Me.dt750_040.QuoCostEsCorrColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property QuoCostEsCorr(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_040.QuoCostEsCorrColumn), Me.dt750_040.QuoCostEsCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IRAPDovCorr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IRAPDovCorrColumn), Me.dt750_040.IRAPDovCorrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.IRAPDovCorrColumn), value, Me.dt750_040.IRAPDovCorrColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property IRAPDovCorr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IRAPDovCorrColumn), Me.dt750_040.IRAPDovCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike OpzDedIRAP and RipContrAssi, this Short flag is written without a range check, so
        ''' any Short value reaches the row.
        ''' </summary>
        Public Property AccVerLordo_Flag() As Short
            Get
                ' GetFieldShort takes no bolNegative argument, so flags and options have no
                ' sign-aware overload.
                Return Me.GetFieldShort(Me(Me.dt750_040.AccVerLordo_FlagColumn), Me.dt750_040.AccVerLordo_FlagColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me(Me.dt750_040.AccVerLordo_FlagColumn), value, Me.dt750_040.AccVerLordo_FlagColumn.ColumnName)

            End Set
        End Property

        Public Property AccVerLordo() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AccVerLordoColumn), Me.dt750_040.AccVerLordoColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.AccVerLordoColumn), value, Me.dt750_040.AccVerLordoColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property AccVerLordo(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AccVerLordoColumn), Me.dt750_040.AccVerLordoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DovutoIrapIRPrec() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DovutoIrapIRPrecColumn), Me.dt750_040.DovutoIrapIRPrecColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.DovutoIrapIRPrecColumn), value, Me.dt750_040.DovutoIrapIRPrecColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property DovutoIrapIRPrec(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DovutoIrapIRPrecColumn), Me.dt750_040.DovutoIrapIRPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SaldoIrapPrec() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SaldoIrapPrecColumn), Me.dt750_040.SaldoIrapPrecColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.SaldoIrapPrecColumn), value, Me.dt750_040.SaldoIrapPrecColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property SaldoIrapPrec(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SaldoIrapPrecColumn), Me.dt750_040.SaldoIrapPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalIRAPRavv() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SalIRAPRavvColumn), Me.dt750_040.SalIRAPRavvColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.SalIRAPRavvColumn), value, Me.dt750_040.SalIRAPRavvColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property SalIRAPRavv(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.SalIRAPRavvColumn), Me.dt750_040.SalIRAPRavvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AccVerRavv() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AccVerRavvColumn), Me.dt750_040.AccVerRavvColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.AccVerRavvColumn), value, Me.dt750_040.AccVerRavvColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property AccVerRavv(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AccVerRavvColumn), Me.dt750_040.AccVerRavvColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Option field limited to the entries of bridator combo, 0, 1 or 2; the getter reads whatever
        ''' the row holds, including values stored by other paths.
        ''' </summary>
        Public Property OpzDedIRAP() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.OpzDedIRAPColumn), Me.dt750_040.OpzDedIRAPColumn.ColumnName)
            End Get
            Set(value As Short)
                ' The check is a substring test on the value's decimal text. Digits never contain
                ' the separator, so only "0", "1" and "2" match; for example 12 gives "12", which
                ' is not in "0|1|2", and -1 gives "-1", which is rejected too.
                If Not "0|1|2".Contains(value.ToString) Then
                    ' A rejected value shows a modal message and returns without throwing, so the
                    ' row keeps bridator previous value and the caller is never told the write was
                    ' refused; the assignment does not finish until the message is dismissed.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna OpzDedIRAP della tabella 750_040", value.ToString), MsgBoxStyle.OkOnly)
                Else
                    ' Only a value that passed the check reaches the row.
                    Me.SetField(Me(Me.dt750_040.OpzDedIRAPColumn), value, Me.dt750_040.OpzDedIRAPColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property DedCod12() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCod12Column), Me.dt750_040.DedCod12Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.DedCod12Column), value, Me.dt750_040.DedCod12Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property DedCod12(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCod12Column), Me.dt750_040.DedCod12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedCod33() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCod33Column), Me.dt750_040.DedCod33Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.DedCod33Column), value, Me.dt750_040.DedCod33Column.ColumnName)

            End Set
        End Property


        Public ReadOnly Property DedCod33(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCod33Column), Me.dt750_040.DedCod33Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RipContrAssi() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.RipContrAssiColumn), Me.dt750_040.RipContrAssiColumn.ColumnName)
            End Get
            Set(value As Short)
                ' Same rule as OpzDedIRAP: only 0, 1 or 2 are stored, and anything else shows the
                ' message and leaves the cell unchanged.
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna RipContrAssi della tabella 750_040", value.ToString), MsgBoxStyle.OkOnly)
                Else
                    Me.SetField(Me(Me.dt750_040.RipContrAssiColumn), value, Me.dt750_040.RipContrAssiColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property IS1c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS1c2Column), Me.dt750_040.IS1c2Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.IS1c2Column), value, Me.dt750_040.IS1c2Column.ColumnName)

            End Set
        End Property


        Public ReadOnly Property IS1c2(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS1c2Column), Me.dt750_040.IS1c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS4DiCuiAdd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS4DiCuiAddColumn), Me.dt750_040.IS4DiCuiAddColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dt750_040.IS4DiCuiAddColumn), value, Me.dt750_040.IS4DiCuiAddColumn.ColumnName)

            End Set
        End Property


        Public ReadOnly Property IS4DiCuiAdd(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS4DiCuiAddColumn), Me.dt750_040.IS4DiCuiAddColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_040
    Inherits DataSetBase

    Partial Public Class _750_040Row
        Inherits DataRowBase

        ''' <summary>
        ''' Amount stored in column IS4c3. The plain getter always passes False as the negative
        ''' option, so it returns the same value as IS4c3(False). Every other Long property in this
        ''' row follows the same getter, overload and setter pattern.
        ''' </summary>
        Public Property IS4c3 As Long
            Get
                ' GetFieldlong receives the cell's current content, the column name and the
                ' negative option. It does not receive the column object itself.
                Return Me.GetFieldlong(Me(Me.dt750_040.IS4c3Column), Me.dt750_040.IS4c3Column.ColumnName, False)
            End Get
            Set
                ' The first argument is the cell's current content read through the row indexer,
                ' not the column. SetField therefore sees the old value next to the new one and
                ' the column name.
                Me.SetField(Me(Me.dt750_040.IS4c3Column), value, Me.dt750_040.IS4c3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that lets a caller pick the negative handling on each read. Writes
        ''' always go through the parameterless property, because this overload has no setter.
        ''' </summary>
        Public ReadOnly Property IS4c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS4c3Column), Me.dt750_040.IS4c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS5Posit As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS5PositColumn), Me.dt750_040.IS5PositColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS5PositColumn), value, Me.dt750_040.IS5PositColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS5Posit(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS5PositColumn), Me.dt750_040.IS5PositColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS5c2 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS5c2Column), Me.dt750_040.IS5c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS5c2Column), value, Me.dt750_040.IS5c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS5c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS5c2Column), Me.dt750_040.IS5c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property LavStag As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.LavStagColumn), Me.dt750_040.LavStagColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.LavStagColumn), value, Me.dt750_040.LavStagColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property LavStag(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.LavStagColumn), Me.dt750_040.LavStagColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedCosRes As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCosResColumn), Me.dt750_040.DedCosResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.DedCosResColumn), value, Me.dt750_040.DedCosResColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedCosRes(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCosResColumn), Me.dt750_040.DedCosResColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS8 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS8Column), Me.dt750_040.IS8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS8Column), value, Me.dt750_040.IS8Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS8Column), Me.dt750_040.IS8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS9 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS9Column), Me.dt750_040.IS9Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS9Column), value, Me.dt750_040.IS9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS9Column), Me.dt750_040.IS9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS10 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS10Column), Me.dt750_040.IS10Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS10Column), value, Me.dt750_040.IS10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS10Column), Me.dt750_040.IS10Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text column read with GetFieldString, which takes no negative option, so this property
        ''' has no overload with bolNegative.
        ''' </summary>
        Public Property ISIICasPar As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.ISIICasParColumn), Me.dt750_040.ISIICasParColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ISIICasParColumn), value, Me.dt750_040.ISIICasParColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' IS11c1 and IS11c2 are two separate columns. Writing one never changes the other.
        ''' </summary>
        Public Property IS11c1 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS11c1Column), Me.dt750_040.IS11c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS11c1Column), value, Me.dt750_040.IS11c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS11c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS11c1Column), Me.dt750_040.IS11c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS11c2 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS11c2Column), Me.dt750_040.IS11c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS11c2Column), value, Me.dt750_040.IS11c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS11c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS11c2Column), Me.dt750_040.IS11c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS16 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS16Column), Me.dt750_040.IS16Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS16Column), value, Me.dt750_040.IS16Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS16(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS16Column), Me.dt750_040.IS16Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Kept in bridator own column, apart from IS17. Setting IS17DaContab leaves IS17 unchanged and
        ''' the reverse also holds, so code that needs the two to agree must write both.
        ''' </summary>
        Public Property IS17DaContab As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS17DaContabColumn), Me.dt750_040.IS17DaContabColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS17DaContabColumn), value, Me.dt750_040.IS17DaContabColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS17DaContab(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS17DaContabColumn), Me.dt750_040.IS17DaContabColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The negative option given to the overload below affects only this read. The getter
        ''' passes it straight to GetFieldlong, and this property's getter always uses False.
        ''' </summary>
        Public Property IS17 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS17Column), Me.dt750_040.IS17Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS17Column), value, Me.dt750_040.IS17Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS17(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS17Column), Me.dt750_040.IS17Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Kept in bridator own column, apart from IS18. Setting either one does not update the other.
        ''' </summary>
        Public Property IS18DaContab As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS18DaContabColumn), Me.dt750_040.IS18DaContabColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS18DaContabColumn), value, Me.dt750_040.IS18DaContabColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS18DaContab(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS18DaContabColumn), Me.dt750_040.IS18DaContabColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS18 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS18Column), Me.dt750_040.IS18Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS18Column), value, Me.dt750_040.IS18Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS18(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS18Column), Me.dt750_040.IS18Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Short column read with GetFieldShort, which takes no negative option, so there is no
        ''' overload. It is stored separately from the IS19 amount, and neither setter touches the
        ''' other column.
        ''' </summary>
        Public Property IS19calc As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.IS19calcColumn), Me.dt750_040.IS19calcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS19calcColumn), value, Me.dt750_040.IS19calcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Amount column distinct from IS19calc. Writing IS19 leaves IS19calc as it was.
        ''' </summary>
        Public Property IS19 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS19Column), Me.dt750_040.IS19Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS19Column), value, Me.dt750_040.IS19Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS19(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS19Column), Me.dt750_040.IS19Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Short flag stored in bridator own column, separate from the Esonero text. This row never
        ''' derives one from the other, so changing FlagEsonero alone leaves Esonero as it was.
        ''' </summary>
        Public Property FlagEsonero As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_040.FlagEsoneroColumn), Me.dt750_040.FlagEsoneroColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.FlagEsoneroColumn), value, Me.dt750_040.FlagEsoneroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Text column read through GetFieldString with no negative option. Bridator content is
        ''' independent of FlagEsonero within this row.
        ''' </summary>
        Public Property Esonero As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.EsoneroColumn), Me.dt750_040.EsoneroColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.EsoneroColumn), value, Me.dt750_040.EsoneroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' IS20, IS29, IS30 and IS31 each map to a column of the same name. A renamed column in the
        ''' table must be renamed here in the getter, the overload and the setter together.
        ''' </summary>
        Public Property IS20 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS20Column), Me.dt750_040.IS20Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS20Column), value, Me.dt750_040.IS20Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS20(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS20Column), Me.dt750_040.IS20Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS29 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS29Column), Me.dt750_040.IS29Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS29Column), value, Me.dt750_040.IS29Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS29(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS29Column), Me.dt750_040.IS29Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS30 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS30Column), Me.dt750_040.IS30Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS30Column), value, Me.dt750_040.IS30Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS30(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS30Column), Me.dt750_040.IS30Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IS31 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS31Column), Me.dt750_040.IS31Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IS31Column), value, Me.dt750_040.IS31Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IS31(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IS31Column), Me.dt750_040.IS31Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Last amount of the section. It uses the same three members as the others: a getter with
        ''' False, a read-only overload with bolNegative, and a setter through SetField.
        ''' </summary>
        Public Property AltRegImposta As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltRegImpostaColumn), Me.dt750_040.AltRegImpostaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.AltRegImpostaColumn), value, Me.dt750_040.AltRegImpostaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltRegImposta(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltRegImpostaColumn), Me.dt750_040.AltRegImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class

Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Amount columns come in pairs: this read-write property and a read-only overload with the
        ''' same name that takes bolNegative.
        ''' </summary>
        Public Property AltRegTotImpo() As Long
            Get
                ' The plain getter is the same read as the overload below with bolNegative fixed
                ' to False, so both forms stay consistent only while they call GetFieldlong the
                ' same way.
                Return Me.GetFieldlong(Me.Item(dt750_040.AltRegTotImpoColumn), dt750_040.AltRegTotImpoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.AltRegTotImpoColumn), value, dt750_040.AltRegTotImpoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Callers that need sign handling pass bolNegative here; this form has no setter, so
        ''' writes always go through the parameterless property.
        ''' </summary>
        ReadOnly Property AltRegTotImpo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.AltRegTotImpoColumn), dt750_040.AltRegTotImpoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltRegAccoRid() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.AltRegAccoRidColumn), dt750_040.AltRegAccoRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.AltRegAccoRidColumn), value, dt750_040.AltRegAccoRidColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property AltRegAccoRid(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.AltRegAccoRidColumn), dt750_040.AltRegAccoRidColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The text option fields are written as given, with no check against a list of allowed
        ''' values, unlike the coded Short fields below.
        ''' </summary>
        Public Property IS33Opzione() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.IS33OpzioneColumn), dt750_040.IS33OpzioneColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.IS33OpzioneColumn), value, dt750_040.IS33OpzioneColumn.ColumnName)
            End Set
        End Property
        Public Property IS33Revoca() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.IS33RevocaColumn), dt750_040.IS33RevocaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.IS33RevocaColumn), value, dt750_040.IS33RevocaColumn.ColumnName)
            End Set
        End Property
        Public Property OpzIrapBil() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.OpzIrapBilColumn), dt750_040.OpzIrapBilColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.OpzIrapBilColumn), value, dt750_040.OpzIrapBilColumn.ColumnName)
            End Set
        End Property
        Public Property FlagOpzArt5bis() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.FlagOpzArt5bisColumn), dt750_040.FlagOpzArt5bisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.FlagOpzArt5bisColumn), value, dt750_040.FlagOpzArt5bisColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Coded option fields are Short, and their setters check the value against the codes their
        ''' combo box offers before storing it.
        ''' </summary>
        Public Property FlagIS35() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_040.FlagIS35Column), dt750_040.FlagIS35Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This is a substring test on a pipe-separated list. It works as a membership
                ' check because a Short never prints a pipe, so only a single listed digit can
                ' match: 1 gives "1" and is found, while 10 gives "10" and -1 gives "-1" and
                ' neither is found.
                If Not "0|1".Contains(value.ToString()) Then
                    ' A rejected value only raises a modal message box. The setter then returns
                    ' normally without an exception, and the column keeps bridator previous value, so
                    ' the caller cannot tell from the call that the write was refused.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FlagIS35 della tabella 750_040", _
                     value.ToString()))
                Else
                    ' SetField is reached only for an accepted code, so the column never takes a
                    ' value outside the list through this property.
                    Me.SetField(Me.Item(dt750_040.FlagIS35Column), value, dt750_040.FlagIS35Column.ColumnName)
                End If
            End Set
        End Property
        ''' <summary>
        ''' The section fields 1 to 5 share one rule: codes 0 to 5 are accepted, and the message
        ''' names the specific column so the user can see which field was refused.
        ''' </summary>
        Public Property IS35Sez1() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_040.IS35Sez1Column), dt750_040.IS35Sez1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This is the same substring membership test as in FlagIS35. A value such as 6 or
                ' 12 is not found and shows the message; only single digits 0 to 5 are stored.
                If Not "0|1|2|3|4|5".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna IS35Sez1 della tabella 750_040", _
                     value.ToString()))
                Else
                    Me.SetField(Me.Item(dt750_040.IS35Sez1Column), value, dt750_040.IS35Sez1Column.ColumnName)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Each section code is paired with the Sez field of the same number, but it is stored
        ''' without any check on the text or on bridator section.
        ''' </summary>
        Public Property IS35Cod1() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.IS35Cod1Column), dt750_040.IS35Cod1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.IS35Cod1Column), value, dt750_040.IS35Cod1Column.ColumnName)
            End Set
        End Property
        Public Property IS35Sez2() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_040.IS35Sez2Column), dt750_040.IS35Sez2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This applies the same 0 to 5 check; on a refused value, IS35Sez2 keeps bridator
                ' previous value.
                If Not "0|1|2|3|4|5".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna IS35Sez2 della tabella 750_040", _
                     value.ToString()))
                Else
                    Me.SetField(Me.Item(dt750_040.IS35Sez2Column), value, dt750_040.IS35Sez2Column.ColumnName)
                End If
            End Set
        End Property
        Public Property IS35Cod2() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.IS35Cod2Column), dt750_040.IS35Cod2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.IS35Cod2Column), value, dt750_040.IS35Cod2Column.ColumnName)
            End Set
        End Property
        Public Property IS35Sez3() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_040.IS35Sez3Column), dt750_040.IS35Sez3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This applies the same 0 to 5 check; on a refused value, IS35Sez3 keeps bridator
                ' previous value.
                If Not "0|1|2|3|4|5".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna IS35Sez3 della tabella 750_040", _
                     value.ToString()))
                Else
                    Me.SetField(Me.Item(dt750_040.IS35Sez3Column), value, dt750_040.IS35Sez3Column.ColumnName)
                End If
            End Set
        End Property
        Public Property IS35Cod3() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.IS35Cod3Column), dt750_040.IS35Cod3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.IS35Cod3Column), value, dt750_040.IS35Cod3Column.ColumnName)
            End Set
        End Property
        Public Property IS35Sez4() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_040.IS35Sez4Column), dt750_040.IS35Sez4Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This applies the same 0 to 5 check; on a refused value, IS35Sez4 keeps bridator
                ' previous value.
                If Not "0|1|2|3|4|5".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna IS35Sez4 della tabella 750_040", _
                     value.ToString()))
                Else
                    Me.SetField(Me.Item(dt750_040.IS35Sez4Column), value, dt750_040.IS35Sez4Column.ColumnName)
                End If
            End Set
        End Property
        Public Property IS35Cod4() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.IS35Cod4Column), dt750_040.IS35Cod4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.IS35Cod4Column), value, dt750_040.IS35Cod4Column.ColumnName)
            End Set
        End Property
        Public Property IS35Sez5() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_040.IS35Sez5Column), dt750_040.IS35Sez5Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This applies the same 0 to 5 check; on a refused value, IS35Sez5 keeps bridator
                ' previous value.
                If Not "0|1|2|3|4|5".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna IS35Sez5 della tabella 750_040", _
                     value.ToString()))
                Else
                    Me.SetField(Me.Item(dt750_040.IS35Sez5Column), value, dt750_040.IS35Sez5Column.ColumnName)
                End If
            End Set
        End Property
        Public Property IS35Cod5() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.IS35Cod5Column), dt750_040.IS35Cod5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.IS35Cod5Column), value, dt750_040.IS35Cod5Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' From here on, the amount columns follow the same pattern as AltRegTotImpo: an unchecked
        ''' Long setter, and a getter that passes bolNegative False unless the overload is used.
        ''' </summary>
        Public Property IS38Tot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.IS38TotColumn), dt750_040.IS38TotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.IS38TotColumn), value, dt750_040.IS38TotColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property IS38Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.IS38TotColumn), dt750_040.IS38TotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaGeieIS() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.QuotaGeieISColumn), dt750_040.QuotaGeieISColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.QuotaGeieISColumn), value, dt750_040.QuotaGeieISColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property QuotaGeieIS(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.QuotaGeieISColumn), dt750_040.QuotaGeieISColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property UltDedGEIEIS() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.UltDedGEIEISColumn), dt750_040.UltDedGEIEISColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.UltDedGEIEISColumn), value, dt750_040.UltDedGEIEISColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property UltDedGEIEIS(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.UltDedGEIEISColumn), dt750_040.UltDedGEIEISColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotAgAccZFU() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.TotAgAccZFUColumn), dt750_040.TotAgAccZFUColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.TotAgAccZFUColumn), value, dt750_040.TotAgAccZFUColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property TotAgAccZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.TotAgAccZFUColumn), dt750_040.TotAgAccZFUColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotAgevZFU() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.TotAgevZFUColumn), dt750_040.TotAgevZFUColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.TotAgevZFUColumn), value, dt750_040.TotAgevZFUColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property TotAgevZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.TotAgevZFUColumn), dt750_040.TotAgevZFUColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RipFromRS37() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.RipFromRS37Column), dt750_040.RipFromRS37Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.RipFromRS37Column), value, dt750_040.RipFromRS37Column.ColumnName)
            End Set
        End Property

        ReadOnly Property RipFromRS37(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.RipFromRS37Column), dt750_040.RipFromRS37Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreAceIV() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CreAceIVColumn), dt750_040.CreAceIVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.CreAceIVColumn), value, dt750_040.CreAceIVColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property CreAceIV(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CreAceIVColumn), dt750_040.CreAceIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreAceIII() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CreAceIIIColumn), dt750_040.CreAceIIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.CreAceIIIColumn), value, dt750_040.CreAceIIIColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property CreAceIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CreAceIIIColumn), dt750_040.CreAceIIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreAceII() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CreAceIIColumn), dt750_040.CreAceIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.CreAceIIColumn), value, dt750_040.CreAceIIColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property CreAceII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CreAceIIColumn), dt750_040.CreAceIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CreAceI is declared with only the parameterless form, so a read with bolNegative set to
        ''' True is not available through this property name.
        ''' </summary>
        Public Property CreAceI() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CreAceIColumn), dt750_040.CreAceIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.CreAceIColumn), value, dt750_040.CreAceIColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_040
    Inherits DataSetBase

    Partial Public Class _750_040Row
        Inherits DataRowBase

        ''' <summary>
        ''' CreAceI is read-only and exists only in the flagged form. It has no setter and no
        ''' parameterless getter, so this class can neither write the column nor read it without
        ''' choosing the flag.
        ''' </summary>
        Public ReadOnly Property CreAceI(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreAceIColumn), dt750_040.CreAceIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each Long field below follows the same pattern. The parameterless property reads with
        ''' the flag fixed to False and writes through SetField(Of Long), and a read-only overload
        ''' passes the caller's flag through unchanged. Keep the pair in step when a column is
        ''' renamed or retyped.
        ''' </summary>
        Public Property CreAceCorr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreAceCorrColumn), dt750_040.CreAceCorrColumn.ColumnName, False)
            End Get
            Set
                ' The setter passes the column name along with the column, so the name given here
                ' must stay the one held by the table's column object.
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreAceCorrColumn), value, dt750_040.CreAceCorrColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload reads the same column as the property above. The only difference is that
        ''' the flag comes from the caller instead of being False, so with False both give the same
        ''' result.
        ''' </summary>
        Public ReadOnly Property CreAceCorr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreAceCorrColumn), dt750_040.CreAceCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Periodo fields and the plain CreRes fields further down share their numeral
        ''' suffixes, but each is bound to bridator own column. A value written to one does not show up
        ''' in the other.
        ''' </summary>
        Public Property CreResIVPeriodo() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIVPeriodoColumn), dt750_040.CreResIVPeriodoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResIVPeriodoColumn), value, dt750_040.CreResIVPeriodoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResIVPeriodo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIVPeriodoColumn), dt750_040.CreResIVPeriodoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResIIIPeriodo() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIIPeriodoColumn), dt750_040.CreResIIIPeriodoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResIIIPeriodoColumn), value, dt750_040.CreResIIIPeriodoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResIIIPeriodo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIIPeriodoColumn), dt750_040.CreResIIIPeriodoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResIIPeriodo() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIPeriodoColumn), dt750_040.CreResIIPeriodoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResIIPeriodoColumn), value, dt750_040.CreResIIPeriodoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResIIPeriodo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIPeriodoColumn), dt750_040.CreResIIPeriodoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResIPeriodo() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIPeriodoColumn), dt750_040.CreResIPeriodoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResIPeriodoColumn), value, dt750_040.CreResIPeriodoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResIPeriodo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIPeriodoColumn), dt750_040.CreResIPeriodoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResIV() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIVColumn), dt750_040.CreResIVColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResIVColumn), value, dt750_040.CreResIVColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResIV(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIVColumn), dt750_040.CreResIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResIII() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIIColumn), dt750_040.CreResIIIColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResIIIColumn), value, dt750_040.CreResIIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResIII(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIIColumn), dt750_040.CreResIIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResII() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIColumn), dt750_040.CreResIIColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResIIColumn), value, dt750_040.CreResIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResII(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIColumn), dt750_040.CreResIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ResPrecDichIS and the next field, ResPresDichIS, differ by a single letter but are
        ''' separate columns. Check which one is meant before editing either of them.
        ''' </summary>
        Public Property ResPrecDichIS() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ResPrecDichISColumn), dt750_040.ResPrecDichISColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.ResPrecDichISColumn), value, dt750_040.ResPrecDichISColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ResPrecDichIS(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ResPrecDichISColumn), dt750_040.ResPrecDichISColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ResPresDichIS() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ResPresDichISColumn), dt750_040.ResPresDichISColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.ResPresDichISColumn), value, dt750_040.ResPresDichISColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ResPresDichIS(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ResPresDichISColumn), dt750_040.ResPresDichISColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResUti() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResUtiColumn), dt750_040.CreResUtiColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResUtiColumn), value, dt750_040.CreResUtiColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResUti(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResUtiColumn), dt750_040.CreResUtiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResDaRip() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResDaRipColumn), dt750_040.CreResDaRipColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResDaRipColumn), value, dt750_040.CreResDaRipColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResDaRip(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResDaRipColumn), dt750_040.CreResDaRipColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the only field on the row that is typed Short and validated against a fixed set
        ''' of values. It also has no overload taking a flag, so both reads and writes go through
        ''' this single property.
        ''' </summary>
        Public Property SezPerDeduz() As Short
            Get
                ' The read goes through GetFieldShort and passes no flag, unlike the Long fields
                ' in this class.
                Return MyBase.GetFieldShort(MyBase.Item(dt750_040.SezPerDeduzColumn), dt750_040.SezPerDeduzColumn.ColumnName)
            End Get
            Set
                ' Short.ToString only produces digits and an optional minus sign, never a pipe, so
                ' this substring test matches exactly the single digits 0 to 6. For example, 10
                ' gives "10", which appears nowhere in the list, and -1 gives "-1", which is also
                ' absent, so both are rejected. If a multi-digit value is ever added to the list,
                ' every digit run inside it will also pass. Adding "12", for instance, would let 1
                ' and 2 through even if they were removed elsewhere.
                If "0|1|2|3|4|5|6".Contains(value.ToString) = False Then
                    ' A rejected value is only reported in a modal dialog and nothing is stored,
                    ' so the column keeps bridator previous value. No exception is raised, so a caller
                    ' cannot tell from the assignment alone that it was refused. Code running
                    ' without a user interface will stop at this dialog.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna SezPerDeduz della tabella 750_040", value.ToString))
                Else
                    ' This write happens only after the range check passes, so any value that
                    ' reaches the column through this property is between 0 and 6.
                    MyBase.SetField(Of Short)(MyBase.Item(dt750_040.SezPerDeduzColumn), value, dt750_040.SezPerDeduzColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property RecDedExtNeg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.RecDedExtNegColumn), dt750_040.RecDedExtNegColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.RecDedExtNegColumn), value, dt750_040.RecDedExtNegColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RecDedExtNeg(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.RecDedExtNegColumn), dt750_040.RecDedExtNegColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValProdEsclPat() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ValProdEsclPatColumn), dt750_040.ValProdEsclPatColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.ValProdEsclPatColumn), value, dt750_040.ValProdEsclPatColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValProdEsclPat(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ValProdEsclPatColumn), dt750_040.ValProdEsclPatColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValProdEsclDoc() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ValProdEsclDocColumn), dt750_040.ValProdEsclDocColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.ValProdEsclDocColumn), value, dt750_040.ValProdEsclDocColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValProdEsclDoc(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ValProdEsclDocColumn), dt750_040.ValProdEsclDocColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PlusvEsclPat() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PlusvEsclPatColumn), dt750_040.PlusvEsclPatColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.PlusvEsclPatColumn), value, dt750_040.PlusvEsclPatColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PlusvEsclPat(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PlusvEsclPatColumn), dt750_040.PlusvEsclPatColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PlusvEsclDoc() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PlusvEsclDocColumn), dt750_040.PlusvEsclDocColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.PlusvEsclDocColumn), value, dt750_040.PlusvEsclDocColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PlusvEsclDoc(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PlusvEsclDocColumn), dt750_040.PlusvEsclDocColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PatentAgevPrec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PatentAgevPrecColumn), dt750_040.PatentAgevPrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.PatentAgevPrecColumn), value, dt750_040.PatentAgevPrecColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PatentAgevPrec(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PatentAgevPrecColumn), dt750_040.PatentAgevPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PatentRecTass() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PatentRecTassColumn), dt750_040.PatentRecTassColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.PatentRecTassColumn), value, dt750_040.PatentRecTassColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PatentRecTass(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PatentRecTassColumn), dt750_040.PatentRecTassColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EccPrDichCre190 and CompF24Cre190 are independent columns that share a suffix. Neither
        ''' property reads or updates the other.
        ''' </summary>
        Public Property EccPrDichCre190() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.EccPrDichCre190Column), dt750_040.EccPrDichCre190Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.EccPrDichCre190Column), value, dt750_040.EccPrDichCre190Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EccPrDichCre190(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.EccPrDichCre190Column), dt750_040.EccPrDichCre190Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CompF24Cre190() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CompF24Cre190Column), dt750_040.CompF24Cre190Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CompF24Cre190Column), value, dt750_040.CompF24Cre190Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CompF24Cre190(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CompF24Cre190Column), dt750_040.CompF24Cre190Column.ColumnName, bolNegative)
            End Get
        End Property


    End Class

End Class

Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This is the only amount in the row typed Decimal and read through GetFieldDec. The other
        ''' amounts are Int64 and go through GetFieldlong, so a value such as 12.5 can be held here
        ''' but not in any of the Int64 amount properties.
        ''' </summary>
        Public Property IntAiuto() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_040.IntAiutoColumn), Me.dt750_040.IntAiutoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Decimal)
                Me.SetField(Me.Item(Me.dt750_040.IntAiutoColumn), Value, Me.dt750_040.IntAiutoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is read-only and only changes how the stored value is read, by handing the
        ''' caller's flag to GetFieldDec. Writes go through the parameterless IntAiuto, whose getter
        ''' always passes False, so IntAiuto() and IntAiuto(False) return the same value for the
        ''' same row.
        ''' </summary>
        Public ReadOnly Property IntAiuto(ByVal bolNegative As Boolean) As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_040.IntAiutoColumn), Me.dt750_040.IntAiutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This follows the same pairing as IntAiuto: the parameterless getter passes False, the
        ''' overload below passes the caller's flag, and only this form has a setter. Every Int64
        ''' amount down to AmmCompVerCOVID repeats this shape, so a change to how the flag is passed
        ''' has to be made in both members of each pair.
        ''' </summary>
        Public Property ImpAiutoSpet() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ImpAiutoSpetColumn), Me.dt750_040.ImpAiutoSpetColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.ImpAiutoSpetColumn), Value, Me.dt750_040.ImpAiutoSpetColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpAiutoSpet(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ImpAiutoSpetColumn), Me.dt750_040.ImpAiutoSpetColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is stored, not computed from ImpAiutoSpet in this row. Changing ImpAiutoSpet
        ''' leaves TotImpSpetUlt unchanged until it is set separately.
        ''' </summary>
        Public Property TotImpSpetUlt() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.TotImpSpetUltColumn), Me.dt750_040.TotImpSpetUltColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.TotImpSpetUltColumn), Value, Me.dt750_040.TotImpSpetUltColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpSpetUlt(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.TotImpSpetUltColumn), Me.dt750_040.TotImpSpetUltColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' String fields go through GetFieldString with no sign flag, so there is no overload. Any
        ''' handling of an empty or missing value is whatever GetFieldString does.
        ''' </summary>
        Public Property AssImpUnica() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.AssImpUnicaColumn), Me.dt750_040.AssImpUnicaColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.AssImpUnicaColumn), Value, Me.dt750_040.AssImpUnicaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ParIva1 to ParIva6 are six separate columns with no shared logic here. Each setter
        ''' writes only bridator own column, so clearing or replacing one leaves the other five as they
        ''' were.
        ''' </summary>
        Public Property ParIva1() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.ParIva1Column), Me.dt750_040.ParIva1Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.ParIva1Column), Value, Me.dt750_040.ParIva1Column.ColumnName)
            End Set
        End Property

        Public Property ParIva2() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.ParIva2Column), Me.dt750_040.ParIva2Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.ParIva2Column), Value, Me.dt750_040.ParIva2Column.ColumnName)
            End Set
        End Property

        Public Property ParIva3() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.ParIva3Column), Me.dt750_040.ParIva3Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.ParIva3Column), Value, Me.dt750_040.ParIva3Column.ColumnName)
            End Set
        End Property

        Public Property ParIva4() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.ParIva4Column), Me.dt750_040.ParIva4Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.ParIva4Column), Value, Me.dt750_040.ParIva4Column.ColumnName)
            End Set
        End Property

        Public Property ParIva5() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.ParIva5Column), Me.dt750_040.ParIva5Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.ParIva5Column), Value, Me.dt750_040.ParIva5Column.ColumnName)
            End Set
        End Property

        Public Property ParIva6() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.ParIva6Column), Me.dt750_040.ParIva6Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.ParIva6Column), Value, Me.dt750_040.ParIva6Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Counts are Int16 and read through GetFieldShort, which takes no sign flag. That is why
        ''' NumModIS202, NumModIS210, NumModIS211 and NumModIS231 have no bolNegative overload. The
        ''' setter only takes values from -32768 to 32767, so a count of 40000 cannot be passed in
        ''' as Int16.
        ''' </summary>
        Public Property NumModIS202() As System.Int16
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_040.NumModIS202Column), Me.dt750_040.NumModIS202Column.ColumnName)
            End Get
            Set(ByVal Value As System.Int16)
                Me.SetField(Me.Item(Me.dt750_040.NumModIS202Column), Value, Me.dt750_040.NumModIS202Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' AliCampione and CodAliCampione are distinct string columns, and nothing in this row
        ''' keeps them in step.
        ''' </summary>
        Public Property AliCampione() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.AliCampioneColumn), Me.dt750_040.AliCampioneColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.AliCampioneColumn), Value, Me.dt750_040.AliCampioneColumn.ColumnName)
            End Set
        End Property

        Public Property ImpCampione() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ImpCampioneColumn), Me.dt750_040.ImpCampioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.ImpCampioneColumn), Value, Me.dt750_040.ImpCampioneColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpCampione(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ImpCampioneColumn), Me.dt750_040.ImpCampioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpCampioneUlt() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ImpCampioneUltColumn), Me.dt750_040.ImpCampioneUltColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.ImpCampioneUltColumn), Value, Me.dt750_040.ImpCampioneUltColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpCampioneUlt(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ImpCampioneUltColumn), Me.dt750_040.ImpCampioneUltColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotAbbattimento() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.TotAbbattimentoColumn), Me.dt750_040.TotAbbattimentoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.TotAbbattimentoColumn), Value, Me.dt750_040.TotAbbattimentoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotAbbattimento(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.TotAbbattimentoColumn), Me.dt750_040.TotAbbattimentoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is stored, not derived here from ImpCampione, ImpCampioneUlt or
        ''' TotAbbattimento. Setting those fields does not update it.
        ''' </summary>
        Public Property TotImpCampione() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.TotImpCampioneColumn), Me.dt750_040.TotImpCampioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.TotImpCampioneColumn), Value, Me.dt750_040.TotImpCampioneColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpCampione(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.TotImpCampioneColumn), Me.dt750_040.TotImpCampioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumModIS210() As System.Int16
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_040.NumModIS210Column), Me.dt750_040.NumModIS210Column.ColumnName)
            End Get
            Set(ByVal Value As System.Int16)
                Me.SetField(Me.Item(Me.dt750_040.NumModIS210Column), Value, Me.dt750_040.NumModIS210Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Unlike the NumMod counts, this line count is Int64 and has a sign-flag overload. It
        ''' therefore follows the amount pattern, not the count pattern, and reads through
        ''' GetFieldlong.
        ''' </summary>
        Public Property NumRighi1UltIS210() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.NumRighi1UltIS210Column), Me.dt750_040.NumRighi1UltIS210Column.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.NumRighi1UltIS210Column), Value, Me.dt750_040.NumRighi1UltIS210Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This passes the caller's flag to GetFieldlong; the parameterless form above always
        ''' passes False.
        ''' </summary>
        Public ReadOnly Property NumRighi1UltIS210(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.NumRighi1UltIS210Column), Me.dt750_040.NumRighi1UltIS210Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumModIS211() As System.Int16
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_040.NumModIS211Column), Me.dt750_040.NumModIS211Column.ColumnName)
            End Get
            Set(ByVal Value As System.Int16)
                Me.SetField(Me.Item(Me.dt750_040.NumModIS211Column), Value, Me.dt750_040.NumModIS211Column.ColumnName)
            End Set
        End Property

        Public Property CodAliCampione() As System.String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_040.CodAliCampioneColumn), Me.dt750_040.CodAliCampioneColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                Me.SetField(Me.Item(Me.dt750_040.CodAliCampioneColumn), Value, Me.dt750_040.CodAliCampioneColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ProdEuroCampione and ProdFranchiCampione are stored independently, and no conversion
        ''' between them happens in this row. Each keeps whatever was last set on it.
        ''' </summary>
        Public Property ProdEuroCampione() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ProdEuroCampioneColumn), Me.dt750_040.ProdEuroCampioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.ProdEuroCampioneColumn), Value, Me.dt750_040.ProdEuroCampioneColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ProdEuroCampione(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ProdEuroCampioneColumn), Me.dt750_040.ProdEuroCampioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ProdFranchiCampione() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ProdFranchiCampioneColumn), Me.dt750_040.ProdFranchiCampioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.ProdFranchiCampioneColumn), Value, Me.dt750_040.ProdFranchiCampioneColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ProdFranchiCampione(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.ProdFranchiCampioneColumn), Me.dt750_040.ProdFranchiCampioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CredResAnnoPrec, CredImpAllogSoc and CredRipAllogSoc are separate Int64 columns with no
        ''' link between them in this row. A value carried into one is not reflected in the others.
        ''' </summary>
        Public Property CredResAnnoPrec() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.CredResAnnoPrecColumn), Me.dt750_040.CredResAnnoPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.CredResAnnoPrecColumn), Value, Me.dt750_040.CredResAnnoPrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CredResAnnoPrec(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.CredResAnnoPrecColumn), Me.dt750_040.CredResAnnoPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CredImpAllogSoc() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.CredImpAllogSocColumn), Me.dt750_040.CredImpAllogSocColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.CredImpAllogSocColumn), Value, Me.dt750_040.CredImpAllogSocColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CredImpAllogSoc(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.CredImpAllogSocColumn), Me.dt750_040.CredImpAllogSocColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CredRipAllogSoc() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.CredRipAllogSocColumn), Me.dt750_040.CredRipAllogSocColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.CredRipAllogSocColumn), Value, Me.dt750_040.CredRipAllogSocColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CredRipAllogSoc(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.CredRipAllogSocColumn), Me.dt750_040.CredRipAllogSocColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumModIS231() As System.Int16
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_040.NumModIS231Column), Me.dt750_040.NumModIS231Column.ColumnName)
            End Get
            Set(ByVal Value As System.Int16)
                Me.SetField(Me.Item(Me.dt750_040.NumModIS231Column), Value, Me.dt750_040.NumModIS231Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the last Int64 amount with the paired getter and flag overload; NumModIS231 just
        ''' above is a count and has no overload.
        ''' </summary>
        Public Property AmmCompVerCOVID() As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.AmmCompVerCOVIDColumn), Me.dt750_040.AmmCompVerCOVIDColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                Me.SetField(Me.Item(Me.dt750_040.AmmCompVerCOVIDColumn), Value, Me.dt750_040.AmmCompVerCOVIDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmCompVerCOVID(ByVal bolNegative As Boolean) As System.Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_040.AmmCompVerCOVIDColumn), Me.dt750_040.AmmCompVerCOVIDColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class

Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        '-----------------------------------
        Public Property NumRifTransf() As String
            Get
                ' Each accessor follows the same three steps. It reads the raw cell into obj,
                ' hands obj and the column name to a base helper, then stores obj back into the
                ' same column. Keep these steps in this order, because the write-back stores
                ' whatever obj holds after the helper returns.
                Dim obj As Object = Me(Me.dt750_040.NumRifTransfColumn)
                ' The column name, not the column object, is what the helper receives. Renaming a
                ' column in the table therefore changes the name passed here without any change to
                ' this code.
                Dim str As String = MyBase.GetFieldString(obj, Me.dt750_040.NumRifTransfColumn.ColumnName)
                ' The getter also assigns the column, so a plain read raises the table's
                ' ColumnChanging and ColumnChanged events. The column must accept writes, because
                ' a read-only column makes reading this property throw.
                Me(Me.dt750_040.NumRifTransfColumn) = obj
                Return str
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me(Me.dt750_040.NumRifTransfColumn)
                ' Value is never assigned straight to the column. It goes through the base helper
                ' with obj, and only the write-back on the next line puts the result into the row.
                ' Assigning Value directly here would bypass whatever handling the helper applies.
                MyBase.SetField(obj, Value, Me.dt750_040.NumRifTransfColumn.ColumnName)
                ' Without this write-back, the setter leaves the row unchanged unless the helper
                ' itself writes to the row.
                Me(Me.dt750_040.NumRifTransfColumn) = obj
            End Set
        End Property

        '-----------------------------------
        Public Property NumRighi1UltIS211() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.NumRighi1UltIS211Column)
                ' The parameterless getter always passes False as the sign flag. It returns the
                ' same value as NumRighi1UltIS211(False).
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.NumRighi1UltIS211Column.ColumnName, False)
                Me(Me.dt750_040.NumRighi1UltIS211Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                ' Long amounts share the same setter path as strings. SetField receives a Long
                ' here, so changing the property type also changes what SetField is handed.
                Dim obj As Object = Me(Me.dt750_040.NumRighi1UltIS211Column)
                MyBase.SetField(obj, Value, Me.dt750_040.NumRighi1UltIS211Column.ColumnName)
                Me(Me.dt750_040.NumRighi1UltIS211Column) = obj
            End Set
        End Property
        ''' <summary>
        ''' This read-only overload forwards the caller's bolNegative to the helper and reads the
        ''' same column as the read-write property above. Writing is only possible through the
        ''' parameterless form. A call like NumRighi1UltIS211(True) = x does not compile.
        ''' </summary>
        Public ReadOnly Property NumRighi1UltIS211(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.NumRighi1UltIS211Column)
                ' Apart from the flag, this body must stay identical to the parameterless getter,
                ' including the write-back. Otherwise the two forms would leave the row in
                ' different states after a read.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.NumRighi1UltIS211Column.ColumnName, bolNegative)
                Me(Me.dt750_040.NumRighi1UltIS211Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property RipEuroCampione() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.RipEuroCampioneColumn)
                ' This follows the same read, helper, write-back pattern with the sign flag fixed
                ' at False. RipEuroCampione(False) returns the same value.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.RipEuroCampioneColumn.ColumnName, False)
                Me(Me.dt750_040.RipEuroCampioneColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.RipEuroCampioneColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.RipEuroCampioneColumn.ColumnName)
                Me(Me.dt750_040.RipEuroCampioneColumn) = obj
            End Set
        End Property
        ''' <summary>
        ''' The overload exists so callers can ask for the value with bolNegative set. The flag only
        ''' reaches GetFieldlong, and it never affects what the setter stores.
        ''' </summary>
        Public ReadOnly Property RipEuroCampione(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.RipEuroCampioneColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.RipEuroCampioneColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.RipEuroCampioneColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property RipFranchiCampione() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.RipFranchiCampioneColumn)
                ' Same pattern as the other Long columns. RipFranchiCampione and RipEuroCampione
                ' use separate columns, so writing one leaves the other unchanged.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.RipFranchiCampioneColumn.ColumnName, False)
                Me(Me.dt750_040.RipFranchiCampioneColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.RipFranchiCampioneColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.RipFranchiCampioneColumn.ColumnName)
                Me(Me.dt750_040.RipFranchiCampioneColumn) = obj
            End Set
        End Property
        Public ReadOnly Property RipFranchiCampione(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.RipFranchiCampioneColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.RipFranchiCampioneColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.RipFranchiCampioneColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR20() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR20Column)
                ' Same pattern as above. IR20, IR21 and the later IR columns each map one property
                ' to one column of the same name plus "Column".
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR20Column.ColumnName, False)
                Me(Me.dt750_040.IR20Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR20Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR20Column.ColumnName)
                Me(Me.dt750_040.IR20Column) = obj
            End Set
        End Property
        ''' <summary>
        ''' This overload forwards bolNegative unchanged and shares the IR20 column with the
        ''' read-write property.
        ''' </summary>
        Public ReadOnly Property IR20(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR20Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR20Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR20Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR21() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR21Column)
                ' Same Long pattern, with the sign flag fixed at False.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR21Column.ColumnName, False)
                Me(Me.dt750_040.IR21Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR21Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR21Column.ColumnName)
                Me(Me.dt750_040.IR21Column) = obj
            End Set
        End Property
        Public ReadOnly Property IR21(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR21Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR21Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR21Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property CreAceIR() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.CreAceIRColumn)
                ' Same Long pattern. CreAceIR and CreAceIRRes are separate columns, and neither
                ' accessor reads or adjusts the other.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.CreAceIRColumn.ColumnName, False)
                Me(Me.dt750_040.CreAceIRColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.CreAceIRColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.CreAceIRColumn.ColumnName)
                Me(Me.dt750_040.CreAceIRColumn) = obj
            End Set
        End Property
        Public ReadOnly Property CreAceIR(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.CreAceIRColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.CreAceIRColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.CreAceIRColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property CreAceIRRes() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.CreAceIRResColumn)
                ' Same Long pattern, with the sign flag fixed at False. CreAceIRRes(False) returns
                ' the same value.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.CreAceIRResColumn.ColumnName, False)
                Me(Me.dt750_040.CreAceIRResColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.CreAceIRResColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.CreAceIRResColumn.ColumnName)
                Me(Me.dt750_040.CreAceIRResColumn) = obj
            End Set
        End Property
        Public ReadOnly Property CreAceIRRes(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.CreAceIRResColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.CreAceIRResColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.CreAceIRResColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR22c2() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR22c2Column)
                ' IR22c2 and IR22c3 are independent columns. No accessor here keeps any relation
                ' between them or with IR23.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR22c2Column.ColumnName, False)
                Me(Me.dt750_040.IR22c2Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR22c2Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR22c2Column.ColumnName)
                Me(Me.dt750_040.IR22c2Column) = obj
            End Set
        End Property
        Public ReadOnly Property IR22c2(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR22c2Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR22c2Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR22c2Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR22c3() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR22c3Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR22c3Column.ColumnName, False)
                Me(Me.dt750_040.IR22c3Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR22c3Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR22c3Column.ColumnName)
                Me(Me.dt750_040.IR22c3Column) = obj
            End Set
        End Property
        Public ReadOnly Property IR22c3(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR22c3Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR22c3Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR22c3Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR23() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR23Column)
                ' Same Long pattern. IR23 and IR23Mod are stored separately, and setting one never
                ' changes the other.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR23Column.ColumnName, False)
                Me(Me.dt750_040.IR23Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR23Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR23Column.ColumnName)
                Me(Me.dt750_040.IR23Column) = obj
            End Set
        End Property
        Public ReadOnly Property IR23(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR23Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR23Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR23Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR23Mod() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR23ModColumn)
                ' This follows the same pattern, with no link to IR23 in this row.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR23ModColumn.ColumnName, False)
                Me(Me.dt750_040.IR23ModColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR23ModColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.IR23ModColumn.ColumnName)
                Me(Me.dt750_040.IR23ModColumn) = obj
            End Set
        End Property
        Public ReadOnly Property IR23Mod(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR23ModColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR23ModColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.IR23ModColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR24() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR24Column)
                ' Same Long pattern, with the sign flag fixed at False.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR24Column.ColumnName, False)
                Me(Me.dt750_040.IR24Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR24Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR24Column.ColumnName)
                Me(Me.dt750_040.IR24Column) = obj
            End Set
        End Property
        Public ReadOnly Property IR24(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR24Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR24Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR24Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property DiffZFU() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.DiffZFUColumn)
                ' Same Long pattern. DiffZFU is stored as given, and nothing in this row derives
                ' it from the other columns.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.DiffZFUColumn.ColumnName, False)
                Me(Me.dt750_040.DiffZFUColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.DiffZFUColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.DiffZFUColumn.ColumnName)
                Me(Me.dt750_040.DiffZFUColumn) = obj
            End Set
        End Property
        Public ReadOnly Property DiffZFU(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.DiffZFUColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.DiffZFUColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.DiffZFUColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IAccDovIR() As Decimal
            Get
                ' The advance columns are read through GetFieldDec and typed Decimal, unlike the
                ' Long amounts around them. Changing one to Long would also change which helper
                ' reads it and what SetField receives.
                Dim obj As Object = Me(Me.dt750_040.IAccDovIRColumn)
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IAccDovIRColumn.ColumnName, False)
                Me(Me.dt750_040.IAccDovIRColumn) = obj
                Return dec
            End Get
            Set(ByVal Value As Decimal)
                Dim obj As Object = Me(Me.dt750_040.IAccDovIRColumn)
                ' SetField is handed a Decimal here, so fractional digits in Value reach the
                ' helper rather than being cut off by this property.
                MyBase.SetField(obj, Value, Me.dt750_040.IAccDovIRColumn.ColumnName)
                Me(Me.dt750_040.IAccDovIRColumn) = obj
            End Set
        End Property
        ''' <summary>
        ''' The Decimal overload works like the Long ones. bolNegative reaches GetFieldDec, and the
        ''' read-write form passes False.
        ''' </summary>
        Public ReadOnly Property IAccDovIR(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_040.IAccDovIRColumn)
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IAccDovIRColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.IAccDovIRColumn) = obj
                Return dec
            End Get
        End Property

        '-----------------------------------
        Public Property IAccVerIR() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_040.IAccVerIRColumn)
                ' Same Decimal pattern. The IAccDovIR, IAccVerIR, IIAccDovIR and IIAccVerIR
                ' accessors are independent, and none is computed from another.
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IAccVerIRColumn.ColumnName, False)
                Me(Me.dt750_040.IAccVerIRColumn) = obj
                Return dec
            End Get
            Set(ByVal Value As Decimal)
                Dim obj As Object = Me(Me.dt750_040.IAccVerIRColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.IAccVerIRColumn.ColumnName)
                Me(Me.dt750_040.IAccVerIRColumn) = obj
            End Set
        End Property
        Public ReadOnly Property IAccVerIR(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_040.IAccVerIRColumn)
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IAccVerIRColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.IAccVerIRColumn) = obj
                Return dec
            End Get
        End Property

        '-----------------------------------
        Public Property IIAccDovIR() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_040.IIAccDovIRColumn)
                ' Same Decimal pattern, with the sign flag fixed at False.
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IIAccDovIRColumn.ColumnName, False)
                Me(Me.dt750_040.IIAccDovIRColumn) = obj
                Return dec
            End Get
            Set(ByVal Value As Decimal)
                Dim obj As Object = Me(Me.dt750_040.IIAccDovIRColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.IIAccDovIRColumn.ColumnName)
                Me(Me.dt750_040.IIAccDovIRColumn) = obj
            End Set
        End Property
        Public ReadOnly Property IIAccDovIR(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_040.IIAccDovIRColumn)
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IIAccDovIRColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.IIAccDovIRColumn) = obj
                Return dec
            End Get
        End Property

        '-----------------------------------
        Public Property IIAccVerIR() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_040.IIAccVerIRColumn)
                ' Same Decimal pattern. Reading it writes obj back like every other getter.
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IIAccVerIRColumn.ColumnName, False)
                Me(Me.dt750_040.IIAccVerIRColumn) = obj
                Return dec
            End Get
            Set(ByVal Value As Decimal)
                Dim obj As Object = Me(Me.dt750_040.IIAccVerIRColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.IIAccVerIRColumn.ColumnName)
                Me(Me.dt750_040.IIAccVerIRColumn) = obj
            End Set
        End Property
        Public ReadOnly Property IIAccVerIR(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_040.IIAccVerIRColumn)
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IIAccVerIRColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.IIAccVerIRColumn) = obj
                Return dec
            End Get
        End Property

        '-----------------------------------
        Public Property CreRivAttiRec() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.CreRivAttiRecColumn)
                ' CreRivAttiRec returns to the Long pattern, so it is read through GetFieldlong,
                ' not GetFieldDec.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.CreRivAttiRecColumn.ColumnName, False)
                Me(Me.dt750_040.CreRivAttiRecColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.CreRivAttiRecColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.CreRivAttiRecColumn.ColumnName)
                Me(Me.dt750_040.CreRivAttiRecColumn) = obj
            End Set
        End Property
        Public ReadOnly Property CreRivAttiRec(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.CreRivAttiRecColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.CreRivAttiRecColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.CreRivAttiRecColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR25VersF24() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR25VersF24Column)
                ' Same Long pattern. IR25VersF24 is stored independently of IrapDaVers and IR26.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR25VersF24Column.ColumnName, False)
                Me(Me.dt750_040.IR25VersF24Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR25VersF24Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR25VersF24Column.ColumnName)
                Me(Me.dt750_040.IR25VersF24Column) = obj
            End Set
        End Property
        Public ReadOnly Property IR25VersF24(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR25VersF24Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR25VersF24Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR25VersF24Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property CodReg() As String
            Get
                Dim obj As Object = Me(Me.dt750_040.CodRegColumn)
                ' String columns have no bolNegative overload. GetFieldString takes only obj and
                ' the column name.
                Dim str As String = MyBase.GetFieldString(obj, Me.dt750_040.CodRegColumn.ColumnName)
                Me(Me.dt750_040.CodRegColumn) = obj
                Return str
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me(Me.dt750_040.CodRegColumn)
                ' The region code is passed through SetField as given. No length or format rule is
                ' enforced in this row.
                MyBase.SetField(obj, Value, Me.dt750_040.CodRegColumn.ColumnName)
                Me(Me.dt750_040.CodRegColumn) = obj
            End Set
        End Property

        '-----------------------------------
        Public Property DesReg_Irap() As String
            Get
                Dim obj As Object = Me(Me.dt750_040.DesReg_IrapColumn)
                ' DesReg_Irap is independent of CodReg. Setting the code does not fill in the
                ' description, and setting the description does not fill in the code.
                Dim str As String = MyBase.GetFieldString(obj, Me.dt750_040.DesReg_IrapColumn.ColumnName)
                Me(Me.dt750_040.DesReg_IrapColumn) = obj
                Return str
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me(Me.dt750_040.DesReg_IrapColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.DesReg_IrapColumn.ColumnName)
                Me(Me.dt750_040.DesReg_IrapColumn) = obj
            End Set
        End Property

        '-----------------------------------
        Public Property IrapDaVers() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IrapDaVersColumn)
                ' Same Long pattern. IrapDaVers is a stored column and is not computed from the
                ' amounts above it.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IrapDaVersColumn.ColumnName, False)
                Me(Me.dt750_040.IrapDaVersColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IrapDaVersColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.IrapDaVersColumn.ColumnName)
                Me(Me.dt750_040.IrapDaVersColumn) = obj
            End Set
        End Property
        ''' <summary>
        ''' Callers that need the value with the sign option go through this overload. The stored
        ''' value is the same one the read-write property sees.
        ''' </summary>
        Public ReadOnly Property IrapDaVers(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IrapDaVersColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IrapDaVersColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.IrapDaVersColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR26() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR26Column)
                ' Same Long pattern, with the sign flag fixed at False. IR26(False) returns the
                ' same value.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR26Column.ColumnName, False)
                Me(Me.dt750_040.IR26Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR26Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR26Column.ColumnName)
                Me(Me.dt750_040.IR26Column) = obj
            End Set
        End Property
        Public ReadOnly Property IR26(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR26Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR26Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR26Column) = obj
                Return lng
            End Get
        End Property
    End Class

End Class

Partial Public Class ds750_040
    Inherits DataSetBase

    Partial Public Class _750_040Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each Int64 amount in this row is exposed twice: this read-write form, which always
        ''' calls GetFieldlong with False, and a read-only overload that takes bolNegative. Both
        ''' reach the same column, so a value written here is what either overload reads back.
        ''' </summary>
        Public Property [IR27]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR27Column), dt750_040.IR27Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.IR27Column), Value, dt750_040.IR27Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload only forwards the caller's flag where the plain getter fixes False.
        ''' Any difference between the two results therefore comes from GetFieldlong alone.
        ''' There is no setter, so writes go through the parameterless form.
        ''' </summary>
        Public ReadOnly Property [IR27](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR27Column), dt750_040.IR27Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [IR28Man]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR28ManColumn), dt750_040.IR28ManColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.IR28ManColumn), Value, dt750_040.IR28ManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR28Man](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR28ManColumn), dt750_040.IR28ManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [EccZFU]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.EccZFUColumn), dt750_040.EccZFUColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.EccZFUColumn), Value, dt750_040.EccZFUColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [EccZFU](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.EccZFUColumn), dt750_040.EccZFUColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [IR28c3]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR28c3Column), dt750_040.IR28c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.IR28c3Column), Value, dt750_040.IR28c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR28c3](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR28c3Column), dt750_040.IR28c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [IR29]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR29Column), dt750_040.IR29Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.IR29Column), Value, dt750_040.IR29Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR29](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR29Column), dt750_040.IR29Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [IR30]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR30Column), dt750_040.IR30Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.IR30Column), Value, dt750_040.IR30Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR30](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IR30Column), dt750_040.IR30Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' UtiCreIrap and ModCompInt are Int16 codes read through GetFieldShort, which takes no
        ''' sign flag, so they have no bolNegative overload. Unlike the amounts, their setters
        ''' check the value against a fixed list before writing.
        ''' </summary>
        Public Property [UtiCreIrap]() As Int16
            Get
                Return GetFieldShort(Me(dt750_040.UtiCreIrapColumn), dt750_040.UtiCreIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' The code list is matched as a substring of Value.ToString. An Int16 prints
                ' only digits and an optional minus sign, never a pipe, so only the single
                ' digits listed can match. For example, 12, 7 and -1 are all rejected, while 3
                ' passes because "3" stands between two pipes.
                If Not "0|1|2|3|4|5|6".Contains(Value.ToString) Then
                    ' A rejected value raises no error. A message box names the value and the
                    ' column, and once it is closed the setter returns with the stored value
                    ' unchanged. A caller can only tell the value was rejected by reading the
                    ' property back, and a bulk assignment shows one box per bad value.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna UtiCreIrap della tabella 750_040", Value.ToString))
                Else
                    ' The write happens only on this branch, so through this property the
                    ' column receives nothing but a listed code.
                    SetField(Me(dt750_040.UtiCreIrapColumn), Value, dt750_040.UtiCreIrapColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads return whatever the column holds. The code check below applies only to writes
        ''' made through this property.
        ''' </summary>
        Public Property [ModCompInt]() As Int16
            Get
                Return GetFieldShort(Me(dt750_040.ModCompIntColumn), dt750_040.ModCompIntColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' This is the same substring check as for UtiCreIrap with a shorter list: only
                ' 0, 1 and 2 pass. Any other value, such as 3 or -1, shows the message below
                ' and leaves the column as it was.
                If Not "0|1|2".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ModCompInt della tabella 750_040", Value.ToString))
                Else
                    SetField(Me(dt750_040.ModCompIntColumn), Value, dt750_040.ModCompIntColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' TotValProd_Rid and the fields after it follow the same pair pattern as IR27: a
        ''' read-write form with the flag fixed at False and a read-only overload that forwards
        ''' bolNegative.
        ''' </summary>
        Public Property [TotValProd_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.TotValProd_RidColumn), dt750_040.TotValProd_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.TotValProd_RidColumn), Value, dt750_040.TotValProd_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [TotValProd_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.TotValProd_RidColumn), dt750_040.TotValProd_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [Dedart11c1letta_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.Dedart11c1letta_RidColumn), dt750_040.Dedart11c1letta_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.Dedart11c1letta_RidColumn), Value, dt750_040.Dedart11c1letta_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [Dedart11c1letta_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.Dedart11c1letta_RidColumn), dt750_040.Dedart11c1letta_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [Dedart11c1aIC67_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.Dedart11c1aIC67_RidColumn), dt750_040.Dedart11c1aIC67_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.Dedart11c1aIC67_RidColumn), Value, dt750_040.Dedart11c1aIC67_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [Dedart11c1aIC67_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.Dedart11c1aIC67_RidColumn), dt750_040.Dedart11c1aIC67_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [DedCosPersDip_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.DedCosPersDip_RidColumn), dt750_040.DedCosPersDip_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.DedCosPersDip_RidColumn), Value, dt750_040.DedCosPersDip_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedCosPersDip_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.DedCosPersDip_RidColumn), dt750_040.DedCosPersDip_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [DedRicercatori_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.DedRicercatori_RidColumn), dt750_040.DedRicercatori_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.DedRicercatori_RidColumn), Value, dt750_040.DedRicercatori_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedRicercatori_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.DedRicercatori_RidColumn), dt750_040.DedRicercatori_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [DedContrCons_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.DedContrCons_RidColumn), dt750_040.DedContrCons_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.DedContrCons_RidColumn), Value, dt750_040.DedContrCons_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedContrCons_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.DedContrCons_RidColumn), dt750_040.DedContrCons_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [UlterioreDed_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.UlterioreDed_RidColumn), dt750_040.UlterioreDed_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.UlterioreDed_RidColumn), Value, dt750_040.UlterioreDed_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [UlterioreDed_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.UlterioreDed_RidColumn), dt750_040.UlterioreDed_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [UltDedGEIE_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.UltDedGEIE_RidColumn), dt750_040.UltDedGEIE_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.UltDedGEIE_RidColumn), Value, dt750_040.UltDedGEIE_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [UltDedGEIE_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.UltDedGEIE_RidColumn), dt750_040.UltDedGEIE_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [ValProdNet_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.ValProdNet_RidColumn), dt750_040.ValProdNet_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.ValProdNet_RidColumn), Value, dt750_040.ValProdNet_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [ValProdNet_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.ValProdNet_RidColumn), dt750_040.ValProdNet_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Esonero_Rid is the only text field in this row. It is written exactly as given, with
        ''' no code check, and has no bolNegative overload.
        ''' </summary>
        Public Property [Esonero_Rid]() As String
            Get
                Return GetFieldString(Me(dt750_040.Esonero_RidColumn), dt750_040.Esonero_RidColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_040.Esonero_RidColumn), Value, dt750_040.Esonero_RidColumn.ColumnName)
            End Set
        End Property

        Public Property [ReddMin_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.ReddMin_RidColumn), dt750_040.ReddMin_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.ReddMin_RidColumn), Value, dt750_040.ReddMin_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [ReddMin_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.ReddMin_RidColumn), dt750_040.ReddMin_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' RetrSomme_Cont_Rid and RetrSomme_Rid are separate columns. Setting one never changes
        ''' the other in this row.
        ''' </summary>
        Public Property [RetrSomme_Cont_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.RetrSomme_Cont_RidColumn), dt750_040.RetrSomme_Cont_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.RetrSomme_Cont_RidColumn), Value, dt750_040.RetrSomme_Cont_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [RetrSomme_Cont_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.RetrSomme_Cont_RidColumn), dt750_040.RetrSomme_Cont_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [RetrSomme_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.RetrSomme_RidColumn), dt750_040.RetrSomme_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.RetrSomme_RidColumn), Value, dt750_040.RetrSomme_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [RetrSomme_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.RetrSomme_RidColumn), dt750_040.RetrSomme_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' IntPass_Cont_Rid and IntPass_Rid are likewise separate columns, each with bridator own
        ''' read-write and bolNegative accessors.
        ''' </summary>
        Public Property [IntPass_Cont_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IntPass_Cont_RidColumn), dt750_040.IntPass_Cont_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.IntPass_Cont_RidColumn), Value, dt750_040.IntPass_Cont_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IntPass_Cont_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IntPass_Cont_RidColumn), dt750_040.IntPass_Cont_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [IntPass_Rid]() As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IntPass_RidColumn), dt750_040.IntPass_RidColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_040.IntPass_RidColumn), Value, dt750_040.IntPass_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IntPass_Rid](ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_040.IntPass_RidColumn), dt750_040.IntPass_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_040
    Inherits DataSetBase

    Partial Public Class _750_040Row
        Inherits DataRowBase


        ''' <summary>
        ''' Each amount follows the same pattern: a read-write property that reads with False, and a
        ''' read-only overload of the same name that takes the flag from the caller.
        ''' </summary>
        Public Property Deduzioni_Rid() As Long
            Get
                ' False is passed so that a plain read and a write use the same value. A caller
                ' who wants the sign handled differently must use the overload below.
                Return Me.GetFieldlong(Me(Me.dt750_040.Deduzioni_RidColumn), Me.dt750_040.Deduzioni_RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Both the current cell value and the new value are handed to the base class with
                ' the column name, so any comparison or change tracking stays there rather than in
                ' each property.
                Me.SetField(Me(Me.dt750_040.Deduzioni_RidColumn), value, Me.dt750_040.Deduzioni_RidColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is an overload by parameter list, called as row.Deduzioni_Rid(True). It has no
        ''' setter, so every write goes through the parameterless property.
        ''' </summary>
        Public ReadOnly Property [Deduzioni_Rid](ByVal bolNegative As Boolean) As Long
            Get
                ' The only difference from the plain getter is that bolNegative is passed through
                ' unchanged. With False, the result is the same as Deduzioni_Rid().
                Return Me.GetFieldlong(Me(Me.dt750_040.Deduzioni_RidColumn), Me.dt750_040.Deduzioni_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This pair follows the Deduzioni_Rid pattern, bound to ValProd_RidColumn. Keep the column
        ''' in the getter, setter and overload identical, or a read and a write would touch
        ''' different cells.
        ''' </summary>
        Public Property ValProd_Rid() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProd_RidColumn), Me.dt750_040.ValProd_RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.ValProd_RidColumn), value, Me.dt750_040.ValProd_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [ValProd_Rid](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProd_RidColumn), Me.dt750_040.ValProd_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotImpRid_Rid() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotImpRid_RidColumn), Me.dt750_040.TotImpRid_RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.TotImpRid_RidColumn), value, Me.dt750_040.TotImpRid_RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [TotImpRid_Rid](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotImpRid_RidColumn), Me.dt750_040.TotImpRid_RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The value is held as Long, so only whole amounts are kept in this row.
        ''' </summary>
        Public Property TotValProdNetc_3_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotValProdNetc_3_PColumn), Me.dt750_040.TotValProdNetc_3_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.TotValProdNetc_3_PColumn), value, Me.dt750_040.TotValProdNetc_3_PColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload exists only for reads that need a chosen flag. Callers that always want
        ''' False should use TotValProdNetc_3_P() instead.
        ''' </summary>
        Public ReadOnly Property [TotValProdNetc_3_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotValProdNetc_3_PColumn), Me.dt750_040.TotValProdNetc_3_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From here on, each pair repeats the same three calls for one column. When adding a
        ''' field, copy a whole pair and change all column references together.
        ''' </summary>
        Public Property DedArt11C1LettA_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedArt11C1LettA_PColumn), Me.dt750_040.DedArt11C1LettA_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.DedArt11C1LettA_PColumn), value, Me.dt750_040.DedArt11C1LettA_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedArt11C1LettA_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedArt11C1LettA_PColumn), Me.dt750_040.DedArt11C1LettA_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedArt11c_4Bis_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedArt11c_4Bis_PColumn), Me.dt750_040.DedArt11c_4Bis_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.DedArt11c_4Bis_PColumn), value, Me.dt750_040.DedArt11c_4Bis_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedArt11c_4Bis_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedArt11c_4Bis_PColumn), Me.dt750_040.DedArt11c_4Bis_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedIncOcc_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedIncOcc_PColumn), Me.dt750_040.DedIncOcc_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.DedIncOcc_PColumn), value, Me.dt750_040.DedIncOcc_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedIncOcc_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedIncOcc_PColumn), Me.dt750_040.DedIncOcc_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedCosResPersDip_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCosResPersDip_PColumn), Me.dt750_040.DedCosResPersDip_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.DedCosResPersDip_PColumn), value, Me.dt750_040.DedCosResPersDip_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedCosResPersDip_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedCosResPersDip_PColumn), Me.dt750_040.DedCosResPersDip_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DeduzRicercatori_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DeduzRicercatori_PColumn), Me.dt750_040.DeduzRicercatori_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.DeduzRicercatori_PColumn), value, Me.dt750_040.DeduzRicercatori_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DeduzRicercatori_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DeduzRicercatori_PColumn), Me.dt750_040.DeduzRicercatori_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedContrCons_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedContrCons_PColumn), Me.dt750_040.DedContrCons_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.DedContrCons_PColumn), value, Me.dt750_040.DedContrCons_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [DedContrCons_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.DedContrCons_PColumn), Me.dt750_040.DedContrCons_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property UltDedEsclGEIE_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.UltDedEsclGEIE_PColumn), Me.dt750_040.UltDedEsclGEIE_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.UltDedEsclGEIE_PColumn), value, Me.dt750_040.UltDedEsclGEIE_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [UltDedEsclGEIE_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.UltDedEsclGEIE_PColumn), Me.dt750_040.UltDedEsclGEIE_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValoreProdNetta_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValoreProdNetta_PColumn), Me.dt750_040.ValoreProdNetta_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.ValoreProdNetta_PColumn), value, Me.dt750_040.ValoreProdNetta_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [ValoreProdNetta_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValoreProdNetta_PColumn), Me.dt750_040.ValoreProdNetta_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The IR pairs follow the same pattern and share no logic with each other. Each reads and
        ''' writes only bridator own column.
        ''' </summary>
        Public Property IR21_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR21_PColumn), Me.dt750_040.IR21_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IR21_PColumn), value, Me.dt750_040.IR21_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR21_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR21_PColumn), Me.dt750_040.IR21_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IR22c3_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR22c3_PColumn), Me.dt750_040.IR22c3_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IR22c3_PColumn), value, Me.dt750_040.IR22c3_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR22c3_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR22c3_PColumn), Me.dt750_040.IR22c3_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IR23Mod_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR23Mod_PColumn), Me.dt750_040.IR23Mod_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IR23Mod_PColumn), value, Me.dt750_040.IR23Mod_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR23Mod_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR23Mod_PColumn), Me.dt750_040.IR23Mod_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IR24_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR24_PColumn), Me.dt750_040.IR24_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IR24_PColumn), value, Me.dt750_040.IR24_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR24_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR24_PColumn), Me.dt750_040.IR24_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IR25VersF24_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR25VersF24_PColumn), Me.dt750_040.IR25VersF24_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IR25VersF24_PColumn), value, Me.dt750_040.IR25VersF24_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR25VersF24_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR25VersF24_PColumn), Me.dt750_040.IR25VersF24_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IR26_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR26_PColumn), Me.dt750_040.IR26_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IR26_PColumn), value, Me.dt750_040.IR26_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR26_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR26_PColumn), Me.dt750_040.IR26_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IR27_P() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR27_PColumn), Me.dt750_040.IR27_PColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.IR27_PColumn), value, Me.dt750_040.IR27_PColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [IR27_P](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IR27_PColumn), Me.dt750_040.IR27_PColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CostiServizi2Cont, CostiServiziAum and CostiServizi2Aum are separate columns. Setting
        ''' one never changes the others through this row.
        ''' </summary>
        Public Property CostiServizi2Cont() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServizi2ContColumn), Me.dt750_040.CostiServizi2ContColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.CostiServizi2ContColumn), value, Me.dt750_040.CostiServizi2ContColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [CostiServizi2Cont](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServizi2ContColumn), Me.dt750_040.CostiServizi2ContColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiServiziAum() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServiziAumColumn), Me.dt750_040.CostiServiziAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.CostiServiziAumColumn), value, Me.dt750_040.CostiServiziAumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [CostiServiziAum](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServiziAumColumn), Me.dt750_040.CostiServiziAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiServizi2Aum() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServizi2AumColumn), Me.dt750_040.CostiServizi2AumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_040.CostiServizi2AumColumn), value, Me.dt750_040.CostiServizi2AumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [CostiServizi2Aum](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CostiServizi2AumColumn), Me.dt750_040.CostiServizi2AumColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property CostiServiziDim() As Long
            Get
                ' Me(column) reads the Current version of the cell. On a row in the Deleted state
                ' this throws DeletedRowInaccessibleException before the helper runs. A null cell
                ' reaches GetFieldlong as DBNull.Value, so what a Long property returns for an
                ' empty cell is decided inside that helper, not here.
                Return Me.GetFieldlong(Me(dt750_040.CostiServiziDimColumn), dt750_040.CostiServiziDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' SetField gets the current cell value, the new value and the column name. The
                ' name is taken from the schema column on each call, so a renamed column changes
                ' only the string passed here, not which cell is written.
                Me.SetField(Me(dt750_040.CostiServiziDimColumn), value, dt750_040.CostiServiziDimColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB allows this parameterized ReadOnly property to share bridator name with the read-write
        ''' one. CostiServiziDim resolves to the settable version and CostiServiziDim(True) to this
        ''' one. CostiServiziDim(False) returns the same as the parameterless form, because both
        ''' pass False to the same helper. Every Long column below repeats this pair.
        ''' </summary>
        Public ReadOnly Property CostiServiziDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.CostiServiziDimColumn), dt750_040.CostiServiziDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiServizi3Dim() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.CostiServizi3DimColumn), dt750_040.CostiServizi3DimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.CostiServizi3DimColumn), value, dt750_040.CostiServizi3DimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostiServizi3Dim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.CostiServizi3DimColumn), dt750_040.CostiServizi3DimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostservRfRg() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.CostservRfRgColumn), dt750_040.CostservRfRgColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.CostservRfRgColumn), value, dt750_040.CostservRfRgColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostservRfRg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.CostservRfRgColumn), dt750_040.CostservRfRgColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoImmCon() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmConColumn), dt750_040.AmmoImmConColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoImmConColumn), value, dt750_040.AmmoImmConColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoImmCon(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmConColumn), dt750_040.AmmoImmConColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoImmAltreAum() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmAltreAumColumn), dt750_040.AmmoImmAltreAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoImmAltreAumColumn), value, dt750_040.AmmoImmAltreAumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoImmAltreAum(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmAltreAumColumn), dt750_040.AmmoImmAltreAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoImmAltreDim() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmAltreDimColumn), dt750_040.AmmoImmAltreDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoImmAltreDimColumn), value, dt750_040.AmmoImmAltreDimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoImmAltreDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmAltreDimColumn), dt750_040.AmmoImmAltreDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoImmRFDim() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmRFDimColumn), dt750_040.AmmoImmRFDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoImmRFDimColumn), value, dt750_040.AmmoImmRFDimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoImmRFDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoImmRFDimColumn), dt750_040.AmmoImmRFDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ContrErLegge2Cont() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLegge2ContColumn), dt750_040.ContrErLegge2ContColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.ContrErLegge2ContColumn), value, dt750_040.ContrErLegge2ContColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ContrErLegge2Cont(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLegge2ContColumn), dt750_040.ContrErLegge2ContColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ContrErLeggeAum() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLeggeAumColumn), dt750_040.ContrErLeggeAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.ContrErLeggeAumColumn), value, dt750_040.ContrErLeggeAumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ContrErLeggeAum(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLeggeAumColumn), dt750_040.ContrErLeggeAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ContrErLegge2Aum() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLegge2AumColumn), dt750_040.ContrErLegge2AumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.ContrErLegge2AumColumn), value, dt750_040.ContrErLegge2AumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ContrErLegge2Aum(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLegge2AumColumn), dt750_040.ContrErLegge2AumColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ContrErLegge2Dim() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLegge2DimColumn), dt750_040.ContrErLegge2DimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.ContrErLegge2DimColumn), value, dt750_040.ContrErLegge2DimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ContrErLegge2Dim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.ContrErLegge2DimColumn), dt750_040.ContrErLegge2DimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoMatCon() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatConColumn), dt750_040.AmmoMatConColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoMatConColumn), value, dt750_040.AmmoMatConColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoMatCon(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatConColumn), dt750_040.AmmoMatConColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoMatAltreAum() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatAltreAumColumn), dt750_040.AmmoMatAltreAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoMatAltreAumColumn), value, dt750_040.AmmoMatAltreAumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoMatAltreAum(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatAltreAumColumn), dt750_040.AmmoMatAltreAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoMatAltreDim() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatAltreDimColumn), dt750_040.AmmoMatAltreDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoMatAltreDimColumn), value, dt750_040.AmmoMatAltreDimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoMatAltreDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatAltreDimColumn), dt750_040.AmmoMatAltreDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoMatRFDim() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatRFDimColumn), dt750_040.AmmoMatRFDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmoMatRFDimColumn), value, dt750_040.AmmoMatRFDimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoMatRFDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmoMatRFDimColumn), dt750_040.AmmoMatRFDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The row counts use the same Long helper and also carry a Boolean overload, so they
        ''' accept the negative option exactly as the amounts do. Any caller summing counts should
        ''' read them through the parameterless form.
        ''' </summary>
        Public Property NumRighiProg() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighiProgColumn), dt750_040.NumRighiProgColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.NumRighiProgColumn), value, dt750_040.NumRighiProgColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumRighiProg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighiProgColumn), dt750_040.NumRighiProgColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumRighiUlt() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighiUltColumn), dt750_040.NumRighiUltColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.NumRighiUltColumn), value, dt750_040.NumRighiUltColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumRighiUlt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighiUltColumn), dt750_040.NumRighiUltColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumRighi1UltUnica() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighi1UltUnicaColumn), dt750_040.NumRighi1UltUnicaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.NumRighi1UltUnicaColumn), value, dt750_040.NumRighi1UltUnicaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumRighi1UltUnica(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighi1UltUnicaColumn), dt750_040.NumRighi1UltUnicaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumRighi1UltCItalia() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighi1UltCItaliaColumn), dt750_040.NumRighi1UltCItaliaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.NumRighi1UltCItaliaColumn), value, dt750_040.NumRighi1UltCItaliaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NumRighi1UltCItalia(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.NumRighi1UltCItaliaColumn), dt750_040.NumRighi1UltCItaliaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CodAiuto() As String
            Get
                ' The aid code goes through the string helper and has no Boolean overload, so it
                ' has no negative option. How a null cell maps to a String is left to
                ' GetFieldString.
                Return Me.GetFieldString(Me(dt750_040.CodAiutoColumn), dt750_040.CodAiutoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_040.CodAiutoColumn), value, dt750_040.CodAiutoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This amount keeps the same two-property pattern as the cost and depreciation columns.
        ''' Adding a column means adding both the settable property and the Boolean read-only
        ''' overload, each naming the same column twice.
        ''' </summary>
        Public Property AmmCompCOVID_RIP231() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmCompCOVID_RIP231Column), dt750_040.AmmCompCOVID_RIP231Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_040.AmmCompCOVID_RIP231Column), value, dt750_040.AmmCompCOVID_RIP231Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmCompCOVID_RIP231(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_040.AmmCompCOVID_RIP231Column), dt750_040.AmmCompCOVID_RIP231Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Deduzioni_Rid_Flag() As Short
            Get
                ' Short holds -32768 to 32767, and this property has no negative option. Under
                ' VB's default overflow checking, assigning a larger Integer or Long, such as
                ' 40000, fails with an OverflowException in the caller's conversion, before
                ' SetField is reached.
                Return Me.GetFieldShort(Me(dt750_040.Deduzioni_Rid_FlagColumn), dt750_040.Deduzioni_Rid_FlagColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_040.Deduzioni_Rid_FlagColumn), value, dt750_040.Deduzioni_Rid_FlagColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Like the flag above, this Short column is read through GetFieldShort without the Boolean
        ''' argument, so it has no negative overload. Values outside the Short range fail in the
        ''' same way on assignment.
        ''' </summary>
        Public Property NumModIS240() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_040.NumModIS240Column), dt750_040.NumModIS240Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dt750_040.NumModIS240Column), value, dt750_040.NumModIS240Column.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class ds750_040
    Inherits DataSetBase
    Partial Public Class _750_040Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each Long column comes as a pair: this read/write form and a read-only overload that
        ''' takes bolNegative.
        ''' </summary>
        Public Property [NumRighiMeccFront]() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.NumRighiMeccFrontColumn), Me.dt750_040.NumRighiMeccFrontColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_040.NumRighiMeccFrontColumn), Value, Me.dt750_040.NumRighiMeccFrontColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Reads the same column as the parameterless NumRighiMeccFront, which always passes False;
        ''' this overload forwards the caller's bolNegative instead. It has no setter, so writes go
        ''' through the parameterless form.
        ''' </summary>
        Public ReadOnly Property [NumRighiMeccFront](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.NumRighiMeccFrontColumn), Me.dt750_040.NumRighiMeccFrontColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [Cod11AltVarDim]() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.Cod11AltVarDimColumn), Me.dt750_040.Cod11AltVarDimColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dt750_040.Cod11AltVarDimColumn), Value, Me.dt750_040.Cod11AltVarDimColumn.ColumnName)
            End Set
        End Property
        Public Property [Imp11AltVarDim]() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.Imp11AltVarDimColumn), Me.dt750_040.Imp11AltVarDimColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_040.Imp11AltVarDimColumn), Value, Me.dt750_040.Imp11AltVarDimColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same pairing as NumRighiMeccFront: the parameterless getter passes False, this one
        ''' forwards bolNegative.
        ''' </summary>
        Public ReadOnly Property [Imp11AltVarDim](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.Imp11AltVarDimColumn), Me.dt750_040.Imp11AltVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [DedReddAttEstero]() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedReddAttEsteroColumn), Me.dt750_040.DedReddAttEsteroColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(Me.dt750_040.DedReddAttEsteroColumn), Value, Me.dt750_040.DedReddAttEsteroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [DedReddAttEstero](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedReddAttEsteroColumn), Me.dt750_040.DedReddAttEsteroColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [Sys_NumArc]() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.Sys_NumArcColumn), Me.dt750_040.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dt750_040.Sys_NumArcColumn), Value, Me.dt750_040.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The Integer Sys_ columns are read through GetFieldInt, which takes no bolNegative flag,
        ''' so they have no flagged overload.
        ''' </summary>
        Public Property [Sys_Identity]() As Integer
            Get
                Return GetFieldInt(Me(Me.dt750_040.Sys_IdentityColumn), Me.dt750_040.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                SetField(Me(Me.dt750_040.Sys_IdentityColumn), Value, Me.dt750_040.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        Public Property [Sys_NumDic]() As Integer
            Get
                Return GetFieldInt(Me(Me.dt750_040.Sys_NumDicColumn), Me.dt750_040.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                SetField(Me(Me.dt750_040.Sys_NumDicColumn), Value, Me.dt750_040.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
