Option Explicit On
Option Strict Off
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports System.ComponentModel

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

Partial Public Class ds750_355
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_355DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Binds each typed column field to the column of the same name in this table, so the row
        ''' accessors can reach a column without a string lookup on every read or write. Call it
        ''' only after the columns have been added. Call it again whenever the column collection is
        ''' rebuilt, or the fields keep pointing at old columns or stay Nothing.
        ''' </summary>
        Friend Sub InitVars()
            ' A name lookup in the ADO.NET column collection returns Nothing instead of throwing
            ' when no column matches. A renamed or missing column therefore leaves bridator field
            ' Nothing, and the error only shows up later where that field is used. Names match
            ' regardless of case unless two columns differ only by case. Each assignment stands
            ' alone, so their order here carries no meaning.
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
            Me.dcBarArt = MyBase.Columns("BarArt")
            Me.dcAttAgr = MyBase.Columns("AttAgr")
            Me.dcSocAgricola = MyBase.Columns("SocAgricola")
            Me.dcAtt1094 = MyBase.Columns("Att1094")
            Me.dcFontiRinno = MyBase.Columns("FontiRinno")
            Me.dcAttEno = MyBase.Columns("AttEno")
            Me.dcF1_Codif = MyBase.Columns("F1_Codif")
            Me.dcF1_CausaEsclStudi = MyBase.Columns("F1_CausaEsclStudi")
            Me.dcF2_ImpScritCont = MyBase.Columns("F2_ImpScritCont")
            Me.dcF3_IAS = MyBase.Columns("F3_IAS")
            Me.dcF3_Rim = MyBase.Columns("F3_Rim")
            Me.dcF3_Ope = MyBase.Columns("F3_Ope")
            Me.dcF4_UtileEserc = MyBase.Columns("F4_UtileEserc")
            Me.dcF5_PerditaEserc = MyBase.Columns("F5_PerditaEserc")
            Me.dcF6_CompPos_AmmortUni = MyBase.Columns("F6_CompPos_AmmortUni")
            Me.dcF6_CompPos_RettifUni = MyBase.Columns("F6_CompPos_RettifUni")
            Me.dcF6_CompPos_AccantUni = MyBase.Columns("F6_CompPos_AccantUni")
            Me.dcF6_CompPos_TotUnico = MyBase.Columns("F6_CompPos_TotUnico")
            Me.dcF7_PlusvAut_c1 = MyBase.Columns("F7_PlusvAut_c1")
            Me.dcF7_PlusvAut = MyBase.Columns("F7_PlusvAut")
            Me.dcF8_ContrAut = MyBase.Columns("F8_ContrAut")
            Me.dcF9_RedDetTOT = MyBase.Columns("F9_RedDetTOT")
            Me.dcF10_ReddImmobiliTOT = MyBase.Columns("F10_ReddImmobiliTOT")
            Me.dcF11_SpeImmobili = MyBase.Columns("F11_SpeImmobili")
            Me.dcF12_AdegParStudi = MyBase.Columns("F12_AdegParStudi")
            Me.dcF12_RicNoAnnotati = MyBase.Columns("F12_RicNoAnnotati")
            Me.dcF13_Rim92_92b_93_94 = MyBase.Columns("F13_Rim92_92b_93_94")
            Me.dcF14_CompAmmNoCorr = MyBase.Columns("F14_CompAmmNoCorr")
            Me.dcF15_IntArt_96_61 = MyBase.Columns("F15_IntArt_96_61")
            Me.dcF15_IntTOT = MyBase.Columns("F15_IntTOT")
            Me.dcF16_ImpIndedTOT = MyBase.Columns("F16_ImpIndedTOT")
            Me.dcF17_Oneri_c1 = MyBase.Columns("F17_Oneri_c1")
            Me.dcF17_OneriTOT = MyBase.Columns("F17_OneriTOT")
            Me.dcF18_SpeseArt164 = MyBase.Columns("F18_SpeseArt164")
            Me.dcF19_MinusvNeg = MyBase.Columns("F19_MinusvNeg")
            Me.dcF19_MinusvTOT = MyBase.Columns("F19_MinusvTOT")
            Me.dcF20_MinusvEsenti = MyBase.Columns("F20_MinusvEsenti")
            Me.dcF21_AmmNoDed_c1 = MyBase.Columns("F21_AmmNoDed_c1")
            Me.dcF21_AmmNoDed104 = MyBase.Columns("F21_AmmNoDed104")
            Me.dcF21_AmmNoDedTOT = MyBase.Columns("F21_AmmNoDedTOT")
            Me.dcF23_SpeseRapp_c1 = MyBase.Columns("F23_SpeseRapp_c1")
            Me.dcF23_SpeseRapp_c2 = MyBase.Columns("F23_SpeseRapp_c2")
            Me.dcF23_SpeseTOT = MyBase.Columns("F23_SpeseTOT")
            Me.dcF24_SpManutenzione = MyBase.Columns("F24_SpManutenzione")
            Me.dcF25_Art105_c1 = MyBase.Columns("F25_Art105_c1")
            Me.dcF25_Art106_c2 = MyBase.Columns("F25_Art106_c2")
            Me.dcF25_AccSvalTOT = MyBase.Columns("F25_AccSvalTOT")
            Me.dcF27_SpEccQuotaDed = MyBase.Columns("F27_SpEccQuotaDed")
            Me.dcF28_DiffCambiAum = MyBase.Columns("F28_DiffCambiAum")
            Me.dcF30_P_Rimanenza = MyBase.Columns("F30_P_Rimanenza")
            Me.dcF30_P_Opere = MyBase.Columns("F30_P_Opere")
            Me.dcF30_P_Sede = MyBase.Columns("F30_P_Sede")
            ' From here the F31 fields come in pairs: a Cod column followed by the Val column with
            ' the same suffix. Add or remove both halves of a pair together, so that no code
            ' column exists without bridator value column. The suffixes skip numbers, for example 01
            ' then 03 with no 02. Code that builds these names from a running counter will look up
            ' columns that do not exist and get Nothing.
            Me.dcF31_VarAumCod01 = MyBase.Columns("F31_VarAumCod01")
            Me.dcF31_VarAumVal01 = MyBase.Columns("F31_VarAumVal01")
            Me.dcF31_VarAumCod03 = MyBase.Columns("F31_VarAumCod03")
            Me.dcF31_VarAumVal03 = MyBase.Columns("F31_VarAumVal03")
            Me.dcF31_VarAumCod04 = MyBase.Columns("F31_VarAumCod04")
            Me.dcF31_VarAumVal04 = MyBase.Columns("F31_VarAumVal04")
            Me.dcF31_VarAumCod05 = MyBase.Columns("F31_VarAumCod05")
            Me.dcF31_VarAumVal05 = MyBase.Columns("F31_VarAumVal05")
            Me.dcF31_VarAumCod06 = MyBase.Columns("F31_VarAumCod06")
            Me.dcF31_VarAumVal06 = MyBase.Columns("F31_VarAumVal06")
            Me.dcF31_VarAumCod07 = MyBase.Columns("F31_VarAumCod07")
            Me.dcF31_VarAumVal07 = MyBase.Columns("F31_VarAumVal07")
            Me.dcF31_VarAumCod08 = MyBase.Columns("F31_VarAumCod08")
            Me.dcF31_VarAumVal08 = MyBase.Columns("F31_VarAumVal08")
            Me.dcF31_VarAumCod10 = MyBase.Columns("F31_VarAumCod10")
            Me.dcF31_VarAumVal10 = MyBase.Columns("F31_VarAumVal10")
            Me.dcF31_VarAumCod11 = MyBase.Columns("F31_VarAumCod11")
            Me.dcF31_VarAumVal11 = MyBase.Columns("F31_VarAumVal11")
            Me.dcF31_VarAumCod13 = MyBase.Columns("F31_VarAumCod13")
            Me.dcF31_VarAumVal13 = MyBase.Columns("F31_VarAumVal13")
            Me.dcF31_VarAumCod14 = MyBase.Columns("F31_VarAumCod14")
            Me.dcF31_VarAumVal14 = MyBase.Columns("F31_VarAumVal14")
            Me.dcF31_VarAumCod15 = MyBase.Columns("F31_VarAumCod15")
            Me.dcF31_VarAumVal15 = MyBase.Columns("F31_VarAumVal15")
            Me.dcF31_VarAumCod16 = MyBase.Columns("F31_VarAumCod16")
            Me.dcF31_VarAumVal16 = MyBase.Columns("F31_VarAumVal16")
            Me.dcF31_VarAumCod17 = MyBase.Columns("F31_VarAumCod17")
            Me.dcF31_VarAumVal17 = MyBase.Columns("F31_VarAumVal17")
            Me.dcF31_VarAumCod18 = MyBase.Columns("F31_VarAumCod18")
            Me.dcF31_VarAumVal18 = MyBase.Columns("F31_VarAumVal18")
            Me.dcF31_VarAumCod24 = MyBase.Columns("F31_VarAumCod24")
            Me.dcF31_VarAumVal24 = MyBase.Columns("F31_VarAumVal24")
            Me.dcF31_VarAumCod25 = MyBase.Columns("F31_VarAumCod25")
            Me.dcF31_VarAumVal25 = MyBase.Columns("F31_VarAumVal25")
            Me.dcF31_VarAumCod29 = MyBase.Columns("F31_VarAumCod29")
            Me.dcF31_VarAumVal29 = MyBase.Columns("F31_VarAumVal29")
            Me.dcF31_VarAumCod30 = MyBase.Columns("F31_VarAumCod30")
            Me.dcF31_VarAumVal30 = MyBase.Columns("F31_VarAumVal30")
            Me.dcF31_VarAumCod31 = MyBase.Columns("F31_VarAumCod31")
            Me.dcF31_VarAumVal31 = MyBase.Columns("F31_VarAumVal31")
            Me.dcF31_VarAumCod32 = MyBase.Columns("F31_VarAumCod32")
            Me.dcF31_VarAumVal32 = MyBase.Columns("F31_VarAumVal32")
            Me.dcF31_VarAumCod33 = MyBase.Columns("F31_VarAumCod33")
            Me.dcF31_VarAumVal33 = MyBase.Columns("F31_VarAumVal33")
            Me.dcF31_VarAumCod34 = MyBase.Columns("F31_VarAumCod34")
            Me.dcF31_VarAumVal34 = MyBase.Columns("F31_VarAumVal34")
            Me.dcF31_VarAumCod35 = MyBase.Columns("F31_VarAumCod35")
            Me.dcF31_VarAumVal35 = MyBase.Columns("F31_VarAumVal35")
            Me.dcF31_VarAumCod39 = MyBase.Columns("F31_VarAumCod39")
            Me.dcF31_VarAumVal39 = MyBase.Columns("F31_VarAumVal39")
            Me.dcF31_VarAumCod42 = MyBase.Columns("F31_VarAumCod42")
            Me.dcF31_VarAumVal42 = MyBase.Columns("F31_VarAumVal42")
            Me.dcF31_VarAumCod43 = MyBase.Columns("F31_VarAumCod43")
            Me.dcF31_VarAumVal43 = MyBase.Columns("F31_VarAumVal43")
            Me.dcF31_VarAumCod44 = MyBase.Columns("F31_VarAumCod44")
            Me.dcF31_VarAumVal44 = MyBase.Columns("F31_VarAumVal44")
            Me.dcF31_VarAumCod45 = MyBase.Columns("F31_VarAumCod45")
            Me.dcF31_VarAumVal45 = MyBase.Columns("F31_VarAumVal45")
            Me.dcF31_VarAumCod46 = MyBase.Columns("F31_VarAumCod46")
            Me.dcF31_VarAumVal46 = MyBase.Columns("F31_VarAumVal46")
            Me.dcF31_VarAumCod47 = MyBase.Columns("F31_VarAumCod47")
            Me.dcF31_VarAumVal47 = MyBase.Columns("F31_VarAumVal47")
            Me.dcF31_VarAumCod52 = MyBase.Columns("F31_VarAumCod52")
            Me.dcF31_VarAumVal52 = MyBase.Columns("F31_VarAumVal52")
            Me.dcF31_VarAumCod56 = MyBase.Columns("F31_VarAumCod56")
            Me.dcF31_VarAumVal56 = MyBase.Columns("F31_VarAumVal56")
            Me.dcF31_VarAumCod57 = MyBase.Columns("F31_VarAumCod57")
            Me.dcF31_VarAumVal57 = MyBase.Columns("F31_VarAumVal57")
            Me.dcF31_VarAumCod58 = MyBase.Columns("F31_VarAumCod58")
            Me.dcF31_VarAumVal58 = MyBase.Columns("F31_VarAumVal58")
            Me.dcF31_VarAumCod59 = MyBase.Columns("F31_VarAumCod59")
            Me.dcF31_VarAumVal59 = MyBase.Columns("F31_VarAumVal59")
            Me.dcF31_VarAumCod62 = MyBase.Columns("F31_VarAumCod62")
            Me.dcF31_VarAumVal62 = MyBase.Columns("F31_VarAumVal62")
            Me.dcF31_VarAumCod63 = MyBase.Columns("F31_VarAumCod63")
            Me.dcF31_VarAumVal63 = MyBase.Columns("F31_VarAumVal63")
            Me.dcF31_VarAumCod66 = MyBase.Columns("F31_VarAumCod66")
            Me.dcF31_VarAumVal66 = MyBase.Columns("F31_VarAumVal66")
            Me.dcF31_VarAumCod67 = MyBase.Columns("F31_VarAumCod67")
            Me.dcF31_VarAumVal67 = MyBase.Columns("F31_VarAumVal67")
            Me.dcF31_VarAumCod68 = MyBase.Columns("F31_VarAumCod68")
            Me.dcF31_VarAumVal68 = MyBase.Columns("F31_VarAumVal68")
            Me.dcF31_VarAumCod69 = MyBase.Columns("F31_VarAumCod69")
            Me.dcF31_VarAumVal69 = MyBase.Columns("F31_VarAumVal69")
            Me.dcF31_VarAumCod99 = MyBase.Columns("F31_VarAumCod99")
            Me.dcF31_VarAumVal99 = MyBase.Columns("F31_VarAumVal99")
            ' These two totals are separate columns. Nothing in this method ties them to the
            ' Cod/Val pairs above, so whatever fills the pairs must keep the totals consistent
            ' itself.
            Me.dcF31_AltreVarAumTOT = MyBase.Columns("F31_AltreVarAumTOT")
            Me.dcF32_VarAumTOT = MyBase.Columns("F32_VarAumTOT")
            Me.dcF34_PlusvDim_c1 = MyBase.Columns("F34_PlusvDim_c1")
            Me.dcF34_PlusvDim = MyBase.Columns("F34_PlusvDim")
            Me.dcF35_ContrDim = MyBase.Columns("F35_ContrDim")
            Me.dcF36_UtiPar = MyBase.Columns("F36_UtiPar")
            Me.dcF37_PerdMarittUnico = MyBase.Columns("F37_PerdMarittUnico")
            Me.dcF39_ProvImmNoStrum = MyBase.Columns("F39_ProvImmNoStrum")
            Me.dcF40_UtiCompTOT = MyBase.Columns("F40_UtiCompTOT")
            Me.dcF43_SpRapprDedC1 = MyBase.Columns("F43_SpRapprDedC1")
            Me.dcF43_SpRapprDedC2 = MyBase.Columns("F43_SpRapprDedC2")
            Me.dcF43_SpRapprDedC4 = MyBase.Columns("F43_SpRapprDedC4")
            Me.dcF44_ProvNoCompUnico = MyBase.Columns("F44_ProvNoCompUnico")
            Me.dcF45_DiffCambiDim = MyBase.Columns("F45_DiffCambiDim")
            Me.dcF46_PlusvPartEs_Blac = MyBase.Columns("F46_PlusvPartEs_Blac")
            Me.dcF46_PlusvPartEs_Unic = MyBase.Columns("F46_PlusvPartEs_Unic")
            Me.dcF47_DivEsclusi_Black = MyBase.Columns("F47_DivEsclusi_Black")
            Me.dcF47_DivEsclusi_Unico = MyBase.Columns("F47_DivEsclusi_Unico")
            Me.dcF48_UtiPrivUnico = MyBase.Columns("F48_UtiPrivUnico")
            Me.dcF50_BonusCapEsente = MyBase.Columns("F50_BonusCapEsente")
            Me.dcF50_PatentBox_c2 = MyBase.Columns("F50_PatentBox_c2")
            Me.dcF50_EsenteDoc = MyBase.Columns("F50_EsenteDoc")
            Me.dcF50_EsenteImpSocC3 = MyBase.Columns("F50_EsenteImpSocC3")
            Me.dcF50_EsenteNaviInt = MyBase.Columns("F50_EsenteNaviInt")
            Me.dcF50_EsNaviIntPlus = MyBase.Columns("F50_EsNaviIntPlus")
            Me.dcF50_EsNaviPescaC5 = MyBase.Columns("F50_EsNaviPescaC5")
            Me.dcF50_ReddEsenteTOT = MyBase.Columns("F50_ReddEsenteTOT")
            Me.dcF53_RimanenzaSC_SP = MyBase.Columns("F53_RimanenzaSC_SP")
            Me.dcF53_CompNegTOT = MyBase.Columns("F53_CompNegTOT")
            Me.dcF54_RimanOp_SP_ENC = MyBase.Columns("F54_RimanOp_SP_ENC")
            ' The F55 fields follow the same Cod/Val pairing as F31, but with their own set of
            ' suffixes. A suffix in one list need not exist in the other: 02 appears here but not
            ' among the F31 pairs, while 01 appears in both.
            Me.dcF55_VarDimCod01 = MyBase.Columns("F55_VarDimCod01")
            Me.dcF55_VarDimVal01 = MyBase.Columns("F55_VarDimVal01")
            Me.dcF55_VarDimCod02 = MyBase.Columns("F55_VarDimCod02")
            Me.dcF55_VarDimVal02 = MyBase.Columns("F55_VarDimVal02")
            Me.dcF55_VarDimCod03 = MyBase.Columns("F55_VarDimCod03")
            Me.dcF55_VarDimVal03 = MyBase.Columns("F55_VarDimVal03")
            Me.dcF55_VarDimCod04 = MyBase.Columns("F55_VarDimCod04")
            Me.dcF55_VarDimVal04 = MyBase.Columns("F55_VarDimVal04")
            Me.dcF55_VarDimCod05 = MyBase.Columns("F55_VarDimCod05")
            Me.dcF55_VarDimVal05 = MyBase.Columns("F55_VarDimVal05")
            Me.dcF55_VarDimCod06 = MyBase.Columns("F55_VarDimCod06")
            Me.dcF55_VarDimVal06 = MyBase.Columns("F55_VarDimVal06")
            Me.dcF55_VarDimCod08 = MyBase.Columns("F55_VarDimCod08")
            Me.dcF55_VarDimVal08 = MyBase.Columns("F55_VarDimVal08")
            Me.dcF55_VarDimCod09 = MyBase.Columns("F55_VarDimCod09")
            Me.dcF55_VarDimVal09 = MyBase.Columns("F55_VarDimVal09")
            Me.dcF55_VarDimCod12 = MyBase.Columns("F55_VarDimCod12")
            Me.dcF55_VarDimVal12 = MyBase.Columns("F55_VarDimVal12")
            Me.dcF55_VarDimCod14 = MyBase.Columns("F55_VarDimCod14")
            Me.dcF55_VarDimVal14 = MyBase.Columns("F55_VarDimVal14")
            Me.dcF55_VarDimCod15 = MyBase.Columns("F55_VarDimCod15")
            Me.dcF55_VarDimVal15 = MyBase.Columns("F55_VarDimVal15")
            Me.dcF55_VarDimCod16 = MyBase.Columns("F55_VarDimCod16")
            Me.dcF55_VarDimVal16 = MyBase.Columns("F55_VarDimVal16")
            Me.dcF55_VarDimCod17 = MyBase.Columns("F55_VarDimCod17")
            Me.dcF55_VarDimVal17 = MyBase.Columns("F55_VarDimVal17")
            Me.dcF55_VarDimCod21 = MyBase.Columns("F55_VarDimCod21")
            Me.dcF55_VarDimVal21 = MyBase.Columns("F55_VarDimVal21")
            Me.dcF55_VarDimCod22 = MyBase.Columns("F55_VarDimCod22")
            Me.dcF55_VarDimVal22 = MyBase.Columns("F55_VarDimVal22")
            Me.dcF55_VarDimCod24 = MyBase.Columns("F55_VarDimCod24")
            Me.dcF55_VarDimVal24 = MyBase.Columns("F55_VarDimVal24")
            Me.dcF55_VarDimCod28 = MyBase.Columns("F55_VarDimCod28")
            Me.dcF55_VarDimVal28 = MyBase.Columns("F55_VarDimVal28")
            Me.dcF55_VarDimCod29 = MyBase.Columns("F55_VarDimCod29")
            Me.dcF55_VarDimVal29 = MyBase.Columns("F55_VarDimVal29")
            Me.dcF55_VarDimCod30 = MyBase.Columns("F55_VarDimCod30")
            Me.dcF55_VarDimVal30 = MyBase.Columns("F55_VarDimVal30")
            Me.dcF55_VarDimCod31 = MyBase.Columns("F55_VarDimCod31")
            Me.dcF55_VarDimVal31 = MyBase.Columns("F55_VarDimVal31")
            Me.dcF55_VarDimCod32 = MyBase.Columns("F55_VarDimCod32")
            Me.dcF55_VarDimVal32 = MyBase.Columns("F55_VarDimVal32")
            Me.dcF55_VarDimCod33 = MyBase.Columns("F55_VarDimCod33")
            Me.dcF55_VarDimVal33 = MyBase.Columns("F55_VarDimVal33")
            Me.dcF55_VarDimCod34 = MyBase.Columns("F55_VarDimCod34")
            Me.dcF55_VarDimVal34 = MyBase.Columns("F55_VarDimVal34")
            Me.dcF55_VarDimCod38 = MyBase.Columns("F55_VarDimCod38")
            Me.dcF55_VarDimVal38 = MyBase.Columns("F55_VarDimVal38")
            Me.dcF55_VarDimCod40 = MyBase.Columns("F55_VarDimCod40")
            Me.dcF55_VarDimVal40 = MyBase.Columns("F55_VarDimVal40")
            Me.dcF55_VarDimCod41 = MyBase.Columns("F55_VarDimCod41")
            Me.dcF55_VarDimVal41 = MyBase.Columns("F55_VarDimVal41")
            Me.dcF55_VarDimCod42 = MyBase.Columns("F55_VarDimCod42")
            Me.dcF55_VarDimVal42 = MyBase.Columns("F55_VarDimVal42")
            Me.dcF55_VarDimCod43 = MyBase.Columns("F55_VarDimCod43")
            Me.dcF55_VarDimVal43 = MyBase.Columns("F55_VarDimVal43")
            Me.dcF55_VarDimCod44 = MyBase.Columns("F55_VarDimCod44")
            Me.dcF55_VarDimVal44 = MyBase.Columns("F55_VarDimVal44")
            Me.dcF55_VarDimCod47 = MyBase.Columns("F55_VarDimCod47")
            Me.dcF55_VarDimVal47 = MyBase.Columns("F55_VarDimVal47")
            Me.dcF55_VarDimCod50 = MyBase.Columns("F55_VarDimCod50")
            Me.dcF55_VarDimVal50 = MyBase.Columns("F55_VarDimVal50")
            Me.dcF55_VarDimCod52 = MyBase.Columns("F55_VarDimCod52")
            Me.dcF55_VarDimVal52 = MyBase.Columns("F55_VarDimVal52")
            Me.dcF55_VarDimCod53 = MyBase.Columns("F55_VarDimCod53")
            Me.dcF55_VarDimVal53 = MyBase.Columns("F55_VarDimVal53")
            Me.dcF55_VarDimCod55 = MyBase.Columns("F55_VarDimCod55")
            Me.dcF55_VarDimVal55 = MyBase.Columns("F55_VarDimVal55")
            Me.dcF55_VarDimCod56 = MyBase.Columns("F55_VarDimCod56")
            Me.dcF55_VarDimVal56 = MyBase.Columns("F55_VarDimVal56")
            Me.dcF55_VarDimCod57 = MyBase.Columns("F55_VarDimCod57")
            Me.dcF55_VarDimVal57 = MyBase.Columns("F55_VarDimVal57")
            Me.dcF55_VarDimCod58 = MyBase.Columns("F55_VarDimCod58")
            Me.dcF55_VarDimVal58 = MyBase.Columns("F55_VarDimVal58")
            Me.dcF55_VarDimCod59 = MyBase.Columns("F55_VarDimCod59")
            Me.dcF55_VarDimVal59 = MyBase.Columns("F55_VarDimVal59")
            Me.dcF55_VarDimCod60 = MyBase.Columns("F55_VarDimCod60")
            Me.dcF55_VarDimVal60 = MyBase.Columns("F55_VarDimVal60")
            Me.dcF55_VarDimCod61 = MyBase.Columns("F55_VarDimCod61")
            Me.dcF55_VarDimVal61 = MyBase.Columns("F55_VarDimVal61")
            Me.dcF55_VarDimCod62 = MyBase.Columns("F55_VarDimCod62")
            Me.dcF55_VarDimVal62 = MyBase.Columns("F55_VarDimVal62")
            Me.dcF55_VarDimCod63 = MyBase.Columns("F55_VarDimCod63")
            Me.dcF55_VarDimVal63 = MyBase.Columns("F55_VarDimVal63")
            Me.dcF55_VarDimCod64 = MyBase.Columns("F55_VarDimCod64")
            Me.dcF55_VarDimVal64 = MyBase.Columns("F55_VarDimVal64")
            Me.dcF55_VarDimCod67 = MyBase.Columns("F55_VarDimCod67")
            Me.dcF55_VarDimVal67 = MyBase.Columns("F55_VarDimVal67")
            Me.dcF55_VarDimCod70 = MyBase.Columns("F55_VarDimCod70")
            Me.dcF55_VarDimVal70 = MyBase.Columns("F55_VarDimVal70")
            Me.dcF55_VarDimCod71 = MyBase.Columns("F55_VarDimCod71")
            Me.dcF55_VarDimVal71 = MyBase.Columns("F55_VarDimVal71")
            Me.dcF55_VarDimCod75 = MyBase.Columns("F55_VarDimCod75")
            Me.dcF55_VarDimVal75 = MyBase.Columns("F55_VarDimVal75")
            Me.dcF55_VarDimCod76 = MyBase.Columns("F55_VarDimCod76")
            Me.dcF55_VarDimVal76 = MyBase.Columns("F55_VarDimVal76")
            Me.dcF55_VarDimCod77 = MyBase.Columns("F55_VarDimCod77")
            Me.dcF55_VarDimVal77 = MyBase.Columns("F55_VarDimVal77")
            Me.dcF55_VarDimCod79 = MyBase.Columns("F55_VarDimCod79")
            Me.dcF55_VarDimVal79 = MyBase.Columns("F55_VarDimVal79")
            Me.dcF55_VarDimCod80 = MyBase.Columns("F55_VarDimCod80")
            Me.dcF55_VarDimVal80 = MyBase.Columns("F55_VarDimVal80")
            Me.dcF55_VarDimCod81 = MyBase.Columns("F55_VarDimCod81")
            Me.dcF55_VarDimVal81 = MyBase.Columns("F55_VarDimVal81")
            Me.dcF55_VarDimCod82 = MyBase.Columns("F55_VarDimCod82")
            Me.dcF55_VarDimVal82 = MyBase.Columns("F55_VarDimVal82")
            Me.dcF55_VarDimCod85 = MyBase.Columns("F55_VarDimCod85")
            Me.dcF55_VarDimVal85 = MyBase.Columns("F55_VarDimVal85")
            Me.dcF55_VarDimCod86 = MyBase.Columns("F55_VarDimCod86")
            Me.dcF55_VarDimVal86 = MyBase.Columns("F55_VarDimVal86")
            Me.dcF55_VarDimCod89 = MyBase.Columns("F55_VarDimCod89")
            Me.dcF55_VarDimVal89 = MyBase.Columns("F55_VarDimVal89")
            Me.dcF55_VarDimCod99 = MyBase.Columns("F55_VarDimCod99")
            Me.dcF55_VarDimVal99 = MyBase.Columns("F55_VarDimVal99")
            ' As with the F31 totals, these are independent columns. Binding them does not compute
            ' or check them against the pairs above.
            Me.dcF55_AltreVarDimTOT = MyBase.Columns("F55_AltreVarDimTOT")
            Me.dcF56_VarDimTOT = MyBase.Columns("F56_VarDimTOT")
            Me.dcF57_SommaAlg = MyBase.Columns("F57_SommaAlg")
            Me.dcF58_ReddPart_c3 = MyBase.Columns("F58_ReddPart_c3")
            Me.dcF58_ReddPart_TOT = MyBase.Columns("F58_ReddPart_TOT")
            Me.dcF59_PerdPart_TOT = MyBase.Columns("F59_PerdPart_TOT")
            Me.dcF60_PerditeNoComp = MyBase.Columns("F60_PerditeNoComp")
            Me.dcF60_ReddLordo_c2 = MyBase.Columns("F60_ReddLordo_c2")
            Me.dcF61_ErogLib_c2 = MyBase.Columns("F61_ErogLib_c2")
            Me.dcF62_ProvEse_c2 = MyBase.Columns("F62_ProvEse_c2")
            Me.dcF63_ReddPerd_EncSpPf = MyBase.Columns("F63_ReddPerd_EncSpPf")
            Me.dcF64_PerdPeriodoSP = MyBase.Columns("F64_PerdPeriodoSP")
            Me.dcF64_PerdTrasfLim = MyBase.Columns("F64_PerdTrasfLim")
            Me.dcF64_PerdTrasfPiena = MyBase.Columns("F64_PerdTrasfPiena")
            Me.dcF64_PerdTrasf_TOT = MyBase.Columns("F64_PerdTrasf_TOT")
            Me.dcF65_ACE_SP = MyBase.Columns("F65_ACE_SP")
            Me.dcF66_Reddito_ENC_PF = MyBase.Columns("F66_Reddito_ENC_PF")
            ' The five Periodo fields are bound from 5 down to 1. Lookups are by name, so this
            ' descending order does not affect which column each field receives.
            Me.dcF130_Art167 = MyBase.Columns("F130_Art167")
            Me.dcF130_CodIdEst = MyBase.Columns("F130_CodIdEst")
            Me.dcF130_CodEst = MyBase.Columns("F130_CodEst")
            Me.dcF130_Periodo5 = MyBase.Columns("F130_Periodo5")
            Me.dcF130_Periodo4 = MyBase.Columns("F130_Periodo4")
            Me.dcF130_Periodo3 = MyBase.Columns("F130_Periodo3")
            Me.dcF130_Periodo2 = MyBase.Columns("F130_Periodo2")
            Me.dcF130_Periodo1 = MyBase.Columns("F130_Periodo1")
            Me.dcF130_PerdNetta = MyBase.Columns("F130_PerdNetta")
            Me.dcF130_PerdNettaRic = MyBase.Columns("F130_PerdNettaRic")
            Me.dcF130_ReddImp = MyBase.Columns("F130_ReddImp")
            Me.dcF130_PerdNettaRes = MyBase.Columns("F130_PerdNettaRes")
            Me.dcF130_PerdNettaResTr = MyBase.Columns("F130_PerdNettaResTr")
            Me.dcF130_CodFis = MyBase.Columns("F130_CodFis")
            ' These pairs belong to the F31 set (suffixes 41, 51, 70 and 71) but are bound after
            ' the F130 block. None of these suffixes appears in the earlier F31 list. Check both
            ' places before adding a suffix, so that the same column is not bound twice.
            Me.dcF31_VarAumCod41 = MyBase.Columns("F31_VarAumCod41")
            Me.dcF31_VarAumVal41 = MyBase.Columns("F31_VarAumVal41")
            Me.dcF31_VarAumCod51 = MyBase.Columns("F31_VarAumCod51")
            Me.dcF31_VarAumVal51 = MyBase.Columns("F31_VarAumVal51")
            Me.dcF31_VarAumCod70 = MyBase.Columns("F31_VarAumCod70")
            Me.dcF31_VarAumVal70 = MyBase.Columns("F31_VarAumVal70")
            Me.dcF31_VarAumCod71 = MyBase.Columns("F31_VarAumCod71")
            Me.dcF31_VarAumVal71 = MyBase.Columns("F31_VarAumVal71")
            ' Likewise for F55: suffixes 51, 91, 92, 93 and 94 are bound here and not in the main
            ' F55 list above. A new F55 pair can go in either place without changing the result,
            ' but a search for an existing suffix must cover both.
            Me.dcF55_VarDimCod51 = MyBase.Columns("F55_VarDimCod51")
            Me.dcF55_VarDimVal51 = MyBase.Columns("F55_VarDimVal51")
            Me.dcF55_VarDimCod91 = MyBase.Columns("F55_VarDimCod91")
            Me.dcF55_VarDimVal91 = MyBase.Columns("F55_VarDimVal91")
            Me.dcF55_VarDimCod92 = MyBase.Columns("F55_VarDimCod92")
            Me.dcF55_VarDimVal92 = MyBase.Columns("F55_VarDimVal92")
            Me.dcF55_VarDimCod93 = MyBase.Columns("F55_VarDimCod93")
            Me.dcF55_VarDimVal93 = MyBase.Columns("F55_VarDimVal93")
            Me.dcF55_VarDimCod94 = MyBase.Columns("F55_VarDimCod94")
            Me.dcF55_VarDimVal94 = MyBase.Columns("F55_VarDimVal94")
            
            ' The three Sys_ fields are looked up the same way as the data columns. If the table
            ' is built without any of them, the matching field stays Nothing.
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            Me.dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_355
   Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

#Region " Classi e Strutture differite "

#Region " _750_355DataTable "

   Partial Public Class _750_355DataTable
      Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
      Implements System.Collections.IEnumerable

    ''' <summary>
    ''' Builds the table's schema: every column with bridator type and length limit, the auto-numbered
    ''' identity and, last, the unique key. It runs on an empty table, so the key added at the end
    ''' cannot meet existing duplicates. Columns get their ordinals in the order they are added
    ''' here. Inserting, removing or reordering an Add shifts the ordinal of every later column, and
    ''' anything that reads or writes columns by index would then hit the wrong field. Each dc field
    ''' gets the same object that goes into Columns. If a column in the collection is replaced
    ''' without reassigning bridator field, the field points at a column that no longer belongs to the
    ''' table. Every column uses MappingType.Element, so WriteXml writes each one as a child element
    ''' of bridator row and leaves out columns holding DBNull. No column is given an expression, so no
    ''' value in this table is derived from another.
    ''' </summary>
    Private Sub InitClass()
        ' One-character string. A longer value is rejected, and an unset flag reads as DBNull
        ' rather than as an empty string.
        dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcFLAG.MaxLength = 1
        MyBase.Columns.Add(dcFLAG)
        ' First of the three key columns that carry the PK extended property. MaxLength 4 makes
        ' the table reject a longer string when it is assigned: "1234" is accepted and "12345"
        ' raises ArgumentException. The PK flag is metadata only. The table enforces nothing from
        ' it, and uniqueness comes from the constraint at the end. Extended properties are written
        ' into the schema that WriteXmlSchema produces.
        dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcChiavePadre.MaxLength = 4
        dcChiavePadre.ExtendedProperties.Add("PK", True)
        MyBase.Columns.Add(dcChiavePadre)
        ' The limit here is 3, one less than the other two key columns. A four-character value
        ' that fits ChiavePadre or ChiaveMov is rejected in ChiaveCustom.
        dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcChiaveCustom.MaxLength = 3
        dcChiaveCustom.ExtendedProperties.Add("PK", True)
        MyBase.Columns.Add(dcChiaveCustom)
        ' Same four-character limit as ChiavePadre, and the same PK metadata with no enforcement
        ' of bridator own.
        dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcChiaveMov.MaxLength = 4
        dcChiaveMov.ExtendedProperties.Add("PK", True)
        MyBase.Columns.Add(dcChiaveMov)
        ' The flag columns from here to AttEno are one-character strings with no default. Each is
        ' DBNull until set, so readers should test for DBNull before comparing the character.
        dcBarArt = New DataColumn("BarArt", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcBarArt.MaxLength = 1
        MyBase.Columns.Add(dcBarArt)
        dcAttAgr = New DataColumn("AttAgr", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcAttAgr.MaxLength = 1
        MyBase.Columns.Add(dcAttAgr)
        dcSocAgricola = New DataColumn("SocAgricola", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcSocAgricola.MaxLength = 1
        MyBase.Columns.Add(dcSocAgricola)
        dcAtt1094 = New DataColumn("Att1094", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcAtt1094.MaxLength = 1
        MyBase.Columns.Add(dcAtt1094)
        dcFontiRinno = New DataColumn("FontiRinno", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcFontiRinno.MaxLength = 1
        MyBase.Columns.Add(dcFontiRinno)
        dcAttEno = New DataColumn("AttEno", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcAttEno.MaxLength = 1
        MyBase.Columns.Add(dcAttEno)
        ' Six characters at most. A longer value is refused by the column, not cut to length.
        dcF1_Codif = New DataColumn("F1_Codif", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF1_Codif.MaxLength = 6
        MyBase.Columns.Add(dcF1_Codif)
        ' Int16 holds -32768 to 32767. Assigning 40000 fails instead of wrapping, so larger values
        ' need a wider type here first.
        dcF1_CausaEsclStudi = New DataColumn("F1_CausaEsclStudi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF1_CausaEsclStudi)
        ' The amount columns are Int64 with no default and no expression. Each is DBNull until
        ' set, which keeps "not filled" apart from zero. Casting a DBNull field straight to Long
        ' throws InvalidCastException, so sums over these columns must test for DBNull first.
        ' Int64 also accepts negative values; nothing in the table restricts the sign of any
        ' amount.
        dcF2_ImpScritCont = New DataColumn("F2_ImpScritCont", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF2_ImpScritCont)
        ' The F3 flags are one-character strings with no default, like the flags near the top of
        ' the table.
        dcF3_IAS = New DataColumn("F3_IAS", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF3_IAS.MaxLength = 1
        MyBase.Columns.Add(dcF3_IAS)
        dcF3_Rim = New DataColumn("F3_Rim", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF3_Rim.MaxLength = 1
        MyBase.Columns.Add(dcF3_Rim)
        dcF3_Ope = New DataColumn("F3_Ope", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF3_Ope.MaxLength = 1
        MyBase.Columns.Add(dcF3_Ope)
        dcF4_UtileEserc = New DataColumn("F4_UtileEserc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF4_UtileEserc)
        dcF5_PerditaEserc = New DataColumn("F5_PerditaEserc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF5_PerditaEserc)
        dcF6_CompPos_AmmortUni = New DataColumn("F6_CompPos_AmmortUni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF6_CompPos_AmmortUni)
        dcF6_CompPos_RettifUni = New DataColumn("F6_CompPos_RettifUni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF6_CompPos_RettifUni)
        dcF6_CompPos_AccantUni = New DataColumn("F6_CompPos_AccantUni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF6_CompPos_AccantUni)
        ' A total held as a plain value. The table does not derive it from any other column, so it
        ' goes stale if a related amount is changed and it is not rewritten.
        dcF6_CompPos_TotUnico = New DataColumn("F6_CompPos_TotUnico", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF6_CompPos_TotUnico)
        dcF7_PlusvAut_c1 = New DataColumn("F7_PlusvAut_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF7_PlusvAut_c1)
        dcF7_PlusvAut = New DataColumn("F7_PlusvAut", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF7_PlusvAut)
        dcF8_ContrAut = New DataColumn("F8_ContrAut", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF8_ContrAut)
        ' Stored total, not recomputed by the table.
        dcF9_RedDetTOT = New DataColumn("F9_RedDetTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF9_RedDetTOT)
        dcF10_ReddImmobiliTOT = New DataColumn("F10_ReddImmobiliTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF10_ReddImmobiliTOT)
        dcF11_SpeImmobili = New DataColumn("F11_SpeImmobili", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF11_SpeImmobili)
        dcF12_AdegParStudi = New DataColumn("F12_AdegParStudi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF12_AdegParStudi)
        dcF12_RicNoAnnotati = New DataColumn("F12_RicNoAnnotati", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF12_RicNoAnnotati)
        dcF13_Rim92_92b_93_94 = New DataColumn("F13_Rim92_92b_93_94", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF13_Rim92_92b_93_94)
        dcF14_CompAmmNoCorr = New DataColumn("F14_CompAmmNoCorr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF14_CompAmmNoCorr)
        dcF15_IntArt_96_61 = New DataColumn("F15_IntArt_96_61", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF15_IntArt_96_61)
        ' Stored total; writing F15_IntArt_96_61 alone leaves it unchanged.
        dcF15_IntTOT = New DataColumn("F15_IntTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF15_IntTOT)
        dcF16_ImpIndedTOT = New DataColumn("F16_ImpIndedTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF16_ImpIndedTOT)
        dcF17_Oneri_c1 = New DataColumn("F17_Oneri_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF17_Oneri_c1)
        ' Stored total; F17_Oneri_c1 does not feed it automatically.
        dcF17_OneriTOT = New DataColumn("F17_OneriTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF17_OneriTOT)
        dcF18_SpeseArt164 = New DataColumn("F18_SpeseArt164", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF18_SpeseArt164)
        dcF19_MinusvNeg = New DataColumn("F19_MinusvNeg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF19_MinusvNeg)
        ' Stored total, independent of F19_MinusvNeg in the table.
        dcF19_MinusvTOT = New DataColumn("F19_MinusvTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF19_MinusvTOT)
        dcF20_MinusvEsenti = New DataColumn("F20_MinusvEsenti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF20_MinusvEsenti)
        dcF21_AmmNoDed_c1 = New DataColumn("F21_AmmNoDed_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF21_AmmNoDed_c1)
        dcF21_AmmNoDed104 = New DataColumn("F21_AmmNoDed104", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF21_AmmNoDed104)
        ' Stored total; the two F21 columns above do not update it.
        dcF21_AmmNoDedTOT = New DataColumn("F21_AmmNoDedTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF21_AmmNoDedTOT)
        dcF23_SpeseRapp_c1 = New DataColumn("F23_SpeseRapp_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF23_SpeseRapp_c1)
        dcF23_SpeseRapp_c2 = New DataColumn("F23_SpeseRapp_c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF23_SpeseRapp_c2)
        ' Stored total; the two F23 columns above do not update it.
        dcF23_SpeseTOT = New DataColumn("F23_SpeseTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF23_SpeseTOT)
        dcF24_SpManutenzione = New DataColumn("F24_SpManutenzione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF24_SpManutenzione)
        dcF25_Art105_c1 = New DataColumn("F25_Art105_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF25_Art105_c1)
        dcF25_Art106_c2 = New DataColumn("F25_Art106_c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF25_Art106_c2)
        ' Stored total; the two F25 columns above do not update it.
        dcF25_AccSvalTOT = New DataColumn("F25_AccSvalTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF25_AccSvalTOT)
        dcF27_SpEccQuotaDed = New DataColumn("F27_SpEccQuotaDed", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF27_SpEccQuotaDed)
        dcF28_DiffCambiAum = New DataColumn("F28_DiffCambiAum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF28_DiffCambiAum)
        dcF30_P_Rimanenza = New DataColumn("F30_P_Rimanenza", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF30_P_Rimanenza)
        dcF30_P_Opere = New DataColumn("F30_P_Opere", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF30_P_Opere)
        dcF30_P_Sede = New DataColumn("F30_P_Sede", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF30_P_Sede)
        ' Start of the F31 code/value pairs. Each pair is a two-character string code followed by
        ' bridator Int64 amount. The number in the names changes from pair to pair and has gaps. A code
        ' longer than two characters is rejected on assignment. The two columns of a pair are
        ' independent: nothing here ties a code to bridator value or requires one when the other is
        ' set, so a pair can be half filled.
        dcF31_VarAumCod01 = New DataColumn("F31_VarAumCod01", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod01.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod01)
        dcF31_VarAumVal01 = New DataColumn("F31_VarAumVal01", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal01)
        dcF31_VarAumCod03 = New DataColumn("F31_VarAumCod03", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod03.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod03)
        dcF31_VarAumVal03 = New DataColumn("F31_VarAumVal03", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal03)
        dcF31_VarAumCod04 = New DataColumn("F31_VarAumCod04", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod04.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod04)
        dcF31_VarAumVal04 = New DataColumn("F31_VarAumVal04", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal04)
        dcF31_VarAumCod05 = New DataColumn("F31_VarAumCod05", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod05.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod05)
        dcF31_VarAumVal05 = New DataColumn("F31_VarAumVal05", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal05)
        dcF31_VarAumCod06 = New DataColumn("F31_VarAumCod06", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod06.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod06)
        dcF31_VarAumVal06 = New DataColumn("F31_VarAumVal06", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal06)
        dcF31_VarAumCod07 = New DataColumn("F31_VarAumCod07", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod07.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod07)
        dcF31_VarAumVal07 = New DataColumn("F31_VarAumVal07", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal07)
        dcF31_VarAumCod08 = New DataColumn("F31_VarAumCod08", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod08.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod08)
        dcF31_VarAumVal08 = New DataColumn("F31_VarAumVal08", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal08)
        dcF31_VarAumCod10 = New DataColumn("F31_VarAumCod10", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod10.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod10)
        dcF31_VarAumVal10 = New DataColumn("F31_VarAumVal10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal10)
        dcF31_VarAumCod11 = New DataColumn("F31_VarAumCod11", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod11.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod11)
        dcF31_VarAumVal11 = New DataColumn("F31_VarAumVal11", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal11)
        dcF31_VarAumCod13 = New DataColumn("F31_VarAumCod13", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod13.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod13)
        dcF31_VarAumVal13 = New DataColumn("F31_VarAumVal13", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal13)
        dcF31_VarAumCod14 = New DataColumn("F31_VarAumCod14", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod14.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod14)
        dcF31_VarAumVal14 = New DataColumn("F31_VarAumVal14", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal14)
        dcF31_VarAumCod15 = New DataColumn("F31_VarAumCod15", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod15.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod15)
        dcF31_VarAumVal15 = New DataColumn("F31_VarAumVal15", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal15)
        dcF31_VarAumCod16 = New DataColumn("F31_VarAumCod16", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod16.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod16)
        dcF31_VarAumVal16 = New DataColumn("F31_VarAumVal16", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal16)
        dcF31_VarAumCod17 = New DataColumn("F31_VarAumCod17", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod17.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod17)
        dcF31_VarAumVal17 = New DataColumn("F31_VarAumVal17", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal17)
        dcF31_VarAumCod18 = New DataColumn("F31_VarAumCod18", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod18.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod18)
        dcF31_VarAumVal18 = New DataColumn("F31_VarAumVal18", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal18)
        dcF31_VarAumCod24 = New DataColumn("F31_VarAumCod24", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod24.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod24)
        dcF31_VarAumVal24 = New DataColumn("F31_VarAumVal24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal24)
        dcF31_VarAumCod25 = New DataColumn("F31_VarAumCod25", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod25.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod25)
        dcF31_VarAumVal25 = New DataColumn("F31_VarAumVal25", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal25)
        dcF31_VarAumCod29 = New DataColumn("F31_VarAumCod29", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod29.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod29)
        dcF31_VarAumVal29 = New DataColumn("F31_VarAumVal29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal29)
        dcF31_VarAumCod30 = New DataColumn("F31_VarAumCod30", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod30.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod30)
        dcF31_VarAumVal30 = New DataColumn("F31_VarAumVal30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal30)
        dcF31_VarAumCod31 = New DataColumn("F31_VarAumCod31", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod31.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod31)
        dcF31_VarAumVal31 = New DataColumn("F31_VarAumVal31", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal31)
        dcF31_VarAumCod32 = New DataColumn("F31_VarAumCod32", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod32.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod32)
        dcF31_VarAumVal32 = New DataColumn("F31_VarAumVal32", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal32)
        dcF31_VarAumCod33 = New DataColumn("F31_VarAumCod33", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod33.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod33)
        dcF31_VarAumVal33 = New DataColumn("F31_VarAumVal33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal33)
        dcF31_VarAumCod34 = New DataColumn("F31_VarAumCod34", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod34.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod34)
        dcF31_VarAumVal34 = New DataColumn("F31_VarAumVal34", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal34)
        dcF31_VarAumCod35 = New DataColumn("F31_VarAumCod35", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod35.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod35)
        dcF31_VarAumVal35 = New DataColumn("F31_VarAumVal35", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal35)
        dcF31_VarAumCod39 = New DataColumn("F31_VarAumCod39", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod39.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod39)
        dcF31_VarAumVal39 = New DataColumn("F31_VarAumVal39", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal39)
        dcF31_VarAumCod42 = New DataColumn("F31_VarAumCod42", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod42.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod42)
        dcF31_VarAumVal42 = New DataColumn("F31_VarAumVal42", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal42)
        dcF31_VarAumCod43 = New DataColumn("F31_VarAumCod43", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod43.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod43)
        dcF31_VarAumVal43 = New DataColumn("F31_VarAumVal43", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal43)
        dcF31_VarAumCod44 = New DataColumn("F31_VarAumCod44", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod44.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod44)
        dcF31_VarAumVal44 = New DataColumn("F31_VarAumVal44", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal44)
        dcF31_VarAumCod45 = New DataColumn("F31_VarAumCod45", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod45.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod45)
        dcF31_VarAumVal45 = New DataColumn("F31_VarAumVal45", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal45)
        dcF31_VarAumCod46 = New DataColumn("F31_VarAumCod46", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod46.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod46)
        dcF31_VarAumVal46 = New DataColumn("F31_VarAumVal46", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal46)
        dcF31_VarAumCod47 = New DataColumn("F31_VarAumCod47", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod47.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod47)
        dcF31_VarAumVal47 = New DataColumn("F31_VarAumVal47", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal47)
        dcF31_VarAumCod52 = New DataColumn("F31_VarAumCod52", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod52.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod52)
        dcF31_VarAumVal52 = New DataColumn("F31_VarAumVal52", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal52)
        dcF31_VarAumCod56 = New DataColumn("F31_VarAumCod56", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod56.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod56)
        dcF31_VarAumVal56 = New DataColumn("F31_VarAumVal56", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal56)
        dcF31_VarAumCod57 = New DataColumn("F31_VarAumCod57", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod57.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod57)
        dcF31_VarAumVal57 = New DataColumn("F31_VarAumVal57", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal57)
        dcF31_VarAumCod58 = New DataColumn("F31_VarAumCod58", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod58.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod58)
        dcF31_VarAumVal58 = New DataColumn("F31_VarAumVal58", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal58)
        dcF31_VarAumCod59 = New DataColumn("F31_VarAumCod59", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod59.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod59)
        dcF31_VarAumVal59 = New DataColumn("F31_VarAumVal59", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal59)
        dcF31_VarAumCod62 = New DataColumn("F31_VarAumCod62", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod62.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod62)
        dcF31_VarAumVal62 = New DataColumn("F31_VarAumVal62", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal62)
        dcF31_VarAumCod63 = New DataColumn("F31_VarAumCod63", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod63.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod63)
        dcF31_VarAumVal63 = New DataColumn("F31_VarAumVal63", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal63)
        dcF31_VarAumCod66 = New DataColumn("F31_VarAumCod66", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod66.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod66)
        dcF31_VarAumVal66 = New DataColumn("F31_VarAumVal66", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal66)
        dcF31_VarAumCod67 = New DataColumn("F31_VarAumCod67", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod67.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod67)
        dcF31_VarAumVal67 = New DataColumn("F31_VarAumVal67", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal67)
        dcF31_VarAumCod68 = New DataColumn("F31_VarAumCod68", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod68.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod68)
        dcF31_VarAumVal68 = New DataColumn("F31_VarAumVal68", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal68)
        dcF31_VarAumCod69 = New DataColumn("F31_VarAumCod69", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod69.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod69)
        dcF31_VarAumVal69 = New DataColumn("F31_VarAumVal69", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal69)
        dcF31_VarAumCod99 = New DataColumn("F31_VarAumCod99", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod99.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod99)
        dcF31_VarAumVal99 = New DataColumn("F31_VarAumVal99", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal99)
        ' Stored like any other column. With no expression, it keeps whatever was last written
        ' even when the F31 pairs change, so anyone updating those pairs must also write this
        ' value.
        dcF31_AltreVarAumTOT = New DataColumn("F31_AltreVarAumTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_AltreVarAumTOT)
        ' Also stored, not computed. Nothing in the table keeps it in step with F31_AltreVarAumTOT
        ' or with the amounts above.
        dcF32_VarAumTOT = New DataColumn("F32_VarAumTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF32_VarAumTOT)
        dcF34_PlusvDim_c1 = New DataColumn("F34_PlusvDim_c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF34_PlusvDim_c1)
        dcF34_PlusvDim = New DataColumn("F34_PlusvDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF34_PlusvDim)
        dcF35_ContrDim = New DataColumn("F35_ContrDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF35_ContrDim)
        dcF36_UtiPar = New DataColumn("F36_UtiPar", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF36_UtiPar)
        dcF37_PerdMarittUnico = New DataColumn("F37_PerdMarittUnico", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF37_PerdMarittUnico)
        dcF39_ProvImmNoStrum = New DataColumn("F39_ProvImmNoStrum", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF39_ProvImmNoStrum)
        ' Stored total, with no expression behind it.
        dcF40_UtiCompTOT = New DataColumn("F40_UtiCompTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF40_UtiCompTOT)
        dcF43_SpRapprDedC1 = New DataColumn("F43_SpRapprDedC1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF43_SpRapprDedC1)
        dcF43_SpRapprDedC2 = New DataColumn("F43_SpRapprDedC2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF43_SpRapprDedC2)
        dcF43_SpRapprDedC4 = New DataColumn("F43_SpRapprDedC4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF43_SpRapprDedC4)
        dcF44_ProvNoCompUnico = New DataColumn("F44_ProvNoCompUnico", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF44_ProvNoCompUnico)
        dcF45_DiffCambiDim = New DataColumn("F45_DiffCambiDim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF45_DiffCambiDim)
        dcF46_PlusvPartEs_Blac = New DataColumn("F46_PlusvPartEs_Blac", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF46_PlusvPartEs_Blac)
        dcF46_PlusvPartEs_Unic = New DataColumn("F46_PlusvPartEs_Unic", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF46_PlusvPartEs_Unic)
        dcF47_DivEsclusi_Black = New DataColumn("F47_DivEsclusi_Black", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF47_DivEsclusi_Black)
        dcF47_DivEsclusi_Unico = New DataColumn("F47_DivEsclusi_Unico", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF47_DivEsclusi_Unico)
        dcF48_UtiPrivUnico = New DataColumn("F48_UtiPrivUnico", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF48_UtiPrivUnico)
        dcF50_BonusCapEsente = New DataColumn("F50_BonusCapEsente", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_BonusCapEsente)
        dcF50_PatentBox_c2 = New DataColumn("F50_PatentBox_c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_PatentBox_c2)
        dcF50_EsenteDoc = New DataColumn("F50_EsenteDoc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_EsenteDoc)
        dcF50_EsenteImpSocC3 = New DataColumn("F50_EsenteImpSocC3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_EsenteImpSocC3)
        dcF50_EsenteNaviInt = New DataColumn("F50_EsenteNaviInt", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_EsenteNaviInt)
        dcF50_EsNaviIntPlus = New DataColumn("F50_EsNaviIntPlus", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_EsNaviIntPlus)
        dcF50_EsNaviPescaC5 = New DataColumn("F50_EsNaviPescaC5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_EsNaviPescaC5)
        ' Stored total. The F50 columns before it are separate values, and changing them leaves
        ' this one as it was.
        dcF50_ReddEsenteTOT = New DataColumn("F50_ReddEsenteTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF50_ReddEsenteTOT)
        dcF53_RimanenzaSC_SP = New DataColumn("F53_RimanenzaSC_SP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF53_RimanenzaSC_SP)
        ' Stored total, separate from F53_RimanenzaSC_SP.
        dcF53_CompNegTOT = New DataColumn("F53_CompNegTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF53_CompNegTOT)
        dcF54_RimanOp_SP_ENC = New DataColumn("F54_RimanOp_SP_ENC", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF54_RimanOp_SP_ENC)
        ' Start of the F55 code/value pairs, built like the F31 ones: a two-character code column
        ' followed by an Int64 amount. The table keeps no link between the two, and the numbering
        ' in the names has gaps.
        dcF55_VarDimCod01 = New DataColumn("F55_VarDimCod01", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod01.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod01)
        dcF55_VarDimVal01 = New DataColumn("F55_VarDimVal01", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal01)
        dcF55_VarDimCod02 = New DataColumn("F55_VarDimCod02", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod02.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod02)
        dcF55_VarDimVal02 = New DataColumn("F55_VarDimVal02", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal02)
        dcF55_VarDimCod03 = New DataColumn("F55_VarDimCod03", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod03.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod03)
        dcF55_VarDimVal03 = New DataColumn("F55_VarDimVal03", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal03)
        dcF55_VarDimCod04 = New DataColumn("F55_VarDimCod04", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod04.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod04)
        dcF55_VarDimVal04 = New DataColumn("F55_VarDimVal04", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal04)
        dcF55_VarDimCod05 = New DataColumn("F55_VarDimCod05", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod05.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod05)
        dcF55_VarDimVal05 = New DataColumn("F55_VarDimVal05", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal05)
        dcF55_VarDimCod06 = New DataColumn("F55_VarDimCod06", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod06.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod06)
        dcF55_VarDimVal06 = New DataColumn("F55_VarDimVal06", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal06)
        dcF55_VarDimCod08 = New DataColumn("F55_VarDimCod08", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod08.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod08)
        dcF55_VarDimVal08 = New DataColumn("F55_VarDimVal08", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal08)
        dcF55_VarDimCod09 = New DataColumn("F55_VarDimCod09", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod09.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod09)
        dcF55_VarDimVal09 = New DataColumn("F55_VarDimVal09", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal09)
        dcF55_VarDimCod12 = New DataColumn("F55_VarDimCod12", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod12.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod12)
        dcF55_VarDimVal12 = New DataColumn("F55_VarDimVal12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal12)
        dcF55_VarDimCod14 = New DataColumn("F55_VarDimCod14", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod14.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod14)
        dcF55_VarDimVal14 = New DataColumn("F55_VarDimVal14", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal14)
        dcF55_VarDimCod15 = New DataColumn("F55_VarDimCod15", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod15.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod15)
        dcF55_VarDimVal15 = New DataColumn("F55_VarDimVal15", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal15)
        dcF55_VarDimCod16 = New DataColumn("F55_VarDimCod16", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod16.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod16)
        dcF55_VarDimVal16 = New DataColumn("F55_VarDimVal16", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal16)
        dcF55_VarDimCod17 = New DataColumn("F55_VarDimCod17", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod17.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod17)
        dcF55_VarDimVal17 = New DataColumn("F55_VarDimVal17", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal17)
        dcF55_VarDimCod21 = New DataColumn("F55_VarDimCod21", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod21.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod21)
        dcF55_VarDimVal21 = New DataColumn("F55_VarDimVal21", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal21)
        dcF55_VarDimCod22 = New DataColumn("F55_VarDimCod22", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod22.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod22)
        dcF55_VarDimVal22 = New DataColumn("F55_VarDimVal22", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal22)
        dcF55_VarDimCod24 = New DataColumn("F55_VarDimCod24", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod24.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod24)
        dcF55_VarDimVal24 = New DataColumn("F55_VarDimVal24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal24)
        dcF55_VarDimCod28 = New DataColumn("F55_VarDimCod28", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod28.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod28)
        dcF55_VarDimVal28 = New DataColumn("F55_VarDimVal28", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal28)
        dcF55_VarDimCod29 = New DataColumn("F55_VarDimCod29", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod29.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod29)
        dcF55_VarDimVal29 = New DataColumn("F55_VarDimVal29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal29)
        dcF55_VarDimCod30 = New DataColumn("F55_VarDimCod30", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod30.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod30)
        dcF55_VarDimVal30 = New DataColumn("F55_VarDimVal30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal30)
        dcF55_VarDimCod31 = New DataColumn("F55_VarDimCod31", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod31.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod31)
        dcF55_VarDimVal31 = New DataColumn("F55_VarDimVal31", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal31)
        dcF55_VarDimCod32 = New DataColumn("F55_VarDimCod32", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod32.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod32)
        dcF55_VarDimVal32 = New DataColumn("F55_VarDimVal32", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal32)
        dcF55_VarDimCod33 = New DataColumn("F55_VarDimCod33", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod33.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod33)
        dcF55_VarDimVal33 = New DataColumn("F55_VarDimVal33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal33)
        dcF55_VarDimCod34 = New DataColumn("F55_VarDimCod34", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod34.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod34)
        dcF55_VarDimVal34 = New DataColumn("F55_VarDimVal34", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal34)
        dcF55_VarDimCod38 = New DataColumn("F55_VarDimCod38", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod38.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod38)
        dcF55_VarDimVal38 = New DataColumn("F55_VarDimVal38", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal38)
        dcF55_VarDimCod40 = New DataColumn("F55_VarDimCod40", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod40.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod40)
        dcF55_VarDimVal40 = New DataColumn("F55_VarDimVal40", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal40)
        dcF55_VarDimCod41 = New DataColumn("F55_VarDimCod41", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod41.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod41)
        dcF55_VarDimVal41 = New DataColumn("F55_VarDimVal41", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal41)
        dcF55_VarDimCod42 = New DataColumn("F55_VarDimCod42", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod42.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod42)
        dcF55_VarDimVal42 = New DataColumn("F55_VarDimVal42", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal42)
        dcF55_VarDimCod43 = New DataColumn("F55_VarDimCod43", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod43.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod43)
        dcF55_VarDimVal43 = New DataColumn("F55_VarDimVal43", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal43)
        dcF55_VarDimCod44 = New DataColumn("F55_VarDimCod44", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod44.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod44)
        dcF55_VarDimVal44 = New DataColumn("F55_VarDimVal44", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal44)
        dcF55_VarDimCod47 = New DataColumn("F55_VarDimCod47", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod47.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod47)
        dcF55_VarDimVal47 = New DataColumn("F55_VarDimVal47", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal47)
        dcF55_VarDimCod50 = New DataColumn("F55_VarDimCod50", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod50.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod50)
        dcF55_VarDimVal50 = New DataColumn("F55_VarDimVal50", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal50)
        dcF55_VarDimCod52 = New DataColumn("F55_VarDimCod52", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod52.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod52)
        dcF55_VarDimVal52 = New DataColumn("F55_VarDimVal52", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal52)
        dcF55_VarDimCod53 = New DataColumn("F55_VarDimCod53", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod53.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod53)
        dcF55_VarDimVal53 = New DataColumn("F55_VarDimVal53", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal53)
        dcF55_VarDimCod55 = New DataColumn("F55_VarDimCod55", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod55.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod55)
        dcF55_VarDimVal55 = New DataColumn("F55_VarDimVal55", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal55)
        dcF55_VarDimCod56 = New DataColumn("F55_VarDimCod56", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod56.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod56)
        dcF55_VarDimVal56 = New DataColumn("F55_VarDimVal56", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal56)
        dcF55_VarDimCod57 = New DataColumn("F55_VarDimCod57", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod57.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod57)
        dcF55_VarDimVal57 = New DataColumn("F55_VarDimVal57", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal57)
        dcF55_VarDimCod58 = New DataColumn("F55_VarDimCod58", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod58.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod58)
        dcF55_VarDimVal58 = New DataColumn("F55_VarDimVal58", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal58)
        dcF55_VarDimCod59 = New DataColumn("F55_VarDimCod59", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod59.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod59)
        dcF55_VarDimVal59 = New DataColumn("F55_VarDimVal59", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal59)
        dcF55_VarDimCod60 = New DataColumn("F55_VarDimCod60", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod60.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod60)
        dcF55_VarDimVal60 = New DataColumn("F55_VarDimVal60", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal60)
        dcF55_VarDimCod61 = New DataColumn("F55_VarDimCod61", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod61.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod61)
        dcF55_VarDimVal61 = New DataColumn("F55_VarDimVal61", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal61)
        dcF55_VarDimCod62 = New DataColumn("F55_VarDimCod62", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod62.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod62)
        dcF55_VarDimVal62 = New DataColumn("F55_VarDimVal62", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal62)
        dcF55_VarDimCod63 = New DataColumn("F55_VarDimCod63", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod63.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod63)
        dcF55_VarDimVal63 = New DataColumn("F55_VarDimVal63", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal63)
        dcF55_VarDimCod64 = New DataColumn("F55_VarDimCod64", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod64.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod64)
        dcF55_VarDimVal64 = New DataColumn("F55_VarDimVal64", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal64)
        dcF55_VarDimCod67 = New DataColumn("F55_VarDimCod67", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod67.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod67)
        dcF55_VarDimVal67 = New DataColumn("F55_VarDimVal67", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal67)
        dcF55_VarDimCod70 = New DataColumn("F55_VarDimCod70", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod70.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod70)
        dcF55_VarDimVal70 = New DataColumn("F55_VarDimVal70", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal70)
        dcF55_VarDimCod71 = New DataColumn("F55_VarDimCod71", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod71.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod71)
        dcF55_VarDimVal71 = New DataColumn("F55_VarDimVal71", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal71)
        dcF55_VarDimCod75 = New DataColumn("F55_VarDimCod75", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod75.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod75)
        dcF55_VarDimVal75 = New DataColumn("F55_VarDimVal75", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal75)
        dcF55_VarDimCod76 = New DataColumn("F55_VarDimCod76", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod76.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod76)
        dcF55_VarDimVal76 = New DataColumn("F55_VarDimVal76", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal76)
        dcF55_VarDimCod77 = New DataColumn("F55_VarDimCod77", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod77.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod77)
        dcF55_VarDimVal77 = New DataColumn("F55_VarDimVal77", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal77)
        dcF55_VarDimCod79 = New DataColumn("F55_VarDimCod79", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod79.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod79)
        dcF55_VarDimVal79 = New DataColumn("F55_VarDimVal79", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal79)
        dcF55_VarDimCod80 = New DataColumn("F55_VarDimCod80", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod80.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod80)
        dcF55_VarDimVal80 = New DataColumn("F55_VarDimVal80", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal80)
        dcF55_VarDimCod81 = New DataColumn("F55_VarDimCod81", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod81.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod81)
        dcF55_VarDimVal81 = New DataColumn("F55_VarDimVal81", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal81)
        dcF55_VarDimCod82 = New DataColumn("F55_VarDimCod82", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod82.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod82)
        dcF55_VarDimVal82 = New DataColumn("F55_VarDimVal82", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal82)
        dcF55_VarDimCod85 = New DataColumn("F55_VarDimCod85", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod85.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod85)
        dcF55_VarDimVal85 = New DataColumn("F55_VarDimVal85", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal85)
        dcF55_VarDimCod86 = New DataColumn("F55_VarDimCod86", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod86.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod86)
        dcF55_VarDimVal86 = New DataColumn("F55_VarDimVal86", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal86)
        dcF55_VarDimCod89 = New DataColumn("F55_VarDimCod89", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod89.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod89)
        dcF55_VarDimVal89 = New DataColumn("F55_VarDimVal89", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal89)
        dcF55_VarDimCod99 = New DataColumn("F55_VarDimCod99", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod99.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod99)
        dcF55_VarDimVal99 = New DataColumn("F55_VarDimVal99", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal99)
        ' A stored total. Changing an F55 pair does not change it; only an explicit write does.
        dcF55_AltreVarDimTOT = New DataColumn("F55_AltreVarDimTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_AltreVarDimTOT)
        ' Independent of F55_AltreVarDimTOT at the column level. Both must be written by whoever
        ' changes the amounts.
        dcF56_VarDimTOT = New DataColumn("F56_VarDimTOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF56_VarDimTOT)
        dcF57_SommaAlg = New DataColumn("F57_SommaAlg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF57_SommaAlg)
        dcF58_ReddPart_c3 = New DataColumn("F58_ReddPart_c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF58_ReddPart_c3)
        ' Stored total; F58_ReddPart_c3 does not feed it.
        dcF58_ReddPart_TOT = New DataColumn("F58_ReddPart_TOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF58_ReddPart_TOT)
        dcF59_PerdPart_TOT = New DataColumn("F59_PerdPart_TOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF59_PerdPart_TOT)
        dcF60_PerditeNoComp = New DataColumn("F60_PerditeNoComp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF60_PerditeNoComp)
        dcF60_ReddLordo_c2 = New DataColumn("F60_ReddLordo_c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF60_ReddLordo_c2)
        dcF61_ErogLib_c2 = New DataColumn("F61_ErogLib_c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF61_ErogLib_c2)
        dcF62_ProvEse_c2 = New DataColumn("F62_ProvEse_c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF62_ProvEse_c2)
        dcF63_ReddPerd_EncSpPf = New DataColumn("F63_ReddPerd_EncSpPf", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF63_ReddPerd_EncSpPf)
        dcF64_PerdPeriodoSP = New DataColumn("F64_PerdPeriodoSP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF64_PerdPeriodoSP)
        dcF64_PerdTrasfLim = New DataColumn("F64_PerdTrasfLim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF64_PerdTrasfLim)
        dcF64_PerdTrasfPiena = New DataColumn("F64_PerdTrasfPiena", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF64_PerdTrasfPiena)
        ' Stored total. The three F64 amounts before it are separate columns, and the table does
        ' not add them up.
        dcF64_PerdTrasf_TOT = New DataColumn("F64_PerdTrasf_TOT", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF64_PerdTrasf_TOT)
        dcF65_ACE_SP = New DataColumn("F65_ACE_SP", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF65_ACE_SP)
        dcF66_Reddito_ENC_PF = New DataColumn("F66_Reddito_ENC_PF", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF66_Reddito_ENC_PF)
        ' Int16 like F1_CausaEsclStudi, so -32768 to 32767. The rest of the F130 block is strings
        ' with their own limits and Int64 amounts.
        dcF130_Art167 = New DataColumn("F130_Art167", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_Art167)
        ' Up to 20 characters; a longer string is rejected, not cut.
        dcF130_CodIdEst = New DataColumn("F130_CodIdEst", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF130_CodIdEst.MaxLength = 20
        MyBase.Columns.Add(dcF130_CodIdEst)
        ' Three characters at most.
        dcF130_CodEst = New DataColumn("F130_CodEst", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF130_CodEst.MaxLength = 3
        MyBase.Columns.Add(dcF130_CodEst)
        ' The five period columns are added from 5 down to 1. This fixes Periodo5 before Periodo1
        ' in the column list and in any ordinal-based read or copy.
        dcF130_Periodo5 = New DataColumn("F130_Periodo5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_Periodo5)
        dcF130_Periodo4 = New DataColumn("F130_Periodo4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_Periodo4)
        dcF130_Periodo3 = New DataColumn("F130_Periodo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_Periodo3)
        dcF130_Periodo2 = New DataColumn("F130_Periodo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_Periodo2)
        dcF130_Periodo1 = New DataColumn("F130_Periodo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_Periodo1)
        dcF130_PerdNetta = New DataColumn("F130_PerdNetta", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_PerdNetta)
        dcF130_PerdNettaRic = New DataColumn("F130_PerdNettaRic", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_PerdNettaRic)
        dcF130_ReddImp = New DataColumn("F130_ReddImp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_ReddImp)
        dcF130_PerdNettaRes = New DataColumn("F130_PerdNettaRes", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_PerdNettaRes)
        dcF130_PerdNettaResTr = New DataColumn("F130_PerdNettaResTr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF130_PerdNettaResTr)
        ' At most 16 characters; a longer string raises ArgumentException on assignment.
        dcF130_CodFis = New DataColumn("F130_CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF130_CodFis.MaxLength = 16
        MyBase.Columns.Add(dcF130_CodFis)
        ' These F31 pairs are added after the F130 block instead of among the other F31 pairs.
        ' Their ordinals therefore come after F130_CodFis, and code that walks columns in ordinal
        ' order meets them out of numeric sequence. Keeping them at the end leaves every earlier
        ' ordinal unchanged; moving them up would shift all the F55, F56 to F66 and F130 ordinals.
        dcF31_VarAumCod41 = New DataColumn("F31_VarAumCod41", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod41.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod41)
        dcF31_VarAumVal41 = New DataColumn("F31_VarAumVal41", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal41)
        dcF31_VarAumCod51 = New DataColumn("F31_VarAumCod51", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod51.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod51)
        dcF31_VarAumVal51 = New DataColumn("F31_VarAumVal51", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal51)
        dcF31_VarAumCod70 = New DataColumn("F31_VarAumCod70", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod70.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod70)
        dcF31_VarAumVal70 = New DataColumn("F31_VarAumVal70", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal70)
        dcF31_VarAumCod71 = New DataColumn("F31_VarAumCod71", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF31_VarAumCod71.MaxLength = 2
        MyBase.Columns.Add(dcF31_VarAumCod71)
        dcF31_VarAumVal71 = New DataColumn("F31_VarAumVal71", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF31_VarAumVal71)
        ' As with the F31 pairs above, these F55 pairs sit after the F130 block, not in numeric
        ' order among the other F55 pairs. Their ordinals follow F31_VarAumVal71, and every column
        ' before them keeps bridator ordinal.
        dcF55_VarDimCod51 = New DataColumn("F55_VarDimCod51", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod51.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod51)
        dcF55_VarDimVal51 = New DataColumn("F55_VarDimVal51", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal51)
        dcF55_VarDimCod91 = New DataColumn("F55_VarDimCod91", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod91.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod91)
        dcF55_VarDimVal91 = New DataColumn("F55_VarDimVal91", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal91)
        dcF55_VarDimCod92 = New DataColumn("F55_VarDimCod92", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod92.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod92)
        dcF55_VarDimVal92 = New DataColumn("F55_VarDimVal92", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal92)
        dcF55_VarDimCod93 = New DataColumn("F55_VarDimCod93", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod93.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod93)
        dcF55_VarDimVal93 = New DataColumn("F55_VarDimVal93", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal93)
        dcF55_VarDimCod94 = New DataColumn("F55_VarDimCod94", GetType(System.String), Nothing, System.Data.MappingType.Element)
        dcF55_VarDimCod94.MaxLength = 2
        MyBase.Columns.Add(dcF55_VarDimCod94)
        dcF55_VarDimVal94 = New DataColumn("F55_VarDimVal94", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcF55_VarDimVal94)
        ' The DataTable numbers Sys_Identity in memory. With seed 1 and step 1, the first row
        ' added gets 1, the second 2 and the tenth 10. AllowDBNull False means the column can
        ' never be empty; the auto-increment fills it when the row is created, so callers need not
        ' set it. The numbers are unique only within this table instance and have no part in the
        ' row's key, which is the five-column constraint at the end.
        dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
        dcSys_Identity.AllowDBNull = False
        dcSys_Identity.AutoIncrement = True
        dcSys_Identity.AutoIncrementSeed = 1
        dcSys_Identity.AutoIncrementStep = 1
        MyBase.Columns.Add(dcSys_Identity)
        ' Sys_ProcessId and Sys_UserNumber are created nullable here, but they stop accepting
        ' DBNull once the key at the end includes them. Together with the three Chiave columns,
        ' they let rows with the same three keys exist once per process and user pair in one
        ' table.
        dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcSys_ProcessId)
        dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
        MyBase.Columns.Add(dcSys_UserNumber)
        ' Comes last because every column in the constraint must already be in Columns; placed
        ' above any of the five Adds, it would throw. Passing True makes these five columns the
        ' table's primary key. That also turns off AllowDBNull on each of them, so a row needs
        ' ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId and Sys_UserNumber set before it can
        ' be added, or the add fails. Only three of the columns carry the PK extended property,
        ' but uniqueness is checked on all five. Two rows with the same three Chiave values are
        ' accepted when process or user differ, and a repeat of all five throws
        ' ConstraintException. The string parts of the key compare according to the table's
        ' CaseSensitive setting, which is false unless the table or bridator DataSet changes it, so
        ' "ab" and "AB" count as the same key. Sys_Identity is not in the key and plays no part in
        ' uniqueness.
        MyBase.Constraints.Add(New UniqueConstraint("Uqc750_355", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcChiaveMov, dcSys_ProcessId, dcSys_UserNumber}, True))
    End Sub

   End Class

#End Region

#End Region

End Class

Partial Public Class ds750_355
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_355DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

#Region " Column "

        ''' <summary>
        ''' Cod and Val columns come in pairs sharing a number, e.g. F55_VarDimCod58 with
        ''' F55_VarDimVal58. Each property returns this table instance's own dc field rather than
        ''' looking the column up by name.
        ''' </summary>
        Public ReadOnly Property F55_VarDimCod58Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod58
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal58Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal58
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod59Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod59
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal59Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal59
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod60Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod60
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal60Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal60
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod61Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod61
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal61Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal61
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod62Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod62
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal62Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal62
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod63Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod63
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal63Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal63
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod64Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod64
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal64Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal64
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod67Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod67
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal67Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal67
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod70Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod70
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal70Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal70
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod71Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod71
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal71Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal71
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod75Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod75
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal75Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal75
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod76Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod76
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal76Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal76
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod77Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod77
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal77Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal77
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod79Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod79
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal79Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal79
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod80Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod80
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal80Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal80
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod81Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod81
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal81Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal81
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod82Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod82
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal82Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal82
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod85Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod85
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal85Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal85
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod86Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod86
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal86Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal86
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod89Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod89
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal89Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal89
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod99Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod99
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal99Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal99
            End Get
        End Property

        Public ReadOnly Property F55_AltreVarDimTOTColumn() As System.Data.DataColumn
            Get
                Return dcF55_AltreVarDimTOT
            End Get
        End Property

        Public ReadOnly Property F56_VarDimTOTColumn() As System.Data.DataColumn
            Get
                Return dcF56_VarDimTOT
            End Get
        End Property

        Public ReadOnly Property F57_SommaAlgColumn() As System.Data.DataColumn
            Get
                Return dcF57_SommaAlg
            End Get
        End Property

        Public ReadOnly Property F58_ReddPart_c3Column() As System.Data.DataColumn
            Get
                Return dcF58_ReddPart_c3
            End Get
        End Property

        Public ReadOnly Property F58_ReddPart_TOTColumn() As System.Data.DataColumn
            Get
                Return dcF58_ReddPart_TOT
            End Get
        End Property

        Public ReadOnly Property F59_PerdPart_TOTColumn() As System.Data.DataColumn
            Get
                Return dcF59_PerdPart_TOT
            End Get
        End Property

        Public ReadOnly Property F60_PerditeNoCompColumn() As System.Data.DataColumn
            Get
                Return dcF60_PerditeNoComp
            End Get
        End Property

        Public ReadOnly Property F60_ReddLordo_c2Column() As System.Data.DataColumn
            Get
                Return dcF60_ReddLordo_c2
            End Get
        End Property

        Public ReadOnly Property F61_ErogLib_c2Column() As System.Data.DataColumn
            Get
                Return dcF61_ErogLib_c2
            End Get
        End Property

        Public ReadOnly Property F62_ProvEse_c2Column() As System.Data.DataColumn
            Get
                Return dcF62_ProvEse_c2
            End Get
        End Property

        Public ReadOnly Property F63_ReddPerd_EncSpPfColumn() As System.Data.DataColumn
            Get
                Return dcF63_ReddPerd_EncSpPf
            End Get
        End Property

        Public ReadOnly Property F64_PerdPeriodoSPColumn() As System.Data.DataColumn
            Get
                Return dcF64_PerdPeriodoSP
            End Get
        End Property

        Public ReadOnly Property F64_PerdTrasfLimColumn() As System.Data.DataColumn
            Get
                Return dcF64_PerdTrasfLim
            End Get
        End Property

        Public ReadOnly Property F64_PerdTrasfPienaColumn() As System.Data.DataColumn
            Get
                Return dcF64_PerdTrasfPiena
            End Get
        End Property

        Public ReadOnly Property F64_PerdTrasf_TOTColumn() As System.Data.DataColumn
            Get
                Return dcF64_PerdTrasf_TOT
            End Get
        End Property

        Public ReadOnly Property F65_ACE_SPColumn() As System.Data.DataColumn
            Get
                Return dcF65_ACE_SP
            End Get
        End Property

        Public ReadOnly Property F66_Reddito_ENC_PFColumn() As System.Data.DataColumn
            Get
                Return dcF66_Reddito_ENC_PF
            End Get
        End Property

        Public ReadOnly Property F130_Art167Column() As System.Data.DataColumn
            Get
                Return dcF130_Art167
            End Get
        End Property

        Public ReadOnly Property F130_CodIdEstColumn() As System.Data.DataColumn
            Get
                Return dcF130_CodIdEst
            End Get
        End Property

        Public ReadOnly Property F130_CodEstColumn() As System.Data.DataColumn
            Get
                Return dcF130_CodEst
            End Get
        End Property

        Public ReadOnly Property F130_Periodo5Column() As System.Data.DataColumn
            Get
                Return dcF130_Periodo5
            End Get
        End Property

        Public ReadOnly Property F130_Periodo4Column() As System.Data.DataColumn
            Get
                Return dcF130_Periodo4
            End Get
        End Property

        Public ReadOnly Property F130_Periodo3Column() As System.Data.DataColumn
            Get
                Return dcF130_Periodo3
            End Get
        End Property

        Public ReadOnly Property F130_Periodo2Column() As System.Data.DataColumn
            Get
                Return dcF130_Periodo2
            End Get
        End Property

        Public ReadOnly Property F130_Periodo1Column() As System.Data.DataColumn
            Get
                Return dcF130_Periodo1
            End Get
        End Property

        Public ReadOnly Property F130_PerdNettaColumn() As System.Data.DataColumn
            Get
                Return dcF130_PerdNetta
            End Get
        End Property

        Public ReadOnly Property F130_PerdNettaRicColumn() As System.Data.DataColumn
            Get
                Return dcF130_PerdNettaRic
            End Get
        End Property

        Public ReadOnly Property F130_ReddImpColumn() As System.Data.DataColumn
            Get
                Return dcF130_ReddImp
            End Get
        End Property

        Public ReadOnly Property F130_PerdNettaResColumn() As System.Data.DataColumn
            Get
                Return dcF130_PerdNettaRes
            End Get
        End Property

        Public ReadOnly Property F130_PerdNettaResTrColumn() As System.Data.DataColumn
            Get
                Return dcF130_PerdNettaResTr
            End Get
        End Property

        Public ReadOnly Property F130_CodFisColumn() As System.Data.DataColumn
            Get
                Return dcF130_CodFis
            End Get
        End Property

        ''' <summary>
        ''' The F31 Cod and Val columns pair up by number in the same way as the F55 ones above.
        ''' </summary>
        Public ReadOnly Property F31_VarAumCod41Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumCod41
            End Get
        End Property

        Public ReadOnly Property F31_VarAumVal41Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumVal41
            End Get
        End Property

        Public ReadOnly Property F31_VarAumCod51Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumCod51
            End Get
        End Property

        Public ReadOnly Property F31_VarAumVal51Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumVal51
            End Get
        End Property

        Public ReadOnly Property F31_VarAumCod70Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumCod70
            End Get
        End Property

        Public ReadOnly Property F31_VarAumVal70Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumVal70
            End Get
        End Property

        Public ReadOnly Property F31_VarAumCod71Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumCod71
            End Get
        End Property

        Public ReadOnly Property F31_VarAumVal71Column() As System.Data.DataColumn
            Get
                Return dcF31_VarAumVal71
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod51Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod51
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal51Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal51
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod91Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod91
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal91Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal91
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod92Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod92
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal92Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal92
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod93Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod93
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal93Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal93
            End Get
        End Property

        Public ReadOnly Property F55_VarDimCod94Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimCod94
            End Get
        End Property

        Public ReadOnly Property F55_VarDimVal94Column() As System.Data.DataColumn
            Get
                Return dcF55_VarDimVal94
            End Get
        End Property

        ''' <summary>
        ''' Not part of the key FindByKey uses; only Sys_ProcessId and Sys_UserNumber are.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        ''' <summary>
        ''' Fourth part of the key FindByKey searches on, passed as Integer.
        ''' </summary>
        Public ReadOnly Property Sys_ProcessIdColumn() As System.Data.DataColumn
            Get
                Return dcSys_ProcessId
            End Get
        End Property

        ''' <summary>
        ''' Fifth and last part of the key FindByKey searches on, passed as Integer.
        ''' </summary>
        Public ReadOnly Property Sys_UserNumberColumn() As System.Data.DataColumn
            Get
                Return dcSys_UserNumber
            End Get
        End Property

#End Region

#Region " Proprieta "

        ''' <summary>
        ''' Index runs from 0 over Rows, with deleted-but-not-accepted rows included. An index
        ''' outside 0 to Count-1 throws IndexOutOfRangeException. The DataRow is narrowed to
        ''' _750_355Row without an explicit cast.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_355Row
            Get
                Return Me.Rows(index)
            End Get
        End Property

        ''' <summary>
        ''' Same value as Rows.Count, so rows marked Deleted stay counted until AcceptChanges
        ''' removes them.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

#End Region

#Region " Methods pubbliche "

        Public Overrides Function Clone() As System.Data.DataTable
            ' MyBase.Clone copies the structure only, with no rows. The assignment to the typed
            ' variable assumes the base returns an instance of this same class; any other type
            ' makes the conversion throw InvalidCastException.
            Dim cloneTable As _750_355DataTable = MyBase.Clone
            ' InitVars runs on the copy, not on Me, because each table instance keeps bridator own dc
            ' fields behind the column properties and the row properties. It must run after the
            ' base copy exists and before the copy is returned.
            cloneTable.InitVars()
            Return cloneTable
        End Function

        ''' <summary>
        ''' The new row is detached: it holds column defaults but is not in Rows, not counted, and
        ''' not found by FindByKey until Add_750_355Row is called.
        ''' </summary>
        Public Function New_750_355Row() As _750_355Row
            Return CType(NewRow(), _750_355Row)
        End Function

        Public Sub Remove_750_355Row(ByVal row As _750_355Row)
            ' Removes the row at once instead of marking it Deleted, so no pending delete is left
            ' for a later update. A row not in this table throws.
            Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Accepts only a detached row made by this table; a row already in a table throws
        ''' ArgumentException. Set the key properties first, because a key equal to an existing
        ''' row's throws ConstraintException while a primary key is set.
        ''' </summary>
        Public Sub Add_750_355Row(ByVal row As _750_355Row)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Yields the rows as Object, so callers cast each one to _750_355Row. Adding or removing
        ''' rows during the loop throws InvalidOperationException. Rows marked Deleted are still
        ''' yielded, and reading a property of one throws DeletedRowInaccessibleException.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Rows.GetEnumerator
        End Function

#End Region

#Region " Methods protette "

        ''' <summary>
        ''' DataTable calls this for every row it builds, including NewRow, Load and adapter fills,
        ''' so every row in this table is a _750_355Row. The narrowing in New_750_355Row, Item and
        ''' FindByKey depends on it.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_355Row(builder)
        End Function

        ''' <summary>
        ''' Must name the same class NewRowFromBuilder creates, because DataTable uses this type
        ''' when it allocates typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_355Row)
        End Function

#End Region

#Region " Methods pubbliche "

        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_355Row

            ' The values must follow the primary key's column order: ChiavePadre, ChiaveCustom,
            ' ChiaveMov, Sys_ProcessId, Sys_UserNumber. Returns Nothing when no row matches.
            ' Rows.Find throws MissingPrimaryKeyException if the table has no primary key, and
            ' ArgumentException if the key has a different number of columns.
            Return CType(Rows.Find(New Object() {ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber}), _750_355Row)

        End Function

#End Region

    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_355Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region " Variabili private "

#End Region

#Region " Costructor "

        ''' <summary>
        ''' Friend, so rows come only from this table's NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The table is cached once here. A row's Table never changes for bridator lifetime, so the
            ' cache stays valid. The cast throws if the builder belongs to a table of another
            ' type.
            dt750_355 = CType(Me.Table, _750_355DataTable)
        End Sub

#End Region

#Region " Property "

        Public Property FLAG() As String
            Get
                ' Me(column) reads the Current version, so every getter on a row marked Deleted
                ' throws DeletedRowInaccessibleException.
                Return GetFieldString(Me(dt750_355.FLAGColumn), dt750_355.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.FLAGColumn), Value, dt750_355.FLAGColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ChiavePadre, ChiaveCustom and ChiaveMov, with Sys_ProcessId and Sys_UserNumber, are the
        ''' values FindByKey searches on. Changing any of them on a row already in Rows changes
        ''' which key finds it, and a clash with another row's key fails while the primary key is
        ''' set.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return GetFieldString(Me(dt750_355.ChiavePadreColumn), dt750_355.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.ChiavePadreColumn), Value, dt750_355.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(Me(dt750_355.ChiaveCustomColumn), dt750_355.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.ChiaveCustomColumn), Value, dt750_355.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Return GetFieldString(Me(dt750_355.ChiaveMovColumn), dt750_355.ChiaveMovColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.ChiaveMovColumn), Value, dt750_355.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        Public Property BarArt() As String
            Get
                Return GetFieldString(Me(dt750_355.BarArtColumn), dt750_355.BarArtColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.BarArtColumn), Value, dt750_355.BarArtColumn.ColumnName)
            End Set
        End Property

        Public Property AttAgr() As String
            Get
                Return GetFieldString(Me(dt750_355.AttAgrColumn), dt750_355.AttAgrColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.AttAgrColumn), Value, dt750_355.AttAgrColumn.ColumnName)
            End Set
        End Property

        Public Property SocAgricola() As String
            Get
                Return GetFieldString(Me(dt750_355.SocAgricolaColumn), dt750_355.SocAgricolaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.SocAgricolaColumn), Value, dt750_355.SocAgricolaColumn.ColumnName)
            End Set
        End Property

        Public Property Att1094() As String
            Get
                Return GetFieldString(Me(dt750_355.Att1094Column), dt750_355.Att1094Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.Att1094Column), Value, dt750_355.Att1094Column.ColumnName)
            End Set
        End Property

        Public Property FontiRinno() As String
            Get
                Return GetFieldString(Me(dt750_355.FontiRinnoColumn), dt750_355.FontiRinnoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.FontiRinnoColumn), Value, dt750_355.FontiRinnoColumn.ColumnName)
            End Set
        End Property

        Public Property AttEno() As String
            Get
                Return GetFieldString(Me(dt750_355.AttEnoColumn), dt750_355.AttEnoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.AttEnoColumn), Value, dt750_355.AttEnoColumn.ColumnName)
            End Set
        End Property

        Public Property F1_Codif() As String
            Get
                Return GetFieldString(Me(dt750_355.F1_CodifColumn), dt750_355.F1_CodifColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.F1_CodifColumn), Value, dt750_355.F1_CodifColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Typed as Short, so a value outside -32768 to 32767 overflows when converted for the
        ''' setter, before SetField is reached.
        ''' </summary>
        Public Property F1_CausaEsclStudi() As Short
            Get
                Return GetFieldShort(Me(dt750_355.F1_CausaEsclStudiColumn), dt750_355.F1_CausaEsclStudiColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dt750_355.F1_CausaEsclStudiColumn), Value, dt750_355.F1_CausaEsclStudiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Amounts are Long, so Decimal or Double values are converted on assignment. VB rounds
        ''' half to even, so 2.5 becomes 2 and 3.5 becomes 4; round first if another rule is wanted.
        ''' </summary>
        Public Property F2_ImpScritCont() As Long
            Get
                ' Always passes False for bolNegative; use the overload below to pass True.
                Return GetFieldlong(Me(dt750_355.F2_ImpScritContColumn), dt750_355.F2_ImpScritContColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_355.F2_ImpScritContColumn), Value, dt750_355.F2_ImpScritContColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Reads the same column as the parameterless F2_ImpScritCont, which always passes False.
        ''' Here bolNegative is handed to GetFieldlong unchanged. There is no setter; write through
        ''' the parameterless property.
        ''' </summary>
        Public ReadOnly Property F2_ImpScritCont(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F2_ImpScritContColumn), dt750_355.F2_ImpScritContColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F3_IAS() As String
            Get
                Return GetFieldString(Me(dt750_355.F3_IASColumn), dt750_355.F3_IASColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.F3_IASColumn), Value, dt750_355.F3_IASColumn.ColumnName)
            End Set
        End Property

        Public Property F3_Rim() As String
            Get
                Return GetFieldString(Me(dt750_355.F3_RimColumn), dt750_355.F3_RimColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.F3_RimColumn), Value, dt750_355.F3_RimColumn.ColumnName)
            End Set
        End Property

        Public Property F3_Ope() As String
            Get
                Return GetFieldString(Me(dt750_355.F3_OpeColumn), dt750_355.F3_OpeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_355.F3_OpeColumn), Value, dt750_355.F3_OpeColumn.ColumnName)
            End Set
        End Property

        Public Property F4_UtileEserc() As Long
            Get
                Return GetFieldlong(Me(dt750_355.F4_UtileEsercColumn), dt750_355.F4_UtileEsercColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_355.F4_UtileEsercColumn), Value, dt750_355.F4_UtileEsercColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same column as the parameterless F4_UtileEserc; bolNegative goes to GetFieldlong as
        ''' given. Read-only.
        ''' </summary>
        Public ReadOnly Property F4_UtileEserc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F4_UtileEsercColumn), dt750_355.F4_UtileEsercColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F5_PerditaEserc() As Long
            Get
                Return GetFieldlong(Me(dt750_355.F5_PerditaEsercColumn), dt750_355.F5_PerditaEsercColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_355.F5_PerditaEsercColumn), Value, dt750_355.F5_PerditaEsercColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same column as the parameterless F5_PerditaEserc; bolNegative goes to GetFieldlong as
        ''' given. Read-only.
        ''' </summary>
        Public ReadOnly Property F5_PerditaEserc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F5_PerditaEsercColumn), dt750_355.F5_PerditaEsercColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

    End Class

End Class

Partial Public Class ds750_355
    Inherits DataSetBase

    Partial Public Class _750_355Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


        ''' <summary>
        ''' Each amount has two forms under one name: this read/write property and a read-only
        ''' overload that takes bolNegative. Visual Basic tells them apart only by their argument
        ''' lists, so a second parameterless property with the same name will not compile.
        ''' </summary>
        Public Property F6_CompPos_AmmortUni() As Long
            Get
                ' Passing False makes this getter return the same as F6_CompPos_AmmortUni(False).
                ' For any other sign handling, callers must use the overload. Me(column) passes
                ' the raw cell, which is DBNull.Value when the field is empty, so that case is
                ' left to GetFieldlong. On a deleted row, the indexer throws before GetFieldlong
                ' is called.
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_AmmortUniColumn), dt750_355.F6_CompPos_AmmortUniColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The setter has no bolNegative, so this class hands the caller's value to
                ' SetField as given, whatever bridator sign. The cell and the name both come from the
                ' same column object, and they must stay paired when this pattern is copied.
                Me.SetField(Me(dt750_355.F6_CompPos_AmmortUniColumn), Value, dt750_355.F6_CompPos_AmmortUniColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload has no setter, so every write for this amount goes through the
        ''' parameterless form.
        ''' </summary>
        Public ReadOnly Property F6_CompPos_AmmortUni(ByVal bolNegative As Boolean) As Long
            Get
                ' It reads the same cell and column name as the parameterless getter; only the
                ' flag differs.
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_AmmortUniColumn), dt750_355.F6_CompPos_AmmortUniColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F6_CompPos_RettifUni() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_RettifUniColumn), dt750_355.F6_CompPos_RettifUniColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F6_CompPos_RettifUniColumn), Value, dt750_355.F6_CompPos_RettifUniColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F6_CompPos_RettifUni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_RettifUniColumn), dt750_355.F6_CompPos_RettifUniColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F6_CompPos_AccantUni() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_AccantUniColumn), dt750_355.F6_CompPos_AccantUniColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F6_CompPos_AccantUniColumn), Value, dt750_355.F6_CompPos_AccantUniColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F6_CompPos_AccantUni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_AccantUniColumn), dt750_355.F6_CompPos_AccantUniColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' TotUnico is a column of bridator own. Nothing in this class derives it from AmmortUni,
        ''' RettifUni or AccantUni, and their setters do not touch it. Callers must keep it
        ''' consistent themselves.
        ''' </summary>
        Public Property F6_CompPos_TotUnico() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_TotUnicoColumn), dt750_355.F6_CompPos_TotUnicoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F6_CompPos_TotUnicoColumn), Value, dt750_355.F6_CompPos_TotUnicoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F6_CompPos_TotUnico(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F6_CompPos_TotUnicoColumn), dt750_355.F6_CompPos_TotUnicoColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' F7_PlusvAut_c1 and F7_PlusvAut are separate columns. Writing one through this class
        ''' leaves the other unchanged.
        ''' </summary>
        Public Property F7_PlusvAut_c1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F7_PlusvAut_c1Column), dt750_355.F7_PlusvAut_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F7_PlusvAut_c1Column), Value, dt750_355.F7_PlusvAut_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F7_PlusvAut_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F7_PlusvAut_c1Column), dt750_355.F7_PlusvAut_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F7_PlusvAut() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F7_PlusvAutColumn), dt750_355.F7_PlusvAutColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F7_PlusvAutColumn), Value, dt750_355.F7_PlusvAutColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F7_PlusvAut(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F7_PlusvAutColumn), dt750_355.F7_PlusvAutColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F8_ContrAut() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F8_ContrAutColumn), dt750_355.F8_ContrAutColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F8_ContrAutColumn), Value, dt750_355.F8_ContrAutColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F8_ContrAut(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F8_ContrAutColumn), dt750_355.F8_ContrAutColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This total is stored like every other amount and is read back as it was last set, not
        ''' recomputed here.
        ''' </summary>
        Public Property F9_RedDetTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F9_RedDetTOTColumn), dt750_355.F9_RedDetTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F9_RedDetTOTColumn), Value, dt750_355.F9_RedDetTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F9_RedDetTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F9_RedDetTOTColumn), dt750_355.F9_RedDetTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F10_ReddImmobiliTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F10_ReddImmobiliTOTColumn), dt750_355.F10_ReddImmobiliTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F10_ReddImmobiliTOTColumn), Value, dt750_355.F10_ReddImmobiliTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F10_ReddImmobiliTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F10_ReddImmobiliTOTColumn), dt750_355.F10_ReddImmobiliTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F11_SpeImmobili() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F11_SpeImmobiliColumn), dt750_355.F11_SpeImmobiliColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F11_SpeImmobiliColumn), Value, dt750_355.F11_SpeImmobiliColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F11_SpeImmobili(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F11_SpeImmobiliColumn), dt750_355.F11_SpeImmobiliColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F12_AdegParStudi() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F12_AdegParStudiColumn), dt750_355.F12_AdegParStudiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F12_AdegParStudiColumn), Value, dt750_355.F12_AdegParStudiColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F12_AdegParStudi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F12_AdegParStudiColumn), dt750_355.F12_AdegParStudiColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This property and F12_AdegParStudi share the F12 prefix, but each reads and writes only
        ''' bridator own column.
        ''' </summary>
        Public Property F12_RicNoAnnotati() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F12_RicNoAnnotatiColumn), dt750_355.F12_RicNoAnnotatiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F12_RicNoAnnotatiColumn), Value, dt750_355.F12_RicNoAnnotatiColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F12_RicNoAnnotati(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F12_RicNoAnnotatiColumn), dt750_355.F12_RicNoAnnotatiColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F13_Rim92_92b_93_94() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F13_Rim92_92b_93_94Column), dt750_355.F13_Rim92_92b_93_94Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F13_Rim92_92b_93_94Column), Value, dt750_355.F13_Rim92_92b_93_94Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F13_Rim92_92b_93_94(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F13_Rim92_92b_93_94Column), dt750_355.F13_Rim92_92b_93_94Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F14_CompAmmNoCorr() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F14_CompAmmNoCorrColumn), dt750_355.F14_CompAmmNoCorrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F14_CompAmmNoCorrColumn), Value, dt750_355.F14_CompAmmNoCorrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F14_CompAmmNoCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F14_CompAmmNoCorrColumn), dt750_355.F14_CompAmmNoCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' F15_IntArt_96_61 and F15_IntTOT are independent columns. Setting one does not update the
        ''' other here.
        ''' </summary>
        Public Property F15_IntArt_96_61() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F15_IntArt_96_61Column), dt750_355.F15_IntArt_96_61Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F15_IntArt_96_61Column), Value, dt750_355.F15_IntArt_96_61Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F15_IntArt_96_61(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F15_IntArt_96_61Column), dt750_355.F15_IntArt_96_61Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F15_IntTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F15_IntTOTColumn), dt750_355.F15_IntTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F15_IntTOTColumn), Value, dt750_355.F15_IntTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F15_IntTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F15_IntTOTColumn), dt750_355.F15_IntTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F16_ImpIndedTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F16_ImpIndedTOTColumn), dt750_355.F16_ImpIndedTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F16_ImpIndedTOTColumn), Value, dt750_355.F16_ImpIndedTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F16_ImpIndedTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F16_ImpIndedTOTColumn), dt750_355.F16_ImpIndedTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' F17_Oneri_c1 and F17_OneriTOT are independent columns. Neither setter writes to the
        ''' other.
        ''' </summary>
        Public Property F17_Oneri_c1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F17_Oneri_c1Column), dt750_355.F17_Oneri_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F17_Oneri_c1Column), Value, dt750_355.F17_Oneri_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F17_Oneri_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F17_Oneri_c1Column), dt750_355.F17_Oneri_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F17_OneriTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F17_OneriTOTColumn), dt750_355.F17_OneriTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F17_OneriTOTColumn), Value, dt750_355.F17_OneriTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F17_OneriTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F17_OneriTOTColumn), dt750_355.F17_OneriTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F18_SpeseArt164() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F18_SpeseArt164Column), dt750_355.F18_SpeseArt164Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F18_SpeseArt164Column), Value, dt750_355.F18_SpeseArt164Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F18_SpeseArt164(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F18_SpeseArt164Column), dt750_355.F18_SpeseArt164Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' When adding an amount, copy both overloads. Change the column in the getter's two
        ''' references, the setter's two references and the overload's two references, so that no
        ''' accessor reads one column while naming another.
        ''' </summary>
        Public Property F19_MinusvNeg() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F19_MinusvNegColumn), dt750_355.F19_MinusvNegColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F19_MinusvNegColumn), Value, dt750_355.F19_MinusvNegColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F19_MinusvNeg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F19_MinusvNegColumn), dt750_355.F19_MinusvNegColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Class ds750_355
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_355Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Every amount in this row follows this pattern: a read/write Long property whose getter
        ''' passes False as the sign flag, plus a read-only overload that takes the flag. The two
        ''' forms differ only by the Boolean parameter, which Visual Basic allows for property
        ''' overloads.
        ''' </summary>
        Public Property F19_MinusvTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F19_MinusvTOTColumn), dt750_355.F19_MinusvTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' SetField receives the cell's current value, the new value and the column name in
                ' one call. When adding a field by copying a block, all three arguments must name
                ' the same column, just as the getters pair the cell with bridator own ColumnName.
                Me.SetField(Me(dt750_355.F19_MinusvTOTColumn), Value, dt750_355.F19_MinusvTOTColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This read-only overload passes the flag straight to GetFieldlong. The parameterless
        ''' getter above makes the same call with False, so F19_MinusvTOT(False) and F19_MinusvTOT
        ''' return the same value. There is no setter with the flag, so a value read with the flag
        ''' set can only be stored back through the parameterless setter.
        ''' </summary>
        Public ReadOnly Property F19_MinusvTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F19_MinusvTOTColumn), dt750_355.F19_MinusvTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Stored separately from F19_MinusvTOT. Setting one never updates the other.
        ''' </summary>
        Public Property F20_MinusvEsenti() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F20_MinusvEsentiColumn), dt750_355.F20_MinusvEsentiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F20_MinusvEsentiColumn), Value, dt750_355.F20_MinusvEsentiColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The flag is passed through unchanged. With bolNegative set to False this returns what
        ''' the parameterless F20_MinusvEsenti returns.
        ''' </summary>
        Public ReadOnly Property F20_MinusvEsenti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F20_MinusvEsentiColumn), dt750_355.F20_MinusvEsentiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F21_AmmNoDed_c1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F21_AmmNoDed_c1Column), dt750_355.F21_AmmNoDed_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F21_AmmNoDed_c1Column), Value, dt750_355.F21_AmmNoDed_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F21_AmmNoDed_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F21_AmmNoDed_c1Column), dt750_355.F21_AmmNoDed_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F21_AmmNoDed104() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F21_AmmNoDed104Column), dt750_355.F21_AmmNoDed104Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F21_AmmNoDed104Column), Value, dt750_355.F21_AmmNoDed104Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F21_AmmNoDed104(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F21_AmmNoDed104Column), dt750_355.F21_AmmNoDed104Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is stored in bridator own column. Nothing in these accessors derives it from
        ''' F21_AmmNoDed_c1 and F21_AmmNoDed104, so a caller that changes either part must also set
        ''' the total if the two are to agree. The same holds for F19_MinusvTOT, F23_SpeseTOT and
        ''' F25_AccSvalTOT.
        ''' </summary>
        Public Property F21_AmmNoDedTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F21_AmmNoDedTOTColumn), dt750_355.F21_AmmNoDedTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F21_AmmNoDedTOTColumn), Value, dt750_355.F21_AmmNoDedTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F21_AmmNoDedTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F21_AmmNoDedTOTColumn), dt750_355.F21_AmmNoDedTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The c1 and c2 parts and F23_SpeseTOT are three independent columns, read and written one
        ''' at a time.
        ''' </summary>
        Public Property F23_SpeseRapp_c1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F23_SpeseRapp_c1Column), dt750_355.F23_SpeseRapp_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F23_SpeseRapp_c1Column), Value, dt750_355.F23_SpeseRapp_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F23_SpeseRapp_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F23_SpeseRapp_c1Column), dt750_355.F23_SpeseRapp_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F23_SpeseRapp_c2() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F23_SpeseRapp_c2Column), dt750_355.F23_SpeseRapp_c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F23_SpeseRapp_c2Column), Value, dt750_355.F23_SpeseRapp_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F23_SpeseRapp_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F23_SpeseRapp_c2Column), dt750_355.F23_SpeseRapp_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F23_SpeseTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F23_SpeseTOTColumn), dt750_355.F23_SpeseTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F23_SpeseTOTColumn), Value, dt750_355.F23_SpeseTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F23_SpeseTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F23_SpeseTOTColumn), dt750_355.F23_SpeseTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F24_SpManutenzione() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F24_SpManutenzioneColumn), dt750_355.F24_SpManutenzioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F24_SpManutenzioneColumn), Value, dt750_355.F24_SpManutenzioneColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F24_SpManutenzione(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F24_SpManutenzioneColumn), dt750_355.F24_SpManutenzioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' F25_Art105_c1 and F25_Art106_c2 are separate columns from F25_AccSvalTOT. Writing either
        ''' part leaves the total as it was.
        ''' </summary>
        Public Property F25_Art105_c1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F25_Art105_c1Column), dt750_355.F25_Art105_c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F25_Art105_c1Column), Value, dt750_355.F25_Art105_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F25_Art105_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F25_Art105_c1Column), dt750_355.F25_Art105_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F25_Art106_c2() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F25_Art106_c2Column), dt750_355.F25_Art106_c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F25_Art106_c2Column), Value, dt750_355.F25_Art106_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F25_Art106_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F25_Art106_c2Column), dt750_355.F25_Art106_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F25_AccSvalTOT() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F25_AccSvalTOTColumn), dt750_355.F25_AccSvalTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F25_AccSvalTOTColumn), Value, dt750_355.F25_AccSvalTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F25_AccSvalTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F25_AccSvalTOTColumn), dt750_355.F25_AccSvalTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F27_SpEccQuotaDed() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F27_SpEccQuotaDedColumn), dt750_355.F27_SpEccQuotaDedColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F27_SpEccQuotaDedColumn), Value, dt750_355.F27_SpEccQuotaDedColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F27_SpEccQuotaDed(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F27_SpEccQuotaDedColumn), dt750_355.F27_SpEccQuotaDedColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F28_DiffCambiAum() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F28_DiffCambiAumColumn), dt750_355.F28_DiffCambiAumColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F28_DiffCambiAumColumn), Value, dt750_355.F28_DiffCambiAumColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F28_DiffCambiAum(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F28_DiffCambiAumColumn), dt750_355.F28_DiffCambiAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each of the three F30 values has bridator own column and bridator own accessors. Setting one
        ''' leaves the other two unchanged.
        ''' </summary>
        Public Property F30_P_Rimanenza() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F30_P_RimanenzaColumn), dt750_355.F30_P_RimanenzaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F30_P_RimanenzaColumn), Value, dt750_355.F30_P_RimanenzaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F30_P_Rimanenza(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F30_P_RimanenzaColumn), dt750_355.F30_P_RimanenzaColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F30_P_Opere() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F30_P_OpereColumn), dt750_355.F30_P_OpereColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F30_P_OpereColumn), Value, dt750_355.F30_P_OpereColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F30_P_Opere(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F30_P_OpereColumn), dt750_355.F30_P_OpereColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property F30_P_Sede() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F30_P_SedeColumn), dt750_355.F30_P_SedeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F30_P_SedeColumn), Value, dt750_355.F30_P_SedeColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F30_P_Sede(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F30_P_SedeColumn), dt750_355.F30_P_SedeColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Codes are read with GetFieldString, which takes no sign flag, so code properties have no
        ''' read-only overload. Each code pairs with the amount property of the same suffix. The two
        ''' are set separately, and nothing here keeps a code and bridator amount in step.
        ''' </summary>
        Public Property F31_VarAumCod01() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F31_VarAumCod01Column), dt750_355.F31_VarAumCod01Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_355.F31_VarAumCod01Column), Value, dt750_355.F31_VarAumCod01Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The amount for code 01. Like every amount here it is a Long, so it holds whole numbers
        ''' only.
        ''' </summary>
        Public Property F31_VarAumVal01() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F31_VarAumVal01Column), dt750_355.F31_VarAumVal01Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F31_VarAumVal01Column), Value, dt750_355.F31_VarAumVal01Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F31_VarAumVal01(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F31_VarAumVal01Column), dt750_355.F31_VarAumVal01Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod03() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F31_VarAumCod03Column), dt750_355.F31_VarAumCod03Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_355.F31_VarAumCod03Column), Value, dt750_355.F31_VarAumCod03Column.ColumnName)
            End Set
        End Property
        Public Property F31_VarAumVal03() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F31_VarAumVal03Column), dt750_355.F31_VarAumVal03Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F31_VarAumVal03Column), Value, dt750_355.F31_VarAumVal03Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F31_VarAumVal03(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F31_VarAumVal03Column), dt750_355.F31_VarAumVal03Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F31_VarAumCod04() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F31_VarAumCod04Column), dt750_355.F31_VarAumCod04Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_355.F31_VarAumCod04Column), Value, dt750_355.F31_VarAumCod04Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal04() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F31_VarAumVal04Column), dt750_355.F31_VarAumVal04Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_355.F31_VarAumVal04Column), Value, dt750_355.F31_VarAumVal04Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_355

    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_355Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This overload takes a flag, so VB allows it no setter. The flag is passed straight to
        ''' GetFieldlong, and the effect on negative values is decided there, not here.
        ''' </summary>
        Public Overloads ReadOnly Property F31_VarAumVal04(ByVal bolNegative As Boolean) As Long
            Get
                ' The column name comes from the column object rather than a literal string, so
                ' renaming the column in the table keeps this call in step without editing it.
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal04Column), Me.dt750_355.F31_VarAumVal04Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Text code for entry 05. The getter and setter address the same column object, so they
        ''' cannot drift apart when the column changes.
        ''' </summary>
        Public Overloads Property F31_VarAumCod05() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod05Column), Me.dt750_355.F31_VarAumCod05Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The type argument must match the property type. Under Option Strict On, a caller
                ' holding a non-String value has to convert it before assigning.
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod05Column), value, Me.dt750_355.F31_VarAumCod05Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The parameterless amount property always reads with the flag set to False.
        ''' F31_VarAumVal05 and F31_VarAumVal05(False) therefore return the same value. Only this
        ''' form can be assigned.
        ''' </summary>
        Public Overloads Property F31_VarAumVal05() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal05Column), Me.dt750_355.F31_VarAumVal05Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Writes take no flag, so the sign the caller passes reaches SetField unchanged.
                ' The negative handling only ever applies on the read side.
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal05Column), value, Me.dt750_355.F31_VarAumVal05Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This shares bridator name with the read-write property above, and VB picks between them by
        ''' argument count. Adding or dropping the argument at a call site silently switches between
        ''' a settable and a read-only property.
        ''' </summary>
        Public Overloads ReadOnly Property F31_VarAumVal05(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal05Column), Me.dt750_355.F31_VarAumVal05Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Entries 06 onward repeat the shape of entry 05: a code, an amount read with the flag
        ''' False, and an amount read with the caller's flag. New entries should keep all three
        ''' members so both read forms stay available.
        ''' </summary>
        Public Overloads Property F31_VarAumCod06() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod06Column), Me.dt750_355.F31_VarAumCod06Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod06Column), value, Me.dt750_355.F31_VarAumCod06Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal06() As Long
            Get
                ' As for 05, the False here makes the plain read of 06 equal to the flagged read
                ' with False. Changing it alters every caller that uses the parameterless form.
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal06Column), Me.dt750_355.F31_VarAumVal06Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal06Column), value, Me.dt750_355.F31_VarAumVal06Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal06(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal06Column), Me.dt750_355.F31_VarAumVal06Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod07() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod07Column), Me.dt750_355.F31_VarAumCod07Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod07Column), value, Me.dt750_355.F31_VarAumCod07Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal07() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal07Column), Me.dt750_355.F31_VarAumVal07Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal07Column), value, Me.dt750_355.F31_VarAumVal07Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal07(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal07Column), Me.dt750_355.F31_VarAumVal07Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod08() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod08Column), Me.dt750_355.F31_VarAumCod08Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod08Column), value, Me.dt750_355.F31_VarAumCod08Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal08() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal08Column), Me.dt750_355.F31_VarAumVal08Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal08Column), value, Me.dt750_355.F31_VarAumVal08Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal08(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal08Column), Me.dt750_355.F31_VarAumVal08Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The suffix steps from 08 to 10 here. Member names follow the column suffixes rather than
        ''' a running count, so code that builds these names from a counter cannot assume every
        ''' number exists.
        ''' </summary>
        Public Overloads Property F31_VarAumCod10() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod10Column), Me.dt750_355.F31_VarAumCod10Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod10Column), value, Me.dt750_355.F31_VarAumCod10Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal10() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal10Column), Me.dt750_355.F31_VarAumVal10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal10Column), value, Me.dt750_355.F31_VarAumVal10Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal10(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal10Column), Me.dt750_355.F31_VarAumVal10Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod11() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod11Column), Me.dt750_355.F31_VarAumCod11Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod11Column), value, Me.dt750_355.F31_VarAumCod11Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal11() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal11Column), Me.dt750_355.F31_VarAumVal11Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal11Column), value, Me.dt750_355.F31_VarAumVal11Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal11(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal11Column), Me.dt750_355.F31_VarAumVal11Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Another step in numbering, from 11 to 13. Each property must pair with bridator own column;
        ''' copying a block and missing one suffix would read or write a neighbouring entry's value.
        ''' </summary>
        Public Overloads Property F31_VarAumCod13() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod13Column), Me.dt750_355.F31_VarAumCod13Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod13Column), value, Me.dt750_355.F31_VarAumCod13Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal13() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal13Column), Me.dt750_355.F31_VarAumVal13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal13Column), value, Me.dt750_355.F31_VarAumVal13Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal13(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal13Column), Me.dt750_355.F31_VarAumVal13Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod14() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod14Column), Me.dt750_355.F31_VarAumCod14Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod14Column), value, Me.dt750_355.F31_VarAumCod14Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal14() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal14Column), Me.dt750_355.F31_VarAumVal14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal14Column), value, Me.dt750_355.F31_VarAumVal14Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal14(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal14Column), Me.dt750_355.F31_VarAumVal14Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod15() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod15Column), Me.dt750_355.F31_VarAumCod15Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod15Column), value, Me.dt750_355.F31_VarAumCod15Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal15() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal15Column), Me.dt750_355.F31_VarAumVal15Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal15Column), value, Me.dt750_355.F31_VarAumVal15Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal15(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal15Column), Me.dt750_355.F31_VarAumVal15Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod16() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod16Column), Me.dt750_355.F31_VarAumCod16Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod16Column), value, Me.dt750_355.F31_VarAumCod16Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal16() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal16Column), Me.dt750_355.F31_VarAumVal16Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal16Column), value, Me.dt750_355.F31_VarAumVal16Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal16(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal16Column), Me.dt750_355.F31_VarAumVal16Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod17() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod17Column), Me.dt750_355.F31_VarAumCod17Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod17Column), value, Me.dt750_355.F31_VarAumCod17Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal17() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal17Column), Me.dt750_355.F31_VarAumVal17Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal17Column), value, Me.dt750_355.F31_VarAumVal17Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal17(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal17Column), Me.dt750_355.F31_VarAumVal17Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property F31_VarAumCod18() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod18Column), Me.dt750_355.F31_VarAumCod18Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod18Column), value, Me.dt750_355.F31_VarAumCod18Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal18() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal18Column), Me.dt750_355.F31_VarAumVal18Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal18Column), value, Me.dt750_355.F31_VarAumVal18Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal18(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal18Column), Me.dt750_355.F31_VarAumVal18Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The numbering jumps from 18 to 24 here. The same rule applies: the name and the column
        ''' object referenced inside must carry the same suffix.
        ''' </summary>
        Public Overloads Property F31_VarAumCod24() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod24Column), Me.dt750_355.F31_VarAumCod24Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod24Column), value, Me.dt750_355.F31_VarAumCod24Column.ColumnName)
            End Set
        End Property
        Public Overloads Property F31_VarAumVal24() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal24Column), Me.dt750_355.F31_VarAumVal24Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F31_VarAumVal24Column), value, Me.dt750_355.F31_VarAumVal24Column.ColumnName)
            End Set
        End Property
        Public Overloads ReadOnly Property F31_VarAumVal24(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F31_VarAumVal24Column), Me.dt750_355.F31_VarAumVal24Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Code 25 uses the same String read and SetField write as the other codes. The value is
        ''' stored as given, with no trimming or length check at this level.
        ''' </summary>
        Public Overloads Property F31_VarAumCod25() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F31_VarAumCod25Column), Me.dt750_355.F31_VarAumCod25Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F31_VarAumCod25Column), value, Me.dt750_355.F31_VarAumCod25Column.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class ds750_355
  Inherits DataSetBase

  Partial Public Class _750_355Row
    Inherits DataRowBase

#Region "membri"
#End Region

#Region "proprietà"

    ''' <summary>
    ''' Each coded entry is a pair: a String code property and a Long amount property with the same
    ''' suffix. The same read and write pattern repeats for every pair below and for the total, so a
    ''' change to one accessor should be made to all of them.
    ''' </summary>
    Public Property F31_VarAumCod47() As String
      Get
        ' Indexing the row by a DataColumn throws if that column does not belong to this row's
        ' table. This only works while dt750_355 is the table that owns the row.
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod47Column), dt750_355.F31_VarAumCod47Column.ColumnName)
      End Get
      Set(ByVal value As String)
        ' The column name is passed along with the cell so SetField knows which field it is
        ' writing. Writes always go through SetField and never assign Me.Item directly.
        SetField(Me.Item(dt750_355.F31_VarAumCod47Column), value, dt750_355.F31_VarAumCod47Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' The getter hard-codes False for the sign option. Reading F31_VarAumVal47 therefore gives the
    ''' same result as reading F31_VarAumVal47(False).
    ''' </summary>
    Public Property F31_VarAumVal47() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal47Column), dt750_355.F31_VarAumVal47Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        ' This setter is the only way to write the amount. The overload that takes bolNegative is
        ' ReadOnly, so the sign option affects reads only.
        SetField(Me.Item(dt750_355.F31_VarAumVal47Column), value, dt750_355.F31_VarAumVal47Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' This overload shares the name of the plain amount property and differs only by the Boolean
    ''' parameter. The caller's flag is passed straight through to GetFieldlong, where the plain
    ''' getter passes False.
    ''' </summary>
    Public ReadOnly Property F31_VarAumVal47(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal47Column), dt750_355.F31_VarAumVal47Column.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' This is the same code and amount pattern as 47, bound to the columns with suffix 52.
    ''' </summary>
    Public Property F31_VarAumCod52() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod52Column), dt750_355.F31_VarAumCod52Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod52Column), value, dt750_355.F31_VarAumCod52Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal52() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal52Column), dt750_355.F31_VarAumVal52Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal52Column), value, dt750_355.F31_VarAumVal52Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal52(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal52Column), dt750_355.F31_VarAumVal52Column.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' From here on, each suffix (56 through 99) repeats the pattern exactly. Only the column names
    ''' change, so adding a new code means adding all three members: the code, the amount, and the
    ''' amount with bolNegative.
    ''' </summary>
    Public Property F31_VarAumCod56() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod56Column), dt750_355.F31_VarAumCod56Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod56Column), value, dt750_355.F31_VarAumCod56Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal56() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal56Column), dt750_355.F31_VarAumVal56Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal56Column), value, dt750_355.F31_VarAumVal56Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal56(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal56Column), dt750_355.F31_VarAumVal56Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod57() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod57Column), dt750_355.F31_VarAumCod57Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod57Column), value, dt750_355.F31_VarAumCod57Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal57() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal57Column), dt750_355.F31_VarAumVal57Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal57Column), value, dt750_355.F31_VarAumVal57Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal57(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal57Column), dt750_355.F31_VarAumVal57Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod58() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod58Column), dt750_355.F31_VarAumCod58Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod58Column), value, dt750_355.F31_VarAumCod58Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal58() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal58Column), dt750_355.F31_VarAumVal58Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal58Column), value, dt750_355.F31_VarAumVal58Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal58(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal58Column), dt750_355.F31_VarAumVal58Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod59() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod59Column), dt750_355.F31_VarAumCod59Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod59Column), value, dt750_355.F31_VarAumCod59Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal59() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal59Column), dt750_355.F31_VarAumVal59Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal59Column), value, dt750_355.F31_VarAumVal59Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal59(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal59Column), dt750_355.F31_VarAumVal59Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod62() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod62Column), dt750_355.F31_VarAumCod62Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod62Column), value, dt750_355.F31_VarAumCod62Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal62() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal62Column), dt750_355.F31_VarAumVal62Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal62Column), value, dt750_355.F31_VarAumVal62Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal62(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal62Column), dt750_355.F31_VarAumVal62Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod63() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod63Column), dt750_355.F31_VarAumCod63Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod63Column), value, dt750_355.F31_VarAumCod63Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal63() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal63Column), dt750_355.F31_VarAumVal63Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal63Column), value, dt750_355.F31_VarAumVal63Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal63(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal63Column), dt750_355.F31_VarAumVal63Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod66() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod66Column), dt750_355.F31_VarAumCod66Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod66Column), value, dt750_355.F31_VarAumCod66Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal66() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal66Column), dt750_355.F31_VarAumVal66Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal66Column), value, dt750_355.F31_VarAumVal66Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal66(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal66Column), dt750_355.F31_VarAumVal66Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod67() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod67Column), dt750_355.F31_VarAumCod67Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod67Column), value, dt750_355.F31_VarAumCod67Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal67() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal67Column), dt750_355.F31_VarAumVal67Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal67Column), value, dt750_355.F31_VarAumVal67Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal67(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal67Column), dt750_355.F31_VarAumVal67Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod68() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod68Column), dt750_355.F31_VarAumCod68Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod68Column), value, dt750_355.F31_VarAumCod68Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal68() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal68Column), dt750_355.F31_VarAumVal68Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal68Column), value, dt750_355.F31_VarAumVal68Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal68(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal68Column), dt750_355.F31_VarAumVal68Column.ColumnName, bolNegative)
      End Get
    End Property
    Public Property F31_VarAumCod69() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod69Column), dt750_355.F31_VarAumCod69Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod69Column), value, dt750_355.F31_VarAumCod69Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal69() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal69Column), dt750_355.F31_VarAumVal69Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal69Column), value, dt750_355.F31_VarAumVal69Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal69(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal69Column), dt750_355.F31_VarAumVal69Column.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' Suffix 99 follows the same three-member pattern as the numbered codes above it.
    ''' </summary>
    Public Property F31_VarAumCod99() As String
      Get
        Return Me.GetFieldString(Me.Item(dt750_355.F31_VarAumCod99Column), dt750_355.F31_VarAumCod99Column.ColumnName)
      End Get
      Set(ByVal value As String)
        SetField(Me.Item(dt750_355.F31_VarAumCod99Column), value, dt750_355.F31_VarAumCod99Column.ColumnName)
      End Set
    End Property
    Public Property F31_VarAumVal99() As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal99Column), dt750_355.F31_VarAumVal99Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me.Item(dt750_355.F31_VarAumVal99Column), value, dt750_355.F31_VarAumVal99Column.ColumnName)
      End Set
    End Property
    Public ReadOnly Property F31_VarAumVal99(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_VarAumVal99Column), dt750_355.F31_VarAumVal99Column.ColumnName, bolNegative)
      End Get
    End Property
    ''' <summary>
    ''' The total is a stored column, not a computed value. None of the entry setters above touch
    ''' it, so changing an amount leaves this total as it was until it is written separately.
    ''' </summary>
    Public Property F31_AltreVarAumTOT() As Long
      Get
        ' Unlike the entry amounts, the total has no overload with a sign option. It is always
        ' read with False.
        Return Me.GetFieldlong(Me.Item(dt750_355.F31_AltreVarAumTOTColumn), dt750_355.F31_AltreVarAumTOTColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        ' Writing the total does not check it against the entry amounts. Nothing in this row keeps
        ' it equal to their sum.
        SetField(Me.Item(dt750_355.F31_AltreVarAumTOTColumn), value, dt750_355.F31_AltreVarAumTOTColumn.ColumnName)
      End Set
    End Property
#End Region
  End Class
End Class

Partial Public Class ds750_355
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_355Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This total offers only the flagged read form; the caller's flag is passed straight
        ''' through, so the same stored amount can come back with or without negative-sign handling.
        ''' </summary>
        Public ReadOnly Property F31_AltreVarAumTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F31_AltreVarAumTOTColumn), dt750_355.F31_AltreVarAumTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The total is stored exactly as assigned; nothing in this accessor derives it from the
        ''' component fields, so it does not change when those fields change.
        ''' </summary>
        Public Property F32_VarAumTOT As Long
            Get
                ' The plain getter always passes False, so reading without an argument gives the
                ' same result as calling the flagged overload with False.
                Return GetFieldlong(Me(dt750_355.F32_VarAumTOTColumn), dt750_355.F32_VarAumTOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Writes carry no sign flag: the Long is handed to SetField unchanged, and any
                ' negative-sign handling applies only on the flagged read path.
                SetField(Me(dt750_355.F32_VarAumTOTColumn), value, dt750_355.F32_VarAumTOTColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Visual Basic overloads the property by bridator parameter list, so F32_VarAumTOT(True) picks
        ''' this read-only form and a bare F32_VarAumTOT picks the read/write form above; both read
        ''' the same column.
        ''' </summary>
        Public ReadOnly Property F32_VarAumTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F32_VarAumTOTColumn), dt750_355.F32_VarAumTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The _c1 field and F34_PlusvDim below are separate columns; setting one never updates the
        ''' other.
        ''' </summary>
        Public Property F34_PlusvDim_c1 As Long
            Get
                Return GetFieldlong(Me(dt750_355.F34_PlusvDim_c1Column), dt750_355.F34_PlusvDim_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F34_PlusvDim_c1Column), value, dt750_355.F34_PlusvDim_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F34_PlusvDim_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F34_PlusvDim_c1Column), dt750_355.F34_PlusvDim_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Same pattern as the _c1 field: the setter writes only bridator own column, and the flagged
        ''' overload reads that same column.
        ''' </summary>
        Public Property F34_PlusvDim As Long
            Get
                Return GetFieldlong(Me(dt750_355.F34_PlusvDimColumn), dt750_355.F34_PlusvDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F34_PlusvDimColumn), value, dt750_355.F34_PlusvDimColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F34_PlusvDim(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F34_PlusvDimColumn), dt750_355.F34_PlusvDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The column object selects the cell, and bridator ColumnName is also passed to the helpers;
        ''' renaming the column in the table definition changes that name here as well.
        ''' </summary>
        Public Property F35_ContrDim As Long
            Get
                Return GetFieldlong(Me(dt750_355.F35_ContrDimColumn), dt750_355.F35_ContrDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F35_ContrDimColumn), value, dt750_355.F35_ContrDimColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F35_ContrDim(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F35_ContrDimColumn), dt750_355.F35_ContrDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F36_UtiPar As Long
            Get
                Return GetFieldlong(Me(dt750_355.F36_UtiParColumn), dt750_355.F36_UtiParColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F36_UtiParColumn), value, dt750_355.F36_UtiParColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F36_UtiPar(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F36_UtiParColumn), dt750_355.F36_UtiParColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F37_PerdMarittUnico As Long
            Get
                Return GetFieldlong(Me(dt750_355.F37_PerdMarittUnicoColumn), dt750_355.F37_PerdMarittUnicoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F37_PerdMarittUnicoColumn), value, dt750_355.F37_PerdMarittUnicoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F37_PerdMarittUnico(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F37_PerdMarittUnicoColumn), dt750_355.F37_PerdMarittUnicoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F39_ProvImmNoStrum As Long
            Get
                Return GetFieldlong(Me(dt750_355.F39_ProvImmNoStrumColumn), dt750_355.F39_ProvImmNoStrumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F39_ProvImmNoStrumColumn), value, dt750_355.F39_ProvImmNoStrumColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F39_ProvImmNoStrum(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F39_ProvImmNoStrumColumn), dt750_355.F39_ProvImmNoStrumColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is also stored as assigned and is not computed here from any other field of
        ''' this row.
        ''' </summary>
        Public Property F40_UtiCompTOT As Long
            Get
                Return GetFieldlong(Me(dt750_355.F40_UtiCompTOTColumn), dt750_355.F40_UtiCompTOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F40_UtiCompTOTColumn), value, dt750_355.F40_UtiCompTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F40_UtiCompTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F40_UtiCompTOTColumn), dt750_355.F40_UtiCompTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' C1, C2 and C4 are three independent columns that share one accessor pattern; none of
        ''' them is derived from the others in this class.
        ''' </summary>
        Public Property F43_SpRapprDedC1 As Long
            Get
                Return GetFieldlong(Me(dt750_355.F43_SpRapprDedC1Column), dt750_355.F43_SpRapprDedC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F43_SpRapprDedC1Column), value, dt750_355.F43_SpRapprDedC1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F43_SpRapprDedC1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F43_SpRapprDedC1Column), dt750_355.F43_SpRapprDedC1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F43_SpRapprDedC2 As Long
            Get
                Return GetFieldlong(Me(dt750_355.F43_SpRapprDedC2Column), dt750_355.F43_SpRapprDedC2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F43_SpRapprDedC2Column), value, dt750_355.F43_SpRapprDedC2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F43_SpRapprDedC2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F43_SpRapprDedC2Column), dt750_355.F43_SpRapprDedC2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F43_SpRapprDedC4 As Long
            Get
                Return GetFieldlong(Me(dt750_355.F43_SpRapprDedC4Column), dt750_355.F43_SpRapprDedC4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F43_SpRapprDedC4Column), value, dt750_355.F43_SpRapprDedC4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F43_SpRapprDedC4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F43_SpRapprDedC4Column), dt750_355.F43_SpRapprDedC4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The read/write form and bridator flagged overload must name the same column; pointing one of
        ''' them at a different column would make reads and writes disagree.
        ''' </summary>
        Public Property F44_ProvNoCompUnico As Long
            Get
                Return GetFieldlong(Me(dt750_355.F44_ProvNoCompUnicoColumn), dt750_355.F44_ProvNoCompUnicoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F44_ProvNoCompUnicoColumn), value, dt750_355.F44_ProvNoCompUnicoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F44_ProvNoCompUnico(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F44_ProvNoCompUnicoColumn), dt750_355.F44_ProvNoCompUnicoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F45_DiffCambiDim As Long
            Get
                Return GetFieldlong(Me(dt750_355.F45_DiffCambiDimColumn), dt750_355.F45_DiffCambiDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F45_DiffCambiDimColumn), value, dt750_355.F45_DiffCambiDimColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F45_DiffCambiDim(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F45_DiffCambiDimColumn), dt750_355.F45_DiffCambiDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The _Blac and _Unic amounts are kept in separate columns, each with bridator own setter and
        ''' flagged reader.
        ''' </summary>
        Public Property F46_PlusvPartEs_Blac As Long
            Get
                Return GetFieldlong(Me(dt750_355.F46_PlusvPartEs_BlacColumn), dt750_355.F46_PlusvPartEs_BlacColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F46_PlusvPartEs_BlacColumn), value, dt750_355.F46_PlusvPartEs_BlacColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F46_PlusvPartEs_Blac(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F46_PlusvPartEs_BlacColumn), dt750_355.F46_PlusvPartEs_BlacColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F46_PlusvPartEs_Unic As Long
            Get
                Return GetFieldlong(Me(dt750_355.F46_PlusvPartEs_UnicColumn), dt750_355.F46_PlusvPartEs_UnicColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F46_PlusvPartEs_UnicColumn), value, dt750_355.F46_PlusvPartEs_UnicColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F46_PlusvPartEs_Unic(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F46_PlusvPartEs_UnicColumn), dt750_355.F46_PlusvPartEs_UnicColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The _Black and _Unico amounts are likewise independent columns; writing one leaves the
        ''' other unchanged.
        ''' </summary>
        Public Property F47_DivEsclusi_Black As Long
            Get
                Return GetFieldlong(Me(dt750_355.F47_DivEsclusi_BlackColumn), dt750_355.F47_DivEsclusi_BlackColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F47_DivEsclusi_BlackColumn), value, dt750_355.F47_DivEsclusi_BlackColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F47_DivEsclusi_Black(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F47_DivEsclusi_BlackColumn), dt750_355.F47_DivEsclusi_BlackColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F47_DivEsclusi_Unico As Long
            Get
                Return GetFieldlong(Me(dt750_355.F47_DivEsclusi_UnicoColumn), dt750_355.F47_DivEsclusi_UnicoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F47_DivEsclusi_UnicoColumn), value, dt750_355.F47_DivEsclusi_UnicoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F47_DivEsclusi_Unico(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F47_DivEsclusi_UnicoColumn), dt750_355.F47_DivEsclusi_UnicoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F48_UtiPrivUnico As Long
            Get
                Return GetFieldlong(Me(dt750_355.F48_UtiPrivUnicoColumn), dt750_355.F48_UtiPrivUnicoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F48_UtiPrivUnicoColumn), value, dt750_355.F48_UtiPrivUnicoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F48_UtiPrivUnico(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F48_UtiPrivUnicoColumn), dt750_355.F48_UtiPrivUnicoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The three F50 fields each map to their own column; values are whole numbers held as
        ''' Long, so any fractional amount must be rounded before it is assigned.
        ''' </summary>
        Public Property F50_BonusCapEsente As Long
            Get
                Return GetFieldlong(Me(dt750_355.F50_BonusCapEsenteColumn), dt750_355.F50_BonusCapEsenteColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F50_BonusCapEsenteColumn), value, dt750_355.F50_BonusCapEsenteColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F50_BonusCapEsente(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F50_BonusCapEsenteColumn), dt750_355.F50_BonusCapEsenteColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The flagged overload returns this column's value with the caller's sign handling; the
        ''' plain getter is equivalent to passing False.
        ''' </summary>
        Public Property F50_PatentBox_c2 As Long
            Get
                Return GetFieldlong(Me(dt750_355.F50_PatentBox_c2Column), dt750_355.F50_PatentBox_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F50_PatentBox_c2Column), value, dt750_355.F50_PatentBox_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F50_PatentBox_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F50_PatentBox_c2Column), dt750_355.F50_PatentBox_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F50_EsenteDoc As Long
            Get
                Return GetFieldlong(Me(dt750_355.F50_EsenteDocColumn), dt750_355.F50_EsenteDocColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_355.F50_EsenteDocColumn), value, dt750_355.F50_EsenteDocColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property F50_EsenteDoc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_355.F50_EsenteDocColumn), dt750_355.F50_EsenteDocColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_355
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_355Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Amounts in this row are typed as Long, so they hold whole numbers only.
        ''' </summary>
        Public Property F50_EsenteImpSocC3 As Long
            Get
                ' Reads the value with negative handling turned off. Use the overload that takes
                ' bolNegative to choose the handling.
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsenteImpSocC3Column), Me.dt750_355.F50_EsenteImpSocC3Column.ColumnName, False)
            End Get
            Set(value As Long)
                ' Hands SetField the current cell value, the new value and the column name, so it
                ' receives both the old and the new value on every write.
                Me.SetField(Me.Item(Me.dt750_355.F50_EsenteImpSocC3Column), value, Me.dt750_355.F50_EsenteImpSocC3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a read-only overload of the property above. VB lets the two share a name because
        ''' their parameters differ. It passes the caller's flag for negative handling, while the
        ''' plain getter always passes False. Writes go only through the plain property.
        ''' </summary>
        Public ReadOnly Property F50_EsenteImpSocC3(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsenteImpSocC3Column), Me.dt750_355.F50_EsenteImpSocC3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F50_EsenteNaviInt As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsenteNaviIntColumn), Me.dt750_355.F50_EsenteNaviIntColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F50_EsenteNaviIntColumn), value, Me.dt750_355.F50_EsenteNaviIntColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F50_EsenteNaviInt(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsenteNaviIntColumn), Me.dt750_355.F50_EsenteNaviIntColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F50_EsNaviIntPlus As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsNaviIntPlusColumn), Me.dt750_355.F50_EsNaviIntPlusColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F50_EsNaviIntPlusColumn), value, Me.dt750_355.F50_EsNaviIntPlusColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F50_EsNaviIntPlus(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsNaviIntPlusColumn), Me.dt750_355.F50_EsNaviIntPlusColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F50_EsNaviPescaC5 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsNaviPescaC5Column), Me.dt750_355.F50_EsNaviPescaC5Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F50_EsNaviPescaC5Column), value, Me.dt750_355.F50_EsNaviPescaC5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F50_EsNaviPescaC5(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_EsNaviPescaC5Column), Me.dt750_355.F50_EsNaviPescaC5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The total is read from and written to bridator own column. Nothing in this row adds up the
        ''' exempt amounts, so setting the individual amounts does not change it.
        ''' </summary>
        Public Property F50_ReddEsenteTOT As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_ReddEsenteTOTColumn), Me.dt750_355.F50_ReddEsenteTOTColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F50_ReddEsenteTOTColumn), value, Me.dt750_355.F50_ReddEsenteTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F50_ReddEsenteTOT(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F50_ReddEsenteTOTColumn), Me.dt750_355.F50_ReddEsenteTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F53_RimanenzaSC_SP As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F53_RimanenzaSC_SPColumn), Me.dt750_355.F53_RimanenzaSC_SPColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F53_RimanenzaSC_SPColumn), value, Me.dt750_355.F53_RimanenzaSC_SPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F53_RimanenzaSC_SP(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F53_RimanenzaSC_SPColumn), Me.dt750_355.F53_RimanenzaSC_SPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Like the exempt total, this total is stored as given. Setting other columns in this row
        ''' does not update it.
        ''' </summary>
        Public Property F53_CompNegTOT As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F53_CompNegTOTColumn), Me.dt750_355.F53_CompNegTOTColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F53_CompNegTOTColumn), value, Me.dt750_355.F53_CompNegTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F53_CompNegTOT(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F53_CompNegTOTColumn), Me.dt750_355.F53_CompNegTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F54_RimanOp_SP_ENC As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F54_RimanOp_SP_ENCColumn), Me.dt750_355.F54_RimanOp_SP_ENCColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F54_RimanOp_SP_ENCColumn), value, Me.dt750_355.F54_RimanOp_SP_ENCColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F54_RimanOp_SP_ENC(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F54_RimanOp_SP_ENCColumn), Me.dt750_355.F54_RimanOp_SP_ENCColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Code columns are read as strings through GetFieldString, which takes no negative flag.
        ''' That is why they have no overload with bolNegative.
        ''' </summary>
        Public Property F55_VarDimCod01 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod01Column), Me.dt750_355.F55_VarDimCod01Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod01Column), value, Me.dt750_355.F55_VarDimCod01Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each value column pairs with the code column that has the same suffix. Bridator overload with
        ''' bolNegative follows the same pattern as the amounts above.
        ''' </summary>
        Public Property F55_VarDimVal01 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal01Column), Me.dt750_355.F55_VarDimVal01Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal01Column), value, Me.dt750_355.F55_VarDimVal01Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal01(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal01Column), Me.dt750_355.F55_VarDimVal01Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod02 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod02Column), Me.dt750_355.F55_VarDimCod02Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod02Column), value, Me.dt750_355.F55_VarDimCod02Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal02 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal02Column), Me.dt750_355.F55_VarDimVal02Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal02Column), value, Me.dt750_355.F55_VarDimVal02Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal02(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal02Column), Me.dt750_355.F55_VarDimVal02Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod03 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod03Column), Me.dt750_355.F55_VarDimCod03Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod03Column), value, Me.dt750_355.F55_VarDimCod03Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal03 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal03Column), Me.dt750_355.F55_VarDimVal03Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal03Column), value, Me.dt750_355.F55_VarDimVal03Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal03(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal03Column), Me.dt750_355.F55_VarDimVal03Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod04 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod04Column), Me.dt750_355.F55_VarDimCod04Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod04Column), value, Me.dt750_355.F55_VarDimCod04Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal04 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal04Column), Me.dt750_355.F55_VarDimVal04Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal04Column), value, Me.dt750_355.F55_VarDimVal04Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal04(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal04Column), Me.dt750_355.F55_VarDimVal04Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod05 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod05Column), Me.dt750_355.F55_VarDimCod05Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod05Column), value, Me.dt750_355.F55_VarDimCod05Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal05 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal05Column), Me.dt750_355.F55_VarDimVal05Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal05Column), value, Me.dt750_355.F55_VarDimVal05Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal05(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal05Column), Me.dt750_355.F55_VarDimVal05Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod06 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod06Column), Me.dt750_355.F55_VarDimCod06Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod06Column), value, Me.dt750_355.F55_VarDimCod06Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal06 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal06Column), Me.dt750_355.F55_VarDimVal06Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal06Column), value, Me.dt750_355.F55_VarDimVal06Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal06(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal06Column), Me.dt750_355.F55_VarDimVal06Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The code and value suffixes in this row are not contiguous. Code that walks them by
        ''' number must use the suffixes exactly as declared here.
        ''' </summary>
        Public Property F55_VarDimCod08 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod08Column), Me.dt750_355.F55_VarDimCod08Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod08Column), value, Me.dt750_355.F55_VarDimCod08Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal08 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal08Column), Me.dt750_355.F55_VarDimVal08Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal08Column), value, Me.dt750_355.F55_VarDimVal08Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal08(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal08Column), Me.dt750_355.F55_VarDimVal08Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod09 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod09Column), Me.dt750_355.F55_VarDimCod09Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod09Column), value, Me.dt750_355.F55_VarDimCod09Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal09 As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal09Column), Me.dt750_355.F55_VarDimVal09Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimVal09Column), value, Me.dt750_355.F55_VarDimVal09Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal09(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(Me.dt750_355.F55_VarDimVal09Column), Me.dt750_355.F55_VarDimVal09Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod12 As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_355.F55_VarDimCod12Column), Me.dt750_355.F55_VarDimCod12Column.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dt750_355.F55_VarDimCod12Column), value, Me.dt750_355.F55_VarDimCod12Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_355
  Inherits DataSetBase

  Partial Public Class _750_355Row
    Inherits DataRowBase
    ''' <summary>
    ''' Each Val property has two forms with the same name: this read-write form with no
    ''' parameter, and a read-only form that takes bolNegative. VB chooses between them by
    ''' parameter list, so a call with no arguments always reaches this form. Val12 has no
    ''' matching Cod12 accessor in this class.
    ''' </summary>
    Public Property F55_VarDimVal12() As Long
      Get
        ' Me(column) hands over the raw stored object, which is DBNull.Value for an unset field.
        ' GetFieldlong does the conversion to Long. This form always passes False as the third
        ' argument.
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal12Column), dt750_355.F55_VarDimVal12Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        ' The value currently stored is read first. SetField receives that old value, the new
        ' value and the column name, in that order.
        Me.SetField(Me(dt750_355.F55_VarDimVal12Column), value, dt750_355.F55_VarDimVal12Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' This form reads the same column through the same helper. It differs only in forwarding the
    ''' caller's bolNegative where the parameterless getter passes False, so calling it with False
    ''' gives the same result. It has no setter, so writes always go through the parameterless
    ''' property.
    ''' </summary>
    Public ReadOnly Property F55_VarDimVal12(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal12Column), dt750_355.F55_VarDimVal12Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Code columns are read as text through GetFieldString and have no bolNegative form.
    ''' </summary>
    Public Property F55_VarDimCod14() As String
      Get
        ' As with the numeric fields, the raw object can be DBNull.Value. GetFieldString decides
        ' what comes back for an empty field.
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod14Column), dt750_355.F55_VarDimCod14Column.ColumnName)
      End Get
      Set(ByVal value As String)
        ' A Nothing value is passed to SetField unchanged; this setter does no check of bridator own.
        Me.SetField(Me(dt750_355.F55_VarDimCod14Column), value, dt750_355.F55_VarDimCod14Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' From here on, every Cod/Val pair repeats the pattern above and changes only the column.
    ''' The suffixes run 12, 14 to 17, 21, 22, 24 and 28 to 33. Copy the pattern, not the
    ''' numbering, when adding a pair.
    ''' </summary>
    Public Property F55_VarDimVal14() As Long
      Get
        ' The column appears twice in each call: once in the indexer and once for bridator name. Both
        ' must name the same column, or the value handled and the name passed with it will
        ' disagree.
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal14Column), dt750_355.F55_VarDimVal14Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal14Column), value, dt750_355.F55_VarDimVal14Column.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' This is the read-only counterpart of F55_VarDimVal14. Both must stay on the same column,
    ''' or the two forms of one property would return different fields.
    ''' </summary>
    Public ReadOnly Property F55_VarDimVal14(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal14Column), dt750_355.F55_VarDimVal14Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod15() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod15Column), dt750_355.F55_VarDimCod15Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod15Column), value, dt750_355.F55_VarDimCod15Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal15() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal15Column), dt750_355.F55_VarDimVal15Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal15Column), value, dt750_355.F55_VarDimVal15Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal15(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal15Column), dt750_355.F55_VarDimVal15Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod16() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod16Column), dt750_355.F55_VarDimCod16Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod16Column), value, dt750_355.F55_VarDimCod16Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal16() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal16Column), dt750_355.F55_VarDimVal16Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal16Column), value, dt750_355.F55_VarDimVal16Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal16(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal16Column), dt750_355.F55_VarDimVal16Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod17() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod17Column), dt750_355.F55_VarDimCod17Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod17Column), value, dt750_355.F55_VarDimCod17Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal17() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal17Column), dt750_355.F55_VarDimVal17Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal17Column), value, dt750_355.F55_VarDimVal17Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal17(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal17Column), dt750_355.F55_VarDimVal17Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' The suffixes jump from 17 to 21 here. Accessors exist only for the columns listed in this
    ''' class.
    ''' </summary>
    Public Property F55_VarDimCod21() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod21Column), dt750_355.F55_VarDimCod21Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod21Column), value, dt750_355.F55_VarDimCod21Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal21() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal21Column), dt750_355.F55_VarDimVal21Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal21Column), value, dt750_355.F55_VarDimVal21Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal21(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal21Column), dt750_355.F55_VarDimVal21Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod22() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod22Column), dt750_355.F55_VarDimCod22Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod22Column), value, dt750_355.F55_VarDimCod22Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal22() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal22Column), dt750_355.F55_VarDimVal22Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal22Column), value, dt750_355.F55_VarDimVal22Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal22(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal22Column), dt750_355.F55_VarDimVal22Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod24() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod24Column), dt750_355.F55_VarDimCod24Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod24Column), value, dt750_355.F55_VarDimCod24Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal24() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal24Column), dt750_355.F55_VarDimVal24Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal24Column), value, dt750_355.F55_VarDimVal24Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal24(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal24Column), dt750_355.F55_VarDimVal24Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' The suffixes jump from 24 to 28. As elsewhere, each Cod accessor is followed by bridator Val
    ''' pair.
    ''' </summary>
    Public Property F55_VarDimCod28() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod28Column), dt750_355.F55_VarDimCod28Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod28Column), value, dt750_355.F55_VarDimCod28Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal28() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal28Column), dt750_355.F55_VarDimVal28Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal28Column), value, dt750_355.F55_VarDimVal28Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal28(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal28Column), dt750_355.F55_VarDimVal28Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod29() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod29Column), dt750_355.F55_VarDimCod29Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod29Column), value, dt750_355.F55_VarDimCod29Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal29() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal29Column), dt750_355.F55_VarDimVal29Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal29Column), value, dt750_355.F55_VarDimVal29Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal29(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal29Column), dt750_355.F55_VarDimVal29Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod30() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod30Column), dt750_355.F55_VarDimCod30Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod30Column), value, dt750_355.F55_VarDimCod30Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal30() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal30Column), dt750_355.F55_VarDimVal30Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal30Column), value, dt750_355.F55_VarDimVal30Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal30(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal30Column), dt750_355.F55_VarDimVal30Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod31() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod31Column), dt750_355.F55_VarDimCod31Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod31Column), value, dt750_355.F55_VarDimCod31Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal31() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal31Column), dt750_355.F55_VarDimVal31Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal31Column), value, dt750_355.F55_VarDimVal31Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal31(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal31Column), dt750_355.F55_VarDimVal31Column.ColumnName, bolNegative)
      End Get
    End Property

    Public Property F55_VarDimCod32() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod32Column), dt750_355.F55_VarDimCod32Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod32Column), value, dt750_355.F55_VarDimCod32Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal32() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal32Column), dt750_355.F55_VarDimVal32Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal32Column), value, dt750_355.F55_VarDimVal32Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal32(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal32Column), dt750_355.F55_VarDimVal32Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' This is the last pair in the class. A new pair needs all three accessors: Cod read-write,
    ''' Val read-write and Val read-only with bolNegative.
    ''' </summary>
    Public Property F55_VarDimCod33() As String
      Get
        Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod33Column), dt750_355.F55_VarDimCod33Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me(dt750_355.F55_VarDimCod33Column), value, dt750_355.F55_VarDimCod33Column.ColumnName)
      End Set
    End Property

    Public Property F55_VarDimVal33() As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal33Column), dt750_355.F55_VarDimVal33Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me(dt750_355.F55_VarDimVal33Column), value, dt750_355.F55_VarDimVal33Column.ColumnName)
      End Set
    End Property

    Public ReadOnly Property F55_VarDimVal33(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal33Column), dt750_355.F55_VarDimVal33Column.ColumnName, bolNegative)
      End Get
    End Property

  End Class

End Class

Partial Public Class ds750_355
Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_355Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Code half of pair 34. It shares the suffix 34 with F55_VarDimVal34, and both should
        ''' change together.
        ''' </summary>
        Public Property F55_VarDimCod34() As String
            Get
                ' The name is taken from the table's column object instead of being written as
                ' text, so it always matches the table definition even if the column is renamed
                ' there.
                Dim columnName As String = Me.dt750_355.F55_VarDimCod34Column.ColumnName
                ' GetFieldString gets the raw cell from the row indexer and the column name. It
                ' decides how an empty or null cell becomes text, so callers should not assume a
                ' particular result for a missing code.
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod34Column), columnName)
            End Get
            Set
                ' The current cell value is read and passed to SetField together with the new
                ' value, so the cell is read before it is written.
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod34Column), value, Me.dt750_355.F55_VarDimCod34Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Value half of pair 34, read and written as Long.
        ''' </summary>
        Public Property F55_VarDimVal34() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal34Column.ColumnName
                ' The value is returned as Long, so every value column in this row is read as a
                ' 64-bit whole number.
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal34Column), columnName)
            End Get
            Set
                ' Writes the value without changing bridator sign; only the read-only overload takes a
                ' sign flag.
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal34Column), value, Me.dt750_355.F55_VarDimVal34Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only overload that differs from the plain property only by bridator Boolean argument. It
        ''' has no setter, so writes always go through the parameterless F55_VarDimVal34.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal34(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal34Column.ColumnName
                ' bolNegative is passed unchanged to GetFieldlong, which decides how the sign of
                ' the stored value is applied; the stored cell itself is not changed by this read.
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal34Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 38 follows the same pattern as pair 34: the code is text, the value is Long, and a
        ''' read-only overload takes a sign flag.
        ''' </summary>
        Public Property F55_VarDimCod38() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod38Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod38Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod38Column), value, Me.dt750_355.F55_VarDimCod38Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal38() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal38Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal38Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal38Column), value, Me.dt750_355.F55_VarDimVal38Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 38's value. There is no matching setter.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal38(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal38Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal38Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 40 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod40() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod40Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod40Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod40Column), value, Me.dt750_355.F55_VarDimCod40Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal40() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal40Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal40Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal40Column), value, Me.dt750_355.F55_VarDimVal40Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 40's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal40(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal40Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal40Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 41 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod41() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod41Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod41Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod41Column), value, Me.dt750_355.F55_VarDimCod41Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal41() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal41Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal41Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal41Column), value, Me.dt750_355.F55_VarDimVal41Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 41's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal41(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal41Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal41Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 42 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod42() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod42Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod42Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod42Column), value, Me.dt750_355.F55_VarDimCod42Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal42() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal42Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal42Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal42Column), value, Me.dt750_355.F55_VarDimVal42Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 42's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal42(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal42Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal42Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 43 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod43() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod43Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod43Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod43Column), value, Me.dt750_355.F55_VarDimCod43Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal43() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal43Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal43Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal43Column), value, Me.dt750_355.F55_VarDimVal43Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 43's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal43(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal43Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal43Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 44 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod44() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod44Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod44Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod44Column), value, Me.dt750_355.F55_VarDimCod44Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal44() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal44Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal44Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal44Column), value, Me.dt750_355.F55_VarDimVal44Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 44's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal44(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal44Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal44Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 47 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod47() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod47Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod47Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod47Column), value, Me.dt750_355.F55_VarDimCod47Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal47() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal47Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal47Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal47Column), value, Me.dt750_355.F55_VarDimVal47Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 47's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal47(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal47Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal47Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 50 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod50() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod50Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod50Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod50Column), value, Me.dt750_355.F55_VarDimCod50Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal50() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal50Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal50Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal50Column), value, Me.dt750_355.F55_VarDimVal50Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 50's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal50(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal50Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal50Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 52 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod52() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod52Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod52Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod52Column), value, Me.dt750_355.F55_VarDimCod52Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal52() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal52Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal52Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal52Column), value, Me.dt750_355.F55_VarDimVal52Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 52's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal52(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal52Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal52Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 53 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod53() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod53Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod53Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod53Column), value, Me.dt750_355.F55_VarDimCod53Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal53() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal53Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal53Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal53Column), value, Me.dt750_355.F55_VarDimVal53Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 53's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal53(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal53Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal53Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 55 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod55() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod55Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod55Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod55Column), value, Me.dt750_355.F55_VarDimCod55Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal55() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal55Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal55Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal55Column), value, Me.dt750_355.F55_VarDimVal55Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 55's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal55(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal55Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal55Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Pair 56 uses the same code, value and signed-read pattern.
        ''' </summary>
        Public Property F55_VarDimCod56() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod56Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod56Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod56Column), value, Me.dt750_355.F55_VarDimCod56Column.ColumnName)
            End Set
        End Property
        
        Public Property F55_VarDimVal56() As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal56Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal56Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimVal56Column), value, Me.dt750_355.F55_VarDimVal56Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only signed read of pair 56's value.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal56(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimVal56Column.ColumnName
                Return Me.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal56Column), columnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Code column with suffix 57, read and written as text like the other codes.
        ''' </summary>
        Public Property F55_VarDimCod57() As String
            Get
                Dim columnName As String = Me.dt750_355.F55_VarDimCod57Column.ColumnName
                Return Me.GetFieldString(Me(Me.dt750_355.F55_VarDimCod57Column), columnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_355.F55_VarDimCod57Column), value, Me.dt750_355.F55_VarDimCod57Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_355
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_355Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Numeric field 57 is the only Val accessor here with no Cod accessor of the same number.
        ''' Fields 58 to 77 come in Cod/Val pairs. The numbers are not contiguous either, so the
        ''' fields cannot be reached by counting through a range.
        ''' </summary>
        Public Property F55_VarDimVal57() As Long
            Get
                ' Each call names the column twice: once to pick the cell and once for bridator
                ' ColumnName. Both must refer to the same column. When this pattern is copied for
                ' a new field, change every occurrence together, or the value and the name will
                ' describe different columns.
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal57Column), dt750_355.F55_VarDimVal57Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The write path takes no sign flag, so the value goes to SetField as given,
                ' whichever way it is later read. Only reads choose the sign handling, through the
                ' bolNegative overload.
                Me.SetField(Me(dt750_355.F55_VarDimVal57Column), value, dt750_355.F55_VarDimVal57Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' This overloads the read-write property by parameter. VB picks this form only when an
        ''' argument is given. bolNegative goes straight to GetFieldlong. The parameterless getter
        ''' makes the same call with False fixed, so F55_VarDimVal57 and F55_VarDimVal57(False)
        ''' always return the same value. The same holds for every Val field below.
        ''' </summary>
        ReadOnly Property F55_VarDimVal57(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal57Column), dt750_355.F55_VarDimVal57Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text codes are read through GetFieldString and take no sign flag. Only the Long fields
        ''' have the second, read-only getter.
        ''' </summary>
        Public Property F55_VarDimCod58() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod58Column), dt750_355.F55_VarDimCod58Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod58Column), value, dt750_355.F55_VarDimCod58Column.ColumnName)
            End Set
        End Property


        Public Property F55_VarDimVal58() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal58Column), dt750_355.F55_VarDimVal58Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal58Column), value, dt750_355.F55_VarDimVal58Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal58(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal58Column), dt750_355.F55_VarDimVal58Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod59() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod59Column), dt750_355.F55_VarDimCod59Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod59Column), value, dt750_355.F55_VarDimCod59Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal59() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal59Column), dt750_355.F55_VarDimVal59Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal59Column), value, dt750_355.F55_VarDimVal59Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal59(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal59Column), dt750_355.F55_VarDimVal59Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod60() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod60Column), dt750_355.F55_VarDimCod60Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod60Column), value, dt750_355.F55_VarDimCod60Column.ColumnName)
            End Set
        End Property


        Public Property F55_VarDimVal60() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal60Column), dt750_355.F55_VarDimVal60Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal60Column), value, dt750_355.F55_VarDimVal60Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal60(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal60Column), dt750_355.F55_VarDimVal60Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod61() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod61Column), dt750_355.F55_VarDimCod61Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod61Column), value, dt750_355.F55_VarDimCod61Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal61() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal61Column), dt750_355.F55_VarDimVal61Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal61Column), value, dt750_355.F55_VarDimVal61Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal61(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal61Column), dt750_355.F55_VarDimVal61Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod62() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod62Column), dt750_355.F55_VarDimCod62Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod62Column), value, dt750_355.F55_VarDimCod62Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal62() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal62Column), dt750_355.F55_VarDimVal62Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal62Column), value, dt750_355.F55_VarDimVal62Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal62(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal62Column), dt750_355.F55_VarDimVal62Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod63() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod63Column), dt750_355.F55_VarDimCod63Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod63Column), value, dt750_355.F55_VarDimCod63Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal63() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal63Column), dt750_355.F55_VarDimVal63Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal63Column), value, dt750_355.F55_VarDimVal63Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal63(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal63Column), dt750_355.F55_VarDimVal63Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod64() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod64Column), dt750_355.F55_VarDimCod64Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod64Column), value, dt750_355.F55_VarDimCod64Column.ColumnName)
            End Set
        End Property


        Public Property F55_VarDimVal64() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal64Column), dt750_355.F55_VarDimVal64Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal64Column), value, dt750_355.F55_VarDimVal64Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal64(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal64Column), dt750_355.F55_VarDimVal64Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Numbering jumps from 64 to 67 here. There are no accessors for 65 or 66 in this row
        ''' class.
        ''' </summary>
        Public Property F55_VarDimCod67() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod67Column), dt750_355.F55_VarDimCod67Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod67Column), value, dt750_355.F55_VarDimCod67Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal67() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal67Column), dt750_355.F55_VarDimVal67Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal67Column), value, dt750_355.F55_VarDimVal67Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal67(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal67Column), dt750_355.F55_VarDimVal67Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Numbering jumps from 67 to 70. There are no accessors for 68 or 69.
        ''' </summary>
        Public Property F55_VarDimCod70() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod70Column), dt750_355.F55_VarDimCod70Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod70Column), value, dt750_355.F55_VarDimCod70Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal70() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal70Column), dt750_355.F55_VarDimVal70Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal70Column), value, dt750_355.F55_VarDimVal70Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal70(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal70Column), dt750_355.F55_VarDimVal70Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod71() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod71Column), dt750_355.F55_VarDimCod71Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod71Column), value, dt750_355.F55_VarDimCod71Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal71() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal71Column), dt750_355.F55_VarDimVal71Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal71Column), value, dt750_355.F55_VarDimVal71Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal71(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal71Column), dt750_355.F55_VarDimVal71Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Numbering jumps from 71 to 75. There are no accessors for 72 to 74.
        ''' </summary>
        Public Property F55_VarDimCod75() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod75Column), dt750_355.F55_VarDimCod75Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod75Column), value, dt750_355.F55_VarDimCod75Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal75() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal75Column), dt750_355.F55_VarDimVal75Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal75Column), value, dt750_355.F55_VarDimVal75Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal75(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal75Column), dt750_355.F55_VarDimVal75Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod76() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod76Column), dt750_355.F55_VarDimCod76Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod76Column), value, dt750_355.F55_VarDimCod76Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal76() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal76Column), dt750_355.F55_VarDimVal76Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal76Column), value, dt750_355.F55_VarDimVal76Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal76(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal76Column), dt750_355.F55_VarDimVal76Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod77() As String
            Get
                Return Me.GetFieldString(Me(dt750_355.F55_VarDimCod77Column), dt750_355.F55_VarDimCod77Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_355.F55_VarDimCod77Column), value, dt750_355.F55_VarDimCod77Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal77() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal77Column), dt750_355.F55_VarDimVal77Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_355.F55_VarDimVal77Column), value, dt750_355.F55_VarDimVal77Column.ColumnName)
            End Set
        End Property


        ReadOnly Property F55_VarDimVal77(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_355.F55_VarDimVal77Column), dt750_355.F55_VarDimVal77Column.ColumnName, bolNegative)
            End Get
        End Property


    End Class

End Class

Partial Public Class ds750_355
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_355Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Codes and amounts come in pairs sharing a suffix (79, 80, 81, 82, 85, 86, 89, 99), but
        ''' each is bridator own column, so setting a code never changes the matching amount or the
        ''' reverse.
        ''' </summary>
        Public Property F55_VarDimCod79() As String
            Get
                ' The cell and the column name passed to the base helper both come from the same
                ' column object, so they cannot disagree, and renaming the column needs no change
                ' here.
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod79Column), Me.dt750_355.F55_VarDimCod79Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod79Column), value, Me.dt750_355.F55_VarDimCod79Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The plain getter always passes False as the sign flag, so it returns the amount without
        ''' the optional negative form that the overload below can request.
        ''' </summary>
        Public Property F55_VarDimVal79() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal79Column), Me.dt750_355.F55_VarDimVal79Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Writes take the value as given, and no sign flag applies, so the stored amount
                ' is whatever the caller hands over. A value read with the flag set to True and
                ' written back is stored in that read form.
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal79Column), value, Me.dt750_355.F55_VarDimVal79Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a read-only overload with the same name that hands the caller's flag to
        ''' GetFieldlong unchanged. Passing False gives the same result as the plain getter. There
        ''' is no setter taking the flag, so writes go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal79(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal79Column), Me.dt750_355.F55_VarDimVal79Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod80() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod80Column), Me.dt750_355.F55_VarDimCod80Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod80Column), value, Me.dt750_355.F55_VarDimCod80Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal80() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal80Column), Me.dt750_355.F55_VarDimVal80Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal80Column), value, Me.dt750_355.F55_VarDimVal80Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal80(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal80Column), Me.dt750_355.F55_VarDimVal80Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod81() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod81Column), Me.dt750_355.F55_VarDimCod81Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod81Column), value, Me.dt750_355.F55_VarDimCod81Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal81() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal81Column), Me.dt750_355.F55_VarDimVal81Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal81Column), value, Me.dt750_355.F55_VarDimVal81Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal81(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal81Column), Me.dt750_355.F55_VarDimVal81Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod82() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod82Column), Me.dt750_355.F55_VarDimCod82Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod82Column), value, Me.dt750_355.F55_VarDimCod82Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal82() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal82Column), Me.dt750_355.F55_VarDimVal82Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal82Column), value, Me.dt750_355.F55_VarDimVal82Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal82(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal82Column), Me.dt750_355.F55_VarDimVal82Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod85() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod85Column), Me.dt750_355.F55_VarDimCod85Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod85Column), value, Me.dt750_355.F55_VarDimCod85Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal85() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal85Column), Me.dt750_355.F55_VarDimVal85Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal85Column), value, Me.dt750_355.F55_VarDimVal85Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal85(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal85Column), Me.dt750_355.F55_VarDimVal85Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod86() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod86Column), Me.dt750_355.F55_VarDimCod86Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod86Column), value, Me.dt750_355.F55_VarDimCod86Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal86() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal86Column), Me.dt750_355.F55_VarDimVal86Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal86Column), value, Me.dt750_355.F55_VarDimVal86Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal86(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal86Column), Me.dt750_355.F55_VarDimVal86Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod89() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod89Column), Me.dt750_355.F55_VarDimCod89Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod89Column), value, Me.dt750_355.F55_VarDimCod89Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal89() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal89Column), Me.dt750_355.F55_VarDimVal89Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal89Column), value, Me.dt750_355.F55_VarDimVal89Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal89(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal89Column), Me.dt750_355.F55_VarDimVal89Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod99() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod99Column), Me.dt750_355.F55_VarDimCod99Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod99Column), value, Me.dt750_355.F55_VarDimCod99Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal99() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal99Column), Me.dt750_355.F55_VarDimVal99Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal99Column), value, Me.dt750_355.F55_VarDimVal99Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal99(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal99Column), Me.dt750_355.F55_VarDimVal99Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is a separate column from the coded amounts above. Nothing in this row
        ''' recomputes it when an amount changes, so a caller that edits an amount must set the
        ''' total itself.
        ''' </summary>
        Public Property F55_AltreVarDimTOT() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_AltreVarDimTOTColumn), Me.dt750_355.F55_AltreVarDimTOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_AltreVarDimTOTColumn), value, Me.dt750_355.F55_AltreVarDimTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_AltreVarDimTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_AltreVarDimTOTColumn), Me.dt750_355.F55_AltreVarDimTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is stored independently of the F55 amounts and their total. Setting any of those
        ''' leaves this value as it was.
        ''' </summary>
        Public Property F56_VarDimTOT() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F56_VarDimTOTColumn), Me.dt750_355.F56_VarDimTOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F56_VarDimTOTColumn), value, Me.dt750_355.F56_VarDimTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F56_VarDimTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F56_VarDimTOTColumn), Me.dt750_355.F56_VarDimTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is a stored figure, not a sum computed on read. Changing the columns it sums does
        ''' not update it.
        ''' </summary>
        Public Property F57_SommaAlg() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F57_SommaAlgColumn), Me.dt750_355.F57_SommaAlgColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F57_SommaAlgColumn), value, Me.dt750_355.F57_SommaAlgColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F57_SommaAlg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F57_SommaAlgColumn), Me.dt750_355.F57_SommaAlgColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This column and F58_ReddPart_TOT are separate. Setting this one does not change the
        ''' total, so both must be written when the figure changes.
        ''' </summary>
        Public Property F58_ReddPart_c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F58_ReddPart_c3Column), Me.dt750_355.F58_ReddPart_c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F58_ReddPart_c3Column), value, Me.dt750_355.F58_ReddPart_c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F58_ReddPart_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F58_ReddPart_c3Column), Me.dt750_355.F58_ReddPart_c3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The total is not derived from F58_ReddPart_c3 here. Reading it returns only what was
        ''' last stored in bridator own column.
        ''' </summary>
        Public Property F58_ReddPart_TOT() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F58_ReddPart_TOTColumn), Me.dt750_355.F58_ReddPart_TOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F58_ReddPart_TOTColumn), value, Me.dt750_355.F58_ReddPart_TOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F58_ReddPart_TOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F58_ReddPart_TOTColumn), Me.dt750_355.F58_ReddPart_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Losses are read through the same GetFieldlong path as income. With the flag set to
        ''' False, the amount comes back as GetFieldlong gives it, with no sign change made in this
        ''' property.
        ''' </summary>
        Public Property F59_PerdPart_TOT() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F59_PerdPart_TOTColumn), Me.dt750_355.F59_PerdPart_TOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F59_PerdPart_TOTColumn), value, Me.dt750_355.F59_PerdPart_TOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F59_PerdPart_TOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F59_PerdPart_TOTColumn), Me.dt750_355.F59_PerdPart_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' F60_PerditeNoComp and F60_ReddLordo_c2 share a prefix but are separate columns. Writing
        ''' one never touches the other.
        ''' </summary>
        Public Property F60_PerditeNoComp() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F60_PerditeNoCompColumn), Me.dt750_355.F60_PerditeNoCompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F60_PerditeNoCompColumn), value, Me.dt750_355.F60_PerditeNoCompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F60_PerditeNoComp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F60_PerditeNoCompColumn), Me.dt750_355.F60_PerditeNoCompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F60_ReddLordo_c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F60_ReddLordo_c2Column), Me.dt750_355.F60_ReddLordo_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F60_ReddLordo_c2Column), value, Me.dt750_355.F60_ReddLordo_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F60_ReddLordo_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F60_ReddLordo_c2Column), Me.dt750_355.F60_ReddLordo_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Only the plain getter and setter exist for this column, so every read through this row
        ''' passes False as the sign flag.
        ''' </summary>
        Public Property F61_ErogLib_c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F61_ErogLib_c2Column), Me.dt750_355.F61_ErogLib_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F61_ErogLib_c2Column), value, Me.dt750_355.F61_ErogLib_c2Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_355
    Inherits DataSetBase

    Partial Public Class _750_355Row
        Inherits DataRowBase

        ''' <summary>
        ''' This column has only the sign-selectable read. The class declares no plain getter and no
        ''' setter for it.
        ''' </summary>
        Public ReadOnly Property F61_ErogLib_c2(bolNegative As Boolean) As Int64
            Get
                ' The cell and the column name both come from the same column object. When adding
                ' an accessor by copying one, change every column reference together. Otherwise
                ' the helper gets the cell of one column with the name of another.
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F61_ErogLib_c2Column), dt750_355.F61_ErogLib_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each amount column appears twice: as a read/write property and as a read-only overload
        ''' taking bolNegative. VB picks between them by the argument list, so both can share the
        ''' name.
        ''' </summary>
        Public Property F62_ProvEse_c2() As Int64
            Get
                ' The plain getter always passes False. It returns the same as calling the
                ' overload with bolNegative set to False.
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F62_ProvEse_c2Column), dt750_355.F62_ProvEse_c2Column.ColumnName, False)
            End Get
            Set(value As Int64)
                ' The setter takes no sign flag and passes value to SetField as given. Callers
                ' must supply the value in the sign the column stores, not the sign they read it
                ' with.
                MyBase.SetField(MyBase.Item(dt750_355.F62_ProvEse_c2Column), value, dt750_355.F62_ProvEse_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F62_ProvEse_c2(bolNegative As Boolean) As Int64
            Get
                ' bolNegative is passed straight to GetFieldLong. This class does no sign handling
                ' of bridator own.
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F62_ProvEse_c2Column), dt750_355.F62_ProvEse_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F63_ReddPerd_EncSpPf() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F63_ReddPerd_EncSpPfColumn), dt750_355.F63_ReddPerd_EncSpPfColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F63_ReddPerd_EncSpPfColumn), value, dt750_355.F63_ReddPerd_EncSpPfColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F63_ReddPerd_EncSpPf(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F63_ReddPerd_EncSpPfColumn), dt750_355.F63_ReddPerd_EncSpPfColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F64_PerdPeriodoSP() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdPeriodoSPColumn), dt750_355.F64_PerdPeriodoSPColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F64_PerdPeriodoSPColumn), value, dt750_355.F64_PerdPeriodoSPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F64_PerdPeriodoSP(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdPeriodoSPColumn), dt750_355.F64_PerdPeriodoSPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F64_PerdTrasfLim() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdTrasfLimColumn), dt750_355.F64_PerdTrasfLimColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F64_PerdTrasfLimColumn), value, dt750_355.F64_PerdTrasfLimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F64_PerdTrasfLim(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdTrasfLimColumn), dt750_355.F64_PerdTrasfLimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F64_PerdTrasfPiena() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdTrasfPienaColumn), dt750_355.F64_PerdTrasfPienaColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F64_PerdTrasfPienaColumn), value, dt750_355.F64_PerdTrasfPienaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F64_PerdTrasfPiena(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdTrasfPienaColumn), dt750_355.F64_PerdTrasfPienaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Nothing in this class derives the total from the other F64 columns. It holds only what
        ''' was last set, so it is kept in step only by whoever writes it.
        ''' </summary>
        Public Property F64_PerdTrasf_TOT() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdTrasf_TOTColumn), dt750_355.F64_PerdTrasf_TOTColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F64_PerdTrasf_TOTColumn), value, dt750_355.F64_PerdTrasf_TOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F64_PerdTrasf_TOT(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F64_PerdTrasf_TOTColumn), dt750_355.F64_PerdTrasf_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F65_ACE_SP() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F65_ACE_SPColumn), dt750_355.F65_ACE_SPColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F65_ACE_SPColumn), value, dt750_355.F65_ACE_SPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F65_ACE_SP(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F65_ACE_SPColumn), dt750_355.F65_ACE_SPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F66_Reddito_ENC_PF() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F66_Reddito_ENC_PFColumn), dt750_355.F66_Reddito_ENC_PFColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F66_Reddito_ENC_PFColumn), value, dt750_355.F66_Reddito_ENC_PFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F66_Reddito_ENC_PF(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F66_Reddito_ENC_PFColumn), dt750_355.F66_Reddito_ENC_PFColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' GetFieldShort takes no sign flag, so this column has no bolNegative overload. The setter
        ''' accepts only -32768 to 32767, and a wider value must be narrowed before it is assigned.
        ''' </summary>
        Public Property F130_Art167() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_355.F130_Art167Column), dt750_355.F130_Art167Column.ColumnName)
            End Get
            Set(value As Short)
                MyBase.SetField(MyBase.Item(dt750_355.F130_Art167Column), value, dt750_355.F130_Art167Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String columns go through GetFieldString and have no sign option or overload.
        ''' </summary>
        Public Property F130_CodIdEst() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_355.F130_CodIdEstColumn), dt750_355.F130_CodIdEstColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dt750_355.F130_CodIdEstColumn), value, dt750_355.F130_CodIdEstColumn.ColumnName)
            End Set
        End Property

        Public Property F130_CodEst() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_355.F130_CodEstColumn), dt750_355.F130_CodEstColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dt750_355.F130_CodEstColumn), value, dt750_355.F130_CodEstColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The Periodo columns are declared from 5 down to 1. The order has no effect, since each
        ''' accessor names bridator own column.
        ''' </summary>
        Public Property F130_Periodo5() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo5Column), dt750_355.F130_Periodo5Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_Periodo5Column), value, dt750_355.F130_Periodo5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_Periodo5(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo5Column), dt750_355.F130_Periodo5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_Periodo4() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo4Column), dt750_355.F130_Periodo4Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_Periodo4Column), value, dt750_355.F130_Periodo4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_Periodo4(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo4Column), dt750_355.F130_Periodo4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_Periodo3() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo3Column), dt750_355.F130_Periodo3Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_Periodo3Column), value, dt750_355.F130_Periodo3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_Periodo3(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo3Column), dt750_355.F130_Periodo3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_Periodo2() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo2Column), dt750_355.F130_Periodo2Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_Periodo2Column), value, dt750_355.F130_Periodo2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_Periodo2(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo2Column), dt750_355.F130_Periodo2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_Periodo1() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo1Column), dt750_355.F130_Periodo1Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_Periodo1Column), value, dt750_355.F130_Periodo1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_Periodo1(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_Periodo1Column), dt750_355.F130_Periodo1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_PerdNetta() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaColumn), dt750_355.F130_PerdNettaColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_PerdNettaColumn), value, dt750_355.F130_PerdNettaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_PerdNetta(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaColumn), dt750_355.F130_PerdNettaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_PerdNettaRic() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaRicColumn), dt750_355.F130_PerdNettaRicColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_PerdNettaRicColumn), value, dt750_355.F130_PerdNettaRicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_PerdNettaRic(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaRicColumn), dt750_355.F130_PerdNettaRicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_ReddImp() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_ReddImpColumn), dt750_355.F130_ReddImpColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_ReddImpColumn), value, dt750_355.F130_ReddImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_ReddImp(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_ReddImpColumn), dt750_355.F130_ReddImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_PerdNettaRes() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaResColumn), dt750_355.F130_PerdNettaResColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_PerdNettaResColumn), value, dt750_355.F130_PerdNettaResColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_PerdNettaRes(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaResColumn), dt750_355.F130_PerdNettaResColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F130_PerdNettaResTr() As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaResTrColumn), dt750_355.F130_PerdNettaResTrColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(dt750_355.F130_PerdNettaResTrColumn), value, dt750_355.F130_PerdNettaResTrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F130_PerdNettaResTr(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dt750_355.F130_PerdNettaResTrColumn), dt750_355.F130_PerdNettaResTrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Like the other string columns, this one is stored and returned without any sign
        ''' handling.
        ''' </summary>
        Public Property F130_CodFis() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_355.F130_CodFisColumn), dt750_355.F130_CodFisColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dt750_355.F130_CodFisColumn), value, dt750_355.F130_CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property F31_VarAumCod41() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_355.F31_VarAumCod41Column), dt750_355.F31_VarAumCod41Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(dt750_355.F31_VarAumCod41Column), value, dt750_355.F31_VarAumCod41Column.ColumnName)
            End Set
        End Property

    End Class

End Class
