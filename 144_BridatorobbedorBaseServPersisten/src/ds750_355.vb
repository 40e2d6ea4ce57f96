<System.Serializable(), _
    System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_355
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Private dt750_355 As _750_355DataTable
    Public Sub New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Rebuilds the dataset from a serialized stream. The table is recreated from the "XmlSchema"
    ''' entry. SerializationInfo.GetValue throws if that entry is absent, so the Nothing check below
    ''' only covers a null value that was stored.
    ''' </summary>
    Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)

        Dim schema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If schema IsNot Nothing Then
            ' This scratch dataset only parses the stored schema. Bridator tables are then merged into
            ' this instance and it is not kept.
            Dim ds As New DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(schema)))
            ' The typed table must be added before the Merge call below. Merge then matches it by
            ' name and fills it with columns, so it keeps bridator typed class. If Merge ran first, the
            ' table would be a plain DataTable and the cast in InitVars would throw.
            If (ds.Tables("750_355") IsNot Nothing) Then
                ' This overload copies only the table name. Columns come from the Merge call
                ' below.
                Tables.Add(New _750_355DataTable(ds.Tables("750_355")))
            End If

            DataSetName = ds.DataSetName
            ' The constraint setting is taken from the stored schema, not the True that InitClass
            ' would set.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With preserveChanges False, incoming values win. MissingSchemaAction.Add creates any
            ' column or table from the stream that this instance lacks, so extra tables may arrive
            ' as plain DataTables.
            MyBase.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Rebinds the typed field to the table that now sits in Tables. Until this runs, the
            ' _750_355 property returns Nothing.
            InitVars()
        Else
            ' No stored schema means the dataset is built the same way as the public constructor
            ' would build it.
            InitClass()
        End If
        ' Runs on both branches, after the tables exist, so anything it reads has a table to land
        ' in.
        GetSerializationData(info, context)

    End Sub
    ''' <summary>
    ''' Points the typed field at whatever table is currently named "750_355". It must run again
    ''' whenever the Tables collection is rebuilt, as after deserialization or Clone. If the table
    ''' is absent, the field becomes Nothing and the table's own InitVars is skipped.
    ''' </summary>
    Friend Sub InitVars()
        ' CType throws if a table with this name exists but is not a _750_355DataTable.
        Me.dt750_355 = CType(Me.Tables("750_355"), _750_355DataTable)
        If Me.dt750_355 IsNot Nothing Then
            Me.dt750_355.InitVars()
        End If
    End Sub
    Private Sub InitClass()

        Me.DataSetName = "ds750_355"
        Me.EnforceConstraints = True

        Me.dt750_355 = New _750_355DataTable()
        ' The typed field and the Tables entry must refer to the same object, or the property and
        ' the collection diverge.
        Me.Tables.Add(Me.dt750_355)


    End Sub

    ''' <summary>
    ''' Returning False keeps the Tables collection from being persisted as a property. The table is
    ''' always recreated by InitClass or by the deserialization constructor.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Same rule for relations. This dataset defines none.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type equals objtype exactly. A subclass or base class
    ''' of a table type does not match. The result is Nothing when no table matches.
    ''' </summary>
    Public Function GetTabellaByType(objtype As Type) As Framework.Base.Serv_DefBase.DataTableBase

        Dim dt As DataTable
        For Each dt In Me.Tables
            ' The cast assumes objtype is a DataTableBase type. A match on any other type throws
            ' here.
            If (dt.GetType().Equals(objtype)) Then Return CType(dt, Framework.Base.Serv_DefBase.DataTableBase)
        Next

        Return Nothing

    End Function

    Public ReadOnly Property _750_355() As _750_355DataTable
        Get
            Return Me.dt750_355
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies the schema but no rows. It builds the new instance through the
    ''' parameterless constructor and then replaces bridator tables. InitVars rebinds the copy's typed
    ''' field to the cloned table instead of one no longer in bridator collection.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_355 = CType(MyBase.Clone(), ds750_355)
        cln.InitVars()
        Return cln
    End Function


    <Diagnostics.DebuggerStepThrough()> Partial Public Class _750_355DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds the table with bridator own column set through InitClass. The descriptive properties
        ''' are set afterwards.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_355")
            Me.InitClass()

            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub

        ''' <summary>
        ''' Used only when rebuilding from a schema. InitClass is not called, so the table starts
        ''' with no columns until a Merge supplies them.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            ' Only the name of the given table is taken. Bridator columns and rows are not copied.
            MyBase.New(table.TableName)
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' One field per column. The constructors shown do not assign them.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcBarArt As DataColumn
        Private dcAttAgr As DataColumn
        Private dcSocAgricola As DataColumn
        Private dcAtt1094 As DataColumn
        Private dcFontiRinno As DataColumn
        Private dcAttEno As DataColumn
        Private dcF1_Codif As DataColumn
        Private dcF1_CausaEsclStudi As DataColumn
        Private dcF2_ImpScritCont As DataColumn
        Private dcF3_IAS As DataColumn
        Private dcF3_Rim As DataColumn
        Private dcF3_Ope As DataColumn
        Private dcF4_UtileEserc As DataColumn
        Private dcF5_PerditaEserc As DataColumn
        Private dcF6_CompPos_AmmortUni As DataColumn
        Private dcF6_CompPos_RettifUni As DataColumn
        Private dcF6_CompPos_AccantUni As DataColumn
        Private dcF6_CompPos_TotUnico As DataColumn
        Private dcF7_PlusvAut_c1 As DataColumn
        Private dcF7_PlusvAut As DataColumn
        Private dcF8_ContrAut As DataColumn
        Private dcF9_RedDetTOT As DataColumn
        Private dcF10_ReddImmobiliTOT As DataColumn
        Private dcF11_SpeImmobili As DataColumn
        Private dcF12_AdegParStudi As DataColumn
        Private dcF12_RicNoAnnotati As DataColumn
        Private dcF13_Rim92_92b_93_94 As DataColumn
        Private dcF14_CompAmmNoCorr As DataColumn
        Private dcF15_IntArt_96_61 As DataColumn
        Private dcF15_IntTOT As DataColumn
        Private dcF16_ImpIndedTOT As DataColumn
        Private dcF17_Oneri_c1 As DataColumn
        Private dcF17_OneriTOT As DataColumn
        Private dcF18_SpeseArt164 As DataColumn
        Private dcF19_MinusvNeg As DataColumn
        Private dcF19_MinusvTOT As DataColumn
        Private dcF20_MinusvEsenti As DataColumn
        Private dcF21_AmmNoDed_c1 As DataColumn
        Private dcF21_AmmNoDed104 As DataColumn
        Private dcF21_AmmNoDedTOT As DataColumn
        Private dcF23_SpeseRapp_c1 As DataColumn
        Private dcF23_SpeseRapp_c2 As DataColumn
        Private dcF23_SpeseTOT As DataColumn
        Private dcF24_SpManutenzione As DataColumn
        Private dcF25_Art105_c1 As DataColumn
        Private dcF25_Art106_c2 As DataColumn
        Private dcF25_AccSvalTOT As DataColumn
        Private dcF27_SpEccQuotaDed As DataColumn
        Private dcF28_DiffCambiAum As DataColumn
        Private dcF30_P_Rimanenza As DataColumn
        Private dcF30_P_Opere As DataColumn
        Private dcF30_P_Sede As DataColumn
        Private dcF31_VarAumCod01 As DataColumn
        Private dcF31_VarAumVal01 As DataColumn
        Private dcF31_VarAumCod03 As DataColumn
        Private dcF31_VarAumVal03 As DataColumn
        Private dcF31_VarAumCod04 As DataColumn
        Private dcF31_VarAumVal04 As DataColumn
        Private dcF31_VarAumCod05 As DataColumn
        Private dcF31_VarAumVal05 As DataColumn
        Private dcF31_VarAumCod06 As DataColumn
        Private dcF31_VarAumVal06 As DataColumn
        Private dcF31_VarAumCod07 As DataColumn
        Private dcF31_VarAumVal07 As DataColumn
        Private dcF31_VarAumCod08 As DataColumn
        Private dcF31_VarAumVal08 As DataColumn
        Private dcF31_VarAumCod10 As DataColumn
        Private dcF31_VarAumVal10 As DataColumn
        Private dcF31_VarAumCod11 As DataColumn
        Private dcF31_VarAumVal11 As DataColumn
        Private dcF31_VarAumCod13 As DataColumn
        Private dcF31_VarAumVal13 As DataColumn
        Private dcF31_VarAumCod14 As DataColumn
        Private dcF31_VarAumVal14 As DataColumn
        Private dcF31_VarAumCod15 As DataColumn
        Private dcF31_VarAumVal15 As DataColumn
        Private dcF31_VarAumCod16 As DataColumn
        Private dcF31_VarAumVal16 As DataColumn
        Private dcF31_VarAumCod17 As DataColumn
        Private dcF31_VarAumVal17 As DataColumn
        Private dcF31_VarAumCod18 As DataColumn
        Private dcF31_VarAumVal18 As DataColumn
        Private dcF31_VarAumCod24 As DataColumn
        Private dcF31_VarAumVal24 As DataColumn
        Private dcF31_VarAumCod25 As DataColumn
        Private dcF31_VarAumVal25 As DataColumn
        Private dcF31_VarAumCod29 As DataColumn
        Private dcF31_VarAumVal29 As DataColumn
        Private dcF31_VarAumCod30 As DataColumn
        Private dcF31_VarAumVal30 As DataColumn
        Private dcF31_VarAumCod31 As DataColumn
        Private dcF31_VarAumVal31 As DataColumn
        Private dcF31_VarAumCod32 As DataColumn
        Private dcF31_VarAumVal32 As DataColumn
        Private dcF31_VarAumCod33 As DataColumn
        Private dcF31_VarAumVal33 As DataColumn
        Private dcF31_VarAumCod34 As DataColumn
        Private dcF31_VarAumVal34 As DataColumn
        Private dcF31_VarAumCod35 As DataColumn
        Private dcF31_VarAumVal35 As DataColumn
        Private dcF31_VarAumCod39 As DataColumn
        Private dcF31_VarAumVal39 As DataColumn
        Private dcF31_VarAumCod42 As DataColumn
        Private dcF31_VarAumVal42 As DataColumn
        Private dcF31_VarAumCod43 As DataColumn
        Private dcF31_VarAumVal43 As DataColumn
        Private dcF31_VarAumCod44 As DataColumn
        Private dcF31_VarAumVal44 As DataColumn
        Private dcF31_VarAumCod45 As DataColumn
        Private dcF31_VarAumVal45 As DataColumn
        Private dcF31_VarAumCod46 As DataColumn
        Private dcF31_VarAumVal46 As DataColumn
        Private dcF31_VarAumCod47 As DataColumn
        Private dcF31_VarAumVal47 As DataColumn
        Private dcF31_VarAumCod52 As DataColumn
        Private dcF31_VarAumVal52 As DataColumn
        Private dcF31_VarAumCod56 As DataColumn
        Private dcF31_VarAumVal56 As DataColumn
        Private dcF31_VarAumCod57 As DataColumn
        Private dcF31_VarAumVal57 As DataColumn
        Private dcF31_VarAumCod58 As DataColumn
        Private dcF31_VarAumVal58 As DataColumn
        Private dcF31_VarAumCod59 As DataColumn
        Private dcF31_VarAumVal59 As DataColumn
        Private dcF31_VarAumCod62 As DataColumn
        Private dcF31_VarAumVal62 As DataColumn
        Private dcF31_VarAumCod63 As DataColumn
        Private dcF31_VarAumVal63 As DataColumn
        Private dcF31_VarAumCod66 As DataColumn
        Private dcF31_VarAumVal66 As DataColumn
        Private dcF31_VarAumCod67 As DataColumn
        Private dcF31_VarAumVal67 As DataColumn
        Private dcF31_VarAumCod68 As DataColumn
        Private dcF31_VarAumVal68 As DataColumn
        Private dcF31_VarAumCod69 As DataColumn
        Private dcF31_VarAumVal69 As DataColumn
        Private dcF31_VarAumCod99 As DataColumn
        Private dcF31_VarAumVal99 As DataColumn
        ''' <summary>
        ''' The total sits beside the individual pairs. Nothing in this class recomputes it from
        ''' them.
        ''' </summary>
        Private dcF31_AltreVarAumTOT As DataColumn
        Private dcF32_VarAumTOT As DataColumn
        Private dcF34_PlusvDim_c1 As DataColumn
        Private dcF34_PlusvDim As DataColumn
        Private dcF35_ContrDim As DataColumn
        Private dcF36_UtiPar As DataColumn
        Private dcF37_PerdMarittUnico As DataColumn
        Private dcF39_ProvImmNoStrum As DataColumn
        Private dcF40_UtiCompTOT As DataColumn
        Private dcF43_SpRapprDedC1 As DataColumn
        Private dcF43_SpRapprDedC2 As DataColumn
        Private dcF43_SpRapprDedC4 As DataColumn
        Private dcF44_ProvNoCompUnico As DataColumn
        Private dcF45_DiffCambiDim As DataColumn
        Private dcF46_PlusvPartEs_Blac As DataColumn
        Private dcF46_PlusvPartEs_Unic As DataColumn
        Private dcF47_DivEsclusi_Black As DataColumn
        Private dcF47_DivEsclusi_Unico As DataColumn
        Private dcF48_UtiPrivUnico As DataColumn
        Private dcF50_BonusCapEsente As DataColumn
        Private dcF50_PatentBox_c2 As DataColumn
        Private dcF50_EsenteDoc As DataColumn
        Private dcF50_EsenteImpSocC3 As DataColumn
        Private dcF50_EsenteNaviInt As DataColumn
        Private dcF50_EsNaviIntPlus As DataColumn
        Private dcF50_EsNaviPescaC5 As DataColumn
        Private dcF50_ReddEsenteTOT As DataColumn
        Private dcF53_RimanenzaSC_SP As DataColumn
        Private dcF53_CompNegTOT As DataColumn
        Private dcF54_RimanOp_SP_ENC As DataColumn
        Private dcF55_VarDimCod01 As DataColumn
        Private dcF55_VarDimVal01 As DataColumn
        Private dcF55_VarDimCod02 As DataColumn
        Private dcF55_VarDimVal02 As DataColumn
        Private dcF55_VarDimCod03 As DataColumn
        Private dcF55_VarDimVal03 As DataColumn
        Private dcF55_VarDimCod04 As DataColumn
        Private dcF55_VarDimVal04 As DataColumn
        Private dcF55_VarDimCod05 As DataColumn
        Private dcF55_VarDimVal05 As DataColumn
        Private dcF55_VarDimCod06 As DataColumn
        Private dcF55_VarDimVal06 As DataColumn
        Private dcF55_VarDimCod08 As DataColumn
        Private dcF55_VarDimVal08 As DataColumn
        Private dcF55_VarDimCod09 As DataColumn
        Private dcF55_VarDimVal09 As DataColumn
        Private dcF55_VarDimCod12 As DataColumn
        Private dcF55_VarDimVal12 As DataColumn
        Private dcF55_VarDimCod14 As DataColumn
        Private dcF55_VarDimVal14 As DataColumn
        Private dcF55_VarDimCod15 As DataColumn
        Private dcF55_VarDimVal15 As DataColumn
        Private dcF55_VarDimCod16 As DataColumn
        Private dcF55_VarDimVal16 As DataColumn
        Private dcF55_VarDimCod17 As DataColumn
        Private dcF55_VarDimVal17 As DataColumn
        Private dcF55_VarDimCod21 As DataColumn
        Private dcF55_VarDimVal21 As DataColumn
        Private dcF55_VarDimCod22 As DataColumn
        Private dcF55_VarDimVal22 As DataColumn
        Private dcF55_VarDimCod24 As DataColumn
        Private dcF55_VarDimVal24 As DataColumn
        Private dcF55_VarDimCod28 As DataColumn
        Private dcF55_VarDimVal28 As DataColumn
        Private dcF55_VarDimCod29 As DataColumn
        Private dcF55_VarDimVal29 As DataColumn
        Private dcF55_VarDimCod30 As DataColumn
        Private dcF55_VarDimVal30 As DataColumn
        Private dcF55_VarDimCod31 As DataColumn
        Private dcF55_VarDimVal31 As DataColumn
        Private dcF55_VarDimCod32 As DataColumn
        Private dcF55_VarDimVal32 As DataColumn
        Private dcF55_VarDimCod33 As DataColumn
        Private dcF55_VarDimVal33 As DataColumn
        Private dcF55_VarDimCod34 As DataColumn
        Private dcF55_VarDimVal34 As DataColumn
        Private dcF55_VarDimCod38 As DataColumn
        Private dcF55_VarDimVal38 As DataColumn
        Private dcF55_VarDimCod40 As DataColumn
        Private dcF55_VarDimVal40 As DataColumn
        Private dcF55_VarDimCod41 As DataColumn
        Private dcF55_VarDimVal41 As DataColumn
        Private dcF55_VarDimCod42 As DataColumn
        Private dcF55_VarDimVal42 As DataColumn
        Private dcF55_VarDimCod43 As DataColumn
        Private dcF55_VarDimVal43 As DataColumn
        Private dcF55_VarDimCod44 As DataColumn
        Private dcF55_VarDimVal44 As DataColumn
        Private dcF55_VarDimCod47 As DataColumn
        Private dcF55_VarDimVal47 As DataColumn
        Private dcF55_VarDimCod50 As DataColumn
        Private dcF55_VarDimVal50 As DataColumn
        Private dcF55_VarDimCod52 As DataColumn
        Private dcF55_VarDimVal52 As DataColumn
        Private dcF55_VarDimCod53 As DataColumn
        Private dcF55_VarDimVal53 As DataColumn
        Private dcF55_VarDimCod55 As DataColumn
        Private dcF55_VarDimVal55 As DataColumn
        Private dcF55_VarDimCod56 As DataColumn
        Private dcF55_VarDimVal56 As DataColumn
        Private dcF55_VarDimCod57 As DataColumn
        Private dcF55_VarDimVal57 As DataColumn
        Private dcF55_VarDimCod58 As DataColumn
        Private dcF55_VarDimVal58 As DataColumn
        Private dcF55_VarDimCod59 As DataColumn
        Private dcF55_VarDimVal59 As DataColumn
        Private dcF55_VarDimCod60 As DataColumn
        Private dcF55_VarDimVal60 As DataColumn
        Private dcF55_VarDimCod61 As DataColumn
        Private dcF55_VarDimVal61 As DataColumn
        Private dcF55_VarDimCod62 As DataColumn
        Private dcF55_VarDimVal62 As DataColumn
        Private dcF55_VarDimCod63 As DataColumn
        Private dcF55_VarDimVal63 As DataColumn
        Private dcF55_VarDimCod64 As DataColumn
        Private dcF55_VarDimVal64 As DataColumn
        Private dcF55_VarDimCod67 As DataColumn
        Private dcF55_VarDimVal67 As DataColumn
        Private dcF55_VarDimCod70 As DataColumn
        Private dcF55_VarDimVal70 As DataColumn
        Private dcF55_VarDimCod71 As DataColumn
        Private dcF55_VarDimVal71 As DataColumn
        Private dcF55_VarDimCod75 As DataColumn
        Private dcF55_VarDimVal75 As DataColumn
        Private dcF55_VarDimCod76 As DataColumn
        Private dcF55_VarDimVal76 As DataColumn
        Private dcF55_VarDimCod77 As DataColumn
        Private dcF55_VarDimVal77 As DataColumn
        Private dcF55_VarDimCod79 As DataColumn
        Private dcF55_VarDimVal79 As DataColumn
        Private dcF55_VarDimCod80 As DataColumn
        Private dcF55_VarDimVal80 As DataColumn
        Private dcF55_VarDimCod81 As DataColumn
        Private dcF55_VarDimVal81 As DataColumn
        Private dcF55_VarDimCod82 As DataColumn
        Private dcF55_VarDimVal82 As DataColumn
        Private dcF55_VarDimCod85 As DataColumn
        Private dcF55_VarDimVal85 As DataColumn
        Private dcF55_VarDimCod86 As DataColumn
        Private dcF55_VarDimVal86 As DataColumn
        Private dcF55_VarDimCod89 As DataColumn
        Private dcF55_VarDimVal89 As DataColumn
        Private dcF55_VarDimCod99 As DataColumn
        Private dcF55_VarDimVal99 As DataColumn
        Private dcF55_AltreVarDimTOT As DataColumn
        Private dcF56_VarDimTOT As DataColumn
        Private dcF57_SommaAlg As DataColumn
        Private dcF58_ReddPart_c3 As DataColumn
        Private dcF58_ReddPart_TOT As DataColumn
        Private dcF59_PerdPart_TOT As DataColumn
        Private dcF60_PerditeNoComp As DataColumn
        Private dcF60_ReddLordo_c2 As DataColumn
        Private dcF61_ErogLib_c2 As DataColumn
        Private dcF62_ProvEse_c2 As DataColumn
        Private dcF63_ReddPerd_EncSpPf As DataColumn
        Private dcF64_PerdPeriodoSP As DataColumn
        Private dcF64_PerdTrasfLim As DataColumn
        Private dcF64_PerdTrasfPiena As DataColumn
        Private dcF64_PerdTrasf_TOT As DataColumn
        Private dcF65_ACE_SP As DataColumn
        Private dcF66_Reddito_ENC_PF As DataColumn
        Private dcF130_Art167 As DataColumn
        Private dcF130_CodIdEst As DataColumn
        Private dcF130_CodEst As DataColumn
        Private dcF130_Periodo5 As DataColumn
        Private dcF130_Periodo4 As DataColumn
        Private dcF130_Periodo3 As DataColumn
        Private dcF130_Periodo2 As DataColumn
        Private dcF130_Periodo1 As DataColumn
        Private dcF130_PerdNetta As DataColumn
        Private dcF130_PerdNettaRic As DataColumn
        Private dcF130_ReddImp As DataColumn
        Private dcF130_PerdNettaRes As DataColumn
        Private dcF130_PerdNettaResTr As DataColumn
        Private dcF130_CodFis As DataColumn
        ''' <summary>
        ''' Late additions to the increase and decrease groups. Their place here, away from their
        ''' groups, does not change which group they belong to.
        ''' </summary>
        Private dcF31_VarAumCod41 As DataColumn
        Private dcF31_VarAumVal41 As DataColumn
        Private dcF31_VarAumCod51 As DataColumn
        Private dcF31_VarAumVal51 As DataColumn
        Private dcF31_VarAumCod70 As DataColumn
        Private dcF31_VarAumVal70 As DataColumn
        Private dcF31_VarAumCod71 As DataColumn
        Private dcF31_VarAumVal71 As DataColumn
        Private dcF55_VarDimCod51 As DataColumn
        Private dcF55_VarDimVal51 As DataColumn
        Private dcF55_VarDimCod91 As DataColumn
        Private dcF55_VarDimVal91 As DataColumn
        Private dcF55_VarDimCod92 As DataColumn
        Private dcF55_VarDimVal92 As DataColumn
        Private dcF55_VarDimCod93 As DataColumn
        Private dcF55_VarDimVal93 As DataColumn
        Private dcF55_VarDimCod94 As DataColumn
        Private dcF55_VarDimVal94 As DataColumn
        ''' <summary>
        ''' These columns carry no schedule data of their own.
        ''' </summary>
        Private dcSys_Identity As DataColumn
        Private dcSys_ProcessId As DataColumn
        Private dcSys_UserNumber As DataColumn

    End Class


End Class
