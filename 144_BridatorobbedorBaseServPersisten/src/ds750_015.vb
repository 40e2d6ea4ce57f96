Imports Bridator.Framework.Base.Serv_DefBase

<Serializable(), _
System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_015
    Inherits DataSetBase
    Private dt750_015 As _750_015DataTable

    ''' <summary>
    ''' A new set always holds exactly one typed table named "750_015".
    ''' </summary>
    Public Sub New()
        InitClass()
    End Sub

    ''' <summary>
    ''' This is the deserialization constructor. Both branches leave the typed table field set
    ''' before the row data is loaded.
    ''' </summary>
    Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, _
                    ByVal context As Runtime.Serialization.StreamingContext)

        ' The serialized schema decides which of the two branches builds the tables. When it
        ' is present, the table is rebuilt from it. When it is not, the default table and
        ' columns are created from scratch.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)

        '-- verifica se lo schema è stato determinato --
        If Not strSchema Is Nothing Then
            ' This is a temporary untyped data set used only to parse the schema. Bridator name,
            ' constraint setting and columns are then copied onto this instance.
            Dim ds As New DataSet

            ds.ReadXmlSchema(New Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

            ' The table is added as the typed class before Merge so that Merge, which matches
            ' tables by name, fills this instance instead of adding a plain DataTable. If the
            ' order were reversed, the cast in InitVars would fail.
            If Not ds.Tables("750_015") Is Nothing Then Me.Tables.Add(New _750_015DataTable(ds.Tables("750_015")))

            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With MissingSchemaAction.Add, Merge adds to the typed table the columns it still
            ' lacks, which fills the empty shell created above.
            Me.Merge(ds, False, Data.MissingSchemaAction.Add)
            ' The column fields are resolved by name, so this must run after Merge. If it ran
            ' earlier, every column field would be Nothing.
            InitVars()
        Else
            ' No schema was stored, so the default table is created here.
            InitClass()
        End If
        ' The data is read only after the schema exists in either branch, so the stored rows
        ' have matching tables and columns to land in.
        GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        ' CType requires that the table named "750_015", if present, is the typed class. If a
        ' plain DataTable had that name, this cast would throw. When the table is absent, the
        ' field is left as Nothing and the table's own InitVars is skipped.
        Me.dt750_015 = CType(Me.Tables("750_015"), _750_015DataTable)
        If Not Me.dt750_015 Is Nothing Then Me.dt750_015.InitVars()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "ds750_015"
        ' Constraints are enforced from the start on a newly built set. The deserialization
        ' branch instead copies the setting from the stored schema.
        Me.EnforceConstraints = True

        Me.dt750_015 = New _750_015DataTable
        Me.Tables.Add(Me.dt750_015)
    End Sub

    ''' <summary>
    ''' The Tables property is not written out by the designer serializer. The typed table is
    ''' created in code by InitClass or by the deserialization constructor.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The same holds for relations. This data set holds a single table and defines none.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Tables are found by class rather than by name. Callers pass the typed table class to get
    ''' the instance held in this set.
    ''' </summary>
    Public Overloads Function GetTabellaByType(objtype As Type) As DataTableBase
        Dim objtable As Data.DataTable


        For Each objtable In Tables
            ' The comparison is on the exact runtime type. A table whose class derives from
            ' objtype does not match. The first matching table in collection order is
            ' returned.
            If objtable.GetType Is objtype Then
                Return objtable
            End If
        Next
        ' The result is Nothing when no table has that type, including when the collection is
        ' empty.
        Return Nothing

    End Function
    ''' <summary>
    ''' This is Nothing when the deserialized schema carried no table named "750_015".
    ''' </summary>
    Public ReadOnly Property _750_015() As _750_015DataTable
        Get
            Return Me.dt750_015
        End Get
    End Property

    ''' <summary>
    ''' The clone gets bridator own tables. InitVars repoints the cached field at the clone's table
    ''' found by name, so the property reads from the clone.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_015 = CType(MyBase.Clone, ds750_015)

        cln.InitVars()
        Return cln
    End Function
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_015DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' There is one cached reference per column. These are assigned only in InitVars, so
        ''' they stay Nothing until that has run on a table whose columns exist.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcForzaQuadro As DataColumn
        Private dcQuadroChiuso As DataColumn
        Private dcConOrd As DataColumn
        Private dcCalc_E As DataColumn
        Private dcE1DesAt As DataColumn
        Private dcE1Codif As DataColumn
        Private dcE1CauseStu As DataColumn
        Private dcCodComAt As DataColumn
        Private dcComAt As DataColumn
        Private dcProAt As DataColumn
        Private dcIndAt As DataColumn
        Private dcCapAt As DataColumn
        Private dcQ80c1 As DataColumn
        Private dcQ80c2 As DataColumn
        Private dcAmmRit As DataColumn
        Private dcReddRic As DataColumn
        Private dcE2 As DataColumn
        Private dcE3 As DataColumn
        Private dcE4 As DataColumn
        Private dcE5Altro As DataColumn
        Private dcE5DiCuiPar As DataColumn
        Private dcE5 As DataColumn
        Private dcE6 As DataColumn
        Private dcE7QuoteAmm As DataColumn
        Private dcE7Magg As DataColumn
        Private dcE7Magg_29 As DataColumn
        Private dcE7c1 As DataColumn
        Private dcE7 As DataColumn
        Private dcE8Canoni As DataColumn
        Private dcE8Magg As DataColumn
        Private dcE8Magg_29 As DataColumn
        Private dcE8c1 As DataColumn
        Private dcE8 As DataColumn
        Private dcE9 As DataColumn
        Private dcE10Altre As DataColumn
        Private dcE10SpeDed As DataColumn
        Private dcE10Amm As DataColumn
        Private dcE10SpeDedFlag As DataColumn
        Private dcE10 As DataColumn
        Private dcE11CoCoCo As DataColumn
        Private dcE11 As DataColumn
        Private dcE12DiCui As DataColumn
        Private dcE12 As DataColumn
        Private dcE13 As DataColumn
        Private dcE14 As DataColumn
        Private dcE15Altre As DataColumn
        Private dcE15AltreCalc As DataColumn
        Private dcE15c1 As DataColumn
        Private dcE15c2 As DataColumn
        Private dcE15c3 As DataColumn
        Private dcE16Alb As DataColumn
        Private dcE16 As DataColumn
        Private dcE16Altre As DataColumn
        Private dcE16_Ded As DataColumn
        Private dcE17NumIns_RO_II As DataColumn
        Private dcE17 As DataColumn
        Private dcE17AlbMan As DataColumn
        Private dcE17ServMan As DataColumn
        Private dcE17Alb As DataColumn
        Private dcE17Altre As DataColumn
        Private dcE17Serv As DataColumn
        Private dcE17_Ded As DataColumn
        Private dcE18 As DataColumn
        Private dcE19CostiCarb As DataColumn
        Private dcE19Altre As DataColumn
        Private dcE19Flag As DataColumn
        Private dcE19c1 As DataColumn
        Private dcE19Flagc2 As DataColumn
        Private dcE19c2 As DataColumn
        Private dcE19c3 As DataColumn
        Private dcE19c4 As DataColumn
        Private dcE20 As DataColumn
        Private dcE21 As DataColumn
        Private dcE21_Ires As DataColumn
        Private dcMaggVal As DataColumn
        Private dcRipE21 As DataColumn
        Private dcCalcMaggVal As DataColumn
        Private dcAnnota1 As DataColumn
        Private dcAnnota2 As DataColumn
        Private dcAnnota3 As DataColumn
        Private dcAnnota4 As DataColumn
        Private dcAnnota5 As DataColumn
        Private dcAnnota6 As DataColumn
        Private dcC_GGPeriodo_18 As DataColumn
        Private dcC_GGAnnoSol_18 As DataColumn
        Private dcC_GGPeriodo_19 As DataColumn
        Private dcC_GGAnnoSol_19 As DataColumn
        Private dcC_GGPeriodo_20 As DataColumn
        Private dcC_GGAnnoSol_20 As DataColumn
        Private dcC_GGPeriodo_21 As DataColumn
        Private dcC_GGAnnoSol_21 As DataColumn
        Private dcC_GGPeriodo_22 As DataColumn
        Private dcC_GGAnnoSol_22 As DataColumn
        Private dcC_GGPeriodo_23 As DataColumn
        Private dcC_GGAnnoSol_23 As DataColumn
        Private dcC_Cos5_18 As DataColumn
        Private dcC_Spe5_18 As DataColumn
        Private dcC_Ded5_18 As DataColumn
        Private dcC_Res5_18 As DataColumn
        Private dcC_Cos5_19 As DataColumn
        Private dcC_Spe5_19 As DataColumn
        Private dcC_Ded5_19 As DataColumn
        Private dcC_Res5_19 As DataColumn
        Private dcC_Cos5_20 As DataColumn
        Private dcC_Spe5_20 As DataColumn
        Private dcC_Ded5_20 As DataColumn
        Private dcC_Res5_20 As DataColumn
        Private dcC_Cos5_21 As DataColumn
        Private dcC_Spe5_21 As DataColumn
        Private dcC_Ded5_21 As DataColumn
        Private dcC_Res5_21 As DataColumn
        Private dcC_Cos5_22 As DataColumn
        Private dcC_Spe5_22 As DataColumn
        Private dcC_Ded5_22 As DataColumn
        Private dcC_Res5_22 As DataColumn
        Private dcC_Cos5_23 As DataColumn
        Private dcC_Spe5_23 As DataColumn
        Private dcC_Ded5_23 As DataColumn
        Private dcC_Res5_23 As DataColumn
        Private dcCalc_C_19 As DataColumn
        Private dcCalc_C_20 As DataColumn
        Private dcCalc_C_21 As DataColumn
        Private dcCalc_C_22 As DataColumn
        Private dcCalc_C_23 As DataColumn
        Private dcCalc_C_24 As DataColumn
        Private dcC_19_23 As DataColumn
        Private dcC_20_23 As DataColumn
        Private dcC_20_24 As DataColumn
        Private dcC_21_23 As DataColumn
        Private dcC_21_24 As DataColumn
        Private dcC_21_25 As DataColumn
        Private dcC_22_23 As DataColumn
        Private dcC_22_24 As DataColumn
        Private dcC_22_25 As DataColumn
        Private dcC_22_26 As DataColumn
        Private dcC_23_23 As DataColumn
        Private dcC_23_24 As DataColumn
        Private dcC_23_25 As DataColumn
        Private dcC_23_26 As DataColumn
        Private dcC_23_27 As DataColumn
        Private dcC_24_24 As DataColumn
        Private dcC_24_25 As DataColumn
        Private dcC_24_26 As DataColumn
        Private dcC_24_27 As DataColumn
        Private dcC_24_28 As DataColumn
        Private dcC_Tot_23 As DataColumn
        Private dcC_Tot_24 As DataColumn
        Private dcC_Tot_25 As DataColumn
        Private dcC_Tot_26 As DataColumn
        Private dcC_Tot_27 As DataColumn
        Private dcC_Tot_28 As DataColumn
        Private dcC_Annota1 As DataColumn
        Private dcC_Annota2 As DataColumn
        Private dcH_ValBeniStr As DataColumn
        Private dcEsenteIva As DataColumn
        Private dcVolAff As DataColumn
        Private dcAltreOp As DataColumn
        Private dcG17_StudiB As DataColumn
        Private dcIva As DataColumn
        Private dcSplitPayment As DataColumn
        Private dcIvaDiCuiAnniPrec As DataColumn
        Private dcIvaDiCuiAnnoCorr As DataColumn
        Private dcG19_StudiC As DataColumn
        Private dcAltraIva As DataColumn
        Private dcE18A As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Both constructors set the same database name, year, schema, update order and program
        ''' namespace. A change to one must be made to the other. The year matches the suffix of
        ''' the database name.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_015")
            InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Only the table name is taken from the argument. No columns are copied here. They
        ''' arrive when the data set constructor merges the schema into this table.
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
        ''' Each field is looked up by bridator column name. A name that does not exist in the table
        ''' leaves bridator field as Nothing instead of raising an error, so a mistyped name shows up
        ''' only when that column is first used. The names must match the schema exactly.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcForzaQuadro = MyBase.Columns("ForzaQuadro")
            Me.dcQuadroChiuso = MyBase.Columns("QuadroChiuso")
            Me.dcConOrd = MyBase.Columns("ConOrd")
            Me.dcCalc_E = MyBase.Columns("Calc_E")
            Me.dcE1DesAt = MyBase.Columns("E1DesAt")
            Me.dcE1Codif = MyBase.Columns("E1Codif")
            Me.dcE1CauseStu = MyBase.Columns("E1CauseStu")
            Me.dcCodComAt = MyBase.Columns("CodComAt")
            Me.dcComAt = MyBase.Columns("ComAt")
            Me.dcProAt = MyBase.Columns("ProAt")
            Me.dcIndAt = MyBase.Columns("IndAt")
            Me.dcCapAt = MyBase.Columns("CapAt")
            Me.dcQ80c1 = MyBase.Columns("Q80c1")
            Me.dcQ80c2 = MyBase.Columns("Q80c2")
            Me.dcAmmRit = MyBase.Columns("AmmRit")
            Me.dcReddRic = MyBase.Columns("ReddRic")
            Me.dcE2 = MyBase.Columns("E2")
            Me.dcE3 = MyBase.Columns("E3")
            Me.dcE4 = MyBase.Columns("E4")
            Me.dcE5Altro = MyBase.Columns("E5Altro")
            Me.dcE5DiCuiPar = MyBase.Columns("E5DiCuiPar")
            Me.dcE5 = MyBase.Columns("E5")
            Me.dcE6 = MyBase.Columns("E6")
            Me.dcE7QuoteAmm = MyBase.Columns("E7QuoteAmm")
            Me.dcE7Magg = MyBase.Columns("E7Magg")
            Me.dcE7Magg_29 = MyBase.Columns("E7Magg_29")
            Me.dcE7c1 = MyBase.Columns("E7c1")
            Me.dcE7 = MyBase.Columns("E7")
            Me.dcE8Canoni = MyBase.Columns("E8Canoni")
            Me.dcE8Magg = MyBase.Columns("E8Magg")
            Me.dcE8Magg_29 = MyBase.Columns("E8Magg_29")
            Me.dcE8c1 = MyBase.Columns("E8c1")
            Me.dcE8 = MyBase.Columns("E8")
            Me.dcE9 = MyBase.Columns("E9")
            Me.dcE10Altre = MyBase.Columns("E10Altre")
            Me.dcE10SpeDed = MyBase.Columns("E10SpeDed")
            Me.dcE10Amm = MyBase.Columns("E10Amm")
            Me.dcE10SpeDedFlag = MyBase.Columns("E10SpeDedFlag")
            Me.dcE10 = MyBase.Columns("E10")
            Me.dcE11CoCoCo = MyBase.Columns("E11CoCoCo")
            Me.dcE11 = MyBase.Columns("E11")
            Me.dcE12DiCui = MyBase.Columns("E12DiCui")
            Me.dcE12 = MyBase.Columns("E12")
            Me.dcE13 = MyBase.Columns("E13")
            Me.dcE14 = MyBase.Columns("E14")
            Me.dcE15Altre = MyBase.Columns("E15Altre")
            Me.dcE15AltreCalc = MyBase.Columns("E15AltreCalc")
            Me.dcE15c1 = MyBase.Columns("E15c1")
            Me.dcE15c2 = MyBase.Columns("E15c2")
            Me.dcE15c3 = MyBase.Columns("E15c3")
            Me.dcE16Alb = MyBase.Columns("E16Alb")
            Me.dcE16 = MyBase.Columns("E16")
            Me.dcE16Altre = MyBase.Columns("E16Altre")
            Me.dcE16_Ded = MyBase.Columns("E16_Ded")
            Me.dcE17NumIns_RO_II = MyBase.Columns("E17NumIns_RO_II")
            Me.dcE17 = MyBase.Columns("E17")
            Me.dcE17AlbMan = MyBase.Columns("E17AlbMan")
            Me.dcE17ServMan = MyBase.Columns("E17ServMan")
            Me.dcE17Alb = MyBase.Columns("E17Alb")
            Me.dcE17Altre = MyBase.Columns("E17Altre")
            Me.dcE17Serv = MyBase.Columns("E17Serv")
            Me.dcE17_Ded = MyBase.Columns("E17_Ded")
            Me.dcE18 = MyBase.Columns("E18")
            Me.dcE19CostiCarb = MyBase.Columns("E19CostiCarb")
            Me.dcE19Altre = MyBase.Columns("E19Altre")
            Me.dcE19Flag = MyBase.Columns("E19Flag")
            Me.dcE19c1 = MyBase.Columns("E19c1")
            Me.dcE19Flagc2 = MyBase.Columns("E19Flagc2")
            Me.dcE19c2 = MyBase.Columns("E19c2")
            Me.dcE19c3 = MyBase.Columns("E19c3")
            Me.dcE19c4 = MyBase.Columns("E19c4")
            Me.dcE20 = MyBase.Columns("E20")
            Me.dcE21 = MyBase.Columns("E21")
            Me.dcE21_Ires = MyBase.Columns("E21_Ires")
            Me.dcMaggVal = MyBase.Columns("MaggVal")
            Me.dcRipE21 = MyBase.Columns("RipE21")
            Me.dcCalcMaggVal = MyBase.Columns("CalcMaggVal")
            Me.dcAnnota1 = MyBase.Columns("Annota1")
            Me.dcAnnota2 = MyBase.Columns("Annota2")
            Me.dcAnnota3 = MyBase.Columns("Annota3")
            Me.dcAnnota4 = MyBase.Columns("Annota4")
            Me.dcAnnota5 = MyBase.Columns("Annota5")
            Me.dcAnnota6 = MyBase.Columns("Annota6")
            Me.dcC_GGPeriodo_18 = MyBase.Columns("C_GGPeriodo_18")
            Me.dcC_GGAnnoSol_18 = MyBase.Columns("C_GGAnnoSol_18")
            Me.dcC_GGPeriodo_19 = MyBase.Columns("C_GGPeriodo_19")
            Me.dcC_GGAnnoSol_19 = MyBase.Columns("C_GGAnnoSol_19")
            Me.dcC_GGPeriodo_20 = MyBase.Columns("C_GGPeriodo_20")
            Me.dcC_GGAnnoSol_20 = MyBase.Columns("C_GGAnnoSol_20")
            Me.dcC_GGPeriodo_21 = MyBase.Columns("C_GGPeriodo_21")
            Me.dcC_GGAnnoSol_21 = MyBase.Columns("C_GGAnnoSol_21")
            Me.dcC_GGPeriodo_22 = MyBase.Columns("C_GGPeriodo_22")
            Me.dcC_GGAnnoSol_22 = MyBase.Columns("C_GGAnnoSol_22")
            Me.dcC_GGPeriodo_23 = MyBase.Columns("C_GGPeriodo_23")
            Me.dcC_GGAnnoSol_23 = MyBase.Columns("C_GGAnnoSol_23")
            Me.dcC_Cos5_18 = MyBase.Columns("C_Cos5_18")
            Me.dcC_Spe5_18 = MyBase.Columns("C_Spe5_18")
            Me.dcC_Ded5_18 = MyBase.Columns("C_Ded5_18")
            Me.dcC_Res5_18 = MyBase.Columns("C_Res5_18")
            Me.dcC_Cos5_19 = MyBase.Columns("C_Cos5_19")
            Me.dcC_Spe5_19 = MyBase.Columns("C_Spe5_19")
            Me.dcC_Ded5_19 = MyBase.Columns("C_Ded5_19")
            Me.dcC_Res5_19 = MyBase.Columns("C_Res5_19")
            Me.dcC_Cos5_20 = MyBase.Columns("C_Cos5_20")
            Me.dcC_Spe5_20 = MyBase.Columns("C_Spe5_20")
            Me.dcC_Ded5_20 = MyBase.Columns("C_Ded5_20")
            Me.dcC_Res5_20 = MyBase.Columns("C_Res5_20")
            Me.dcC_Cos5_21 = MyBase.Columns("C_Cos5_21")
            Me.dcC_Spe5_21 = MyBase.Columns("C_Spe5_21")
            Me.dcC_Ded5_21 = MyBase.Columns("C_Ded5_21")
            Me.dcC_Res5_21 = MyBase.Columns("C_Res5_21")
            Me.dcC_Cos5_22 = MyBase.Columns("C_Cos5_22")
            Me.dcC_Spe5_22 = MyBase.Columns("C_Spe5_22")
            Me.dcC_Ded5_22 = MyBase.Columns("C_Ded5_22")
            Me.dcC_Res5_22 = MyBase.Columns("C_Res5_22")
            Me.dcC_Cos5_23 = MyBase.Columns("C_Cos5_23")
            Me.dcC_Spe5_23 = MyBase.Columns("C_Spe5_23")
            Me.dcC_Ded5_23 = MyBase.Columns("C_Ded5_23")
            Me.dcC_Res5_23 = MyBase.Columns("C_Res5_23")
            Me.dcCalc_C_19 = MyBase.Columns("Calc_C_19")
            Me.dcCalc_C_20 = MyBase.Columns("Calc_C_20")
            Me.dcCalc_C_21 = MyBase.Columns("Calc_C_21")
            Me.dcCalc_C_22 = MyBase.Columns("Calc_C_22")
            Me.dcCalc_C_23 = MyBase.Columns("Calc_C_23")
            Me.dcCalc_C_24 = MyBase.Columns("Calc_C_24")
            Me.dcC_19_23 = MyBase.Columns("C_19_23")
            Me.dcC_20_23 = MyBase.Columns("C_20_23")
            Me.dcC_20_24 = MyBase.Columns("C_20_24")
            Me.dcC_21_23 = MyBase.Columns("C_21_23")
            Me.dcC_21_24 = MyBase.Columns("C_21_24")
            Me.dcC_21_25 = MyBase.Columns("C_21_25")
            Me.dcC_22_23 = MyBase.Columns("C_22_23")
            Me.dcC_22_24 = MyBase.Columns("C_22_24")
            Me.dcC_22_25 = MyBase.Columns("C_22_25")
            Me.dcC_22_26 = MyBase.Columns("C_22_26")
            Me.dcC_23_23 = MyBase.Columns("C_23_23")
            Me.dcC_23_24 = MyBase.Columns("C_23_24")
            Me.dcC_23_25 = MyBase.Columns("C_23_25")
            Me.dcC_23_26 = MyBase.Columns("C_23_26")
            Me.dcC_23_27 = MyBase.Columns("C_23_27")
            Me.dcC_24_24 = MyBase.Columns("C_24_24")
            Me.dcC_24_25 = MyBase.Columns("C_24_25")
            Me.dcC_24_26 = MyBase.Columns("C_24_26")
            Me.dcC_24_27 = MyBase.Columns("C_24_27")
            Me.dcC_24_28 = MyBase.Columns("C_24_28")
            Me.dcC_Tot_23 = MyBase.Columns("C_Tot_23")
            Me.dcC_Tot_24 = MyBase.Columns("C_Tot_24")
            Me.dcC_Tot_25 = MyBase.Columns("C_Tot_25")
            Me.dcC_Tot_26 = MyBase.Columns("C_Tot_26")
            Me.dcC_Tot_27 = MyBase.Columns("C_Tot_27")
            Me.dcC_Tot_28 = MyBase.Columns("C_Tot_28")
            Me.dcC_Annota1 = MyBase.Columns("C_Annota1")
            Me.dcC_Annota2 = MyBase.Columns("C_Annota2")
            Me.dcH_ValBeniStr = MyBase.Columns("H_ValBeniStr")
            Me.dcEsenteIva = MyBase.Columns("EsenteIva")
            Me.dcVolAff = MyBase.Columns("VolAff")
            Me.dcAltreOp = MyBase.Columns("AltreOp")
            Me.dcG17_StudiB = MyBase.Columns("G17_StudiB")
            Me.dcIva = MyBase.Columns("Iva")
            Me.dcSplitPayment = MyBase.Columns("SplitPayment")
            Me.dcIvaDiCuiAnniPrec = MyBase.Columns("IvaDiCuiAnniPrec")
            Me.dcIvaDiCuiAnnoCorr = MyBase.Columns("IvaDiCuiAnnoCorr")
            Me.dcG19_StudiC = MyBase.Columns("G19_StudiC")
            Me.dcAltraIva = MyBase.Columns("AltraIva")
            Me.dcE18A = MyBase.Columns("E18A")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

    End Class

End Class
