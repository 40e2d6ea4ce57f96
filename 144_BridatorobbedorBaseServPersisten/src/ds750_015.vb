' Defines a typed ADO.NET data set that holds one table, named 750_015, together with that table's
' column accessors and a typed row class. The data set can build the table in code, or, when it is
' deserialized, rebuild it from an XML schema string before the serialized rows are loaded. The
' table keeps one private field for each column. InitClass fills those fields as it creates the
' columns, and InitVars fills them by name when the columns came from somewhere else. The set's
' InitVars, both Clone overrides and the deserialization path all depend on that re-binding. Each
' row property reaches its cell through the owning table's column accessors and the DataRowBase
' helpers GetField... and SetField, and a few Short flag setters refuse values outside a fixed
' list by showing a message box instead of storing them.
Imports Bridator.Framework.Base.Serv_DefBase
Imports System

<Serializable(), _
System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_015
    Inherits DataSetBase
    ''' <summary>
    ''' Cached reference to the set's only typed table. InitClass sets it to the table it creates,
    ''' and InitVars resets it by looking the table up by name, so after deserialization or cloning
    ''' it can be Nothing or can point at a different instance than before. Read it through the
    ''' _750_015 property rather than holding a separate copy of the table.
    ''' </summary>
    Private dt750_015 As _750_015DataTable

    ''' <summary>
    ''' Build path for a new, empty data set. InitClass creates the table with all its columns and
    ''' the primary-key constraint, so the typed property and the cached field are usable at once
    ''' and InitVars is not needed here.
    ''' </summary>
    Public Sub New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Called by the runtime formatter when a serialized instance is rebuilt, since DataSet
    ''' implements ISerializable. The schema is restored first and the data last, because
    ''' GetSerializationData needs the typed table and its columns to exist before it can place rows
    ''' into them.
    ''' </summary>
    Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, _
                    ByVal context As Runtime.Serialization.StreamingContext)

        ' SerializationInfo.GetValue throws SerializationException when there is no entry named
        ' XmlSchema. The Nothing check below therefore only covers an entry that is present but
        ' holds a null string.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)

        '-- verifica se lo schema è stato determinato --
        If Not strSchema Is Nothing Then
            ' This is a temporary untyped data set used only to parse the schema. Bridator name,
            ' constraint setting and columns are then copied onto this instance.
            Dim ds As New DataSet

            ' Only the schema is read. The untyped set ends up with tables and columns but no
            ' rows, so the Merge below copies structure and not data.
            ds.ReadXmlSchema(New Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

            ' The typed table is created from the parsed table's name only; its columns are not
            ' built here and arrive through the Merge below. If the schema has no table named
            ' 750_015, no typed table is added, and the cached field is Nothing after InitVars.
            If Not ds.Tables("750_015") Is Nothing Then Me.Tables.Add(New _750_015DataTable(ds.Tables("750_015")))

            Me.DataSetName = ds.DataSetName
            ' The set name and the constraint setting come from the parsed schema, not from the
            ' literals InitClass uses. A set restored this way keeps whatever EnforceConstraints
            ' value its schema carried.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With preserveChanges False and MissingSchemaAction.Add, columns that the parsed
            ' table has and the typed table lacks are added to the typed table. Any other table
            ' the schema defines is added to this set as a plain DataTable, because only 750_015
            ' gets a typed instance above.
            Me.Merge(ds, False, Data.MissingSchemaAction.Add)
            ' InitVars has to run after the Merge. Before it, the typed table has no columns, and
            ' every lookup by name would give Nothing.
            InitVars()
        Else
            ' A null schema entry falls back to the same build as the parameterless constructor,
            ' so the table gets its columns and its key from code.
            InitClass()
        End If
        ' Reads the serialized rows into the tables just set up. Because it runs last, the rows
        ' for 750_015 are created by the typed table, through its NewRowFromBuilder, and so are
        ' _750_015Row objects.
        GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Re-caches the table reference by name, then the table's own column references. It is Friend
    ''' because Clone and the deserialization path call it after the tables have been replaced or
    ''' filled in by other means.
    ''' </summary>
    Friend Sub InitVars()
        ' CType gives Nothing when no table has this name. If a table of that name exists but is a
        ' plain DataTable, the conversion throws InvalidCastException instead.
        Me.dt750_015 = CType(Me.Tables("750_015"), _750_015DataTable)
        ' The guard keeps a set without this table usable: the typed property then returns
        ' Nothing, and this call does not fail on a null reference.
        If Not Me.dt750_015 Is Nothing Then Me.dt750_015.InitVars()
    End Sub

    ''' <summary>
    ''' Runs only on the construction path, never after a merge. It sets the literal set name and
    ''' turns constraint checking on, so the table's primary key is enforced whenever a row is added
    ''' or a key value is changed.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_015"
        Me.EnforceConstraints = True

        ' The table's parameterless constructor builds every column and the key constraint before
        ' the table joins the set, so the set never holds a table without its columns on this
        ' path.
        Me.dt750_015 = New _750_015DataTable
        Me.Tables.Add(Me.dt750_015)
    End Sub

    ''' <summary>
    ''' Returning False from a ShouldSerialize method tells design-time serialization not to persist
    ''' that property. Here the Tables collection is skipped because the constructors rebuild it,
    ''' from code or from the schema entry.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same handling for Relations. InitClass adds no relations, so there is nothing for
    ''' design-time serialization to keep.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type is exactly objtype; the test is type identity,
    ''' not inheritance. GetTabellaByType(GetType(_750_015DataTable)) finds the typed table, while
    ''' GetType(DataTableBase) matches nothing and returns Nothing, as does passing Nothing.
    ''' </summary>
    Public Overloads Function GetTabellaByType(objtype As Type) As DataTableBase
        Dim objtable As Data.DataTable


        For Each objtable In Tables
            If objtable.GetType Is objtype Then
                ' The loop variable is a plain DataTable and the function returns DataTableBase,
                ' so this return performs an implicit narrowing conversion. A matched table that
                ' does not derive from DataTableBase would throw InvalidCastException at this
                ' point.
                Return objtable
            End If
        Next
        Return Nothing

    End Function
    ''' <summary>
    ''' Returns the cached field rather than looking the table up again. This is why InitVars must
    ''' run whenever the table instance changes; otherwise this property keeps returning the earlier
    ''' table.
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
        ' DataSet.Clone creates the copy as an instance of the runtime type, which is what lets
        ' this cast to ds750_015 succeed. The copy carries the schema but no rows.
        Dim cln As ds750_015 = CType(MyBase.Clone, ds750_015)

        cln.InitVars()
        Return cln
    End Function
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_015DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' One cached DataColumn per column, in the same order that InitClass adds them. The row
        ''' properties reach their cells through the matching ...Column accessors on every get and
        ''' set. A field that InitVars left Nothing therefore makes that row property throw on first
        ''' use, while every other property still works.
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
        ''' <summary>
        ''' Twelve Short columns: one C_GGPeriodo and one C_GGAnnoSol for each suffix from 18 to 23.
        ''' </summary>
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
        ''' <summary>
        ''' Twenty-four Decimal columns in six groups of four, Cos5, Spe5, Ded5 and Res5, one group
        ''' for each suffix from 18 to 23. The row class reads them with GetFieldDec rather than
        ''' GetFieldlong.
        ''' </summary>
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
        ''' <summary>
        ''' Six Short flag columns, Calc_C_19 to Calc_C_24. Their row setters accept only 0 and 1.
        ''' </summary>
        Private dcCalc_C_19 As DataColumn
        Private dcCalc_C_20 As DataColumn
        Private dcCalc_C_21 As DataColumn
        Private dcCalc_C_22 As DataColumn
        Private dcCalc_C_23 As DataColumn
        Private dcCalc_C_24 As DataColumn
        ''' <summary>
        ''' Decimal columns named by two suffixes. For a first suffix n, the second suffix runs from
        ''' the larger of 23 and n up to n plus 4. That gives one column for 19, two for 20, three
        ''' for 21, four for 22, five each for 23 and 24, twenty in all. Six C_Tot columns follow.
        ''' </summary>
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
        ''' <summary>
        ''' Three system columns. Sys_NumArc is the third key column, Sys_Identity is an
        ''' auto-increment integer and Sys_NumDic is a required integer.
        ''' </summary>
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Passes the fixed name 750_015 to the base; this is the name the set's InitVars looks up.
        ''' InitClass then builds every column and the key.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_015")
            InitClass()
            ' The base-class properties here get literal values. The table-copy constructor below
            ' sets the same five values, so both creation paths end with identical settings, and a
            ' change to one has to be made in both.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Takes only the name of the given table: no columns, rows or constraints are copied, and
        ''' InitClass is not called. The set's deserialization constructor relies on its Merge to
        ''' add the columns afterwards and on InitVars to cache them.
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
            ' Lookups are by name and do not depend on column order, so a schema that lists the
            ' columns in a different order still fills each field with the right column.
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
            ' After a clone or a merge these must resolve as well, because the row properties for
            ' the key and identity columns read through these fields like every other column.
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

    End Class

End Class

Partial Public Class ds750_015
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


#Region " TypedTableBase "

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class _750_015DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Private Sub InitClass()
            ' Every column has no expression, so bridator value is stored, never computed.
            ' MappingType.Element writes it as a child element when the table is serialised to
            ' XML. MaxLength is checked on assignment: a string longer than the limit raises
            ' ArgumentException and is not cut short.
            dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, MappingType.Element)
            ' One-character limit: "A" is accepted and "AB" is refused when assigned. AllowDBNull
            ' keeps its default, so the column may also be left as DBNull.
            dcFLAG.MaxLength = 1
            Columns.Add(dcFLAG)

            dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, MappingType.Element)
            ' DatVar and OraVar are plain strings of at most six and four characters. The table
            ' checks their length and nothing else about their content.
            dcDatVar.MaxLength = 6
            Columns.Add(dcDatVar)

            dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, MappingType.Element)
            dcOraVar.MaxLength = 4
            Columns.Add(dcOraVar)

            dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Columns.Add(dcFlagEdit)

            dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' This adds only a name-value entry to ExtendedProperties, which is also written out
            ' with the XML schema. It creates no key and no uniqueness check by itself; the
            ' primary key is the constraint added at the end of this method.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadre)

            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            ' Of the three key columns, this one and ChiavePadre carry the PK marker. The key's
            ' real membership is fixed by the constraint at the end.
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)

            dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(String), Nothing, MappingType.Element)
            dcForzaQuadro.MaxLength = 1
            Columns.Add(dcForzaQuadro)

            dcQuadroChiuso = New DataColumn("QuadroChiuso", GetType(String), Nothing, MappingType.Element)
            dcQuadroChiuso.MaxLength = 1
            Columns.Add(dcQuadroChiuso)

            dcConOrd = New DataColumn("ConOrd", GetType(String), Nothing, MappingType.Element)
            dcConOrd.MaxLength = 1
            Columns.Add(dcConOrd)

            ' Calc_E is a Short, so MaxLength does not apply. The allowed values 0 and 1 are
            ' checked only in the row setter; a write through the row's indexer goes straight to
            ' the column and is not checked.
            dcCalc_E = New DataColumn("Calc_E", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalc_E)

            dcE1DesAt = New DataColumn("E1DesAt", GetType(String), Nothing, MappingType.Element)
            dcE1DesAt.MaxLength = 46
            Columns.Add(dcE1DesAt)

            dcE1Codif = New DataColumn("E1Codif", GetType(String), Nothing, MappingType.Element)
            dcE1Codif.MaxLength = 6
            Columns.Add(dcE1Codif)

            ' E1CauseStu is a Short. Its admitted codes exist only in the row setter, not in the
            ' column definition.
            dcE1CauseStu = New DataColumn("E1CauseStu", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcE1CauseStu)

            dcCodComAt = New DataColumn("CodComAt", GetType(String), Nothing, MappingType.Element)
            dcCodComAt.MaxLength = 4
            Columns.Add(dcCodComAt)

            dcComAt = New DataColumn("ComAt", GetType(String), Nothing, MappingType.Element)
            dcComAt.MaxLength = 28
            Columns.Add(dcComAt)

            dcProAt = New DataColumn("ProAt", GetType(String), Nothing, MappingType.Element)
            dcProAt.MaxLength = 2
            Columns.Add(dcProAt)

            dcIndAt = New DataColumn("IndAt", GetType(String), Nothing, MappingType.Element)
            dcIndAt.MaxLength = 30
            Columns.Add(dcIndAt)

            dcCapAt = New DataColumn("CapAt", GetType(String), Nothing, MappingType.Element)
            dcCapAt.MaxLength = 5
            Columns.Add(dcCapAt)

            ' The amount columns from here on are Int64, bounded only by the type's range. The row
            ' class reads them through GetFieldlong.
            dcQ80c1 = New DataColumn("Q80c1", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcQ80c1)

            dcQ80c2 = New DataColumn("Q80c2", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcQ80c2)

            dcAmmRit = New DataColumn("AmmRit", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcAmmRit)

            dcReddRic = New DataColumn("ReddRic", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcReddRic)

            dcE2 = New DataColumn("E2", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE2)

            dcE3 = New DataColumn("E3", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE3)

            dcE4 = New DataColumn("E4", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE4)

            dcE5Altro = New DataColumn("E5Altro", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE5Altro)

            dcE5DiCuiPar = New DataColumn("E5DiCuiPar", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE5DiCuiPar)

            dcE5 = New DataColumn("E5", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE5)

            dcE6 = New DataColumn("E6", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE6)

            dcE7QuoteAmm = New DataColumn("E7QuoteAmm", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE7QuoteAmm)

            dcE7Magg = New DataColumn("E7Magg", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE7Magg)

            dcE7Magg_29 = New DataColumn("E7Magg_29", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE7Magg_29)

            dcE7c1 = New DataColumn("E7c1", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE7c1)

            dcE7 = New DataColumn("E7", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE7)

            dcE8Canoni = New DataColumn("E8Canoni", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE8Canoni)

            dcE8Magg = New DataColumn("E8Magg", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE8Magg)

            dcE8Magg_29 = New DataColumn("E8Magg_29", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE8Magg_29)

            dcE8c1 = New DataColumn("E8c1", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE8c1)

            dcE8 = New DataColumn("E8", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE8)

            dcE9 = New DataColumn("E9", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE9)

            dcE10Altre = New DataColumn("E10Altre", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE10Altre)

            dcE10SpeDed = New DataColumn("E10SpeDed", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE10SpeDed)

            dcE10Amm = New DataColumn("E10Amm", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE10Amm)

            ' Short, not Int64. A value such as 40000 cannot be stored in this column, although it
            ' fits every Int64 amount column around it.
            dcE10SpeDedFlag = New DataColumn("E10SpeDedFlag", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcE10SpeDedFlag)

            dcE10 = New DataColumn("E10", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE10)

            dcE11CoCoCo = New DataColumn("E11CoCoCo", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE11CoCoCo)

            dcE11 = New DataColumn("E11", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE11)

            dcE12DiCui = New DataColumn("E12DiCui", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE12DiCui)

            dcE12 = New DataColumn("E12", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE12)

            dcE13 = New DataColumn("E13", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE13)

            dcE14 = New DataColumn("E14", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE14)

            dcE15Altre = New DataColumn("E15Altre", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE15Altre)

            dcE15AltreCalc = New DataColumn("E15AltreCalc", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE15AltreCalc)

            dcE15c1 = New DataColumn("E15c1", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE15c1)

            dcE15c2 = New DataColumn("E15c2", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE15c2)

            dcE15c3 = New DataColumn("E15c3", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE15c3)

            dcE16Alb = New DataColumn("E16Alb", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE16Alb)

            dcE16 = New DataColumn("E16", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE16)

            dcE16Altre = New DataColumn("E16Altre", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE16Altre)

            dcE16_Ded = New DataColumn("E16_Ded", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE16_Ded)

            dcE17NumIns_RO_II = New DataColumn("E17NumIns_RO_II", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17NumIns_RO_II)

            dcE17 = New DataColumn("E17", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17)

            dcE17AlbMan = New DataColumn("E17AlbMan", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17AlbMan)

            dcE17ServMan = New DataColumn("E17ServMan", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17ServMan)

            dcE17Alb = New DataColumn("E17Alb", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17Alb)

            dcE17Altre = New DataColumn("E17Altre", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17Altre)

            dcE17Serv = New DataColumn("E17Serv", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17Serv)

            dcE17_Ded = New DataColumn("E17_Ded", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE17_Ded)

            dcE18 = New DataColumn("E18", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE18)

            dcE19CostiCarb = New DataColumn("E19CostiCarb", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE19CostiCarb)

            dcE19Altre = New DataColumn("E19Altre", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE19Altre)

            ' E19Flag and E19Flagc2 are also Short. Their row properties use GetFieldShort and
            ' SetField without any value list, unlike Calc_E and the Calc_C flags.
            dcE19Flag = New DataColumn("E19Flag", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcE19Flag)

            dcE19c1 = New DataColumn("E19c1", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE19c1)

            dcE19Flagc2 = New DataColumn("E19Flagc2", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcE19Flagc2)

            dcE19c2 = New DataColumn("E19c2", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE19c2)

            dcE19c3 = New DataColumn("E19c3", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE19c3)

            dcE19c4 = New DataColumn("E19c4", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE19c4)

            dcE20 = New DataColumn("E20", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE20)

            dcE21 = New DataColumn("E21", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE21)

            dcE21_Ires = New DataColumn("E21_Ires", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE21_Ires)

            dcMaggVal = New DataColumn("MaggVal", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcMaggVal)

            dcRipE21 = New DataColumn("RipE21", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcRipE21)

            ' CalcMaggVal is a Short. Its row setter, unlike Calc_E's, passes any value straight
            ' on to SetField.
            dcCalcMaggVal = New DataColumn("CalcMaggVal", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalcMaggVal)

            ' Each note holds at most 60 characters. The column enforces this on every assignment,
            ' whichever property or indexer writes it.
            dcAnnota1 = New DataColumn("Annota1", GetType(String), Nothing, MappingType.Element)
            dcAnnota1.MaxLength = 60
            Columns.Add(dcAnnota1)

            dcAnnota2 = New DataColumn("Annota2", GetType(String), Nothing, MappingType.Element)
            dcAnnota2.MaxLength = 60
            Columns.Add(dcAnnota2)

            dcAnnota3 = New DataColumn("Annota3", GetType(String), Nothing, MappingType.Element)
            dcAnnota3.MaxLength = 60
            Columns.Add(dcAnnota3)

            dcAnnota4 = New DataColumn("Annota4", GetType(String), Nothing, MappingType.Element)
            dcAnnota4.MaxLength = 60
            Columns.Add(dcAnnota4)

            dcAnnota5 = New DataColumn("Annota5", GetType(String), Nothing, MappingType.Element)
            dcAnnota5.MaxLength = 60
            Columns.Add(dcAnnota5)

            dcAnnota6 = New DataColumn("Annota6", GetType(String), Nothing, MappingType.Element)
            dcAnnota6.MaxLength = 60
            Columns.Add(dcAnnota6)

            ' Short columns, so each holds at most 32767. No narrower range is set on them here.
            dcC_GGPeriodo_18 = New DataColumn("C_GGPeriodo_18", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGPeriodo_18)

            dcC_GGAnnoSol_18 = New DataColumn("C_GGAnnoSol_18", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGAnnoSol_18)

            dcC_GGPeriodo_19 = New DataColumn("C_GGPeriodo_19", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGPeriodo_19)

            dcC_GGAnnoSol_19 = New DataColumn("C_GGAnnoSol_19", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGAnnoSol_19)

            dcC_GGPeriodo_20 = New DataColumn("C_GGPeriodo_20", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGPeriodo_20)

            dcC_GGAnnoSol_20 = New DataColumn("C_GGAnnoSol_20", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGAnnoSol_20)

            dcC_GGPeriodo_21 = New DataColumn("C_GGPeriodo_21", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGPeriodo_21)

            dcC_GGAnnoSol_21 = New DataColumn("C_GGAnnoSol_21", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGAnnoSol_21)

            dcC_GGPeriodo_22 = New DataColumn("C_GGPeriodo_22", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGPeriodo_22)

            dcC_GGAnnoSol_22 = New DataColumn("C_GGAnnoSol_22", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGAnnoSol_22)

            dcC_GGPeriodo_23 = New DataColumn("C_GGPeriodo_23", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGPeriodo_23)

            dcC_GGAnnoSol_23 = New DataColumn("C_GGAnnoSol_23", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcC_GGAnnoSol_23)

            ' Decimal columns keep fractional digits, so 12.5 is stored as 12.5. The row class
            ' reads them through GetFieldDec.
            dcC_Cos5_18 = New DataColumn("C_Cos5_18", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Cos5_18)

            dcC_Spe5_18 = New DataColumn("C_Spe5_18", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Spe5_18)

            dcC_Ded5_18 = New DataColumn("C_Ded5_18", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Ded5_18)

            dcC_Res5_18 = New DataColumn("C_Res5_18", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Res5_18)

            dcC_Cos5_19 = New DataColumn("C_Cos5_19", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Cos5_19)

            dcC_Spe5_19 = New DataColumn("C_Spe5_19", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Spe5_19)

            dcC_Ded5_19 = New DataColumn("C_Ded5_19", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Ded5_19)

            dcC_Res5_19 = New DataColumn("C_Res5_19", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Res5_19)

            dcC_Cos5_20 = New DataColumn("C_Cos5_20", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Cos5_20)

            dcC_Spe5_20 = New DataColumn("C_Spe5_20", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Spe5_20)

            dcC_Ded5_20 = New DataColumn("C_Ded5_20", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Ded5_20)

            dcC_Res5_20 = New DataColumn("C_Res5_20", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Res5_20)

            dcC_Cos5_21 = New DataColumn("C_Cos5_21", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Cos5_21)

            dcC_Spe5_21 = New DataColumn("C_Spe5_21", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Spe5_21)

            dcC_Ded5_21 = New DataColumn("C_Ded5_21", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Ded5_21)

            dcC_Res5_21 = New DataColumn("C_Res5_21", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Res5_21)

            dcC_Cos5_22 = New DataColumn("C_Cos5_22", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Cos5_22)

            dcC_Spe5_22 = New DataColumn("C_Spe5_22", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Spe5_22)

            dcC_Ded5_22 = New DataColumn("C_Ded5_22", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Ded5_22)

            dcC_Res5_22 = New DataColumn("C_Res5_22", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Res5_22)

            dcC_Cos5_23 = New DataColumn("C_Cos5_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Cos5_23)

            dcC_Spe5_23 = New DataColumn("C_Spe5_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Spe5_23)

            dcC_Ded5_23 = New DataColumn("C_Ded5_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Ded5_23)

            dcC_Res5_23 = New DataColumn("C_Res5_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Res5_23)

            ' Short flag columns. The 0 or 1 rule lives only in the row setters, not in the
            ' column.
            dcCalc_C_19 = New DataColumn("Calc_C_19", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalc_C_19)

            dcCalc_C_20 = New DataColumn("Calc_C_20", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalc_C_20)

            dcCalc_C_21 = New DataColumn("Calc_C_21", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalc_C_21)

            dcCalc_C_22 = New DataColumn("Calc_C_22", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalc_C_22)

            dcCalc_C_23 = New DataColumn("Calc_C_23", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalc_C_23)

            dcCalc_C_24 = New DataColumn("Calc_C_24", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcCalc_C_24)

            ' Each two-suffix column is stored on its own. The table does not relate its value to
            ' the Cos5, Spe5, Ded5 or Res5 groups.
            dcC_19_23 = New DataColumn("C_19_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_19_23)

            dcC_20_23 = New DataColumn("C_20_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_20_23)

            dcC_20_24 = New DataColumn("C_20_24", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_20_24)

            dcC_21_23 = New DataColumn("C_21_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_21_23)

            dcC_21_24 = New DataColumn("C_21_24", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_21_24)

            dcC_21_25 = New DataColumn("C_21_25", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_21_25)

            dcC_22_23 = New DataColumn("C_22_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_22_23)

            dcC_22_24 = New DataColumn("C_22_24", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_22_24)

            dcC_22_25 = New DataColumn("C_22_25", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_22_25)

            dcC_22_26 = New DataColumn("C_22_26", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_22_26)

            dcC_23_23 = New DataColumn("C_23_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_23_23)

            dcC_23_24 = New DataColumn("C_23_24", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_23_24)

            dcC_23_25 = New DataColumn("C_23_25", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_23_25)

            dcC_23_26 = New DataColumn("C_23_26", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_23_26)

            dcC_23_27 = New DataColumn("C_23_27", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_23_27)

            dcC_24_24 = New DataColumn("C_24_24", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_24_24)

            dcC_24_25 = New DataColumn("C_24_25", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_24_25)

            dcC_24_26 = New DataColumn("C_24_26", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_24_26)

            dcC_24_27 = New DataColumn("C_24_27", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_24_27)

            dcC_24_28 = New DataColumn("C_24_28", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_24_28)

            ' The C_Tot columns are stored values too: setting C_20_23 and C_21_23 leaves C_Tot_23
            ' exactly as it was.
            dcC_Tot_23 = New DataColumn("C_Tot_23", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Tot_23)

            dcC_Tot_24 = New DataColumn("C_Tot_24", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Tot_24)

            dcC_Tot_25 = New DataColumn("C_Tot_25", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Tot_25)

            dcC_Tot_26 = New DataColumn("C_Tot_26", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Tot_26)

            dcC_Tot_27 = New DataColumn("C_Tot_27", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Tot_27)

            dcC_Tot_28 = New DataColumn("C_Tot_28", GetType(Decimal), Nothing, MappingType.Element)
            Columns.Add(dcC_Tot_28)

            ' Two further 60-character note columns, kept apart from Annota1 to Annota6.
            dcC_Annota1 = New DataColumn("C_Annota1", GetType(String), Nothing, MappingType.Element)
            dcC_Annota1.MaxLength = 60
            Columns.Add(dcC_Annota1)

            dcC_Annota2 = New DataColumn("C_Annota2", GetType(String), Nothing, MappingType.Element)
            dcC_Annota2.MaxLength = 60
            Columns.Add(dcC_Annota2)

            ' Starts a run of Int64 columns placed after the C group. They are read through the
            ' same GetFieldlong pattern as the E amounts.
            dcH_ValBeniStr = New DataColumn("H_ValBeniStr", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcH_ValBeniStr)

            ' EsenteIva is a one-character string, not a Short flag, so no 0 or 1 check applies to
            ' it in this class.
            dcEsenteIva = New DataColumn("EsenteIva", GetType(String), Nothing, MappingType.Element)
            dcEsenteIva.MaxLength = 1
            Columns.Add(dcEsenteIva)

            dcVolAff = New DataColumn("VolAff", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcVolAff)

            dcAltreOp = New DataColumn("AltreOp", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcAltreOp)

            dcG17_StudiB = New DataColumn("G17_StudiB", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcG17_StudiB)

            dcIva = New DataColumn("Iva", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcIva)

            dcSplitPayment = New DataColumn("SplitPayment", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcSplitPayment)

            dcIvaDiCuiAnniPrec = New DataColumn("IvaDiCuiAnniPrec", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcIvaDiCuiAnniPrec)

            dcIvaDiCuiAnnoCorr = New DataColumn("IvaDiCuiAnnoCorr", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcIvaDiCuiAnnoCorr)

            dcG19_StudiC = New DataColumn("G19_StudiC", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcG19_StudiC)

            dcAltraIva = New DataColumn("AltraIva", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcAltraIva)

            ' E18A is added near the end of the list, apart from E18. Code that walks the columns
            ' by position finds it after AltraIva, not beside E18.
            dcE18A = New DataColumn("E18A", GetType(Int64), Nothing, MappingType.Element)
            Columns.Add(dcE18A)

            ' This column is part of the primary key, so bridator three-character limit also caps every
            ' key value in this position.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Columns.Add(dcSys_NumArc)

            ' Auto-increment with seed 1 and step 1: in a new, empty table the first row created
            ' gets 1, the next gets 2, and so on. AllowDBNull False is met because the value is
            ' generated. It is not part of the key.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)

            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Integer), Nothing, MappingType.Element)
            ' Required, with no default and no generated value. A row added while Sys_NumDic is
            ' still DBNull raises NoNullAllowedException, so callers must set it before
            ' Add_750_015Row.
            dcSys_NumDic.AllowDBNull = False
            Columns.Add(dcSys_NumDic)

            ' The final True makes this the table's primary key: ChiavePadre, ChiaveCustom and
            ' Sys_NumArc together must be unique, and becoming key columns makes all three
            ' non-nullable. Comparison is case-insensitive by default, so keys ("AB", "1", "X")
            ' and ("ab", "1", "x") collide, and adding the second raises ConstraintException.
            ' FindByKey's Rows.Find depends on this key.
            Constraints.Add(New UniqueConstraint("Uqc750_015", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))

        End Sub

    End Class

#End Region


End Class

Partial Public Class ds750_015
    Inherits DataSetBase

#Region "Tabella 750_015"

#Region " class _750_015DataTable "
    Partial Public Class _750_015DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' Each ...Column property below returns its cached field unchanged. The row class calls
        ''' these on every field access, so after a clone or a merge they return whatever InitVars
        ''' last found, including Nothing for a name the table lacks.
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
        ''' <summary>
        ''' ChiavePadreColumn, ChiaveCustomColumn and Sys_NumArcColumn return the three key columns
        ''' in the order FindByKey expects its arguments.
        ''' </summary>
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
        Public ReadOnly Property ConOrdColumn() As DataColumn
            Get
                Return Me.dcConOrd
            End Get
        End Property
        Public ReadOnly Property Calc_EColumn() As DataColumn
            Get
                Return Me.dcCalc_E
            End Get
        End Property
        Public ReadOnly Property E1DesAtColumn() As DataColumn
            Get
                Return Me.dcE1DesAt
            End Get
        End Property
        Public ReadOnly Property E1CodifColumn() As DataColumn
            Get
                Return Me.dcE1Codif
            End Get
        End Property
        Public ReadOnly Property E1CauseStuColumn() As DataColumn
            Get
                Return Me.dcE1CauseStu
            End Get
        End Property
        Public ReadOnly Property CodComAtColumn() As DataColumn
            Get
                Return Me.dcCodComAt
            End Get
        End Property
        Public ReadOnly Property ComAtColumn() As DataColumn
            Get
                Return Me.dcComAt
            End Get
        End Property
        Public ReadOnly Property ProAtColumn() As DataColumn
            Get
                Return Me.dcProAt
            End Get
        End Property
        Public ReadOnly Property IndAtColumn() As DataColumn
            Get
                Return Me.dcIndAt
            End Get
        End Property
        Public ReadOnly Property CapAtColumn() As DataColumn
            Get
                Return Me.dcCapAt
            End Get
        End Property
        Public ReadOnly Property Q80c1Column() As DataColumn
            Get
                Return Me.dcQ80c1
            End Get
        End Property
        Public ReadOnly Property Q80c2Column() As DataColumn
            Get
                Return Me.dcQ80c2
            End Get
        End Property
        Public ReadOnly Property AmmRitColumn() As DataColumn
            Get
                Return Me.dcAmmRit
            End Get
        End Property
        Public ReadOnly Property ReddRicColumn() As DataColumn
            Get
                Return Me.dcReddRic
            End Get
        End Property
        Public ReadOnly Property E2Column() As DataColumn
            Get
                Return Me.dcE2
            End Get
        End Property
        Public ReadOnly Property E3Column() As DataColumn
            Get
                Return Me.dcE3
            End Get
        End Property
        Public ReadOnly Property E4Column() As DataColumn
            Get
                Return Me.dcE4
            End Get
        End Property
        Public ReadOnly Property E5AltroColumn() As DataColumn
            Get
                Return Me.dcE5Altro
            End Get
        End Property
        Public ReadOnly Property E5DiCuiParColumn() As DataColumn
            Get
                Return Me.dcE5DiCuiPar
            End Get
        End Property
        Public ReadOnly Property E5Column() As DataColumn
            Get
                Return Me.dcE5
            End Get
        End Property
        Public ReadOnly Property E6Column() As DataColumn
            Get
                Return Me.dcE6
            End Get
        End Property
        Public ReadOnly Property E7QuoteAmmColumn() As DataColumn
            Get
                Return Me.dcE7QuoteAmm
            End Get
        End Property
        Public ReadOnly Property E7MaggColumn() As DataColumn
            Get
                Return Me.dcE7Magg
            End Get
        End Property
        Public ReadOnly Property E7Magg_29Column() As DataColumn
            Get
                Return Me.dcE7Magg_29
            End Get
        End Property
        Public ReadOnly Property E7c1Column() As DataColumn
            Get
                Return Me.dcE7c1
            End Get
        End Property
        Public ReadOnly Property E7Column() As DataColumn
            Get
                Return Me.dcE7
            End Get
        End Property
        Public ReadOnly Property E8CanoniColumn() As DataColumn
            Get
                Return Me.dcE8Canoni
            End Get
        End Property
        Public ReadOnly Property E8MaggColumn() As DataColumn
            Get
                Return Me.dcE8Magg
            End Get
        End Property
        Public ReadOnly Property E8Magg_29Column() As DataColumn
            Get
                Return Me.dcE8Magg_29
            End Get
        End Property
        Public ReadOnly Property E8c1Column() As DataColumn
            Get
                Return Me.dcE8c1
            End Get
        End Property
        Public ReadOnly Property E8Column() As DataColumn
            Get
                Return Me.dcE8
            End Get
        End Property
        Public ReadOnly Property E9Column() As DataColumn
            Get
                Return Me.dcE9
            End Get
        End Property
        Public ReadOnly Property E10AltreColumn() As DataColumn
            Get
                Return Me.dcE10Altre
            End Get
        End Property
        Public ReadOnly Property E10SpeDedColumn() As DataColumn
            Get
                Return Me.dcE10SpeDed
            End Get
        End Property
        Public ReadOnly Property E10AmmColumn() As DataColumn
            Get
                Return Me.dcE10Amm
            End Get
        End Property
        Public ReadOnly Property E10SpeDedFlagColumn() As DataColumn
            Get
                Return Me.dcE10SpeDedFlag
            End Get
        End Property
        Public ReadOnly Property E10Column() As DataColumn
            Get
                Return Me.dcE10
            End Get
        End Property
        Public ReadOnly Property E11CoCoCoColumn() As DataColumn
            Get
                Return Me.dcE11CoCoCo
            End Get
        End Property
        Public ReadOnly Property E11Column() As DataColumn
            Get
                Return Me.dcE11
            End Get
        End Property
        Public ReadOnly Property E12DiCuiColumn() As DataColumn
            Get
                Return Me.dcE12DiCui
            End Get
        End Property
        Public ReadOnly Property E12Column() As DataColumn
            Get
                Return Me.dcE12
            End Get
        End Property
        Public ReadOnly Property E13Column() As DataColumn
            Get
                Return Me.dcE13
            End Get
        End Property
        Public ReadOnly Property E14Column() As DataColumn
            Get
                Return Me.dcE14
            End Get
        End Property
        Public ReadOnly Property E15AltreColumn() As DataColumn
            Get
                Return Me.dcE15Altre
            End Get
        End Property
        Public ReadOnly Property E15AltreCalcColumn() As DataColumn
            Get
                Return Me.dcE15AltreCalc
            End Get
        End Property
        Public ReadOnly Property E15c1Column() As DataColumn
            Get
                Return Me.dcE15c1
            End Get
        End Property
        Public ReadOnly Property E15c2Column() As DataColumn
            Get
                Return Me.dcE15c2
            End Get
        End Property
        Public ReadOnly Property E15c3Column() As DataColumn
            Get
                Return Me.dcE15c3
            End Get
        End Property
        Public ReadOnly Property E16AlbColumn() As DataColumn
            Get
                Return Me.dcE16Alb
            End Get
        End Property
        Public ReadOnly Property E16Column() As DataColumn
            Get
                Return Me.dcE16
            End Get
        End Property
        Public ReadOnly Property E16AltreColumn() As DataColumn
            Get
                Return Me.dcE16Altre
            End Get
        End Property
        Public ReadOnly Property E16_DedColumn() As DataColumn
            Get
                Return Me.dcE16_Ded
            End Get
        End Property
        Public ReadOnly Property E17NumIns_RO_IIColumn() As DataColumn
            Get
                Return Me.dcE17NumIns_RO_II
            End Get
        End Property
        Public ReadOnly Property E17Column() As DataColumn
            Get
                Return Me.dcE17
            End Get
        End Property
        Public ReadOnly Property E17AlbManColumn() As DataColumn
            Get
                Return Me.dcE17AlbMan
            End Get
        End Property
        Public ReadOnly Property E17ServManColumn() As DataColumn
            Get
                Return Me.dcE17ServMan
            End Get
        End Property
        Public ReadOnly Property E17AlbColumn() As DataColumn
            Get
                Return Me.dcE17Alb
            End Get
        End Property
        Public ReadOnly Property E17AltreColumn() As DataColumn
            Get
                Return Me.dcE17Altre
            End Get
        End Property
        Public ReadOnly Property E17ServColumn() As DataColumn
            Get
                Return Me.dcE17Serv
            End Get
        End Property
        Public ReadOnly Property E17_DedColumn() As DataColumn
            Get
                Return Me.dcE17_Ded
            End Get
        End Property
        Public ReadOnly Property E18Column() As DataColumn
            Get
                Return Me.dcE18
            End Get
        End Property
        Public ReadOnly Property E19CostiCarbColumn() As DataColumn
            Get
                Return Me.dcE19CostiCarb
            End Get
        End Property
        Public ReadOnly Property E19AltreColumn() As DataColumn
            Get
                Return Me.dcE19Altre
            End Get
        End Property
        Public ReadOnly Property E19FlagColumn() As DataColumn
            Get
                Return Me.dcE19Flag
            End Get
        End Property
        Public ReadOnly Property E19c1Column() As DataColumn
            Get
                Return Me.dcE19c1
            End Get
        End Property
        Public ReadOnly Property E19Flagc2Column() As DataColumn
            Get
                Return Me.dcE19Flagc2
            End Get
        End Property
        Public ReadOnly Property E19c2Column() As DataColumn
            Get
                Return Me.dcE19c2
            End Get
        End Property
        Public ReadOnly Property E19c3Column() As DataColumn
            Get
                Return Me.dcE19c3
            End Get
        End Property
        Public ReadOnly Property E19c4Column() As DataColumn
            Get
                Return Me.dcE19c4
            End Get
        End Property
        Public ReadOnly Property E20Column() As DataColumn
            Get
                Return Me.dcE20
            End Get
        End Property
        Public ReadOnly Property E21Column() As DataColumn
            Get
                Return Me.dcE21
            End Get
        End Property
        Public ReadOnly Property E21_IresColumn() As DataColumn
            Get
                Return Me.dcE21_Ires
            End Get
        End Property
        Public ReadOnly Property MaggValColumn() As DataColumn
            Get
                Return Me.dcMaggVal
            End Get
        End Property
        Public ReadOnly Property RipE21Column() As DataColumn
            Get
                Return Me.dcRipE21
            End Get
        End Property
        Public ReadOnly Property CalcMaggValColumn() As DataColumn
            Get
                Return Me.dcCalcMaggVal
            End Get
        End Property
        Public ReadOnly Property Annota1Column() As DataColumn
            Get
                Return Me.dcAnnota1
            End Get
        End Property
        Public ReadOnly Property Annota2Column() As DataColumn
            Get
                Return Me.dcAnnota2
            End Get
        End Property
        Public ReadOnly Property Annota3Column() As DataColumn
            Get
                Return Me.dcAnnota3
            End Get
        End Property
        Public ReadOnly Property Annota4Column() As DataColumn
            Get
                Return Me.dcAnnota4
            End Get
        End Property
        Public ReadOnly Property Annota5Column() As DataColumn
            Get
                Return Me.dcAnnota5
            End Get
        End Property
        Public ReadOnly Property Annota6Column() As DataColumn
            Get
                Return Me.dcAnnota6
            End Get
        End Property
        Public ReadOnly Property C_GGPeriodo_18Column() As DataColumn
            Get
                Return Me.dcC_GGPeriodo_18
            End Get
        End Property
        Public ReadOnly Property C_GGAnnoSol_18Column() As DataColumn
            Get
                Return Me.dcC_GGAnnoSol_18
            End Get
        End Property
        Public ReadOnly Property C_GGPeriodo_19Column() As DataColumn
            Get
                Return Me.dcC_GGPeriodo_19
            End Get
        End Property
        Public ReadOnly Property C_GGAnnoSol_19Column() As DataColumn
            Get
                Return Me.dcC_GGAnnoSol_19
            End Get
        End Property
        Public ReadOnly Property C_GGPeriodo_20Column() As DataColumn
            Get
                Return Me.dcC_GGPeriodo_20
            End Get
        End Property
        Public ReadOnly Property C_GGAnnoSol_20Column() As DataColumn
            Get
                Return Me.dcC_GGAnnoSol_20
            End Get
        End Property
        Public ReadOnly Property C_GGPeriodo_21Column() As DataColumn
            Get
                Return Me.dcC_GGPeriodo_21
            End Get
        End Property
        Public ReadOnly Property C_GGAnnoSol_21Column() As DataColumn
            Get
                Return Me.dcC_GGAnnoSol_21
            End Get
        End Property
        Public ReadOnly Property C_GGPeriodo_22Column() As DataColumn
            Get
                Return Me.dcC_GGPeriodo_22
            End Get
        End Property
        Public ReadOnly Property C_GGAnnoSol_22Column() As DataColumn
            Get
                Return Me.dcC_GGAnnoSol_22
            End Get
        End Property
        Public ReadOnly Property C_GGPeriodo_23Column() As DataColumn
            Get
                Return Me.dcC_GGPeriodo_23
            End Get
        End Property
        Public ReadOnly Property C_GGAnnoSol_23Column() As DataColumn
            Get
                Return Me.dcC_GGAnnoSol_23
            End Get
        End Property
        Public ReadOnly Property C_Cos5_18Column() As DataColumn
            Get
                Return Me.dcC_Cos5_18
            End Get
        End Property
        Public ReadOnly Property C_Spe5_18Column() As DataColumn
            Get
                Return Me.dcC_Spe5_18
            End Get
        End Property
        Public ReadOnly Property C_Ded5_18Column() As DataColumn
            Get
                Return Me.dcC_Ded5_18
            End Get
        End Property
        Public ReadOnly Property C_Res5_18Column() As DataColumn
            Get
                Return Me.dcC_Res5_18
            End Get
        End Property
        Public ReadOnly Property C_Cos5_19Column() As DataColumn
            Get
                Return Me.dcC_Cos5_19
            End Get
        End Property
        Public ReadOnly Property C_Spe5_19Column() As DataColumn
            Get
                Return Me.dcC_Spe5_19
            End Get
        End Property
        Public ReadOnly Property C_Ded5_19Column() As DataColumn
            Get
                Return Me.dcC_Ded5_19
            End Get
        End Property
        Public ReadOnly Property C_Res5_19Column() As DataColumn
            Get
                Return Me.dcC_Res5_19
            End Get
        End Property
        Public ReadOnly Property C_Cos5_20Column() As DataColumn
            Get
                Return Me.dcC_Cos5_20
            End Get
        End Property
        Public ReadOnly Property C_Spe5_20Column() As DataColumn
            Get
                Return Me.dcC_Spe5_20
            End Get
        End Property
        Public ReadOnly Property C_Ded5_20Column() As DataColumn
            Get
                Return Me.dcC_Ded5_20
            End Get
        End Property
        Public ReadOnly Property C_Res5_20Column() As DataColumn
            Get
                Return Me.dcC_Res5_20
            End Get
        End Property
        Public ReadOnly Property C_Cos5_21Column() As DataColumn
            Get
                Return Me.dcC_Cos5_21
            End Get
        End Property
        Public ReadOnly Property C_Spe5_21Column() As DataColumn
            Get
                Return Me.dcC_Spe5_21
            End Get
        End Property
        Public ReadOnly Property C_Ded5_21Column() As DataColumn
            Get
                Return Me.dcC_Ded5_21
            End Get
        End Property
        Public ReadOnly Property C_Res5_21Column() As DataColumn
            Get
                Return Me.dcC_Res5_21
            End Get
        End Property
        Public ReadOnly Property C_Cos5_22Column() As DataColumn
            Get
                Return Me.dcC_Cos5_22
            End Get
        End Property
        Public ReadOnly Property C_Spe5_22Column() As DataColumn
            Get
                Return Me.dcC_Spe5_22
            End Get
        End Property
        Public ReadOnly Property C_Ded5_22Column() As DataColumn
            Get
                Return Me.dcC_Ded5_22
            End Get
        End Property
        Public ReadOnly Property C_Res5_22Column() As DataColumn
            Get
                Return Me.dcC_Res5_22
            End Get
        End Property
        Public ReadOnly Property C_Cos5_23Column() As DataColumn
            Get
                Return Me.dcC_Cos5_23
            End Get
        End Property
        Public ReadOnly Property C_Spe5_23Column() As DataColumn
            Get
                Return Me.dcC_Spe5_23
            End Get
        End Property
        Public ReadOnly Property C_Ded5_23Column() As DataColumn
            Get
                Return Me.dcC_Ded5_23
            End Get
        End Property
        Public ReadOnly Property C_Res5_23Column() As DataColumn
            Get
                Return Me.dcC_Res5_23
            End Get
        End Property
        Public ReadOnly Property Calc_C_19Column() As DataColumn
            Get
                Return Me.dcCalc_C_19
            End Get
        End Property
        Public ReadOnly Property Calc_C_20Column() As DataColumn
            Get
                Return Me.dcCalc_C_20
            End Get
        End Property
        Public ReadOnly Property Calc_C_21Column() As DataColumn
            Get
                Return Me.dcCalc_C_21
            End Get
        End Property
        Public ReadOnly Property Calc_C_22Column() As DataColumn
            Get
                Return Me.dcCalc_C_22
            End Get
        End Property
        Public ReadOnly Property Calc_C_23Column() As DataColumn
            Get
                Return Me.dcCalc_C_23
            End Get
        End Property
        Public ReadOnly Property Calc_C_24Column() As DataColumn
            Get
                Return Me.dcCalc_C_24
            End Get
        End Property
        Public ReadOnly Property C_19_23Column() As DataColumn
            Get
                Return Me.dcC_19_23
            End Get
        End Property
        Public ReadOnly Property C_20_23Column() As DataColumn
            Get
                Return Me.dcC_20_23
            End Get
        End Property
        Public ReadOnly Property C_20_24Column() As DataColumn
            Get
                Return Me.dcC_20_24
            End Get
        End Property
        Public ReadOnly Property C_21_23Column() As DataColumn
            Get
                Return Me.dcC_21_23
            End Get
        End Property
        Public ReadOnly Property C_21_24Column() As DataColumn
            Get
                Return Me.dcC_21_24
            End Get
        End Property
        Public ReadOnly Property C_21_25Column() As DataColumn
            Get
                Return Me.dcC_21_25
            End Get
        End Property
        Public ReadOnly Property C_22_23Column() As DataColumn
            Get
                Return Me.dcC_22_23
            End Get
        End Property
        Public ReadOnly Property C_22_24Column() As DataColumn
            Get
                Return Me.dcC_22_24
            End Get
        End Property
        Public ReadOnly Property C_22_25Column() As DataColumn
            Get
                Return Me.dcC_22_25
            End Get
        End Property
        Public ReadOnly Property C_22_26Column() As DataColumn
            Get
                Return Me.dcC_22_26
            End Get
        End Property
        Public ReadOnly Property C_23_23Column() As DataColumn
            Get
                Return Me.dcC_23_23
            End Get
        End Property
        Public ReadOnly Property C_23_24Column() As DataColumn
            Get
                Return Me.dcC_23_24
            End Get
        End Property
        Public ReadOnly Property C_23_25Column() As DataColumn
            Get
                Return Me.dcC_23_25
            End Get
        End Property
        Public ReadOnly Property C_23_26Column() As DataColumn
            Get
                Return Me.dcC_23_26
            End Get
        End Property
        Public ReadOnly Property C_23_27Column() As DataColumn
            Get
                Return Me.dcC_23_27
            End Get
        End Property
        Public ReadOnly Property C_24_24Column() As DataColumn
            Get
                Return Me.dcC_24_24
            End Get
        End Property
        Public ReadOnly Property C_24_25Column() As DataColumn
            Get
                Return Me.dcC_24_25
            End Get
        End Property
        Public ReadOnly Property C_24_26Column() As DataColumn
            Get
                Return Me.dcC_24_26
            End Get
        End Property
        Public ReadOnly Property C_24_27Column() As DataColumn
            Get
                Return Me.dcC_24_27
            End Get
        End Property
        Public ReadOnly Property C_24_28Column() As DataColumn
            Get
                Return Me.dcC_24_28
            End Get
        End Property
        Public ReadOnly Property C_Tot_23Column() As DataColumn
            Get
                Return Me.dcC_Tot_23
            End Get
        End Property
        Public ReadOnly Property C_Tot_24Column() As DataColumn
            Get
                Return Me.dcC_Tot_24
            End Get
        End Property
        Public ReadOnly Property C_Tot_25Column() As DataColumn
            Get
                Return Me.dcC_Tot_25
            End Get
        End Property
        Public ReadOnly Property C_Tot_26Column() As DataColumn
            Get
                Return Me.dcC_Tot_26
            End Get
        End Property
        Public ReadOnly Property C_Tot_27Column() As DataColumn
            Get
                Return Me.dcC_Tot_27
            End Get
        End Property
        Public ReadOnly Property C_Tot_28Column() As DataColumn
            Get
                Return Me.dcC_Tot_28
            End Get
        End Property
        Public ReadOnly Property C_Annota1Column() As DataColumn
            Get
                Return Me.dcC_Annota1
            End Get
        End Property
        Public ReadOnly Property C_Annota2Column() As DataColumn
            Get
                Return Me.dcC_Annota2
            End Get
        End Property
        Public ReadOnly Property H_ValBeniStrColumn() As DataColumn
            Get
                Return Me.dcH_ValBeniStr
            End Get
        End Property
        Public ReadOnly Property EsenteIvaColumn() As DataColumn
            Get
                Return Me.dcEsenteIva
            End Get
        End Property
        Public ReadOnly Property VolAffColumn() As DataColumn
            Get
                Return Me.dcVolAff
            End Get
        End Property
        Public ReadOnly Property AltreOpColumn() As DataColumn
            Get
                Return Me.dcAltreOp
            End Get
        End Property
        Public ReadOnly Property G17_StudiBColumn() As DataColumn
            Get
                Return Me.dcG17_StudiB
            End Get
        End Property
        Public ReadOnly Property IvaColumn() As DataColumn
            Get
                Return Me.dcIva
            End Get
        End Property
        Public ReadOnly Property SplitPaymentColumn() As DataColumn
            Get
                Return Me.dcSplitPayment
            End Get
        End Property
        Public ReadOnly Property IvaDiCuiAnniPrecColumn() As DataColumn
            Get
                Return Me.dcIvaDiCuiAnniPrec
            End Get
        End Property
        Public ReadOnly Property IvaDiCuiAnnoCorrColumn() As DataColumn
            Get
                Return Me.dcIvaDiCuiAnnoCorr
            End Get
        End Property
        Public ReadOnly Property G19_StudiCColumn() As DataColumn
            Get
                Return Me.dcG19_StudiC
            End Get
        End Property
        Public ReadOnly Property AltraIvaColumn() As DataColumn
            Get
                Return Me.dcAltraIva
            End Get
        End Property
        Public ReadOnly Property E18AColumn() As DataColumn
            Get
                Return Me.dcE18A
            End Get
        End Property
        ''' <summary>
        ''' Sys_NumArc is the third and last primary-key column. A key array built for Rows.Find
        ''' must put its value last.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        ''' <summary>
        ''' Sys_Identity is generated by the table and is not part of the key. Two rows with
        ''' different identities can still clash on the three key columns.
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

        ''' <summary>
        ''' Rows.Count counts every row in the collection, including rows marked Deleted that have
        ''' not been accepted yet. Rows taken out with Remove_750_015Row are no longer counted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The index is zero based over Rows in their current order, and anything outside 0 to
        ''' Count - 1 throws. A row marked deleted is still returned here, but reading bridator fields
        ''' throws DeletedRowInaccessibleException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_015Row
            Get
                Return CType(Me.Rows(index), _750_015Row)
            End Get
        End Property

        ''' <summary>
        ''' MyBase.Clone produces a new table of this type with the same columns and key but no
        ''' rows. InitVars then binds the clone's cached fields to the clone's own columns by name,
        ''' so the clone's row properties read and write the clone's cells.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_015DataTable = CType(MyBase.Clone(), _750_015DataTable)
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, which is why the cast to _750_015Row succeeds.
        ''' The row starts detached: it has the table's columns but is not in Rows, and it faces no
        ''' key check until Add_750_015Row.
        ''' </summary>
        Public Function New_750_015Row() As _750_015Row
            Return CType(Me.NewRow(), _750_015Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once rather than marking it Deleted.
        ''' Count drops immediately and no deletion is recorded among the table's changes. A row
        ''' that is not in this table makes Remove throw.
        ''' </summary>
        Public Sub Remove_750_015Row(ByVal row As _750_015Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Rows.Add is where the table's rules are applied to a new row. A duplicate of the three
        ''' key values raises ConstraintException, DBNull in Sys_NumDic or in a key column raises
        ''' NoNullAllowedException, and a row that belongs to another table raises
        ''' ArgumentException.
        ''' </summary>
        Public Sub Add_750_015Row(ByVal row As _750_015Row)
            Me.Rows.Add(row)
        End Sub


        ''' <summary>
        ''' Shadows makes this method replace, not override, any same-named inherited member. For
        ''' Each over the table yields the Rows entries as Object, in Rows order and including
        ''' deleted ones, so the loop variable needs a cast to _750_015Row before the typed
        ''' properties can be used.
        ''' </summary>
        Public Shadows Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' ADO.NET calls this for every row it creates for the table, including rows from NewRow,
        ''' Merge and data loading. So every row in Rows is a _750_015Row, and the casts in Item and
        ''' FindByKey hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_015Row(builder)
        End Function

        ''' <summary>
        ''' Reports the typed row class to the base DataTable, which uses it when it needs the row
        ''' type, for example when it creates arrays of rows.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_015Row)
        End Function

        ''' <summary>
        ''' Rows.Find uses the primary key and takes the values in key order: ChiavePadre,
        ''' ChiaveCustom, Sys_NumArc. It returns Nothing when no row matches, and the cast passes
        ''' Nothing through. With the default case-insensitive comparison, FindByKey("AB", "1", "X")
        ''' also finds a stored ("ab", "1", "x"). A table without a primary key makes Find throw
        ''' MissingPrimaryKeyException.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_015Row
            Return CType(Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_015Row)
        End Function
    End Class
#End Region

#Region " class _750_015Row "
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_015Row
        Inherits DataRowBase

        ''' <summary>
        ''' Every row is built through NewRowFromBuilder, so Me.Table is already the typed table
        ''' here. Keeping it typed lets each property reach its column objects without a cast on
        ''' every access.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            dt750_015 = CType(Me.Table, _750_015DataTable)
        End Sub


        ''' <summary>
        ''' The With block only supplies .ColumnName. The cell is read with Me.Item on the column
        ''' object, and GetFieldString from DataRowBase gets both the raw cell value and the column
        ''' name to produce the String it returns.
        ''' </summary>
        Public Property FLAG() As String
            Get
                With dt750_015.FLAGColumn
                    Return GetFieldString(Me.Item(dt750_015.FLAGColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.FLAGColumn
                    ' SetField gets the current cell, the new value and the column name. The
                    ' column's one-character limit still applies to whatever is written into the
                    ' cell.
                    SetField(Me.Item(dt750_015.FLAGColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        ''' <summary>
        ''' DatVar, OraVar and FlagEdit follow FLAG's pattern. Their columns' length limits of 6, 4
        ''' and 1 are the only limits on what they store.
        ''' </summary>
        Public Property DatVar() As String
            Get
                With dt750_015.DatVarColumn
                    Return GetFieldString(Me.Item(dt750_015.DatVarColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.DatVarColumn
                    SetField(Me.Item(dt750_015.DatVarColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property OraVar() As String
            Get
                With dt750_015.OraVarColumn
                    Return GetFieldString(Me.Item(dt750_015.OraVarColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.OraVarColumn
                    SetField(Me.Item(dt750_015.OraVarColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property FlagEdit() As String
            Get
                With dt750_015.FlagEditColumn
                    Return GetFieldString(Me.Item(dt750_015.FlagEditColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.FlagEditColumn
                    SetField(Me.Item(dt750_015.FlagEditColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        ''' <summary>
        ''' ChiavePadre is the first primary-key column. When the row is already in the table, a new
        ''' value that makes the three key values equal to another row's raises ConstraintException,
        ''' and a value longer than four characters is refused by the column.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                With dt750_015.ChiavePadreColumn
                    Return GetFieldString(Me.Item(dt750_015.ChiavePadreColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.ChiavePadreColumn
                    SetField(Me.Item(dt750_015.ChiavePadreColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        ''' <summary>
        ''' Second key column, at most three characters. It is unique only in combination with
        ''' ChiavePadre and Sys_NumArc, so the same value may appear in many rows.
        ''' </summary>
        Public Property ChiaveCustom() As String
            Get
                With dt750_015.ChiaveCustomColumn
                    Return GetFieldString(Me.Item(dt750_015.ChiaveCustomColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.ChiaveCustomColumn
                    SetField(Me.Item(dt750_015.ChiaveCustomColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        ''' <summary>
        ''' ForzaQuadro, QuadroChiuso and ConOrd are one-character strings. Their setters check no
        ''' list of values, unlike the Short flags Calc_E and Calc_C_19 to Calc_C_24.
        ''' </summary>
        Public Property ForzaQuadro() As String
            Get
                With dt750_015.ForzaQuadroColumn
                    Return GetFieldString(Me.Item(dt750_015.ForzaQuadroColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.ForzaQuadroColumn
                    SetField(Me.Item(dt750_015.ForzaQuadroColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property QuadroChiuso() As String
            Get
                With dt750_015.QuadroChiusoColumn
                    Return GetFieldString(Me.Item(dt750_015.QuadroChiusoColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.QuadroChiusoColumn
                    SetField(Me.Item(dt750_015.QuadroChiusoColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property ConOrd() As String
            Get
                With dt750_015.ConOrdColumn
                    Return GetFieldString(Me.Item(dt750_015.ConOrdColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.ConOrdColumn
                    SetField(Me.Item(dt750_015.ConOrdColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        ''' <summary>
        ''' The getter does no range check. A 2 that was written through the indexer or loaded with
        ''' the data is returned as it is; only this setter limits the values.
        ''' </summary>
        Public Property Calc_E() As Short
            Get
                With dt750_015.Calc_EColumn
                    Return GetFieldShort(Me.Item(dt750_015.Calc_EColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As Short)
                ' Admits exactly 0 and 1, because the test looks for the value's text inside
                ' "0|1". The value 1 gives "1", which is found. The values 2, 10 and -1 give text
                ' that is not found, so they are refused.
                If Not ("0|1").Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_E della tabella 750_015", Value.ToString))
                    ' Exit Property leaves before SetField runs, so a refused value leaves the
                    ' stored flag as it was.
                    Exit Property
                End If
                With dt750_015.Calc_EColumn
                    SetField(Me.Item(dt750_015.Calc_EColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        ''' <summary>
        ''' E1DesAt holds at most 46 characters and E1Codif at most 6. Neither setter checks
        ''' anything itself; the column lengths are the only limit.
        ''' </summary>
        Public Property E1DesAt() As String
            Get
                With dt750_015.E1DesAtColumn
                    Return GetFieldString(Me.Item(dt750_015.E1DesAtColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.E1DesAtColumn
                    SetField(Me.Item(dt750_015.E1DesAtColumn), Value, .ColumnName)
                End With
            End Set
        End Property


        Public Property E1Codif() As String
            Get
                With dt750_015.E1CodifColumn
                    Return GetFieldString(Me.Item(dt750_015.E1CodifColumn), .ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With dt750_015.E1CodifColumn
                    SetField(Me.Item(dt750_015.E1CodifColumn), Value, .ColumnName)
                End With
            End Set
        End Property

    End Class
#End Region

#End Region

End Class

Partial Public Class ds750_015
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_015Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This partial class uses a different access pattern. The ordinal is taken once and used
        ''' for the read, the conversion and the write-back, so all three address the same cell.
        ''' </summary>
        Public Property E1CauseStu As Short
            Get
                Dim intColumnIndex As Integer = dt750_015.E1CauseStuColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldShort(ValueObject, dt750_015.E1CauseStuColumn.ColumnName)
                ' The local is assigned back to the same cell after the conversion. A get in this
                ' pattern is therefore also a write to the row, and it raises the table's column
                ' change events like any other assignment.
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Short)
                Dim StrColProperty = "0|1|2|3|4|5|6|14"
                ' This is a substring test on the joined text, not a match on whole entries, so a
                ' code passes if bridator digits appear in a row anywhere in the string. With the
                ' current list that admits exactly 0 to 6 and 14. Adding an entry such as 140
                ' would also admit 40, since "40" would then appear in the text.
                If Not StrColProperty.Contains(Value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna E1CauseStu della tabella 750_015", Value.ToString()))
                    ' Leaves before the column is touched, so the row keeps bridator previous value and
                    ' bridator row state does not change.
                    Exit Property
                End If
                ' The cell is read and written only after the code has passed, in the same read,
                ' SetField and write-back order as the getters of this region.
                Dim intColumnIndex As Integer = dt750_015.E1CauseStuColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E1CauseStuColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        ''' <summary>
        ''' CodComAt, ComAt, ProAt, IndAt and CapAt have setters that check no content. Only their
        ''' column lengths, 4, 28, 2, 30 and 5, limit what is stored.
        ''' </summary>
        Public Property CodComAt As String
            Get
                Dim intColumnIndex As Integer = dt750_015.CodComAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldString(ValueObject, dt750_015.CodComAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As String)
                Dim intColumnIndex As Integer = dt750_015.CodComAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.CodComAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public Property ComAt As String
            Get
                Dim intColumnIndex As Integer = dt750_015.ComAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldString(ValueObject, dt750_015.ComAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As String)
                Dim intColumnIndex As Integer = dt750_015.ComAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.ComAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public Property ProAt As String
            Get
                Dim intColumnIndex As Integer = dt750_015.ProAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldString(ValueObject, dt750_015.ProAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As String)
                Dim intColumnIndex As Integer = dt750_015.ProAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.ProAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public Property IndAt As String
            Get
                Dim intColumnIndex As Integer = dt750_015.IndAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldString(ValueObject, dt750_015.IndAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As String)
                Dim intColumnIndex As Integer = dt750_015.IndAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.IndAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public Property CapAt As String
            Get
                Dim intColumnIndex As Integer = dt750_015.CapAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldString(ValueObject, dt750_015.CapAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As String)
                Dim intColumnIndex As Integer = dt750_015.CapAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.CapAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        ''' <summary>
        ''' Long amounts come in pairs: this read-write property, and a read-only overload of the
        ''' same name that takes bolNegative and passes it to GetFieldlong. row.Q80c1 calls the
        ''' first and row.Q80c1(True) the second. Neither setter takes the flag.
        ''' </summary>
        Public Property Q80c1 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.Q80c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                ' This getter calls GetFieldlong with two arguments, while the overload below
                ' passes bolNegative as a third. The cell read is the same in both; only what
                ' GetFieldlong receives differs.
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.Q80c1Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.Q80c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.Q80c1Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        ''' <summary>
        ''' Same cell and the same read and write-back sequence as the property above. The only
        ''' difference is the bolNegative argument passed to GetFieldlong.
        ''' </summary>
        Public ReadOnly Property Q80c1(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.Q80c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.Q80c1Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property Q80c2 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.Q80c2Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.Q80c2Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.Q80c2Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.Q80c2Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        ''' <summary>
        ''' Read-only companion of Q80c2; like every bolNegative overload in this class, it has no
        ''' setter.
        ''' </summary>
        Public ReadOnly Property Q80c2(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.Q80c2Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.Q80c2Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property AmmRit As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.AmmRitColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.AmmRitColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.AmmRitColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.AmmRitColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property AmmRit(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.AmmRitColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.AmmRitColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property ReddRic As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.ReddRicColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.ReddRicColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.ReddRicColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.ReddRicColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property ReddRic(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.ReddRicColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.ReddRicColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        ''' <summary>
        ''' E2 to E6 follow the Q80c1 pattern unchanged. Each has its own column, and none is
        ''' computed from another here.
        ''' </summary>
        Public Property E2 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E2Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E2Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E2Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E2Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E2(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E2Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E2Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E3 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E3Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E3Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E3Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E3Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E3(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E3Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E3Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E4 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E4Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E4Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E4Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E4Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E4(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E4Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E4Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E5Altro As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E5AltroColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E5AltroColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E5AltroColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E5AltroColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E5Altro(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E5AltroColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E5AltroColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E5DiCuiPar As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E5DiCuiParColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E5DiCuiParColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E5DiCuiParColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E5DiCuiParColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E5DiCuiPar(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E5DiCuiParColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E5DiCuiParColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        ''' <summary>
        ''' E5 is stored in its own column. Setting E5Altro or E5DiCuiPar leaves E5 unchanged, and
        ''' E5 is not compared with either of them.
        ''' </summary>
        Public Property E5 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E5Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E5Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E5Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E5Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E5(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E5Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E5Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E6 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E6Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E6Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E6Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E6Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E6(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E6Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E6Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E7QuoteAmm As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7QuoteAmmColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7QuoteAmmColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E7QuoteAmmColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E7QuoteAmmColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E7QuoteAmm(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7QuoteAmmColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7QuoteAmmColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E7Magg As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7MaggColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7MaggColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E7MaggColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E7MaggColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E7Magg(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7MaggColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7MaggColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E7Magg_29 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7Magg_29Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7Magg_29Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E7Magg_29Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E7Magg_29Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E7Magg_29(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7Magg_29Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7Magg_29Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E7c1 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7c1Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E7c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E7c1Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E7c1(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7c1Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        ''' <summary>
        ''' E7 has bridator own column, separate from E7QuoteAmm, E7Magg, E7Magg_29 and E7c1; setting any
        ''' of those leaves E7 as stored.
        ''' </summary>
        Public Property E7 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E7Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E7Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E7(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        ''' <summary>
        ''' The E8 parts follow the same pattern as the E7 parts. E8Canoni, E8Magg, E8Magg_29 and
        ''' E8c1 each write only their own cell.
        ''' </summary>
        Public Property E8Canoni As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E8CanoniColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E8CanoniColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E8CanoniColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E8CanoniColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E8Canoni(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E8CanoniColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E8CanoniColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E8Magg As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E8MaggColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E8MaggColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E8MaggColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E8MaggColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E8Magg(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E8MaggColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E8MaggColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E8Magg_29 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E8Magg_29Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E8Magg_29Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E8Magg_29Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E8Magg_29Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E8Magg_29(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E8Magg_29Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E8Magg_29Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        ''' <summary>
        ''' Declared with Overloads, unlike its neighbours. The accessor still follows the same
        ''' read, conversion and write-back pattern as the others.
        ''' </summary>
        Public Overloads Property E8c1 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E8c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E8c1Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E8c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E8c1Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_015
  Inherits DataSetBase

  '---------------------------------------------------------------------------
  Partial Public Class _750_015Row
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

    '-------------------------------------------------------------------------
    Public Overloads ReadOnly Property E17(ByVal bolNegative As Boolean) As Long
      Get
        ' This region calls the helpers on Me.Item directly, with no local copy and no write-back,
        ' so a get here only reads the cell. The column object is fetched twice: once for the cell
        ' and once for its name.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17Column), Me.dt750_015.E17Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E17AlbMan() As Long
      Get
        ' The plain getters in this region pass False as the third argument. So row.E17AlbMan
        ' returns the same as row.E17AlbMan(False) for every stored value.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17AlbManColumn), Me.dt750_015.E17AlbManColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        ' The setter passes the value to SetField as given; there is no sign handling on the write
        ' side.
        Me.SetField(Me.Item(Me.dt750_015.E17AlbManColumn), value, Me.dt750_015.E17AlbManColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E17AlbMan(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17AlbManColumn), Me.dt750_015.E17AlbManColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E17ServMan() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17ServManColumn), Me.dt750_015.E17ServManColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E17ServManColumn), value, Me.dt750_015.E17ServManColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E17ServMan(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17ServManColumn), Me.dt750_015.E17ServManColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E17Alb() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17AlbColumn), Me.dt750_015.E17AlbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E17AlbColumn), value, Me.dt750_015.E17AlbColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E17Alb(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17AlbColumn), Me.dt750_015.E17AlbColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E17Altre() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17AltreColumn), Me.dt750_015.E17AltreColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E17AltreColumn), value, Me.dt750_015.E17AltreColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E17Altre(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17AltreColumn), Me.dt750_015.E17AltreColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E17Serv() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17ServColumn), Me.dt750_015.E17ServColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E17ServColumn), value, Me.dt750_015.E17ServColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E17Serv(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17ServColumn), Me.dt750_015.E17ServColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E17_Ded() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17_DedColumn), Me.dt750_015.E17_DedColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E17_DedColumn), value, Me.dt750_015.E17_DedColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E17_Ded(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E17_DedColumn), Me.dt750_015.E17_DedColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E18() As Long
      Get
        ' E18 and E18A are separate columns, and this property reads and writes only E18.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E18Column), Me.dt750_015.E18Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E18Column), value, Me.dt750_015.E18Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E18(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E18Column), Me.dt750_015.E18Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E19CostiCarb() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19CostiCarbColumn), Me.dt750_015.E19CostiCarbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E19CostiCarbColumn), value, Me.dt750_015.E19CostiCarbColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E19CostiCarb(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19CostiCarbColumn), Me.dt750_015.E19CostiCarbColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E19Altre() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19AltreColumn), Me.dt750_015.E19AltreColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E19AltreColumn), value, Me.dt750_015.E19AltreColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E19Altre(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19AltreColumn), Me.dt750_015.E19AltreColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E19Flag() As Short
      Get
        ' E19Flag is read through GetFieldShort, which is called with no sign flag, so there is no
        ' bolNegative companion beside it here.
        Return Me.GetFieldShort(Me.Item(Me.dt750_015.E19FlagColumn), Me.dt750_015.E19FlagColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        ' Unlike Calc_E, no value list is checked; any Short, 7 for instance, goes to SetField.
        Me.SetField(Me.Item(Me.dt750_015.E19FlagColumn), value, Me.dt750_015.E19FlagColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public Property E19c1() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c1Column), Me.dt750_015.E19c1Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E19c1Column), value, Me.dt750_015.E19c1Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E19c1(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c1Column), Me.dt750_015.E19c1Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E19Flagc2() As Short
      Get
        ' E19Flagc2 sits between E19c1 and E19c2 in the listing but is a Short flag, not a Long
        ' amount; keep bridator type when changing the c-series.
        Return Me.GetFieldShort(Me.Item(Me.dt750_015.E19Flagc2Column), Me.dt750_015.E19Flagc2Column.ColumnName)
      End Get
      Set(ByVal value As Short)
        Me.SetField(Me.Item(Me.dt750_015.E19Flagc2Column), value, Me.dt750_015.E19Flagc2Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public Property E19c2() As Long
      Get
        ' E19c1 to E19c4 are Long amounts in separate columns. The E19Flagc2 flag between them
        ' changes none of them here.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c2Column), Me.dt750_015.E19c2Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E19c2Column), value, Me.dt750_015.E19c2Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E19c2(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c2Column), Me.dt750_015.E19c2Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E19c3() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c3Column), Me.dt750_015.E19c3Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E19c3Column), value, Me.dt750_015.E19c3Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E19c3(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c3Column), Me.dt750_015.E19c3Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E19c4() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c4Column), Me.dt750_015.E19c4Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E19c4Column), value, Me.dt750_015.E19c4Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E19c4(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E19c4Column), Me.dt750_015.E19c4Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E20() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E20Column), Me.dt750_015.E20Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E20Column), value, Me.dt750_015.E20Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E20(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E20Column), Me.dt750_015.E20Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E21() As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E21Column), Me.dt750_015.E21Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E21Column), value, Me.dt750_015.E21Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E21(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E21Column), Me.dt750_015.E21Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property E21_Ires() As Long
      Get
        ' E21_Ires has bridator own column; this class does not derive it from E21 or from any other
        ' field.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E21_IresColumn), Me.dt750_015.E21_IresColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.E21_IresColumn), value, Me.dt750_015.E21_IresColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property E21_Ires(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.E21_IresColumn), Me.dt750_015.E21_IresColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property MaggVal() As Long
      Get
        ' MaggVal is a Long amount with a bolNegative companion. CalcMaggVal below is a Short flag
        ' with none.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.MaggValColumn), Me.dt750_015.MaggValColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.MaggValColumn), value, Me.dt750_015.MaggValColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property MaggVal(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.MaggValColumn), Me.dt750_015.MaggValColumn.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property RipE21() As Long
      Get
        ' RipE21 is likewise stored in bridator own column and not computed from E21 here; reading or
        ' writing one does not touch the other in this class.
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.RipE21Column), Me.dt750_015.RipE21Column.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        Me.SetField(Me.Item(Me.dt750_015.RipE21Column), value, Me.dt750_015.RipE21Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public ReadOnly Property RipE21(ByVal bolNegative As Boolean) As Long
      Get
        Return Me.GetFieldlong(Me.Item(Me.dt750_015.RipE21Column), Me.dt750_015.RipE21Column.ColumnName, bolNegative)
      End Get
    End Property
    '-------------------------------------------------------------------------
    Public Property CalcMaggVal() As Short
      Get
        ' GetFieldShort is called with two arguments, as for the other Short flags. There is no
        ' range check on either side.
        Return Me.GetFieldShort(Me.Item(Me.dt750_015.CalcMaggValColumn), Me.dt750_015.CalcMaggValColumn.ColumnName)
      End Get
      Set(ByVal value As Short)
        Me.SetField(Me.Item(Me.dt750_015.CalcMaggValColumn), value, Me.dt750_015.CalcMaggValColumn.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public Property Annota1() As String
      Get
        ' Notes are read through GetFieldString with only the column and bridator name; this class
        ' applies no length or content check.
        Return Me.GetFieldString(Me.Item(Me.dt750_015.Annota1Column), Me.dt750_015.Annota1Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me.Item(Me.dt750_015.Annota1Column), value, Me.dt750_015.Annota1Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public Property Annota2() As String
      Get
        ' Annota2 to Annota5 repeat Annota1's pattern, and each writes only its own 60-character
        ' column.
        Return Me.GetFieldString(Me.Item(Me.dt750_015.Annota2Column), Me.dt750_015.Annota2Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me.Item(Me.dt750_015.Annota2Column), value, Me.dt750_015.Annota2Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public Property Annota3() As String
      Get
        Return Me.GetFieldString(Me.Item(Me.dt750_015.Annota3Column), Me.dt750_015.Annota3Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me.Item(Me.dt750_015.Annota3Column), value, Me.dt750_015.Annota3Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public Property Annota4() As String
      Get
        Return Me.GetFieldString(Me.Item(Me.dt750_015.Annota4Column), Me.dt750_015.Annota4Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me.Item(Me.dt750_015.Annota4Column), value, Me.dt750_015.Annota4Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------
    Public Property Annota5() As String
      Get
        Return Me.GetFieldString(Me.Item(Me.dt750_015.Annota5Column), Me.dt750_015.Annota5Column.ColumnName)
      End Get
      Set(ByVal value As String)
        Me.SetField(Me.Item(Me.dt750_015.Annota5Column), value, Me.dt750_015.Annota5Column.ColumnName)
      End Set
    End Property
    '-------------------------------------------------------------------------

  End Class
  '---------------------------------------------------------------------------

End Class

Partial Public Class ds750_015
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _750_015Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

    ''' <summary>
    ''' C_Ded5_21
    ''' </summary>
    Public Property C_Ded5_21() As Decimal
      Get
        ' Decimal amounts are read through GetFieldDec. The two-argument form here and the
        ' overload below differ only in the bolNegative argument they pass on.
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Ded5_21Column), dt750_015.C_Ded5_21Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        ' The Decimal value goes to SetField as given. The column is Decimal, so a value such as
        ' 10.25 fits it without conversion.
        MyBase.SetField(MyBase.Item(dt750_015.C_Ded5_21Column), value, dt750_015.C_Ded5_21Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Ded5_21
    ''' </summary>
    Public ReadOnly Property C_Ded5_21(ByVal bolNegative As Boolean) As Decimal
      Get
        ' Read-only companion: the same cell, with bolNegative forwarded to GetFieldDec. Writes
        ' through this name go only through the setter above.
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Ded5_21Column), dt750_015.C_Ded5_21Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Res5_21
    ''' </summary>
    Public Property C_Res5_21() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Res5_21Column), dt750_015.C_Res5_21Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Res5_21Column), value, dt750_015.C_Res5_21Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Res5_21
    ''' </summary>
    Public ReadOnly Property C_Res5_21(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Res5_21Column), dt750_015.C_Res5_21Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Cos5_22
    ''' </summary>
    Public Property C_Cos5_22() As Decimal
      Get
        ' The Cos5, Spe5, Ded5 and Res5 values for a suffix are independent columns. Setting
        ' C_Cos5_22 leaves C_Res5_22 as stored, and nothing here derives one of them from the
        ' others.
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Cos5_22Column), dt750_015.C_Cos5_22Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Cos5_22Column), value, dt750_015.C_Cos5_22Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Cos5_22
    ''' </summary>
    Public ReadOnly Property C_Cos5_22(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Cos5_22Column), dt750_015.C_Cos5_22Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Spe5_22
    ''' </summary>
    Public Property C_Spe5_22() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Spe5_22Column), dt750_015.C_Spe5_22Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Spe5_22Column), value, dt750_015.C_Spe5_22Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Spe5_22
    ''' </summary>
    Public ReadOnly Property C_Spe5_22(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Spe5_22Column), dt750_015.C_Spe5_22Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Ded5_22
    ''' </summary>
    Public Property C_Ded5_22() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Ded5_22Column), dt750_015.C_Ded5_22Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Ded5_22Column), value, dt750_015.C_Ded5_22Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Ded5_22
    ''' </summary>
    Public ReadOnly Property C_Ded5_22(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Ded5_22Column), dt750_015.C_Ded5_22Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Res5_22
    ''' </summary>
    Public Property C_Res5_22() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Res5_22Column), dt750_015.C_Res5_22Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Res5_22Column), value, dt750_015.C_Res5_22Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Res5_22
    ''' </summary>
    Public ReadOnly Property C_Res5_22(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Res5_22Column), dt750_015.C_Res5_22Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Cos5_23
    ''' </summary>
    Public Property C_Cos5_23() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Cos5_23Column), dt750_015.C_Cos5_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Cos5_23Column), value, dt750_015.C_Cos5_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Cos5_23
    ''' </summary>
    Public ReadOnly Property C_Cos5_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Cos5_23Column), dt750_015.C_Cos5_23Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Spe5_23
    ''' </summary>
    Public Property C_Spe5_23() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Spe5_23Column), dt750_015.C_Spe5_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Spe5_23Column), value, dt750_015.C_Spe5_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Spe5_23
    ''' </summary>
    Public ReadOnly Property C_Spe5_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Spe5_23Column), dt750_015.C_Spe5_23Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Ded5_23
    ''' </summary>
    Public Property C_Ded5_23() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Ded5_23Column), dt750_015.C_Ded5_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Ded5_23Column), value, dt750_015.C_Ded5_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Ded5_23
    ''' </summary>
    Public ReadOnly Property C_Ded5_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Ded5_23Column), dt750_015.C_Ded5_23Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_Res5_23
    ''' </summary>
    Public Property C_Res5_23() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Res5_23Column), dt750_015.C_Res5_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_Res5_23Column), value, dt750_015.C_Res5_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_Res5_23
    ''' </summary>
    Public ReadOnly Property C_Res5_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_Res5_23Column), dt750_015.C_Res5_23Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Calc_C_19
    ''' </summary>
    Public Property Calc_C_19() As Short
      Get
        ' The getter returns whatever Short is stored, without the 0 or 1 test that the setter
        ' applies.
        Return MyBase.GetFieldShort(MyBase.Item(dt750_015.Calc_C_19Column), dt750_015.Calc_C_19Column.ColumnName)
      End Get
      Set(ByVal value As Short)
        If "0|1".Contains(value.ToString) = False Then
          ' A rejected value is only reported in a message box. No exception is raised, the stored
          ' flag keeps bridator previous value, and the caller carries on as if the assignment had
          ' succeeded. The column name in the text is written by hand, so it has to match this
          ' property when the block is copied.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_C_19 della tabella 750_015", value.ToString))
        Else
          MyBase.SetField(MyBase.Item(dt750_015.Calc_C_19Column), value, dt750_015.Calc_C_19Column.ColumnName)
        End If
      End Set
    End Property

    ''' <summary>
    ''' Calc_C_20
    ''' </summary>
    Public Property Calc_C_20() As Short
      Get
        Return MyBase.GetFieldShort(MyBase.Item(dt750_015.Calc_C_20Column), dt750_015.Calc_C_20Column.ColumnName)
      End Get
      Set(ByVal value As Short)
        ' Same test as Calc_C_19. For value 1 the text "1" is found in "0|1", and the Else branch
        ' stores it. For 5 the text "5" is not found, so only the message is shown.
        If "0|1".Contains(value.ToString) = False Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_C_20 della tabella 750_015", value.ToString))
        Else
          MyBase.SetField(MyBase.Item(dt750_015.Calc_C_20Column), value, dt750_015.Calc_C_20Column.ColumnName)
        End If
      End Set
    End Property

    ''' <summary>
    ''' Calc_C_21
    ''' </summary>
    Public Property Calc_C_21() As Short
      Get
        Return MyBase.GetFieldShort(MyBase.Item(dt750_015.Calc_C_21Column), dt750_015.Calc_C_21Column.ColumnName)
      End Get
      Set(ByVal value As Short)
        ' Same rule for Calc_C_21, with the column name written into its own message text.
        If "0|1".Contains(value.ToString) = False Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_C_21 della tabella 750_015", value.ToString))
        Else
          MyBase.SetField(MyBase.Item(dt750_015.Calc_C_21Column), value, dt750_015.Calc_C_21Column.ColumnName)
        End If
      End Set
    End Property

    ''' <summary>
    ''' Calc_C_22
    ''' </summary>
    Public Property Calc_C_22() As Short
      Get
        Return MyBase.GetFieldShort(MyBase.Item(dt750_015.Calc_C_22Column), dt750_015.Calc_C_22Column.ColumnName)
      End Get
      Set(ByVal value As Short)
        ' Same rule for Calc_C_22. A refused value reaches no SetField call, so the cell keeps its
        ' earlier value.
        If "0|1".Contains(value.ToString) = False Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_C_22 della tabella 750_015", value.ToString))
        Else
          MyBase.SetField(MyBase.Item(dt750_015.Calc_C_22Column), value, dt750_015.Calc_C_22Column.ColumnName)
        End If
      End Set
    End Property

    ''' <summary>
    ''' Calc_C_23
    ''' </summary>
    Public Property Calc_C_23() As Short
      Get
        Return MyBase.GetFieldShort(MyBase.Item(dt750_015.Calc_C_23Column), dt750_015.Calc_C_23Column.ColumnName)
      End Get
      Set(ByVal value As Short)
        ' Same rule for Calc_C_23, in the same If/Else shape, where SetField runs only in the Else
        ' branch.
        If "0|1".Contains(value.ToString) = False Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_C_23 della tabella 750_015", value.ToString))
        Else
          MyBase.SetField(MyBase.Item(dt750_015.Calc_C_23Column), value, dt750_015.Calc_C_23Column.ColumnName)
        End If
      End Set
    End Property

    ''' <summary>
    ''' Calc_C_24
    ''' </summary>
    Public Property Calc_C_24() As Short
      Get
        Return MyBase.GetFieldShort(MyBase.Item(dt750_015.Calc_C_24Column), dt750_015.Calc_C_24Column.ColumnName)
      End Get
      Set(ByVal value As Short)
        ' Same rule for Calc_C_24, the last of the six Calc_C flags.
        If "0|1".Contains(value.ToString) = False Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_C_24 della tabella 750_015", value.ToString))
        Else
          MyBase.SetField(MyBase.Item(dt750_015.Calc_C_24Column), value, dt750_015.Calc_C_24Column.ColumnName)
        End If
      End Set
    End Property

    ''' <summary>
    ''' C_19_23
    ''' </summary>
    Public Property C_19_23() As Decimal
      Get
        ' C_19_23 and the other two-suffix Decimals follow the C_Ded5_21 pattern: a read-write
        ' property plus a read-only overload that takes bolNegative.
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_19_23Column), dt750_015.C_19_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_19_23Column), value, dt750_015.C_19_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_19_23
    ''' </summary>
    Public ReadOnly Property C_19_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_19_23Column), dt750_015.C_19_23Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_20_23
    ''' </summary>
    Public Property C_20_23() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_20_23Column), dt750_015.C_20_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_20_23Column), value, dt750_015.C_20_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_20_23
    ''' </summary>
    Public ReadOnly Property C_20_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_20_23Column), dt750_015.C_20_23Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_20_24
    ''' </summary>
    Public Property C_20_24() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_20_24Column), dt750_015.C_20_24Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_20_24Column), value, dt750_015.C_20_24Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_20_24
    ''' </summary>
    Public ReadOnly Property C_20_24(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_20_24Column), dt750_015.C_20_24Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_21_23
    ''' </summary>
    Public Property C_21_23() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_21_23Column), dt750_015.C_21_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_21_23Column), value, dt750_015.C_21_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_21_23
    ''' </summary>
    Public ReadOnly Property C_21_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_21_23Column), dt750_015.C_21_23Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_21_24
    ''' </summary>
    Public Property C_21_24() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_21_24Column), dt750_015.C_21_24Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_21_24Column), value, dt750_015.C_21_24Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_21_24
    ''' </summary>
    Public ReadOnly Property C_21_24(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_21_24Column), dt750_015.C_21_24Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_21_25
    ''' </summary>
    Public Property C_21_25() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_21_25Column), dt750_015.C_21_25Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_21_25Column), value, dt750_015.C_21_25Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_21_25
    ''' </summary>
    Public ReadOnly Property C_21_25(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_21_25Column), dt750_015.C_21_25Column.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' C_22_23
    ''' </summary>
    Public Property C_22_23() As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_22_23Column), dt750_015.C_22_23Column.ColumnName)
      End Get
      Set(ByVal value As Decimal)
        MyBase.SetField(MyBase.Item(dt750_015.C_22_23Column), value, dt750_015.C_22_23Column.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' C_22_23
    ''' </summary>
    Public ReadOnly Property C_22_23(ByVal bolNegative As Boolean) As Decimal
      Get
        Return MyBase.GetFieldDec(MyBase.Item(dt750_015.C_22_23Column), dt750_015.C_22_23Column.ColumnName, bolNegative)
      End Get
    End Property

  End Class

End Class

Partial Public Class ds750_015
	Inherits DataSetBase

#Region "Row"

	Partial Public Class _750_015Row
		Inherits DataRowBase

		Public Property AltreOp() As Long
			Get
				' This region reads the cell through the default indexer Me(column) instead of
				' Me.Item(column). Both are the same DataRow indexer, so the behaviour matches the
				' other regions.
				Return GetFieldlong(Me(dt750_015.AltreOpColumn), dt750_015.AltreOpColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				' The setter takes no sign flag, so the value goes to SetField as given. The
				' column and bridator name are passed separately and must name the same column when
				' either is renamed.
				SetField(Me(dt750_015.AltreOpColumn), value, dt750_015.AltreOpColumn.ColumnName)
			End Set
		End Property
		''' <summary>
		''' Read-only companion that forwards bolNegative. The plain getter passes False, so AltreOp
		''' and AltreOp(False) return the same value.
		''' </summary>
		Public ReadOnly Property AltreOp(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.AltreOpColumn), dt750_015.AltreOpColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property G17_StudiB() As Long
			Get
				Return GetFieldlong(Me(dt750_015.G17_StudiBColumn), dt750_015.G17_StudiBColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.G17_StudiBColumn), value, dt750_015.G17_StudiBColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property G17_StudiB(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.G17_StudiBColumn), dt750_015.G17_StudiBColumn.ColumnName, bolNegative)
			End Get
		End Property
		''' <summary>
		''' Iva, SplitPayment, IvaDiCuiAnniPrec, IvaDiCuiAnnoCorr and AltraIva are separate Long
		''' columns. Setting one leaves the others as stored, and no relation between them is
		''' enforced here.
		''' </summary>
		Public Property Iva() As Long
			Get
				Return GetFieldlong(Me(dt750_015.IvaColumn), dt750_015.IvaColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.IvaColumn), value, dt750_015.IvaColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Iva(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.IvaColumn), dt750_015.IvaColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property SplitPayment() As Long
			Get
				Return GetFieldlong(Me(dt750_015.SplitPaymentColumn), dt750_015.SplitPaymentColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.SplitPaymentColumn), value, dt750_015.SplitPaymentColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property SplitPayment(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.SplitPaymentColumn), dt750_015.SplitPaymentColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property IvaDiCuiAnniPrec() As Long
			Get
				Return GetFieldlong(Me(dt750_015.IvaDiCuiAnniPrecColumn), dt750_015.IvaDiCuiAnniPrecColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.IvaDiCuiAnniPrecColumn), value, dt750_015.IvaDiCuiAnniPrecColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property IvaDiCuiAnniPrec(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.IvaDiCuiAnniPrecColumn), dt750_015.IvaDiCuiAnniPrecColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property IvaDiCuiAnnoCorr() As Long
			Get
				Return GetFieldlong(Me(dt750_015.IvaDiCuiAnnoCorrColumn), dt750_015.IvaDiCuiAnnoCorrColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.IvaDiCuiAnnoCorrColumn), value, dt750_015.IvaDiCuiAnnoCorrColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property IvaDiCuiAnnoCorr(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.IvaDiCuiAnnoCorrColumn), dt750_015.IvaDiCuiAnnoCorrColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property G19_StudiC() As Long
			Get
				Return GetFieldlong(Me(dt750_015.G19_StudiCColumn), dt750_015.G19_StudiCColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.G19_StudiCColumn), value, dt750_015.G19_StudiCColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property G19_StudiC(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.G19_StudiCColumn), dt750_015.G19_StudiCColumn.ColumnName, bolNegative)
			End Get
		End Property
		Public Property AltraIva() As Long
			Get
				Return GetFieldlong(Me(dt750_015.AltraIvaColumn), dt750_015.AltraIvaColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.AltraIvaColumn), value, dt750_015.AltraIvaColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property AltraIva(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.AltraIvaColumn), dt750_015.AltraIvaColumn.ColumnName, bolNegative)
			End Get
		End Property
		''' <summary>
		''' E18A is written independently of E18; the two properties share no column and no code
		''' path.
		''' </summary>
		Public Property E18A() As Long
			Get
				Return GetFieldlong(Me(dt750_015.E18AColumn), dt750_015.E18AColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				SetField(Me(dt750_015.E18AColumn), value, dt750_015.E18AColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property E18A(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_015.E18AColumn), dt750_015.E18AColumn.ColumnName, bolNegative)
			End Get
		End Property
		''' <summary>
		''' Third key column, at most three characters. On a row that is already in the table, a new
		''' value is checked against the primary key at once, so a clash with another row's three
		''' key values raises ConstraintException.
		''' </summary>
		Public Property Sys_NumArc() As String
			Get
				' GetFieldString is called without a sign flag, as for every String column in this
				' class.
				Return GetFieldString(Me(dt750_015.Sys_NumArcColumn), dt750_015.Sys_NumArcColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				SetField(Me(dt750_015.Sys_NumArcColumn), value, dt750_015.Sys_NumArcColumn.ColumnName)
			End Set
		End Property
		''' <summary>
		''' Read with GetFieldInt, the Integer counterpart of GetFieldlong. The table generates the
		''' value, but the column is not read-only, so this setter can still overwrite it.
		''' </summary>
		Public Property Sys_Identity() As Integer
			Get
				Return GetFieldInt(Me(dt750_015.Sys_IdentityColumn), dt750_015.Sys_IdentityColumn.ColumnName)
			End Get
			Set(ByVal value As Integer)
				SetField(Me(dt750_015.Sys_IdentityColumn), value, dt750_015.Sys_IdentityColumn.ColumnName)
			End Set
		End Property
		''' <summary>
		''' Sys_NumDic must be given a value before the row is added, since the column rejects
		''' DBNull and has neither a default nor a generator. This setter is the typed way to supply
		''' it.
		''' </summary>
		Public Property Sys_NumDic() As Integer
			Get
				Return GetFieldInt(Me(dt750_015.Sys_NumDicColumn), dt750_015.Sys_NumDicColumn.ColumnName)
			End Get
			Set(ByVal value As Integer)
				SetField(Me(dt750_015.Sys_NumDicColumn), value, dt750_015.Sys_NumDicColumn.ColumnName)
			End Set
		End Property
	End Class

#End Region

End Class
