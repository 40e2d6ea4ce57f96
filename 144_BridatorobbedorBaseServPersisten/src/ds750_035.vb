Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

<System.Serializable(), System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_035
    Inherits DataSetBase

    ''' <summary>
    ''' The table reached through the _750_035 property. It is set by InitClass or InitVars and is
    ''' Nothing if a deserialized schema had no "750_035" table.
    ''' </summary>
    Private dt750_035 As _750_035DataTable


    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Rebuilds the data set during deserialization. The schema is read first and the data last, so
    ''' that rows arrive into tables that already have their columns.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' When the stream holds no XmlSchema entry, the data set falls back to the default layout
        ' built by InitClass.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ' The schema goes into a plain DataSet first, so the typed wrapper can be put around
            ' the "750_035" table before anything is merged.
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The typed table is added only when the schema really contains "750_035". Without it,
            ' the data set ends up with no typed table and the _750_035 property returns Nothing.
            If Not (ds.Tables("750_035") Is Nothing) Then
                Me.Tables.Add(New _750_035DataTable(ds.Tables("750_035")))
            End If
            Me.DataSetName = ds.DataSetName
            ' EnforceConstraints is copied before the merge, so the merged rows are checked under
            ' the same rule as the source.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The merge brings in every other table and column from the schema, because
            ' MissingSchemaAction.Add creates whatever is absent. Passing False for
            ' preserveChanges lets incoming values win.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Must run after the merge. The typed table's column fields can only bind once the
            ' merged columns exist.
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        ' Loads the serialized rows into the tables set up above. If it is moved before the schema
        ' handling, the rows have no matching columns to fill.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Points the cached fields at the tables and columns now in the collections. Call it again
    ''' whenever those collections are rebuilt, as after deserialization or Clone.
    ''' </summary>
    Friend Sub InitVars()
        ' The lookup is by table name, so it must stay "750_035", the name the table constructor
        ' uses.
        Me.dt750_035 = CType(MyBase.Tables("750_035"), _750_035DataTable)
        ' The field stays Nothing when the table is absent, so the call into the table is skipped
        ' instead of failing.
        If Not (Me.dt750_035 Is Nothing) Then
            Me.dt750_035.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Builds the default layout: one typed "750_035" table, with constraints enforced.
    ''' </summary>
    Private Sub InitClass()
        DataSetName = "ds750_035"
        EnforceConstraints = True
        Me.dt750_035 = New _750_035DataTable()
        Me.Tables.Add(Me.dt750_035)
    End Sub

    ''' <summary>
    ''' Imposta su false la proprietà ShouldSerializeTables del dataset
    ''' </summary>
    ''' <returns>false</returns>
    ''' <remarks>La funzione è eseguita automaticamente in fase di serializzazione</remarks>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False keeps the Tables collection out of designer serialization. The typed
        ' table is recreated by the constructors instead.
        Return False
    End Function

    ''' <summary>
    ''' Imposta su false la proprietà ShouldSerializeRelations del dataset
    ''' </summary>
    ''' <returns>false</returns>
    ''' <remarks>La funzione è eseguita automaticamente in fase di serializzazione</remarks>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Ritorna la datatable tipizzata in base ai parametri passati
    ''' </summary>
    ''' <param name="objtype">Classe della tabella fisica da cercare nell'insieme delle tabelle fisiche del dataset</param>
    ''' <returns>datatable della classe passata</returns>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        ' The match is on the exact runtime type, so a table whose class derives from objtype is
        ' not found. The first match is returned.
        For Each objTable As System.Data.DataTable In Tables
            If Object.Equals(objTable.GetType, objtype) Then
                ' objtype has to name a class derived from DataTableBase. A plain DataTable type
                ' that matches fails this cast.
                Return CType(objTable, DataTableBase)
            End If
        Next
        ' Nothing means no table of that exact type is in the collection. Callers must check for
        ' it.
        Return Nothing
    End Function


    ''' <summary>
    ''' Gives typed access to the payment table. It can be Nothing after deserialization, as noted
    ''' on the field.
    ''' </summary>
    Public ReadOnly Property _750_035() As _750_035DataTable
        Get
            Return Me.dt750_035
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        ' The base clone builds a new instance of this class with bridator own table objects.
        Dim tmp As ds750_035 = CType(MyBase.Clone(), ds750_035)
        ' Without this, the clone's cached table field would still point to this instance's table
        ' rather than bridator own.
        tmp.InitVars()
        Return tmp
    End Function


    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_035DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' One field per column, bound by name in InitVars. A field stays Nothing when bridator column
        ''' is missing from the table.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcDicOrig As DataColumn
        Private dcCalc_X As DataColumn
        Private dcDatPre As DataColumn
        Private dcDataVer As DataColumn
        Private dcNumVer As DataColumn
        Private dcSalIrap As DataColumn
        Private dcAcc1Irap As DataColumn
        Private dcAcc2Irap As DataColumn
        Private dcImpSostQ49 As DataColumn
        Private dcAcc1Etica As DataColumn
        Private dcDirCamPrinc As DataColumn
        Private dcDirCamUniLoc As DataColumn
        Private dcDirCamTot As DataColumn
        Private dcIvaStuE As DataColumn
        Private dcIvaStuF As DataColumn
        Private dcIvaStuG As DataColumn
        Private dcIvaStu As DataColumn
        Private dcSalSostQ8 As DataColumn
        Private dcImpSostQ14 As DataColumn
        Private dcImpSostQ19 As DataColumn
        Private dcImpSostQ24 As DataColumn
        Private dcImpSostQ25c4 As DataColumn
        Private dcImpSostQ25c6 As DataColumn
        Private dcImpSostQ28 As DataColumn
        Private dcImpSostQ69_1 As DataColumn
        Private dcImpSosNoleggio As DataColumn
        Private dcImpSostQ92 As DataColumn
        Private dcImpSostQ93 As DataColumn
        Private dcSalSostT10 As DataColumn
        Private dcSalSostT29 As DataColumn
        Private dcSalSostT105T106 As DataColumn
        Private dcSalSostM17 As DataColumn
        Private dcSalSostM18 As DataColumn
        Private dcSostM_SezVII As DataColumn
        Private dcTotSaldo As DataColumn
        Private dcAcc2Etica As DataColumn
        Private dcAcc2IVAFE As DataColumn
        Private dcAcc2IVIE As DataColumn
        Private dcTot2Acc As DataColumn
        Private dcDirCamVersSede As DataColumn
        Private dcI_SalIrap As DataColumn
        Private dcI_Acc1Irap As DataColumn
        Private dcI_Acc2Irap As DataColumn
        Private dcI_ImpSostQ49 As DataColumn
        Private dcI_Acc1Etica As DataColumn
        Private dcI_DirCamPrinc As DataColumn
        Private dcI_DirCamUniLoc As DataColumn
        Private dcI_DirCamTot As DataColumn
        Private dcI_IvaStuE As DataColumn
        Private dcI_IvaStuF As DataColumn
        Private dcI_IvaStuG As DataColumn
        Private dcI_IvaStu As DataColumn
        Private dcI_SalSostQ8 As DataColumn
        Private dcI_ImpSostQ14 As DataColumn
        Private dcI_ImpSostQ19 As DataColumn
        Private dcI_ImpSostQ24 As DataColumn
        Private dcI_ImpSostQ25c4 As DataColumn
        Private dcI_ImpSostQ25c6 As DataColumn
        Private dcI_ImpSostQ28 As DataColumn
        Private dcI_ImpSostQ69_1 As DataColumn
        Private dcI_ImpSosNoleggio As DataColumn
        Private dcI_ImpSostQ92 As DataColumn
        Private dcI_ImpSostQ93 As DataColumn
        Private dcI_SalSostT10 As DataColumn
        Private dcI_SalSostT29 As DataColumn
        Private dcI_SalSostT105T106 As DataColumn
        Private dcI_SalSostM17 As DataColumn
        Private dcI_SalSostM18 As DataColumn
        Private dcI_SostM_SezVII As DataColumn
        Private dcI_EccVers09 As DataColumn
        Private dcI_EccVersVS As DataColumn
        Private dcI_EccVersTS As DataColumn
        Private dcI_EccVers50 As DataColumn
        Private dcI_TotSaldo As DataColumn
        Private dcI_Acc2Etica As DataColumn
        Private dcI_Acc2IVAFE As DataColumn
        Private dcI_Acc2IVIE As DataColumn
        Private dcI_Tot2Acc As DataColumn
        Private dcI_DirCamVersSede As DataColumn
        Private dcIrap_Comp As DataColumn
        Private dcT_Comp As DataColumn
        Private dcTSez7_Comp As DataColumn
        Private dcMSez7_Comp As DataColumn
        Private dcQSez3_Comp As DataColumn
        Private dcQSez4_Comp As DataColumn
        Private dcQSez6A_Comp As DataColumn
        Private dcQSez6BQ25c4_Comp As DataColumn
        Private dcQSez6BQ25c6_Comp As DataColumn
        Private dcQSez6BQ28_Comp As DataColumn
        Private dcEtica_Comp As DataColumn
        Private dcQSez20_Comp As DataColumn
        Private dcQSez23AB As DataColumn
        Private dcQSez23C As DataColumn
        Private dcEcc_Comp As DataColumn
        Private dcI_Irap_Comp As DataColumn
        Private dcI_T_Comp As DataColumn
        Private dcI_TSez7_Comp As DataColumn
        Private dcI_MSez7_Comp As DataColumn
        Private dcI_QSez3_Comp As DataColumn
        Private dcI_QSez4_Comp As DataColumn
        Private dcI_QSez6A_Comp As DataColumn
        Private dcI_QSez6BQ25c4_Comp As DataColumn
        Private dcI_QSez6BQ25c6_Comp As DataColumn
        Private dcI_QSez6BQ28_Comp As DataColumn
        Private dcI_Etica_Comp As DataColumn
        Private dcI_QSez20_Comp As DataColumn
        Private dcI_QSez23AB As DataColumn
        Private dcI_QSez23C As DataColumn
        Private dcI_Ecc_Comp As DataColumn
        Private dcSalIVAFE As DataColumn
        Private dcAcc1IVAFE As DataColumn
        Private dcSalIVIE As DataColumn
        Private dcAcc1IVIE As DataColumn
        Private dcQSez24Q102 As DataColumn
        Private dcIVAFE_Comp As DataColumn
        Private dcIVIE_Comp As DataColumn
        Private dcI_SalIVAFE As DataColumn
        Private dcI_Acc1IVAFE As DataColumn
        Private dcI_SalIVIE As DataColumn
        Private dcI_Acc1IVIE As DataColumn
        Private dcI_QSez24Q102 As DataColumn
        Private dcI_IVAFE_Comp As DataColumn
        Private dcI_IVIE_Comp As DataColumn
        Private dcX2Comp As DataColumn
        Private dcX4Comp As DataColumn
        Private dcX20Comp As DataColumn
        Private dcX23Comp As DataColumn
        Private dcI_X2Comp As DataColumn
        Private dcI_X20Comp As DataColumn
        Private dcI_X23Comp As DataColumn
        Private dcI_X4Comp As DataColumn
        Private dcImpSostQ96 As DataColumn
        Private dcImpSostQ97 As DataColumn
        Private dcImpSostQ101_1 As DataColumn
        Private dcImpSostQ101_2 As DataColumn
        Private dcImpSostQ105 As DataColumn
        Private dcSalSostT39 As DataColumn
        Private dcSalSostT105T106_II As DataColumn
        Private dcSalSostT107T108 As DataColumn
        Private dcSostM_SezVII_I As DataColumn
        Private dcI_ImpSostQ96 As DataColumn
        Private dcI_ImpSostQ97 As DataColumn
        Private dcI_ImpSostQ101_1 As DataColumn
        Private dcI_ImpSostQ101_2 As DataColumn
        Private dcI_ImpSostQ105 As DataColumn
        Private dcI_SalSostT39 As DataColumn
        Private dcI_SalSostT105T106_II As DataColumn
        Private dcI_SalSostT107T108 As DataColumn
        Private dcI_SostM_SezVII_I As DataColumn
        Private dcImpSost23_Q96 As DataColumn
        Private dcImpSost23_Q97 As DataColumn
        Private dcI_ImpSost23_Q96 As DataColumn
        Private dcI_ImpSost23_Q97 As DataColumn
        Private dcImpSostQ92Sup3_2 As DataColumn
        Private dcImpSostQ93Sup3_2 As DataColumn
        Private dcI_ImpSostQ92Sup3_2 As DataColumn
        Private dcI_ImpSostQ93Sup3_2 As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Builds a fresh table with bridator own column layout and the fixed database, year and program
        ''' values. Keep these values the same as in the constructor below.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_035")
            Me.InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Used when a deserialized schema is wrapped. InitClass is not called, so the columns come
        ''' from the later Merge and are bound by InitVars. Only the table name is taken from the
        ''' passed table.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' These values must match the parameterless constructor, or a deserialized table would
            ' claim a different database or year from a freshly built one.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Each string must match the column name in the schema exactly. Renaming a column without
        ''' updating bridator string here leaves that field Nothing without any error.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcDicOrig = MyBase.Columns("DicOrig")
            Me.dcCalc_X = MyBase.Columns("Calc_X")
            Me.dcDatPre = MyBase.Columns("DatPre")
            Me.dcDataVer = MyBase.Columns("DataVer")
            Me.dcNumVer = MyBase.Columns("NumVer")
            Me.dcSalIrap = MyBase.Columns("SalIrap")
            Me.dcAcc1Irap = MyBase.Columns("Acc1Irap")
            Me.dcAcc2Irap = MyBase.Columns("Acc2Irap")
            Me.dcImpSostQ49 = MyBase.Columns("ImpSostQ49")
            Me.dcAcc1Etica = MyBase.Columns("Acc1Etica")
            Me.dcDirCamPrinc = MyBase.Columns("DirCamPrinc")
            Me.dcDirCamUniLoc = MyBase.Columns("DirCamUniLoc")
            Me.dcDirCamTot = MyBase.Columns("DirCamTot")
            Me.dcIvaStuE = MyBase.Columns("IvaStuE")
            Me.dcIvaStuF = MyBase.Columns("IvaStuF")
            Me.dcIvaStuG = MyBase.Columns("IvaStuG")
            Me.dcIvaStu = MyBase.Columns("IvaStu")
            Me.dcSalSostQ8 = MyBase.Columns("SalSostQ8")
            Me.dcImpSostQ14 = MyBase.Columns("ImpSostQ14")
            Me.dcImpSostQ19 = MyBase.Columns("ImpSostQ19")
            Me.dcImpSostQ24 = MyBase.Columns("ImpSostQ24")
            Me.dcImpSostQ25c4 = MyBase.Columns("ImpSostQ25c4")
            Me.dcImpSostQ25c6 = MyBase.Columns("ImpSostQ25c6")
            Me.dcImpSostQ28 = MyBase.Columns("ImpSostQ28")
            Me.dcImpSostQ69_1 = MyBase.Columns("ImpSostQ69_1")
            Me.dcImpSosNoleggio = MyBase.Columns("ImpSosNoleggio")
            Me.dcImpSostQ92 = MyBase.Columns("ImpSostQ92")
            Me.dcImpSostQ93 = MyBase.Columns("ImpSostQ93")
            Me.dcSalSostT10 = MyBase.Columns("SalSostT10")
            Me.dcSalSostT29 = MyBase.Columns("SalSostT29")
            Me.dcSalSostT105T106 = MyBase.Columns("SalSostT105T106")
            Me.dcSalSostM17 = MyBase.Columns("SalSostM17")
            Me.dcSalSostM18 = MyBase.Columns("SalSostM18")
            Me.dcSostM_SezVII = MyBase.Columns("SostM_SezVII")
            Me.dcTotSaldo = MyBase.Columns("TotSaldo")
            Me.dcAcc2Etica = MyBase.Columns("Acc2Etica")
            Me.dcAcc2IVAFE = MyBase.Columns("Acc2IVAFE")
            Me.dcAcc2IVIE = MyBase.Columns("Acc2IVIE")
            Me.dcTot2Acc = MyBase.Columns("Tot2Acc")
            Me.dcDirCamVersSede = MyBase.Columns("DirCamVersSede")
            ' The "I_" columns pair with the unprefixed ones above and are bound by separate
            ' names, so adding a column means adding both bridator field and bridator lookup.
            Me.dcI_SalIrap = MyBase.Columns("I_SalIrap")
            Me.dcI_Acc1Irap = MyBase.Columns("I_Acc1Irap")
            Me.dcI_Acc2Irap = MyBase.Columns("I_Acc2Irap")
            Me.dcI_ImpSostQ49 = MyBase.Columns("I_ImpSostQ49")
            Me.dcI_Acc1Etica = MyBase.Columns("I_Acc1Etica")
            Me.dcI_DirCamPrinc = MyBase.Columns("I_DirCamPrinc")
            Me.dcI_DirCamUniLoc = MyBase.Columns("I_DirCamUniLoc")
            Me.dcI_DirCamTot = MyBase.Columns("I_DirCamTot")
            Me.dcI_IvaStuE = MyBase.Columns("I_IvaStuE")
            Me.dcI_IvaStuF = MyBase.Columns("I_IvaStuF")
            Me.dcI_IvaStuG = MyBase.Columns("I_IvaStuG")
            Me.dcI_IvaStu = MyBase.Columns("I_IvaStu")
            Me.dcI_SalSostQ8 = MyBase.Columns("I_SalSostQ8")
            Me.dcI_ImpSostQ14 = MyBase.Columns("I_ImpSostQ14")
            Me.dcI_ImpSostQ19 = MyBase.Columns("I_ImpSostQ19")
            Me.dcI_ImpSostQ24 = MyBase.Columns("I_ImpSostQ24")
            Me.dcI_ImpSostQ25c4 = MyBase.Columns("I_ImpSostQ25c4")
            Me.dcI_ImpSostQ25c6 = MyBase.Columns("I_ImpSostQ25c6")
            Me.dcI_ImpSostQ28 = MyBase.Columns("I_ImpSostQ28")
            Me.dcI_ImpSostQ69_1 = MyBase.Columns("I_ImpSostQ69_1")
            Me.dcI_ImpSosNoleggio = MyBase.Columns("I_ImpSosNoleggio")
            Me.dcI_ImpSostQ92 = MyBase.Columns("I_ImpSostQ92")
            Me.dcI_ImpSostQ93 = MyBase.Columns("I_ImpSostQ93")
            Me.dcI_SalSostT10 = MyBase.Columns("I_SalSostT10")
            Me.dcI_SalSostT29 = MyBase.Columns("I_SalSostT29")
            Me.dcI_SalSostT105T106 = MyBase.Columns("I_SalSostT105T106")
            Me.dcI_SalSostM17 = MyBase.Columns("I_SalSostM17")
            Me.dcI_SalSostM18 = MyBase.Columns("I_SalSostM18")
            Me.dcI_SostM_SezVII = MyBase.Columns("I_SostM_SezVII")
            Me.dcI_EccVers09 = MyBase.Columns("I_EccVers09")
            Me.dcI_EccVersVS = MyBase.Columns("I_EccVersVS")
            Me.dcI_EccVersTS = MyBase.Columns("I_EccVersTS")
            Me.dcI_EccVers50 = MyBase.Columns("I_EccVers50")
            Me.dcI_TotSaldo = MyBase.Columns("I_TotSaldo")
            Me.dcI_Acc2Etica = MyBase.Columns("I_Acc2Etica")
            Me.dcI_Acc2IVAFE = MyBase.Columns("I_Acc2IVAFE")
            Me.dcI_Acc2IVIE = MyBase.Columns("I_Acc2IVIE")
            Me.dcI_Tot2Acc = MyBase.Columns("I_Tot2Acc")
            Me.dcI_DirCamVersSede = MyBase.Columns("I_DirCamVersSede")
            Me.dcIrap_Comp = MyBase.Columns("Irap_Comp")
            Me.dcT_Comp = MyBase.Columns("T_Comp")
            Me.dcTSez7_Comp = MyBase.Columns("TSez7_Comp")
            Me.dcMSez7_Comp = MyBase.Columns("MSez7_Comp")
            Me.dcQSez3_Comp = MyBase.Columns("QSez3_Comp")
            Me.dcQSez4_Comp = MyBase.Columns("QSez4_Comp")
            Me.dcQSez6A_Comp = MyBase.Columns("QSez6A_Comp")
            Me.dcQSez6BQ25c4_Comp = MyBase.Columns("QSez6BQ25c4_Comp")
            Me.dcQSez6BQ25c6_Comp = MyBase.Columns("QSez6BQ25c6_Comp")
            Me.dcQSez6BQ28_Comp = MyBase.Columns("QSez6BQ28_Comp")
            Me.dcEtica_Comp = MyBase.Columns("Etica_Comp")
            Me.dcQSez20_Comp = MyBase.Columns("QSez20_Comp")
            Me.dcQSez23AB = MyBase.Columns("QSez23AB")
            Me.dcQSez23C = MyBase.Columns("QSez23C")
            Me.dcEcc_Comp = MyBase.Columns("Ecc_Comp")
            Me.dcI_Irap_Comp = MyBase.Columns("I_Irap_Comp")
            Me.dcI_T_Comp = MyBase.Columns("I_T_Comp")
            Me.dcI_TSez7_Comp = MyBase.Columns("I_TSez7_Comp")
            Me.dcI_MSez7_Comp = MyBase.Columns("I_MSez7_Comp")
            Me.dcI_QSez3_Comp = MyBase.Columns("I_QSez3_Comp")
            Me.dcI_QSez4_Comp = MyBase.Columns("I_QSez4_Comp")
            Me.dcI_QSez6A_Comp = MyBase.Columns("I_QSez6A_Comp")
            Me.dcI_QSez6BQ25c4_Comp = MyBase.Columns("I_QSez6BQ25c4_Comp")
            Me.dcI_QSez6BQ25c6_Comp = MyBase.Columns("I_QSez6BQ25c6_Comp")
            Me.dcI_QSez6BQ28_Comp = MyBase.Columns("I_QSez6BQ28_Comp")
            Me.dcI_Etica_Comp = MyBase.Columns("I_Etica_Comp")
            Me.dcI_QSez20_Comp = MyBase.Columns("I_QSez20_Comp")
            Me.dcI_QSez23AB = MyBase.Columns("I_QSez23AB")
            Me.dcI_QSez23C = MyBase.Columns("I_QSez23C")
            Me.dcI_Ecc_Comp = MyBase.Columns("I_Ecc_Comp")
            Me.dcSalIVAFE = MyBase.Columns("SalIVAFE")
            Me.dcAcc1IVAFE = MyBase.Columns("Acc1IVAFE")
            Me.dcSalIVIE = MyBase.Columns("SalIVIE")
            Me.dcAcc1IVIE = MyBase.Columns("Acc1IVIE")
            Me.dcQSez24Q102 = MyBase.Columns("QSez24Q102")
            Me.dcIVAFE_Comp = MyBase.Columns("IVAFE_Comp")
            Me.dcIVIE_Comp = MyBase.Columns("IVIE_Comp")
            Me.dcI_SalIVAFE = MyBase.Columns("I_SalIVAFE")
            Me.dcI_Acc1IVAFE = MyBase.Columns("I_Acc1IVAFE")
            Me.dcI_SalIVIE = MyBase.Columns("I_SalIVIE")
            Me.dcI_Acc1IVIE = MyBase.Columns("I_Acc1IVIE")
            Me.dcI_QSez24Q102 = MyBase.Columns("I_QSez24Q102")
            Me.dcI_IVAFE_Comp = MyBase.Columns("I_IVAFE_Comp")
            Me.dcI_IVIE_Comp = MyBase.Columns("I_IVIE_Comp")
            Me.dcX2Comp = MyBase.Columns("X2Comp")
            Me.dcX4Comp = MyBase.Columns("X4Comp")
            Me.dcX20Comp = MyBase.Columns("X20Comp")
            Me.dcX23Comp = MyBase.Columns("X23Comp")
            Me.dcI_X2Comp = MyBase.Columns("I_X2Comp")
            Me.dcI_X20Comp = MyBase.Columns("I_X20Comp")
            Me.dcI_X23Comp = MyBase.Columns("I_X23Comp")
            Me.dcI_X4Comp = MyBase.Columns("I_X4Comp")
            Me.dcImpSostQ96 = MyBase.Columns("ImpSostQ96")
            Me.dcImpSostQ97 = MyBase.Columns("ImpSostQ97")
            Me.dcImpSostQ101_1 = MyBase.Columns("ImpSostQ101_1")
            Me.dcImpSostQ101_2 = MyBase.Columns("ImpSostQ101_2")
            Me.dcImpSostQ105 = MyBase.Columns("ImpSostQ105")
            Me.dcSalSostT39 = MyBase.Columns("SalSostT39")
            Me.dcSalSostT105T106_II = MyBase.Columns("SalSostT105T106_II")
            Me.dcSalSostT107T108 = MyBase.Columns("SalSostT107T108")
            Me.dcSostM_SezVII_I = MyBase.Columns("SostM_SezVII_I")
            Me.dcI_ImpSostQ96 = MyBase.Columns("I_ImpSostQ96")
            Me.dcI_ImpSostQ97 = MyBase.Columns("I_ImpSostQ97")
            Me.dcI_ImpSostQ101_1 = MyBase.Columns("I_ImpSostQ101_1")
            Me.dcI_ImpSostQ101_2 = MyBase.Columns("I_ImpSostQ101_2")
            Me.dcI_ImpSostQ105 = MyBase.Columns("I_ImpSostQ105")
            Me.dcI_SalSostT39 = MyBase.Columns("I_SalSostT39")
            Me.dcI_SalSostT105T106_II = MyBase.Columns("I_SalSostT105T106_II")
            Me.dcI_SalSostT107T108 = MyBase.Columns("I_SalSostT107T108")
            Me.dcI_SostM_SezVII_I = MyBase.Columns("I_SostM_SezVII_I")
            Me.dcImpSost23_Q96 = MyBase.Columns("ImpSost23_Q96")
            Me.dcImpSost23_Q97 = MyBase.Columns("ImpSost23_Q97")
            Me.dcI_ImpSost23_Q96 = MyBase.Columns("I_ImpSost23_Q96")
            Me.dcI_ImpSost23_Q97 = MyBase.Columns("I_ImpSost23_Q97")
            Me.dcImpSostQ92Sup3_2 = MyBase.Columns("ImpSostQ92Sup3_2")
            Me.dcImpSostQ93Sup3_2 = MyBase.Columns("ImpSostQ93Sup3_2")
            Me.dcI_ImpSostQ92Sup3_2 = MyBase.Columns("I_ImpSostQ92Sup3_2")
            Me.dcI_ImpSostQ93Sup3_2 = MyBase.Columns("I_ImpSostQ93Sup3_2")
            ' The Sys_ columns are bound like any other column and rely on the same exact-name
            ' rule.
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

    End Class

End Class
