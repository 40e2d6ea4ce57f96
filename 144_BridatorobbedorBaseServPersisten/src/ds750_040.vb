Imports System.Collections.Generic
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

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
