' Holds one typed table, named "750_041", inside a typed DataSet, and gives each of its columns a
' typed property on the row class. A new set runs InitClass, which creates the table; the table's
' own InitClass builds the columns and a five-column primary key. When the set is rebuilt from
' serialization, the stored XML schema is read into a scratch DataSet, an empty typed table is
' added under the same name, Merge supplies its columns and key, and InitVars binds the cached
' column fields that the row properties use. Each row getter and setter passes the cell through a
' helper of the base row class and writes the result back to the row, and six Int16 setters accept
' only listed codes.
Imports System.Data.SqlClient
Imports System.IO

Imports Bridator.Framework.Base.Serv_DefBase

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),
 Global.System.Diagnostics.DebuggerStepThrough()>
Public Class ds750_041
    Inherits DataSetBase

    ''' <summary>
    ''' Cached reference to the set's one typed table. InitClass sets it on a new set, and InitVars
    ''' sets it again after deserialization or cloning. The _750_041 property returns it without
    ''' looking at Tables, so removing the table from Tables does not clear the field.
    ''' </summary>
    Private dt750_041 As _750_041DataTable

#Region " Costruttore "

    ''' <summary>
    ''' A new set builds its table through InitClass. No schema is read, and the table starts empty
    ''' with its columns and primary key already in place.
    ''' </summary>
    Public Sub New()
        InitClass()
    End Sub

    'Constructor used during deserialization
    Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)

        ' SerializationInfo.GetValue throws a SerializationException when the stream has no
        ' "XmlSchema" entry, so such a payload fails here before either branch runs. The Else
        ' branch below therefore covers only an entry whose stored value is Nothing.
        Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))

        If strSchema IsNot Nothing Then
            ' The scratch set receives only the schema and never any rows, so the merge below
            ' copies structure into this set and no data.
            Dim dsTmp As New DataSet()
            ' The schema text is parsed through an XmlTextReader over a StringReader. Malformed
            ' schema text throws here, before this set holds any table.
            dsTmp.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

            ' The table is looked up by name. A schema with no "750_041" table skips the typed
            ' table, and the Merge below then adds the schema's tables as plain DataTables.
            If dsTmp.Tables("750_041") IsNot Nothing Then
                ' The table built here copies only the name of the schema table. Bridator columns, key
                ' and constraints arrive through the merge below.
                Me.Tables.Add(New _750_041DataTable(dsTmp.Tables("750_041")))
            End If

            ' Name and constraint checking are taken from the schema before the merge, so the
            ' rebuilt set keeps the values it had when it was serialized rather than the
            ' "ds750_041" and True that InitClass would give.
            Me.DataSetName = dsTmp.DataSetName
            Me.EnforceConstraints = dsTmp.EnforceConstraints
            ' The typed table has to be in Tables before Merge runs. Merge matches tables by name,
            ' so the schema's columns and key go into that typed instance instead of into a new
            ' plain DataTable that the cast in InitVars could not accept. MissingSchemaAction.Add
            ' is what lets the empty typed table take on columns it does not yet have. The False
            ' argument, preserveChanges, has no effect here because the scratch set has no rows.
            Me.Merge(dsTmp, False, Data.MissingSchemaAction.Add)
            ' InitVars has to follow the merge. Before it, the typed table has no columns, and
            ' every cached column field would be bound to Nothing.
            InitVars()
        Else
            ' Without a schema, the set is built exactly like a new one, with the table, bridator
            ' columns and bridator five-column key. GetSerializationData then reads the rows into that
            ' layout.
            InitClass()
        End If
        ' Runs on both branches once the table layout exists. On the schema branch, the column
        ' fields have already been bound by InitVars at this point.
        GetSerializationData(info, context)

    End Sub

    ''' <summary>
    ''' Called by the deserialization constructor and by Clone, which both get their table from
    ''' somewhere other than InitClass. It rebinds the set's field first and the table's column
    ''' fields second, and that order matters because the second step goes through the field set by
    ''' the first.
    ''' </summary>
    Friend Sub InitVars()
        ' The table is looked up by bridator name. If the set has no "750_041" table, the field becomes
        ' Nothing and the _750_041 property returns Nothing. If a table of that name is a plain
        ' DataTable, the cast throws an InvalidCastException.
        dt750_041 = CType(Me.Tables("750_041"), _750_041DataTable)

        ' The Nothing check lets a set without the table pass through InitVars without a
        ' NullReferenceException.
        If dt750_041 IsNot Nothing Then
            dt750_041.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Used by the parameterless constructor and by the deserialization path that has no schema.
    ''' The table goes into both the field and Tables: the _750_041 property returns the field,
    ''' while Merge, serialization and GetTabellaByType work on Tables.
    ''' </summary>
    Private Sub InitClass()

        DataSetName = "ds750_041"

        ' Constraint checking is switched on here. A row whose five key values repeat those of an
        ' existing row fails with a ConstraintException when it is added or when its key is
        ' changed.
        EnforceConstraints = True

        dt750_041 = New _750_041DataTable
        ' Adding the table is the step that makes it reachable by name as "750_041", which is the
        ' name InitVars looks up after a clone.
        Tables.Add(dt750_041)


    End Sub

#End Region

#Region " ShouldSerialize "

    ''' <summary>
    ''' Returning False tells design-time serialization not to persist the Tables collection. The
    ''' table comes from InitClass instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same for Relations. InitClass adds no relations to this set.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

#End Region

#Region " Funzioni di gestione "
    ''' <summary>
    ''' Scans Tables and returns the first table whose runtime type is exactly objtype. A subclass
    ''' does not match, so GetType(_750_041DataTable) returns the typed table while
    ''' GetType(DataTableBase) returns Nothing. The match goes back as DataTableBase through an
    ''' implicit conversion, which throws InvalidCastException if objtype names a DataTable type
    ''' that does not derive from DataTableBase and such a table is present. An empty Tables
    ''' collection, or no match, gives Nothing.
    ''' </summary>
    Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim objTable As DataTable
        For Each objTable In Me.Tables
            ' Is compares the two Type objects by reference, and each runtime type has a single
            ' Type object. An objtype of Nothing matches no table, because GetType never returns
            ' Nothing.
            If objTable.GetType Is objtype Then Return objTable
        Next
        Return Nothing
    End Function

#End Region

#Region " Tabelle "

    ''' <summary>
    ''' Callers reach the typed columns, FindByKey and the typed rows through this property. Its
    ''' value is only as current as the last InitClass or InitVars call, because it returns the
    ''' field and not a lookup in Tables.
    ''' </summary>
    Public ReadOnly Property _750_041() As _750_041DataTable
        Get
            Return dt750_041
        End Get
    End Property

#End Region

    ''' <summary>
    ''' DataSet.Clone copies structure and no rows. The base result is cast to ds750_041, which
    ''' holds as long as the base creates an instance of this runtime type.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_041 = CType(MyBase.Clone, ds750_041)
        ' The clone's table and columns are new objects, so its fields have to be set from the
        ' clone's own Tables before its typed accessors return the right table.
        cln.InitVars()
        Return cln
    End Function

#Region " Classi delle tabelle "

    ''' <summary>
    ''' Represents the strongly named DataTable class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_041DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' There is one cached field per column. InitClass sets them on a new table, and InitVars
        ''' sets them on a table whose columns came from a schema or a clone. The typed properties
        ''' of the table and of bridator rows go through these fields, not through Columns by name.
        ''' </summary>
        Private dcFLAG As DataColumn
        ''' <summary>
        ''' DatVar and OraVar are strings, not date or time columns. The table does no date parsing,
        ''' and it compares and sorts them as text.
        ''' </summary>
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcCalc_R As DataColumn
        Private dcCodReg As DataColumn
        Private dcRegione As DataColumn
        Private dcCodAtt As DataColumn
        Private dcAltriCasi As DataColumn
        Private dcValTotPro As DataColumn
        Private dcImpTotRip As DataColumn
        Private dcRipTot As DataColumn
        Private dcImpRegRip As DataColumn
        Private dcValRegPro As DataColumn
        Private dcRipGEIE As DataColumn
        Private dcQuotaGeie As DataColumn
        Private dcDedRegio As DataColumn
        Private dcCalcGEIE As DataColumn
        Private dcBaseIrap As DataColumn
        Private dcCalcCodAliquota As DataColumn
        Private dcConvCodAli As DataColumn
        Private dcAgevTerr As DataColumn
        Private dcStampaXX As DataColumn
        Private dcAliManuale As DataColumn
        Private dcAliquota As DataColumn
        Private dcImpLorda As DataColumn
        Private dcSaldo As DataColumn
        Private dcValTotPro_Rid As DataColumn
        Private dcImpTotRip_Rid As DataColumn
        Private dcImpRegRip_Rid As DataColumn
        Private dcValRegPro_Rid As DataColumn
        Private dcQuotaGeie_Rid As DataColumn
        Private dcDedRegio_Rid As DataColumn
        Private dcCalcBaseIrap_Rid As DataColumn
        Private dcBaseIrap_Rid As DataColumn
        Private dcAliManuale_Rid As DataColumn
        Private dcAliquota_Rid As DataColumn
        Private dcImpNetta_Rid As DataColumn
        Private dcSaldo_Rid As DataColumn
        Private dcN1AccIrap As DataColumn
        Private dcN2AccIrap As DataColumn
        Private dcAbbattimento_CI As DataColumn
        Private dcImpNetta As DataColumn
        Private dcDedReg As DataColumn
        Private dcImpLorda_Rid As DataColumn
        Private dcDedReg_Rid As DataColumn
        Private dcCodDed1 As DataColumn
        Private dcImpCodDed1 As DataColumn
        Private dcCodDed2 As DataColumn
        Private dcImpCodDed2 As DataColumn
        Private dcCodDed3 As DataColumn
        Private dcImpCodDed3 As DataColumn
        Private dcCodDed4 As DataColumn
        Private dcImpCodDed4 As DataColumn
        Private dcCodDed5 As DataColumn
        Private dcImpCodDed5 As DataColumn
        Private dcCodDisp As DataColumn
        Private dcCodDet1 As DataColumn
        Private dcImpCodDet1 As DataColumn
        Private dcCodDet2 As DataColumn
        Private dcImpCodDet2 As DataColumn
        Private dcCodDet3 As DataColumn
        Private dcImpCodDet3 As DataColumn
        Private dcCodDet4 As DataColumn
        Private dcImpCodDet4 As DataColumn
        Private dcCodDet5 As DataColumn
        Private dcImpCodDet5 As DataColumn
        Private dcFlagGEIE As DataColumn
        Private dcCodCred1 As DataColumn
        Private dcImpCodCred1 As DataColumn
        Private dcCodCred2 As DataColumn
        Private dcImpCodCred2 As DataColumn
        Private dcCodCred3 As DataColumn
        Private dcImpCodCred3 As DataColumn
        Private dcCodCred4 As DataColumn
        Private dcImpCodCred4 As DataColumn
        Private dcCodCred5 As DataColumn
        Private dcImpCodCred5 As DataColumn
        Private dcCredReg As DataColumn
        Private dcCredReg_Rid As DataColumn
        Private dcImpCampione As DataColumn
        Private dcCredErog As DataColumn
        Private dcCredErogdiCui As DataColumn
        Private dcCalcValRegPro As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Used when a table is created from scratch. It builds the columns and the key, and then
        ''' sets five values inherited from DataTableBase. The constructor is Friend, so code
        ''' outside the assembly gets this table only through a set.
        ''' </summary>
        Friend Sub New()
            ' The set's InitVars and the deserialization constructor both find this table by the
            ' name "750_041". Renaming it here breaks those lookups, and InitVars then leaves the
            ' set's field as Nothing.
            MyBase.New("750_041")
            InitClass()

            'valorizza le tabelle di base

            NomeDatabase = "TELROTRO-2024"

            ' The other constructor sets the same five base values. A change to one of them has to
            ' be made in both, or tables built during deserialization will carry different values
            ' from new ones.
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0

            ProgramNs = "obbedor"

        End Sub

        Friend Sub New(ByVal table As DataTable)
            ' Only the table name is taken from the argument; bridator columns, key and rows are not
            ' copied. The caller has to supply the columns afterwards, as the deserialization path
            ' does with bridator merge, and then call InitVars.
            MyBase.New(table.TableName)

            'valorizza le tabelle di base

            NomeDatabase = "TELROTRO-2024"

            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0

            ProgramNs = "obbedor"
        End Sub


        ''' <summary>
        ''' Each column field is bound by name. A name missing from Columns leaves bridator field as
        ''' Nothing, and the typed properties that use it then fail. The names must match those
        ''' given in InitClass; renaming a column there and not here leaves the field unbound on
        ''' tables built from a schema.
        ''' </summary>
        Friend Sub InitVars()
            ' When no name matches exactly, Columns("name") falls back to a case-insensitive
            ' match. A schema column spelled "flag" therefore still binds to dcFLAG.
            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcChiaveMov = MyBase.Columns("ChiaveMov")
            dcCalc_R = MyBase.Columns("Calc_R")
            dcCodReg = MyBase.Columns("CodReg")
            dcRegione = MyBase.Columns("Regione")
            dcCodAtt = MyBase.Columns("CodAtt")
            dcAltriCasi = MyBase.Columns("AltriCasi")
            dcValTotPro = MyBase.Columns("ValTotPro")
            dcImpTotRip = MyBase.Columns("ImpTotRip")
            dcRipTot = MyBase.Columns("RipTot")
            dcImpRegRip = MyBase.Columns("ImpRegRip")
            dcValRegPro = MyBase.Columns("ValRegPro")
            dcRipGEIE = MyBase.Columns("RipGEIE")
            dcQuotaGeie = MyBase.Columns("QuotaGeie")
            dcDedRegio = MyBase.Columns("DedRegio")
            dcCalcGEIE = MyBase.Columns("CalcGEIE")
            dcBaseIrap = MyBase.Columns("BaseIrap")
            dcCalcCodAliquota = MyBase.Columns("CalcCodAliquota")
            dcConvCodAli = MyBase.Columns("ConvCodAli")
            dcAgevTerr = MyBase.Columns("AgevTerr")
            dcStampaXX = MyBase.Columns("StampaXX")
            dcAliManuale = MyBase.Columns("AliManuale")
            dcAliquota = MyBase.Columns("Aliquota")
            dcImpLorda = MyBase.Columns("ImpLorda")
            dcSaldo = MyBase.Columns("Saldo")
            dcValTotPro_Rid = MyBase.Columns("ValTotPro_Rid")
            dcImpTotRip_Rid = MyBase.Columns("ImpTotRip_Rid")
            dcImpRegRip_Rid = MyBase.Columns("ImpRegRip_Rid")
            dcValRegPro_Rid = MyBase.Columns("ValRegPro_Rid")
            dcQuotaGeie_Rid = MyBase.Columns("QuotaGeie_Rid")
            dcDedRegio_Rid = MyBase.Columns("DedRegio_Rid")
            dcCalcBaseIrap_Rid = MyBase.Columns("CalcBaseIrap_Rid")
            dcBaseIrap_Rid = MyBase.Columns("BaseIrap_Rid")
            dcAliManuale_Rid = MyBase.Columns("AliManuale_Rid")
            dcAliquota_Rid = MyBase.Columns("Aliquota_Rid")
            dcImpNetta_Rid = MyBase.Columns("ImpNetta_Rid")
            dcSaldo_Rid = MyBase.Columns("Saldo_Rid")
            dcN1AccIrap = MyBase.Columns("N1AccIrap")
            dcN2AccIrap = MyBase.Columns("N2AccIrap")
            dcAbbattimento_CI = MyBase.Columns("Abbattimento_CI")
            dcImpNetta = MyBase.Columns("ImpNetta")
            dcDedReg = MyBase.Columns("DedReg")
            dcImpLorda_Rid = MyBase.Columns("ImpLorda_Rid")
            dcDedReg_Rid = MyBase.Columns("DedReg_Rid")
            dcCodDed1 = MyBase.Columns("CodDed1")
            dcImpCodDed1 = MyBase.Columns("ImpCodDed1")
            dcCodDed2 = MyBase.Columns("CodDed2")
            dcImpCodDed2 = MyBase.Columns("ImpCodDed2")
            dcCodDed3 = MyBase.Columns("CodDed3")
            dcImpCodDed3 = MyBase.Columns("ImpCodDed3")
            dcCodDed4 = MyBase.Columns("CodDed4")
            dcImpCodDed4 = MyBase.Columns("ImpCodDed4")
            dcCodDed5 = MyBase.Columns("CodDed5")
            dcImpCodDed5 = MyBase.Columns("ImpCodDed5")
            dcCodDisp = MyBase.Columns("CodDisp")
            dcCodDet1 = MyBase.Columns("CodDet1")
            dcImpCodDet1 = MyBase.Columns("ImpCodDet1")
            dcCodDet2 = MyBase.Columns("CodDet2")
            dcImpCodDet2 = MyBase.Columns("ImpCodDet2")
            dcCodDet3 = MyBase.Columns("CodDet3")
            dcImpCodDet3 = MyBase.Columns("ImpCodDet3")
            dcCodDet4 = MyBase.Columns("CodDet4")
            dcImpCodDet4 = MyBase.Columns("ImpCodDet4")
            dcCodDet5 = MyBase.Columns("CodDet5")
            dcImpCodDet5 = MyBase.Columns("ImpCodDet5")
            dcFlagGEIE = MyBase.Columns("FlagGEIE")
            dcCodCred1 = MyBase.Columns("CodCred1")
            dcImpCodCred1 = MyBase.Columns("ImpCodCred1")
            dcCodCred2 = MyBase.Columns("CodCred2")
            dcImpCodCred2 = MyBase.Columns("ImpCodCred2")
            dcCodCred3 = MyBase.Columns("CodCred3")
            dcImpCodCred3 = MyBase.Columns("ImpCodCred3")
            dcCodCred4 = MyBase.Columns("CodCred4")
            dcImpCodCred4 = MyBase.Columns("ImpCodCred4")
            dcCodCred5 = MyBase.Columns("CodCred5")
            dcImpCodCred5 = MyBase.Columns("ImpCodCred5")
            dcCredReg = MyBase.Columns("CredReg")
            dcCredReg_Rid = MyBase.Columns("CredReg_Rid")
            dcImpCampione = MyBase.Columns("ImpCampione")
            dcCredErog = MyBase.Columns("CredErog")
            dcCredErogdiCui = MyBase.Columns("CredErogdiCui")
            dcCalcValRegPro = MyBase.Columns("CalcValRegPro")
            ' The last three bindings are the fifth key column, the auto-increment counter and the
            ' required integer column. FindByKey, automatic numbering and the null check on add
            ' all depend on them.
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        ''' <summary>
        ''' Builds the columns in a fixed order, which becomes their order in Columns and in
        ''' ItemArray. Inserting a column shifts the position of every later one for code that reads
        ''' rows by index. Every column uses MappingType.Element with no expression, so all values
        ''' are stored rather than computed. A second call on the same table would fail at the first
        ''' Columns.Add with a DuplicateNameException.
        ''' </summary>
        Private Sub InitClass()
            ' MaxLength limits what the cell accepts. With 1, storing "AB" throws
            ' ArgumentException, while a single character passes. A table built from a schema
            ' takes its limits from that schema and not from these lines.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)

            ' DatVar holds at most 6 characters and OraVar at most 4. A seventh character in
            ' DatVar is rejected when the value is written to the row.
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)

            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)

            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)

            dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreDic.MaxLength = 4
            ' The "PK" extended property is metadata for other code and creates no key on bridator own.
            ' The key used by Find and by the uniqueness check is the constraint added at the end
            ' of this method, and that key also includes Sys_NumArc, which carries no "PK" entry.
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreDic)

            dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' ChiavePadreCustom and ChiaveCustom accept at most 3 characters, and ChiavePadreDic
            ' and ChiaveMov at most 4. Because all four are key columns, a value that is too long
            ' fails when it is written, before the row ever reaches the uniqueness check.
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreCustom)

            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)

            dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveMov)

            ' The column accepts any Int16. The 0-or-1 limit exists only in the row setter, so
            ' Merge, ItemArray or a direct indexer write can store any other value, and the getter
            ' returns it unchanged.
            dcCalc_R = New DataColumn("Calc_R", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_R)

            ' CodReg and Regione are independent text columns of 2 and 25 characters. Nothing in
            ' the table keeps one consistent with the other.
            dcCodReg = New DataColumn("CodReg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodReg.MaxLength = 2
            MyBase.Columns.Add(dcCodReg)

            dcRegione = New DataColumn("Regione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRegione.MaxLength = 25
            MyBase.Columns.Add(dcRegione)

            dcCodAtt = New DataColumn("CodAtt", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodAtt.MaxLength = 5
            MyBase.Columns.Add(dcCodAtt)

            ' The column accepts any Int16. The row setter narrows it to 0, 2 or 3.
            dcAltriCasi = New DataColumn("AltriCasi", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAltriCasi)

            ' ValTotPro and ImpTotRip are Decimal and keep fractions. Many of the amount columns
            ' below are Int64 and hold whole numbers only.
            dcValTotPro = New DataColumn("ValTotPro", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValTotPro)

            dcImpTotRip = New DataColumn("ImpTotRip", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpTotRip)

            ' RipTot is an Int16 whose row setter allows only 0 or 1.
            dcRipTot = New DataColumn("RipTot", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRipTot)

            ' ImpRegRip is Decimal, while ImpRegRip_Rid further down is Int64, so the two columns
            ' do not share a type.
            dcImpRegRip = New DataColumn("ImpRegRip", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpRegRip)

            ' ValRegPro, QuotaGeie, DedRegio and BaseIrap are Int64, and their row properties are
            ' Long.
            dcValRegPro = New DataColumn("ValRegPro", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValRegPro)

            dcRipGEIE = New DataColumn("RipGEIE", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRipGEIE)

            dcQuotaGeie = New DataColumn("QuotaGeie", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuotaGeie)

            dcDedRegio = New DataColumn("DedRegio", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedRegio)

            ' CalcGEIE, like RipGEIE above, is an Int16 whose row setter does no list check.
            dcCalcGEIE = New DataColumn("CalcGEIE", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcGEIE)

            dcBaseIrap = New DataColumn("BaseIrap", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcBaseIrap)

            ' The column accepts any Int16. The row setter allows only 0 and 3.
            dcCalcCodAliquota = New DataColumn("CalcCodAliquota", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcCodAliquota)

            ' ConvCodAli holds one character and AgevTerr up to six. Longer values fail on write
            ' with ArgumentException.
            dcConvCodAli = New DataColumn("ConvCodAli", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcConvCodAli.MaxLength = 1
            MyBase.Columns.Add(dcConvCodAli)

            dcAgevTerr = New DataColumn("AgevTerr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAgevTerr.MaxLength = 6
            MyBase.Columns.Add(dcAgevTerr)

            ' StampaXX is an Int16 whose row setter allows only 0 or 1.
            dcStampaXX = New DataColumn("StampaXX", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStampaXX)

            ' AliManuale has no list check in its setter, and the Aliquota column that follows is
            ' Decimal.
            dcAliManuale = New DataColumn("AliManuale", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAliManuale)

            dcAliquota = New DataColumn("Aliquota", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAliquota)

            dcImpLorda = New DataColumn("ImpLorda", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpLorda)

            dcSaldo = New DataColumn("Saldo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSaldo)

            ' ValTotPro_Rid is Int64, while ValTotPro above is Decimal.
            dcValTotPro_Rid = New DataColumn("ValTotPro_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValTotPro_Rid)

            ' ImpTotRip_Rid keeps the Decimal type of ImpTotRip, unlike the other _Rid amount
            ' columns around it, which are Int64.
            dcImpTotRip_Rid = New DataColumn("ImpTotRip_Rid", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpTotRip_Rid)

            dcImpRegRip_Rid = New DataColumn("ImpRegRip_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpRegRip_Rid)

            dcValRegPro_Rid = New DataColumn("ValRegPro_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValRegPro_Rid)

            dcQuotaGeie_Rid = New DataColumn("QuotaGeie_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcQuotaGeie_Rid)

            dcDedRegio_Rid = New DataColumn("DedRegio_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedRegio_Rid)

            ' CalcBaseIrap_Rid and AliManuale_Rid are Int16 columns whose row setters accept any
            ' value.
            dcCalcBaseIrap_Rid = New DataColumn("CalcBaseIrap_Rid", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcBaseIrap_Rid)

            dcBaseIrap_Rid = New DataColumn("BaseIrap_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcBaseIrap_Rid)

            dcAliManuale_Rid = New DataColumn("AliManuale_Rid", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAliManuale_Rid)

            dcAliquota_Rid = New DataColumn("Aliquota_Rid", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAliquota_Rid)

            dcImpNetta_Rid = New DataColumn("ImpNetta_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpNetta_Rid)

            dcSaldo_Rid = New DataColumn("Saldo_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSaldo_Rid)

            ' N1AccIrap and N2AccIrap are Decimal, so their row properties go through GetFieldDec
            ' rather than GetFieldlong.
            dcN1AccIrap = New DataColumn("N1AccIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1AccIrap)

            dcN2AccIrap = New DataColumn("N2AccIrap", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN2AccIrap)

            ' Abbattimento_CI, ImpNetta and DedReg are Int64, and their row properties are Long.
            dcAbbattimento_CI = New DataColumn("Abbattimento_CI", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAbbattimento_CI)

            dcImpNetta = New DataColumn("ImpNetta", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpNetta)

            dcDedReg = New DataColumn("DedReg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedReg)

            dcImpLorda_Rid = New DataColumn("ImpLorda_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpLorda_Rid)

            dcDedReg_Rid = New DataColumn("DedReg_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedReg_Rid)

            ' Each of the five CodDed codes holds up to 6 characters, and each amount sits in its
            ' own Int64 column. Code that walks the slots has to name all five columns, because
            ' nothing groups them.
            dcCodDed1 = New DataColumn("CodDed1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodDed1.MaxLength = 6
            MyBase.Columns.Add(dcCodDed1)

            dcImpCodDed1 = New DataColumn("ImpCodDed1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodDed1)

            dcCodDed2 = New DataColumn("CodDed2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodDed2.MaxLength = 6
            MyBase.Columns.Add(dcCodDed2)

            dcImpCodDed2 = New DataColumn("ImpCodDed2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodDed2)

            dcCodDed3 = New DataColumn("CodDed3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodDed3.MaxLength = 6
            MyBase.Columns.Add(dcCodDed3)

            dcImpCodDed3 = New DataColumn("ImpCodDed3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodDed3)

            dcCodDed4 = New DataColumn("CodDed4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodDed4.MaxLength = 6
            MyBase.Columns.Add(dcCodDed4)

            dcImpCodDed4 = New DataColumn("ImpCodDed4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodDed4)

            dcCodDed5 = New DataColumn("CodDed5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodDed5.MaxLength = 6
            MyBase.Columns.Add(dcCodDed5)

            dcImpCodDed5 = New DataColumn("ImpCodDed5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodDed5)

            ' This is a single 6-character code with no amount column of bridator own.
            dcCodDisp = New DataColumn("CodDisp", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodDisp.MaxLength = 6
            MyBase.Columns.Add(dcCodDisp)

            ' The CodDet group repeats the CodDed layout: five 6-character codes, each followed by
            ' an Int64 amount column.
            dcCodDet1 = New DataColumn("CodDet1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodDet1.MaxLength = 6
            MyBase.Columns.Add(dcCodDet1)

            dcImpCodDet1 = New DataColumn("ImpCodDet1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodDet1)

            dcCodDet2 = New DataColumn("CodDet2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodDet2.MaxLength = 6
            MyBase.Columns.Add(dcCodDet2)

            dcImpCodDet2 = New DataColumn("ImpCodDet2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodDet2)

            dcCodDet3 = New DataColumn("CodDet3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodDet3.MaxLength = 6
            MyBase.Columns.Add(dcCodDet3)

            dcImpCodDet3 = New DataColumn("ImpCodDet3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodDet3)

            dcCodDet4 = New DataColumn("CodDet4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodDet4.MaxLength = 6
            MyBase.Columns.Add(dcCodDet4)

            dcImpCodDet4 = New DataColumn("ImpCodDet4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodDet4)

            dcCodDet5 = New DataColumn("CodDet5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodDet5.MaxLength = 6
            MyBase.Columns.Add(dcCodDet5)

            dcImpCodDet5 = New DataColumn("ImpCodDet5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodDet5)

            ' FlagGEIE is an Int16 whose row setter allows only 0 or 1.
            dcFlagGEIE = New DataColumn("FlagGEIE", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFlagGEIE)

            ' The CodCred group has the same layout: five 6-character codes, each followed by an
            ' Int64 amount.
            dcCodCred1 = New DataColumn("CodCred1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred1.MaxLength = 6
            MyBase.Columns.Add(dcCodCred1)

            dcImpCodCred1 = New DataColumn("ImpCodCred1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodCred1)

            dcCodCred2 = New DataColumn("CodCred2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred2.MaxLength = 6
            MyBase.Columns.Add(dcCodCred2)

            dcImpCodCred2 = New DataColumn("ImpCodCred2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodCred2)

            dcCodCred3 = New DataColumn("CodCred3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred3.MaxLength = 6
            MyBase.Columns.Add(dcCodCred3)

            dcImpCodCred3 = New DataColumn("ImpCodCred3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodCred3)

            dcCodCred4 = New DataColumn("CodCred4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred4.MaxLength = 6
            MyBase.Columns.Add(dcCodCred4)

            dcImpCodCred4 = New DataColumn("ImpCodCred4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodCred4)

            dcCodCred5 = New DataColumn("CodCred5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred5.MaxLength = 6
            MyBase.Columns.Add(dcCodCred5)

            dcImpCodCred5 = New DataColumn("ImpCodCred5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCodCred5)

            ' CredReg, CredReg_Rid, ImpCampione, CredErog and CredErogdiCui are Int64 columns.
            ' Nothing in the table relates their values to one another.
            dcCredReg = New DataColumn("CredReg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCredReg)

            dcCredReg_Rid = New DataColumn("CredReg_Rid", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCredReg_Rid)

            dcImpCampione = New DataColumn("ImpCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCampione)

            dcCredErog = New DataColumn("CredErog", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCredErog)

            dcCredErogdiCui = New DataColumn("CredErogdiCui", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCredErogdiCui)

            ' CalcValRegPro is an Int16 whose row setter accepts any value.
            dcCalcValRegPro = New DataColumn("CalcValRegPro", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcValRegPro)

            ' Sys_NumArc is the fifth key column and holds at most 3 characters.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)

            ' A new row receives the next counter value: 1 for the first row, then 2, 3 and so on.
            ' The column is not part of the key and has no unique constraint, so values written
            ' explicitly can repeat.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)

            ' Sys_NumDic has no default value and does not allow DBNull. While constraints are
            ' enforced, adding a row without setting it fails with NoNullAllowedException.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)

            ' The key has five columns, in this order: ChiavePadreDic, ChiavePadreCustom,
            ' ChiaveCustom, ChiaveMov, Sys_NumArc. FindByKey passes bridator values in the same order.
            ' True makes it the primary key, which also makes these five columns refuse DBNull.
            ' String keys compare according to the table's CaseSensitive setting, so unless that
            ' is switched on, "ab" and "AB" in the same position count as the same key.
            Dim Constraint As UniqueConstraint = _
                New UniqueConstraint("Uqc750_041", New DataColumn() {dcChiavePadreDic, _
                        dcChiavePadreCustom, dcChiaveCustom, dcChiaveMov, dcSys_NumArc}, True)
            ' The constraint is added after every column exists, because it refers to five of
            ' them. A table built from a schema gets bridator key from that schema instead.
            MyBase.Constraints.Add(Constraint)

        End Sub

        ''' <summary>
        ''' Code outside the table uses these accessors for filters, sorting or binding by column
        ''' object. Each returns the same DataColumn until InitVars rebinds the fields, for example
        ''' after Clone.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreDicColumn() As DataColumn
            Get
                Return dcChiavePadreDic
            End Get
        End Property

        Public ReadOnly Property ChiavePadreCustomColumn() As DataColumn
            Get
                Return dcChiavePadreCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveMovColumn() As DataColumn
            Get
                Return dcChiaveMov
            End Get
        End Property

        Public ReadOnly Property Calc_RColumn() As DataColumn
            Get
                Return dcCalc_R
            End Get
        End Property

        Public ReadOnly Property CodRegColumn() As DataColumn
            Get
                Return dcCodReg
            End Get
        End Property

        Public ReadOnly Property RegioneColumn() As DataColumn
            Get
                Return dcRegione
            End Get
        End Property

        Public ReadOnly Property CodAttColumn() As DataColumn
            Get
                Return dcCodAtt
            End Get
        End Property

        Public ReadOnly Property AltriCasiColumn() As DataColumn
            Get
                Return dcAltriCasi
            End Get
        End Property

        Public ReadOnly Property ValTotProColumn() As DataColumn
            Get
                Return dcValTotPro
            End Get
        End Property

        Public ReadOnly Property ImpTotRipColumn() As DataColumn
            Get
                Return dcImpTotRip
            End Get
        End Property

        Public ReadOnly Property RipTotColumn() As DataColumn
            Get
                Return dcRipTot
            End Get
        End Property

        Public ReadOnly Property ImpRegRipColumn() As DataColumn
            Get
                Return dcImpRegRip
            End Get
        End Property

        Public ReadOnly Property ValRegProColumn() As DataColumn
            Get
                Return dcValRegPro
            End Get
        End Property

        Public ReadOnly Property RipGEIEColumn() As DataColumn
            Get
                Return dcRipGEIE
            End Get
        End Property

        Public ReadOnly Property QuotaGeieColumn() As DataColumn
            Get
                Return dcQuotaGeie
            End Get
        End Property

        Public ReadOnly Property DedRegioColumn() As DataColumn
            Get
                Return dcDedRegio
            End Get
        End Property

        Public ReadOnly Property CalcGEIEColumn() As DataColumn
            Get
                Return dcCalcGEIE
            End Get
        End Property

        Public ReadOnly Property BaseIrapColumn() As DataColumn
            Get
                Return dcBaseIrap
            End Get
        End Property

        Public ReadOnly Property CalcCodAliquotaColumn() As DataColumn
            Get
                Return dcCalcCodAliquota
            End Get
        End Property

        Public ReadOnly Property ConvCodAliColumn() As DataColumn
            Get
                Return dcConvCodAli
            End Get
        End Property

        Public ReadOnly Property AgevTerrColumn() As DataColumn
            Get
                Return dcAgevTerr
            End Get
        End Property

        Public ReadOnly Property StampaXXColumn() As DataColumn
            Get
                Return dcStampaXX
            End Get
        End Property

        Public ReadOnly Property AliManualeColumn() As DataColumn
            Get
                Return dcAliManuale
            End Get
        End Property

        Public ReadOnly Property AliquotaColumn() As DataColumn
            Get
                Return dcAliquota
            End Get
        End Property

        Public ReadOnly Property ImpLordaColumn() As DataColumn
            Get
                Return dcImpLorda
            End Get
        End Property

        Public ReadOnly Property SaldoColumn() As DataColumn
            Get
                Return dcSaldo
            End Get
        End Property

        Public ReadOnly Property ValTotPro_RidColumn() As DataColumn
            Get
                Return dcValTotPro_Rid
            End Get
        End Property

        Public ReadOnly Property ImpTotRip_RidColumn() As DataColumn
            Get
                Return dcImpTotRip_Rid
            End Get
        End Property

        Public ReadOnly Property ImpRegRip_RidColumn() As DataColumn
            Get
                Return dcImpRegRip_Rid
            End Get
        End Property

        Public ReadOnly Property ValRegPro_RidColumn() As DataColumn
            Get
                Return dcValRegPro_Rid
            End Get
        End Property

        Public ReadOnly Property QuotaGeie_RidColumn() As DataColumn
            Get
                Return dcQuotaGeie_Rid
            End Get
        End Property

        Public ReadOnly Property DedRegio_RidColumn() As DataColumn
            Get
                Return dcDedRegio_Rid
            End Get
        End Property

        Public ReadOnly Property CalcBaseIrap_RidColumn() As DataColumn
            Get
                Return dcCalcBaseIrap_Rid
            End Get
        End Property

        Public ReadOnly Property BaseIrap_RidColumn() As DataColumn
            Get
                Return dcBaseIrap_Rid
            End Get
        End Property

        Public ReadOnly Property AliManuale_RidColumn() As DataColumn
            Get
                Return dcAliManuale_Rid
            End Get
        End Property

        Public ReadOnly Property Aliquota_RidColumn() As DataColumn
            Get
                Return dcAliquota_Rid
            End Get
        End Property

        Public ReadOnly Property ImpNetta_RidColumn() As DataColumn
            Get
                Return dcImpNetta_Rid
            End Get
        End Property

        Public ReadOnly Property Saldo_RidColumn() As DataColumn
            Get
                Return dcSaldo_Rid
            End Get
        End Property

        Public ReadOnly Property N1AccIrapColumn() As DataColumn
            Get
                Return dcN1AccIrap
            End Get
        End Property

        Public ReadOnly Property N2AccIrapColumn() As DataColumn
            Get
                Return dcN2AccIrap
            End Get
        End Property

        Public ReadOnly Property Abbattimento_CIColumn() As DataColumn
            Get
                Return dcAbbattimento_CI
            End Get
        End Property

        Public ReadOnly Property ImpNettaColumn() As DataColumn
            Get
                Return dcImpNetta
            End Get
        End Property

        Public ReadOnly Property DedRegColumn() As DataColumn
            Get
                Return dcDedReg
            End Get
        End Property

        Public ReadOnly Property ImpLorda_RidColumn() As DataColumn
            Get
                Return dcImpLorda_Rid
            End Get
        End Property

        Public ReadOnly Property DedReg_RidColumn() As DataColumn
            Get
                Return dcDedReg_Rid
            End Get
        End Property

        Public ReadOnly Property CodDed1Column() As DataColumn
            Get
                Return dcCodDed1
            End Get
        End Property

        Public ReadOnly Property ImpCodDed1Column() As DataColumn
            Get
                Return dcImpCodDed1
            End Get
        End Property

        Public ReadOnly Property CodDed2Column() As DataColumn
            Get
                Return dcCodDed2
            End Get
        End Property

        Public ReadOnly Property ImpCodDed2Column() As DataColumn
            Get
                Return dcImpCodDed2
            End Get
        End Property

        Public ReadOnly Property CodDed3Column() As DataColumn
            Get
                Return dcCodDed3
            End Get
        End Property

        Public ReadOnly Property ImpCodDed3Column() As DataColumn
            Get
                Return dcImpCodDed3
            End Get
        End Property

        Public ReadOnly Property CodDed4Column() As DataColumn
            Get
                Return dcCodDed4
            End Get
        End Property

        Public ReadOnly Property ImpCodDed4Column() As DataColumn
            Get
                Return dcImpCodDed4
            End Get
        End Property

        Public ReadOnly Property CodDed5Column() As DataColumn
            Get
                Return dcCodDed5
            End Get
        End Property

        Public ReadOnly Property ImpCodDed5Column() As DataColumn
            Get
                Return dcImpCodDed5
            End Get
        End Property

        Public ReadOnly Property CodDispColumn() As DataColumn
            Get
                Return dcCodDisp
            End Get
        End Property

        Public ReadOnly Property CodDet1Column() As DataColumn
            Get
                Return dcCodDet1
            End Get
        End Property

        Public ReadOnly Property ImpCodDet1Column() As DataColumn
            Get
                Return dcImpCodDet1
            End Get
        End Property

        Public ReadOnly Property CodDet2Column() As DataColumn
            Get
                Return dcCodDet2
            End Get
        End Property

        Public ReadOnly Property ImpCodDet2Column() As DataColumn
            Get
                Return dcImpCodDet2
            End Get
        End Property

        Public ReadOnly Property CodDet3Column() As DataColumn
            Get
                Return dcCodDet3
            End Get
        End Property

        Public ReadOnly Property ImpCodDet3Column() As DataColumn
            Get
                Return dcImpCodDet3
            End Get
        End Property

        Public ReadOnly Property CodDet4Column() As DataColumn
            Get
                Return dcCodDet4
            End Get
        End Property

        Public ReadOnly Property ImpCodDet4Column() As DataColumn
            Get
                Return dcImpCodDet4
            End Get
        End Property

        Public ReadOnly Property CodDet5Column() As DataColumn
            Get
                Return dcCodDet5
            End Get
        End Property

        Public ReadOnly Property ImpCodDet5Column() As DataColumn
            Get
                Return dcImpCodDet5
            End Get
        End Property

        Public ReadOnly Property FlagGEIEColumn() As DataColumn
            Get
                Return dcFlagGEIE
            End Get
        End Property

        Public ReadOnly Property CodCred1Column() As DataColumn
            Get
                Return dcCodCred1
            End Get
        End Property

        Public ReadOnly Property ImpCodCred1Column() As DataColumn
            Get
                Return dcImpCodCred1
            End Get
        End Property

        Public ReadOnly Property CodCred2Column() As DataColumn
            Get
                Return dcCodCred2
            End Get
        End Property

        Public ReadOnly Property ImpCodCred2Column() As DataColumn
            Get
                Return dcImpCodCred2
            End Get
        End Property

        Public ReadOnly Property CodCred3Column() As DataColumn
            Get
                Return dcCodCred3
            End Get
        End Property

        Public ReadOnly Property ImpCodCred3Column() As DataColumn
            Get
                Return dcImpCodCred3
            End Get
        End Property

        Public ReadOnly Property CodCred4Column() As DataColumn
            Get
                Return dcCodCred4
            End Get
        End Property

        Public ReadOnly Property ImpCodCred4Column() As DataColumn
            Get
                Return dcImpCodCred4
            End Get
        End Property

        Public ReadOnly Property CodCred5Column() As DataColumn
            Get
                Return dcCodCred5
            End Get
        End Property

        Public ReadOnly Property ImpCodCred5Column() As DataColumn
            Get
                Return dcImpCodCred5
            End Get
        End Property

        Public ReadOnly Property CredRegColumn() As DataColumn
            Get
                Return dcCredReg
            End Get
        End Property

        Public ReadOnly Property CredReg_RidColumn() As DataColumn
            Get
                Return dcCredReg_Rid
            End Get
        End Property

        Public ReadOnly Property ImpCampioneColumn() As DataColumn
            Get
                Return dcImpCampione
            End Get
        End Property

        Public ReadOnly Property CredErogColumn() As DataColumn
            Get
                Return dcCredErog
            End Get
        End Property

        Public ReadOnly Property CredErogdiCuiColumn() As DataColumn
            Get
                Return dcCredErogdiCui
            End Get
        End Property

        Public ReadOnly Property CalcValRegProColumn() As DataColumn
            Get
                Return dcCalcValRegPro
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Rows.Count includes rows marked Deleted that have not been accepted yet. A loop from 0
        ''' to Count - 1 through Item can therefore reach rows whose fields throw
        ''' DeletedRowInaccessibleException.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Returns the row at that position in Rows. An index below 0, or at Count or above, throws
        ''' IndexOutOfRangeException. The cast holds because this table creates its rows through
        ''' NewRowFromBuilder.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_041Row
            Get
                Return CType(MyBase.Rows(index), _750_041Row)
            End Get
        End Property

        ''' <summary>
        ''' DataTable.Clone copies columns and constraints but no rows. The result is cast to this
        ''' type, which holds as long as the base produces an instance of the same runtime type.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_041DataTable = CType(MyBase.Clone, _750_041DataTable)
            ' The column fields are rebound to the columns held by the clone, so bridator typed
            ' properties read the clone's own columns.
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' NewRow builds the row through NewRowFromBuilder, so the cast holds. The row is detached:
        ''' it has the table's columns but is not in Rows, FindByKey cannot find it, and the key is
        ''' not checked until Add_750_041Row.
        ''' </summary>
        Public Function New_750_041Row() As _750_041Row
            Return CType(NewRow, _750_041Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once, which is equivalent to Delete
        ''' followed by AcceptChanges. No Deleted row is left behind for change tracking to report.
        ''' </summary>
        Public Sub Remove_750_041Row(ByVal row As _750_041Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding checks the row against the table. A repeated five-part key raises
        ''' ConstraintException, and a row that already belongs to a table raises ArgumentException.
        ''' The row should come from New_750_041Row of this same table.
        ''' </summary>
        Public Sub Add_750_041Row(ByVal row As _750_041Row)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' For Each over the table yields the entries of Rows as objects, which can be cast to
        ''' _750_041Row. Rows marked Deleted are included.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' DataTable creates every row of this table here, whether through NewRow, Merge, ImportRow
        ''' or loading. That is why the casts to _750_041Row elsewhere in the class hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_041Row(builder)
        End Function

        ''' <summary>
        ''' Reports the typed row class to DataTable, which uses it to create row arrays of that
        ''' element type.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_041Row)
        End Function

        ''' <summary>
        ''' Rows.Find searches the primary key index with the values in key order, so the five
        ''' arguments have to follow the column order of the constraint. It returns Nothing when no
        ''' row matches, and it throws MissingPrimaryKeyException on a table without a primary key.
        ''' Example: a row keyed "A001", "B01", "C01", "D001", "E01" is returned for exactly those
        ''' five values in that order, and not when two of them are swapped.
        ''' </summary>
        Overloads Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc As String) As _750_041Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_041Row)
        End Function
    End Class

    ''' <summary>
    ''' Typed row of the 750_041 table. Each property follows the same three steps: read the cell
    ''' into a local, pass it and the column name to a helper of the base row class, and assign the
    ''' local back to the cell. Because of that last step, the getters write to the row as well as
    ''' read it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_041Row
        Inherits DataRowBase

        ''' <summary>
        ''' Owning table, cast once in the constructor. Each property gets its DataColumn from here,
        ''' so a property called while the table's column fields are unbound passes Nothing to the
        ''' row indexer, which throws ArgumentNullException.
        ''' </summary>
        Private dt750_041 As _750_041DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is the table whose NewRowFromBuilder created this row. The reference stays
            ' the same after the row is removed from that table.
            dt750_041 = CType(Me.Table, _750_041DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                ' The DataColumn object serves for both the read and the write-back, so the cell
                ' is not looked up by name. The column name reaches GetFieldString only as an
                ' argument.
                Dim idxCol As DataColumn = dt750_041.FLAGColumn
                Dim OGFLAG As Object = Me(idxCol)
                ' GetFieldString turns the raw cell into the string returned. The cell can be
                ' DBNull on a row whose FLAG was never set, since InitClass gives the column no
                ' default.
                Dim f As String = Me.GetFieldString(OGFLAG, dt750_041.FLAGColumn.ColumnName)
                ' The write-back is an ordinary assignment to the row. ColumnChanging and
                ' ColumnChanged fire, and the cell keeps whatever OGFLAG holds after
                ' GetFieldString returns. On a Deleted row, the read above has already thrown
                ' DeletedRowInaccessibleException.
                Me(idxCol) = OGFLAG
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.FLAGColumn
                Dim OGFLAG As Object = Me(idxCol)
                ' SetField works on OGFLAG, and the next line stores OGFLAG as it stands
                ' afterwards. If the value reaching the cell is longer than 1 character, that
                ' assignment throws ArgumentException.
                Me.SetField(OGFLAG, value, dt750_041.FLAGColumn.ColumnName)
                Me(idxCol) = OGFLAG
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Dim idxCol As DataColumn = dt750_041.DatVarColumn
                Dim OGDatVar As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGDatVar, dt750_041.DatVarColumn.ColumnName)
                Me(idxCol) = OGDatVar
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.DatVarColumn
                Dim OGDatVar As Object = Me(idxCol)
                ' DatVar has MaxLength 6. A 7-character value that reaches the write-back fails
                ' there with ArgumentException, after SetField has already run.
                Me.SetField(OGDatVar, value, dt750_041.DatVarColumn.ColumnName)
                Me(idxCol) = OGDatVar
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Dim idxCol As DataColumn = dt750_041.OraVarColumn
                Dim OGOraVar As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGOraVar, dt750_041.OraVarColumn.ColumnName)
                Me(idxCol) = OGOraVar
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.OraVarColumn
                Dim OGOraVar As Object = Me(idxCol)
                Me.SetField(OGOraVar, value, dt750_041.OraVarColumn.ColumnName)
                Me(idxCol) = OGOraVar
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Dim idxCol As DataColumn = dt750_041.FlagEditColumn
                Dim OGFlagEdit As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGFlagEdit, dt750_041.FlagEditColumn.ColumnName)
                Me(idxCol) = OGFlagEdit
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.FlagEditColumn
                Dim OGFlagEdit As Object = Me(idxCol)
                Me.SetField(OGFlagEdit, value, dt750_041.FlagEditColumn.ColumnName)
                Me(idxCol) = OGFlagEdit
            End Set
        End Property

        Public Property ChiavePadreDic() As String
            Get
                Dim idxCol As DataColumn = dt750_041.ChiavePadreDicColumn
                Dim OGChiavePadreDic As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGChiavePadreDic, dt750_041.ChiavePadreDicColumn.ColumnName)
                Me(idxCol) = OGChiavePadreDic
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.ChiavePadreDicColumn
                Dim OGChiavePadreDic As Object = Me(idxCol)
                ' Changing a key value on a row that is already in the table re-checks the primary
                ' key when this write ends. Giving two rows the same five key values therefore
                ' throws ConstraintException here, and storing DBNull fails because key columns
                ' refuse it.
                Me.SetField(OGChiavePadreDic, value, dt750_041.ChiavePadreDicColumn.ColumnName)
                Me(idxCol) = OGChiavePadreDic
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Dim idxCol As DataColumn = dt750_041.ChiavePadreCustomColumn
                Dim OGChiavePadreCustom As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGChiavePadreCustom, dt750_041.ChiavePadreCustomColumn.ColumnName)
                Me(idxCol) = OGChiavePadreCustom
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.ChiavePadreCustomColumn
                Dim OGChiavePadreCustom As Object = Me(idxCol)
                ' The write-back rejects anything longer than 3 characters. For example, "ABCD"
                ' throws ArgumentException, and the row keeps its old key value.
                Me.SetField(OGChiavePadreCustom, value, dt750_041.ChiavePadreCustomColumn.ColumnName)
                Me(idxCol) = OGChiavePadreCustom
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Dim idxCol As DataColumn = dt750_041.ChiaveCustomColumn
                Dim OGChiaveCustom As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGChiaveCustom, dt750_041.ChiaveCustomColumn.ColumnName)
                Me(idxCol) = OGChiaveCustom
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.ChiaveCustomColumn
                Dim OGChiaveCustom As Object = Me(idxCol)
                Me.SetField(OGChiaveCustom, value, dt750_041.ChiaveCustomColumn.ColumnName)
                Me(idxCol) = OGChiaveCustom
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Dim idxCol As DataColumn = dt750_041.ChiaveMovColumn
                Dim OGChiaveMov As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGChiaveMov, dt750_041.ChiaveMovColumn.ColumnName)
                Me(idxCol) = OGChiaveMov
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.ChiaveMovColumn
                Dim OGChiaveMov As Object = Me(idxCol)
                ' The primary key index is updated by this write, so FindByKey finds the row under
                ' its new ChiaveMov and no longer under the old one.
                Me.SetField(OGChiaveMov, value, dt750_041.ChiaveMovColumn.ColumnName)
                Me(idxCol) = OGChiaveMov
            End Set
        End Property

        Public Property Calc_R() As Int16
            Get
                Dim idxCol As DataColumn = dt750_041.Calc_RColumn
                Dim OGCalc_R As Object = Me(idxCol)
                Dim f As Int16 = Me.GetFieldShort(OGCalc_R, dt750_041.Calc_RColumn.ColumnName)
                Me(idxCol) = OGCalc_R
                Return f
            End Get
            Set(ByVal value As Int16)
                ' The check tests whether the number's text occurs inside "0|1". A value of 1
                ' gives "1", which is found, so the cell is written; 2 gives "2", which is not. No
                ' Int16 other than 0 and 1 produces text that occurs in that string, so the test
                ' acts as a list of two values.
                If Not "0|1".Contains(value.ToString) Then
                    ' When a value is rejected, a modal message box names the value and the
                    ' column, and the setter returns without an exception. The cell keeps its
                    ' previous value, so a caller that needs to know must read the property back.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_R della tabella 750_041", value.ToString))
                Else
                    Dim idxCol As DataColumn = dt750_041.Calc_RColumn
                    Dim OGCalc_R As Object = Me(idxCol)
                    Me.SetField(OGCalc_R, value, dt750_041.Calc_RColumn.ColumnName)
                    Me(idxCol) = OGCalc_R
                End If
            End Set
        End Property

        Public Property CodReg() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodRegColumn
                Dim OGCodReg As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodReg, dt750_041.CodRegColumn.ColumnName)
                Me(idxCol) = OGCodReg
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodRegColumn
                Dim OGCodReg As Object = Me(idxCol)
                Me.SetField(OGCodReg, value, dt750_041.CodRegColumn.ColumnName)
                Me(idxCol) = OGCodReg
            End Set
        End Property

        Public Property Regione() As String
            Get
                Dim idxCol As DataColumn = dt750_041.RegioneColumn
                Dim OGRegione As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGRegione, dt750_041.RegioneColumn.ColumnName)
                Me(idxCol) = OGRegione
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.RegioneColumn
                Dim OGRegione As Object = Me(idxCol)
                Me.SetField(OGRegione, value, dt750_041.RegioneColumn.ColumnName)
                Me(idxCol) = OGRegione
            End Set
        End Property

        Public Property CodAtt() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodAttColumn
                Dim OGCodAtt As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodAtt, dt750_041.CodAttColumn.ColumnName)
                Me(idxCol) = OGCodAtt
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodAttColumn
                Dim OGCodAtt As Object = Me(idxCol)
                Me.SetField(OGCodAtt, value, dt750_041.CodAttColumn.ColumnName)
                Me(idxCol) = OGCodAtt
            End Set
        End Property

        Public Property AltriCasi() As Int16
            Get
                Dim idxCol As DataColumn = dt750_041.AltriCasiColumn
                Dim OGAltriCasi As Object = Me(idxCol)
                Dim f As Int16 = Me.GetFieldShort(OGAltriCasi, dt750_041.AltriCasiColumn.ColumnName)
                Me(idxCol) = OGAltriCasi
                Return f
            End Get
            Set(ByVal value As Int16)
                ' The allowed values 0, 2 and 3 are checked the same way, against "0|2|3". A value
                ' of 2 passes, 1 fails because "1" does not occur in the string, and 23 fails
                ' because "23" does not occur either.
                If Not "0|2|3".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna AltriCasi della tabella 750_041", value.ToString))
                Else
                    Dim idxCol As DataColumn = dt750_041.AltriCasiColumn
                    Dim OGAltriCasi As Object = Me(idxCol)
                    Me.SetField(OGAltriCasi, value, dt750_041.AltriCasiColumn.ColumnName)
                    Me(idxCol) = OGAltriCasi
                End If
            End Set
        End Property

        Public Property ValTotPro() As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.ValTotProColumn
                Dim OGValTotPro As Object = Me(idxCol)
                ' GetFieldDec produces the Decimal returned. The bolNegative overload below calls
                ' the same helper with one extra argument.
                Dim f As Decimal = Me.GetFieldDec(OGValTotPro, dt750_041.ValTotProColumn.ColumnName)
                Me(idxCol) = OGValTotPro
                Return f
            End Get
            Set(ByVal value As Decimal)
                Dim idxCol As DataColumn = dt750_041.ValTotProColumn
                Dim OGValTotPro As Object = Me(idxCol)
                Me.SetField(OGValTotPro, value, dt750_041.ValTotProColumn.ColumnName)
                Me(idxCol) = OGValTotPro
            End Set
        End Property

        ''' <summary>
        ''' A read-only overload that forwards bolNegative to GetFieldDec. It shares the column with
        ''' the plain property and, like it, writes the cell back afterwards with whatever
        ''' OGValTotPro then holds.
        ''' </summary>
        Public ReadOnly Property ValTotPro(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.ValTotProColumn
                Dim OGValTotPro As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGValTotPro, dt750_041.ValTotProColumn.ColumnName, bolNegative)
                Me(idxCol) = OGValTotPro
                Return f
            End Get
        End Property

        Public Property ImpTotRip() As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.ImpTotRipColumn
                Dim OGImpTotRip As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGImpTotRip, dt750_041.ImpTotRipColumn.ColumnName)
                Me(idxCol) = OGImpTotRip
                Return f
            End Get
            Set(ByVal value As Decimal)
                Dim idxCol As DataColumn = dt750_041.ImpTotRipColumn
                Dim OGImpTotRip As Object = Me(idxCol)
                Me.SetField(OGImpTotRip, value, dt750_041.ImpTotRipColumn.ColumnName)
                Me(idxCol) = OGImpTotRip
            End Set
        End Property

        Public ReadOnly Property ImpTotRip(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.ImpTotRipColumn
                Dim OGImpTotRip As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGImpTotRip, dt750_041.ImpTotRipColumn.ColumnName, bolNegative)
                Me(idxCol) = OGImpTotRip
                Return f
            End Get
        End Property

        Public Property RipTot() As Int16
            Get
                Dim idxCol As DataColumn = dt750_041.RipTotColumn
                Dim OGRipTot As Object = Me(idxCol)
                Dim f As Int16 = Me.GetFieldShort(OGRipTot, dt750_041.RipTotColumn.ColumnName)
                Me(idxCol) = OGRipTot
                Return f
            End Get
            Set(ByVal value As Int16)
                ' Same list as Calc_R: only 0 or 1. A value of -1 gives "-1", which does not occur
                ' in "0|1", so it is rejected with the message box.
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna RipTot della tabella 750_041", value.ToString))
                Else
                    Dim idxCol As DataColumn = dt750_041.RipTotColumn
                    Dim OGRipTot As Object = Me(idxCol)
                    Me.SetField(OGRipTot, value, dt750_041.RipTotColumn.ColumnName)
                    Me(idxCol) = OGRipTot
                End If
            End Set
        End Property

        Public Property ImpRegRip() As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.ImpRegRipColumn
                Dim OGImpRegRip As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGImpRegRip, dt750_041.ImpRegRipColumn.ColumnName)
                Me(idxCol) = OGImpRegRip
                Return f
            End Get
            Set(ByVal value As Decimal)
                Dim idxCol As DataColumn = dt750_041.ImpRegRipColumn
                Dim OGImpRegRip As Object = Me(idxCol)
                ' This setter takes a Decimal, while ImpRegRip_Rid takes a Long. Moving a value
                ' from this property to that one converts it to a whole number first.
                Me.SetField(OGImpRegRip, value, dt750_041.ImpRegRipColumn.ColumnName)
                Me(idxCol) = OGImpRegRip
            End Set
        End Property

        Public ReadOnly Property ImpRegRip(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.ImpRegRipColumn
                Dim OGImpRegRip As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGImpRegRip, dt750_041.ImpRegRipColumn.ColumnName, bolNegative)
                Me(idxCol) = OGImpRegRip
                Return f
            End Get
        End Property

        Public Property ValRegPro() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ValRegProColumn
                Dim OGValRegPro As Object = Me(idxCol)
                ' GetFieldlong produces the Long returned for this Int64 column. The overload
                ' below forwards bolNegative to the same helper.
                Dim f As Long = Me.GetFieldlong(OGValRegPro, dt750_041.ValRegProColumn.ColumnName)
                Me(idxCol) = OGValRegPro
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ValRegProColumn
                Dim OGValRegPro As Object = Me(idxCol)
                Me.SetField(OGValRegPro, value, dt750_041.ValRegProColumn.ColumnName)
                Me(idxCol) = OGValRegPro
            End Set
        End Property

        Public ReadOnly Property ValRegPro(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ValRegProColumn
                Dim OGValRegPro As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGValRegPro, dt750_041.ValRegProColumn.ColumnName, bolNegative)
                Me(idxCol) = OGValRegPro
                Return f
            End Get
        End Property

        Public Property RipGEIE() As Int16
            Get
                Dim idxCol As DataColumn = dt750_041.RipGEIEColumn
                Dim OGRipGEIE As Object = Me(idxCol)
                Dim f As Int16 = Me.GetFieldShort(OGRipGEIE, dt750_041.RipGEIEColumn.ColumnName)
                Me(idxCol) = OGRipGEIE
                Return f
            End Get
            Set(ByVal value As Int16)
                ' There is no list check here, unlike RipTot. Any Int16 value is passed to
                ' SetField and stored.
                Dim idxCol As DataColumn = dt750_041.RipGEIEColumn
                Dim OGRipGEIE As Object = Me(idxCol)
                Me.SetField(OGRipGEIE, value, dt750_041.RipGEIEColumn.ColumnName)
                Me(idxCol) = OGRipGEIE
            End Set
        End Property

        Public Property QuotaGeie() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.QuotaGeieColumn
                Dim OGQuotaGeie As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGQuotaGeie, dt750_041.QuotaGeieColumn.ColumnName)
                Me(idxCol) = OGQuotaGeie
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.QuotaGeieColumn
                Dim OGQuotaGeie As Object = Me(idxCol)
                Me.SetField(OGQuotaGeie, value, dt750_041.QuotaGeieColumn.ColumnName)
                Me(idxCol) = OGQuotaGeie
            End Set
        End Property

        Public ReadOnly Property QuotaGeie(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.QuotaGeieColumn
                Dim OGQuotaGeie As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGQuotaGeie, dt750_041.QuotaGeieColumn.ColumnName, bolNegative)
                Me(idxCol) = OGQuotaGeie
                Return f
            End Get
        End Property

        Public Property DedRegio() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.DedRegioColumn
                Dim OGDedRegio As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGDedRegio, dt750_041.DedRegioColumn.ColumnName)
                Me(idxCol) = OGDedRegio
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.DedRegioColumn
                Dim OGDedRegio As Object = Me(idxCol)
                Me.SetField(OGDedRegio, value, dt750_041.DedRegioColumn.ColumnName)
                Me(idxCol) = OGDedRegio
            End Set
        End Property

        Public ReadOnly Property DedRegio(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.DedRegioColumn
                Dim OGDedRegio As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGDedRegio, dt750_041.DedRegioColumn.ColumnName, bolNegative)
                Me(idxCol) = OGDedRegio
                Return f
            End Get
        End Property

        Public Property CalcGEIE() As Int16
            Get
                Dim idxCol As DataColumn = dt750_041.CalcGEIEColumn
                Dim OGCalcGEIE As Object = Me(idxCol)
                Dim f As Int16 = Me.GetFieldShort(OGCalcGEIE, dt750_041.CalcGEIEColumn.ColumnName)
                Me(idxCol) = OGCalcGEIE
                Return f
            End Get
            Set(ByVal value As Int16)
                Dim idxCol As DataColumn = dt750_041.CalcGEIEColumn
                Dim OGCalcGEIE As Object = Me(idxCol)
                ' Like RipGEIE, this setter stores any Int16 without a list check.
                Me.SetField(OGCalcGEIE, value, dt750_041.CalcGEIEColumn.ColumnName)
                Me(idxCol) = OGCalcGEIE
            End Set
        End Property

        Public Property BaseIrap() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.BaseIrapColumn
                Dim OGBaseIrap As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGBaseIrap, dt750_041.BaseIrapColumn.ColumnName)
                Me(idxCol) = OGBaseIrap
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.BaseIrapColumn
                Dim OGBaseIrap As Object = Me(idxCol)
                Me.SetField(OGBaseIrap, value, dt750_041.BaseIrapColumn.ColumnName)
                Me(idxCol) = OGBaseIrap
            End Set
        End Property

        Public ReadOnly Property BaseIrap(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.BaseIrapColumn
                Dim OGBaseIrap As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGBaseIrap, dt750_041.BaseIrapColumn.ColumnName, bolNegative)
                Me(idxCol) = OGBaseIrap
                Return f
            End Get
        End Property

        Public Property CalcCodAliquota() As Int16
            Get
                Dim idxCol As DataColumn = dt750_041.CalcCodAliquotaColumn
                Dim OGCalcCodAliquota As Object = Me(idxCol)
                Dim f As Int16 = Me.GetFieldShort(OGCalcCodAliquota, dt750_041.CalcCodAliquotaColumn.ColumnName)
                Me(idxCol) = OGCalcCodAliquota
                Return f
            End Get
            Set(ByVal value As Int16)
                ' Only 0 and 3 are allowed. A value of 3 gives "3", which is found in "0|3", while
                ' 1 and 2 are rejected with the message box and leave the cell unchanged.
                If Not "0|3".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CalcCodAliquota della tabella 750_041", value.ToString))
                Else
                    Dim idxCol As DataColumn = dt750_041.CalcCodAliquotaColumn
                    Dim OGCalcCodAliquota As Object = Me(idxCol)
                    Me.SetField(OGCalcCodAliquota, value, dt750_041.CalcCodAliquotaColumn.ColumnName)
                    Me(idxCol) = OGCalcCodAliquota
                End If
            End Set
        End Property

        Public Property ConvCodAli() As String
            Get
                Dim idxCol As DataColumn = dt750_041.ConvCodAliColumn
                Dim OGConvCodAli As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGConvCodAli, dt750_041.ConvCodAliColumn.ColumnName)
                Me(idxCol) = OGConvCodAli
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.ConvCodAliColumn
                Dim OGConvCodAli As Object = Me(idxCol)
                ' ConvCodAli has MaxLength 1. A two-character value that reaches the write-back
                ' throws ArgumentException.
                Me.SetField(OGConvCodAli, value, dt750_041.ConvCodAliColumn.ColumnName)
                Me(idxCol) = OGConvCodAli
            End Set
        End Property

        Public Property AgevTerr() As String
            Get
                Dim idxCol As DataColumn = dt750_041.AgevTerrColumn
                Dim OGAgevTerr As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGAgevTerr, dt750_041.AgevTerrColumn.ColumnName)
                Me(idxCol) = OGAgevTerr
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.AgevTerrColumn
                Dim OGAgevTerr As Object = Me(idxCol)
                Me.SetField(OGAgevTerr, value, dt750_041.AgevTerrColumn.ColumnName)
                Me(idxCol) = OGAgevTerr
            End Set
        End Property

        Public Property StampaXX() As Int16
            Get
                Dim idxCol As DataColumn = dt750_041.StampaXXColumn
                Dim OGStampaXX As Object = Me(idxCol)
                Dim f As Int16 = Me.GetFieldShort(OGStampaXX, dt750_041.StampaXXColumn.ColumnName)
                Me(idxCol) = OGStampaXX
                Return f
            End Get
            Set(ByVal value As Int16)
                ' Only 0 and 1 are allowed, checked against "0|1" as in Calc_R. Any other value
                ' shows the message box and leaves the cell as it was.
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StampaXX della tabella 750_041", value.ToString))
                Else
                    Dim idxCol As DataColumn = dt750_041.StampaXXColumn
                    Dim OGStampaXX As Object = Me(idxCol)
                    Me.SetField(OGStampaXX, value, dt750_041.StampaXXColumn.ColumnName)
                    Me(idxCol) = OGStampaXX
                End If
            End Set
        End Property

        Public Property AliManuale() As Int16
            Get
                Dim idxCol As DataColumn = dt750_041.AliManualeColumn
                Dim OGAliManuale As Object = Me(idxCol)
                Dim f As Int16 = Me.GetFieldShort(OGAliManuale, dt750_041.AliManualeColumn.ColumnName)
                Me(idxCol) = OGAliManuale
                Return f
            End Get
            Set(ByVal value As Int16)
                Dim idxCol As DataColumn = dt750_041.AliManualeColumn
                Dim OGAliManuale As Object = Me(idxCol)
                ' AliManuale has no list check. Any Int16 passes to SetField.
                Me.SetField(OGAliManuale, value, dt750_041.AliManualeColumn.ColumnName)
                Me(idxCol) = OGAliManuale
            End Set
        End Property

        Public Property Aliquota() As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.AliquotaColumn
                Dim OGAliquota As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGAliquota, dt750_041.AliquotaColumn.ColumnName)
                Me(idxCol) = OGAliquota
                Return f
            End Get
            Set(ByVal value As Decimal)
                Dim idxCol As DataColumn = dt750_041.AliquotaColumn
                Dim OGAliquota As Object = Me(idxCol)
                Me.SetField(OGAliquota, value, dt750_041.AliquotaColumn.ColumnName)
                Me(idxCol) = OGAliquota
            End Set
        End Property

        ''' <summary>
        ''' Forwards bolNegative to GetFieldDec for this Decimal column. The cell is written back
        ''' afterwards, as in the plain getter.
        ''' </summary>
        Public ReadOnly Property Aliquota(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.AliquotaColumn
                Dim OGAliquota As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGAliquota, dt750_041.AliquotaColumn.ColumnName, bolNegative)
                Me(idxCol) = OGAliquota
                Return f
            End Get
        End Property

        Public Property ImpLorda() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpLordaColumn
                Dim OGImpLorda As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpLorda, dt750_041.ImpLordaColumn.ColumnName)
                Me(idxCol) = OGImpLorda
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpLordaColumn
                Dim OGImpLorda As Object = Me(idxCol)
                ' ImpLorda is an Int64 column, so the Long is stored without conversion.
                Me.SetField(OGImpLorda, value, dt750_041.ImpLordaColumn.ColumnName)
                Me(idxCol) = OGImpLorda
            End Set
        End Property

        Public ReadOnly Property ImpLorda(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpLordaColumn
                Dim OGImpLorda As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpLorda, dt750_041.ImpLordaColumn.ColumnName, bolNegative)
                Me(idxCol) = OGImpLorda
                Return f
            End Get
        End Property

        Public Property Saldo() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.SaldoColumn
                Dim OGSaldo As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGSaldo, dt750_041.SaldoColumn.ColumnName)
                Me(idxCol) = OGSaldo
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.SaldoColumn
                Dim OGSaldo As Object = Me(idxCol)
                Me.SetField(OGSaldo, value, dt750_041.SaldoColumn.ColumnName)
                Me(idxCol) = OGSaldo
            End Set
        End Property

        Public ReadOnly Property Saldo(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.SaldoColumn
                Dim OGSaldo As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGSaldo, dt750_041.SaldoColumn.ColumnName, bolNegative)
                Me(idxCol) = OGSaldo
                Return f
            End Get
        End Property

        Public Property ValTotPro_Rid() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ValTotPro_RidColumn
                Dim OGValTotPro_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGValTotPro_Rid, dt750_041.ValTotPro_RidColumn.ColumnName)
                Me(idxCol) = OGValTotPro_Rid
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ValTotPro_RidColumn
                Dim OGValTotPro_Rid As Object = Me(idxCol)
                ' Takes a Long, while ValTotPro takes a Decimal. Copying ValTotPro into this
                ' property converts it to a whole number first.
                Me.SetField(OGValTotPro_Rid, value, dt750_041.ValTotPro_RidColumn.ColumnName)
                Me(idxCol) = OGValTotPro_Rid
            End Set
        End Property

        Public ReadOnly Property ValTotPro_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ValTotPro_RidColumn
                Dim OGValTotPro_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGValTotPro_Rid, dt750_041.ValTotPro_RidColumn.ColumnName, bolNegative)
                Me(idxCol) = OGValTotPro_Rid
                Return f
            End Get
        End Property

        Public Property ImpTotRip_Rid() As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.ImpTotRip_RidColumn
                Dim OGImpTotRip_Rid As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGImpTotRip_Rid, dt750_041.ImpTotRip_RidColumn.ColumnName)
                Me(idxCol) = OGImpTotRip_Rid
                Return f
            End Get
            Set(ByVal value As Decimal)
                Dim idxCol As DataColumn = dt750_041.ImpTotRip_RidColumn
                Dim OGImpTotRip_Rid As Object = Me(idxCol)
                ' ImpTotRip_Rid stays Decimal, like ImpTotRip, so a value can pass between the two
                ' without conversion.
                Me.SetField(OGImpTotRip_Rid, value, dt750_041.ImpTotRip_RidColumn.ColumnName)
                Me(idxCol) = OGImpTotRip_Rid
            End Set
        End Property

        Public ReadOnly Property ImpTotRip_Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.ImpTotRip_RidColumn
                Dim OGImpTotRip_Rid As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGImpTotRip_Rid, dt750_041.ImpTotRip_RidColumn.ColumnName, bolNegative)
                Me(idxCol) = OGImpTotRip_Rid
                Return f
            End Get
        End Property

        Public Property ImpRegRip_Rid() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpRegRip_RidColumn
                Dim OGImpRegRip_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpRegRip_Rid, dt750_041.ImpRegRip_RidColumn.ColumnName)
                Me(idxCol) = OGImpRegRip_Rid
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpRegRip_RidColumn
                Dim OGImpRegRip_Rid As Object = Me(idxCol)
                Me.SetField(OGImpRegRip_Rid, value, dt750_041.ImpRegRip_RidColumn.ColumnName)
                Me(idxCol) = OGImpRegRip_Rid
            End Set
        End Property

        Public ReadOnly Property ImpRegRip_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpRegRip_RidColumn
                Dim OGImpRegRip_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpRegRip_Rid, dt750_041.ImpRegRip_RidColumn.ColumnName, bolNegative)
                Me(idxCol) = OGImpRegRip_Rid
                Return f
            End Get
        End Property

        Public Property ValRegPro_Rid() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ValRegPro_RidColumn
                Dim OGValRegPro_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGValRegPro_Rid, dt750_041.ValRegPro_RidColumn.ColumnName)
                Me(idxCol) = OGValRegPro_Rid
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ValRegPro_RidColumn
                Dim OGValRegPro_Rid As Object = Me(idxCol)
                Me.SetField(OGValRegPro_Rid, value, dt750_041.ValRegPro_RidColumn.ColumnName)
                Me(idxCol) = OGValRegPro_Rid
            End Set
        End Property

        Public ReadOnly Property ValRegPro_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ValRegPro_RidColumn
                Dim OGValRegPro_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGValRegPro_Rid, dt750_041.ValRegPro_RidColumn.ColumnName, bolNegative)
                Me(idxCol) = OGValRegPro_Rid
                Return f
            End Get
        End Property

        Public Property QuotaGeie_Rid() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.QuotaGeie_RidColumn
                Dim OGQuotaGeie_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGQuotaGeie_Rid, dt750_041.QuotaGeie_RidColumn.ColumnName)
                Me(idxCol) = OGQuotaGeie_Rid
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.QuotaGeie_RidColumn
                Dim OGQuotaGeie_Rid As Object = Me(idxCol)
                Me.SetField(OGQuotaGeie_Rid, value, dt750_041.QuotaGeie_RidColumn.ColumnName)
                Me(idxCol) = OGQuotaGeie_Rid
            End Set
        End Property

        Public ReadOnly Property QuotaGeie_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.QuotaGeie_RidColumn
                Dim OGQuotaGeie_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGQuotaGeie_Rid, dt750_041.QuotaGeie_RidColumn.ColumnName, bolNegative)
                Me(idxCol) = OGQuotaGeie_Rid
                Return f
            End Get
        End Property

        Public Property DedRegio_Rid() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.DedRegio_RidColumn
                Dim OGDedRegio_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGDedRegio_Rid, dt750_041.DedRegio_RidColumn.ColumnName)
                Me(idxCol) = OGDedRegio_Rid
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.DedRegio_RidColumn
                Dim OGDedRegio_Rid As Object = Me(idxCol)
                Me.SetField(OGDedRegio_Rid, value, dt750_041.DedRegio_RidColumn.ColumnName)
                Me(idxCol) = OGDedRegio_Rid
            End Set
        End Property

        Public ReadOnly Property DedRegio_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.DedRegio_RidColumn
                Dim OGDedRegio_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGDedRegio_Rid, dt750_041.DedRegio_RidColumn.ColumnName, bolNegative)
                Me(idxCol) = OGDedRegio_Rid
                Return f
            End Get
        End Property

        Public Property CalcBaseIrap_Rid() As Int16
            Get
                Dim idxCol As DataColumn = dt750_041.CalcBaseIrap_RidColumn
                Dim OGCalcBaseIrap_Rid As Object = Me(idxCol)
                Dim f As Int16 = Me.GetFieldShort(OGCalcBaseIrap_Rid, dt750_041.CalcBaseIrap_RidColumn.ColumnName)
                Me(idxCol) = OGCalcBaseIrap_Rid
                Return f
            End Get
            Set(ByVal value As Int16)
                Dim idxCol As DataColumn = dt750_041.CalcBaseIrap_RidColumn
                Dim OGCalcBaseIrap_Rid As Object = Me(idxCol)
                ' No list check, unlike the Int16 setters of Calc_R, RipTot and StampaXX. Any
                ' Int16 is stored.
                Me.SetField(OGCalcBaseIrap_Rid, value, dt750_041.CalcBaseIrap_RidColumn.ColumnName)
                Me(idxCol) = OGCalcBaseIrap_Rid
            End Set
        End Property

        Public Property BaseIrap_Rid() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.BaseIrap_RidColumn
                Dim OGBaseIrap_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGBaseIrap_Rid, dt750_041.BaseIrap_RidColumn.ColumnName)
                Me(idxCol) = OGBaseIrap_Rid
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.BaseIrap_RidColumn
                Dim OGBaseIrap_Rid As Object = Me(idxCol)
                Me.SetField(OGBaseIrap_Rid, value, dt750_041.BaseIrap_RidColumn.ColumnName)
                Me(idxCol) = OGBaseIrap_Rid
            End Set
        End Property

        Public ReadOnly Property BaseIrap_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.BaseIrap_RidColumn
                Dim OGBaseIrap_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGBaseIrap_Rid, dt750_041.BaseIrap_RidColumn.ColumnName, bolNegative)
                Me(idxCol) = OGBaseIrap_Rid
                Return f
            End Get
        End Property

        Public Property AliManuale_Rid() As Int16
            Get
                Dim idxCol As DataColumn = dt750_041.AliManuale_RidColumn
                Dim OGAliManuale_Rid As Object = Me(idxCol)
                Dim f As Int16 = Me.GetFieldShort(OGAliManuale_Rid, dt750_041.AliManuale_RidColumn.ColumnName)
                Me(idxCol) = OGAliManuale_Rid
                Return f
            End Get
            Set(ByVal value As Int16)
                Dim idxCol As DataColumn = dt750_041.AliManuale_RidColumn
                Dim OGAliManuale_Rid As Object = Me(idxCol)
                ' Stores any Int16, with no list check, the same as AliManuale.
                Me.SetField(OGAliManuale_Rid, value, dt750_041.AliManuale_RidColumn.ColumnName)
                Me(idxCol) = OGAliManuale_Rid
            End Set
        End Property

        Public Property Aliquota_Rid() As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.Aliquota_RidColumn
                Dim OGAliquota_Rid As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGAliquota_Rid, dt750_041.Aliquota_RidColumn.ColumnName)
                Me(idxCol) = OGAliquota_Rid
                Return f
            End Get
            Set(ByVal value As Decimal)
                Dim idxCol As DataColumn = dt750_041.Aliquota_RidColumn
                Dim OGAliquota_Rid As Object = Me(idxCol)
                Me.SetField(OGAliquota_Rid, value, dt750_041.Aliquota_RidColumn.ColumnName)
                Me(idxCol) = OGAliquota_Rid
            End Set
        End Property

        Public ReadOnly Property Aliquota_Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.Aliquota_RidColumn
                Dim OGAliquota_Rid As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGAliquota_Rid, dt750_041.Aliquota_RidColumn.ColumnName, bolNegative)
                Me(idxCol) = OGAliquota_Rid
                Return f
            End Get
        End Property

        Public Property ImpNetta_Rid() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpNetta_RidColumn
                Dim OGImpNetta_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpNetta_Rid, dt750_041.ImpNetta_RidColumn.ColumnName)
                Me(idxCol) = OGImpNetta_Rid
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpNetta_RidColumn
                Dim OGImpNetta_Rid As Object = Me(idxCol)
                Me.SetField(OGImpNetta_Rid, value, dt750_041.ImpNetta_RidColumn.ColumnName)
                Me(idxCol) = OGImpNetta_Rid
            End Set
        End Property

        Public ReadOnly Property ImpNetta_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpNetta_RidColumn
                Dim OGImpNetta_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpNetta_Rid, dt750_041.ImpNetta_RidColumn.ColumnName, bolNegative)
                Me(idxCol) = OGImpNetta_Rid
                Return f
            End Get
        End Property

        Public Property Saldo_Rid() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.Saldo_RidColumn
                Dim OGSaldo_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGSaldo_Rid, dt750_041.Saldo_RidColumn.ColumnName)
                Me(idxCol) = OGSaldo_Rid
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.Saldo_RidColumn
                Dim OGSaldo_Rid As Object = Me(idxCol)
                Me.SetField(OGSaldo_Rid, value, dt750_041.Saldo_RidColumn.ColumnName)
                Me(idxCol) = OGSaldo_Rid
            End Set
        End Property

        Public ReadOnly Property Saldo_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.Saldo_RidColumn
                Dim OGSaldo_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGSaldo_Rid, dt750_041.Saldo_RidColumn.ColumnName, bolNegative)
                Me(idxCol) = OGSaldo_Rid
                Return f
            End Get
        End Property

        Public Property N1AccIrap() As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.N1AccIrapColumn
                Dim OGN1AccIrap As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGN1AccIrap, dt750_041.N1AccIrapColumn.ColumnName)
                Me(idxCol) = OGN1AccIrap
                Return f
            End Get
            Set(ByVal value As Decimal)
                Dim idxCol As DataColumn = dt750_041.N1AccIrapColumn
                Dim OGN1AccIrap As Object = Me(idxCol)
                ' N1AccIrap is Decimal, so fractions set here are kept in the cell.
                Me.SetField(OGN1AccIrap, value, dt750_041.N1AccIrapColumn.ColumnName)
                Me(idxCol) = OGN1AccIrap
            End Set
        End Property

        Public ReadOnly Property N1AccIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.N1AccIrapColumn
                Dim OGN1AccIrap As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGN1AccIrap, dt750_041.N1AccIrapColumn.ColumnName, bolNegative)
                Me(idxCol) = OGN1AccIrap
                Return f
            End Get
        End Property

        Public Property N2AccIrap() As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.N2AccIrapColumn
                Dim OGN2AccIrap As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGN2AccIrap, dt750_041.N2AccIrapColumn.ColumnName)
                Me(idxCol) = OGN2AccIrap
                Return f
            End Get
            Set(ByVal value As Decimal)
                Dim idxCol As DataColumn = dt750_041.N2AccIrapColumn
                Dim OGN2AccIrap As Object = Me(idxCol)
                Me.SetField(OGN2AccIrap, value, dt750_041.N2AccIrapColumn.ColumnName)
                Me(idxCol) = OGN2AccIrap
            End Set
        End Property

        Public ReadOnly Property N2AccIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim idxCol As DataColumn = dt750_041.N2AccIrapColumn
                Dim OGN2AccIrap As Object = Me(idxCol)
                Dim f As Decimal = Me.GetFieldDec(OGN2AccIrap, dt750_041.N2AccIrapColumn.ColumnName, bolNegative)
                Me(idxCol) = OGN2AccIrap
                Return f
            End Get
        End Property

        Public Property Abbattimento_CI() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.Abbattimento_CIColumn
                Dim OGAbbattimento_CI As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGAbbattimento_CI, dt750_041.Abbattimento_CIColumn.ColumnName)
                Me(idxCol) = OGAbbattimento_CI
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.Abbattimento_CIColumn
                Dim OGAbbattimento_CI As Object = Me(idxCol)
                ' Abbattimento_CI is an Int64 column, and its setter stores the Long without a
                ' range check.
                Me.SetField(OGAbbattimento_CI, value, dt750_041.Abbattimento_CIColumn.ColumnName)
                Me(idxCol) = OGAbbattimento_CI
            End Set
        End Property

        Public ReadOnly Property Abbattimento_CI(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.Abbattimento_CIColumn
                Dim OGAbbattimento_CI As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGAbbattimento_CI, dt750_041.Abbattimento_CIColumn.ColumnName, bolNegative)
                Me(idxCol) = OGAbbattimento_CI
                Return f
            End Get
        End Property

        Public Property ImpNetta() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpNettaColumn
                Dim OGImpNetta As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpNetta, dt750_041.ImpNettaColumn.ColumnName)
                Me(idxCol) = OGImpNetta
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpNettaColumn
                Dim OGImpNetta As Object = Me(idxCol)
                Me.SetField(OGImpNetta, value, dt750_041.ImpNettaColumn.ColumnName)
                Me(idxCol) = OGImpNetta
            End Set
        End Property

        Public ReadOnly Property ImpNetta(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpNettaColumn
                Dim OGImpNetta As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpNetta, dt750_041.ImpNettaColumn.ColumnName, bolNegative)
                Me(idxCol) = OGImpNetta
                Return f
            End Get
        End Property

        Public Property DedReg() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.DedRegColumn
                Dim OGDedReg As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGDedReg, dt750_041.DedRegColumn.ColumnName)
                Me(idxCol) = OGDedReg
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.DedRegColumn
                Dim OGDedReg As Object = Me(idxCol)
                Me.SetField(OGDedReg, value, dt750_041.DedRegColumn.ColumnName)
                Me(idxCol) = OGDedReg
            End Set
        End Property

        Public ReadOnly Property DedReg(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.DedRegColumn
                Dim OGDedReg As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGDedReg, dt750_041.DedRegColumn.ColumnName, bolNegative)
                Me(idxCol) = OGDedReg
                Return f
            End Get
        End Property

        Public Property ImpLorda_Rid() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpLorda_RidColumn
                Dim OGImpLorda_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpLorda_Rid, dt750_041.ImpLorda_RidColumn.ColumnName)
                Me(idxCol) = OGImpLorda_Rid
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpLorda_RidColumn
                Dim OGImpLorda_Rid As Object = Me(idxCol)
                Me.SetField(OGImpLorda_Rid, value, dt750_041.ImpLorda_RidColumn.ColumnName)
                Me(idxCol) = OGImpLorda_Rid
            End Set
        End Property

        Public ReadOnly Property ImpLorda_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpLorda_RidColumn
                Dim OGImpLorda_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpLorda_Rid, dt750_041.ImpLorda_RidColumn.ColumnName, bolNegative)
                Me(idxCol) = OGImpLorda_Rid
                Return f
            End Get
        End Property

        Public Property DedReg_Rid() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.DedReg_RidColumn
                Dim OGDedReg_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGDedReg_Rid, dt750_041.DedReg_RidColumn.ColumnName)
                Me(idxCol) = OGDedReg_Rid
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.DedReg_RidColumn
                Dim OGDedReg_Rid As Object = Me(idxCol)
                Me.SetField(OGDedReg_Rid, value, dt750_041.DedReg_RidColumn.ColumnName)
                Me(idxCol) = OGDedReg_Rid
            End Set
        End Property

        Public ReadOnly Property DedReg_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.DedReg_RidColumn
                Dim OGDedReg_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGDedReg_Rid, dt750_041.DedReg_RidColumn.ColumnName, bolNegative)
                Me(idxCol) = OGDedReg_Rid
                Return f
            End Get
        End Property

        ''' <summary>
        ''' This is the first of five code and amount pairs. The code property has no link to bridator
        ''' amount: clearing a code leaves ImpCodDed1 as it was.
        ''' </summary>
        Public Property CodDed1() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodDed1Column
                Dim OGCodDed1 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodDed1, dt750_041.CodDed1Column.ColumnName)
                Me(idxCol) = OGCodDed1
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodDed1Column
                Dim OGCodDed1 As Object = Me(idxCol)
                ' MaxLength 6 applies at the write-back. For example, "ABCDEFG" throws
                ' ArgumentException after SetField has run, and ImpCodDed1 is not touched either
                ' way.
                Me.SetField(OGCodDed1, value, dt750_041.CodDed1Column.ColumnName)
                Me(idxCol) = OGCodDed1
            End Set
        End Property

        Public Property ImpCodDed1() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDed1Column
                Dim OGImpCodDed1 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDed1, dt750_041.ImpCodDed1Column.ColumnName)
                Me(idxCol) = OGImpCodDed1
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodDed1Column
                Dim OGImpCodDed1 As Object = Me(idxCol)
                ' Stores the Long amount of the first slot, whatever CodDed1 holds at the time.
                Me.SetField(OGImpCodDed1, value, dt750_041.ImpCodDed1Column.ColumnName)
                Me(idxCol) = OGImpCodDed1
            End Set
        End Property

        Public ReadOnly Property ImpCodDed1(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDed1Column
                Dim OGImpCodDed1 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDed1, dt750_041.ImpCodDed1Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodDed1
                Return f
            End Get
        End Property

        Public Property CodDed2() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodDed2Column
                Dim OGCodDed2 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodDed2, dt750_041.CodDed2Column.ColumnName)
                Me(idxCol) = OGCodDed2
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodDed2Column
                Dim OGCodDed2 As Object = Me(idxCol)
                Me.SetField(OGCodDed2, value, dt750_041.CodDed2Column.ColumnName)
                Me(idxCol) = OGCodDed2
            End Set
        End Property

        Public Property ImpCodDed2() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDed2Column
                Dim OGImpCodDed2 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDed2, dt750_041.ImpCodDed2Column.ColumnName)
                Me(idxCol) = OGImpCodDed2
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodDed2Column
                Dim OGImpCodDed2 As Object = Me(idxCol)
                Me.SetField(OGImpCodDed2, value, dt750_041.ImpCodDed2Column.ColumnName)
                Me(idxCol) = OGImpCodDed2
            End Set
        End Property

        Public ReadOnly Property ImpCodDed2(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDed2Column
                Dim OGImpCodDed2 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDed2, dt750_041.ImpCodDed2Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodDed2
                Return f
            End Get
        End Property

        Public Property CodDed3() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodDed3Column
                Dim OGCodDed3 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodDed3, dt750_041.CodDed3Column.ColumnName)
                Me(idxCol) = OGCodDed3
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodDed3Column
                Dim OGCodDed3 As Object = Me(idxCol)
                Me.SetField(OGCodDed3, value, dt750_041.CodDed3Column.ColumnName)
                Me(idxCol) = OGCodDed3
            End Set
        End Property

        Public Property ImpCodDed3() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDed3Column
                Dim OGImpCodDed3 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDed3, dt750_041.ImpCodDed3Column.ColumnName)
                Me(idxCol) = OGImpCodDed3
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodDed3Column
                Dim OGImpCodDed3 As Object = Me(idxCol)
                Me.SetField(OGImpCodDed3, value, dt750_041.ImpCodDed3Column.ColumnName)
                Me(idxCol) = OGImpCodDed3
            End Set
        End Property

        Public ReadOnly Property ImpCodDed3(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDed3Column
                Dim OGImpCodDed3 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDed3, dt750_041.ImpCodDed3Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodDed3
                Return f
            End Get
        End Property

        Public Property CodDed4() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodDed4Column
                Dim OGCodDed4 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodDed4, dt750_041.CodDed4Column.ColumnName)
                Me(idxCol) = OGCodDed4
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodDed4Column
                Dim OGCodDed4 As Object = Me(idxCol)
                Me.SetField(OGCodDed4, value, dt750_041.CodDed4Column.ColumnName)
                Me(idxCol) = OGCodDed4
            End Set
        End Property

        Public Property ImpCodDed4() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDed4Column
                Dim OGImpCodDed4 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDed4, dt750_041.ImpCodDed4Column.ColumnName)
                Me(idxCol) = OGImpCodDed4
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodDed4Column
                Dim OGImpCodDed4 As Object = Me(idxCol)
                Me.SetField(OGImpCodDed4, value, dt750_041.ImpCodDed4Column.ColumnName)
                Me(idxCol) = OGImpCodDed4
            End Set
        End Property

        Public ReadOnly Property ImpCodDed4(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDed4Column
                Dim OGImpCodDed4 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDed4, dt750_041.ImpCodDed4Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodDed4
                Return f
            End Get
        End Property

        Public Property CodDed5() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodDed5Column
                Dim OGCodDed5 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodDed5, dt750_041.CodDed5Column.ColumnName)
                Me(idxCol) = OGCodDed5
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodDed5Column
                Dim OGCodDed5 As Object = Me(idxCol)
                Me.SetField(OGCodDed5, value, dt750_041.CodDed5Column.ColumnName)
                Me(idxCol) = OGCodDed5
            End Set
        End Property

        Public Property ImpCodDed5() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDed5Column
                Dim OGImpCodDed5 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDed5, dt750_041.ImpCodDed5Column.ColumnName)
                Me(idxCol) = OGImpCodDed5
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodDed5Column
                Dim OGImpCodDed5 As Object = Me(idxCol)
                Me.SetField(OGImpCodDed5, value, dt750_041.ImpCodDed5Column.ColumnName)
                Me(idxCol) = OGImpCodDed5
            End Set
        End Property

        Public ReadOnly Property ImpCodDed5(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDed5Column
                Dim OGImpCodDed5 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDed5, dt750_041.ImpCodDed5Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodDed5
                Return f
            End Get
        End Property

        Public Property CodDisp() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodDispColumn
                Dim OGCodDisp As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodDisp, dt750_041.CodDispColumn.ColumnName)
                Me(idxCol) = OGCodDisp
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodDispColumn
                Dim OGCodDisp As Object = Me(idxCol)
                ' CodDisp holds up to 6 characters. Longer values fail at the write-back.
                Me.SetField(OGCodDisp, value, dt750_041.CodDispColumn.ColumnName)
                Me(idxCol) = OGCodDisp
            End Set
        End Property

        Public Property CodDet1() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodDet1Column
                Dim OGCodDet1 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodDet1, dt750_041.CodDet1Column.ColumnName)
                Me(idxCol) = OGCodDet1
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodDet1Column
                Dim OGCodDet1 As Object = Me(idxCol)
                ' Same 6-character limit as the CodDed codes. Setting the code leaves ImpCodDet1
                ' as it was.
                Me.SetField(OGCodDet1, value, dt750_041.CodDet1Column.ColumnName)
                Me(idxCol) = OGCodDet1
            End Set
        End Property

        Public Property ImpCodDet1() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDet1Column
                Dim OGImpCodDet1 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDet1, dt750_041.ImpCodDet1Column.ColumnName)
                Me(idxCol) = OGImpCodDet1
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodDet1Column
                Dim OGImpCodDet1 As Object = Me(idxCol)
                Me.SetField(OGImpCodDet1, value, dt750_041.ImpCodDet1Column.ColumnName)
                Me(idxCol) = OGImpCodDet1
            End Set
        End Property

        Public ReadOnly Property ImpCodDet1(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDet1Column
                Dim OGImpCodDet1 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDet1, dt750_041.ImpCodDet1Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodDet1
                Return f
            End Get
        End Property

        Public Property CodDet2() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodDet2Column
                Dim OGCodDet2 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodDet2, dt750_041.CodDet2Column.ColumnName)
                Me(idxCol) = OGCodDet2
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodDet2Column
                Dim OGCodDet2 As Object = Me(idxCol)
                Me.SetField(OGCodDet2, value, dt750_041.CodDet2Column.ColumnName)
                Me(idxCol) = OGCodDet2
            End Set
        End Property

        Public Property ImpCodDet2() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDet2Column
                Dim OGImpCodDet2 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDet2, dt750_041.ImpCodDet2Column.ColumnName)
                Me(idxCol) = OGImpCodDet2
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodDet2Column
                Dim OGImpCodDet2 As Object = Me(idxCol)
                Me.SetField(OGImpCodDet2, value, dt750_041.ImpCodDet2Column.ColumnName)
                Me(idxCol) = OGImpCodDet2
            End Set
        End Property

        Public ReadOnly Property ImpCodDet2(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDet2Column
                Dim OGImpCodDet2 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDet2, dt750_041.ImpCodDet2Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodDet2
                Return f
            End Get
        End Property

        Public Property CodDet3() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodDet3Column
                Dim OGCodDet3 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodDet3, dt750_041.CodDet3Column.ColumnName)
                Me(idxCol) = OGCodDet3
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodDet3Column
                Dim OGCodDet3 As Object = Me(idxCol)
                Me.SetField(OGCodDet3, value, dt750_041.CodDet3Column.ColumnName)
                Me(idxCol) = OGCodDet3
            End Set
        End Property

        Public Property ImpCodDet3() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDet3Column
                Dim OGImpCodDet3 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDet3, dt750_041.ImpCodDet3Column.ColumnName)
                Me(idxCol) = OGImpCodDet3
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodDet3Column
                Dim OGImpCodDet3 As Object = Me(idxCol)
                Me.SetField(OGImpCodDet3, value, dt750_041.ImpCodDet3Column.ColumnName)
                Me(idxCol) = OGImpCodDet3
            End Set
        End Property

        Public ReadOnly Property ImpCodDet3(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDet3Column
                Dim OGImpCodDet3 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDet3, dt750_041.ImpCodDet3Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodDet3
                Return f
            End Get
        End Property

        Public Property CodDet4() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodDet4Column
                Dim OGCodDet4 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodDet4, dt750_041.CodDet4Column.ColumnName)
                Me(idxCol) = OGCodDet4
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodDet4Column
                Dim OGCodDet4 As Object = Me(idxCol)
                Me.SetField(OGCodDet4, value, dt750_041.CodDet4Column.ColumnName)
                Me(idxCol) = OGCodDet4
            End Set
        End Property

        Public Property ImpCodDet4() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDet4Column
                Dim OGImpCodDet4 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDet4, dt750_041.ImpCodDet4Column.ColumnName)
                Me(idxCol) = OGImpCodDet4
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodDet4Column
                Dim OGImpCodDet4 As Object = Me(idxCol)
                Me.SetField(OGImpCodDet4, value, dt750_041.ImpCodDet4Column.ColumnName)
                Me(idxCol) = OGImpCodDet4
            End Set
        End Property

        Public ReadOnly Property ImpCodDet4(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDet4Column
                Dim OGImpCodDet4 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDet4, dt750_041.ImpCodDet4Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodDet4
                Return f
            End Get
        End Property

        Public Property CodDet5() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodDet5Column
                Dim OGCodDet5 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodDet5, dt750_041.CodDet5Column.ColumnName)
                Me(idxCol) = OGCodDet5
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodDet5Column
                Dim OGCodDet5 As Object = Me(idxCol)
                Me.SetField(OGCodDet5, value, dt750_041.CodDet5Column.ColumnName)
                Me(idxCol) = OGCodDet5
            End Set
        End Property

        Public Property ImpCodDet5() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDet5Column
                Dim OGImpCodDet5 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDet5, dt750_041.ImpCodDet5Column.ColumnName)
                Me(idxCol) = OGImpCodDet5
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodDet5Column
                Dim OGImpCodDet5 As Object = Me(idxCol)
                Me.SetField(OGImpCodDet5, value, dt750_041.ImpCodDet5Column.ColumnName)
                Me(idxCol) = OGImpCodDet5
            End Set
        End Property

        Public ReadOnly Property ImpCodDet5(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodDet5Column
                Dim OGImpCodDet5 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodDet5, dt750_041.ImpCodDet5Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodDet5
                Return f
            End Get
        End Property

        Public Property FlagGEIE() As Int16
            Get
                Dim idxCol As DataColumn = dt750_041.FlagGEIEColumn
                Dim OGFlagGEIE As Object = Me(idxCol)
                Dim f As Int16 = Me.GetFieldShort(OGFlagGEIE, dt750_041.FlagGEIEColumn.ColumnName)
                Me(idxCol) = OGFlagGEIE
                Return f
            End Get
            Set(ByVal value As Int16)
                ' Only 0 and 1 are allowed. A value of 5 gives "5", which is not in "0|1", so the
                ' message box appears and the cell keeps its previous value.
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FlagGEIE della tabella 750_041", value.ToString))
                Else
                    Dim idxCol As DataColumn = dt750_041.FlagGEIEColumn
                    Dim OGFlagGEIE As Object = Me(idxCol)
                    Me.SetField(OGFlagGEIE, value, dt750_041.FlagGEIEColumn.ColumnName)
                    Me(idxCol) = OGFlagGEIE
                End If
            End Set
        End Property

        Public Property CodCred1() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodCred1Column
                Dim OGCodCred1 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodCred1, dt750_041.CodCred1Column.ColumnName)
                Me(idxCol) = OGCodCred1
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodCred1Column
                Dim OGCodCred1 As Object = Me(idxCol)
                ' Holds up to 6 characters. Setting it leaves ImpCodCred1 unchanged.
                Me.SetField(OGCodCred1, value, dt750_041.CodCred1Column.ColumnName)
                Me(idxCol) = OGCodCred1
            End Set
        End Property

        Public Property ImpCodCred1() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodCred1Column
                Dim OGImpCodCred1 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodCred1, dt750_041.ImpCodCred1Column.ColumnName)
                Me(idxCol) = OGImpCodCred1
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodCred1Column
                Dim OGImpCodCred1 As Object = Me(idxCol)
                Me.SetField(OGImpCodCred1, value, dt750_041.ImpCodCred1Column.ColumnName)
                Me(idxCol) = OGImpCodCred1
            End Set
        End Property

        Public ReadOnly Property ImpCodCred1(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodCred1Column
                Dim OGImpCodCred1 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodCred1, dt750_041.ImpCodCred1Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodCred1
                Return f
            End Get
        End Property

        Public Property CodCred2() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodCred2Column
                Dim OGCodCred2 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodCred2, dt750_041.CodCred2Column.ColumnName)
                Me(idxCol) = OGCodCred2
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodCred2Column
                Dim OGCodCred2 As Object = Me(idxCol)
                Me.SetField(OGCodCred2, value, dt750_041.CodCred2Column.ColumnName)
                Me(idxCol) = OGCodCred2
            End Set
        End Property

        Public Property ImpCodCred2() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodCred2Column
                Dim OGImpCodCred2 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodCred2, dt750_041.ImpCodCred2Column.ColumnName)
                Me(idxCol) = OGImpCodCred2
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodCred2Column
                Dim OGImpCodCred2 As Object = Me(idxCol)
                Me.SetField(OGImpCodCred2, value, dt750_041.ImpCodCred2Column.ColumnName)
                Me(idxCol) = OGImpCodCred2
            End Set
        End Property

        Public ReadOnly Property ImpCodCred2(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodCred2Column
                Dim OGImpCodCred2 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodCred2, dt750_041.ImpCodCred2Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodCred2
                Return f
            End Get
        End Property

        Public Property CodCred3() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodCred3Column
                Dim OGCodCred3 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodCred3, dt750_041.CodCred3Column.ColumnName)
                Me(idxCol) = OGCodCred3
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodCred3Column
                Dim OGCodCred3 As Object = Me(idxCol)
                Me.SetField(OGCodCred3, value, dt750_041.CodCred3Column.ColumnName)
                Me(idxCol) = OGCodCred3
            End Set
        End Property

        Public Property ImpCodCred3() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodCred3Column
                Dim OGImpCodCred3 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodCred3, dt750_041.ImpCodCred3Column.ColumnName)
                Me(idxCol) = OGImpCodCred3
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodCred3Column
                Dim OGImpCodCred3 As Object = Me(idxCol)
                Me.SetField(OGImpCodCred3, value, dt750_041.ImpCodCred3Column.ColumnName)
                Me(idxCol) = OGImpCodCred3
            End Set
        End Property

        Public ReadOnly Property ImpCodCred3(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodCred3Column
                Dim OGImpCodCred3 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodCred3, dt750_041.ImpCodCred3Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodCred3
                Return f
            End Get
        End Property

        Public Property CodCred4() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodCred4Column
                Dim OGCodCred4 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodCred4, dt750_041.CodCred4Column.ColumnName)
                Me(idxCol) = OGCodCred4
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodCred4Column
                Dim OGCodCred4 As Object = Me(idxCol)
                Me.SetField(OGCodCred4, value, dt750_041.CodCred4Column.ColumnName)
                Me(idxCol) = OGCodCred4
            End Set
        End Property

        Public Property ImpCodCred4() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodCred4Column
                Dim OGImpCodCred4 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodCred4, dt750_041.ImpCodCred4Column.ColumnName)
                Me(idxCol) = OGImpCodCred4
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodCred4Column
                Dim OGImpCodCred4 As Object = Me(idxCol)
                Me.SetField(OGImpCodCred4, value, dt750_041.ImpCodCred4Column.ColumnName)
                Me(idxCol) = OGImpCodCred4
            End Set
        End Property

        Public ReadOnly Property ImpCodCred4(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodCred4Column
                Dim OGImpCodCred4 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodCred4, dt750_041.ImpCodCred4Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodCred4
                Return f
            End Get
        End Property

        Public Property CodCred5() As String
            Get
                Dim idxCol As DataColumn = dt750_041.CodCred5Column
                Dim OGCodCred5 As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGCodCred5, dt750_041.CodCred5Column.ColumnName)
                Me(idxCol) = OGCodCred5
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.CodCred5Column
                Dim OGCodCred5 As Object = Me(idxCol)
                Me.SetField(OGCodCred5, value, dt750_041.CodCred5Column.ColumnName)
                Me(idxCol) = OGCodCred5
            End Set
        End Property

        Public Property ImpCodCred5() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodCred5Column
                Dim OGImpCodCred5 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodCred5, dt750_041.ImpCodCred5Column.ColumnName)
                Me(idxCol) = OGImpCodCred5
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCodCred5Column
                Dim OGImpCodCred5 As Object = Me(idxCol)
                Me.SetField(OGImpCodCred5, value, dt750_041.ImpCodCred5Column.ColumnName)
                Me(idxCol) = OGImpCodCred5
            End Set
        End Property

        Public ReadOnly Property ImpCodCred5(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCodCred5Column
                Dim OGImpCodCred5 As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCodCred5, dt750_041.ImpCodCred5Column.ColumnName, bolNegative)
                Me(idxCol) = OGImpCodCred5
                Return f
            End Get
        End Property

        Public Property CredReg() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.CredRegColumn
                Dim OGCredReg As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGCredReg, dt750_041.CredRegColumn.ColumnName)
                Me(idxCol) = OGCredReg
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.CredRegColumn
                Dim OGCredReg As Object = Me(idxCol)
                ' CredReg is Int64, and the setter stores the Long without relating it to
                ' CredReg_Rid or the CodCred amounts.
                Me.SetField(OGCredReg, value, dt750_041.CredRegColumn.ColumnName)
                Me(idxCol) = OGCredReg
            End Set
        End Property

        Public ReadOnly Property CredReg(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.CredRegColumn
                Dim OGCredReg As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGCredReg, dt750_041.CredRegColumn.ColumnName, bolNegative)
                Me(idxCol) = OGCredReg
                Return f
            End Get
        End Property

        Public Property CredReg_Rid() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.CredReg_RidColumn
                Dim OGCredReg_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGCredReg_Rid, dt750_041.CredReg_RidColumn.ColumnName)
                Me(idxCol) = OGCredReg_Rid
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.CredReg_RidColumn
                Dim OGCredReg_Rid As Object = Me(idxCol)
                Me.SetField(OGCredReg_Rid, value, dt750_041.CredReg_RidColumn.ColumnName)
                Me(idxCol) = OGCredReg_Rid
            End Set
        End Property

        Public ReadOnly Property CredReg_Rid(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.CredReg_RidColumn
                Dim OGCredReg_Rid As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGCredReg_Rid, dt750_041.CredReg_RidColumn.ColumnName, bolNegative)
                Me(idxCol) = OGCredReg_Rid
                Return f
            End Get
        End Property

        Public Property ImpCampione() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCampioneColumn
                Dim OGImpCampione As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCampione, dt750_041.ImpCampioneColumn.ColumnName)
                Me(idxCol) = OGImpCampione
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.ImpCampioneColumn
                Dim OGImpCampione As Object = Me(idxCol)
                ' ImpCampione is an Int64 column with no range check in its setter.
                Me.SetField(OGImpCampione, value, dt750_041.ImpCampioneColumn.ColumnName)
                Me(idxCol) = OGImpCampione
            End Set
        End Property

        Public ReadOnly Property ImpCampione(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.ImpCampioneColumn
                Dim OGImpCampione As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGImpCampione, dt750_041.ImpCampioneColumn.ColumnName, bolNegative)
                Me(idxCol) = OGImpCampione
                Return f
            End Get
        End Property

        Public Property CredErog() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.CredErogColumn
                Dim OGCredErog As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGCredErog, dt750_041.CredErogColumn.ColumnName)
                Me(idxCol) = OGCredErog
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.CredErogColumn
                Dim OGCredErog As Object = Me(idxCol)
                Me.SetField(OGCredErog, value, dt750_041.CredErogColumn.ColumnName)
                Me(idxCol) = OGCredErog
            End Set
        End Property

        Public ReadOnly Property CredErog(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.CredErogColumn
                Dim OGCredErog As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGCredErog, dt750_041.CredErogColumn.ColumnName, bolNegative)
                Me(idxCol) = OGCredErog
                Return f
            End Get
        End Property

        Public Property CredErogdiCui() As Long
            Get
                Dim idxCol As DataColumn = dt750_041.CredErogdiCuiColumn
                Dim OGCredErogdiCui As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGCredErogdiCui, dt750_041.CredErogdiCuiColumn.ColumnName)
                Me(idxCol) = OGCredErogdiCui
                Return f
            End Get
            Set(ByVal value As Long)
                Dim idxCol As DataColumn = dt750_041.CredErogdiCuiColumn
                Dim OGCredErogdiCui As Object = Me(idxCol)
                ' Stored on its own. Nothing here compares it with CredErog.
                Me.SetField(OGCredErogdiCui, value, dt750_041.CredErogdiCuiColumn.ColumnName)
                Me(idxCol) = OGCredErogdiCui
            End Set
        End Property

        Public ReadOnly Property CredErogdiCui(ByVal bolNegative As Boolean) As Long
            Get
                Dim idxCol As DataColumn = dt750_041.CredErogdiCuiColumn
                Dim OGCredErogdiCui As Object = Me(idxCol)
                Dim f As Long = Me.GetFieldlong(OGCredErogdiCui, dt750_041.CredErogdiCuiColumn.ColumnName, bolNegative)
                Me(idxCol) = OGCredErogdiCui
                Return f
            End Get
        End Property

        Public Property CalcValRegPro() As Int16
            Get
                Dim idxCol As DataColumn = dt750_041.CalcValRegProColumn
                Dim OGCalcValRegPro As Object = Me(idxCol)
                Dim f As Int16 = Me.GetFieldShort(OGCalcValRegPro, dt750_041.CalcValRegProColumn.ColumnName)
                Me(idxCol) = OGCalcValRegPro
                Return f
            End Get
            Set(ByVal value As Int16)
                Dim idxCol As DataColumn = dt750_041.CalcValRegProColumn
                Dim OGCalcValRegPro As Object = Me(idxCol)
                ' CalcValRegPro stores any Int16, with no list check.
                Me.SetField(OGCalcValRegPro, value, dt750_041.CalcValRegProColumn.ColumnName)
                Me(idxCol) = OGCalcValRegPro
            End Set
        End Property

        Public Property Sys_NumArc() As String
            Get
                Dim idxCol As DataColumn = dt750_041.Sys_NumArcColumn
                Dim OGSys_NumArc As Object = Me(idxCol)
                Dim f As String = Me.GetFieldString(OGSys_NumArc, dt750_041.Sys_NumArcColumn.ColumnName)
                Me(idxCol) = OGSys_NumArc
                Return f
            End Get
            Set(ByVal value As String)
                Dim idxCol As DataColumn = dt750_041.Sys_NumArcColumn
                Dim OGSys_NumArc As Object = Me(idxCol)
                ' Sys_NumArc is the fifth key column and holds at most 3 characters. Changing it
                ' on a row already in the table re-checks the primary key, just as the other four
                ' key setters do.
                Me.SetField(OGSys_NumArc, value, dt750_041.Sys_NumArcColumn.ColumnName)
                Me(idxCol) = OGSys_NumArc
            End Set
        End Property

        Public Property Sys_Identity() As Int32
            Get
                Dim idxCol As DataColumn = dt750_041.Sys_IdentityColumn
                ' GetFieldInt produces the Int32 returned for the auto-increment column.
                Dim OGP2 As Object = Me(idxCol)
                Dim f As Int32 = Me.GetFieldInt(OGP2, dt750_041.Sys_IdentityColumn.ColumnName)
                Me(idxCol) = OGP2
                Return f
            End Get
            Set(ByVal value As Int32)
                Dim idxCol As DataColumn = dt750_041.Sys_IdentityColumn
                Dim OGP2 As Object = Me(idxCol)
                ' Writing here replaces the number the table assigned when the row was created.
                ' The column has no unique constraint, so two rows can end up with the same
                ' Sys_Identity this way.
                Me.SetField(OGP2, value, dt750_041.Sys_IdentityColumn.ColumnName)
                Me(idxCol) = OGP2
            End Set
        End Property

        Public Property Sys_NumDic() As Int32
            Get
                Dim idxCol As DataColumn = dt750_041.Sys_NumDicColumn
                Dim OGCHIAVEP As Object = Me(idxCol)
                ' GetFieldInt produces the Int32 returned. The cell cannot be DBNull on a row that
                ' passed the null check when it was added.
                Dim f As Int32 = Me.GetFieldInt(OGCHIAVEP, dt750_041.Sys_NumDicColumn.ColumnName)
                Me(idxCol) = OGCHIAVEP
                Return f
            End Get
            Set(ByVal value As Int32)
                Dim idxCol As DataColumn = dt750_041.Sys_NumDicColumn
                Dim OGCHIAVEP As Object = Me(idxCol)
                ' Set this before adding a new row. Sys_NumDic refuses DBNull, so while
                ' constraints are enforced, adding a row without it throws NoNullAllowedException.
                Me.SetField(OGCHIAVEP, value, dt750_041.Sys_NumDicColumn.ColumnName)
                Me(idxCol) = OGCHIAVEP
            End Set
        End Property

    End Class

#End Region

End Class
